Imports System.IO

''' <summary>Upgrade Firmware, against the radio stand-in (RadioLink).</summary>
Public Class FirmwareTests
    ''' <summary>
    ''' Resolved three folders above the test binaries into an absolute path, so the file dialog is
    ''' handed a complete name to open.
    ''' </summary>
    Private Shared ReadOnly Srec As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../firmware.srec"))

    ''' <summary>
    ''' Runs body while the file dialog is given the .srec as a user types it and each message is
    ''' answered Yes (an OK-only box closes on it as well).
    ''' </summary>
    Private Shared Function Flashing(ByVal body As Action) As List(Of String)
        ' A form with an editable drop-down combo box is taken to be the file dialog: the path
        ' goes into that box and its Open button is clicked. Every other form is answered Yes. The
        ' messages the handler saw are returned for the test to check.
        Return Ui.Answering(Sub(f)
                                Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                If name Is Nothing Then
                                    f.DialogResult = DialogResult.Yes
                                Else
                                    name.Text = Srec
                                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                End If
                            End Sub, body)
    End Function

    Private Shared Sub AssertFlashed(ByVal radio As RadioLink)
        Dim flash = File.ReadAllBytes(radio.FlashPath)
        Assert.Equal(New Byte() {&H1, &H23, &H45, &H67, &H89, &HAB, &HCD, &HEF}, flash.Skip(&H10000).Take(8))
        Assert.Equal(New Byte() {&HDE, &HAD, &HBE, &HEF}, flash.Skip(&H3FFFC).Take(4))
    End Sub

    <Fact>
    Public Sub UpgradeFirmwareFlashesTheSrecThroughTheBootLoader()
        Using radio As New RadioLink()
            Dim status As New List(Of String)
            Dim seen As List(Of String) = Nothing
            Ui.Run(Sub()
                       Dim form = Ui.Program()
                       ' The test waits for Connected before it attaches the handler, so status
                       ' records only the changes caused by the upgrade.
                       Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
                       AddHandler form.lblComStatus.TextChanged, Sub() status.Add(form.lblComStatus.Text)
                       seen = Flashing(Sub() form.tsmUpgradeFirmware.PerformClick())
                   End Sub)
            ' Only the messages after the first are checked, and there must be exactly one: the
            ' completion notice.
            Assert.Equal({"Firmware Update: Radio Firmware Update Complete. Radio has been turned off."}, seen.Skip(1))
            ' The radio is turned off after flashing, so the label is expected to drop to
            ' Dis-Connected and then return to Connected, in that order.
            Assert.Equal({"Dis-Connected", "Connected"}, status)
            AssertFlashed(radio)
        End Using
    End Sub

    <Fact>
    Public Sub CorruptFirmwareFoundByReadRadioIsReflashedAndTheMenusComeBack()
        Using radio As New RadioLink(Nothing, "--corrupt")
            Dim seen As List(Of String) = Nothing
            Ui.Run(Sub()
                       Dim form = Ui.Program()
                       seen = Flashing(Sub() form.tsmReadRadio.PerformClick())
                       ' All three menus must be enabled again after the reflash finishes.
                       Assert.True(form.tsmFile.Enabled And form.tsmRadio.Enabled And form.tsmEdit.Enabled)
                   End Sub)
            Assert.StartsWith("Bad Firmware!: ", seen.First())
            Assert.Equal("Firmware Update: Radio Firmware Update Complete. Radio has been turned off.", seen.Last())
            AssertFlashed(radio)
        End Using
    End Sub
End Class
