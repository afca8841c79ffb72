Public Class StartTests
    <Fact>
    Public Sub StartsConnectedWhenTheRadioIsInTheDeviceList()
        Ui.Run(Sub()
                   IO.File.WriteAllText("devices.txt", RadioLink.Line & vbLf)
                   Dim form = Ui.Program()
                   Assert.StartsWith("FENMERIA ver: ", form.Text)
                   Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
                   Assert.True(form.tsmRadio.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub LookingForARadioThatIsNotPluggedInLeavesTheProcessorIdle()
        Ui.Run(Sub() Ui.Program())
        Dim devices = Environment.GetEnvironmentVariable("WMI_DEVICE_LIST")
        Dim before = IO.File.ReadAllText(devices)
        ' With an empty list the search can find no radio; the old contents are restored in
        ' Finally.
        IO.File.WriteAllText(devices, "")
        Dim search As New Threading.Thread(AddressOf New DetectUSB().FindPorts)
        Try
            Dim used = Process.GetCurrentProcess().TotalProcessorTime
            search.Start()
            Threading.Thread.Sleep(2000)
            used = Process.GetCurrentProcess().TotalProcessorTime - used
            ' Less than 1 s of processor time across 2 s of waiting.
            Assert.True(used.TotalSeconds < 1, used.TotalSeconds & " s of processor time in 2 s")
        Finally
            ' The search ends once a port is known.
            USBComPort = 3
            search.Join()
            IO.File.WriteAllText(devices, before)
        End Try
    End Sub
End Class
