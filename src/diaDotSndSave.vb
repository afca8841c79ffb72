Public Class diaDotSndSave

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each button's AccessibleDescription is its message code: 0 all, 1 reset, 2 assist, 3 low
    ''' battery, 4 escalate. It is appended to "*97" and picks the reply length and wait time, so
    ''' editing it in the designer changes what is read.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAll.Click, cmd_Escalate.Click, cmdSaveResetMesg.Click, cmdLowBatt.Click, cmdSaveVoiceAlrt.Click
        Dim replyLength As Long
        Dim waitSeconds As Integer
        Audio_File_Name = SaveAudioFileName()
        ' An empty name ends here before the cursor, status panel or radio are touched.
        If Audio_File_Name = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        UpdateAudioStatusBarText("Reading Radio", "Reading Audio Data from Radio...")
        SetStatusBar()
        Refresh()
        ' A code with no matching Case leaves reply length and wait time at 0, and they are still
        ' sent.
        ' Each count is the message's bytes and the 5 bytes around them (its echo, checksum and
        ' CR LF), the lengths ProgramAudio takes back.
        Select Case sender.AccessibleDescription
            Case "0"
                replyLength = 524293
                waitSeconds = 75
            Case "1"
                replyLength = 196613
                waitSeconds = 30
            Case "2"
                replyLength = 196613
                waitSeconds = 30
            Case "3"
                replyLength = 65541
                waitSeconds = 10
            Case "4"
                replyLength = 65541
                waitSeconds = 10
            Case "5"
                replyLength = 65541
                waitSeconds = 10
            Case "6"
                replyLength = 65541
                waitSeconds = 10
        End Select
        SavingDotSnd = True
        SendAudioCommandToRadio(cmd_Read_Flash & sender.AccessibleDescription, replyLength, Echo, waitSeconds)
        SaveAudioFile()
        ResetStatusBar()
        SavingDotSnd = False
        Me.Cursor = Cursors.Default
    End Sub

#Region "StatusBar"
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

    Public Sub ResetStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        ' Restores the default scale for the next transfer.
        ProgressBar1.Maximum = 100
    End Sub

    Public Sub HideStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub
#End Region

    ''' <summary>
    ''' KeyPreview is set in the designer, so F1 and Alt+F4 reach the form even when a button has
    ''' focus.
    ''' </summary>
    Private Sub diaDotSndSave_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F1 Then 'F1 Help
            FrmMain.OpenHelpFile()
        ElseIf e.Alt And e.KeyValue() = Keys.F4 Then 'Alt - F4 key.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The designer leaves the status panel visible over the buttons; it is shown only during a
    ''' transfer.
    ''' </summary>
    Private Sub diaDotSndSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        HideStatusBar()
    End Sub

End Class
