' Event handlers for one form that edit a second and a third transmit frequency, the escalation
' settings, the message delay, the ANI choice (DTMF, selcall or none) and the ID delay and
' duration fields. The text handlers share the form field OldValue: an Enter handler stores the
' text, and Esc or a failed check puts it back. The frequency fields and their table combos work
' as a pair. Combo index 0 means the frequency is typed by hand, and any other index copies a
' table frequency into the field. The flags MURS and CAN_GMRS lock the splinter-frequency inputs.
Option Explicit On
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Under MURS or CAN_GMRS every key is discarded. Otherwise any typed key switches the table
    ''' combo to manual entry and is passed to EnterFreq.
    ''' </summary>
    Private Sub rtbTxFreq1_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTxFreq1_2.KeyPress

        'US has no splinter channels
        If MURS Or CAN_GMRS Then
            e.Handled = True
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            ' Esc puts back the frequency saved when the field was entered.
            sender.Text = OldValue
        Else
            'Don't beep and stop
            Dim Kc As Short
            Kc = Asc(e.KeyChar)

            'turnoff freq table lookups
            If cmbTxFrqTable1_2.SelectedIndex <> 0 Then
                ' Index 0 is the manual position, so once the user types, the field no longer
                ' follows a table entry.
                cmbTxFrqTable1_2.SelectedIndex = 0
            End If

            'enter numbers with decimal
            EnterFreq(e, sender)

            ' Enter becomes a null and is marked handled, so it inserts no line break and does not
            ' beep.
            If Kc = Keys.Enter Then Kc = 0
            e.KeyChar = Chr(Kc)
            'Convert to null
            If Kc = 0 Then
                e.Handled = True
            End If
        End If

        'Center Text
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Private Sub rtbTxFreq1_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTxFreq1_2.Leave

        'exit if US has no splinter channels
        If MURS Or CAN_GMRS Then Exit Sub

        ' A synthetic Return key is passed to EnterFreq, so leaving the field commits the typed
        ' frequency the same way pressing Enter does.
        EnterFreq(New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Return)), sender)

        'Center Text 
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' The escalation channel group and the second-channel ANI panel are usable only while
    ''' escalation is checked.
    ''' </summary>
    Private Sub chkEscalateEn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEscalateEn.CheckedChanged

        'enable or disable escalation
        If sender.checked Then
            gbEscalateChannel.Enabled = True
            pnlANISecondChannel.Enabled = True
        Else
            gbEscalateChannel.Enabled = False
            pnlANISecondChannel.Enabled = False
        End If

    End Sub

    Private Sub cmbEscMsgOn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEscMsgOn.SelectedIndexChanged

        ' Index 0 turns escalation fully off. Clearing the checkbox raises
        ' chkEscalateEn_CheckedChanged if it was checked, and that handler disables the same
        ' panels again.
        If sender.SelectedIndex = 0 Then
            lblTimeBetweenMsgESC.Enabled = False
            cmbTimeBetweenMsgESC.Enabled = False
            pnlANISecondChannel.Enabled = False
            gbEscalateChannel.Enabled = False
            chkEscalateEn.Enabled = False
            chkEscalateEn.Checked = False
        Else
            lblTimeBetweenMsgESC.Enabled = True
            cmbTimeBetweenMsgESC.Enabled = True
            ' For a nonzero index, the timing controls are enabled but both panels still follow
            ' the escalation checkbox.
            pnlANISecondChannel.Enabled = chkEscalateEn.Checked
            gbEscalateChannel.Enabled = True
            chkEscalateEn.Enabled = True
            If chkEscalateEn.Checked Then
                gbEscalateChannel.Enabled = True
            Else
                gbEscalateChannel.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' The stored text is what Esc or a failed range check restores.
    ''' </summary>
    Private Sub rtbMsgDlyTX_2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbMsgDlyTX_2.Enter
        OldValue = rtbMsgDlyTX_2.Text

    End Sub

    Private Sub rtbMsgDlyTX_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbMsgDlyTX_2.KeyPress

        ' Only digits and the decimal point are typed through. Backspace passes unchanged, and
        ' every other key is turned into a null.
        If InStr("0123456789.", e.KeyChar) <= 0 Then
            If e.KeyChar = vbBack Then Exit Sub
            If e.KeyChar = ChrW(Keys.Escape) Then
                e.KeyChar = vbNullChar
                rtbMsgDlyTX_2.Text = OldValue
                rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center
            ElseIf e.KeyChar = vbCr Then
                ' Enter commits the value: it is range-checked and then snapped to quarter
                ' seconds. For example, 1.3 gives CInt(5.2) = 5, so 1.25. CInt rounds halves to
                ' even, so 1.375 gives 1.5 and 1.125 gives 1.0.
                e.KeyChar = vbNullChar
                If Not CompareMinMax(rtbMsgDlyTX_2) Then
                    rtbMsgDlyTX_2.Text = OldValue
                    rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center
                    Exit Sub
                End If

                'Limit value to quarter second values
                rtbMsgDlyTX_2.Text = CInt(CDbl(rtbMsgDlyTX_2.Text) * 4) / 4
                'Center Text 
                rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center
            Else
                ' Other keys are removed by nulling KeyChar rather than by setting Handled.
                e.KeyChar = vbNullChar
            End If
        End If

    End Sub

    Private Sub rtbMsgDlyTX_2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbMsgDlyTX_2.Leave

        ' Leaving the field runs the same check and quarter-second rounding as Enter. A failed
        ' check restores the old text but keeps focus free to move on.
        If CompareMinMax(rtbMsgDlyTX_2) Then
            'Limit value to quarter second values
            rtbMsgDlyTX_2.Text = CInt(CDbl(rtbMsgDlyTX_2.Text) * 4) / 4
        Else
            rtbMsgDlyTX_2.Text = OldValue
        End If
        'Center Text 
        rtbMsgDlyTX_2.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' freqset_3 keeps the last real selection so that SelectedIndexChanged can fall back to it. An
    ''' index of -1 (nothing selected) is not stored.
    ''' </summary>
    Private Sub cmbTxFrqTable1_3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTxFrqTable1_3.Enter

        'save old value
        If cmbTxFrqTable1_3.SelectedIndex >= 0 Then freqset_3 = cmbTxFrqTable1_3.SelectedIndex

    End Sub

    Private Sub cmbTxFrqTable1_3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTxFrqTable1_3.SelectedIndexChanged

        ' The loading flag suppresses this logic while the form is being filled.
        If loading Then Exit Sub

        If cmbTxFrqTable1_3.SelectedIndex = 0 Then

            'exit if US has no splinter channels
            If MURS Or CAN_GMRS Then
                ' Reverting the index raises this handler again whenever freqset_3 differs from 0,
                ' which runs the table branch for that entry.
                cmbTxFrqTable1_3.SelectedIndex = freqset_3
                chkWidebandINPUT_3.Enabled = False
            Else
                chkWidebandINPUT_3.Enabled = True
            End If
        Else
            ' Combo entries are offset by one from the tables, because entry 0 is manual. Entry 1
            ' reads FreqTable(0) and BWTable(0).
            rtbTxFreq1_3.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1_3.SelectedIndex - 1))

            'Set to first SCC if not set
            If cmbTxScc1_3.SelectedIndex < 0 Then cmbTxScc1_3.SelectedIndex = 0

            'enable wide band
            chkWidebandINPUT_3.Checked = (RadioData.BWTable(cmbTxFrqTable1_3.SelectedIndex - 1) = False)
            ' The table entry fixes the bandwidth, so the wideband box is checked when BWTable
            ' holds False and is then locked.
            chkWidebandINPUT_3.Enabled = False

        End If

    End Sub

    Private Sub cmbTxFrqTable1_3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTxFrqTable1_3.Leave

        If cmbTxFrqTable1_3.SelectedIndex < 0 Then Exit Sub

        'save old value
        freqset_3 = cmbTxFrqTable1_3.SelectedIndex

    End Sub

    Private Sub rtbTxFreq1_3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbTxFreq1_3.Enter

        'exit if US has no splinter channels
        If MURS Or CAN_GMRS Then Exit Sub

        ' Both branches save the text, switch the combo to manual and select the whole text, so
        ' typing replaces it. Only for CAN or BC does the wideband box stay editable.
        If CAN Or BC Then
            'Save value in case of error
            OldValue = sender.Text
            cmbTxFrqTable1_3.SelectedIndex = 0
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
            chkWidebandINPUT_3.Enabled = True
        Else
            'Save value in case of error
            OldValue = sender.Text
            cmbTxFrqTable1_3.SelectedIndex = 0
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
            chkWidebandINPUT_3.Enabled = False

        End If

    End Sub

    Private Sub rtbTxFreq1_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTxFreq1_3.KeyPress

        'exit if US has no splinter channels
        If MURS Or CAN_GMRS Then Exit Sub

        ' Spaces are nulled, and Esc restores the text saved on Enter and reselects it.
        If e.KeyChar = ChrW(Keys.Space) Then
            e.KeyChar = vbNullChar
        ElseIf e.KeyChar = ChrW(Keys.Escape) Then
            sender.Text = OldValue
            sender.Select(0, sender.Text.Length)
        Else

            If e.KeyChar = vbBack Then
                Exit Sub
            ElseIf e.KeyChar = vbCr Then

                'turnoff freq table lookups
                cmbTxFrqTable1_3.SelectedIndex = 0

                ' On Enter the typed value goes through EnterFreq and is then checked against
                ' RadioData. A failure restores OldValue and keeps focus here, and a pass rewrites
                ' the text through FormatFreq.
                EnterFreq(e, sender)
                If FreqRangeCheck(sender, RadioData) = False Then
                    sender.Text = OldValue
                    sender.Focus()
                    sender.Select(0, sender.Text.Length)
                Else
                    sender.Text = FormatFreq(CDbl(sender.Text))
                End If
            Else
                ' Any other key that is not a digit or a decimal point is removed.
                If InStr("0123456789.", e.KeyChar) <= 0 Then e.KeyChar = vbNullChar
            End If

        End If

    End Sub

    Private Sub rtbTxFreq1_3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbTxFreq1_3.Leave

        'exit if US has no splinter channels
        If MURS Or CAN_GMRS Then Exit Sub

        'turnoff freq table lookup
        cmbTxFrqTable1_3.SelectedIndex = 0

        ' Leaving uses EnterFreqCR rather than a synthetic key, then applies the same range check
        ' and formatting as Enter.
        EnterFreqCR(sender)
        If FreqRangeCheck(sender, RadioData) = False Then
            sender.Text = OldValue
            sender.Focus()
            sender.Select(0, sender.Text.Length)
        Else
            sender.Text = FormatFreq(CDbl(sender.Text))
        End If

    End Sub

    ''' <summary>
    ''' Three octal digits at most give &amp;O777 = 511, so the results lie between 32768 and 33279.
    ''' </summary>
    Private Function DQCCodeFromIndex(ByVal Index As Integer, ByVal cmbRxScc As ComboBox) As Long
        'Added function because of bug in VB, can't do bit shift when indexing array
        ' The item at Index ends in the three octal digits of its code, read as an octal literal,
        ' as the commits read them. "DQC 023" gives "&O023", which is 19, so the result is
        ' 32768 + 19 = 32787.
        ' 32768 sets bit 15 above the octal code.
        DQCCodeFromIndex = 32768 + CLng("&O" & Trim(Strings.Right(cmbRxScc.Items(Index), 3)))
    End Function

    ''' <summary>
    ''' For channel 1, DTMF and selcall use paired boxes and labels. Choosing one hides and disables
    ''' the other pair.
    ''' </summary>
    Private Sub rbDTMF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDTMF1.Click

        'hide selcall
        rtbSelcall_1op.Visible = False
        lblSelcall_1op.Visible = False
        rtbSelcall_1cl.Visible = False
        lblSelcall_1cl.Visible = False

        'disable selcall
        rtbSelcall_1op.Enabled = False
        rtbSelcall_1cl.Enabled = False

        'enable dtmf
        rtbDTMF_1op.Enabled = True
        rtbDTMF_1cl.Enabled = True

        'show dtmf
        rtbDTMF_1op.Visible = True
        lblDTMF_1op.Visible = True
        rtbDTMF_1cl.Visible = True
        lblDTMF_1cl.Visible = True

    End Sub

    Private Sub rbSelcall1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSelcall1.Click

        'Show Selcall
        rtbSelcall_1op.Visible = True
        lblSelcall_1op.Visible = True
        rtbSelcall_1cl.Visible = True
        lblSelcall_1cl.Visible = True

        'Enable selcall
        rtbSelcall_1op.Enabled = True
        rtbSelcall_1cl.Enabled = True

        'Disable DTMF
        rtbDTMF_1op.Enabled = False
        rtbDTMF_1cl.Enabled = False

        'Hide DTMF
        rtbDTMF_1op.Visible = False
        lblDTMF_1op.Visible = False
        rtbDTMF_1cl.Visible = False
        lblDTMF_1cl.Visible = False

    End Sub

    ''' <summary>
    ''' None disables both pairs but leaves their visibility unchanged, so whichever pair was
    ''' showing stays visible but greyed out.
    ''' </summary>
    Private Sub rbANINone1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbANINone1.Click

        'disable selcall/dtmf
        rtbSelcall_1op.Enabled = False
        rtbSelcall_1cl.Enabled = False
        rtbDTMF_1op.Enabled = False
        rtbDTMF_1cl.Enabled = False

    End Sub

    ''' <summary>
    ''' The second channel uses three panels, and each click leaves exactly one of them visible.
    ''' Focus then moves to the box that is now shown.
    ''' </summary>
    Private Sub rbDTMF1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDTMF1_2.Click

        'hide selcall/none
        pnlANINone1_2.Visible = False
        pnllSelcall_1cl_2.Visible = False

        'show dtmf
        pnlDTMF_1cl_2.Visible = True

        'set all to dtmf
        rtbDTMF_1cl_2.Focus()

    End Sub

    Private Sub rbSelcall1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSelcall1_2.Click

        'hide none
        pnlANINone1_2.Visible = False

        'show selcall
        pnllSelcall_1cl_2.Visible = True

        'hide dtmf
        pnlDTMF_1cl_2.Visible = False

        'set all to selcall
        rtbSelcall_1cl_2.Focus()

    End Sub

    ''' <summary>
    ''' None only swaps panels and moves no focus.
    ''' </summary>
    Private Sub rbANINone1_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbANINone1_2.Click

        'show none
        pnlANINone1_2.Visible = True

        'hide selcall/dtmf
        pnllSelcall_1cl_2.Visible = False
        pnlDTMF_1cl_2.Visible = False

    End Sub

    ''' <summary>
    ''' The escalation ANI panels follow the same one-visible-panel pattern as the second channel.
    ''' </summary>
    Private Sub rbDTMF_ESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDTMF_ESC.Click

        'hide ESC selcall/none
        pnlANINoneESC.Visible = False
        pnllSelcall_ESC.Visible = False

        'show ESC dtmf
        pnlDTMF_ESC.Visible = True

        'set all to dtmf
        rtbDTMF_ESC.Focus()

    End Sub

    Private Sub rbSelcall_ESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSelcall_ESC.Click

        'hide ESC none
        pnlANINoneESC.Visible = False

        'show ESC selcall
        pnllSelcall_ESC.Visible = True

        'hide ESC dtmf
        pnlDTMF_ESC.Visible = False

        'set all to selcall
        rtbSelcall_ESC.Focus()

    End Sub

    Private Sub rbANINoneESC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbANINoneESC.Click

        'show ESC none
        pnlANINoneESC.Visible = True

        'hide ESC selcall/dtmf
        pnllSelcall_ESC.Visible = False
        pnlDTMF_ESC.Visible = False

    End Sub

    ''' <summary>
    ''' The text is saved for Esc or a failed check, and the whole time is selected so that typing
    ''' replaces it.
    ''' </summary>
    Private Sub rtbIDDelay_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbIDDelay.Enter

        OldValue = rtbIDDelay.Text

        'Highlight whole Time
        rtbIDDelay.Focus()
        rtbIDDelay.SelectAll()

    End Sub

    ''' <summary>
    ''' Only whole milliseconds are accepted. Enter calls the Leave handler directly, so committing
    ''' by Enter and by leaving share one path.
    ''' </summary>
    Private Sub rtbIDDelay_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbIDDelay.KeyPress

        If InStr("0123456789", e.KeyChar) <= 0 Then
            If e.KeyChar = vbBack Then Exit Sub
            If e.KeyChar = ChrW(Keys.Escape) Then
                e.KeyChar = vbNullChar
                rtbIDDelay.Text = OldValue
            ElseIf e.KeyChar = vbCr Then
                e.KeyChar = vbNullChar
                rtbIDDelay_Leave(sender, New System.EventArgs())
            Else
                e.KeyChar = vbNullChar
            End If
        End If

    End Sub

    ''' <summary>
    ''' The delay is stored in 32nds of a second and must fit 1 to 255 ticks. The text is rewritten
    ''' as whole milliseconds for the tick count.
    ''' </summary>
    Private Sub rtbIDDelay_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbIDDelay.Leave

        Dim dlys As Integer
        If Not CompareMinMax(rtbIDDelay) Then
            rtbIDDelay.Text = OldValue
            rtbIDDelay.Focus()
            rtbIDDelay.Select(0, rtbIDDelay.Text.Length)
        Else

            'Convert to 32 per second
            dlys = CDbl(rtbIDDelay.Text) / 1000 * 32

            'change delay back to multiple of 31.25
            If dlys > 255 Then
                ' Above 255 ticks the text is capped. For example, 9000 ms is 288 ticks and
                ' becomes "8000".
                rtbIDDelay.Text = "8000"
            ElseIf dlys <= 0 Then
                ' A short entry such as 10 ms is 0.32 ticks, which rounds to 0 when assigned to
                ' the Integer and is raised to "1".
                rtbIDDelay.Text = 1
            Else
                ' Example: 100 ms is 3.2 ticks, stored as 3, then 3 * 1000 / 32 = 93.75, which Int
                ' truncates to "93".
                rtbIDDelay.Text = Int(dlys * 1000 / 32)
            End If
        End If
        ' The text is centred in both the failed and the passed case.
        rtbIDDelay.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' This works the same way as the ID delay Enter: the text is saved for restoring, and the
    ''' whole value is selected.
    ''' </summary>
    Private Sub rtbIDDuration_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbIDDuration.Enter

        OldValue = rtbIDDuration.Text

        'Highlight whole Time
        rtbIDDuration.Focus()
        rtbIDDuration.SelectAll()

    End Sub

    ''' <summary>
    ''' Only digits are accepted, and Enter calls the field's Leave handler directly, so both ways
    ''' of committing share the same logic.
    ''' </summary>
    Private Sub rtbIDDuration_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbIDDuration.KeyPress

        If InStr("0123456789", e.KeyChar) <= 0 Then
            If e.KeyChar = vbBack Then Exit Sub
            If e.KeyChar = ChrW(Keys.Escape) Then
                e.KeyChar = vbNullChar
                rtbIDDuration.Text = OldValue
            ElseIf e.KeyChar = vbCr Then
                e.KeyChar = vbNullChar
                rtbIDDuration_Leave(sender, New System.EventArgs())
            Else
                e.KeyChar = vbNullChar
            End If
        End If

    End Sub

End Class
