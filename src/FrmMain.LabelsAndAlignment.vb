' Sets up the main form's labels and alignment boxes to match the chosen radio model and channel
' options. DisplayLbls reads RQAmodel, POSmodel, rbKeyfob1, ChanIndex and chkPressNHoldRes. From
' them it sets the visibility, captions and enabled state of the ANI, input-op, message-report and
' voice-message labels, the latch controls and the input group boxes, and it always ends by
' calling Load_Tool_Tips. Load_Alignment_Data fills and centers the alignment rich text boxes from
' currAlignmentData and the DTMF timing fields of RadioData. Restore_Alignment_Data refills the
' nine device boxes from RestoreAlignmentData, using the same conversions, and then calls
' Program_Align.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Sub DisplayLbls()
        ' QUARINOR mode hides the input, analog and input-op group boxes and shows Assist and Reset
        ' labels. The keyfob labels are hidden whether or not rbKeyfob1 is checked.
        If RQAmodel = True Then
            ' The QUARINOR branch sets only visibility and text. Anything disabled by an earlier
            ' POS or press-and-hold call stays disabled until a later call reaches the plain
            ' non-keyfob branch.
            gbInput1Type.Visible = False
            gbAnalogSet1.Visible = False
            gbInOP1.Visible = False

            lblANIOpen.Visible = False
            lblANIAssist.Visible = True
            lblANIClosed.Visible = False
            lblANIReset.Visible = True

            lblMsgRepOp.Visible = False
            lblMsgRepAssist.Visible = True
            lblMsgRepCl1.Visible = False
            lblMsgRepReset.Visible = True

            lblVMOpen.Visible = False
            lblVMAssist.Visible = True
            lblVMClosed.Visible = False
            lblVMReset.Visible = True

            lblInputOpClosed.Visible = False
            lblInputOpReset.Visible = True
            lblInputOpOpen.Visible = False
            lblInputOpAssist.Visible = True

            ' Both latch-open controls are hidden here, and the non-QUARINOR branch makes them
            ' visible again before it checks for a keyfob.
            rbLatchOpen1.Visible = False
            chkLatchOpen1.Visible = False

            lblANIKeyCl.Visible = False
            lblANIKeyOp.Visible = False

            lblInputOpKeyfobOp.Visible = False
            lblInputOpKeyfobCl.Visible = False

            lblMsgRepKeyfobOp.Visible = False
            lblMsgRepKeyfobCl.Visible = False

            lblVMKeyfobOp.Visible = False
            lblVMKeyfobCl.Visible = False


            ' These OPEN/CLOSED labels are hidden in this mode, but their text is still reset so
            ' that no "Group A"/"Group B" caption from a POS-model call is left behind.
            lblANIOpen.Text = "OPEN"
            lblANIClosed.Text = "CLOSED"

            lblMsgRepOp.Text = "OPEN"
            lblMsgRepCl1.Text = "CLOSED"

            lblVMOpen.Text = "OPEN"
            lblVMClosed.Text = "CLOSED"

            lblInputOpClosed.Text = "CLOSED"
            lblInputOpOpen.Text = "OPEN"

        Else

            ' The group boxes and OPEN/CLOSED labels are shown first. The keyfob branch below then
            ' hides the OPEN/CLOSED labels again, so the later assignment is the one that takes
            ' effect.
            gbInput1Type.Visible = True
            gbAnalogSet1.Visible = True
            gbInOP1.Visible = True

            lblANIOpen.Visible = True
            lblANIAssist.Visible = False
            lblANIClosed.Visible = True
            lblANIReset.Visible = False

            lblMsgRepOp.Visible = True
            lblMsgRepAssist.Visible = False
            lblMsgRepCl1.Visible = True
            lblMsgRepReset.Visible = False

            lblVMOpen.Visible = True
            lblVMAssist.Visible = False
            lblVMClosed.Visible = True
            lblVMReset.Visible = False

            lblInputOpClosed.Visible = True
            lblInputOpReset.Visible = False
            lblInputOpOpen.Visible = True
            lblInputOpAssist.Visible = False

            ' The latch texts, the enabled state and the visibility that the QUARINOR and keyfob
            ' branches take away are reset before the keyfob check. The press-and-hold case below
            ' disables chkLatchOpen1, and without this reset it would stay disabled on later calls.
            chkLatchOpen1.Text = "Latch Open"
            chkLatchClosed1.Text = "Latch Closed"
            chkLatchOpen1.Enabled = True
            chkLatchOpen1.Visible = True
            rbLatchOpen1.Visible = True

            ' Keyfob mode swaps the OPEN/CLOSED labels for keyfob labels, and the captions depend
            ' on the channel.
            If rbKeyfob1.Checked = True Then

                lblANIKeyCl.Visible = True
                lblANIKeyOp.Visible = True

                lblInputOpKeyfobOp.Visible = True
                lblInputOpKeyfobCl.Visible = True

                lblMsgRepKeyfobOp.Visible = True
                lblMsgRepKeyfobCl.Visible = True

                lblVMKeyfobOp.Visible = True
                lblVMKeyfobCl.Visible = True


                ' Each channel n from 1 to 4 maps to keyfob 2n-1 on the open side and 2n on the
                ' closed side. For example, ChanIndex 3 gives "RQT-KEYFOB-5" and "RQT-KEYFOB-6".
                ' Any other value, including 5, sets no keyfob text, so those labels keep their
                ' text from an earlier call and the latch captions stay "Latch Open"/"Latch
                ' Closed".
                Select Case ChanIndex
                    Case 1
                        lblANIKeyOp.Text = "RQT-KEYFOB-1"
                        lblInputOpKeyfobOp.Text = "RQT-KEYFOB-1"
                        lblMsgRepKeyfobOp.Text = "RQT-KEYFOB-1"
                        lblVMKeyfobOp.Text = "RQT-KEYFOB-1"

                        chkLatchOpen1.Text = "Latch on KEYFOB-1"
                        chkLatchClosed1.Text = "Latch on KEYFOB-2"

                        ' With press-and-hold reset, the closed-side keyfob labels show the reset
                        ' message numbered like the even keyfob, and latch-open is disabled.
                        ' chkLatchOpen1 stays visible with its keyfob caption.
                        If chkPressNHoldRes.Checked = True Then
                            lblANIKeyCl.Text = "Reset Message-2"
                            lblInputOpKeyfobCl.Text = "Reset Message-2"
                            lblMsgRepKeyfobCl.Text = "Reset Message-2"
                            lblVMKeyfobCl.Text = "Reset Message-2"
                            chkLatchOpen1.Enabled = False
                        Else
                            lblANIKeyCl.Text = "RQT-KEYFOB-2"
                            lblInputOpKeyfobCl.Text = "RQT-KEYFOB-2"
                            lblMsgRepKeyfobCl.Text = "RQT-KEYFOB-2"
                            lblVMKeyfobCl.Text = "RQT-KEYFOB-2"
                        End If

                    Case 2
                        lblANIKeyOp.Text = "RQT-KEYFOB-3"
                        lblInputOpKeyfobOp.Text = "RQT-KEYFOB-3"
                        lblMsgRepKeyfobOp.Text = "RQT-KEYFOB-3"
                        lblVMKeyfobOp.Text = "RQT-KEYFOB-3"

                        chkLatchOpen1.Text = "Latch on KEYFOB-3"
                        chkLatchClosed1.Text = "Latch on KEYFOB-4"

                        If chkPressNHoldRes.Checked = True Then
                            lblANIKeyCl.Text = "Reset Message-4"
                            lblInputOpKeyfobCl.Text = "Reset Message-4"
                            lblMsgRepKeyfobCl.Text = "Reset Message-4"
                            lblVMKeyfobCl.Text = "Reset Message-4"
                            chkLatchOpen1.Enabled = False
                        Else
                            lblANIKeyCl.Text = "RQT-KEYFOB-4"
                            lblInputOpKeyfobCl.Text = "RQT-KEYFOB-4"
                            lblMsgRepKeyfobCl.Text = "RQT-KEYFOB-4"
                            lblVMKeyfobCl.Text = "RQT-KEYFOB-4"
                        End If

                    Case 3
                        lblANIKeyOp.Text = "RQT-KEYFOB-5"
                        lblInputOpKeyfobOp.Text = "RQT-KEYFOB-5"
                        lblMsgRepKeyfobOp.Text = "RQT-KEYFOB-5"
                        lblVMKeyfobOp.Text = "RQT-KEYFOB-5"

                        chkLatchOpen1.Text = "Latch on KEYFOB-5"
                        chkLatchClosed1.Text = "Latch on KEYFOB-6"

                        If chkPressNHoldRes.Checked = True Then
                            lblANIKeyCl.Text = "Reset Message-6"
                            lblInputOpKeyfobCl.Text = "Reset Message-6"
                            lblMsgRepKeyfobCl.Text = "Reset Message-6"
                            lblVMKeyfobCl.Text = "Reset Message-6"
                            chkLatchOpen1.Enabled = False
                        Else
                            lblANIKeyCl.Text = "RQT-KEYFOB-6"
                            lblInputOpKeyfobCl.Text = "RQT-KEYFOB-6"
                            lblMsgRepKeyfobCl.Text = "RQT-KEYFOB-6"
                            lblVMKeyfobCl.Text = "RQT-KEYFOB-6"
                        End If

                    Case 4
                        lblANIKeyOp.Text = "RQT-KEYFOB-7"
                        lblInputOpKeyfobOp.Text = "RQT-KEYFOB-7"
                        lblMsgRepKeyfobOp.Text = "RQT-KEYFOB-7"
                        lblVMKeyfobOp.Text = "RQT-KEYFOB-7"

                        chkLatchOpen1.Text = "Latch on KEYFOB-7"
                        chkLatchClosed1.Text = "Latch on KEYFOB-8"

                        If chkPressNHoldRes.Checked = True Then
                            lblANIKeyCl.Text = "Reset Message-8"
                            lblInputOpKeyfobCl.Text = "Reset Message-8"
                            lblMsgRepKeyfobCl.Text = "Reset Message-8"
                            lblVMKeyfobCl.Text = "Reset Message-8"
                            chkLatchOpen1.Enabled = False
                        Else
                            lblANIKeyCl.Text = "RQT-KEYFOB-8"
                            lblInputOpKeyfobCl.Text = "RQT-KEYFOB-8"
                            lblMsgRepKeyfobCl.Text = "RQT-KEYFOB-8"
                            lblVMKeyfobCl.Text = "RQT-KEYFOB-8"
                        End If

                    Case 5

                End Select


                ' Hiding these labels again after the section above sets them visible leaves only
                ' the keyfob labels shown in each column.
                lblANIOpen.Visible = False
                lblANIClosed.Visible = False

                lblMsgRepOp.Visible = False
                lblMsgRepCl1.Visible = False

                lblVMOpen.Visible = False
                lblVMClosed.Visible = False

                lblInputOpClosed.Visible = False
                lblInputOpOpen.Visible = False

                ' Only the radio button is hidden in keyfob mode. chkLatchOpen1 stays visible and
                ' carries the "Latch on KEYFOB-n" caption.
                rbLatchOpen1.Visible = False


            Else

                ' Plain contact-input mode hides all eight keyfob labels, whatever ChanIndex is.
                lblANIKeyCl.Visible = False
                lblANIKeyOp.Visible = False
                lblInputOpKeyfobOp.Visible = False
                lblInputOpKeyfobCl.Visible = False
                lblMsgRepKeyfobOp.Visible = False
                lblMsgRepKeyfobCl.Visible = False
                lblVMKeyfobOp.Visible = False
                lblVMKeyfobCl.Visible = False

                ' The panels and latch boxes are re-enabled only in this branch. The QUARINOR and
                ' keyfob branches leave their Enabled state unchanged.
                pnlANIOpen.Enabled = True
                pnlInOPOpen.Enabled = True
                pnlMsgRepOpen.Enabled = True
                pnlVoiceMsgOpen.Enabled = True
                chkLatchOpen1.Enabled = True

                pnlANIClosed.Enabled = True
                pnlInOPClosed.Enabled = True
                pnlMsgRepClose.Enabled = True
                pnlVoiceMsgClose.Enabled = True
                chkLatchClosed1.Enabled = True
                gbInput1Type.Enabled = True
                gbAnalogSet1.Enabled = True


                ' Only the text of the OPEN/CLOSED labels depends on POSmodel. Their visibility
                ' was already set to True at the start of the non-QUARINOR branch.
                If POSmodel = True Then
                    lblANIOpen.Text = "Group A"
                    lblANIClosed.Text = "Group B"
                    lblMsgRepOp.Text = "Group A"
                    lblMsgRepCl1.Text = "Group B"
                    lblVMOpen.Text = "Group A"
                    lblVMClosed.Text = "Group B"
                    lblInputOpClosed.Text = "Group B"
                    lblInputOpOpen.Text = "Group A"
                    ' The two group boxes were enabled just above, so in POS mode they end up
                    ' disabled and in every other mode they end up enabled.
                    gbInput1Type.Enabled = False
                    gbAnalogSet1.Enabled = False

                Else
                    lblANIOpen.Text = "OPEN"
                    lblANIClosed.Text = "CLOSED"

                    lblMsgRepOp.Text = "OPEN"
                    lblMsgRepCl1.Text = "CLOSED"

                    lblVMOpen.Text = "OPEN"
                    lblVMClosed.Text = "CLOSED"

                    lblInputOpClosed.Text = "CLOSED"
                    lblInputOpOpen.Text = "OPEN"
                End If


            End If


        End If


        ' Runs on every path, after all visibility and caption changes for this call are done.
        Load_Tool_Tips()
    End Sub


    Public Sub Load_Alignment_Data()

        ' The alignment frequency text is built by freqToStrRange from the read-only radio data,
        ' not from currAlignmentData.
        rtb_AlignFreq.Text = freqToStrRange(RadioData.ReadOnlys.ALGNFREQ)
        rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center                                ' Center cell after filling.

        ' Shows FREF1's distance from 255. For example, FREF1 = 250 displays 5 and FREF1 = 0
        ' displays 255.
        rtbFreqAdj.Text = Math.Abs(currAlignmentData.FREF1 - 255)
        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center

        ' The deviation, power and DTMF-deviation values are shown as stored, with no scaling.
        rtbVoiceWB.Text = currAlignmentData.WVDEV
        rtbVoiceNB.Text = currAlignmentData.NVDEV
        rtbVoiceQCNB.Text = currAlignmentData.NVQCDEV
        rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center

        rtbQCDevWB.Text = currAlignmentData.WQCDEV
        rtbQCDevNB.Text = currAlignmentData.NQCDEV
        rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center

        rtbLowPwr.Text = currAlignmentData.PWRL
        rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center

        rtbAlign_W_DTMF.Text = currAlignmentData.WDTMFDEV
        rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_N_DTMF.Text = currAlignmentData.NDTMFDEV
        rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center

        ' A raw value of 255 is shown as the fixed text "8000". Other values are scaled by 1000/32
        ' and rounded down by Int, so 16 gives 500 and 5 gives 156 (156.25 rounded down). Put
        ' through the formula, 255 would give 7968.
        If RadioData.DTMFCodeTable.DtmfDel = 255 Then
            rtbDTMFStartDly.Text = "8000"
        Else
            rtbDTMFStartDly.Text = (Microsoft.VisualBasic.Int(RadioData.DTMFCodeTable.DtmfDel / 32 * 1000)).ToString
        End If
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center

        ' Same 255 rule and 1000/32 scaling as the start delay, applied to DtmfOn.
        If RadioData.DTMFCodeTable.DtmfOn = 255 Then
            rtbDTMFOnTime.Text = "8000"
        Else
            rtbDTMFOnTime.Text = (Microsoft.VisualBasic.Int(RadioData.DTMFCodeTable.DtmfOn / 32 * 1000)).ToString
        End If
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center

        ' Same 255 rule and 1000/32 scaling again, applied to DtmfOff.
        If RadioData.DTMFCodeTable.DtmfOff = 255 Then
            rtbDTMFOffTime.Text = "8000"
        Else
            rtbDTMFOffTime.Text = (Microsoft.VisualBasic.Int(RadioData.DTMFCodeTable.DtmfOff / 32 * 1000)).ToString
        End If
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center

    End Sub
    ''' <summary>
    ''' Reloads the same boxes as Load_Alignment_Data, but from RestoreAlignmentData instead of
    ''' currAlignmentData.
    ''' </summary>
    Public Sub Restore_Alignment_Data()

        ' The frequency still comes from RadioData.ReadOnlys, so it shows the same text as
        ' Load_Alignment_Data.
        rtb_AlignFreq.Text = freqToStrRange(RadioData.ReadOnlys.ALGNFREQ)
        rtb_AlignFreq.SelectionAlignment = HorizontalAlignment.Center                                ' Center cell after filling.


        ' Same distance-from-255 conversion as in Load_Alignment_Data.
        rtbFreqAdj.Text = Math.Abs(RestoreAlignmentData.FREF1 - 255)
        ' The deviation, power and DTMF-deviation values are copied across unscaled, as in
        ' Load_Alignment_Data.
        rtbVoiceWB.Text = RestoreAlignmentData.WVDEV
        rtbVoiceNB.Text = RestoreAlignmentData.NVDEV
        rtbVoiceQCNB.Text = RestoreAlignmentData.NVQCDEV

        rtbQCDevWB.Text = RestoreAlignmentData.WQCDEV
        rtbQCDevNB.Text = RestoreAlignmentData.NQCDEV

        rtbLowPwr.Text = RestoreAlignmentData.PWRL

        rtbAlign_W_DTMF.Text = RestoreAlignmentData.WDTMFDEV
        rtbAlign_N_DTMF.Text = RestoreAlignmentData.NDTMFDEV

        ' Centering is done after all the texts are set. Each box already has its new text by
        ' then, so the result matches the interleaved order used in Load_Alignment_Data.
        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
        rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
        rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_W_DTMF.SelectionAlignment = HorizontalAlignment.Center
        rtbAlign_N_DTMF.SelectionAlignment = HorizontalAlignment.Center

        ' The three DTMF timing boxes are only re-centered here. Their text is not reloaded, so
        ' they keep the values they already show.
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
        ' Called last, after every box has been refilled and centered.
        Program_Align()


    End Sub
    Private Sub Program_Align()

    End Sub

End Class
