' Handles the main form's alignment tuning, the saving of tuned values and the filling of the
' screen from the radio image. A Tune routine records which item is being tuned in NowTuning and
' its starting value in OldValue, and it opens a transmit session through TuningComm. The Commit
' functions copy the text boxes into currAlignmentData and RadioData, and cmdSaveTuning_Click then
' writes currAlignmentData to the radio one byte at a time. The Load routines do the reverse,
' filling controls from RadioData with loading set while they run.
Partial Public Class FrmMain
  Inherits System.Windows.Forms.Form

#Region "Tuning"
  Private Sub TuneAudioTone()
    Dim TuningString As String
    Dim TxByteCnt As Int32

    ' All seven choices are disabled first, and then only the checked one is enabled again, so the
    ' user cannot move to another item while a tuning session is open.
    rbAlign_W_DTMF.Enabled = False
    rbAlign_N_DTMF.Enabled = False
    rbSidetoneLvl.Enabled = False
    rbTwoToneEnStartDel.Enabled = False
    rbDTMFStartDly.Enabled = False
    rbDTMFOnTime.Enabled = False
    rbDTMFOffTime.Enabled = False
    'roll through the choices and tune
    If rbAlign_W_DTMF.Checked = True Then
      rbAlign_W_DTMF.Enabled = True
      NowTuning = 30
      ' Val reads the leading number of the text and gives 0 for empty or non-numeric text, so a
      ' blank box starts the slider check from 0.
      OldValue = Val(rtbAlign_W_DTMF.Text)
    ElseIf rbAlign_N_DTMF.Checked = True Then
      rbAlign_N_DTMF.Enabled = True
      NowTuning = 31
      OldValue = Val(rtbAlign_N_DTMF.Text)
    ElseIf rbSidetoneLvl.Checked = True Then
      rbSidetoneLvl.Enabled = True
      NowTuning = 32
      OldValue = Val(rtbSidetoneLvl.Text)
    ElseIf rbTwoToneEnStartDel.Checked = True Then
      rbTwoToneEnStartDel.Enabled = True
      NowTuning = 33
      OldValue = Val(rtbTwoToneEnStartDel.Text)
    ElseIf rbDTMFStartDly.Checked = True Then
      rbDTMFStartDly.Enabled = True
      NowTuning = 34
      OldValue = Val(rtbDTMFStartDly.Text)

    ElseIf rbDTMFOnTime.Checked = True Then
      rbDTMFOnTime.Enabled = True
      NowTuning = 35
      OldValue = Val(rtbDTMFOnTime.Text)

    ElseIf rbDTMFOffTime.Checked = True Then
      rbDTMFOffTime.Enabled = True
      NowTuning = 36
      OldValue = Val(rtbDTMFOffTime.Text)

    End If

    ' enable the text box & place focus in box
    Select Case NowTuning
      ' Only the two DTMF deviation items talk to the radio. The other five are plain typed values
      ' and are handled by the next case.
      Case 30, 31
        ' If the radio does not answer, no tuning command is sent. The selection panel and reset
        ' button are handed back so the user can try again.
        If Not PingRadio() Then
          Beep()
          MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
          Me.BringToFront()
          Me.Cursor = Cursors.Default
          'now enable radio reading flpSelect options
          flpSelect.Enabled = True
          lblSelect.Enabled = True
          cmdReset.Enabled = True
          cmdReset.BringToFront()
          Exit Sub
        Else
          'send 1kHz tone, default DTMF deviation
          If NowTuning = 30 Then
            ' The argument to SendInitRadio is the only thing that differs between the wide choice
            ' (3) and the narrow choice (4); the rest of the command sequence is the same.
            TuningComm.SendInitRadio(3)
          Else
            TuningComm.SendInitRadio(4)
          End If
          TuningComm.ActivateRadioTx()
          TuningString = "*82" & "0A" & "00"
          TxByteCnt = 4
          TuningComm.SendCommandToRadio(TuningString, TxByteCnt, Echo, 2)
          TuningString = "*13"
          TxByteCnt = 6
          TuningComm.SendCommandToRadio(TuningString, TxByteCnt, Echo, 2)
          _cmdTune_7.Enabled = False
          _cmdSave_7.Enabled = True
          cmdCancel_7.Enabled = True
          ' A WinForms scroll bar can only reach Maximum - LargeChange + 1 by user action, so that
          ' is the top of the accepted range. For example, with Minimum 0, Maximum 109 and
          ' LargeChange 10, a stored 100 is used as it is and a stored 101 is not.
          If _hsbAdjust_7.Minimum <= OldValue And _hsbAdjust_7.Maximum - _hsbAdjust_7.LargeChange + 1 >= OldValue Then
            _hsbAdjust_7.Value = OldValue
          Else
            ' An out-of-range start value is replaced by the middle of the reachable range; in the
            ' example above that is (100 - 0) / 2 + 0 = 50. The text box is then rewritten so that
            ' it matches the slider.
            _hsbAdjust_7.Value = ((_hsbAdjust_7.Maximum - _hsbAdjust_7.LargeChange + 1 - _hsbAdjust_7.Minimum) / 2) + _hsbAdjust_7.Minimum
            If rbAlign_W_DTMF.Checked = True Then
              rtbAlign_W_DTMF.Text = Str(_hsbAdjust_7.Value)
              rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbAlign_N_DTMF.Checked = True Then
              rtbAlign_N_DTMF.Text = Str(_hsbAdjust_7.Value)
              rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center
            End If
          End If
          ' The starting value is sent at once, so the radio transmits at the slider position
          ' before the user moves it. CByte limits the slider to the range 0 to 255 here.
          TuningComm.SendDatatoRadio(TuningComm.formattedHex(CByte(_hsbAdjust_7.Value), 2))
          _hsbAdjust_7.Enabled = True
        End If
      Case 32, 33, 34, 35, 36
        ' No radio traffic happens for these items. The box is made editable and all of its text
        ' is selected, so what the user types replaces the old value.
        If rbSidetoneLvl.Checked = True Then
          rtbSidetoneLvl.Enabled = True
          rtbSidetoneLvl.ReadOnly = False
          rtbSidetoneLvl.Focus()
          rtbSidetoneLvl.SelectionStart = 0
          rtbSidetoneLvl.SelectionLength = Len(rtbSidetoneLvl.Text)
          _cmdTune_7.Enabled = False
          _cmdSave_7.Enabled = True
          cmdCancel_7.Enabled = True
        ElseIf rbTwoToneEnStartDel.Checked = True Then
          rtbTwoToneEnStartDel.Enabled = True
          rtbTwoToneEnStartDel.ReadOnly = False
          _cmdTune_7.Enabled = False
          _cmdSave_7.Enabled = True
          cmdCancel_7.Enabled = True
          rtbTwoToneEnStartDel.Focus()
          rtbTwoToneEnStartDel.SelectionStart = 0
          rtbTwoToneEnStartDel.SelectionLength = Len(rtbTwoToneEnStartDel.Text)
        ElseIf rbDTMFStartDly.Checked = True Then
          rtbDTMFStartDly.Enabled = True
          rtbDTMFStartDly.ReadOnly = False
          _cmdTune_7.Enabled = False
          _cmdSave_7.Enabled = True
          cmdCancel_7.Enabled = True
          rtbDTMFStartDly.Focus()
          rtbDTMFStartDly.SelectionStart = 0
          rtbDTMFStartDly.SelectionLength = Len(rtbDTMFStartDly.Text)
        ElseIf rbDTMFOnTime.Checked = True Then
          rtbDTMFOnTime.Enabled = True
          rtbDTMFOnTime.ReadOnly = False
          _cmdTune_7.Enabled = False
          _cmdSave_7.Enabled = True
          cmdCancel_7.Enabled = True
          rtbDTMFOnTime.Focus()
          rtbDTMFOnTime.SelectionStart = 0
          rtbDTMFOnTime.SelectionLength = Len(rtbDTMFOnTime.Text)
        ElseIf rbDTMFOffTime.Checked = True Then
          rtbDTMFOffTime.Enabled = True
          rtbDTMFOffTime.ReadOnly = False
          _cmdTune_7.Enabled = False
          _cmdSave_7.Enabled = True
          cmdCancel_7.Enabled = True
          rtbDTMFOffTime.Focus()
          rtbDTMFOffTime.SelectionStart = 0
          rtbDTMFOffTime.SelectionLength = Len(rtbDTMFOffTime.Text)
        End If

      ' Reached only when NowTuning holds a code outside 30 to 36, which can happen if no choice
      ' was checked and an earlier tuning left a different code.
      Case Else
        MsgBox("Error:  Improper case index for Audible Tone Deviation change.", MsgBoxStyle.OkOnly, "Internal Error")
        Me.BringToFront()
        Exit Sub
    End Select
  End Sub

  Private Sub TunePower()

    ' Four choices are disabled, but only _OptSelect_20 and _OptSelect_21 are checked below and
    ' enabled again.
    _OptSelect_20.Enabled = False
    _OptSelect_21.Enabled = False
    _OptSelect_22.Enabled = False
    _OptSelect_23.Enabled = False

    'roll through the choices and tune
    If _OptSelect_20.Checked = True Then
      _OptSelect_20.Enabled = True
      NowTuning = 20
      OldValue = Val(rtbLowPwr.Text)
    ElseIf _OptSelect_21.Checked = True Then
      _OptSelect_21.Enabled = True
      NowTuning = 21
      OldValue = Val(rtbHighPwr.Text)
    End If

    ' The radio is pinged after NowTuning and OldValue are set but before any transmit command, so
    ' a missing radio leaves nothing keyed.
    If Not PingRadio() Then
      Beep()
      MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
      Me.BringToFront()
      Me.Cursor = Cursors.Default
      'now enable radio reading flpSelect options
      flpSelect.Enabled = True
      lblSelect.Enabled = True
      cmdReset.Enabled = True
      cmdReset.BringToFront()
      Exit Sub
    End If

    TuningComm.SendInitRadio(4)
    TuningComm.ActivateRadioTx()
    TuningComm.SendCommandToRadio("*17", 6, Echo, 2)

    _cmdTune_5.Enabled = False
    _cmdSave_5.Enabled = True
    cmdCancel_5.Enabled = True

    ' This uses the same reachable-range check and mid-point fallback as the DTMF tuning, applied
    ' to _hsbAdjust_5.
    If _hsbAdjust_5.Minimum <= OldValue And _hsbAdjust_5.Maximum - _hsbAdjust_5.LargeChange + 1 >= OldValue Then
      _hsbAdjust_5.Value = OldValue
    Else
      _hsbAdjust_5.Value = ((_hsbAdjust_5.Maximum - _hsbAdjust_5.LargeChange + 1 - _hsbAdjust_5.Minimum) / 2) + _hsbAdjust_5.Minimum
      Select Case NowTuning
        Case 20
          rtbLowPwr.Text = Str(_hsbAdjust_5.Value)
          rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
        Case 21
          rtbHighPwr.Text = Str(_hsbAdjust_5.Value)
          rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
      End Select
    End If

    ' The current slider value goes out straight away as a two-digit hex byte, as in the DTMF
    ' tuning.
    TuningComm.SendDatatoRadio(TuningComm.formattedHex(CByte(_hsbAdjust_5.Value), 2))

    _hsbAdjust_5.Enabled = True

  End Sub

  Private Sub TuneModBalance()

    ' TuningString starts as the balance command. The same variable is then reused for the data
    ' byte that is sent after the command.
    Dim TuningString As String = cmd_Adj_Bal

    If rbAlignBal.Checked = True Then
      NowTuning = 3
      OldValue = Val(rtbAlignBal.Text)
    End If
    TuningComm.SendInitRadio(4)
    TuningComm.ActivateRadioTx()
    TuningComm.SendCommandToRadio(TuningString, 6, Echo, 2)

    _cmdSave_2.Enabled = True
    cmdCancel_2.Enabled = True
    _cmdTune_2.Enabled = False
    ' Unlike the other tuning routines, this range check uses Maximum itself rather than Maximum -
    ' LargeChange + 1.
    If _hsbAdjust_2.Minimum <= OldValue And _hsbAdjust_2.Maximum >= OldValue Then
      If NowTuning = 1 Then
        _hsbAdjust_2.Value = OldValue
        TuningString = TuningComm.formattedHex(CByte(_hsbAdjust_2.Value), 2)
      ElseIf NowTuning = 3 Then
        If OldValue >= 0 Then ' positive values only
          _hsbAdjust_2.Value = OldValue
          TuningString = TuningComm.formattedHex(CByte(_hsbAdjust_2.Value), 2)
        End If
      End If
    Else
      ' The fallback is the midpoint of the full range. For example, Minimum -10 and Maximum 10
      ' gives (10 - -10) / 2 + -10 = 0.
      _hsbAdjust_2.Value = ((_hsbAdjust_2.Maximum - _hsbAdjust_2.Minimum) / 2) + _hsbAdjust_2.Minimum
      If NowTuning = 1 Or NowTuning = 3 Then
        rtbAlignBal.Text = Str(_hsbAdjust_2.Value)
        rtbAlignBal.SelectionAlignment = HorizontalAlignment.Center
        TuningString = TuningComm.formattedHex(CByte(_hsbAdjust_2.Value), 2)
      ElseIf NowTuning = 2 Then
        ' Adding 256 turns a negative slider value into its one-byte two's-complement form. For
        ' example, -3 gives 255 + -3 + 1 = 253.
        TuningString = TuningComm.formattedHex(CByte(255 + _hsbAdjust_2.Value + 1), 2)
      End If
    End If
    ' Sends whatever TuningString holds after the branches above.
    TuningComm.SendDatatoRadio(TuningString)

    _hsbAdjust_2.Enabled = True

  End Sub

#End Region
#Region "Database Interaction"

#Region "COMMIT Data to Internal databases"
  Private Function CommitFreqData() As Boolean
    ' Val makes empty or non-numeric text 0 before CByte, so only values above 255 (or below 0)
    ' fail here.
    currAlignmentData.FREF1 = CByte(Val(rtbFreqAdj.Text))
    Return True
  End Function

  Private Function CommitVoiceData() As Boolean
    ' CByte on a String parses the text, rounds it, and throws for text that is not numeric or
    ' lies outside 0 to 255. Each field below is updated only if every line above it succeeded.
    currAlignmentData.WVDEV = CByte(rtbVoiceWB.Text)
    currAlignmentData.NVDEV = CByte(rtbVoiceNB.Text)
    currAlignmentData.NVQCDEV = CByte(rtbVoiceQCNB.Text)
    currAlignmentData.WVQCDEV = CByte(rtbVoiceQCWB.Text)

    Return True
  End Function

  Private Function CommitToneData() As Boolean
    currAlignmentData.WQCDEV = CByte(rtbQCDevWB.Text)
    currAlignmentData.NQCDEV = CByte(rtbQCDevNB.Text)
    Return True
  End Function

  Private Function CommitPowerData() As Boolean
    ' Only the low power level is copied from the screen; the other power bytes written by
    ' cmdSaveTuning_Click come from currAlignmentData as they already are.
    currAlignmentData.PWRL = CByte(rtbLowPwr.Text)

    Return True
  End Function

  Private Function CommitDTMFData() As Boolean

    currAlignmentData.WDTMFDEV = CByte(rtbAlign_W_DTMF.Text)
    currAlignmentData.NDTMFDEV = CByte(rtbAlign_N_DTMF.Text)
    ' The typed two-tone start delay is stored as the DTMF start delay is below, then shown by
    ' the same rule: a count of 255 shows as "8000", and any lower count shows as whole
    ' milliseconds truncated by Int.
    If Val(rtbTwoToneEnStartDel.Text) > 7984 Then
      RadioData.UserPrefs.TwoToneEnStartDel = 255
    Else
      RadioData.UserPrefs.TwoToneEnStartDel = CByte(Val(rtbTwoToneEnStartDel.Text) / 1000 * 32) 'ms - > unit
    End If
    If (Int(((RadioData.UserPrefs.TwoToneEnStartDel / 32) * 1000)) > 7960) Then
      rtbTwoToneEnStartDel.Text = "8000"
    Else
      ' Writing the stored count back shows the user the rounded value. For example, 100 ms is
      ' stored as 3 and shown as Int(3 / 32 * 1000) = 93.
      rtbTwoToneEnStartDel.Text = Int((RadioData.UserPrefs.TwoToneEnStartDel / 32) * 1000)
    End If

    ' CDbl throws on empty or non-numeric text, whereas the Val used in the next branch would give
    ' 0.
    If CDbl(rtbDTMFStartDly.Text) > 7984 Then
      RadioData.DTMFCodeTable.DtmfDel = 255
    Else
      RadioData.DTMFCodeTable.DtmfDel = CByte(Val(rtbDTMFStartDly.Text) / 1000 * 32) 'ms - > unit
    End If

    If (Int((RadioData.DTMFCodeTable.DtmfDel / 32) * 1000)) > 7960 Then
      rtbDTMFStartDly.Text = "8000"
    Else
      rtbDTMFStartDly.Text = Int((RadioData.DTMFCodeTable.DtmfDel / 32) * 1000)
    End If

    rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center

    ' For on and off times the text is rewritten only when it is capped to "8000"; otherwise the
    ' typed value stays on screen, even though the stored count is rounded.
    If CDbl(rtbDTMFOnTime.Text) > 7984 Then
      RadioData.DTMFCodeTable.DtmfOn = 255
      rtbDTMFOnTime.Text = "8000"
    Else
      RadioData.DTMFCodeTable.DtmfOn = CByte(Val(rtbDTMFOnTime.Text) / 1000 * 32) 'ms - > unit
    End If

    If CDbl(rtbDTMFOffTime.Text) > 7984 Then
      RadioData.DTMFCodeTable.DtmfOff = 255
      rtbDTMFOffTime.Text = "8000"
    Else
      RadioData.DTMFCodeTable.DtmfOff = CByte(Val(rtbDTMFOffTime.Text) / 1000 * 32) 'ms - > unit
    End If

    Return True

  End Function

#End Region

#End Region


  Private Sub cmdReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdReset.Click
    Dim resp As Integer
    resp = MsgBox("Are you sure you want to reset all radio alignment values to the factory settings?", vbQuestion + vbOKCancel, "Reset to Factory Alignment")
    Me.BringToFront()
    ' Only an explicit Cancel stops the reset. The OK answer goes on to overwrite the radio.
    If resp = vbCancel Then
      Exit Sub
    End If
    ' The selection panel, Exit and Reset stay disabled until the radio has been rewritten and the
    ' screen reloaded, so no other action can overlap the reset.
    flpSelect.Enabled = False
    lblSelect.Enabled = False
    cmdExit.Enabled = False
    cmdReset.Enabled = False

    TuningComm.RestoreAlignmentsToDefaults()

    'RestoreAlignmentsToDefaults() now set up to send the new alignment table to the radio
    TuningComm.ProgramFrequencyData()
    TuningComm.ProgramDeviationData()
    TuningComm.ProgramMiscData()
    TuningComm.ProgramPowerData()
    ' The screen is refilled only after all four program calls, with loading held True for the
    ' whole reload and cleared afterward.
    loading = True
    LoadFreqData()
    LoadToneData()
    LoadVoiceData()
    LoadDTMFData()
    LoadPowerData()
    loading = False

    flpSelect.Enabled = True
    lblSelect.Enabled = True
    cmdExit.Enabled = True
    cmdReset.Enabled = True
    Me.Cursor = Cursors.Default
  End Sub

#Region "Add Tuning to the internal database"

  ' SEND IT TO THE RADIO
  Private Sub cmdSaveTuning_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSaveTuning.Click
    Dim TxIEStr As String
    'Program the Eeprom
    TxIEStr = cmd_Write & formattedHexint(&HC0, 4) & formattedHex(currAlignmentData.FREF1, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)

    TxIEStr = cmd_Write & formattedHexint(&HC1, 4) & formattedHex(currAlignmentData.WVDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)
    TxIEStr = cmd_Write & formattedHexint(&HC2, 4) & formattedHex(currAlignmentData.NVDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)
    TxIEStr = cmd_Write & formattedHexint(&HC3, 4) & formattedHex(currAlignmentData.NVQCDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)

    TxIEStr = cmd_Write & formattedHexint(&HC4, 4) & formattedHex(currAlignmentData.WQCDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)
    TxIEStr = cmd_Write & formattedHexint(&HC5, 4) & formattedHex(currAlignmentData.NQCDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)

    ' PWRLSLP1 and PWRLSLP2 are written from currAlignmentData without being set by any Commit
    ' function in this class.
    TxIEStr = cmd_Write & formattedHexint(&HCA, 4) & formattedHex(currAlignmentData.PWRL, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)
    TxIEStr = cmd_Write & formattedHexint(&HCB, 4) & formattedHex(currAlignmentData.PWRLSLP1, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)
    TxIEStr = cmd_Write & formattedHexint(&HCC, 4) & formattedHex(currAlignmentData.PWRLSLP2, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)

    TxIEStr = cmd_Write & formattedHexint(&HD1, 4) & formattedHex(currAlignmentData.WDTMFDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)
    TxIEStr = cmd_Write & formattedHexint(&HD2, 4) & formattedHex(currAlignmentData.NDTMFDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)

    TxIEStr = cmd_Write & formattedHexint(&HD8, 4) & formattedHex(currAlignmentData.WVQCDEV, 2) & vbCr
    Call TuningComm.SendCommandToRadio(TxIEStr, 4, Globals.Echo, 6)
  End Sub
#End Region

#Region "Form Control / Administration"
  Public Sub DisableMenusNoComm()
    ' Clears the shared Connected flag, which EnableMenus reads to decide whether the Radio menu
    ' may come back.
    lblComStatus.Text = "Dis-Connected"
    lblComStatus.ForeColor = Color.Red
    Connected = False
    gbVoiceMessages_2.Enabled = False
    tsmRadio.Enabled = False
  End Sub
  Public Sub EnableMenus_wComm()
    lblComStatus.Text = "Connected"
    lblComStatus.ForeColor = Color.Black
    Connected = True
    ' Refresh repaints the status label immediately, rather than waiting for the message loop to
    ' get to it.
    lblComStatus.Refresh()
    tsmTerminalMode.ShortcutKeys = (System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Tab)
    tsmReadRadio.Enabled = True
    tsmUpgradeFirmware.Enabled = True
    tsmRadio.Enabled = True
    gbVoiceMessages_2.Enabled = True
    Me.Cursor = Cursors.Default
  End Sub

  Public Sub DisableMenus()
    ' Turns off the File, Radio and Edit menus while a job runs.
    tsmFile.Enabled = False
    tsmRadio.Enabled = False
    tsmEdit.Enabled = False
  End Sub

  Public Sub EnableMenus()
    ' The Radio menu comes back only while the radio is connected.
    tsmFile.Enabled = True
    tsmRadio.Enabled = Connected
    tsmEdit.Enabled = True
  End Sub

#End Region

#Region "Load Data from Radio"
  Public Function LoadMainFormData() As Boolean
    Reading = True

    Reading = False
    rtbCustID.Text = RadioData.UserPrefs.EECust
    EnableMenus()

    Me.Refresh()
    Return True
  End Function

  ''' <summary>
  ''' Fills the main screen from RadioData, the inverse of CommitExpandedData: channel index 0, and
  ''' index 1 when EscalatePlus. loading keeps the table handlers quiet. The QC/DQC combos are set
  ''' before their invert boxes and cmbEscMsgOn before chkEscalateEn, whose handlers clear them.
  ''' </summary>
  Public Sub Load_Expanded_Data()
    loading = True
    lblModel.Text = "Model:  " & ModelDescription
    rtbCustID.Text = RadioData.UserPrefs.EECust

    ' A table channel has byte 0 = 0 and its table value in byte 1; a typed one its frequency code.
    If RadioData.ChanStruct(0, 0) = 0 Then
      ' Combo index 0 is the typed-frequency entry, so a table position p is shown at p + 1. The
      ' frequency text is then looked up again with the combo index minus 1.
      cmbTxFrqTable1_2.SelectedIndex = TableFreqIndex(RadioData.ChanStruct(0, 1)) + 1
      rtbTxFreq1_2.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1_2.SelectedIndex - 1))
      chkWidebandINPUT_2.Enabled = False
    Else
      cmbTxFrqTable1_2.SelectedIndex = 0
      ' The two bytes form one 16-bit code. For example, bytes &H12 and &H34 give 18 * 256 + 52 =
      ' 4660.
      rtbTxFreq1_2.Text = freqToStr(RadioData.ChanStruct(0, 0) * 256 + RadioData.ChanStruct(0, 1))
      chkWidebandINPUT_2.Enabled = Not (MURS Or CAN_GMRS)
    End If
    rtbTxFreq1_2.SelectionAlignment = HorizontalAlignment.Center
    ' Bit 7 of byte 2 marks a DQC code (bit 0 of byte 2 and byte 3); otherwise byte 3 is the BCD QC index.
    If (RadioData.ChanStruct(0, 2) And &H80) <> 0 Then
      ' The whole two-byte value, flag bits included, is passed to DQCIndexFromCode.
      cmbTxScc1_2.SelectedIndex = DQCIndexFromCode(RadioData.ChanStruct(0, 2) * 256 + RadioData.ChanStruct(0, 3))
    Else
      cmbTxScc1_2.SelectedIndex = BcdToBin(RadioData.ChanStruct(0, 3))
    End If
    ' The other bits of byte 2 map one to one onto checkboxes: &H40 polarity, &H4 wideband, &H20
    ' alert tone, &H8 low alert tone and &H10 short alert tone. High tone is simply the opposite
    ' of low tone.
    chkQCEncodePol1_2.Checked = (RadioData.ChanStruct(0, 2) And &H40) <> 0
    chkWidebandINPUT_2.Checked = (RadioData.ChanStruct(0, 2) And &H4) <> 0
    chkTXAlertTone1_2.Checked = (RadioData.ChanStruct(0, 2) And &H20) <> 0
    rbAlertToneLow_2.Checked = (RadioData.ChanStruct(0, 2) And &H8) <> 0
    rbAlertToneHigh_2.Checked = Not rbAlertToneLow_2.Checked
    pnlAlertTone_2.Enabled = chkTXAlertTone1_2.Checked
    chkShortAlertTone1_2.Checked = (RadioData.ChanStruct(0, 2) And &H10) <> 0
    chkLBFAFB_2.Checked = RadioData.UserPrefs.LBFAFB
    chkPressNHoldRes_2.Checked = RadioData.MessageRepeatData.PressNHoldRes(0, 8)
    ' The checkbox shows the inverse of the stored PTTProgEn flag.
    chkPTTProgEn.Checked = Not RadioData.UserPrefs.PTTProgEn
    ' The stored delay is in quarter units, so a stored 10 is shown as 2.5.
    rtbMsgDlyTX_2.Text = RadioData.UserPrefs.DelBeforeBeep / 4
    rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center

    ' The channel's ID is in the transmit halves: DTMF from slot 11, Selcall from slot 8.
    rtbDTMF_1cl_2.Text = DTMFCodeStr(0, 11, RadioData.DTMFCodeTable.DTMFLen(0, 1))
    rtbSelcall_1cl_2.Text = SelcallCodeStr(0, 8, RadioData.IDCodeTable.IDCodeLen(0, 1))
    ' If both the DTMF and the Selcall strings are non-empty, DTMF wins. If both are empty, the
    ' None option is chosen, and exactly one panel is left visible.
    rbDTMF1_2.Checked = rtbDTMF_1cl_2.TextLength > 0
    rbSelcall1_2.Checked = Not rbDTMF1_2.Checked And rtbSelcall_1cl_2.TextLength > 0
    rbANINone1_2.Checked = Not (rbDTMF1_2.Checked Or rbSelcall1_2.Checked)
    pnlDTMF_1cl_2.Visible = rbDTMF1_2.Checked
    pnllSelcall_1cl_2.Visible = rbSelcall1_2.Checked
    pnlANINone1_2.Visible = rbANINone1_2.Checked

    cmbRepeatMsgCL1_2.SelectedIndex = RadioData.MessageRepeatData.RepeatMsg(0, 0)
    ' The time is stored one above its combo index, so a stored 0 gives -1, which leaves the combo
    ' with no selection.
    cmbTimeBetweenMsgCL1_2.SelectedIndex = RadioData.MessageRepeatData.TimeBetweenMsg(0, 0) - 1
    cmbRepeatPhraseCL1_2.SelectedIndex = RadioData.MessageRepeatData.RepeatPhrase(0, 0)
    cmbRepeatPhraseOP1_2.SelectedIndex = RadioData.MessageRepeatData.RepeatPhrase(0, 1)
    cmbEscMsgOn.SelectedIndex = RadioData.MessageRepeatData.EscMsgOn(0)

    If EscalatePlus Then
      If RadioData.ChanStruct(1, 0) = 0 Then
        cmbTxFrqTable1_3.SelectedIndex = TableFreqIndex(RadioData.ChanStruct(1, 1)) + 1
        rtbTxFreq1_3.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1_3.SelectedIndex - 1))
        ' For a table channel, the wideband box shows the inverse of the table's BWTable entry,
        ' and the user cannot change it.
        chkWidebandINPUT_3.Checked = Not RadioData.BWTable(cmbTxFrqTable1_3.SelectedIndex - 1)
        chkWidebandINPUT_3.Enabled = False
      Else
        ' On this channel bit 7 of byte 0 is the wideband flag, the rest the frequency code.
        cmbTxFrqTable1_3.SelectedIndex = 0
        ' Masking with &H7F takes the wideband flag out of the code first. For example, bytes &H92
        ' and &H34 give 18 * 256 + 52 = 4660 with the wideband box checked.
        rtbTxFreq1_3.Text = freqToStr((RadioData.ChanStruct(1, 0) And &H7F) * 256 + RadioData.ChanStruct(1, 1))
        chkWidebandINPUT_3.Checked = (RadioData.ChanStruct(1, 0) And &H80) <> 0
        chkWidebandINPUT_3.Enabled = Not (MURS Or CAN_GMRS)
      End If
      If (RadioData.ChanStruct(1, 2) And &H80) <> 0 Then
        cmbTxScc1_3.SelectedIndex = DQCIndexFromCode(RadioData.ChanStruct(1, 2) * 256 + RadioData.ChanStruct(1, 3))
      Else
        cmbTxScc1_3.SelectedIndex = BcdToBin(RadioData.ChanStruct(1, 3))
      End If
      chkQCEncodePol1_3.Checked = (RadioData.ChanStruct(1, 2) And &H40) <> 0
      ' 0 is "Same"; other times are stored one above their index.
      cmbTimeBetweenMsgESC.SelectedIndex = IIf(RadioData.MessageRepeatData.TimeBetweenMsg(1, 0) = 0, 0, RadioData.MessageRepeatData.TimeBetweenMsg(1, 0) - 1)

      ' The escalate channel's ID is in the receive halves, from slot 1.
      rtbDTMF_ESC.Text = DTMFCodeStr(1, 1, RadioData.DTMFCodeTable.DTMFLen(1, 0))
      rtbSelcall_ESC.Text = SelcallCodeStr(1, 1, RadioData.IDCodeTable.IDCodeLen(1, 0))
      rbDTMF_ESC.Checked = rtbDTMF_ESC.TextLength > 0
      rbSelcall_ESC.Checked = Not rbDTMF_ESC.Checked And rtbSelcall_ESC.TextLength > 0
      rbANINoneESC.Checked = Not (rbDTMF_ESC.Checked Or rbSelcall_ESC.Checked)
      pnlDTMF_ESC.Visible = rbDTMF_ESC.Checked
      pnllSelcall_ESC.Visible = rbSelcall_ESC.Checked
      pnlANINoneESC.Visible = rbANINoneESC.Checked
      ' Set last, after cmbEscMsgOn and the escalate time have already been filled.
      chkEscalateEn.Checked = RadioData.UserPrefs.EnEscalateChan
    End If
    loading = False
  End Sub

  ''' <summary>N DTMF digits of channel Indx from slot First, each stored as its place in the keypad list.</summary>
  Private Function DTMFCodeStr(ByVal Indx As Integer, ByVal First As Integer, ByVal N As Integer) As String
    Dim k As Integer
    DTMFCodeStr = ""
    ' Mid is 1-based, so a stored 0 picks the first character of DTMFstr. An N of 0 runs no
    ' iterations and returns an empty string.
    For k = First To First + N - 1
      DTMFCodeStr = DTMFCodeStr & Mid(DTMFstr, RadioData.DTMFCodeTable.DTMFData(Indx, k) + 1, 1)
    Next
  End Function

  ''' <summary>N Selcall digits of channel Indx from slot First; 14 stands for the digit before it.</summary>
  Private Function SelcallCodeStr(ByVal Indx As Integer, ByVal First As Integer, ByVal N As Integer) As String
    Dim k As Integer
    SelcallCodeStr = ""
    For k = First To First + N - 1
      ' Values other than 14 are appended as their decimal text, so stored 1, 14, 3 gives "113". A
      ' 14 in the first slot appends nothing, because the string is still empty.
      SelcallCodeStr = SelcallCodeStr & IIf(RadioData.IDCodeTable.IDCodeData(Indx, k) = 14, Strings.Right(SelcallCodeStr, 1), RadioData.IDCodeTable.IDCodeData(Indx, k))
    Next
  End Function
#End Region

#Region "Generation 2 Changes"
  Public Sub LoadMainFormData2()
    flpMain.Visible = True

    ' Every escalate-related control follows EscalatePlus, the same flag Load_Expanded_Data uses
    ' to decide whether channel 1 is filled.
    If EscalatePlus Then
      chkShortAlertTone1_2.Enabled = True
      chkEscalateEn.Enabled = True
      lblTimeBetweenMsgESC.Enabled = True
      cmbTimeBetweenMsgESC.Enabled = True
      cmbEscMsgOn.Enabled = True
      lblEscMsgOn.Enabled = True
      cmd_RecordEscalateMsg.Enabled = True
      cmd_PlayEscalateMsg.Enabled = True
      rtb_EscalateMsg.Enabled = True
      lbl_PlayEscalateMsg.Enabled = True
    Else
      chkShortAlertTone1_2.Enabled = False
      chkEscalateEn.Enabled = False
      lblTimeBetweenMsgESC.Enabled = False
      cmbTimeBetweenMsgESC.Enabled = False
      cmbEscMsgOn.Enabled = False
      lblEscMsgOn.Enabled = False
      cmd_RecordEscalateMsg.Enabled = False
      cmd_PlayEscalateMsg.Enabled = False
      rtb_EscalateMsg.Enabled = False
      lbl_PlayEscalateMsg.Enabled = False

    End If
    ' The screen is filled after the enable states are set, in the fixed order: expanded data,
    ' then Selcall data, then alignment data.
    Load_Expanded_Data()

    Load_Selcall_Data()

    Load_Alignment_Data()
  End Sub

#End Region

End Class
