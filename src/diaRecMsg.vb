Public Class diaRecMsg

    Dim finished As Boolean
    Dim MsgNumber As String
    Dim RecObject As New Object
    Dim RecBytes As Integer
    Dim RecordMicStarted As Boolean = False
    Dim Rdy2Rec As Boolean = False
    Dim RecordErrorTimer As Integer = 0

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' The timer is stopped first so FormClosing, raised by Close, does not send "0" again.
        Timer1.Enabled = False
        If RecordMicStarted And Connected Then
            ' must close downloadMic files (command of "0")
            Call SendChar("0", 0, 1, Echo)
            MsgBox("Cancel was pressed without pushing the Program button on the board. No message was recorded.", MsgBoxStyle.Critical, "NO MESSAGE RECORDED!")
        End If
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaRecMsg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close path leaves the result as Cancel, even a finished recording.
        DialogResult = Windows.Forms.DialogResult.Cancel
        If Timer1.Enabled Then
            Timer1.Enabled = False
            ' must close downloadMic files (command of "0")
            Call SendChar("0", 0, 1, Echo)
        End If
    End Sub
    Public Sub LoadForm(ByVal sender As Object)
        ' The flow panel is 154 px high and each child panel is 146 px, so only the first child
        ' shows. BringToFront moves a panel to the head of the flow, which is how this dialog
        ' switches views.
        pnlWav.BringToFront()
        RecObject = sender
        lblMsgRecord.Text = "Message to be recorded: " & sender.AccessibleName
        If sender.AccessibleName = "Assist" Or sender.AccessibleName = "Reset" Then
            lblMsgLength.Text = "Length of message (Max.): 12 sec."
        Else
            lblMsgLength.Text = "Length of message (Max.): 4 sec."
        End If
        MsgNumber = sender.AccessibleDescription
        If frmMessages.rbMic.Checked Then
            Text = "Microphone Record"
            pnlMic.BringToFront()
            RecordMicStarted = True
            Echo = ""
            Call SendCommandToRadio("*601" + MsgNumber, 0, Echo, 6)
            ' go ahead and program 
            FENMERIA.FrmMain.SerialPort1.DiscardInBuffer()
            FENMERIA.FrmMain.SerialPort1.DiscardOutBuffer()
            ' After timer is enabled, the voice is loaded to memory when the program button is pushed. A "1" is recieved when the button is pushed and
            ' when the process is complete, a "0" is recieved
            Timer1.Enabled = True
        Else
            Text = ".wav Record"
            pnlWav.BringToFront()
        End If
        ' This blocks until the dialog closes. In microphone mode the timer is already running by
        ' then.
        ShowDialog()
    End Sub
    Private Sub cmdRecordWav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecordWav.Click
        Call SelectFile()
        ' An empty name means the file dialog was cancelled, so no command is sent.
        If FileName = "" Then
            Me.Close()
            Return
        End If
        My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Hand)
        finished = False
        pnlRecording.BringToFront()
        pnlRecording.Refresh()
        ' Cancel is hidden because the loop below pumps messages and could otherwise run Cancel in
        ' the middle of a recording.
        Cancel_Button.Visible = False
        Me.Refresh()
        Cursor = Cursors.WaitCursor
        Call SendCommandToRadio("*600" + MsgNumber, 1, Echo, 6)
        ' Go into immediate mode, recording until program button is pushed

        ' Load the .wav file into memory
        ' start the record mode.
        ' The file is recorded when the radio's program button is pushed. For android 800 logic boards, there are no outputs from the board to the PC  that 
        ' indicate the program button is being pushed. The program HAS to know the program button is being pushed. 
        ' This is determined if Ltc2630LowEn (frmMain.Serialport1.RtsEnable = True)
        ' THus, to get program started, the process of loading the .wav file begins, the radio operator is informed to press the program button
        ' after the command of SendCommandToRadio("*600" + MsgNumber, 1, Echo, 6) which puts the board in immediate mode.

        ' go ahead and program 
        RecordErrorTimer = 0
        Timer1.Start()
        ' DoEvents keeps Timer1_Tick running while this waits. The loop ends on the first reply,
        ' after the idle timeout, or when closing the dialog stops the timer (FormClosing has then
        ' sent "0").
        Do
            Application.DoEvents()
        Loop Until Rdy2Rec = True Or RecordErrorTimer > 400 Or Not Timer1.Enabled
        If RecordErrorTimer > 400 Then
            Timer1.Stop()
            MsgBox("Message Record Error! No message has been recorded. Please power down the radio and return to the main form. Click OK to continue.", MsgBoxStyle.Critical, "Message Record Error!")
            Me.Close()
            Return
        End If
        If Not Rdy2Rec Then Return
        ' give time for program button to be pushed before loading .wav file at same time.
        Sleep(200)
        ' This blocks until the whole file has played.
        My.Computer.Audio.Play(FileName, AudioPlayMode.WaitToComplete)
        ' when PCPS-3 board is finished processing, "0" is recieved 
        ' recieved "1" progression; sent "0"   immediate exit from record
        ' (recieved "0" at process completion)

        ' must close downloadMic files (command of "0")
        Call SendChar("0", 0, 1, Echo)
        ' send zeros to close logic board without closing the port.
        Cursor = Cursors.Default     ' default mouse cursor
        Me.Close()
    End Sub
    Private Sub SelectFile()
        ' Display a dialog box to the user so that they can select the file
        ' that  they want to record.
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Wav Audio Files (*.wav)|*.wav"
        dlg.FilterIndex = 2
        If WavFileLocation = "" Then
            dlg.InitialDirectory = Application.StartupPath
        Else
            dlg.InitialDirectory = WavFileLocation
        End If
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Drops the file name and its separator. For example, "C:\Audio\alert.wav" (18) minus
            ' "alert.wav" (9) minus 1 keeps 8 characters, "C:\Audio".
            WavFileLocation = Mid(dlg.FileName, 1, Len(dlg.FileName) - Len(dlg.SafeFileName) - 1)
            ' If the user clicked OK, keep the selected file
            FileName = dlg.FileName
        Else
            FileName = ""
        End If

    End Sub
    ''' <summary>
    ''' At the 10 ms interval, 400 idle ticks is about 4 s, or longer if ticks arrive late.
    ''' Microphone mode reads and checks each reply. WAV mode only needs the first incoming byte.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RecBytes = FrmMain.SerialPort1.BytesToRead
        If RecBytes >= 1 Then
            If RecordMicStarted = True Then
                RecordErrorTimer = 0 ' reset on a print comand being received.
                ' This gives RecBytes + 1 elements, and only the first RecBytes are filled.
                ReDim ByteBuffer2(RecBytes)
                FrmMain.SerialPort1.Read(ByteBuffer2, 0, RecBytes)
                Echo = Chr(ByteBuffer2(0))
                For J As Integer = 1 To RecBytes - 1
                    Echo = Echo & Chr(ByteBuffer2(J))
                Next J
                ' "0" is tested before "1", so a read that holds both ends the recording.
                If InStr(Echo, "0") > 0 Then
                    ' The timer is stopped before Close so FormClosing does not send a second "0".
                    Timer1.Enabled = False
                    Me.Close()
                ElseIf InStr(Echo, "1") > 0 Then
                    FrmMain.SerialPort1.DiscardInBuffer()
                    FrmMain.SerialPort1.DiscardOutBuffer()
                End If
            Else
                ' Any byte at all counts as ready. The byte is left unread in the input buffer.
                Rdy2Rec = True
                Timer1.Enabled = False
                Exit Sub
            End If
        Else
            ' Determine if the logic board is still connected.
            RecordErrorTimer = RecordErrorTimer + 1

        End If
    End Sub
    Private Sub cmdRecordMic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecordMic.Click
        Timer1.Enabled = True
        Call SendCommandToRadio("*601" + MessageNumb, 6, Echo, 1)
        FrmMain.Cursor = Cursors.Default
        Close()
    End Sub

End Class
