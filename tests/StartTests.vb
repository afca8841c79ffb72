Public Class StartTests
    <Fact>
    Public Sub StartsConnectedWhenTheRadioIsInTheDeviceList()
        Ui.Run(Sub()
                   IO.File.WriteAllText("devices.txt", "USB\VID_0425&PID_041C\0001" & vbTab & "USB Serial Port (COM3)" & vbLf)
                   Dim form = Ui.Program()
                   Assert.StartsWith("FENMERIA ver: ", form.Text)
                   Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
                   Assert.True(form.tsmRadio.Enabled)
               End Sub)
    End Sub
End Class
