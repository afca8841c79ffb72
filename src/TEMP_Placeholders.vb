' TEMPORARY: lets the build pass while the real members are written; removed before landing.
Partial Public Class FrmMain
    Private Sub Print_Preview(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub file_Print(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Function Conv2ToneFreq(ByVal x As Object) As String
        Return ""
    End Function
    Private Function Conv2ToneDuration(ByVal x As Object) As String
        Return ""
    End Function
End Class
