Imports System.IO

''' <summary>Job 12, Upgrade Firmware, against the radio stand-in (RadioLink).</summary>
Public Class FirmwareTests
    <Fact>
    Public Sub UpgradeFirmwareFlashesTheSrecThroughTheBootLoader()
        Dim srec = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../firmware.srec"))
        Using radio As New RadioLink()
            Dim status As New List(Of String)
            Dim seen As List(Of String) = Nothing
            Ui.Run(Sub()
                       Dim form = Ui.Program()
                       Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
                       AddHandler form.lblComStatus.TextChanged, Sub() status.Add(form.lblComStatus.Text)
                       ' The file dialog is given the .srec as a user types it; each message is closed.
                       seen = Ui.Answering(Sub(f)
                                               Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                               If name Is Nothing Then
                                                   f.DialogResult = DialogResult.OK
                                               Else
                                                   name.Text = srec
                                                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                               End If
                                           End Sub, Sub() form.tsmUpgradeFirmware.PerformClick())
                   End Sub)
            Assert.Equal({"Firmware Update: Radio Firmware Update Complete. Radio has been turned off."}, seen.Skip(1))
            Assert.Equal({"Dis-Connected", "Connected"}, status)
            Dim flash = File.ReadAllBytes(radio.FlashPath)
            Assert.Equal(New Byte() {&H1, &H23, &H45, &H67, &H89, &HAB, &HCD, &HEF}, flash.Skip(&H10000).Take(8))
            Assert.Equal(New Byte() {&HDE, &HAD, &HBE, &HEF}, flash.Skip(&H3FFFC).Take(4))
        End Using
    End Sub
End Class
