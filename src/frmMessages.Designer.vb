<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessages
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessages))
        Me.cmdSndSave = New System.Windows.Forms.Button()
        Me.cmdSenDetOffPlay = New System.Windows.Forms.Button()
        Me.lblRecMode = New System.Windows.Forms.Label()
        Me.cmdResetPlay = New System.Windows.Forms.Button()
        Me.flpRecMode = New System.Windows.Forms.FlowLayoutPanel()
        Me.rbMic = New System.Windows.Forms.RadioButton()
        Me.rbWave = New System.Windows.Forms.RadioButton()
        Me.rbSnd = New System.Windows.Forms.RadioButton()
        Me.cmdResetRec = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.cmdVoiceAlrtPlay = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.cmdVoiceAlrtRec = New System.Windows.Forms.Button()
        Me.lblCustID = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me._txtDescription_4 = New System.Windows.Forms.TextBox()
        Me._txtDescription_1 = New System.Windows.Forms.TextBox()
        Me._txtDescription_0 = New System.Windows.Forms.TextBox()
        Me.lblAll = New System.Windows.Forms.Label()
        Me.cmdRecAll = New System.Windows.Forms.Button()
        Me.cmd_Escalate = New System.Windows.Forms.Button()
        Me.cmdLowBattRec = New System.Windows.Forms.Button()
        Me.cmdLowBattPlay = New System.Windows.Forms.Button()
        Me.pnlStatus2 = New System.Windows.Forms.Panel()
        Me.LabelStatus2 = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me._txtDescription_6 = New System.Windows.Forms.TextBox()
        Me.tlpVoiceMessages = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl_PlayEscalateMsg = New System.Windows.Forms.Label()
        Me.lbl_LoBat_Time_2 = New System.Windows.Forms.Label()
        Me.lblVMReset_2 = New System.Windows.Forms.Label()
        Me.lblVoiceAlrtRec = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.flpRecMode.SuspendLayout()
        Me.pnlStatus2.SuspendLayout()
        Me.tlpVoiceMessages.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSndSave
        '
        Me.cmdSndSave.AccessibleDescription = "0"
        Me.cmdSndSave.AccessibleName = "All"
        Me.cmdSndSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpVoiceMessages.SetColumnSpan(Me.cmdSndSave, 2)
        Me.cmdSndSave.Location = New System.Drawing.Point(146, 152)
        Me.cmdSndSave.Name = "cmdSndSave"
        Me.cmdSndSave.Size = New System.Drawing.Size(144, 20)
        Me.cmdSndSave.TabIndex = 544
        Me.cmdSndSave.Text = "Save .snd file"
        '
        'cmdSenDetOffPlay
        '
        Me.cmdSenDetOffPlay.AccessibleDescription = "4"
        Me.cmdSenDetOffPlay.AccessibleName = "Escalate"
        Me.cmdSenDetOffPlay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdSenDetOffPlay.Location = New System.Drawing.Point(239, 91)
        Me.cmdSenDetOffPlay.Name = "cmdSenDetOffPlay"
        Me.cmdSenDetOffPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdSenDetOffPlay.TabIndex = 542
        Me.cmdSenDetOffPlay.Text = "Play"
        '
        'lblRecMode
        '
        Me.lblRecMode.AutoSize = True
        Me.lblRecMode.Location = New System.Drawing.Point(18, 44)
        Me.lblRecMode.Name = "lblRecMode"
        Me.lblRecMode.Size = New System.Drawing.Size(72, 13)
        Me.lblRecMode.TabIndex = 546
        Me.lblRecMode.Text = "Record Mode"
        '
        'cmdResetPlay
        '
        Me.cmdResetPlay.AccessibleDescription = "1"
        Me.cmdResetPlay.AccessibleName = "Reset"
        Me.cmdResetPlay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdResetPlay.Location = New System.Drawing.Point(239, 33)
        Me.cmdResetPlay.Name = "cmdResetPlay"
        Me.cmdResetPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdResetPlay.TabIndex = 540
        Me.cmdResetPlay.Text = "Play"
        '
        'flpRecMode
        '
        Me.flpRecMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpRecMode.Controls.Add(Me.rbMic)
        Me.flpRecMode.Controls.Add(Me.rbWave)
        Me.flpRecMode.Controls.Add(Me.rbSnd)
        Me.flpRecMode.Location = New System.Drawing.Point(10, 52)
        Me.flpRecMode.Name = "flpRecMode"
        Me.flpRecMode.Size = New System.Drawing.Size(237, 26)
        Me.flpRecMode.TabIndex = 545
        '
        'rbMic
        '
        Me.rbMic.AutoSize = True
        Me.rbMic.Checked = True
        Me.rbMic.Location = New System.Drawing.Point(3, 3)
        Me.rbMic.Name = "rbMic"
        Me.rbMic.Size = New System.Drawing.Size(81, 17)
        Me.rbMic.TabIndex = 33
        Me.rbMic.TabStop = True
        Me.rbMic.Text = "Microphone"
        Me.rbMic.UseVisualStyleBackColor = True
        '
        'rbWave
        '
        Me.rbWave.AutoSize = True
        Me.rbWave.Location = New System.Drawing.Point(90, 3)
        Me.rbWave.Name = "rbWave"
        Me.rbWave.Size = New System.Drawing.Size(64, 17)
        Me.rbWave.TabIndex = 35
        Me.rbWave.Text = ".wav file"
        Me.rbWave.UseVisualStyleBackColor = True
        '
        'rbSnd
        '
        Me.rbSnd.AutoSize = True
        Me.rbSnd.Location = New System.Drawing.Point(160, 3)
        Me.rbSnd.Name = "rbSnd"
        Me.rbSnd.Size = New System.Drawing.Size(61, 17)
        Me.rbSnd.TabIndex = 34
        Me.rbSnd.Text = ".snd file"
        Me.rbSnd.UseVisualStyleBackColor = True
        '
        'cmdResetRec
        '
        Me.cmdResetRec.AccessibleDescription = "1"
        Me.cmdResetRec.AccessibleName = "Reset"
        Me.cmdResetRec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdResetRec.Location = New System.Drawing.Point(133, 33)
        Me.cmdResetRec.Name = "cmdResetRec"
        Me.cmdResetRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdResetRec.TabIndex = 535
        Me.cmdResetRec.Text = "Record"
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDone.Location = New System.Drawing.Point(262, 345)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDone.Size = New System.Drawing.Size(81, 32)
        Me.cmdDone.TabIndex = 507
        Me.cmdDone.Text = "&OK"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'cmdVoiceAlrtPlay
        '
        Me.cmdVoiceAlrtPlay.AccessibleDescription = "2"
        Me.cmdVoiceAlrtPlay.AccessibleName = "Voice Alert"
        Me.cmdVoiceAlrtPlay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdVoiceAlrtPlay.Location = New System.Drawing.Point(239, 4)
        Me.cmdVoiceAlrtPlay.Name = "cmdVoiceAlrtPlay"
        Me.cmdVoiceAlrtPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdVoiceAlrtPlay.TabIndex = 532
        Me.cmdVoiceAlrtPlay.Text = "Play"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(339, 77)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(63, 13)
        Me.lblDescription.TabIndex = 523
        Me.lblDescription.Text = "Description:"
        '
        'cmdVoiceAlrtRec
        '
        Me.cmdVoiceAlrtRec.AccessibleDescription = "2"
        Me.cmdVoiceAlrtRec.AccessibleName = "Assist"
        Me.cmdVoiceAlrtRec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdVoiceAlrtRec.Location = New System.Drawing.Point(133, 4)
        Me.cmdVoiceAlrtRec.Name = "cmdVoiceAlrtRec"
        Me.cmdVoiceAlrtRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdVoiceAlrtRec.TabIndex = 531
        Me.cmdVoiceAlrtRec.Text = "Record"
        '
        'lblCustID
        '
        Me.lblCustID.AutoSize = True
        Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID.Location = New System.Drawing.Point(7, 25)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID.Size = New System.Drawing.Size(68, 13)
        Me.lblCustID.TabIndex = 521
        Me.lblCustID.Text = "Customer ID:"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.SystemColors.Control
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModel.Location = New System.Drawing.Point(7, 6)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 520
        Me.lblModel.Text = "Model:"
        '
        '_txtDescription_4
        '
        Me._txtDescription_4.AcceptsReturn = True
        Me._txtDescription_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me._txtDescription_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_4.Location = New System.Drawing.Point(327, 61)
        Me._txtDescription_4.MaxLength = 0
        Me._txtDescription_4.Multiline = True
        Me._txtDescription_4.Name = "_txtDescription_4"
        Me._txtDescription_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_4.Size = New System.Drawing.Size(282, 23)
        Me._txtDescription_4.TabIndex = 527
        Me._txtDescription_4.TabStop = False
        Me._txtDescription_4.Text = "Used to record and Play the Low Battery Message."
        '
        '_txtDescription_1
        '
        Me._txtDescription_1.AcceptsReturn = True
        Me._txtDescription_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me._txtDescription_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_1.Location = New System.Drawing.Point(327, 32)
        Me._txtDescription_1.MaxLength = 0
        Me._txtDescription_1.Multiline = True
        Me._txtDescription_1.Name = "_txtDescription_1"
        Me._txtDescription_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_1.Size = New System.Drawing.Size(282, 23)
        Me._txtDescription_1.TabIndex = 524
        Me._txtDescription_1.TabStop = False
        Me._txtDescription_1.Text = "Used to record and Play the Reset Message" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_txtDescription_0
        '
        Me._txtDescription_0.AcceptsReturn = True
        Me._txtDescription_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me._txtDescription_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_0.Location = New System.Drawing.Point(327, 3)
        Me._txtDescription_0.MaxLength = 0
        Me._txtDescription_0.Multiline = True
        Me._txtDescription_0.Name = "_txtDescription_0"
        Me._txtDescription_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_0.Size = New System.Drawing.Size(282, 23)
        Me._txtDescription_0.TabIndex = 522
        Me._txtDescription_0.TabStop = False
        Me._txtDescription_0.Text = "Used to Record and Play the Assist Message" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblAll
        '
        Me.lblAll.AccessibleName = "All"
        Me.lblAll.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAll.AutoSize = True
        Me.lblAll.Location = New System.Drawing.Point(3, 124)
        Me.lblAll.Name = "lblAll"
        Me.lblAll.Size = New System.Drawing.Size(18, 13)
        Me.lblAll.TabIndex = 548
        Me.lblAll.Text = "All"
        '
        'cmdRecAll
        '
        Me.cmdRecAll.AccessibleDescription = "0"
        Me.cmdRecAll.AccessibleName = "All"
        Me.cmdRecAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecAll.Location = New System.Drawing.Point(133, 120)
        Me.cmdRecAll.Name = "cmdRecAll"
        Me.cmdRecAll.Size = New System.Drawing.Size(67, 20)
        Me.cmdRecAll.TabIndex = 543
        Me.cmdRecAll.Text = "Record"
        '
        'cmd_Escalate
        '
        Me.cmd_Escalate.AccessibleDescription = "4"
        Me.cmd_Escalate.AccessibleName = "Escalate"
        Me.cmd_Escalate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmd_Escalate.Location = New System.Drawing.Point(133, 91)
        Me.cmd_Escalate.Name = "cmd_Escalate"
        Me.cmd_Escalate.Size = New System.Drawing.Size(67, 20)
        Me.cmd_Escalate.TabIndex = 536
        Me.cmd_Escalate.Text = "Record"
        '
        'cmdLowBattRec
        '
        Me.cmdLowBattRec.AccessibleDescription = "3"
        Me.cmdLowBattRec.AccessibleName = "Low Battery"
        Me.cmdLowBattRec.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdLowBattRec.Location = New System.Drawing.Point(133, 62)
        Me.cmdLowBattRec.Name = "cmdLowBattRec"
        Me.cmdLowBattRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdLowBattRec.TabIndex = 534
        Me.cmdLowBattRec.Text = "Record"
        '
        'cmdLowBattPlay
        '
        Me.cmdLowBattPlay.AccessibleDescription = "3"
        Me.cmdLowBattPlay.AccessibleName = "Low Battery"
        Me.cmdLowBattPlay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdLowBattPlay.Location = New System.Drawing.Point(239, 62)
        Me.cmdLowBattPlay.Name = "cmdLowBattPlay"
        Me.cmdLowBattPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdLowBattPlay.TabIndex = 539
        Me.cmdLowBattPlay.Text = "Play"
        '
        'pnlStatus2
        '
        Me.pnlStatus2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlStatus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus2.Controls.Add(Me.LabelStatus2)
        Me.pnlStatus2.Controls.Add(Me.LabelStatus)
        Me.pnlStatus2.Controls.Add(Me.ProgressBar1)
        Me.pnlStatus2.Location = New System.Drawing.Point(16, 237)
        Me.pnlStatus2.Name = "pnlStatus2"
        Me.pnlStatus2.Size = New System.Drawing.Size(603, 134)
        Me.pnlStatus2.TabIndex = 547
        '
        'LabelStatus2
        '
        Me.LabelStatus2.AutoSize = True
        Me.LabelStatus2.BackColor = System.Drawing.SystemColors.Control
        Me.LabelStatus2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatus2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelStatus2.Location = New System.Drawing.Point(226, 22)
        Me.LabelStatus2.Name = "LabelStatus2"
        Me.LabelStatus2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelStatus2.Size = New System.Drawing.Size(119, 15)
        Me.LabelStatus2.TabIndex = 18
        Me.LabelStatus2.Text = "Programming Radio"
        '
        'LabelStatus
        '
        Me.LabelStatus.AutoSize = True
        Me.LabelStatus.BackColor = System.Drawing.SystemColors.Control
        Me.LabelStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelStatus.Location = New System.Drawing.Point(17, 19)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelStatus.Size = New System.Drawing.Size(166, 20)
        Me.LabelStatus.TabIndex = 16
        Me.LabelStatus.Text = "Programming Radio"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(18, 67)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(555, 41)
        Me.ProgressBar1.TabIndex = 17
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(327, 148)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(282, 28)
        Me.TextBox1.TabIndex = 550
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Saves all the messages from the radio in the .snd format." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_txtDescription_6
        '
        Me._txtDescription_6.AcceptsReturn = True
        Me._txtDescription_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me._txtDescription_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_6.Location = New System.Drawing.Point(327, 119)
        Me._txtDescription_6.MaxLength = 0
        Me._txtDescription_6.Multiline = True
        Me._txtDescription_6.Name = "_txtDescription_6"
        Me._txtDescription_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_6.Size = New System.Drawing.Size(282, 23)
        Me._txtDescription_6.TabIndex = 549
        Me._txtDescription_6.TabStop = False
        Me._txtDescription_6.Text = "Programs the all the messages into the radio." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'tlpVoiceMessages
        '
        Me.tlpVoiceMessages.ColumnCount = 4
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.30065!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.97386!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.89542!))
        Me.tlpVoiceMessages.Controls.Add(Me.TextBox2, 3, 3)
        Me.tlpVoiceMessages.Controls.Add(Me._txtDescription_4, 3, 2)
        Me.tlpVoiceMessages.Controls.Add(Me._txtDescription_0, 3, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.lbl_PlayEscalateMsg, 0, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdSenDetOffPlay, 2, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdVoiceAlrtRec, 1, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.lbl_LoBat_Time_2, 0, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdVoiceAlrtPlay, 2, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.TextBox1, 3, 5)
        Me.tlpVoiceMessages.Controls.Add(Me.lblVMReset_2, 0, 1)
        Me.tlpVoiceMessages.Controls.Add(Me._txtDescription_6, 3, 4)
        Me.tlpVoiceMessages.Controls.Add(Me._txtDescription_1, 3, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdResetRec, 1, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.lblVoiceAlrtRec, 0, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdResetPlay, 2, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdLowBattRec, 1, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdLowBattPlay, 2, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdSndSave, 1, 5)
        Me.tlpVoiceMessages.Controls.Add(Me.lblAll, 0, 4)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecAll, 1, 4)
        Me.tlpVoiceMessages.Controls.Add(Me.cmd_Escalate, 1, 3)
        Me.tlpVoiceMessages.Location = New System.Drawing.Point(10, 96)
        Me.tlpVoiceMessages.Name = "tlpVoiceMessages"
        Me.tlpVoiceMessages.RowCount = 6
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.tlpVoiceMessages.Size = New System.Drawing.Size(612, 179)
        Me.tlpVoiceMessages.TabIndex = 551
        '
        'lbl_PlayEscalateMsg
        '
        Me.lbl_PlayEscalateMsg.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_PlayEscalateMsg.AutoSize = True
        Me.lbl_PlayEscalateMsg.Location = New System.Drawing.Point(3, 95)
        Me.lbl_PlayEscalateMsg.Name = "lbl_PlayEscalateMsg"
        Me.lbl_PlayEscalateMsg.Size = New System.Drawing.Size(94, 13)
        Me.lbl_PlayEscalateMsg.TabIndex = 552
        Me.lbl_PlayEscalateMsg.Text = "Escalate Message"
        '
        'lbl_LoBat_Time_2
        '
        Me.lbl_LoBat_Time_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lbl_LoBat_Time_2.AutoSize = True
        Me.lbl_LoBat_Time_2.Location = New System.Drawing.Point(3, 66)
        Me.lbl_LoBat_Time_2.Name = "lbl_LoBat_Time_2"
        Me.lbl_LoBat_Time_2.Size = New System.Drawing.Size(86, 13)
        Me.lbl_LoBat_Time_2.TabIndex = 553
        Me.lbl_LoBat_Time_2.Text = "Battery Message"
        '
        'lblVMReset_2
        '
        Me.lblVMReset_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblVMReset_2.AutoSize = True
        Me.lblVMReset_2.Location = New System.Drawing.Point(3, 37)
        Me.lblVMReset_2.Name = "lblVMReset_2"
        Me.lblVMReset_2.Size = New System.Drawing.Size(81, 13)
        Me.lblVMReset_2.TabIndex = 554
        Me.lblVMReset_2.Text = "Reset Message"
        '
        'lblVoiceAlrtRec
        '
        Me.lblVoiceAlrtRec.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblVoiceAlrtRec.AutoSize = True
        Me.lblVoiceAlrtRec.Location = New System.Drawing.Point(3, 8)
        Me.lblVoiceAlrtRec.Name = "lblVoiceAlrtRec"
        Me.lblVoiceAlrtRec.Size = New System.Drawing.Size(80, 13)
        Me.lblVoiceAlrtRec.TabIndex = 555
        Me.lblVoiceAlrtRec.Text = "Assist Message"
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(327, 90)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(282, 23)
        Me.TextBox2.TabIndex = 552
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "Used to record and Play the Escalate Message."
        '
        'frmMessages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 383)
        Me.Controls.Add(Me.tlpVoiceMessages)
        Me.Controls.Add(Me.lblRecMode)
        Me.Controls.Add(Me.flpRecMode)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblCustID)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.pnlStatus2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMessages"
        Me.ShowInTaskbar = False
        Me.Text = "frmMessages"
        Me.flpRecMode.ResumeLayout(False)
        Me.flpRecMode.PerformLayout()
        Me.pnlStatus2.ResumeLayout(False)
        Me.pnlStatus2.PerformLayout()
        Me.tlpVoiceMessages.ResumeLayout(False)
        Me.tlpVoiceMessages.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSndSave As System.Windows.Forms.Button
    Friend WithEvents cmdSenDetOffPlay As System.Windows.Forms.Button
    Friend WithEvents lblRecMode As System.Windows.Forms.Label
    Friend WithEvents cmdResetPlay As System.Windows.Forms.Button
    Friend WithEvents flpRecMode As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rbMic As System.Windows.Forms.RadioButton
    Friend WithEvents rbWave As System.Windows.Forms.RadioButton
    Friend WithEvents rbSnd As System.Windows.Forms.RadioButton
    Friend WithEvents cmdResetRec As System.Windows.Forms.Button
    Public WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents cmdVoiceAlrtPlay As System.Windows.Forms.Button
    Public WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents cmdVoiceAlrtRec As System.Windows.Forms.Button
    Public WithEvents lblCustID As System.Windows.Forms.Label
    Public WithEvents lblModel As System.Windows.Forms.Label
    Public WithEvents _txtDescription_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtDescription_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtDescription_0 As System.Windows.Forms.TextBox
    Friend WithEvents lblAll As System.Windows.Forms.Label
    Friend WithEvents cmdRecAll As System.Windows.Forms.Button
    Friend WithEvents cmd_Escalate As System.Windows.Forms.Button
    Friend WithEvents cmdLowBattRec As System.Windows.Forms.Button
    Friend WithEvents cmdLowBattPlay As System.Windows.Forms.Button
    Friend WithEvents pnlStatus2 As System.Windows.Forms.Panel
    Public WithEvents LabelStatus2 As System.Windows.Forms.Label
    Public WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents _txtDescription_6 As System.Windows.Forms.TextBox
    Friend WithEvents tlpVoiceMessages As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lbl_PlayEscalateMsg As System.Windows.Forms.Label
    Friend WithEvents lbl_LoBat_Time_2 As System.Windows.Forms.Label
    Friend WithEvents lblVMReset_2 As System.Windows.Forms.Label
    Friend WithEvents lblVoiceAlrtRec As System.Windows.Forms.Label
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
End Class
