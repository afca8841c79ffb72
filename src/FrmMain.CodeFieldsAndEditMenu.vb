' Handles keyboard and focus events for the main form's editable fields, the message play and
' record buttons, and the menu items that swap the visible screen. Most text boxes follow one
' cycle that shares the form field OldValue. Enter copies the box's text into OldValue. KeyPress
' filters keys, restores OldValue on Escape, and on Return validates through CompareMinMax or
' RangeCheck, putting OldValue back on failure. Leave validates again where a handler exists.
' Because a single OldValue serves every box, each box's Enter must run before its own KeyPress
' and Leave. The menu handlers hide the menu strip, set ChanIndex and show a group box with the
' OK/Cancel panel. The tune item instead toggles between the main and tune panels after probing
' the radio.
Imports System.Threading
Imports System.Security
Imports Microsoft.Win32
Imports System.Management
Imports FENMERIA.Comm
Imports FENMERIA.Types
Imports FENMERIA.TuningComm

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region " Code Plug "

    ''' <summary>
    ''' Escape swallows the key, restores the text saved on Enter and selects it all. Return
    ''' swallows the key and commits the text to UserPrefs.EECust. No character filter is applied,
    ''' so any other key is typed as usual.
    ''' </summary>
    Private Sub rtbCustID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCustID.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbCustID.Text = OldValue
            rtbCustID.SelectAll()
        ElseIf e.KeyChar = vbCr Then
            ' Setting KeyChar to vbNullChar suppresses the key, so the rich text box never
            ' receives a line break.
            e.KeyChar = vbNullChar
            RadioData.UserPrefs.EECust = rtbCustID.Text
        End If
    End Sub

    Private Sub rtbCustID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCustID.Enter
        OldValue = rtbCustID.Text
    End Sub

    ''' <summary>
    ''' Leaving commits whatever text is in the box, with no validation, then clears the snapshot.
    ''' </summary>
    Private Sub rtbCustID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCustID.Leave
        RadioData.UserPrefs.EECust = rtbCustID.Text
        OldValue = ""
    End Sub

#End Region

#Region " Receive "

    Private Sub rtbHyst1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHyst1.Enter
        OldValue = rtbHyst1.Text
    End Sub

    ''' <summary>
    ''' Only digits, the decimal point and backspace reach the box. The key filter checks characters
    ''' only, so whether the whole text is a valid number in range is decided by CompareMinMax on
    ''' Return or Leave.
    ''' </summary>
    Private Sub rtbHyst1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbHyst1.KeyPress
        If InStr("0123456789.", e.KeyChar) > 0 Then
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbHyst1.Text = OldValue
            ' Assigning Text resets paragraph formatting, so centering is reapplied after every
            ' restore.
            rtbHyst1.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            ' A False result from CompareMinMax means the entry is rejected and the value from
            ' before editing comes back.
            If Not (CompareMinMax(rtbHyst1)) Then
                rtbHyst1.Text = OldValue
                rtbHyst1.SelectionAlignment = HorizontalAlignment.Center
            End If
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Validation is repeated on Leave, so tabbing away cannot keep a value that Return would have
    ''' refused.
    ''' </summary>
    Private Sub rtbHyst1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHyst1.Leave
        If Not (CompareMinMax(rtbHyst1)) Then
            rtbHyst1.Text = OldValue
            rtbHyst1.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub

#End Region

#Region " ID "

    ''' <summary>
    ''' An out-of-range entry is reverted and focus is forced back with the text selected. An
    ''' accepted entry in milliseconds is snapped to whole 1/32-second steps, and the count is held
    ''' to at most 255 steps.
    ''' </summary>
    Private Sub rtbIDDuration_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbIDDuration.Leave

        If Not (CompareMinMax(rtbIDDuration)) Then
            rtbIDDuration.Text = OldValue
            rtbIDDuration.Focus()
            rtbIDDuration.Select(0, rtbIDDuration.Text.Length)
        Else

            Dim Duration As Integer

            ' The Double result is converted to Integer by rounding to nearest. Example: 100 ms
            ' gives 3.2, which becomes 3 steps and is shown as Int(3000/32) = 93. 1000 ms gives 32
            ' steps and stays 1000.
            Duration = CDbl(rtbIDDuration.Text) / 1000 * 32

            ' More than 255 steps, for example 8000 ms = 256 steps, puts "8000" in the box.
            If Duration > 255 Then
                rtbIDDuration.Text = "8000"
            ElseIf Duration <= 0 Then
                ' A value too small to reach one step, such as 10 ms (0.32 rounds to 0), is shown
                ' as "1".
                rtbIDDuration.Text = 1
            Else
                ' Example: 7969 ms is 255.008, which rounds to 255 steps and is shown as 7968.
                rtbIDDuration.Text = Int((Duration * 1000) / 32)
            End If
        End If

        rtbIDDuration.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' One handler serves all eleven ID code boxes and the tune screen's DTMF timing boxes. Sender is
    ''' used late-bound, so each box must be a control with SelectionAlignment.
    ''' </summary>
    Private Sub rtbIDCode_KeyPress(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    rtbIDCode0.KeyPress, _
    rtbIDCode1.KeyPress, _
    rtbIDCode2.KeyPress, _
    rtbIDCode3.KeyPress, _
    rtbIDCode4.KeyPress, _
    rtbIDCode5.KeyPress, _
    rtbIDCode6.KeyPress, _
    rtbIDCode7.KeyPress, _
    rtbIDCode8.KeyPress, _
    rtbIDCode9.KeyPress, _
    rtbIDCodeE.KeyPress, _
    rtbDTMFStartDly.KeyPress, _
    rtbDTMFOnTime.KeyPress, _
    rtbDTMFOffTime.KeyPress, _
    rtbTwoToneEnStartDel.KeyPress, _
    rtbSidetoneLvl.KeyPress


        ' Digits are accepted and centering is reapplied so the new character lines up with the
        ' rest.
        If InStr("0123456789", e.KeyChar) > 0 Then
            Sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            Sender.Text = OldValue
            Sender.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            ' RangeCheck receives the box itself. On False the snapshot is restored; centering is
            ' reapplied either way.
            If RangeCheck(Sender) = False Then
                Sender.Text = OldValue
            End If
            Sender.SelectionAlignment = HorizontalAlignment.Center
        Else
            ' Every other key is swallowed.
            e.KeyChar = vbNullChar
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Enter is shared by all sixteen boxes and stores the focused box's text as the value to
    ''' restore.
    ''' </summary>
    Private Sub rtbIDCode_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbIDCode0.Enter, rtbIDCode1.Enter, rtbIDCode2.Enter, rtbIDCode3.Enter, rtbIDCode4.Enter, rtbIDCode5.Enter, rtbIDCode6.Enter, rtbIDCode7.Enter, rtbIDCode8.Enter, rtbIDCode9.Enter, rtbIDCodeE.Enter, _
        rtbDTMFStartDly.Enter, rtbDTMFOnTime.Enter, rtbDTMFOffTime.Enter, rtbTwoToneEnStartDel.Enter, rtbSidetoneLvl.Enter
        OldValue = sender.Text
    End Sub


    ''' <summary>
    ''' Leave is wired only to the eleven ID code boxes. The DTMF timing, two-tone delay and
    ''' sidetone boxes are range-checked on Return alone.
    ''' </summary>
    Private Sub rtbIDCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbIDCode0.Leave, rtbIDCode1.Leave, rtbIDCode2.Leave, rtbIDCode3.Leave, rtbIDCode4.Leave, rtbIDCode5.Leave, rtbIDCode6.Leave, rtbIDCode7.Leave, rtbIDCode8.Leave, rtbIDCode9.Leave, rtbIDCodeE.Leave
        If RangeCheck(sender) = False Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' The fingerprint box keeps its own snapshot, OldValueFinger, separate from the shared
    ''' OldValue.
    ''' </summary>
    Private Sub rtbFinger_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbFinger.Enter
        OldValueFinger = rtbFinger.Text
    End Sub

#End Region

#Region " Channel Software Switches "

    ''' <summary>
    ''' Two commands go out in order: the "????" command, then cmd_Play_Msg followed by the message
    ''' number held in the button's AccessibleDescription. The cursor is reset to the default
    ''' afterwards.
    ''' </summary>
    Private Sub cmdPlayOpen1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayOpen1_2.Click
        SendCommandToRadio("????", 0, Echo, 6)
        SendCommandToRadio(cmd_Play_Msg & sender.AccessibleDescription, 1, Echo, 6)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same sequence as the other play buttons; only the AccessibleDescription decides which
    ''' message plays.
    ''' </summary>
    Private Sub cmdPlayClosed1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayClosed1_2.Click
        SendCommandToRadio("????", 0, Echo, 6)
        SendCommandToRadio(cmd_Play_Msg & sender.AccessibleDescription, 1, Echo, 6)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' When the low battery alarm box is unchecked, a warning is shown, but the message is still
    ''' played.
    ''' </summary>
    Private Sub cmdPlayLoBat_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayLoBat_2.Click
        If Not chkLBFAFB_2.Checked Then
            MsgBox("The ""Low battery fail alarm enable"" must be checked on the main form to enable the message.", MsgBoxStyle.OkOnly, "Warning")
        End If
        SendCommandToRadio("????", 0, Echo, 6)
        SendCommandToRadio(cmd_Play_Msg & sender.AccessibleDescription, 1, Echo, 6)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Plays the escalation message, using the same two-command sequence.
    ''' </summary>
    Private Sub cmd_PlayEscalateMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_PlayEscalateMsg.Click
        SendCommandToRadio("????", 0, Echo, 6)
        SendCommandToRadio(cmd_Play_Msg & sender.AccessibleDescription, 1, Echo, 6)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' All four record buttons share this handler. The button's AccessibleDescription becomes
    ''' MessageNumb before the modal dialog opens. Disposing the default instance afterwards means
    ''' the next My.Forms access creates a fresh dialog.
    ''' </summary>
    Private Sub cmdRecord_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecordClosed1_2.Click, cmdRecordOpen1_2.Click, cmd_RecordEscalateMsg.Click, cmdRecLoBat_2.Click
        MessageNumb = sender.AccessibleDescription
        My.Forms.frmMessages.ShowDialog()
        My.Forms.frmMessages.Dispose()
    End Sub

    ''' <summary>
    ''' Each DTMF code box saves its text and centers it on entry.
    ''' </summary>
    Private Sub rtbDTMF_1op_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDTMF_1op.Enter
        OldValue = rtbDTMF_1op.Text
        rtbDTMF_1op.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Characters found in DTMFstr pass through. Lowercase a to d are converted to uppercase before
    ''' they are inserted. Return only swallows the key and recenters; no range check is made here.
    ''' </summary>
    Private Sub rtbDTMF_1op_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_1op.KeyPress
        If InStr(DTMFstr, e.KeyChar) > 0 Then
        ElseIf e.KeyChar >= "a"c And e.KeyChar <= "d"c Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbDTMF_1op.Text = OldValue
            rtbDTMF_1op.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbDTMF_1op.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Same save-and-center entry as the first DTMF box.
    ''' </summary>
    Private Sub rtbDTMF_1cl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDTMF_1cl.Enter
        OldValue = rtbDTMF_1cl.Text
        rtbDTMF_1cl.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same DTMF key filter, with lowercase a to d uppercased.
    ''' </summary>
    Private Sub rtbDTMF_1cl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_1cl.KeyPress
        If InStr(DTMFstr, e.KeyChar) > 0 Then
        ElseIf e.KeyChar >= "a"c And e.KeyChar <= "d"c Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbDTMF_1cl.Text = OldValue
            rtbDTMF_1cl.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbDTMF_1cl.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Entry snapshot for the second closed DTMF box.
    ''' </summary>
    Private Sub rtbDTMF_1cl_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDTMF_1cl_2.Enter
        OldValue = rtbDTMF_1cl_2.Text
        rtbDTMF_1cl_2.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same filter; Escape restores the snapshot taken by this box's Enter handler.
    ''' </summary>
    Private Sub rtbDTMF_1cl_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_1cl_2.KeyPress
        If InStr(DTMFstr, e.KeyChar) > 0 Then
        ElseIf e.KeyChar >= "a"c And e.KeyChar <= "d"c Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbDTMF_1cl_2.Text = OldValue
            rtbDTMF_1cl_2.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbDTMF_1cl_2.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Entry snapshot for the escalation DTMF box.
    ''' </summary>
    Private Sub rtbDTMF_ESC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDTMF_ESC.Enter
        OldValue = rtbDTMF_ESC.Text
        rtbDTMF_ESC.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Same DTMF filter as the other three DTMF boxes.
    ''' </summary>
    Private Sub rtbDTMF_ESC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDTMF_ESC.KeyPress
        If InStr(DTMFstr, e.KeyChar) > 0 Then
        ElseIf e.KeyChar >= "a"c And e.KeyChar <= "d"c Then
            e.KeyChar = UCase(e.KeyChar)
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbDTMF_ESC.Text = OldValue
            rtbDTMF_ESC.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbDTMF_ESC.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Selcall boxes follow the same cycle as the DTMF boxes but accept only decimal digits.
    ''' </summary>
    Private Sub rtbSelcall_1op_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbSelcall_1op.Enter
        OldValue = rtbSelcall_1op.Text
        rtbSelcall_1op.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Digits and backspace pass; Return just recenters, and anything else is swallowed.
    ''' </summary>
    Private Sub rtbSelcall_1op_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_1op.KeyPress
        If InStr("0123456789", e.KeyChar) > 0 Then
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbSelcall_1op.Text = OldValue
            rtbSelcall_1op.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbSelcall_1op.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Entry snapshot for the closed Selcall box.
    ''' </summary>
    Private Sub rtbSelcall_1cl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbSelcall_1cl.Enter
        OldValue = rtbSelcall_1cl.Text
        rtbSelcall_1cl.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Digit-only filter, identical to the open Selcall box.
    ''' </summary>
    Private Sub rtbSelcall_1cl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_1cl.KeyPress
        If InStr("0123456789", e.KeyChar) > 0 Then
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbSelcall_1cl.Text = OldValue
            rtbSelcall_1cl.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbSelcall_1cl.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Entry snapshot for the second closed Selcall box.
    ''' </summary>
    Private Sub rtbSelcall_1cl_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbSelcall_1cl_2.Enter
        OldValue = rtbSelcall_1cl_2.Text
        rtbSelcall_1cl_2.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Digit-only filter; Escape restores this box's snapshot.
    ''' </summary>
    Private Sub rtbSelcall_1cl_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_1cl_2.KeyPress
        If InStr("0123456789", e.KeyChar) > 0 Then
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbSelcall_1cl_2.Text = OldValue
            rtbSelcall_1cl_2.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbSelcall_1cl_2.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Entry snapshot for the escalation Selcall box.
    ''' </summary>
    Private Sub rtbSelcall_ESC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbSelcall_ESC.Enter
        OldValue = rtbSelcall_ESC.Text
        rtbSelcall_ESC.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Digit-only filter, matching the other three Selcall boxes.
    ''' </summary>
    Private Sub rtbSelcall_ESC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSelcall_ESC.KeyPress
        If InStr("0123456789", e.KeyChar) > 0 Then
        ElseIf e.KeyChar = vbBack Then
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            e.KeyChar = vbNullChar
            rtbSelcall_ESC.Text = OldValue
            rtbSelcall_ESC.SelectionAlignment = HorizontalAlignment.Center
        ElseIf e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            rtbSelcall_ESC.SelectionAlignment = HorizontalAlignment.Center
        Else
            e.KeyChar = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Code list indexes above LAST_CTCSS_QC_CODE enable the encode polarity box. At or below it,
    ''' the box is cleared before being disabled, so no hidden checked state remains.
    ''' </summary>
    Private Sub cmbTxScc1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTxScc1.SelectedIndexChanged
        If cmbTxScc1.SelectedIndex > LAST_CTCSS_QC_CODE Then
            chkQCEncodePol1.Enabled = True
        Else
            chkQCEncodePol1.Checked = False
            chkQCEncodePol1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the second channel's transmit code list.
    ''' </summary>
    Private Sub cmbTxScc1_2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTxScc1_2.SelectedIndexChanged
        If cmbTxScc1_2.SelectedIndex > LAST_CTCSS_QC_CODE Then
            chkQCEncodePol1_2.Enabled = True
        Else
            chkQCEncodePol1_2.Checked = False
            chkQCEncodePol1_2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the third transmit code list.
    ''' </summary>
    Private Sub cmbTxScc1_3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTxScc1_3.SelectedIndexChanged
        If cmbTxScc1_3.SelectedIndex > LAST_CTCSS_QC_CODE Then
            chkQCEncodePol1_3.Enabled = True
        Else
            chkQCEncodePol1_3.Checked = False
            chkQCEncodePol1_3.Enabled = False
        End If
    End Sub

    Private Sub chkTXAlertTone1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTXAlertTone1.Click, chkTXAlertTone1_2.Click
        ' The Low/High alert tone choice is live only while its TX alert box is checked.
        pnlAlertTone.Enabled = chkTXAlertTone1.Checked
        pnlAlertTone_2.Enabled = chkTXAlertTone1_2.Checked
    End Sub

#End Region

#Region " Monitor "

    Private Sub cmdTone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTone.Click
    End Sub

    Private Sub cmdDTMF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDTMF.Click
    End Sub

    Private Sub cmdPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPower.Click
    End Sub

#End Region


#Region " Menu Items "
    ''' <summary>
    ''' Refresh repaints the form before the swap. ChanIndex 7 marks the Selcall table screen, where
    ''' the program ID screen uses 6. The main group box is hidden only on expanded models.
    ''' OK/Cancel is brought to the front and focused.
    ''' </summary>
    Private Sub tsmSelcallFrequencyTablle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSelcallFrequencyTablle.Click
        Me.Refresh()
        ChanIndex = 7
        DisableMenus()
        MenuStripMain.Visible = False
        gbSelcall.Visible = True
        If ExpandedModel Then
            gbMain_2.Visible = False
        End If
        tlpOK_Cancel.BringToFront()
        tlpOK_Cancel.Visible = True
        OK_Button.Focus()
    End Sub

    ''' <summary>
    ''' Fills the read-only labels from RadioData.ReadOnlys. The manufacture week and year are each
    ''' passed through formattedHex, and frequencies through freqToStrRange.
    ''' </summary>
    Private Sub tsmProgramID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmProgramID.Click
        Me.Refresh()
        ChanIndex = 6
        DisableMenus()
        MenuStripMain.Visible = False
        lblFWRev.Text = "Firmware Version: " & fwrev
        lblSERIALN.Text = "Case Serial Number: " & RadioData.ReadOnlys.SERIALN
        lblBoardSerNum.Text = "Board Serial Number: " & RadioData.ReadOnlys.Board_SERIALN
        lblEEDOM.Text = "Date of Manufacture: " & formattedHex(RadioData.ReadOnlys.EEDOMWK) & "/" & formattedHex(RadioData.ReadOnlys.EEDOMYR)
        lblFCCID.Text = "FCC ID: " & RadioData.ReadOnlys.FCCID
        lblMinFreq.Text = "Minimum Frequency: " & freqToStrRange(RadioData.ReadOnlys.RADFRQL)
        lblMaxFreq.Text = "Maximum Frequency: " & freqToStrRange(RadioData.ReadOnlys.RADFRQH)
        lblAlignFreq.Text = "Alignment Frequency: " & freqToStrRange(RadioData.ReadOnlys.ALGNFREQ)
        ' EEDLFW counts the days from FrmtBasedate, as the commit writes it.
        Try
            ' Any failure building the date is ignored, so the label keeps its previous text.
            lblDLFW.Text = "Date Last Re-Programmed: " & CDate(FrmtBasedate()).AddDays(RadioData.Hidden.EEDLFW).ToShortDateString()
        Catch ex As Exception
        End Try
        rtbFinger.Text = RadioData.Hidden.FINGER
        rtbFinger.SelectionAlignment = HorizontalAlignment.Center
        ' The snapshot is reseeded with the loaded fingerprint, so Escape-style restores return to
        ' the radio's value.
        OldValueFinger = rtbFinger.Text
        gbProgID.Visible = True
        If ExpandedModel Then
            gbMain_2.Visible = False
        End If
        tlpOK_Cancel.BringToFront()
        tlpOK_Cancel.Visible = True
        OK_Button.Focus()
    End Sub

    ''' <summary>
    ''' The Checked state of the menu item records whether the tune screen is showing. Clicking
    ''' while checked returns to the main screen. Clicking while unchecked probes the radio, reloads
    ''' it when its model or type differs from the current one, reads the alignment data, and only
    ''' then switches to the tune panel.
    ''' </summary>
    Private Sub tsmTuneRaido_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTuneRaido.Click

        Dim NewModel As String = ""
        Dim NewFwRev As Single
        Dim NewRadioType As Byte


        If tsmTuneRaido.Checked = True Then     'Go Back
            If lblComStatus.Text = "Connected" Then
                ' The receive-mode command is sent only when the status label reads "Connected".
                SendCommandToRadio("????" & "*00", 0, Echo, 6)   'go to receive mode
            End If
            En_Dis_Menus(True, tsmTuneRaido)
            'reset some stuff
            tsmTuneRaido.Checked = False
            gbMain_2.Visible = True
            gbMain_2.Enabled = True
            pnlTune.Visible = False
            pnlTune.Enabled = False
            MenuStripMain.Visible = True
            EnableMenus()
            Me.Cursor = Cursors.Default
        Else
            DisableMenus()             ' disable menu's from going again ,so we can avoid more than one time clicking .
            ' ListenForModel fills NewRadioType, NewModel and NewFwRev through its ByRef
            ' arguments. A False result or an "Unrecognized" model ends the click with the menus
            ' re-enabled.
            If Not (ListenForModel(NewRadioType, NewModel, NewFwRev, MemMapId)) Then ' Try and find a radio, will also look for proper firmware version
                Beep()
                MsgBox("Radio is not detected or is busy! Please wait" & vbCrLf & _
                    "before trying again.", MsgBoxStyle.Critical, "No Radio!")
                Me.Show()
                EnableMenus()
                Exit Sub
            ElseIf NewModel = "Unrecognized" Then
                Beep()
                MsgBox("Radio Model is not recognized!  Update Programmer!", MsgBoxStyle.Critical, "New Model!")
                Me.Show()
                EnableMenus()
                Exit Sub
            Else
            End If
            ' A full ReadRadio runs only when the detected model name or radio type differs from
            ' what is loaded.
            If (ModelName <> NewModel) Or (RadioType <> NewRadioType) Then
                ReadRadio()
            End If
            Sleep(255)
            pnlStatus.Visible = True
            LabelStatus.Text = "Reading Tune Data"
            ' When the tune data cannot be read, the tune panel stays hidden and the main screen
            ' keeps its menus.
            If Not (ReadAlignmentData()) Then
                EnableMenus()
            Else

                ' OldValue is cleared before Align_Load and then set to the numeric Val of the
                ' frequency adjust box, so Escape on that field restores the freshly loaded
                ' figure.
                OldValue = ""
                Align_Load()
                OldValue = Val(rtbFreqAdj.Text)
                EnableMenus()
                ' Menus are re-enabled as a group first, then En_Dis_Menus with False adjusts them
                ' for tune mode around this item.
                En_Dis_Menus(False, tsmTuneRaido)
                'show tune form and hide other form
                tsmTuneRaido.Checked = True
                gbMain_2.Enabled = False
                gbMain_2.Visible = False
                pnlTune.Enabled = True
                pnlTune.Visible = True
                pnlTune.BringToFront()
                cmdFreq.Focus()
                Me.Cursor = Cursors.Default

            End If
            ' The menu strip is hidden only while the tune screen is up. On the failed read path
            ' Checked stays False, so the strip is shown.
            MenuStripMain.Visible = Not tsmTuneRaido.Checked
        End If

        ' The status panel shown during the read is hidden on every path that reaches here.
        pnlStatus.Visible = False

    End Sub
  
#End Region

End Class
