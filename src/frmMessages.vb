''' <summary>
''' Drives a screen for recording, programming and playing custom radio messages. Loading forces
''' microphone mode, applies the connection state and the model and customer labels, then shows the
''' form. The mode radio buttons decide which record controls are usable and how a record button
''' acts. Record and play buttons each send the same preliminary command to the radio first, and the
''' pressed button itself is passed on to pick the message. Status bar helpers let long operations
''' show text and progress, and the form relies on shared module state such as Connected, msgtext
''' and FileName.
''' </summary>
Public Class frmMessages
    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        'close the screen when done button is clicked
        'commit any changes the user may have made
        If CommitMessageFormData() = False Then
            MsgBox("Error saving form data...", MsgBoxStyle.Critical, "Form System Error")
        End If
        ' The form closes even when saving fails, so the error box is the only signal of the
        ' failure.
        Me.Close()
    End Sub
    Private Sub frmMessages_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub frmMessages_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F1 Then
            FrmMain.OpenHelpFile()
        ElseIf e.Alt And e.KeyValue = Keys.F4 Then
            Me.Close()
        End If
    End Sub

    Private Sub frmMessages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Custom Messages"
        Call HideStatusBar()
        rbMic.Checked = True
        ' Runs with rbMic already checked, so the all-messages record button and its label start
        ' disabled.
        Call ModeSelect_Click(New Object, New System.EventArgs)
        LoadMessageData()

    End Sub

    Public Sub LoadMessageData()
        LoadMessageFormData()
        ' Repeated after Set_Screen so the mode-dependent buttons match microphone mode;
        ' ModeSelect_Click ignores its sender and reads only the radio buttons.
        Call ModeSelect_Click(rbMic, New System.EventArgs)
        lblModel.Text = "Model:  " & ModelDescription
        lblCustID.Text = "Customer ID:  " & RTrim$(RadioData.UserPrefs.EECust)
        ' The recording-mode choice is offered only when digital audio is enabled.
        flpRecMode.Visible = DigitalAudioEn
        lblRecMode.Visible = DigitalAudioEn

        'display the form
        Me.Show()
    End Sub
    Function CommitMessageFormData() As Boolean

        On Error GoTo Error_Handler
        'Passed, return a true
        Return True
Error_Handler:
        Return False
    End Function
    Private Function LoadMessageFormData() As Boolean

        On Error GoTo Error_Handler
        Set_Screen()
        Return True
Error_Handler:
        Return False
    End Function
    Public Sub Set_Screen()
        ' Enable/Disable screen items
        Dim e As Boolean
        If Connected = False Then
            e = False
        Else
            e = True
        End If
        cmdSndSave.Enabled = e
    End Sub
    Private Sub cmd_Record_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetRec.Click, _
    cmdVoiceAlrtRec.Click, _
    cmdRecAll.Click, _
    cmd_Escalate.Click, _
    cmdLowBattRec.Click
        ' This is the default failure text, shown if ProgramAudio returns False.
        msgtext = "No message was programmed."
        msgtitle = "NO MESSAGE PROGRAMMED!"

        SendCommandToRadio("????", 0, Echo, 6)
        If rbSnd.Checked Then
            ' In sound-file mode the pressed button and an audio file name go to ProgramAudio. In
            ' the other modes the recording dialog gets the button instead and is disposed once
            ' LoadForm returns.
            If ProgramAudio(sender, GetAudioFileName()) Then
                ResetStatusBar()
            Else
                MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
            End If
        Else
            diaRecMsg.LoadForm(sender)
            diaRecMsg.Dispose()
        End If
        ' The main form's cursor is restored whichever path ran.
        FrmMain.Cursor = Cursors.Default
    End Sub
    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    cmdResetPlay.Click, _
    cmdVoiceAlrtPlay.Click, _
    cmdSenDetOffPlay.Click, _
    cmdLowBattPlay.Click

        ' Every playback first sends "????" with NumEcho 0, then the "*61" command with NumEcho 1.
        SendCommandToRadio("????", 0, Echo, 6)

        ' Each play button's AccessibleDescription is appended to the play command, so that
        ' property decides which stored message plays.
        SendCommandToRadio(cmd_Play_Msg & sender.AccessibleDescription, 1, Echo, 6)
        FrmMain.Cursor = Cursors.Default
    End Sub

    Private Sub ModeSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMic.Click, rbWave.Click, rbSnd.Click
        If rbSnd.Checked Then
            cmdRecAll.Enabled = True
            ' Only sound-file mode re-enables the save button. Leaving that mode does not disable
            ' it, so it keeps whatever Set_Screen or a previous mode set.
            cmdSndSave.Enabled = True
            lblAll.Enabled = True
        Else
            cmdRecAll.Enabled = False
            lblAll.Enabled = False
        End If

    End Sub
    Public Sub UpdateAudioStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)
        pnlStatus2.Visible = True
        pnlStatus2.BringToFront()
        LabelStatus2.Text = inTxt2
        LabelStatus.Text = inTxt
        Me.Refresh()
    End Sub
    Public Sub SetStatusBar()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Unlike HideStatusBar, this also restores the progress maximum to 100 and skips the refresh.
    ''' </summary>
    Public Sub ResetStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 100
    End Sub
    Public Sub HideStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub
    Private Sub cmdSndSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSndSave.Click
        diaDotSndSave.ShowDialog()
    End Sub
    Private Sub SelectFile()
        Dim Openfile As New OpenFileDialog()

        Openfile.Filter = "Wav Audio Files (*.wav)|*.wav"
        Openfile.FilterIndex = 2
        Openfile.InitialDirectory = System.Windows.Forms.Application.StartupPath
        If Openfile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' FileName changes only when the user confirms the dialog; cancelling keeps the
            ' previous value.
            FileName = Openfile.FileName
        End If
    End Sub
End Class
