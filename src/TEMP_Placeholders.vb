' TEMPORARY: lets the build pass while the real members are written; removed before landing.
Partial Public Class FrmMain
    Private Sub tsmTerminalMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTerminalMode.Click
    End Sub
End Class
