' TEMPORARY: lets the build pass while the real members are written; removed before landing.
Partial Public Class FrmMain
    Public Sub Load_Expanded_Data()
    End Sub
    Public Sub LoadTableFreq()
    End Sub
    Public Sub Load_Tool_Tips()
    End Sub
    Private Sub tsmTerminalMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmTerminalMode.Click
    End Sub
End Class
