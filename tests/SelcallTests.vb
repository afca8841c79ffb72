''' <summary>
''' Drives the Selcall tone table screen on a form loaded from a made-up memory image by
''' AfterRead.Loaded, so no radio is involved. Each test opens the table from its menu and changes
''' boxes through EnterText, so that moving focus off a box runs its checks. It then leaves with OK,
''' Cancel or Reset and inspects the boxes, RadioData.IDCodeTable, or outBuf as built by
''' ExpRadioDataToOutbuf. Every test closes the screen, because the one shared form carries over.
''' </summary>
Public Class SelcallTests
    ''' <summary>Table tones 1000, 1050, ... Hz, factory tones 600, 700, ... Hz; delay 10 and duration 3 ticks.</summary>
    Private Shared Function LoadedForm() As FrmMain
        ' Each tone is stored as two big-endian bytes in tenths of a hertz: the edited table at
        ' 410 and the factory table at 440. Entry 9 is 10000 + 4500 = 14500, shown as "1450".
        ' Delay 10 and duration 3 are ticks of 31.25 ms, shown as "312" and "93".
        Return AfterRead.Loaded(Sub(b)
                                    b(327) = 10 : b(328) = 3
                                    For i = 0 To 14
                                        ' \ 256 gives the high byte and Mod 256 the low one. For
                                        ' example, 10000 splits into 39 and 16.
                                        b(410 + i * 2) = (10000 + 500 * i) \ 256 : b(411 + i * 2) = (10000 + 500 * i) Mod 256
                                        b(440 + i * 2) = (6000 + 1000 * i) \ 256 : b(441 + i * 2) = (6000 + 1000 * i) Mod 256
                                    Next
                                End Sub)
    End Function

    Private Shared Sub EnterText(ByVal box As RichTextBox, ByVal text As String, ByVal nextBox As Control)
        ' Focus goes into the box and then on to nextBox, so whatever handles the box losing focus
        ' checks the new text.
        box.Focus()
        box.Text = text
        nextBox.Focus()
    End Sub

    <Fact>
    Public Sub OkStoresTheEditedTableForProgramming()
        Ui.Run(Sub()
                   Dim form = LoadedForm()
                   form.tsmSelcallFrequencyTablle.PerformClick()
                   Assert.True(form.gbSelcall.Visible)
                   Assert.Equal({"1000", "1450", "1700", "312", "93"}, {form.rtbIDCode0.Text, form.rtbIDCode9.Text, form.rtbIDCodeE.Text, form.rtbIDDelay.Text, form.rtbIDDuration.Text})
                   EnterText(form.rtbIDCode0, "1500", form.rtbIDDelay)
                   EnterText(form.rtbIDDelay, "1000", form.OK_Button)
                   form.OK_Button.PerformClick()
                   Assert.False(form.gbSelcall.Visible)
                   ExpRadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId)
                   ' 1500 Hz is stored as 15000, split into 58 and 152. Byte 412 is the high byte
                   ' of the untouched entry 1: 10500 \ 256 = 41.
                   Assert.Equal({CByte(15000 \ 256), CByte(15000 Mod 256), CByte(1050 * 10 \ 256)}, {outBuf(410), outBuf(411), outBuf(412)})
                   ' 1000 ms / 31.25 gives 32 ticks; the duration keeps its 3.
                   Assert.Equal({CByte(32), CByte(3)}, {outBuf(327), outBuf(328)})
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelRestoresTheTable()
        Ui.Run(Sub()
                   Dim form = LoadedForm()
                   form.tsmSelcallFrequencyTablle.PerformClick()
                   EnterText(form.rtbIDCode3, "2000", form.rtbIDDuration)
                   EnterText(form.rtbIDDuration, "500", form.Cancel_Button)
                   form.Cancel_Button.PerformClick()
                   ' Cancel restores entry 3 (11500 tenths, so "1150") and the 93 ms duration, on
                   ' screen and in RadioData.
                   Assert.Equal({"1150", "93"}, {form.rtbIDCode3.Text, form.rtbIDDuration.Text})
                   Assert.Equal({1150.0F, 3.0F}, {RadioData.IDCodeTable.IDCODE(3), CSng(RadioData.IDCodeTable.IDDuration)})
                   Assert.False(form.gbSelcall.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ResetLoadsTheFactoryTable()
        Ui.Run(Sub()
                   Dim form = LoadedForm()
                   form.tsmSelcallFrequencyTablle.PerformClick()
                   form.cmdResetSelCall.PerformClick()
                   form.OK_Button.PerformClick()
                   ' Reset takes the factory table: entry 9 is 6000 + 9000 = 15000, so 1500 Hz.
                   ' Delay and duration are left at 10 and 3.
                   Assert.Equal({600.0F, 1500.0F, 2000.0F}, {RadioData.IDCodeTable.IDCODE(0), RadioData.IDCodeTable.IDCODE(9), RadioData.IDCodeTable.IDCODE(14)})
                   Assert.Equal({CByte(10), CByte(3)}, {RadioData.IDCodeTable.IDDelay, RadioData.IDCodeTable.IDDuration})
               End Sub)
    End Sub

    <Theory>
    <InlineData("2111")>
    <InlineData("449")>
    Public Sub AToneOutside450To2110HzIsRefused(ByVal tone As String)
        Ui.Run(Sub()
                   Dim form = LoadedForm()
                   form.tsmSelcallFrequencyTablle.PerformClick()
                   ' The range box comes up while focus moves off the box, and Answering captures
                   ' its text.
                   Dim said = Ui.Answering(DialogResult.OK, Sub() EnterText(form.rtbIDCode5, tone, form.rtbIDCode6))
                   Assert.Equal({"Out of Range!: Value must be between 450 and 2110"}, said)
                   ' The refused value reverts to entry 5: 12500 tenths, shown as "1250".
                   Assert.Equal("1250", form.rtbIDCode5.Text)
                   form.Cancel_Button.PerformClick()
               End Sub)
    End Sub

    ''' <summary>The delay is held in 1/32 s ticks, 255 at most and 1 at least.</summary>
    <Theory>
    <InlineData("7990", "8000", 255)>
    <InlineData("10", "1", 1)>
    <InlineData("100", "93", 3)>
    Public Sub TheDelayIsShownAndStoredInWholeTicks(ByVal typed As String, ByVal shown As String, ByVal ticks As Byte)
        Ui.Run(Sub()
                   Dim form = LoadedForm()
                   form.tsmSelcallFrequencyTablle.PerformClick()
                   ' 100 ms is 3.2 ticks, so it is stored as 3 and shown as 3 × 31.25, cut to
                   ' "93". 10 ms rises to the minimum of one tick. 7990 ms shows as "8000" but is
                   ' stored as the 255 ceiling.
                   EnterText(form.rtbIDDelay, typed, form.OK_Button)
                   Assert.Equal(shown, form.rtbIDDelay.Text)
                   form.OK_Button.PerformClick()
                   Assert.Equal(ticks, RadioData.IDCodeTable.IDDelay)
               End Sub)
    End Sub
End Class
