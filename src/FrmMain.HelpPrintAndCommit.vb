' Opens the help PDF and the online manual, prints or previews the radio setup, and copies form
' entries into RadioData. Both print menu handlers act only for an expanded model and only after
' CommitMainFormData succeeds. The PrintPage handler then reads RadioData back into label and
' value pairs, draws them in two columns and keeps them in P_Data. CommitInputData packs the
' transmitter, alarm and ANI controls into the RadioData rows for channel ChanIndex - 1 and
' returns False on the first failed check. CommitRadioOpt writes the user options, and CommitData
' returns its result.
#Region "Imports"

Option Explicit On

Imports System.IO
Imports System.Management
Imports System.Security.Cryptography
Imports Microsoft.Win32

#End Region

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks for the PDF in the application's startup folder and opens it. If the file is missing,
    ''' a message shows the full path that was tried.
    ''' </summary>
    Public Sub OpenHelpFile()

        Dim Filename As String
        Filename = Path.Combine(Application.StartupPath, "QUARINOR_programmer3.pdf")

        If (System.IO.File.Exists(Filename) = True) Then
            ' This opens the PDF through the shell's default handler for the file type. Mono's shell
            ' open fails on Unix, so there the desktop's opener xdg-open is started with it.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                ' The path is wrapped in quotes so that a folder name with spaces stays one
                ' argument to xdg-open.
                Process.Start("xdg-open", """" & Filename & """")
            Else
                Process.Start(Filename)
            End If
        Else
            MsgBox("File Not Found.  " & Filename, MsgBoxStyle.Critical, "File Not Found")
        End If

    End Sub

    ''' <summary>
    ''' Open RQT User Manual (PDF)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TsmRQTUserManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmRQTUserManual.Click, tsmQUARINORUserManual.Click

        ' Any exception from starting the browser is caught and ignored, so a failed launch does
        ' nothing visible.
        Try

            ' The AppStarting cursor shows while the browser is launched. Both manual menu items
            ' come to this handler.
            Cursor = Cursors.AppStarting

            ' As in OpenHelpFile, Mono on Unix hands the address to xdg-open itself.
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", "https://www.radiovendor.example/user-manuals")
            Else
                Process.Start("https://www.radiovendor.example/user-manuals")
            End If

        Catch excRrror As Exception

        End Try

        ' Placed after the Try block so the cursor resets whether or not the launch failed.
        Cursor = Cursors.Default

    End Sub

#Region "Printing Code; Print Preview Menu Selected"

    ''' <summary>
    ''' When ExpandedModel is False, nothing happens.
    ''' </summary>
    Private Sub TsmPrintPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmPrintPreview.Click
        If ExpandedModel Then

            'Add general input data to radio data
            ' Preview and print run only when the form data commits, so the output matches the
            ' current entries.
            If CommitMainFormData() Then

                Print_Preview(sender, e)

            End If

        End If
    End Sub

    Private Sub Print_Preview(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Under Mono the preview leaves its own controller on the document and reuses the pages
        ' drawn before, so each preview and print sets the controller it needs and draws anew.
        PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.PrintPreviewControl.InvalidatePreview()
        PrintPreviewDialog1.ShowDialog()
    End Sub

#End Region

#Region "Printing Code; Print Menu Selected"

    Private Sub TsmPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmPrint.Click

        If ExpandedModel Then

            'Add general input data to radio data
            If CommitMainFormData() Then
                file_Print(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints only when the user confirms the dialog with OK. Cancel returns without drawing any
    ''' page.
    ''' </summary>
    Private Sub file_Print(ByVal sender As Object, ByVal e As System.EventArgs)
        PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()
    End Sub

#End Region

#Region "Printing Code; Print Page"

    ''' <summary>
    ''' Draws RadioData as the main screen shows it, a label and its value on each line; P_Data
    ''' keeps the lines drawn. As in MakeConvString, a value that fails to convert leaves its line out.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Labels go at even indexes and their values at the odd index after them. The drawing loop
        ' below depends on this pairing.
        Dim Lines As New List(Of String)
        Dim C, K As Integer
        Dim Bold As New Font("Arial", 10, FontStyle.Bold), Plain As New Font("Arial", 10)
        ' A failing statement is skipped whole. Each AddRange call builds its array before adding
        ' it, so a failed value drops its label too and the pairs stay aligned. The three pairs
        ' added in one call for channel 0 are dropped together.
        On Error Resume Next

        Lines.AddRange({"Model:", ModelDescription, "Customer ID:", RadioData.UserPrefs.EECust, "Firmware Version:", fwrev})
        ' Channel 0 is the radio's channel, channel 1 the 2nd escalate channel of EscalatePlus models.
        For C = 0 To IIf(EscalatePlus, 1, 0)
            If C = 1 Then Lines.AddRange({"2nd Escalate Channel:", IIf(RadioData.UserPrefs.EnEscalateChan, "Yes", "No")})
            ' Byte 0 is zero for a table frequency, whose table value is in byte 1.
            If RadioData.ChanStruct(C, 0) = 0 Then
                K = TableFreqIndex(RadioData.ChanStruct(C, 1))
                Lines.AddRange({"Frequency Table #:", dot_star_tag(RadioData.FreqTable(K), RadioData.BWTable(K))})
            Else
                ' A manual frequency is bytes 0 and 1 read high byte first. For example, 0x12 and
                ' 0x34 give 0x12 * 256 + 0x34 = 4660, which goes to freqToStr.
                Lines.AddRange({"Transmit Frequency:", freqToStr(RadioData.ChanStruct(C, 0) * 256 + RadioData.ChanStruct(C, 1)) & " MHz"})
            End If
            ' Bit 7 of byte 2 marks a DQC code, whose 9 bits end in byte 3; otherwise byte 3 is the QC
            ' index in BCD.
            If RadioData.ChanStruct(C, 2) And &H80 Then
                ' For example, byte 2 = 0x81 and byte 3 = 0x05 give the 9-bit code 1 * 256 + 5 =
                ' 261. Bit 0 of byte 2 is the high bit.
                K = DQCIndexFromCode((RadioData.ChanStruct(C, 2) And 1) * 256 + RadioData.ChanStruct(C, 3))
            Else
                ' For example, 0x23 gives table index 23.
                K = BcdToBin(RadioData.ChanStruct(C, 3))
            End If
            Lines.AddRange({"QC or DQC Code:", RadioData.QCTable(K) & IIf(RadioData.ChanStruct(C, 2) And &H40, "   DQC Invert", "")})
            If C = 0 Then
                ' Bit &H4 gives Wideband and bit &H10 gives the short tone. Bit &H20 turns the
                ' alert tone on, and &H8 then picks Low over High.
                Lines.AddRange({"Wideband:", IIf(RadioData.ChanStruct(C, 2) And &H4, "Yes", "No"),
                                "TX Alert Tone:", IIf(RadioData.ChanStruct(C, 2) And &H20, IIf(RadioData.ChanStruct(C, 2) And &H8, "Low", "High"), "No"),
                                "Short Alert Tone:", IIf(RadioData.ChanStruct(C, 2) And &H10, "Yes", "No")})
            End If
            ' The ANI code of channel 0 is in the transmit half of the code tables (DTMF from slot 11,
            ' Selcall from slot 8), that of channel 1 in the receive half (from slot 1).
            If RadioData.DTMFCodeTable.DTMFLen(C, 1 - C) > 0 Then
                ' For channel 0 this reads DTMFLen(0, 1) and starts at slot 11. For channel 1 it
                ' reads DTMFLen(1, 0) and starts at slot 1.
                Lines.AddRange({"ANI:", "DTMF " & DTMFCodeStr(C, 11 - 10 * C, RadioData.DTMFCodeTable.DTMFLen(C, 1 - C))})
            ElseIf RadioData.IDCodeTable.IDCodeLen(C, 1 - C) > 0 Then
                Lines.AddRange({"ANI:", "Selcall " & SelcallCodeStr(C, 8 - 7 * C, RadioData.IDCodeTable.IDCodeLen(C, 1 - C))})
            Else
                Lines.AddRange({"ANI:", "None"})
            End If
            If C = 0 Then
                ' Dividing by 4 reads the delay as quarter seconds. A stored 6 prints as 1.5 sec.
                Lines.AddRange({"Message Delay on TX:", RadioData.UserPrefs.DelBeforeBeep / 4 & " sec."})
                Lines.AddRange({"Low Battery Message:", IIf(RadioData.UserPrefs.LBFAFB, "Yes", "No")})
                ' The stored repeat value is used directly as the list index.
                Lines.AddRange({"Number of message transmissions:", cmbRepeatMsgCL1_2.Items(RadioData.MessageRepeatData.RepeatMsg(0, 0))})
                ' The stored time is one above its list index.
                Lines.AddRange({"Time between transmissions:", cmbTimeBetweenMsgCL1_2.Items(RadioData.MessageRepeatData.TimeBetweenMsg(0, 0) - 1)})
                ' The stored count is one below the plays shown, so a stored 0 prints as 1 times.
                Lines.AddRange({"Assist Message plays:", RadioData.MessageRepeatData.RepeatPhrase(0, 0) + 1 & " times"})
                Lines.AddRange({"Reset Message plays:", RadioData.MessageRepeatData.RepeatPhrase(0, 1) + 1 & " times"})
                If EscalatePlus Then Lines.AddRange({"Escalate message:", cmbEscMsgOn.Items(RadioData.MessageRepeatData.EscMsgOn(0))})
            Else
                ' 0 is stored for "Same", any other choice one above its list index.
                Lines.AddRange({"Time between Escalate transmissions:", cmbTimeBetweenMsgESC.Items(Math.Max(RadioData.MessageRepeatData.TimeBetweenMsg(1, 0) - 1, 0))})
            End If
        Next

        ' The form's caption is drawn as the title at the top-left margin corner. The body starts
        ' 50 units below it.
        e.Graphics.DrawString(Text, New Font("Arial", 14, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Top)
        ' Resizes the five parallel arrays to one slot per line. ReDim without Preserve drops the
        ' lines kept from the previous page.
        ReDim P_Data.P_data(Lines.Count - 1), P_Data.P_font(Lines.Count - 1), P_Data.P_brush(Lines.Count - 1), P_Data.P_x(Lines.Count - 1), P_Data.P_y(Lines.Count - 1)
        For K = 0 To Lines.Count - 1
            P_Data.P_data(K) = Lines(K)
            ' Labels, at even indexes, are bold. Values are plain.
            P_Data.P_font(K) = IIf(K Mod 2 = 0, Bold, Plain)
            P_Data.P_brush(K) = Brushes.Black
            ' Labels sit at the left margin and values 300 units to the right.
            P_Data.P_x(K) = e.MarginBounds.Left + (K Mod 2) * 300
            ' Each pair takes a 20-unit row. For example, K = 5 lands at row 2, which is Top + 90
            ' and Left + 300. HasMorePages is never set, so the whole list goes on one page.
            P_Data.P_y(K) = e.MarginBounds.Top + 50 + (K \ 2) * 20
            e.Graphics.DrawString(P_Data.P_data(K), P_Data.P_font(K), P_Data.P_brush(K), P_Data.P_x(K), P_Data.P_y(K))
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Chooses which menu items to change by the Name of the item passed in. Any other name changes
    ''' nothing.
    ''' </summary>
    Private Sub En_Dis_Menus(ByVal En_Dis As Boolean, ByVal tsmItem As ToolStripItem)
        Select Case tsmItem.Name
            Case "tsmTuneRaido"
                tsmFileOpen.Enabled = En_Dis
                tsmFileSave.Enabled = En_Dis
                tsmPrintPreview.Enabled = En_Dis
                tsmPrint.Enabled = En_Dis

                tsmRadio.Enabled = En_Dis
                tsmProgramID.Enabled = En_Dis
                tsmSelcallFrequencyTablle.Enabled = En_Dis

            Case "tsmTerminalMode"
                tsmFileOpen.Enabled = En_Dis
                tsmFileSave.Enabled = En_Dis
                tsmPrintPreview.Enabled = En_Dis
                tsmPrint.Enabled = En_Dis

                ' The terminal mode item is shown checked while the other menus are disabled.
                If En_Dis Then
                    tsmTerminalMode.Checked = False
                Else
                    tsmTerminalMode.Checked = True
                End If
        End Select
    End Sub

    Public Function CommitData() As Boolean
        ' The result is False only when the radio options fail to commit.
        Dim bOK As Boolean = True

        If Not CommitRadioOpt() Then
            bOK = False
        End If

        Return bOK
    End Function

    ''' <summary>
    ''' Writes the form's input entries into row ChanIndex - 1 of the RadioData tables. bOK starts
    ''' False, and each failed check shows a message and returns False. Values written before the
    ''' failing check stay in RadioData.
    ''' </summary>
    Public Function CommitInputData() As Boolean
        Dim bOK As Boolean

        'Transmitter: frequency, subchannel, and tone 
        Dim X As Byte
        Dim Y As Long
        Dim Z As String
        Dim I As Integer
        Dim J As Integer
        Dim Q As Integer

        ' A ChanIndex of 1 selects row 0.
        X = ChanIndex - 1

        '  fill in fixed frequency table entry in first byte
        If cmbTxFrqTable1.SelectedIndex <> 0 Then
            RadioData.ChanStruct(X, 0) = 0
            RadioData.ChanStruct(X, 1) = cmbTxFrqTable1.SelectedIndex
        Else
            'freq in form of 1111.1111 MHz  change it to 1111.1 MMHz, times 5
            '  in wideband mode add 128 so it is recognized as a wideband freq table entry
            If chkWidebandINPUT.Checked Then
                ' For example, strToFreq returning 4660 gives a high byte of Fix(4660 / 256) = 18,
                ' plus 128 = 146, and a low byte of 4660 And 255 = 52.
                RadioData.ChanStruct(X, 0) = (Fix(strToFreq(rtbTxFreq1.Text) / 256) And &HFFL) + 128
                RadioData.ChanStruct(X, 1) = strToFreq(rtbTxFreq1.Text) And &HFFL
            Else
                RadioData.ChanStruct(X, 0) = Fix(strToFreq(rtbTxFreq1.Text) / 256) And &HFFL
                RadioData.ChanStruct(X, 1) = strToFreq(rtbTxFreq1.Text) And &HFFL
            End If
        End If
        RadioData.ChanStruct(X, 2) = 0 ' high bits, zero for now since freqs are 0 to 255

        Y = cmbTxScc1.SelectedIndex

        ' if an extended subchan, strip off the "EX" and just get the number
        ' then add 32768 to the number
        If Y > 51 Then
            ' Reads the last three characters of the item as an octal number. For example, "EX 17"
            ' gives " 17", which trims to "17" and is read as 15. Z holds it as text until CLng
            ' below.
            Z = Convert.ToInt32(Trim(Strings.Right(cmbTxScc1.SelectedItem, 3)), 8)
            ' Continuing the example, 32768 + 15 = 32783 = &H800F. That puts &H80 in byte 2 and
            ' &H0F in byte 3, and bit 7 is the DQC mark that PrintPage reads.
            Y = CInt(32768 + CLng(Z))
            RadioData.ChanStruct(X, 2) = Fix(Y / 256) And &HFFL
            RadioData.ChanStruct(X, 3) = Y And &HFFL
        Else
            'simple sub chan < 52
            RadioData.ChanStruct(X, 2) = 0
            ' For example, index 23 is stored as &H23.
            RadioData.ChanStruct(X, 3) = BinToBcd(Y)
        End If

        ' encode menu data     
        If chkCompand1.Checked Then
            RadioData.ChanStruct(X, 2) = RadioData.ChanStruct(X, 2) Or &H10
        End If

        If chkTXAlertTone1.Checked Then
            RadioData.ChanStruct(X, 2) = RadioData.ChanStruct(X, 2) Or &H20
        End If

        ' The Low alert tone bit is written only when fwrev is at least 32.13.
        If fwrev >= 32.13 Then
            If rbAlertToneLow.Checked Then
                RadioData.ChanStruct(X, 2) = RadioData.ChanStruct(X, 2) Or &H8
            End If
        End If

        If chkQCEncodePol1.Checked Then
            RadioData.ChanStruct(X, 2) = RadioData.ChanStruct(X, 2) Or &H40
        End If

        'commited data to the MessageRepeatData
        RadioData.MessageRepeatData.RepeatPhrase(X, 4) = cmbRepeatPhraseCL1.SelectedIndex
        RadioData.MessageRepeatData.RepeatPhrase(X, 5) = cmbRepeatPhraseOP1.SelectedIndex

        ' The two closed/open timing lists cannot both be at index 0.
        If cmbTimeBetweenMsgCL1.SelectedIndex = 0 And cmbTimeBetweenMsgOP1.SelectedIndex = 0 Then
            MsgBox("Error saving form data...Time between transmissions, can not both be set to ""No Message"".", vbOKOnly, "Form System Error")

            bOK = False
        Else
            ' The selected list indexes are stored as they are.
            RadioData.MessageRepeatData.TimeBetweenMsg(X, 4) = cmbTimeBetweenMsgCL1.SelectedIndex
            RadioData.MessageRepeatData.TimeBetweenMsg(X, 5) = cmbTimeBetweenMsgOP1.SelectedIndex


            RadioData.MessageRepeatData.RepeatMsg(X, 6) = cmbRepeatMsgCL1.SelectedIndex
            RadioData.MessageRepeatData.RepeatMsg(X, 7) = cmbRepeatMsgOP1.SelectedIndex

            'Alarm Input: type
            'Analog
            If rbAnalog1.Checked Then
                RadioData.ChanStruct(X, 2) = RadioData.ChanStruct(X, 2) Or &H2
            End If

            If rbTermAlm1.Checked Then
                RadioData.ChanStruct(X, 2) = RadioData.ChanStruct(X, 2) Or &H4
            End If

            If rbKeyfob1.Checked Then
                RadioData.ChanStruct(X, 2) = RadioData.ChanStruct(X, 2) Or &H6
            End If

            ' Scales a 0 to 5 entry to 0 to 255. For example, 2.5 gives 127.5 + 0.05, which rounds
            ' to 128. Equal setpoints fail the strict test. Non-numeric text makes CDbl throw, and
            ' this function has no handler for it.
            If CDbl(rtbHiAnaSetPt1.Text) > CDbl(rtbLoAnaSetPt1.Text) Then
                RadioData.HiAnaSetPt(X) = CInt(CDbl(rtbHiAnaSetPt1.Text) / 5 * 255 + 0.05)
                RadioData.LoAnaSetPt(X) = CInt(CDbl(rtbLoAnaSetPt1.Text) / 5 * 255 + 0.05)

            Else
                MsgBox("Error saving form data...The High Analog Setpoint is less than the Low Analog Setpoint.", vbOKOnly, "Form System Error")
                Return False
            End If

            ' For example, with High 4 and Low 1 the hysteresis must be below 3. An entry of 0.5
            ' gives 25.55, which is stored as 26.
            If CDbl(rtbHyst1.Text) < CDbl(rtbHiAnaSetPt1.Text) - CDbl(rtbLoAnaSetPt1.Text) Then
                RadioData.Hysteresis(X) = CInt(CDbl(rtbHyst1.Text) / 5 * 255 + 0.05)
            Else
                MsgBox("Error saving form data...The hysteresis must be less than the difference" & vbCrLf & " between the High Analog Setpoint and Low Analog Setpoint levels.", vbOKOnly, "Form System Error")
                Return False
            End If

            ' Index 8 is the closed edge and index 9 the open edge. Analog and keyfob take each
            ' latch from its own checkbox. A terminal alarm uses radio buttons, so at most one
            ' edge latches, and press-and-hold is set only on that edge.
            If rbAnalog1.Checked = True Or rbKeyfob1.Checked = True Then
                If chkLatchClosed1.Checked = True Then
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 8) = 1
                Else
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 8) = 0
                End If
                If chkLatchOpen1.Checked = True Then
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 9) = 1
                Else
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 9) = 0
                End If
            Else
                RadioData.MessageRepeatData.PressNHoldRes(X, 8) = 0
                RadioData.MessageRepeatData.PressNHoldRes(X, 9) = 0
                If rbLatchClosed1.Checked = True Then
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 8) = 1
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 9) = 0

                    RadioData.MessageRepeatData.PressNHoldRes(X, 8) = chkPressNHoldRes.Checked
                ElseIf rbLatchOpen1.Checked = True Then
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 8) = 0
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 9) = 1

                    RadioData.MessageRepeatData.PressNHoldRes(X, 9) = chkPressNHoldRes.Checked
                Else
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 8) = 0
                    RadioData.MessageRepeatData.Latch_Opt_FB(X, 9) = 0
                End If

            End If

            ' For a keyfob, press-and-hold goes on the closed edge only. This replaces whatever
            ' the latch step above wrote.
            If rbKeyfob1.Checked Then
                If chkPressNHoldRes.Checked Then
                    RadioData.MessageRepeatData.PressNHoldRes(X, 8) = 1
                    RadioData.MessageRepeatData.PressNHoldRes(X, 9) = 0
                Else
                    RadioData.MessageRepeatData.PressNHoldRes(X, 8) = 0
                    RadioData.MessageRepeatData.PressNHoldRes(X, 9) = 0
                End If
            ElseIf rbAnalog1.Checked Then
                ' A terminal alarm keeps the press-and-hold edge chosen with its latch above.
                RadioData.MessageRepeatData.PressNHoldRes(X, 8) = chkPressNHoldRes.Checked
                RadioData.MessageRepeatData.PressNHoldRes(X, 9) = chkPressNHoldRes.Checked
            End If


            'Alarm Input: closed
            If cmbDebounceTimeCl1.SelectedIndex = 0 Then
                RadioData.MessageRepeatData.Hold_Off_FB(X, 8) = 0
                RadioData.MessageRepeatData.Hold_Off(X, 8) = 0
            ElseIf cmbDebounceTimeCl1.SelectedIndex > 0 And cmbDebounceTimeCl1.SelectedIndex <= 5 Then  'seconds
                RadioData.MessageRepeatData.Hold_Off_FB(X, 8) = 0
                RadioData.MessageRepeatData.Hold_Off(X, 8) = cmbDebounceTimeCl1.SelectedIndex
            ElseIf cmbDebounceTimeCl1.SelectedIndex > 5 Then   'minutes
                RadioData.MessageRepeatData.Hold_Off_FB(X, 8) = 1
                RadioData.MessageRepeatData.Hold_Off(X, 8) = cmbDebounceTimeCl1.SelectedIndex - 5
            End If

            'Alarm Input: open
            If cmbDebounceTimeOp1.SelectedIndex = 0 Then
                RadioData.MessageRepeatData.Hold_Off_FB(X, 9) = 0
                RadioData.MessageRepeatData.Hold_Off(X, 9) = 0
            ElseIf cmbDebounceTimeOp1.SelectedIndex > 0 And cmbDebounceTimeOp1.SelectedIndex <= 5 Then  'seconds
                RadioData.MessageRepeatData.Hold_Off_FB(X, 9) = 0
                RadioData.MessageRepeatData.Hold_Off(X, 9) = cmbDebounceTimeOp1.SelectedIndex
            ElseIf cmbDebounceTimeOp1.SelectedIndex > 5 Then   'minutes
                RadioData.MessageRepeatData.Hold_Off_FB(X, 9) = 1
                RadioData.MessageRepeatData.Hold_Off(X, 9) = cmbDebounceTimeOp1.SelectedIndex - 5
            End If

            'DTMF Code table entries (9 and 18)
            If rbDTMF1.Checked Then
                If rtbDTMF_1op.TextLength = 0 And rtbDTMF_1cl.TextLength = 0 Then
                    MsgBox("Error saving form data...There is nothing in the boxes for DTMF." & vbCrLf & "Type in the DTMF code or select ""None"".", vbOKCancel, "Form System Error")
                    bOK = False
                    Return bOK
                Else
                    'Data field for  Alarm Input: open; clear all values
                    If rtbDTMF_1op.TextLength = 0 Then
                        RadioData.DTMFCodeTable.DTMFLen(X, 0) = 0
                        For J = 1 To 9
                            RadioData.DTMFCodeTable.DTMFData(X, J) = 0
                        Next
                    Else
                        RadioData.DTMFCodeTable.DTMFLen(X, 0) = rtbDTMF_1op.TextLength
                        For J = 1 To rtbDTMF_1op.TextLength
                            ' Each character is stored as its zero-based position in DTMFstr. A
                            ' character not found there gives InStr 0, which is stored as -1. The
                            ' open code fills slots from 1, and the closed code below fills slots
                            ' from 11.
                            RadioData.DTMFCodeTable.DTMFData(X, J) = InStr(DTMFstr, Mid(rtbDTMF_1op.Text, J, 1)) - 1
                        Next
                    End If

                    'Data field for  Alarm Input: closed; clear all values
                    If rtbDTMF_1cl.TextLength = 0 Then
                        RadioData.DTMFCodeTable.DTMFLen(X, 1) = 0
                        For J = 10 To 18
                            RadioData.DTMFCodeTable.DTMFData(X, J) = 0
                        Next
                    Else
                        RadioData.DTMFCodeTable.DTMFLen(X, 1) = rtbDTMF_1cl.TextLength
                        For J = 1 To rtbDTMF_1cl.TextLength
                            RadioData.DTMFCodeTable.DTMFData(X, J + 10) = InStr(DTMFstr, Mid(rtbDTMF_1cl.Text, J, 1)) - 1
                        Next
                    End If

                End If
            Else
                RadioData.DTMFCodeTable.DTMFLen(X, 0) = 0
                For J = 1 To 9
                    RadioData.DTMFCodeTable.DTMFData(X, J) = 0
                Next
                RadioData.DTMFCodeTable.DTMFLen(X, 1) = 0
                For J = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(X, J) = 0
                Next
            End If

            'Selcall code table entries (0 and 14)
            If rbSelcall1.Checked Then

                ' At least one field must have text, and any field with text needs at least 3
                ' characters. Only that lower bound is tested here.
                If (rtbSelcall_1op.TextLength = 0 And rtbSelcall_1cl.TextLength = 0) Or _
                    (rtbSelcall_1op.TextLength > 0 And rtbSelcall_1op.TextLength < 3) Or _
                    (rtbSelcall_1cl.TextLength > 0 And rtbSelcall_1cl.TextLength < 3) Then

                    MsgBox("Error saving form data...Input ID Code must have 3 to 7 characters.", vbOKCancel, "Form System Error")
                    bOK = False

                    Return bOK

                Else
                    'Data field for  Alarm Input: open; clear all values
                    If rtbSelcall_1op.TextLength = 0 Then
                        RadioData.IDCodeTable.IDCodeLen(X, 0) = 0
                        For Q = 1 To 7
                            RadioData.IDCodeTable.IDCodeData(X, Q) = 0
                        Next
                    ElseIf rtbSelcall_1op.TextLength >= 3 Then
                        RadioData.IDCodeTable.IDCodeLen(X, 0) = rtbSelcall_1op.TextLength
                        ' A repeated character is stored as 14 in place of the second copy, and
                        ' the loop counter is bumped to store the next character. Comparisons use
                        ' the typed text, not the stored slots. For example, "1112" is stored as
                        ' 1, 14, 1, 2.
                        RadioData.IDCodeTable.IDCodeData(X, 1) = Mid(rtbSelcall_1op.Text, 1, 1)

                        For I = 2 To rtbSelcall_1op.TextLength
                            If Mid(rtbSelcall_1op.Text, I - 1, 1) = Mid(rtbSelcall_1op.Text, I, 1) Then
                                RadioData.IDCodeTable.IDCodeData(X, I) = 14       ' null check entry
                                I = I + 1
                                ' When the repeat is the last character, the loop ends after
                                ' storing 14. For example, "122" is stored as 1, 2, 14.
                                If I > rtbSelcall_1op.TextLength Then Exit For
                                RadioData.IDCodeTable.IDCodeData(X, I) = Mid(rtbSelcall_1op.Text, I, 1)
                            Else
                                RadioData.IDCodeTable.IDCodeData(X, I) = Mid(rtbSelcall_1op.Text, I, 1)
                            End If
                        Next I

                    End If

                    'Data field for Alarm Input: closed; clear all values
                    If rtbSelcall_1cl.TextLength = 0 Then
                        RadioData.IDCodeTable.IDCodeLen(X, 1) = 0
                        For Q = 8 To 14
                            RadioData.IDCodeTable.IDCodeData(X, Q) = 0
                        Next
                    ElseIf rtbSelcall_1cl.TextLength >= 3 Then
                        RadioData.IDCodeTable.IDCodeLen(X, 1) = rtbSelcall_1cl.TextLength
                        ' The closed code uses the same repeat rule, written at J + 7 into slots 8
                        ' to 14.
                        RadioData.IDCodeTable.IDCodeData(X, 8) = Mid(rtbSelcall_1cl.Text, 1, 1)

                        For J = 2 To rtbSelcall_1cl.TextLength
                            If Mid(rtbSelcall_1cl.Text, J - 1, 1) = Mid(rtbSelcall_1cl.Text, J, 1) Then
                                RadioData.IDCodeTable.IDCodeData(X, J + 7) = 14       ' null check entry
                                J = J + 1
                                If J > rtbSelcall_1cl.TextLength Then Exit For
                                RadioData.IDCodeTable.IDCodeData(X, J + 7) = Mid(rtbSelcall_1cl.Text, J, 1)
                            Else
                                RadioData.IDCodeTable.IDCodeData(X, J + 7) = Mid(rtbSelcall_1cl.Text, J, 1)
                            End If
                        Next J
                    End If
                End If
            Else
                RadioData.IDCodeTable.IDCodeLen(X, 0) = 0
                For Q = 1 To 7
                    RadioData.IDCodeTable.IDCodeData(X, Q) = 0
                Next
                RadioData.IDCodeTable.IDCodeLen(X, 1) = 0
                For Q = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(X, Q) = 0
                Next
            End If

            'ANI None
            If rbANINone1.Checked Then
                RadioData.DTMFCodeTable.DTMFLen(X, 0) = 0
                For J = 1 To 9
                    RadioData.DTMFCodeTable.DTMFData(X, J) = 0
                Next
                RadioData.DTMFCodeTable.DTMFLen(X, 1) = 0
                For J = 10 To 18
                    RadioData.DTMFCodeTable.DTMFData(X, J) = 0
                Next

                RadioData.IDCodeTable.IDCodeLen(X, 0) = 0
                For Q = 1 To 7
                    RadioData.IDCodeTable.IDCodeData(X, Q) = 0
                Next
                RadioData.IDCodeTable.IDCodeLen(X, 1) = 0
                For Q = 8 To 14
                    RadioData.IDCodeTable.IDCodeData(X, Q) = 0
                Next
            End If


            ' This is reached only when every check above passed. bOK starts False, so any path
            ' that skips this returns False.
            bOK = True

        End If

        Return bOK
    End Function
    ''' <summary>
    ''' Any run-time error jumps to the handler. The handler shows a message and returns False.
    ''' </summary>
    Public Function CommitRadioOpt() As Boolean
        On Error GoTo CommitFormData
        RadioData.UserPrefs.Inp_Msgs = 0  'these radio models do not have per-input messages

        ' The input count is forced to 0 only for the QUARINOR model. For other models the stored value
        ' is left unchanged.
        If RQAmodel Then
            RadioData.UserPrefs.NumInp = 0
        End If
        ' The customer ID is copied from the text box as typed.
        RadioData.UserPrefs.EECust = rtbCustID.Text

        ' Returning here skips the handler below.
        Return True

CommitFormData:
        ' check for any errors/exceptions here
        CommitRadioOpt = False
        MsgBox("Error saving form data....Radio Options", vbOKOnly, "Form System Error")

    End Function


End Class
