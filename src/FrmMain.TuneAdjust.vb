' Runs the radio alignment screens for frequency, tone, voice, DTMF and power settings. A Tune
' routine records the active setting in NowTuning and that setting's current box value in
' OldValue, prepares the radio, switches it to transmit, sends the setting's command and then the
' starting slider value. The shared Scroll handler sends each later slider value and shows it in
' the matching box. Cancel drops transmit, writes OldValue back into the box and restores the
' buttons. AlignActiveFrame chooses the branch in the shared handlers, so it must name the frame
' whose slider and buttons are in use.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.DateAndTime
Imports System.IO.Ports
Imports Microsoft.Win32


Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Alignment "

    ''' <summary>
    ''' Shared Cancel handler for five alignment frames. It relies on NowTuning and OldValue still
    ''' holding what the last Tune routine stored, so the box gets back its value from before tuning
    ''' rather than the last slider position.
    ''' </summary>
    Public Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel_7.Click, cmdCancel_5.Click, cmdCancel_4.Click, cmdCancel_3.Click, cmdCancel_1.Click
        ' Transmit is turned off only when the status label reads exactly "Connected". The screen
        ' is reset either way, so Cancel still unlocks the controls when no radio is attached.
        If lblComStatus.Text = "Connected" Then
            TuningComm.DeactivateRadioTx()
        End If

        Select Case AlignActiveFrame
            Case "Frequency"
                If NowTuning = 1 Then
                    ' An empty OldValue leaves the box as it is. A set value passes through CByte
                    ' and Math.Abs, and Str adds a leading space to the result, for example 132
                    ' shows as " 132".
                    If OldValue <> "" Then
                        rtbFreqAdj.Text = Str(Math.Abs(CByte(OldValue)))
                    End If
                    rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 2 Then
                    rtbDigFreqAdj.Text = Str(OldValue)
                    rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                End If
                ' Every frame follows the same pattern: the option buttons are re-enabled, Save
                ' and Cancel are disabled, and Tune is enabled and focused. The slider is then
                ' disabled, so no further values reach the radio until Tune is pressed again.
                _OptSelect_1.Enabled = True
                _cmdSave_1.Enabled = False
                cmdCancel_1.Enabled = False
                _cmdTune_1.Enabled = True
                _cmdTune_1.Focus()
                _hsbAdjust_1.Enabled = False
            Case "Tone"
                If NowTuning = 4 Then
                    ' Tone, DTMF and power values are written back as stored, without Str.
                    ' Frequency and voice values go through Str.
                    rtbQCDevWB.Text = OldValue
                    rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 5 Then
                    rtbQCDevNB.Text = OldValue
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                End If
                _OptSelect_4.Enabled = True
                _OptSelect_5.Enabled = True
                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False
                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False
            Case "Voice"
                If NowTuning = 10 Then
                    rtbVoiceWB.Text = Str(OldValue)
                    rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 11 Then
                    rtbVoiceQCWB.Text = Str(OldValue)
                    rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 12 Then
                    rtbVoiceNB.Text = Str(OldValue)
                    rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 13 Then
                    rtbVoiceQCNB.Text = Str(OldValue)
                    rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 14 Then
                    rtbDigitalDev.Text = Str(OldValue)
                    rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 15 Then
                    rtbDigitalSuperDev.Text = Str(OldValue)
                    rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
                End If
                _OptSelect_10.Enabled = True
                _OptSelect_11.Enabled = True
                _OptSelect_12.Enabled = True
                _OptSelect_13.Enabled = True
                rbDigitalDev.Enabled = True
                rbDigitalSuperDev.Enabled = True
                _cmdSave_4.Enabled = False
                cmdCancel_4.Enabled = False
                _cmdTune_4.Enabled = True
                _cmdTune_4.Focus()
                _hsbAdjust_4.Enabled = False
            Case "DTMF"
                If NowTuning = 30 Then
                    rtbAlign_W_DTMF.Text = OldValue
                    rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 31 Then
                    rtbAlign_N_DTMF.Text = OldValue
                    rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 32 Then
                    rtbSidetoneLvl.Text = OldValue
                    rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 33 Then
                    rtbTwoToneEnStartDel.Text = OldValue
                    rtbTwoToneEnStartDel.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 34 Then
                    rtbDTMFStartDly.Text = OldValue
                    rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 35 Then
                    rtbDTMFOnTime.Text = OldValue
                    rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 36 Then
                    rtbDTMFOffTime.Text = OldValue
                    rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center
                End If
                ' Besides restoring the value, the DTMF frame disables the level and timing boxes
                ' and re-enables all seven DTMF option buttons.
                rtbSidetoneLvl.Enabled = False
                rtbTwoToneEnStartDel.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False
                rbAlign_W_DTMF.Enabled = True
                rbAlign_N_DTMF.Enabled = True
                rbSidetoneLvl.Enabled = True
                rbTwoToneEnStartDel.Enabled = True
                rbDTMFStartDly.Enabled = True
                rbDTMFOnTime.Enabled = True
                rbDTMFOffTime.Enabled = True
                _cmdSave_7.Enabled = False
                cmdCancel_7.Enabled = False
                _cmdTune_7.Enabled = True
                _cmdTune_7.Focus()
                _hsbAdjust_7.Enabled = False
            Case "Power"
                If NowTuning = 20 Then
                    rtbLowPwr.Text = OldValue
                    rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                End If
                If NowTuning = 21 Then
                    rtbHighPwr.Text = OldValue
                    rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
                End If
                _OptSelect_20.Enabled = True
                _OptSelect_21.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True
                _cmdSave_5.Enabled = False
                cmdCancel_5.Enabled = False
                _cmdTune_5.Enabled = True
                _cmdTune_5.Focus()
                _hsbAdjust_5.Enabled = False
            ' Mod Bal restores nothing. It still falls through to the common reset below, as does
            ' any AlignActiveFrame text that matches no case.
            Case "Mod Bal"
                'Nothing at this time.
        End Select

        ' These steps run for every frame. They unlock the alignment selection list and the reset
        ' button, and return the cursor to normal.
        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One handler serves all five sliders. It mirrors the new position into the box of the checked
    ''' option and builds a two-character value for the radio from e.NewValue.
    ''' </summary>
    Private Sub hsbAdjust_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _hsbAdjust_7.Scroll, _hsbAdjust_5.Scroll, _hsbAdjust_4.Scroll, _hsbAdjust_1.Scroll, _hsbAdjust_3.Scroll
        'Scroll bar has scrolled, change data value on screen.
        Dim SendString As String
        ' ScrollCount is a single static shared by all five sliders. It flips between 0 and 1 on
        ' each accepted event, so only the first, third, fifth and later odd events send data to
        ' the radio.
        Static ScrollCount As Byte = 0
        'static added to avoid skipping 2 values sent to rx.
        'static varible will never be set to 0 if not static.
        If Not InProcess Then
            SendString = ""
            ' InProcess stays set while the event is handled. Any Scroll event that arrives during
            ' that time is dropped, not queued.
            InProcess = True
            Select Case AlignActiveFrame
                Case "Frequency"
                    If _OptSelect_1.Checked Then
                        rtbFreqAdj.Text = Str(e.NewValue)
                        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                        SendString = formattedHex(e.NewValue, 2)
                    ElseIf rbDigFreqAdj.Checked Then
                        rtbDigFreqAdj.Text = Str(e.NewValue)
                        rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                        ' Negative digital frequency offsets are sent as 256 plus the value, for
                        ' example -3 becomes 253. Positive values are sent unchanged.
                        If e.NewValue >= 0 Then
                            SendString = formattedHex(e.NewValue, 2)
                        Else
                            SendString = formattedHex(255 + e.NewValue + 1, 2)
                        End If
                    End If
                Case "Tone"
                    If _OptSelect_4.Checked Then
                        rtbQCDevWB.Text = Str(e.NewValue)
                        rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf _OptSelect_5.Checked Then
                        rtbQCDevNB.Text = Str(e.NewValue)
                        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                    End If
                    ' Tone sends the raw slider value even if neither tone option is checked. In
                    ' that case no box is updated.
                    SendString = formattedHex(e.NewValue, 2)
                Case "Voice"
                    If _OptSelect_10.Checked Then
                        rtbVoiceWB.Text = Str(e.NewValue)
                        rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf _OptSelect_11.Checked Then
                        rtbVoiceQCWB.Text = Str(e.NewValue)
                        rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf _OptSelect_12.Checked Then
                        rtbVoiceNB.Text = Str(e.NewValue)
                        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf _OptSelect_13.Checked Then
                        rtbVoiceQCNB.Text = Str(e.NewValue)
                        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDigitalDev.Checked Then
                        rtbDigitalDev.Text = Str(e.NewValue)
                        rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDigitalSuperDev.Checked Then
                        rtbDigitalSuperDev.Text = Str(e.NewValue)
                        rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
                    End If
                    ' NowTuning, not the checked button, decides the encoding. It was set by
                    ' TuneVoice and cannot change during tuning because the other options are
                    ' disabled.
                    If (NowTuning = 14) Or (NowTuning = 15) Then
                        ' The digital deviation slider runs 0 to 78 with 69 as zero, and the radio
                        ' receives the offset from 69 as a signed byte: 69 sends 0, 74 sends 5 and
                        ' 5 sends -64 (C0).
                        SendString = formattedHex((e.NewValue - 69) And &HFF, 2)
                    Else
                        SendString = formattedHex(e.NewValue, 2)
                    End If
                ' DTMF start delay, on time and off time update no box. The slider value is still
                ' sent for them, as for every DTMF option.
                Case "DTMF"
                    If rbAlign_W_DTMF.Checked Then
                        rtbAlign_W_DTMF.Text = Str(e.NewValue)
                        rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbAlign_N_DTMF.Checked Then
                        rtbAlign_N_DTMF.Text = Str(e.NewValue)
                        rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbSidetoneLvl.Checked Then
                        rtbSidetoneLvl.Text = Str(e.NewValue)
                        rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbTwoToneEnStartDel.Checked Then
                        rtbTwoToneEnStartDel.Text = Str(e.NewValue)
                        rtbTwoToneEnStartDel.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf rbDTMFStartDly.Checked Then
                    ElseIf rbDTMFOnTime.Checked Then
                    ElseIf rbDTMFOffTime.Checked Then
                    End If
                    SendString = formattedHex(e.NewValue, 2)
                Case "Power"
                    If _OptSelect_20.Checked Then
                        rtbLowPwr.Text = Str(e.NewValue)
                        rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf _OptSelect_21.Checked Then
                        rtbHighPwr.Text = Str(e.NewValue)
                        rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
                    End If
                    ' Power sends the raw slider value for either power option.
                    SendString = formattedHex(e.NewValue, 2)
                ' For Mod Bal, SendString stays empty, and that empty string is still passed to
                ' SendDatatoRadio when ScrollCount is 0.
                Case "Mod Bal"
            End Select
            If ScrollCount = 0 Then
                ScrollCount = ScrollCount + 1
                SendDatatoRadio(SendString)
            Else
                ScrollCount = 0
            End If

            ' InProcess is cleared at the end so the next Scroll event is accepted.
            InProcess = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Starts frequency tuning. It does not ping the radio first. It prepares the radio and sends
    ''' the frequency adjust command, then positions _hsbAdjust_1 at the old value or at its centre
    ''' and sends that value.
    ''' </summary>
    Private Sub TuneFreq()
        Dim SendString As String

        SendString = cmd_Adj_RF_Freq
        ' Only the frequency adjustment sets the range. Each option sets NowTuning and OldValue
        ' from its own box.
        If _OptSelect_1.Checked = True Then
            _hsbAdjust_1.Maximum = 264
            _hsbAdjust_1.Minimum = 0
            NowTuning = 1
            ' Val reads the leading number in the box and gives 0 for text with no number. An
            ' empty box therefore tunes from 0.
            OldValue = Val(rtbFreqAdj.Text)
        ElseIf rbDigFreqAdj.Checked = True Then
            NowTuning = 2
            OldValue = Val(rtbDigFreqAdj.Text)
        End If

        ' The order matters: initialise the radio, switch to transmit, then send the adjust
        ' command. After that, the value bytes sent here and by the Scroll handler are applied to
        ' the selected setting.
        SendInitRadio(4)

        ActivateRadioTx()
        SendCommandToRadio(SendString, 6, Echo, 2)

        ' Save and Cancel become available only now. Tune is disabled so a second tuning session
        ' cannot start on top of this one.
        _cmdSave_1.Enabled = True
        cmdCancel_1.Enabled = True
        _cmdTune_1.Enabled = False

        ' An OldValue inside the slider range is used as the start. For analog frequency the range
        ' is 0 to 264, so 100 starts at 100 and 300 falls back to the centre.
        If ((_hsbAdjust_1.Minimum <= CType(OldValue, Double)) And _hsbAdjust_1.Maximum >= CType(OldValue, Double)) Then
            If NowTuning = 1 Then
                _hsbAdjust_1.Value = OldValue
                SendString = formattedHex(_hsbAdjust_1.Value, 2)
            ElseIf NowTuning = 2 Then
                If OldValue >= 0 Then
                    _hsbAdjust_1.Value = OldValue
                    SendString = formattedHex(_hsbAdjust_1.Value, 2)
                Else
                    _hsbAdjust_1.Value = OldValue
                    ' A negative digital offset is sent the same way as in the Scroll handler, for
                    ' example -10 is sent as 246.
                    SendString = formattedHex(255 + _hsbAdjust_1.Value + 1, 2)
                End If
            End If
        Else
            ' Centre fallback: (264 - 0) / 2 + 0 = 132 for the analog range. For the analog option
            ' the box is rewritten to match.
            _hsbAdjust_1.Value = (((_hsbAdjust_1.Maximum - _hsbAdjust_1.Minimum) / 2) + _hsbAdjust_1.Minimum)
            If NowTuning = 1 Then
                rtbFreqAdj.Text = Str(_hsbAdjust_1.Value)
                rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                SendString = formattedHex(_hsbAdjust_1.Value, 2)
            ElseIf NowTuning = 2 Then
                ' The digital fallback always adds 256 to the centre. It does not rewrite
                ' rtbDigFreqAdj.
                SendString = formattedHex(255 + _hsbAdjust_1.Value + 1, 2)
            End If
        End If
        ' The starting value is sent once here. Later values come from hsbAdjust_Scroll.
        SendDatatoRadio(SendString)
        ' The slider is enabled only after the start value has been sent, so it cannot be scrolled
        ' earlier.
        _hsbAdjust_1.Enabled = True

    End Sub

    ''' <summary>
    ''' Starts tone deviation tuning for the wide or narrow option. It pings the radio first, and
    ''' the slider keeps whatever range it already has.
    ''' </summary>
    Private Sub TuneTone()
        Dim SendString As String

        ' Both tone options are disabled and only the checked one is re-enabled. This keeps the
        ' selection fixed while tuning.
        _OptSelect_4.Enabled = False
        _OptSelect_5.Enabled = False
        If _OptSelect_4.Checked = True Then
            _OptSelect_4.Enabled = True
            NowTuning = 4
            OldValue = Val(rtbQCDevWB.Text)
        ElseIf _OptSelect_5.Checked = True Then
            _OptSelect_5.Enabled = True
            NowTuning = 5
            OldValue = Val(rtbQCDevNB.Text)
        End If

        ' If the radio does not answer, the routine beeps, warns the user and unlocks the
        ' selection controls. It returns before anything is sent or transmit is turned on.
        If Not (Comm.PingRadio()) Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            BringToFront()
            Me.Cursor = Cursors.Default
            'Must enable the alignment option screens here.
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' Wide (NowTuning 4) initialises the radio with 3, and narrow with 4.
        If NowTuning = 4 Then
            SendInitRadio(3)
        Else
            SendInitRadio(4)
        End If

        ActivateRadioTx()

        ' "*14" is the command sent before the value in this frame. It is sent with a final
        ' argument of 1, while the frequency and voice commands use 2.
        SendString = "*14"
        SendCommandToRadio(SendString, 6, Echo, 1)

        _cmdSave_3.Enabled = True
        cmdCancel_3.Enabled = True
        _cmdTune_3.Enabled = False

        ' An OldValue within the slider range becomes the start position. Otherwise the slider
        ' goes to its midpoint and the box is rewritten to match.
        If (_hsbAdjust_3.Minimum <= CType(OldValue, Double)) And (_hsbAdjust_3.Maximum >= CType(OldValue, Double)) Then
            _hsbAdjust_3.Value = OldValue
            _hsbAdjust_3.Value = OldValue
        Else
            _hsbAdjust_3.Value = (((_hsbAdjust_3.Maximum - _hsbAdjust_3.Minimum) / 2) + _hsbAdjust_3.Minimum)
            If NowTuning = 4 Then
                rtbQCDevWB.Text = Str(_hsbAdjust_3.Value)
                rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf NowTuning = 5 Then
                rtbQCDevNB.Text = Str(_hsbAdjust_3.Value)
                rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If
        ' The tone value is sent raw, with no signed offset.
        SendString = formattedHex(_hsbAdjust_3.Value, 2)

        SendDatatoRadio(SendString)
        _hsbAdjust_3.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts voice or digital deviation tuning. The analog options use a 0 to 264 slider, and the
    ''' digital options use 0 to 78 with 69 as zero. The radio receives the 2K tone command, then
    ''' "*53" for digital only, then "*13", and then the start value.
    ''' </summary>
    Private Sub TuneVoice()
        Dim SendString As String
        Dim command As String

        ' All six voice options are locked. Only the checked one is re-enabled in the branches
        ' below.
        _OptSelect_10.Enabled = False
        _OptSelect_11.Enabled = False
        _OptSelect_12.Enabled = False
        _OptSelect_13.Enabled = False
        rbDigitalDev.Enabled = False
        rbDigitalSuperDev.Enabled = False

        ' The range is reset to 0 to 264 on every call. This undoes a 0 to 78 range left over from
        ' an earlier digital session.
        _hsbAdjust_4.Maximum = 264
        _hsbAdjust_4.Minimum = 0

        If _OptSelect_10.Checked = True Then
            _OptSelect_10.Enabled = True
            NowTuning = 10
            OldValue = Val(rtbVoiceWB.Text)
        ElseIf _OptSelect_11.Checked = True Then
            _OptSelect_11.Enabled = True
            NowTuning = 11
            OldValue = Val(rtbVoiceQCWB.Text)
        ElseIf _OptSelect_12.Checked = True Then
            _OptSelect_12.Enabled = True
            NowTuning = 12
            OldValue = Val(rtbVoiceNB.Text)
        ElseIf _OptSelect_13.Checked = True Then
            _OptSelect_13.Enabled = True
            NowTuning = 13
            OldValue = Val(rtbVoiceQCNB.Text)
        ElseIf rbDigitalDev.Checked Then
            ' Digital options narrow the slider to 0..78. The centre fallback then gives 39, sent
            ' as 39 - 69 = -30 (E2).
            _hsbAdjust_4.Maximum = 78
            ' The narrowed range is set before OldValue is checked. A digital box reading 100 is
            ' therefore out of range and falls back to the centre, 39.
            _hsbAdjust_4.Minimum = 0
            rbDigitalDev.Enabled = True
            NowTuning = 14
            'need to scale from 69 being 0. Down to 5 being -64
            OldValue = Val(rtbDigitalDev.Text)
        ElseIf rbDigitalSuperDev.Checked Then
            _hsbAdjust_4.Maximum = 78
            _hsbAdjust_4.Minimum = 0
            rbDigitalSuperDev.Enabled = True
            NowTuning = 15
            'need to scale from 69 being 0. Down to 5 being -64
            OldValue = Val(rtbDigitalSuperDev.Text)
        End If

        ' SendString holds "*13" here. It is sent only after the tone command and the optional
        ' "*53".
        SendString = "*13"
        ' On ping failure the routine returns before any transmit, in the same way as TuneTone.
        If Not (Comm.PingRadio()) Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            BringToFront()
            Me.Cursor = Cursors.Default
            'Must enable the alignment option screens here.
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()
            Exit Sub
        End If

        ' The wideband options 10 and 11 initialise the radio with 3. The narrowband and digital
        ' options use 4.
        If (NowTuning = 10) Or (NowTuning = 11) Then
            SendInitRadio(3)
        Else
            SendInitRadio(4)
        End If

        ActivateRadioTx()
        ' The 2K tone enable command goes first for every voice option.
        command = cmd_En_2K_Tone
        SendCommandToRadio(command, 6, Echo, 2)

        ' Digital deviation adds "*53" with a final argument of 1 before the "*13" command.
        If (NowTuning = 14) Or (NowTuning = 15) Then
            command = "*53"
            SendCommandToRadio(command, 6, Echo, 1)
        End If
        SendCommandToRadio(SendString, 6, Echo, 2)

        _cmdSave_4.Enabled = True
        cmdCancel_4.Enabled = True
        _cmdTune_4.Enabled = False

        ' The range check uses whichever range was just set. For analog, 200 is kept; for digital,
        ' 200 falls back to 39.
        If ((_hsbAdjust_4.Minimum <= CType(OldValue, Double)) And (_hsbAdjust_4.Maximum >= CType(OldValue, Double))) Then
            _hsbAdjust_4.Value = OldValue
        Else
            ' Centre fallback gives 132 for analog and 39 for digital. The box of the checked
            ' option shows this raw slider position.
            _hsbAdjust_4.Value = (((_hsbAdjust_4.Maximum - _hsbAdjust_4.Minimum) / 2) + _hsbAdjust_4.Minimum)
            If _OptSelect_10.Checked = True Then
                rtbVoiceWB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_11.Checked = True Then
                rtbVoiceQCWB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_12.Checked = True Then
                rtbVoiceNB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_13.Checked = True Then
                rtbVoiceQCNB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDigitalDev.Checked Then
                rtbDigitalDev.Text = Str(_hsbAdjust_4.Value)
                rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            ElseIf rbDigitalSuperDev.Checked Then
                rtbDigitalSuperDev.Text = Str(_hsbAdjust_4.Value)
                rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If

        ' Digital values are sent as the offset from 69 masked to one byte, for example 39 becomes
        ' -30, sent as 226. Analog values are sent unchanged.
        If (NowTuning = 14) Or (NowTuning = 15) Then
            command = formattedHex((_hsbAdjust_4.Value - 69) And &HFF, 2)
            SendDatatoRadio(command)
        Else
            command = formattedHex(_hsbAdjust_4.Value, 2)
            SendDatatoRadio(command)
        End If

        ' The slider is enabled last, once the radio has the start value, so scrolling cannot send
        ' values before the setup commands.
        _hsbAdjust_4.Enabled = True

    End Sub

#End Region

End Class
