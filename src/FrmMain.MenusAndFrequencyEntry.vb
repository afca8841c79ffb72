Option Explicit On

Imports System.Threading.Thread
Imports System.Threading
Imports FENMERIA.Globals
Imports FENMERIA.Types

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Menus"
    Private Sub tsmProgramRadio_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmProgramRadio.Click

        Dim Model As String
        Dim Version As Single
        Dim RadioVersion As Byte

        Dim RadioMemMapId As Short

        Dim ModelOK As Boolean


        Me.Refresh() ' Allows the screen to redraw while processiong....

        If ExpandedModel = True Then
            If CommitExpandedData() = False Then
                Beep()
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                Me.Show()
                EnableMenus()
                pnlStatus.Visible = False
                pnlStatus.Refresh()
                Exit Sub
            End If
        Else
            If CommitData() = False Then
                Beep()
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                Me.Show()
                EnableMenus()
                pnlStatus.Visible = False
                pnlStatus.Refresh()
                Exit Sub
            End If
        End If

        'If Now Verify that we have a radio....
        Model = ""
        Version = 0

        If ListenForModel(RadioVersion, Model, Version, RadioMemMapId) = False Then
            Beep()
            MsgBox("Radio is not detected!", vbCritical, "No Radio!")
            Me.Show()
            EnableMenus()
            pnlStatus.Visible = False
            pnlStatus.Refresh()
            Exit Sub
        End If

        ModelOK = True ' Assume we are ok....
        If Model = ModelName = True Then ' Check model name
            If ExpandedModel = True Then
                If Version < 32.5 Then ModelOK = False ' If wrong model or too old a version return false
            Else
                If Version <= 32.5 Then ModelOK = False
            End If

        Else
            ModelOK = False
        End If

        If RadioVersion < RadioType Then ' Check model version
            MsgBox("Warning! Firmware Version " & RadioType & " cannot be programmed into a radio with version " & RadioVersion & " Firmware.", vbCritical, "Radio Programming Error!")
            Me.Show()
            EnableMenus()
            pnlStatus.Visible = False
            pnlStatus.Refresh()
            Me.Cursor = Cursors.Default   ' Turn the hourglass cursor off
            Exit Sub
        End If


        If ModelOK = False Then
            MsgBox("Warning! Incompatible models!", vbCritical, "Radio Programming Error!")
            Me.Show()
            EnableMenus()
            pnlStatus.Visible = False
            pnlStatus.Refresh()
            Me.Cursor = Cursors.Default   ' Turn the hourglass cursor off
            Exit Sub
        End If

        ' Now Change the power back because we just want to read/write here
        Model = ""

        DisableMenus()


        ProgressBar1.Maximum = 100
        ProgressBar1.Step = 10

        LabelStatus.Text = "Programming Radio"
        pnlStatus.BringToFront()
        ProgressBar1.Value = 0
        ProgressBar1.Refresh()

        pnlStatus.Visible = True
        pnlStatus.Refresh()

        ProgramRadio(RadioData, RadioVersion, Model, Version, RadioMemMapId)

        SendCommandToRadio("*00", 0, Echo, 6)

        Me.Cursor = Cursors.Default
        pnlStatus.SendToBack()
        pnlStatus.Visible = False
        Sleep(100)
        EnableMenus()

    End Sub
    Private Sub tsmFileOpen_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsmFileOpen.Click
        Static OpenFileDialog1 As OpenFileDialog = New OpenFileDialog()

        Dim FileNum, Cnt As Short

        Me.Refresh() ' Allows the screen to redraw while processiong....
        OpenFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.InitialDirectory = "" Then
            OpenFileDialog1.InitialDirectory = Application.StartupPath
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            FileName = OpenFileDialog1.FileName

            ' Now get the filename with path from the text box and open the file
            FileNum = FreeFile()
            FileOpen(FileNum, FileName, OpenMode.Binary, OpenAccess.Read)
            Try
                FileGet(FileNum, SourceRadio2)      ' Get the file 
            Catch ex As Exception
                ' A file too short or malformed for the record is refused below as invalid.
                SourceRadio2.FileID = ""
            End Try
            FileClose(FileNum)                  ' Now close the file

            If SourceRadio2.FileID = "RRCP5" Then
                For Cnt = 0 To SourceRadio2.BufLen
                    inBuf(Cnt) = SourceRadio2.Buf(Cnt)
                Next
                RadioType = SourceRadio2.RadioType ' Finally get RadioType
                ModelName = SourceRadio2.ModelName ' Then ModelName, to trim RIGHT, not just Left$
                ModelName = RTrim(ModelName)
                fwrev = SourceRadio2.fwrev
                If Not SearchBy_File_Info(fwrev, RadioType, ModelName) Then ' Set Firmware Rev and Radio
                    Exit Sub                                             ' Bail if there aren't common models
                End If

                gbMain_2.Visible = False ' Don't show empty form while loading
                ModelProperties() 'Now load menus for the model
                Load_Tool_Tips()
                LoadTableFreq() 'Now we can pick up TableFilenum from File_info

                If ExpandedModel = True Then
                    InBuftoExpRadioData(RadioData, inBuf)
                    ChanIndex = 1         ' Start out with center
                    LoadMainFormData2()
                    gbMain_2.Visible = True 'When go back inside, must show this box before others
                End If
                RadioRead = True ' If we read from a file, enable everything....

                rtbCustID.Enabled = True
                tsmFileSave.Enabled = True
                tsmPrint.Enabled = True
                tsmPrintPreview.Enabled = True
                tsmProgramID.Enabled = True
                tsmSelcallFrequencyTablle.Enabled = True

            Else
                MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", vbCritical, "Invalid Data File")
                Exit Sub
            End If


        End If
    End Sub
    Private Sub tsmFileSave_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles tsmFileSave.Click
        Static SaveFileDialog1 As SaveFileDialog = New SaveFileDialog()
        Dim Cnt As Short, FileNum As Short
        Me.Refresh() ' Allows the screen to redraw while processiong....

        DisableMenus()

        ' Move all the screen data to RadioData
        If CommitExpandedData() = False Then
            Beep()
            MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
            Me.Show()
            EnableMenus()
            pnlStatus.Visible = False
            pnlStatus.Refresh()
            Exit Sub
        End If
        If ExpRadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId) = False Then

            Beep()
            MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
            EnableMenus()
            Exit Sub
        End If
        SaveFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        SaveFileDialog1.FilterIndex = 2
        If SaveFileDialog1.InitialDirectory = "" Then SaveFileDialog1.InitialDirectory = Application.StartupPath
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            FileName = SaveFileDialog1.FileName

            FileNum = FreeFile()
            DestRadio.FileID = "RRCP5"
            For Cnt = 0 To 12
                DestRadio.Future(Cnt) = 0
            Next
            Try
                FileOpen(FileNum, FileName, OpenMode.Binary, OpenAccess.Default)
                FilePut(FileNum, DestRadio, 1)
            Catch ex As Exception
                MsgBox("Can not write " & FileName & " " & ex.Message)
            End Try
            FileClose(FileNum)               ' Now close the file

        End If
        EnableMenus()
    End Sub
    Private Sub tsmQuit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmQuit.Click
        Me.Close()
    End Sub
    Private Sub tsmTerminalMode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmTerminalMode.Click
        ' Checked means the terminal is showing and this click returns to the main screen.
        If tsmTerminalMode.Checked = True Then
            Timer1.Stop()
            En_Dis_Menus(True, tsmTerminalMode)
            ' Save and print stay off until a radio or a file has been read, as before.
            tsmFileSave.Enabled = RadioRead
            tsmPrintPreview.Enabled = RadioRead
            tsmPrint.Enabled = RadioRead
            rtbTerminal.Visible = False
            gbMain_2.Visible = RadioRead
        ElseIf Connected Then
            If Not SerialPort1.IsOpen Then
                If Not SetSerialPort() Then Exit Sub
            End If
            En_Dis_Menus(False, tsmTerminalMode)
            gbMain_2.Visible = False
            ' The panel holding the screens shows only after a first read, the terminal also before.
            flpMain.Visible = True
            rtbTerminal.Visible = True
            rtbTerminal.Focus()
            Timer1.Start()
        End If
    End Sub
#End Region


    Private Sub My_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbTerminal.KeyDown, rtb_EscalateMsg.KeyDown, rtb_LoBat_Time_2.KeyDown, _
        rtbOpen_Time1_2.KeyDown, rtbClosed_Time1_2.KeyDown, rtbTxFreq1_3.KeyDown, rtbDTMF_ESC.KeyDown, rtbSelcall_ESC.KeyDown, _
        rtbSelcall_1cl_2.KeyDown, rtbDTMF_1cl_2.KeyDown, rtbCustID.KeyDown, rtbIDCodeE.KeyDown, rtbIDDuration.KeyDown, _
        rtbIDDelay.KeyDown, rtbIDCode0.KeyDown, rtbIDCode5.KeyDown, rtbIDCode1.KeyDown, rtbIDCode9.KeyDown, rtbIDCode6.KeyDown, _
        rtbIDCode4.KeyDown, rtbIDCode2.KeyDown, rtbIDCode8.KeyDown, rtbIDCode7.KeyDown, rtbIDCode3.KeyDown, rtbFinger.KeyDown, _
        rtbOpen_Time1.KeyDown, rtbMsgInp_1_Op_Rec.KeyDown, rtbClosed_Time1.KeyDown, rtbMsgInp_1_Cl_Rec.KeyDown, rtbTxFreq1.KeyDown, _
        rtbHyst1.KeyDown, rtbLoAnaSetPt1.KeyDown, rtbHiAnaSetPt1.KeyDown, rtbDTMF_1op.KeyDown, rtbSelcall_1op.KeyDown, _
        rtbDTMF_1cl.KeyDown, rtbSelcall_1cl.KeyDown, rtbTxFreq1_2.KeyDown, rtbDTMFStartDly.KeyDown, rtbDTMFOnTime.KeyDown, _
        rtbDTMFOffTime.KeyDown, rtbTwoToneEnStartDel.KeyDown, rtbSidetoneLvl.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
        End If
    End Sub

#Region "ComboBoxes"
    ''' <summary>
    ''' Fills the three table-channel combos. Entry 0 is typed entry; entry n is the model's table
    ''' value n - 1 (VHF_Freq_Table or UHF_Freq_Table), shown from FreqTable(n - 1), as the
    ''' commits and the change handlers index them.
    ''' </summary>
    Public Sub LoadTableFreq()
        Dim i As Integer
        loading = True
        For Each Cmb As ComboBox In New ComboBox() {cmbTxFrqTable1, cmbTxFrqTable1_2, cmbTxFrqTable1_3}
            Cmb.Items.Clear()
            Cmb.Items.Add("Typed Entry")
            For i = 0 To IIf(VHFmodel, VHF_Freq_Table.Count, UHF_Freq_Table.Count) - 1
                Cmb.Items.Add(dot_star_tag(RadioData.FreqTable(i), RadioData.BWTable(i)))
            Next
        Next
        loading = False
    End Sub
    Private Sub cmbTxFrqTable1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTxFrqTable1.Enter
        If cmbTxFrqTable1.SelectedIndex < 0 Then Exit Sub
        freqset = cmbTxFrqTable1.SelectedIndex
    End Sub
    Private Sub cmbTxFrqTable1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTxFrqTable1.SelectedIndexChanged
        If loading = True Then Exit Sub
        If cmbTxFrqTable1.SelectedIndex = 0 Then
            If MURS = True Then
                cmbTxFrqTable1.SelectedIndex = freqset
            End If
        Else
            rtbTxFreq1.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1.SelectedIndex - 1))
            If CAN Or BC Then ' Single Chan Expand
                chkWidebandINPUT.Checked = True
            Else
                chkWidebandINPUT.Checked = False
            End If
            chkWidebandINPUT.Enabled = False
        End If
    End Sub
    Private Sub cmbTxFrqTable1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTxFrqTable1.Leave
        If cmbTxFrqTable1.SelectedIndex < 0 Then Exit Sub
        freqset = cmbTxFrqTable1.SelectedIndex
    End Sub
    Private Sub cmbTxFrqTable1_2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTxFrqTable1_2.Enter
        If cmbTxFrqTable1_2.SelectedIndex < 0 Then Exit Sub
        freqset = cmbTxFrqTable1_2.SelectedIndex
    End Sub
    Private Sub cmbTxFrqTable1_2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTxFrqTable1_2.SelectedIndexChanged
        If loading = True Then
            Exit Sub
        End If
        If cmbTxFrqTable1_2.SelectedIndex = 0 Then
            If MURS = True Or CAN_GMRS = True Then
                cmbTxFrqTable1_2.SelectedIndex = freqset
                chkWidebandINPUT_2.Enabled = False
            Else
                chkWidebandINPUT_2.Enabled = True
            End If
        Else
            rtbTxFreq1_2.Text = FormatFreq(RadioData.FreqTable(cmbTxFrqTable1_2.SelectedIndex - 1))
            rtbTxFreq1_2.SelectionAlignment = HorizontalAlignment.Center   ' Center select with channel number
            ' Wideband follows the table entry: checked when its BWTable entry is False (wide)
            chkWidebandINPUT_2.Checked = (RadioData.BWTable(cmbTxFrqTable1_2.SelectedIndex - 1) = False)
            chkWidebandINPUT_2.Enabled = False
        End If
    End Sub
    Private Sub cmbTxFrqTable1_2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTxFrqTable1_2.Leave
        If cmbTxFrqTable1_2.SelectedIndex < 0 Then Exit Sub
        freqset = cmbTxFrqTable1_2.SelectedIndex
    End Sub
#End Region

#Region "rtbEnterFreq_old"
    Sub EnterFreq_old(ByRef e As System.Windows.Forms.KeyPressEventArgs, ByRef sender As RichTextBox)
        Static CaretPos As Short

        Select Case e.KeyChar
            Case CChar(vbBack) 'the BackSpace key
            Case ChrW(Keys.Return) ' Various cases may need to add a Shift + and Alt + here
                e.KeyChar = ChrW(0) ' Zap the Carriage return (that's the reason it's here at all)
                EnterFreqCR(sender)
            Case "." ' Had to test for period first
                If InStr(1, sender.Text, ".", CompareMethod.Text) Then e.KeyChar = ChrW(0) ' Only one period allowed.
            Case Else
                ' Do your own validation here. This just allows numbers current selection start
                ' Modified to allow period at the third position (xxx.... format)
                ' To do that imbed period at 4th selection, then increment the selection
                ' pointer so number goes after the period, OK is it will accept a number
                ' as it acts like its "pushed" after.
                CaretPos = sender.SelectionStart
                If CaretPos = 3 And InStr(1, sender.Text, ".", CompareMethod.Text) = 0 Then
                    ' Insert the period here when you reach the third slot as a character
                    sender.Text = Microsoft.VisualBasic.Left(sender.Text, CaretPos) + "." + Microsoft.VisualBasic.Right(sender.Text, Len(sender.Text) - CaretPos)
                    sender.SelectionAlignment = HorizontalAlignment.Center   ' Force Center
                    CaretPos = CaretPos + 1 ' Push in the selection pointer and length
                    sender.SelectionStart = CaretPos
                    If sender.SelectionLength > 0 Then sender.SelectionLength = sender.SelectionLength - 1
                End If
                If Not Char.IsDigit(e.KeyChar) Then e.Handled = True ' Now allow number entry
        End Select
    End Sub
    Sub EnterFreqCR_old(ByVal CurText As RichTextBox)
        Dim CurString As String = CurText.Text
        If IsNumeric(CurString) = True Then
            Dim freq As Double
            Dim chIndex As Long
            Dim nearestStep As Long
            Dim offset As Long

            If VHFmodel = True Then
                freq = Val(CurString) * 1000000
                chIndex = CLng(freq + 3125 / 2) \ 3125
                nearestStep = CLng(freq + 2500 / 2) \ 2500
                offset = CLng(Math.Abs(freq - nearestStep * 2500))
                If offset = 0 Then
                    CurText.Text = Format$(Val(CurText.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " + CurText.Text + ", is not a valid frequency.", vbExclamation, "Invalid Frequency")
                    CurText.Text = OldValue
                    CurText.SelectionAlignment = HorizontalAlignment.Center
                    Exit Sub
                End If
            Else
                freq = Val(CurString) * 1000000
                chIndex = CLng(freq + 3125 / 2) \ 3125
                nearestStep = CLng(freq + 6250 / 2) \ 6250
                offset = CLng(Math.Abs(freq - nearestStep * 6250))
                If offset = 0 Then
                    CurText.Text = Format$(Val(CurText.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " + CurText.Text + ", is not a valid frequency.", vbExclamation, "Invalid Frequency")
                    CurText.Text = OldValue
                    CurText.SelectionAlignment = HorizontalAlignment.Center
                    Exit Sub
                End If
            End If
        Else
            CurText.Text = OldValue
        End If
    End Sub
#End Region
    Sub EnterFreqCR(ByRef sender As RichTextBox)

        Dim Current As String, Current2 As String
        Dim I As Integer

        I = 0
        Current = ""


        sender.MaxLength = MyLength
        For I = 1 To Len(sender.Text)
            Current2 = Mid(sender.Text, I, 1) ' Tokenize this here...
            If Current2 = "-" Then
                Current = Current + "0"
            Else
                Current = Current + Current2
            End If
        Next
        If IsNumeric(Current) = True Then
            Dim freq As Double

            If VHFmodel = True Then
                freq = Val(Current) * 1000000

                If freq Mod 2500 = 0 Then       ' This validates for VHF here
                    sender.Text = Format$(Val(sender.Text), "###.000000")

                ElseIf freq Mod 3125 = 0 Then

                    sender.Text = Format$(Val(sender.Text), "###.000000")

                Else
                    MsgBox("The frequency entered, " + sender.Text + ", is not a valid frequency.", vbExclamation, "Invalid Frequency")
                    sender.Text = OldValue
                    sender.SelectionAlignment = HorizontalAlignment.Center ' Centers select with Channel number display
                    Exit Sub
                End If
            Else
                freq = Val(Current) * 1000000
                If freq Mod 3125 = 0 Then

                    sender.Text = Format$(Val(sender.Text), "###.000000")
                Else
                    MsgBox("The frequency entered, " + sender.Text + ", is not a valid frequency.", vbExclamation, "Invalid Frequency")
                    sender.Text = OldValue
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    Exit Sub
                End If
            End If

            ' To check in range; a frequency refused there goes back to the last accepted one
            If FreqRangeCheck(sender, RadioData) = True Then
                OldValue = sender.Text
            Else
                sender.Text = OldValue
            End If

        Else

            If sender.Name = rtbTxFreq1_2.Name Then
                sender.Text = OldValue
            End If
            sender.SelectionAlignment = HorizontalAlignment.Center
        End If

    End Sub
    Sub EnterFreq(ByRef e As System.Windows.Forms.KeyPressEventArgs, ByRef sender As RichTextBox)
        Static CaretPos As Short
        ' Quite a bit of setup for this, if a gotfocus event is in the list....
        Select Case e.KeyChar
            Case CChar(vbBack) 'the BackSpace key
            Case ChrW(Keys.Return) ' Various cases may need to add a Shift + and Alt + here
                If sender.Text = vbCr Or sender.Text = vbLf Then sender.Text = ""
                e.KeyChar = ChrW(0) ' Zap the Carriage return (that's the reason it's here at all)
                EnterFreqCR(sender)
            Case "." ' Had to test for period first
                If InStr(1, sender.Text, ".", CompareMethod.Text) Then
                    e.KeyChar = ChrW(0) ' Only one period allowed.
                    e.Handled = True
                End If
            Case Else
                ' Do your own validation here. This just allows numbers current selection start
                ' Modified to allow period at the third position (xxx.... format)
                ' To do that imbed period at 4th selection, then increment the selection
                ' pointer so number goes after the period, OK is it will accept a number
                ' as it acts like its "pushed" after.
                CaretPos = sender.SelectionStart
                If CaretPos = 3 And InStr(1, sender.Text, ".", CompareMethod.Text) = 0 Then
                    ' Insert the period here when you reach the third slot as a character
                    sender.Text = Microsoft.VisualBasic.Left(sender.Text, CaretPos) + "." + Microsoft.VisualBasic.Right(sender.Text, Len(sender.Text) - CaretPos)
                    sender.SelectionAlignment = HorizontalAlignment.Center ' Centers select with Channel number display
                    CaretPos = CaretPos + 1 ' Push in the selection pointer and length
                    sender.SelectionStart = CaretPos
                    If sender.SelectionLength > 0 Then sender.SelectionLength = sender.SelectionLength - 1
                End If
                If Not Char.IsDigit(e.KeyChar) Then e.Handled = True ' Now allow number entry
        End Select
    End Sub
#Region "RichTextBoxes"
    Private Sub rtbTxFreq1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1.Enter
        If MURS = True Then Exit Sub ' Because this isn't used for MURS
        If CAN Or BC Then ' Single Chan Expand
            ' Now Check CTCSS and Xmit Freq
            OldValue = rtbTxFreq1.Text ' Save the transmitter freq 'Save the transmitter frequency in this case
            cmbTxFrqTable1.SelectedIndex = 0 ' Set the combo box index pointer to 0 for growth
            rtbTxFreq1.Text = OldValue ' Now trigger the combochange by writing this transmitter
            ' into the 0 position
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length) ' Select Channel Number with Tx
            chkWidebandINPUT.Enabled = True ' Now allow this one
        Else
            OldValue = rtbTxFreq1.Text ' Save the transmitter freq 'Save the transmitter frequency in this case
            cmbTxFrqTable1.SelectedIndex = 0 ' Set the combo box index pointer to 0 for growth
            rtbTxFreq1.Text = OldValue ' Now trigger the combochange by writing this transmitter
            ' into the 0 position
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length) ' Select Channel Number with Tx
            chkWidebandINPUT.Enabled = False ' Now allow this one
        End If
    End Sub
    Private Sub rtbTxFreq1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtbTxFreq1.KeyPress
        ' Tx Frequency Stuff
        ' This will effect the transmitter frequency table with non-standard offset
        If MURS = True Then Exit Sub ' Because this isn't used for MURS
        If e.KeyChar = CChar(" ") Then
            e.KeyChar = ChrW(0) ' Kill the space character
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            rtbTxFreq1.Text = OldValue
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length) ' Select Channel Number with Tx
        Else
            Select Case e.KeyChar
                Case vbBack 'the BackSpace key
                Case vbCr ' Various cases may need to add a Shift + and Alt + here
                    cmbTxFrqTable1.SelectedIndex = 0
                    EnterFreq(e, sender)
                    If Not FreqRangeCheck(rtbTxFreq1, RadioData) Then
                        rtbTxFreq1.Text = OldValue
                        rtbTxFreq1.Focus()
                        rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length) ' Select Channel Number with Tx
                        Exit Sub
                    End If
                Case Else
                    If InStr("0123456789.", e.KeyChar) <= 0 Then
                        ' Do your own validation here. This just allows numbers
                        e.KeyChar = ChrW(0)
                    End If
            End Select
        End If
        Exit Sub
    End Sub
    Private Sub rtbTxFreq1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1.Leave
        If MURS = True Then Exit Sub ' Allows the rest to function by skipping validations
        cmbTxFrqTable1.SelectedIndex = 0
        EnterFreqCR(sender)
        If Not FreqRangeCheck(rtbTxFreq1, RadioData) Then
            rtbTxFreq1.Text = OldValue
            rtbTxFreq1.Focus()
            rtbTxFreq1.Select(0, rtbTxFreq1.Text.Length) ' Select Channel Number with Tx
        Else
            rtbTxFreq1.Text = FormatFreq(CDbl(rtbTxFreq1.Text))
        End If
    End Sub


    Private Sub rtbTxFreq1_2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbTxFreq1_2.Enter
        If MURS = True Or CAN_GMRS = True Then
            ' Because rtbTx_2 isn't used for MURS or CAN_GMRS
        ElseIf CAN Or BC Then ' Single Chan Expand
            OldValue = sender.Text ' Save the transmitter freq 'Save the transmitter frequency in this case
            cmbTxFrqTable1_2.SelectedIndex = 0 ' Set the combo box index pointer to 0 for growth
            sender.Text = OldValue ' Now trigger the combochange by writing this transmitter
            ' into the 0 position
            sender.Select(0, sender.Text.Length) ' Select Channel Number with Tx
            chkWidebandINPUT_2.Enabled = True ' Now allow this one
        Else
            OldValue = sender.Text ' Save the transmitter freq 'Save the transmitter frequency in this case
            cmbTxFrqTable1_2.SelectedIndex = 0 ' Set the combo box index pointer to 0 for growth
            sender.Text = OldValue ' Now trigger the combochange by writing this transmitter
            ' into the 0 position
            sender.Select(0, sender.Text.Length) ' Select Channel Number with Tx
            chkWidebandINPUT_2.Enabled = False ' Now disallow this one for other than CAN or BC
        End If
        rtbTxFreq1_2.SelectionAlignment = HorizontalAlignment.Center   ' Center select with channel number
    End Sub
    Private Sub rtbTerminal_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtbTerminal.KeyPress
        ' The key goes to the radio (Enter is already CR); the terminal shows only what comes back.
        ' Esc has already left terminal mode when its key press arrives, and is not sent.
        If tsmTerminalMode.Checked Then SerialPort1.Write(e.KeyChar)
        e.Handled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Runs only in terminal mode: what the radio sent since the last tick is appended. Mono's
        ' ReadExisting waits when nothing has come, so it is called only when something has.
        If SerialPort1.BytesToRead > 0 Then rtbTerminal.AppendText(SerialPort1.ReadExisting())
    End Sub
#End Region

End Class
