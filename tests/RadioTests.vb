''' <summary>
''' Against the radio stand-in (RadioLink): connecting with -ar, Read Radio and Program
''' Radio, and the menus around them.
''' </summary>
Public Class RadioTests
    ''' <summary>A QUARINOR-151 memory: table value 5 on both channels, range 150 to 160 MHz.</summary>
    Private Shared Function Memory(ByVal customer As String) As Byte()
        ' Builds a 1024-byte image that is zero except the two channel-table bytes, the three
        ' range bytes and the ASCII customer ID from offset 97. For example, "ACME 7" fills 97 to
        ' 102 and leaves 103 on as zero, which is why readers trim trailing NULs.
        Dim m(1023) As Byte
        m(1) = 5 : m(14) = 5
        m(86) = &H30 : m(87) = &H60 : m(88) = &H40
        Text.Encoding.ASCII.GetBytes(customer).CopyTo(m, 97)
        Return m
    End Function

    ''' <summary>Radio > Read Radio, once the radio is connected; no message may come up.</summary>
    Private Shared Function ReadRadio() As FrmMain
        Dim form = Ui.Program()
        ' The connection comes up on its own after the form starts, so the read waits for the
        ' label. WaitFor gives up after its default 10 s, and the assertion then fails.
        Assert.True(Ui.WaitFor(Function() form.lblComStatus.Text = "Connected"))
        ' Every modal box is answered OK and its text collected, so an empty list proves the read
        ' raised no error or warning.
        Assert.Empty(Ui.Answering(DialogResult.OK, Sub() form.tsmReadRadio.PerformClick()))
        Return form
    End Function

    <Fact>
    Public Sub WithAutoReadTheRadioIsReadWhenItIsFound()
        Using radio As New RadioLink(Memory("AUTO"))
            Ui.Run(Sub()
                       Dim form = Ui.Program()
                       ' Clearing EECust means only the auto-read can satisfy the wait below, and
                       ' not a value left by an earlier test on the shared form.
                       RadioData.UserPrefs.EECust = ""
                       ' DoAutoRead is shared state, so the Finally block turns it off again even
                       ' when the wait fails, keeping it from reaching later tests.
                       DoAutoRead = True
                       Try
                           form.StartThread()
                           ' Gets a 20 s limit rather than the default 10 s, because the search
                           ' and the read both have to finish.
                           Assert.True(Ui.WaitFor(Function() RadioData.UserPrefs.EECust = "AUTO", 20))
                       Finally
                           DoAutoRead = False
                       End Try
                       Assert.True(form.tsmProgramRadio.Enabled)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ReadRadioFillsRadioDataFromTheRadiosMemory()
        Dim m = Memory("ACME 7")
        Using radio As New RadioLink(m)
            Ui.Run(Sub()
                       Dim form = ReadRadio()
                       Assert.Equal(56.5F, fwrev)
                       ' inBuf may be longer than the radio's memory, so only its first 1024 bytes
                       ' are compared.
                       Assert.Equal(m, inBuf.Take(1024).ToArray())
                       Assert.Equal("ACME 7", RadioData.UserPrefs.EECust)
                       Assert.Equal("Model:  QUARINOR-151           VHF Quick Assist", form.lblModel.Text)
                       Assert.Equal(5, RadioData.ChanStruct(0, 1))
                       ' And does not short-circuit, but all three menus are read either way and
                       ' every one must be on.
                       Assert.True(form.tsmProgramRadio.Enabled And form.tsmFileSave.Enabled And form.tsmTuneRaido.Enabled)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ProgramRadioWritesTheScreenIntoTheRadio()
        Dim m = Memory("OLD")
        Dim written As Byte() = Nothing
        Using radio As New RadioLink(m)
            Ui.Run(Sub()
                       Dim form = ReadRadio()
                       form.rtbCustID.Text = "NEW ID"
                       ' The menus stay off while the write runs (it lets the form handle events); the Radio
                       ' menu also follows the radio's plugging in, which the tests do around here.
                       Dim menusOn = False
                       ' A Forms timer only ticks while messages are pumped, so it samples the
                       ' menus during the write. OR-ing into menusOn means one enabled sample is
                       ' enough to fail the test.
                       Dim watch As New Timer With {.Interval = 50}
                       AddHandler watch.Tick, Sub() menusOn = menusOn Or form.tsmFile.Enabled Or form.tsmEdit.Enabled
                       watch.Start()
                       Assert.Empty(Ui.Answering(DialogResult.OK, Sub() form.tsmProgramRadio.PerformClick()))
                       watch.Stop()
                       Assert.False(menusOn)
                       ' Once the write finishes, all three menus must be back on.
                       Assert.True(form.tsmFile.Enabled And form.tsmRadio.Enabled And form.tsmEdit.Enabled)
                   End Sub)
            ' Every byte below 512 that OKtoWriteHere lets through is the screen's, the rest the radio's own.
            written = radio.Memory()
            ' Kept addresses must still hold the original image; any other address must hold what
            ' the program built in outBuf. For example, a = 97 is not kept, so it must match
            ' outBuf, where the new ID sits. a = 86 lies in 80 to 91, so it keeps &H30.
            For a = 0 To 1023
                Dim kept = (a >= 52 And a <= 77) Or (a >= 80 And a <= 91) Or a = 132 Or a = 133 Or (a >= 160 And a <= 223) Or (a >= 317 And a <= 326) Or a >= 440
                Assert.Equal(If(kept, m(a), outBuf(a)), written(a))
            Next
            ' Seven bytes are read at 97 and trailing NULs trimmed, so the six-character ID
            ' compares whatever pads it.
            Assert.Equal("NEW ID", Text.Encoding.ASCII.GetString(written, 97, 7).TrimEnd(ChrW(0)))
        End Using
        ' The radio, restarted, reads back what was written.
        Using radio As New RadioLink(written)
            Ui.Run(Sub()
                       ReadRadio()
                       Assert.Equal("NEW ID", RadioData.UserPrefs.EECust)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TwoCharacterDtmfIdIsRefusedAndNothingIsSent()
        Dim m = Memory("X")
        Using radio As New RadioLink(m)
            Dim seen As List(Of String) = Nothing
            Ui.Run(Sub()
                       Dim form = ReadRadio()
                       ' Choosing the DTMF option with a two-character code should stop Program
                       ' Radio before any traffic.
                       form.rbDTMF1_2.Checked = True
                       form.rtbDTMF_1cl_2.Text = "12"
                       seen = Ui.Answering(DialogResult.OK, Sub() form.tsmProgramRadio.PerformClick())
                   End Sub)
            Assert.Contains("Input ID Code must have 3 to 7 characters", seen(0))
            ' If the memory read is the last entry, no write reached the radio after it.
            Assert.EndsWith("radio: memory read", radio.Log().TrimEnd())
            Assert.Equal(m, radio.Memory())
        End Using
    End Sub

    <Fact>
    Public Sub ReadRadioGivesUpAfterFourTriesAtAPortThatCannotBeOpened()
        Using radio As New RadioLink(Memory("X"))
            Dim seen As List(Of String) = Nothing
            Try
                Ui.Run(Sub()
                           Dim form = Ui.Program()
                           ' The port is closed and its COM3 file moved away, so the read's
                           ' attempts to open the port fail.
                           form.SerialPort1.Close()
                           IO.File.Move("COM3", "COM3.gone")
                           ' The port comes back at the fifth request to replug, which only a ping
                           ' that does not stop after four failures reaches.
                           Dim asked = 0
                           ' Comport Error boxes are not counted; on the fifth other box the file
                           ' is restored. Every box is answered OK so the read can go on.
                           seen = Ui.Answering(Sub(f)
                                                   If f.Text <> "Comport Error!" Then asked += 1
                                                   If asked = 5 AndAlso IO.File.Exists("COM3.gone") Then IO.File.Move("COM3.gone", "COM3")
                                                   f.DialogResult = DialogResult.OK
                                               End Sub, Sub() form.tsmReadRadio.PerformClick())
                       End Sub)
            Finally
                ' Restores COM3 even when the test fails before the fifth box, so later tests can
                ' open the port.
                If IO.File.Exists("COM3.gone") Then IO.File.Move("COM3.gone", "COM3")
            End Try
            Assert.Equal(4, seen.Where(Function(s) s.Contains("Try unplugging")).Count())
            ' With exactly four replug prompts the port never came back, so no read reached the
            ' radio.
            Assert.DoesNotContain("memory read", radio.Log())
        End Using
    End Sub

    <Fact>
    Public Sub MenusComeBackWithTheRadioMenuOnlyWhileConnected()
        Ui.Run(Sub()
                   Dim form = Ui.Program()
                   ' Both disables run first; the later EnableMenus must then restore File and
                   ' Edit but leave Radio off.
                   form.DisableMenusNoComm()
                   form.DisableMenus()
                   Assert.False(form.tsmFile.Enabled Or form.tsmEdit.Enabled)
                   form.EnableMenus()
                   Assert.True(form.tsmFile.Enabled And form.tsmEdit.Enabled)
                   Assert.False(form.tsmRadio.Enabled)
                   ' Ui.Program hands every test the same form, so the Radio menu is turned back
                   ' on for the tests that follow.
                   form.EnableMenus_wComm()
               End Sub)
    End Sub
End Class
