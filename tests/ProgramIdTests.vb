''' <summary>
''' Tests the Program ID panel against a memory image built by LoadedForm through AfterRead.Loaded:
''' serial numbers, FCC ID bytes, frequency limits, a three-letter ID, a day count and manufacture
''' bytes. Each test opens the panel from its menu item. The OK test checks every label, then edits
''' the ID and writes it back out through ExpRadioDataToOutbuf, reading bytes 92 to 94. The Cancel
''' test shows that an edit reaches RadioData.Hidden.FINGER before Cancel is clicked, and that
''' Cancel puts back both the stored value and the field.
''' </summary>
Public Class ProgramIdTests
    Private Shared Function LoadedForm() As FrmMain
        Return AfterRead.Loaded(Sub(b)
                                    b(81) = &H12 : b(82) = &H34 : b(83) = &H50
                                    ' Limits are stored high byte first: 12384 \ 256 = 48 goes to
                                    ' byte 86 and 12384 Mod 256 = 96 goes to byte 87.
                                    b(86) = 12384 \ 256 : b(87) = 12384 Mod 256     ' 150 MHz
                                    b(88) = 21984 \ 256 : b(89) = 21984 Mod 256     ' 174 MHz
                                    b(92) = Asc("A") : b(93) = Asc("B") : b(94) = Asc("C")
                                    ' A count of days, stored high byte first, that the panel adds
                                    ' to 1979-12-31. The expected label text uses the current
                                    ' culture's short date.
                                    b(95) = 16000 \ 256 : b(96) = 16000 Mod 256
                                    b(132) = &H19 : b(133) = &H23
                                    Text.Encoding.ASCII.GetBytes("CASE000042BOARD00007").CopyTo(b, 480)
                                End Sub)
    End Function

    <Fact>
    Public Sub ShowsTheRadioAndOkKeepsTheEditedIdForProgramming()
        Ui.Run(Sub()
                   Dim form = LoadedForm()
                   form.tsmProgramID.PerformClick()
                   Assert.True(form.gbProgID.Visible)
                   Assert.Equal("Case Serial Number: CASE000042", form.lblSERIALN.Text)
                   Assert.Equal("Board Serial Number: BOARD00007", form.lblBoardSerNum.Text)
                   ' The expected text is the first five hex digits of bytes 81 to 83.
                   Assert.Equal("FCC ID: 12345", form.lblFCCID.Text)
                   Assert.Equal("Firmware Version: 56.5", form.lblFWRev.Text)
                   ' The expected text shows byte 133 before byte 132, each read as its hex
                   ' digits.
                   Assert.Equal("Date of Manufacture: 23/19", form.lblEEDOM.Text)
                   Assert.Equal("Minimum Frequency: 150.000000", form.lblMinFreq.Text)
                   Assert.Equal("Maximum Frequency: 174.000000", form.lblMaxFreq.Text)
                   Assert.Equal("Date Last Re-Programmed: " & New Date(1979, 12, 31).AddDays(16000).ToShortDateString(), form.lblDLFW.Text)
                   Assert.Equal("ABC", form.rtbFinger.Text)

                   form.rtbFinger.Focus()
                   form.rtbFinger.Text = "XYZ"
                   ' Focus leaves the field before the click, as it would for a user. The Cancel
                   ' test shows that the edit is already in RadioData.Hidden.FINGER at that point.
                   form.OK_Button.Focus()
                   form.OK_Button.PerformClick()
                   Assert.False(form.gbProgID.Visible)
                   ' Building the output buffer is what shows the edited ID will be programmed.
                   ExpRadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId)
                   Assert.Equal("XYZ", Text.Encoding.ASCII.GetString(outBuf, 92, 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelRestoresTheId()
        Ui.Run(Sub()
                   Dim form = LoadedForm()
                   form.tsmProgramID.PerformClick()
                   form.rtbFinger.Focus()
                   form.rtbFinger.Text = "QQQ"
                   form.Cancel_Button.Focus()
                   Assert.Equal("QQQ", RadioData.Hidden.FINGER)
                   form.Cancel_Button.PerformClick()
                   Assert.Equal("ABC", RadioData.Hidden.FINGER)
                   Assert.Equal("ABC", form.rtbFinger.Text)
                   Assert.False(form.gbProgID.Visible)
               End Sub)
    End Sub
End Class
