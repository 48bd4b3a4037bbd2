''' <summary>
''' Form that, on loading, copies its height and width from WindowsSystemCleanup, and closes itself
''' when btnClose is clicked.
''' </summary>
Public Class frmDSRegCmdInfo
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmDSRegCmdInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Height = WindowsSystemCleanup.Height
        Me.Width = WindowsSystemCleanup.Width
    End Sub
End Class
