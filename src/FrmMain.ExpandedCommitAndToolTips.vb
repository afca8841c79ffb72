Imports FENMERIA.Globals
Imports FENMERIA.Types
Imports FENMERIA.DiskLayer
Imports System.math

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Main Form"
    ''' <summary>
    ''' Copies the form into RadioData. Channel index 0 is always written, and index 1 only when
    ''' EscalatePlus. Returns False after showing a message when any check or conversion fails.
    ''' </summary>
    Public Function CommitExpandedData() As Boolean

        Dim Indx As Byte
        Dim Temp As String
        Dim JData As Long
        CommitExpandedData = True

        ' Any runtime error jumps to Warn and returns False. Fields written before the failing
        ' step stay changed in RadioData.
        On Error GoTo Warn

        RadioData.UserPrefs.EECust = rtbCustID.Text

        ' Index 0 is the main channel and index 1 is the escalate channel. ChanIndex is left at 2
        ' when the escalate part runs.
        ChanIndex = 1
        'If a frequency table selection is made, put the frequency in MHz (must
        'be within 2 Mhz of one in table
        Indx = ChanIndex - 1


        If cmbTxFrqTable1_2.SelectedIndex <> 0 Then
            If VHFmodel Then
                ' A table choice fills only the low byte, so byte 0 is forced to 0. Entry 1 of the
                ' list maps to table element 0, because list entry 0 means typed entry.
                RadioData.ChanStruct(Indx, 0) = 0
                RadioData.ChanStruct(Indx, 1) = VHF_Freq_Table(cmbTxFrqTable1_2.SelectedIndex - 1)
            Else
                RadioData.ChanStruct(Indx, 0) = 0
                RadioData.ChanStruct(Indx, 1) = UHF_Freq_Table(cmbTxFrqTable1_2.SelectedIndex - 1)

            End If
        Else
            ' The frequency code is split into a high and a low byte. For example, 1000 gives byte
            ' 0 = 3 and byte 1 = 232.
            RadioData.ChanStruct(Indx, 0) = Fix(strToFreq(rtbTxFreq1_2.Text) / 256) And &HFF
            RadioData.ChanStruct(Indx, 1) = (strToFreq(rtbTxFreq1_2.Text)) And &HFF
        End If

        'Save Subchannel if present (bytes 3 and 4)
        RadioData.ChanStruct(Indx, 2) = 0

        JData = cmbTxScc1_2.SelectedIndex
        ' Indexes 0 to 51 are passed through BinToBcd into byte 3 only. Higher indexes are taken
        ' from the item text instead. With no selection, CByte(-1) overflows and the save ends at
        ' Warn.
        If JData > 51 Then
            ' The last three characters of the item are read as octal digits and bit 15 (32768) is
            ' added. An item ending "023" gives 19, then JData 32787, byte 2 = 128 and byte 3 =
            ' 19. A non-octal digit raises an error that ends at Warn.
            Temp = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxScc1_2.SelectedItem, 3)), 8) 'OCT
            JData = 32768 + Temp
            RadioData.ChanStruct(Indx, 2) = Fix(JData / 256) And &HFF
            RadioData.ChanStruct(Indx, 3) = JData And &HFF
        Else
            RadioData.ChanStruct(Indx, 2) = 0
            RadioData.ChanStruct(Indx, 3) = BinToBcd(CByte(JData))
        End If

        'Determine WideBand, Tx Pre_Emphasis, ShortTxAlert, ExpandedChanConfig, and CtcssDqcsPol)
        If chkWidebandINPUT_2.Checked Then RadioData.ChanStruct(Indx, 2) = RadioData.ChanStruct(Indx, 2) Or &H4     'WIDE
        ' The flag bits are ORed into byte 2 only after the subchannel step has assigned byte 2
        ' outright. Moving them above that step would lose them.
        If chkTXAlertTone1_2.Checked Then RadioData.ChanStruct(Indx, 2) = RadioData.ChanStruct(Indx, 2) Or &H20   'TxAlert 
        If rbAlertToneLow_2.Checked Then RadioData.ChanStruct(Indx, 2) = RadioData.ChanStruct(Indx, 2) Or &H8
        If chkShortAlertTone1_2.Checked Then RadioData.ChanStruct(Indx, 2) = RadioData.ChanStruct(Indx, 2) Or &H10
        If chkQCEncodePol1_2.Checked Then RadioData.ChanStruct(Indx, 2) = RadioData.ChanStruct(Indx, 2) Or &H40
        RadioData.UserPrefs.LBFAFB = IIf(chkLBFAFB_2.Checked, 1, 0)
        ' Column 8 is fixed here, whatever the channel.
        RadioData.MessageRepeatData.PressNHoldRes(Indx, 8) = IIf(chkPressNHoldRes_2.Checked, 1, 0)
        ' This is stored inverted, so checked writes 0.
        RadioData.UserPrefs.PTTProgEn = IIf(chkPTTProgEn.Checked, 0, 1)
        ' Val gives 0 for non-numeric text, so no error is raised. "2.5" is stored as 10.
        RadioData.UserPrefs.DelBeforeBeep = Val(rtbMsgDlyTX_2.Text) * 4

        'DTMF Test Tone Two & DTMF Level 1 Close
        'Check text length that it is 3 to 7 characters, or 0 (blank)
        If rbDTMF1_2.Checked Then    'DTMF buttons have been pressed
            ' Lengths under 3, including empty, are rejected here. The upper limit of 7 is not
            ' checked in this method.
            If rtbDTMF_1cl_2.TextLength < 3 Then
                MsgBox("Error saving form data...Input ID Code must have 3 to 7 characters.", , "Form System Error")
                Return False
            ElseIf rtbDTMF_1cl_2.TextLength = 0 Then
                RadioData.DTMFCodeTable.DTMFLen(Indx, 1) = 0
                For k = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty transmit code with zeros
                Next
            Else
                ' The first channel's DTMF code goes into the transmit half (length index 1, slots
                ' 10 to 18). The escalate channel's goes into the receive half.
                RadioData.DTMFCodeTable.DTMFLen(Indx, 1) = rtbDTMF_1cl_2.TextLength
                'Translate the DTMF ANI code from ASCII number to encoded id to be sent to EEProm
                For k = 1 To rtbDTMF_1cl_2.TextLength
                    ' The position in the list minus one is the code. Digits map to 0 to 9, "*" to
                    ' 10, "#" to 11 and A to D to 12 to 15. So "12#" stores 1,2,11, starting at
                    ' slot 11.
                    RadioData.DTMFCodeTable.DTMFData(Indx, k + 10) = InStr(DTMFstr, Mid$(rtbDTMF_1cl_2.Text, k, 1)) - 1   'For all other id numbers
                Next
            End If
        Else 'DTMF buttons have not been pressed, blank all DTMF ANI code data for this channel
            ' Both halves are cleared, receive slots 1 to 9 and transmit slots 10 to 18.
            RadioData.DTMFCodeTable.DTMFLen(Indx, 0) = 0
            For k = 1 To 9
                RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty receive code with zeros
            Next
            RadioData.DTMFCodeTable.DTMFLen(Indx, 1) = 0
            For k = 10 To 18
                RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty transmit code with zeros
            Next
        End If

        'Selcall Test Tone One
        If rbSelcall1_2.Checked Then
            'Check text length that it is 3 to 7 characters, or 0 (blank)
            If rtbSelcall_1cl_2.TextLength < 3 Then
                MsgBox("Error saving form data...Input ID Code must have 3 to 7 characters.", , "Form System Error")
                Return False
            ElseIf rtbSelcall_1cl_2.TextLength = 0 Then
                RadioData.IDCodeTable.IDCodeLen(Indx, 1) = 0
                For k = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(Indx, k) = 0  'Fill empty transmit code with zeros
                Next
            ElseIf rtbSelcall_1cl_2.TextLength >= 3 Then
                ' Repeated digits are stored by replacing the second one with 14 rather than
                ' inserting. The loop variable is advanced by hand to skip a slot. So "1223"
                ' stores 1,2,14,3 and "111" stores 1,14,1, and the stored length stays the text
                ' length.
                RadioData.IDCodeTable.IDCodeLen(Indx, 1) = rtbSelcall_1cl_2.TextLength 'Determine Length of selcall of private tone
                RadioData.IDCodeTable.IDCodeData(Indx, 8) = Mid$(rtbSelcall_1cl_2.Text, 1, 1)
                For k = 2 To rtbSelcall_1cl_2.TextLength
                    'If there are 2 of the same numbers in a row then insert a 14 inbetween
                    If Mid(rtbSelcall_1cl_2.Text, k - 1, 1) = Mid(rtbSelcall_1cl_2.Text, k, 1) Then
                        RadioData.IDCodeTable.IDCodeData(Indx, k + 7) = 14
                        k = k + 1
                        If k > rtbSelcall_1cl_2.TextLength Then Exit For
                        RadioData.IDCodeTable.IDCodeData(Indx, k + 7) = Mid(rtbSelcall_1cl_2.Text, k, 1)
                    Else
                        'Translate the SelCall code to be sent to EEProm
                        RadioData.IDCodeTable.IDCodeData(Indx, k + 7) = Mid$(rtbSelcall_1cl_2.Text, k, 1)
                    End If
                Next
            End If
        Else 'If rbSelcall1_2.Checked was false, blank out Selcall Data for this channel
            ' ID code layout: receive slots are 1 to 7 under length index 0, and transmit slots
            ' are 8 to 14 under length index 1.
            RadioData.IDCodeTable.IDCodeLen(Indx, 0) = 0
            For k = 1 To 7
                RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty receive code with zeros
            Next
            RadioData.IDCodeTable.IDCodeLen(Indx, 1) = 0
            For k = 8 To 14
                RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty transmit code with zeros
            Next
        End If

        'ANI None (Code Squelch)
        If rbANINone1_2.Checked Then
            'then set DTMF Rcv Code to Zero length, clear ID Rcv data
            RadioData.DTMFCodeTable.DTMFLen(Indx, 0) = 0
            For k = 1 To 9
                RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty receive code with zeros
            Next
            RadioData.DTMFCodeTable.DTMFLen(Indx, 1) = 0
            For k = 10 To 18
                RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty transmit code with zeros
            Next
            RadioData.IDCodeTable.IDCodeLen(Indx, 0) = 0
            For k = 1 To 7
                RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty receive code with zeros
            Next
            RadioData.IDCodeTable.IDCodeLen(Indx, 1) = 0
            For k = 8 To 14
                RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty transmit code with zeros
            Next
        End If

        ' #### Messages and Repeaters (Open and ID After Phrase has not been implemented)
        RadioData.MessageRepeatData.RepeatMsg(Indx, 0) = cmbRepeatMsgCL1_2.SelectedIndex
        ' Index 0 is stored as 1 here.
        RadioData.MessageRepeatData.TimeBetweenMsg(Indx, 0) = CByte(cmbTimeBetweenMsgCL1_2.SelectedIndex + 1)

        RadioData.MessageRepeatData.RepeatPhrase(Indx, 0) = cmbRepeatPhraseCL1_2.SelectedIndex
        RadioData.MessageRepeatData.RepeatPhrase(Indx, 1) = cmbRepeatPhraseOP1_2.SelectedIndex
        RadioData.MessageRepeatData.EscMsgOn(Indx) = cmbEscMsgOn.SelectedIndex

        'Can't escalate to later transmission than max number of close messages out
        If (RadioData.MessageRepeatData.EscMsgOn(Indx) > 1) _
                AndAlso ((RadioData.MessageRepeatData.RepeatMsg(Indx, 0) + 1) _
                < RadioData.MessageRepeatData.EscMsgOn(Indx)) Then
            MsgBox("The Esclate message cannot be greater than the Number of message transmissions.", , "Form System Error")
            Return False
        End If

        'end Messages and Repeaters
        ' #### Escalate tone
        If EscalatePlus Then
            RadioData.UserPrefs.EnEscalateChan = chkEscalateEn.Checked

            ' The blank check applies only when escalation is enabled.
            If (chkEscalateEn.Checked AndAlso (cmbTxFrqTable1_3.Text = "")) Then
                MsgBox("The 2nd Escalate Channel frequency is blank.", , "Form System Error")
                Return False
            End If

            ChanIndex = 2
            'Determine the TUNING Channel
            Indx = ChanIndex - 1

            'If a frequency table selection is made, put the frequency in MHz (must
            'be within 2 Mhz of one in table
            If cmbTxFrqTable1_3.SelectedIndex >= 0 Then
                If cmbTxFrqTable1_3.SelectedIndex <> 0 Then
                    If VHFmodel Then
                        RadioData.ChanStruct(Indx, 0) = 0
                        RadioData.ChanStruct(Indx, 1) = VHF_Freq_Table(cmbTxFrqTable1_3.SelectedIndex - 1)
                    Else
                        RadioData.ChanStruct(Indx, 0) = 0
                        RadioData.ChanStruct(Indx, 1) = UHF_Freq_Table(cmbTxFrqTable1_3.SelectedIndex - 1)

                    End If
                Else
                    If chkWidebandINPUT_3.Checked Then
                        ' For the escalate channel, wideband is carried in the top bit of byte 0
                        ' (plus 128), not as a flag in byte 2. Code 1000 gives byte 0 = 131 and
                        ' byte 1 = 232.
                        RadioData.ChanStruct(Indx, 0) = (Fix(strToFreq(rtbTxFreq1_3.Text) / 256) And &HFF) + 128
                        RadioData.ChanStruct(Indx, 1) = (strToFreq(rtbTxFreq1_3.Text)) And &HFF
                    Else
                        RadioData.ChanStruct(Indx, 0) = Fix(strToFreq(rtbTxFreq1_3.Text) / 256) And &HFF
                        RadioData.ChanStruct(Indx, 1) = (strToFreq(rtbTxFreq1_3.Text)) And &HFF
                    End If
                End If
            End If

            'Save Subchannel if present (bytes 3 and 4)
            RadioData.ChanStruct(Indx, 2) = 0
            JData = cmbTxScc1_3.SelectedIndex
            ' With no subchannel selected, byte 2 is cleared and byte 3 keeps its previous value.
            If JData >= 0 Then

                If JData > 51 Then
                    Temp = Convert.ToInt32(Trim(Microsoft.VisualBasic.Right(cmbTxScc1_3.SelectedItem, 3)), 8) 'OCT
                    JData = 32768 + Temp
                    RadioData.ChanStruct(Indx, 2) = Fix(JData / 256) And &HFF
                    RadioData.ChanStruct(Indx, 3) = JData And &HFF
                Else
                    RadioData.ChanStruct(Indx, 2) = 0
                    RadioData.ChanStruct(Indx, 3) = BinToBcd(CByte(JData))
                End If
            End If

            ' Only the polarity bit is set on the escalate channel. There are no wideband or alert
            ' flags in its byte 2.
            If chkQCEncodePol1_3.Checked Then RadioData.ChanStruct(Indx, 2) = RadioData.ChanStruct(Indx, 2) Or &H40
            ' Index 0 is stored as 0 and every other index is stored one higher, so the value 1
            ' never occurs. Index 1 stores 2. The first channel instead always stores index + 1.
            If cmbTimeBetweenMsgESC.SelectedIndex = 0 Then
                RadioData.MessageRepeatData.TimeBetweenMsg(Indx, 0) = CByte(cmbTimeBetweenMsgESC.SelectedIndex)
            Else
                RadioData.MessageRepeatData.TimeBetweenMsg(Indx, 0) = CByte(cmbTimeBetweenMsgESC.SelectedIndex + 1)
            End If

            ' ##### Escalate ANI
            'Check text length that it is 3 to 7 characters, or 0 (blank)
            If rbDTMF_ESC.Checked Then    'DTMF buttons have been pressed
                ' An empty escalate DTMF code is accepted here and clears the receive length.
                ' There is no minimum length check.
                If rtbDTMF_ESC.TextLength = 0 Then
                    RadioData.DTMFCodeTable.DTMFLen(Indx, 0) = 0
                    For k = 1 To 9
                        RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty receive code with zeros
                    Next
                Else
                    RadioData.DTMFCodeTable.DTMFLen(Indx, 0) = rtbDTMF_ESC.TextLength
                    'Translate the DTMF ANI code from ASCII number to encoded id to be sent to EEProm
                    For k = 1 To rtbDTMF_ESC.TextLength
                        RadioData.DTMFCodeTable.DTMFData(Indx, k) = InStr(DTMFstr, Mid(rtbDTMF_ESC.Text, k, 1)) - 1     'For all other id numbers
                    Next
                End If
            Else 'DTMF buttons have not been pressed, blank all DTMF ANI code data for this channel
                RadioData.DTMFCodeTable.DTMFLen(Indx, 0) = 0
                For k = 1 To 9
                    RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty receive code with zeros
                Next
                RadioData.DTMFCodeTable.DTMFLen(Indx, 1) = 0
                For k = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty transmit code with zeros
                Next
            End If

            'SELCAL Test TONE ONE
            If rbSelcall_ESC.Checked Then
                'Check text length that it is 3 to 7 characters, or 0 (blank)
                If rtbSelcall_ESC.TextLength < 3 Then
                    MsgBox("Error saving form data...Input ID Code must have 3 to 7 characters.", , "Form System Error")
                    Return False
                ElseIf rtbSelcall_ESC.TextLength = 0 Then
                    RadioData.IDCodeTable.IDCodeLen(Indx, 0) = 0
                    For k = 1 To 7
                        RadioData.IDCodeTable.IDCodeData(Indx, k) = 0  'Fill empty receive code with zeros
                    Next
                ElseIf rtbSelcall_ESC.TextLength >= 3 Then
                    RadioData.IDCodeTable.IDCodeLen(Indx, 0) = rtbSelcall_ESC.TextLength 'Determine Length of the ID code to be used by the normal SELCALL
                    RadioData.IDCodeTable.IDCodeData(Indx, 1) = Mid$(rtbSelcall_ESC.Text, 1, 1)
                    ' Same repeat rule as the first channel, but written into the receive half
                    ' (length index 0, slots 1 to 7). "1223" stores 1,2,14,3 in slots 1 to 4.
                    For k = 2 To rtbSelcall_ESC.TextLength
                        'If there are 2 of the same numbers in a row then insert a 14 inbetween
                        If Mid(rtbSelcall_ESC.Text, k - 1, 1) = Mid(rtbSelcall_ESC.Text, k, 1) Then
                            RadioData.IDCodeTable.IDCodeData(Indx, k) = 14
                            k = k + 1
                            If k > rtbSelcall_ESC.TextLength Then Exit For
                            RadioData.IDCodeTable.IDCodeData(Indx, k) = Mid(rtbSelcall_ESC.Text, k, 1)
                        Else
                            'Translate the SelCall Code to be sent to EEProm
                            RadioData.IDCodeTable.IDCodeData(Indx, k) = Mid$(rtbSelcall_ESC.Text, k, 1)
                        End If
                    Next
                End If
            Else 'rbSelcall_ESC.Checked was false, blank out Selcall code data for this channel
                RadioData.IDCodeTable.IDCodeLen(Indx, 0) = 0
                For k = 1 To 7
                    RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty receive code with zeros
                Next
                RadioData.IDCodeTable.IDCodeLen(Indx, 1) = 0
                For k = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty transmit code with zeros
                Next
            End If

            'ANI None (Code Squelch)
            If rbANINoneESC.Checked Then
                'then set DTMF Rcv Code to Zero length, clear ID Rcv data
                RadioData.DTMFCodeTable.DTMFLen(Indx, 0) = 0
                For k = 1 To 9
                    RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty receive code with zeros
                Next
                RadioData.DTMFCodeTable.DTMFLen(Indx, 1) = 0
                For k = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(Indx, k) = 0   'Fill empty transmit code with zeros
                Next
                RadioData.IDCodeTable.IDCodeLen(Indx, 0) = 0
                For k = 1 To 7
                    RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty receive code with zeros
                Next
                RadioData.IDCodeTable.IDCodeLen(Indx, 1) = 0
                For k = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(Indx, k) = 0   'Fill empty transmit code with zeros
                Next
            End If

        End If  'Escalate select
        'End Escalate tone channel
        Exit Function


' A shared exit for all runtime errors. It uses a generic message, so the failing field is not
' named.
Warn:   'Catch invalid input data. See last line of Function.
        MsgBox("Error saving form data....Input Data", , "Form System Error")
        Return False
    End Function

    Private Sub tsmReadRadio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmReadRadio.Click
        ReadRadio()
    End Sub

    Private Sub tsmUpgradeFirmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmUpgradeFirmware.Click
        Dim MapId As Integer
        Dim RType As Byte
        Dim Rev As Single

        ' If no radio answers, the cursor is reset and nothing is loaded or enabled.
        If ListenForModel(RType, ModelName, Rev, MapId) = False Then
            Beep()
            MsgBox("Radio is not detected!", vbCritical, "No Radio!")
            Cursor = Cursors.Default
            Me.Show()
            Exit Sub
        End If

        ' Model properties are set before the firmware file is fetched and the menus are enabled.
        ModelProperties()
        GetFirmwareFile()
        ResetStatusBar()

        EnableMenus()   'Enable the menu items
        Cursor = Cursors.Default

    End Sub

    'Initialize the form and get data from the EEProm
    Private Sub Align_Load()
        Dim tip As String

        tip = "Trims the unit on frequency. Special equipment and expertise is required to" & vbNewLine & _
        "set this correctly. Incorrect setting could cause violation of FCC rules."
        ToolTip1.SetToolTip(cmdFreq, tip)
        tip = "Set the PLL Frequency Synthesizer for nominal transmit audio frequency response." & vbNewLine & _
           "Special equipment and expertise is required to set this correctly."
        ToolTip1.SetToolTip(cmdModBal, tip)
        tip = "Used to set the QC tone deviation."
        ToolTip1.SetToolTip(cmdTone, tip)
        tip = "Sets the maximum modulation levels for the voice audio components. Special equipment" & vbNewLine & _
            "and expertise is required to set this correctly. Setting this value too high will" & vbNewLine & _
            "cause violation of FCC rules."
        ToolTip1.SetToolTip(cmdDev, tip)
        tip = "Used to set the Two Tone/DTMF Deviation and DTMF timing."
        ToolTip1.SetToolTip(cmdDTMF, tip)
        tip = "Used to set the high and low power. Special equipment and expertise is required to" & vbNewLine & _
         "set this correctly. Setting power too high will cause violation of FCC."
        ToolTip1.SetToolTip(cmdPower, tip)
        tip = "Used to set the Low Battery levels and Power Saver Off Time."
        ToolTip1.SetToolTip(cmdUser, tip)

        'Define tips for various copy boxes
        tip = "Used to set the Sidetone Level (0 to 100%)."
        ToolTip1.SetToolTip(rtbSidetoneLvl, tip)
        tip = "Used to set the 2-Tone Encode Start Delay (0 to 8000ms)."
        ToolTip1.SetToolTip(rtbTwoToneEnStartDel, tip)
        tip = "Used to set the DTMF Start Delay (0 to 8000ms)."
        ToolTip1.SetToolTip(rtbDTMFStartDly, tip)
        tip = "Used to set the DTMF On Time (0 to 8000ms)."
        ToolTip1.SetToolTip(rtbDTMFOnTime, tip)
        tip = "Used to set the DTMF Off Time (0 to 8000ms)."
        ToolTip1.SetToolTip(rtbDTMFOffTime, tip)

        Load_rtb_Helps()
        ' A scroll bar's highest reachable value is Maximum - LargeChange + 1, so this caps it at
        ' 63. With LargeChange 10, Maximum becomes 72.
        _hsbAdjust_5.Maximum = 63 + _hsbAdjust_5.LargeChange - 1

        cmdUser.Visible = False
        _OptSelect_22.Visible = False
        rtbLowPwrBal.Visible = False
        _OptSelect_23.Visible = False
        rtbHighPwrBal.Visible = False
        rtbDigFreqAdj.Visible = False
        rbDigFreqAdj.Visible = False
        _OptSelect_1.Text = "Frequency Adjustment"

        'load what data is available, but initialize the fields to blank to invalidate the items
        loading = True
        cmdDTMF.Visible = True


        'Common item routines
        LoadCommonData()

        'load user controls
        LoadFreqData()
        LoadToneData()
        LoadVoiceData()
        LoadDTMFData()
        LoadPowerData()

        loading = False

        'init 
        cmdSelect_Click(cmdFreq, New System.EventArgs)
        NowTuning = 1   '1 = frequency adjust, 2 = digital frequency adjust
    End Sub

    'Define tips for the main screen's fields, after the model is known
    Public Sub Load_Tool_Tips()
        Dim tip As String

        tip = "Frequency table channel. ""Typed Entry"" uses the Transmit Frequency typed below."
        ToolTip1.SetToolTip(cmbTxFrqTable1_2, tip)
        ToolTip1.SetToolTip(cmbTxFrqTable1_3, tip)
        If VHFmodel Then
            tip = "Transmit frequency in MHz, on a 2.5 kHz or 3.125 kHz step and within the radio's range."
        Else
            tip = "Transmit frequency in MHz, on a 6.25 kHz or 3.125 kHz step and within the radio's range."
        End If
        ToolTip1.SetToolTip(rtbTxFreq1_2, tip & vbNewLine & "Enter accepts it, Esc restores the last value.")
        ToolTip1.SetToolTip(rtbTxFreq1_3, tip & vbNewLine & "Enter accepts it, Esc restores the last value.")
        tip = "QC tone or DQC code of the channel, or None."
        ToolTip1.SetToolTip(cmbTxScc1_2, tip)
        ToolTip1.SetToolTip(cmbTxScc1_3, tip)
        tip = "Inverts the DQC code; only available with a DQC code."
        ToolTip1.SetToolTip(chkQCEncodePol1_2, tip)
        ToolTip1.SetToolTip(chkQCEncodePol1_3, tip)
        tip = "Transmits wide band instead of narrow band."
        ToolTip1.SetToolTip(chkWidebandINPUT_2, tip)
        ToolTip1.SetToolTip(chkWidebandINPUT_3, tip)
        ToolTip1.SetToolTip(chkTXAlertTone1_2, "Sounds an alert tone when the radio transmits; enables the Low/High choice.")
        ToolTip1.SetToolTip(pnlAlertTone_2, "Pitch of the TX alert tone.")
        ToolTip1.SetToolTip(chkShortAlertTone1_2, "Uses a short TX alert tone.")
        ToolTip1.SetToolTip(chkLBFAFB_2, "Enables the Low Battery message.")
        ToolTip1.SetToolTip(chkPressNHoldRes_2, "Enables the press and hold reset.")
        ToolTip1.SetToolTip(chkPTTProgEn, "Enables field programming of the radio.")
        ToolTip1.SetToolTip(rtbMsgDlyTX_2, "Delay before the message on transmit, 0.25 to 5 seconds in quarter seconds." & vbNewLine & _
            "Enter accepts it, Esc restores the last value.")
        ToolTip1.SetToolTip(chkEscalateEn, "Sends the Escalate message on the 2nd Escalate Channel below.")

        tip = "ID sent with the message: DTMF, Selcall or none."
        ToolTip1.SetToolTip(GroupBox2, tip)
        ToolTip1.SetToolTip(pnlANISecondChannel, tip)
        tip = "DTMF ID of 3 to 9 keypad characters (0-9, *, #, A-D). Esc restores the last value."
        ToolTip1.SetToolTip(rtbDTMF_1cl_2, tip)
        ToolTip1.SetToolTip(rtbDTMF_ESC, tip)
        tip = "Selcall ID of 3 to 7 digits (0-9). Esc restores the last value."
        ToolTip1.SetToolTip(rtbSelcall_1cl_2, tip)
        ToolTip1.SetToolTip(rtbSelcall_ESC, tip)

        ToolTip1.SetToolTip(cmbRepeatMsgCL1_2, "Number of message transmissions, 1 to 15 or forever.")
        ToolTip1.SetToolTip(cmbTimeBetweenMsgCL1_2, "Time between message transmissions: on changes only, or 15 seconds to 10 minutes.")
        ToolTip1.SetToolTip(cmbRepeatPhraseCL1_2, "Times the Assist message is played on each transmission, 1 to 9.")
        ToolTip1.SetToolTip(cmbRepeatPhraseOP1_2, "Times the Reset message is played on each transmission, 1 to 9.")
        ToolTip1.SetToolTip(cmbEscMsgOn, "When the Escalate message is sent: never, always, or from the 2nd to the 15th transmission," & vbNewLine & _
            "but not later than the number of message transmissions.")
        ToolTip1.SetToolTip(cmbTimeBetweenMsgESC, "Time between Escalate transmissions, the same as above or 15 seconds to 10 minutes.")
        ToolTip1.SetToolTip(rtbCustID, "Customer information stored in the radio, up to 34 characters. Esc restores the last value.")
    End Sub
#End Region
End Class
