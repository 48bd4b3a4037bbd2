Public Class frmAbout
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The program's name and version, as the assembly states them.
        lblAbout.Text = My.Application.Info.ProductName + vbCrLf + "Version " + My.Application.Info.Version.ToString()
    End Sub
End Class
