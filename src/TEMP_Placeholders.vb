' TEMPORARY: lets the build pass while the real members are written; removed before landing.
Partial Public Class FrmMain
    Public Sub Load_Expanded_Data()
    End Sub
    Public Sub LoadTableFreq()
    End Sub
    Public Sub Load_Tool_Tips()
    End Sub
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
