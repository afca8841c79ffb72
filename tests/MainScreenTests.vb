''' <summary>
''' The loading of the main screen: the screen loaded as Read Radio loads it,
''' committed again, saved and opened through the File menu, and typed into.
''' </summary>
Public Class MainScreenTests
    ''' <summary>
    ''' A QUARINOR-151 memory (VHF, firmware 56.5, so with the escalate channel): both channels on
    ''' table value 5, radio range 150 to 160 MHz, then the given (address, value) pairs.
    ''' </summary>
    Private Shared Function Memory(ParamArray patches() As Integer) As Byte()
        Dim m(1023) As Byte
        m(1) = 5 : m(14) = 5
        m(86) = &H30 : m(87) = &H60 : m(88) = &H40
        For i = 0 To patches.Length - 1 Step 2
            m(patches(i)) = CByte(patches(i + 1))
        Next
        Return m
    End Function

    ''' <summary>What Read Radio does once the radio has answered *07 and *08 (FrmMain.ReadRadio).</summary>
    Private Shared Function Read(m As Byte(), Optional model As String = "QUARINOR-151") As FrmMain
        IO.File.WriteAllText("devices.txt", RadioLink.Line & vbLf)
        Dim form = AfterRead.Loaded(Sub(b) Array.Copy(m, b, 1024), model)
        form.gbMain_2.Visible = True
        form.tsmFileSave.Enabled = True
        Return form
    End Function

    ''' <summary>Commits the screen as File > Save does and checks it gives back memory m.</summary>
    Private Shared Sub AssertCommitsBack(form As FrmMain, m As Byte())
        Assert.True(form.CommitExpandedData())
        Assert.True(ExpRadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId))
        Dim written = DirectCast(outBuf.Clone(), Byte())
        written(95) = m(95) : written(96) = m(96)   ' the date of the save
        Assert.Equal(m, written.Take(1024).ToArray())
    End Sub

    ''' <summary>Runs body with each message box cancelled and each file dialog given path.</summary>
    Private Shared Function Dialogs(body As Action, Optional path As String = "") As List(Of String)
        Dim seen As List(Of String) = Nothing
        Ui.Run(Sub() seen = Ui.Answering(Sub(f)
                                              Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                              If name Is Nothing Then
                                                  f.DialogResult = DialogResult.Cancel
                                              Else
                                                  name.Text = path
                                                  f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                              End If
                                          End Sub, body))
        Return seen
    End Function

    ''' <summary>Types s into c as the keyboard does, one WM_CHAR a character.</summary>
    Private Shared Sub TypeIn(c As Control, s As String)
        c.Focus()
        For Each ch In s
            GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(c, New Object() {Message.Create(c.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

    Private Shared Function Screen(c As Control) As String
        Dim s = ""
        For Each x As Control In c.Controls
            If TypeOf x Is RichTextBox OrElse TypeOf x Is ComboBox Then s &= x.Name & "=" & x.Text & ";"
            If TypeOf x Is CheckBox Then s &= x.Name & "=" & DirectCast(x, CheckBox).Checked & ";"
            If TypeOf x Is RadioButton Then s &= x.Name & "=" & DirectCast(x, RadioButton).Checked & ";"
            s &= Screen(x)
        Next
        Return s
    End Function

    <Fact>
    Public Sub FileOpenShowsTheScreenThatFileSaveWrote()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".rdf")
        Dim before = ""
        Dim form As FrmMain = Nothing
        Dialogs(Sub()
                    form = Read(Memory(1, 7, 2, &H3C, 3, &H12, 4, &H23, 6, &H24, 8, &H40, 134, &H1, 143, 6, 237, 4, 238, 1, 239, 2, 240, 11, 241, 12))
                    before = Screen(form)
                    form.tsmFileSave.PerformClick()
                End Sub, path)
        Assert.True(IO.File.Exists(path))
        Dialogs(Sub()
                    Read(Memory())
                    form.lblModel.Text = ""
                    form.tsmFileOpen.PerformClick()
                End Sub, path)
        Assert.Equal(before, Screen(form))
        Assert.Equal("Model:  QUARINOR-151           VHF Quick Assist", form.lblModel.Text)
        ' A file cut short is refused as not a radio data file, and the screen stays.
        IO.File.WriteAllBytes(path, IO.File.ReadAllBytes(path).Take(100).ToArray())
        Dim seen = Dialogs(Sub() form.tsmFileOpen.PerformClick(), path)
        Assert.Equal("Invalid Data File: This doesn't appear to be a valid Radio data file...Please try again.", seen.Last())
        Assert.Equal(before, Screen(form))
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub TableChannelQcFlagsMessagesAndDtmfIdLoadAndCommitBack()
        ' Table value 7; QC 12; wideband, TX alert, low and short alert tone; 2 phrases, 30 s, reset
        ' phrase 1, escalate on the 2nd of 5 transmissions; press and hold; low battery message,
        ' field programming on; 1.5 s delay; DTMF ID 12#A; customer ID; one input, with message
        ' flags beside its count.
        Dim m = Memory(1, 7, 2, &H3C, 3, &H12, 4, &H23, 5, &H10, 6, &H24, 8, &H40, 78, &H45, 134, &H1, 143, 6, 237, 4, 238, 1, 239, 2, 240, 11, 241, 12)
        Text.Encoding.ASCII.GetBytes("ACME 7").CopyTo(m, 97)
        Dialogs(Sub()
                    Dim form = Read(m)
                    Assert.Equal(7, form.cmbTxFrqTable1_2.SelectedIndex)
                    Assert.Equal("151.68500", form.rtbTxFreq1_2.Text)
                    Assert.Equal("12 QC 100.0", form.cmbTxScc1_2.Text)
                    Assert.True(form.chkWidebandINPUT_2.Checked And form.chkTXAlertTone1_2.Checked And form.rbAlertToneLow_2.Checked And form.pnlAlertTone_2.Enabled)
                    Assert.True(form.chkShortAlertTone1_2.Checked And form.chkPressNHoldRes_2.Checked And form.chkLBFAFB_2.Checked And form.chkPTTProgEn.Checked)
                    Assert.Equal("1.5", form.rtbMsgDlyTX_2.Text)
                    Assert.Equal({"5", "30 seconds", "3", "2", "on 2nd transmission"}, {form.cmbRepeatMsgCL1_2.Text, form.cmbTimeBetweenMsgCL1_2.Text, form.cmbRepeatPhraseCL1_2.Text, form.cmbRepeatPhraseOP1_2.Text, form.cmbEscMsgOn.Text})
                    Assert.True(form.rbDTMF1_2.Checked And form.pnlDTMF_1cl_2.Visible)
                    Assert.Equal("12#A", form.rtbDTMF_1cl_2.Text)
                    Assert.Equal("ACME 7", form.rtbCustID.Text)
                    AssertCommitsBack(form, m)
                End Sub)
    End Sub

    <Fact>
    Public Sub TypedFrequencyInvertedDqcAndSelcallIdsLoadAndCommitBack()
        ' 151.0125 MHz typed (wide code 12789), inverted DQC 023, Selcall 1223 (the repeat stored as
        ' 14); escalate channel Selcall 555.
        Dim m = Memory(0, &H31, 1, &HF5, 2, &HC0, 3, 19, 337, 4, 338, 1, 339, 2, 340, 14, 341, 3, 345, 3, 346, 5, 347, 14, 348, 5)
        Dialogs(Sub()
                    Dim form = Read(m)
                    Assert.Equal(0, form.cmbTxFrqTable1_2.SelectedIndex)
                    Assert.Equal("151.012500", form.rtbTxFreq1_2.Text)
                    Assert.Equal("DQC 023", form.cmbTxScc1_2.Text)
                    Assert.True(form.chkQCEncodePol1_2.Checked And form.rbSelcall1_2.Checked And form.pnllSelcall_1cl_2.Visible And form.rbAlertToneHigh_2.Checked)
                    Assert.False(form.pnlAlertTone_2.Enabled)
                    Assert.Equal("1223", form.rtbSelcall_1cl_2.Text)
                    Assert.Equal("555", form.rtbSelcall_ESC.Text)
                    AssertCommitsBack(form, m)
                End Sub)
    End Sub

    <Fact>
    Public Sub EscalateChannelLoadsAndCommitsBack()
        ' Escalate always and enabled, field programming off; escalate channel 152 MHz typed with
        ' the wideband flag (bit 7 of byte 0), QC 5, 1 minute apart, DTMF ID 9*0; no ID on channel 1.
        ' A Selcall code left in the escalate channel's second ID slot is cleared, as the screen
        ' has no Selcall ID for it.
        Dim m = Memory(6, &H10, 134, &H6, 13, &HB3, 14, &H80, 16, 5, 17, 4, 247, 3, 248, 9, 249, 10, 250, 0, 353, 2, 354, 1, 355, 2)
        Dialogs(Sub()
                    Dim form = Read(m)
                    m(353) = 0
                    Assert.True(form.chkEscalateEn.Checked And form.gbEscalateChannel.Enabled And form.chkWidebandINPUT_3.Checked)
                    Assert.Equal("Typed Entry", form.cmbTxFrqTable1_3.Text)
                    Assert.Equal("152.000000", form.rtbTxFreq1_3.Text)
                    Assert.Equal({"05 QC 79.7", "1 minute"}, {form.cmbTxScc1_3.Text, form.cmbTimeBetweenMsgESC.Text})
                    Assert.True(form.rbDTMF_ESC.Checked And form.rbANINone1_2.Checked And form.pnlANINone1_2.Visible)
                    Assert.Equal("9*0", form.rtbDTMF_ESC.Text)
                    Assert.False(form.chkPTTProgEn.Checked)
                    AssertCommitsBack(form, m)
                End Sub)
    End Sub

    <Fact>
    Public Sub OffGridAndRefusedOutOfRangeFrequenciesAreNotKept()
        Dim form As FrmMain = Nothing
        Dim seen = Dialogs(Sub()
                               form = Read(Memory())
                               form.rtbTxFreq1_2.Focus()
                               TypeIn(form.rtbTxFreq1_2, "1516251" & vbCr)
                               Assert.Equal("154.51500", form.rtbTxFreq1_2.Text)
                               form.rtbTxFreq1_2.SelectAll()
                               TypeIn(form.rtbTxFreq1_2, "170" & vbCr)
                               Assert.Equal("154.51500", form.rtbTxFreq1_2.Text)
                               form.rtbTxFreq1_2.SelectAll()
                               TypeIn(form.rtbTxFreq1_2, "152" & vbCr)
                               Assert.Equal("152.000000", form.rtbTxFreq1_2.Text)
                           End Sub)
        Assert.Equal(2, seen.Count)
        Assert.Contains("151.6251, is not a valid frequency", seen(0))
        Assert.Contains("outside the radio's specified range", seen(1))
    End Sub

    <Fact>
    Public Sub IdAndFrequencyFieldsTakeKeypadCharactersAndEscRestores()
        Dialogs(Sub()
                    Dim form = Read(Memory(237, 3, 238, 1, 239, 2, 240, 3))
                    form.rtbDTMF_1cl_2.Focus()
                    form.rtbDTMF_1cl_2.SelectAll()
                    TypeIn(form.rtbDTMF_1cl_2, "4x5a#E" & vbCr)
                    Assert.Equal("45A#", form.rtbDTMF_1cl_2.Text)
                    TypeIn(form.rtbDTMF_1cl_2, ChrW(27))
                    Assert.Equal("123", form.rtbDTMF_1cl_2.Text)
                    TypeIn(form.rtbTxFreq1_2, "15")
                    TypeIn(form.rtbTxFreq1_2, ChrW(27))
                    Assert.Equal("154.51500", form.rtbTxFreq1_2.Text)
                End Sub)
    End Sub

    <Fact>
    Public Sub TwoCharacterIdIsRefusedAndNothingIsSaved()
        Dim seen = Dialogs(Sub()
                               Dim form = Read(Memory(237, 3, 238, 1, 239, 2, 240, 3))
                               form.rtbDTMF_1cl_2.Focus()
                               form.rtbDTMF_1cl_2.SelectAll()
                               TypeIn(form.rtbDTMF_1cl_2, "12" & vbCr)
                               form.tsmFileSave.PerformClick()
                           End Sub)
        Assert.Equal(2, seen.Count)
        Assert.Contains("Input ID Code must have 3 to 7 characters", seen(0))
        Assert.Contains("Error saving form data...", seen(1))
    End Sub

    <Fact>
    Public Sub TxAlertToneBoxesEnableTheirToneChoice()
        Dialogs(Sub()
                    Dim form = Read(Memory())
                    Dim click = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    For Each box In {form.chkTXAlertTone1_2, form.chkTXAlertTone1_2, form.chkTXAlertTone1, form.chkTXAlertTone1}
                        click.Invoke(box, New Object() {EventArgs.Empty})
                        Assert.Equal(box.Checked, If(box Is form.chkTXAlertTone1, form.pnlAlertTone, form.pnlAlertTone_2).Enabled)
                    Next
                End Sub)
    End Sub

    <Fact>
    Public Sub WidebandBoxesFollowTheirOwnChannel()
        Dialogs(Sub()
                    ' Canadian table entries are wide.
                    Dim form = Read(Memory(1, 1, 14, 1), "QUARINOR-151-CANADA")
                    form.cmbTxFrqTable1_2.SelectedIndex = 2
                    Assert.True(form.chkWidebandINPUT_2.Checked)
                    ' Entering the escalate channel's frequency locks its own box, not channel 1's.
                    form = Read(Memory(0, &H31, 1, &HF5, 6, &H10, 134, &H4))
                    form.rtbTxFreq1_3.Focus()
                    Assert.False(form.chkWidebandINPUT_3.Enabled)
                    Assert.True(form.chkWidebandINPUT_2.Enabled)
                End Sub)
    End Sub
End Class
