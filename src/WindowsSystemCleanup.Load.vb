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

        ' The policy has to be set before Thread.CurrentPrincipal is read. Under the default
        ' policy the principal is not a WindowsPrincipal, and the CType below would throw
        ' InvalidCastException.
        Thread.GetDomain().SetPrincipalPolicy(PrincipalPolicy.WindowsPrincipal)

        ' CType throws here instead of returning Nothing if the principal is of another type.
        Dim identity = CType(Thread.CurrentPrincipal, WindowsPrincipal)
    End Sub
End Class
