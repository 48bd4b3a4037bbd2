Imports System.Security.Principal
Imports System.Threading

Partial Public Class WindowsSystemCleanup
    Inherits Form

    ''' <summary>
    ''' Runs once, when the form first loads and before it is shown.
    ''' </summary>
    Private Sub WindowsSystemCleanup_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        GetStartedInterface()
        pnlRebootPending.Visible = RebootPending()
        CheckIfUserIsAdmin()

        'Display the current version
        lblVersion.Text = "Copyright © NorleTro 2025 - V" + My.Application.Info.Version.ToString()

        ' Under this policy Thread.CurrentPrincipal is a WindowsPrincipal for the current user.
        Thread.GetDomain().SetPrincipalPolicy(PrincipalPolicy.WindowsPrincipal)
    End Sub
End Class
