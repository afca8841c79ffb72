Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'Label103
        '
        Me.Label103.Size = New System.Drawing.Size(13, 13)
        Me.Label103.TabIndex = 79
        Me.Label103.Text = "2"
        '
        'lblhz8
        '
        Me.lblhz8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz8.AutoSize = True
        Me.lblhz8.Location = New System.Drawing.Point(211, 109)
        Me.lblhz8.Name = "lblhz8"
        Me.lblhz8.Size = New System.Drawing.Size(20, 13)
        Me.lblhz8.TabIndex = 94
        Me.lblhz8.Text = "Hz"
        '
        'lblhz6
        '
        Me.lblhz6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz6.AutoSize = True
        Me.lblhz6.Location = New System.Drawing.Point(211, 43)
        Me.lblhz6.Name = "lblhz6"
        Me.lblhz6.Size = New System.Drawing.Size(20, 13)
        Me.lblhz6.TabIndex = 92
        Me.lblhz6.Text = "Hz"
        '
        'lblhz3
        '
        Me.lblhz3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz3.AutoSize = True
        Me.lblhz3.Location = New System.Drawing.Point(79, 109)
        Me.lblhz3.Name = "lblhz3"
        Me.lblhz3.Size = New System.Drawing.Size(20, 13)
        Me.lblhz3.TabIndex = 4
        Me.lblhz3.Text = "Hz"
        '
        'rtbIDCode2
        '
        Me.rtbIDCode2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode2.Location = New System.Drawing.Point(22, 72)
        Me.rtbIDCode2.MaxLength = 4
        Me.rtbIDCode2.Multiline = False
        Me.rtbIDCode2.Name = "rtbIDCode2"
        Me.rtbIDCode2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode2.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode2.TabIndex = 2
        Me.rtbIDCode2.Tag = "D|450|2110|"
        Me.rtbIDCode2.Text = ""
        '
        'rtbIDCode8
        '
        Me.rtbIDCode8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode8.Location = New System.Drawing.Point(154, 105)
        Me.rtbIDCode8.MaxLength = 4
        Me.rtbIDCode8.Multiline = False
        Me.rtbIDCode8.Name = "rtbIDCode8"
        Me.rtbIDCode8.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode8.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode8.TabIndex = 8
        Me.rtbIDCode8.Tag = "D|450|2110|"
        Me.rtbIDCode8.Text = ""
        '
        'Label98
        '
        Me.Label98.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(135, 76)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(13, 13)
        Me.Label98.TabIndex = 84
        Me.Label98.Text = "7"
        '
        'lblhz2
        '
        Me.lblhz2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz2.AutoSize = True
        Me.lblhz2.Location = New System.Drawing.Point(79, 76)
        Me.lblhz2.Name = "lblhz2"
        Me.lblhz2.Size = New System.Drawing.Size(20, 13)
        Me.lblhz2.TabIndex = 2
        Me.lblhz2.Text = "Hz"
        '
        'rtbIDCode7
        '
        Me.rtbIDCode7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode7.Location = New System.Drawing.Point(154, 72)
        Me.rtbIDCode7.MaxLength = 4
        Me.rtbIDCode7.Multiline = False
        Me.rtbIDCode7.Name = "rtbIDCode7"
        Me.rtbIDCode7.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode7.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode7.TabIndex = 7
        Me.rtbIDCode7.Tag = "D|450|2110|"
        Me.rtbIDCode7.Text = ""
        '
        'rtbIDCode3
        '
        Me.rtbIDCode3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode3.Location = New System.Drawing.Point(22, 105)
        Me.rtbIDCode3.MaxLength = 4
        Me.rtbIDCode3.Multiline = False
        Me.rtbIDCode3.Name = "rtbIDCode3"
        Me.rtbIDCode3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode3.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode3.TabIndex = 3
        Me.rtbIDCode3.Tag = "D|450|2110|"
        Me.rtbIDCode3.Text = ""
        '
        'lblhz7
        '
        Me.lblhz7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz7.AutoSize = True
        Me.lblhz7.Location = New System.Drawing.Point(211, 76)
        Me.lblhz7.Name = "lblhz7"
        Me.lblhz7.Size = New System.Drawing.Size(20, 13)
        Me.lblhz7.TabIndex = 93
        Me.lblhz7.Text = "Hz"
        '
        'cmdResetSelCall
        '
        Me.cmdResetSelCall.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdResetSelCall.Location = New System.Drawing.Point(88, 331)
        Me.cmdResetSelCall.Name = "cmdResetSelCall"
        Me.cmdResetSelCall.Size = New System.Drawing.Size(67, 23)
        Me.cmdResetSelCall.TabIndex = 2
        Me.cmdResetSelCall.Text = "Reset"
        '
        'Label110
        '
        Me.Label110.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(232, 278)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(0, 13)
        Me.Label110.TabIndex = 57
        '
        'gbMain_2
        '
        Me.gbMain_2.Controls.Add(Me.gbVoiceMessages_2)
        Me.gbMain_2.Controls.Add(Me.gbEscalateChannel)
        Me.gbMain_2.Controls.Add(Me.GroupBox2)
        Me.gbMain_2.Controls.Add(Me.gbFreq_2)
        Me.gbMain_2.Controls.Add(Me.gbMessageRepeat_2)
        Me.gbMain_2.Location = New System.Drawing.Point(3, 3)
        Me.gbMain_2.Name = "gbMain_2"
        Me.gbMain_2.Size = New System.Drawing.Size(765, 428)
        Me.gbMain_2.TabIndex = 57
        Me.gbMain_2.TabStop = False
        Me.gbMain_2.Visible = False
        '
        'gbVoiceMessages_2
        '
        Me.gbVoiceMessages_2.Controls.Add(Me.tlpVoiceMessages)
        Me.gbVoiceMessages_2.Location = New System.Drawing.Point(235, 301)
        Me.gbVoiceMessages_2.Name = "gbVoiceMessages_2"
        Me.gbVoiceMessages_2.Size = New System.Drawing.Size(531, 129)
        Me.gbVoiceMessages_2.TabIndex = 3
        Me.gbVoiceMessages_2.TabStop = False
        Me.gbVoiceMessages_2.Text = "Voice Messages"
        '
        'tlpVoiceMessages
        '
        Me.tlpVoiceMessages.ColumnCount = 5
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecordClosed1_2, 3, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecordOpen1_2, 4, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdPlayOpen1_2, 4, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.cmd_RecordEscalateMsg, 1, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.rtb_EscalateMsg, 1, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdRecLoBat_2, 2, 3)
        Me.tlpVoiceMessages.Controls.Add(Me.lbl_PlayEscalateMsg, 1, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.rtb_LoBat_Time_2, 2, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdPlayLoBat_2, 2, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.lbl_LoBat_Time_2, 2, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.lblVM_MaxRecTime, 0, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.lblVMReset_2, 4, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.lblVMAssist_2, 3, 0)
        Me.tlpVoiceMessages.Controls.Add(Me.rtbOpen_Time1_2, 4, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.rtbClosed_Time1_2, 3, 1)
        Me.tlpVoiceMessages.Controls.Add(Me.cmd_PlayEscalateMsg, 1, 2)
        Me.tlpVoiceMessages.Controls.Add(Me.cmdPlayClosed1_2, 3, 2)
        Me.tlpVoiceMessages.Location = New System.Drawing.Point(3, 16)
        Me.tlpVoiceMessages.Name = "tlpVoiceMessages"
        Me.tlpVoiceMessages.RowCount = 4
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpVoiceMessages.Size = New System.Drawing.Size(520, 111)
        Me.tlpVoiceMessages.TabIndex = 0
        '
        'cmdRecordClosed1_2
        '
        Me.cmdRecordClosed1_2.AccessibleDescription = "2"
        Me.cmdRecordClosed1_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecordClosed1_2.Location = New System.Drawing.Point(336, 86)
        Me.cmdRecordClosed1_2.Name = "cmdRecordClosed1_2"
        Me.cmdRecordClosed1_2.Size = New System.Drawing.Size(67, 20)
        Me.cmdRecordClosed1_2.TabIndex = 5
        Me.cmdRecordClosed1_2.Text = "Record"
        '
        'cmdRecordOpen1_2
        '
        Me.cmdRecordOpen1_2.AccessibleDescription = "1"
        Me.cmdRecordOpen1_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecordOpen1_2.Location = New System.Drawing.Point(436, 86)
        Me.cmdRecordOpen1_2.Name = "cmdRecordOpen1_2"
        Me.cmdRecordOpen1_2.Size = New System.Drawing.Size(67, 20)
        Me.cmdRecordOpen1_2.TabIndex = 7
        Me.cmdRecordOpen1_2.Text = "Record"
        '
        'cmdPlayOpen1_2
        '
        Me.cmdPlayOpen1_2.AccessibleDescription = "1"
        Me.cmdPlayOpen1_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPlayOpen1_2.Location = New System.Drawing.Point(436, 57)
        Me.cmdPlayOpen1_2.Name = "cmdPlayOpen1_2"
        Me.cmdPlayOpen1_2.Size = New System.Drawing.Size(67, 20)
        Me.cmdPlayOpen1_2.TabIndex = 6
        Me.cmdPlayOpen1_2.Text = "Play"
        '
        'cmd_RecordEscalateMsg
        '
        Me.cmd_RecordEscalateMsg.AccessibleDescription = "4"
        Me.cmd_RecordEscalateMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmd_RecordEscalateMsg.Location = New System.Drawing.Point(136, 85)
        Me.cmd_RecordEscalateMsg.Name = "cmd_RecordEscalateMsg"
        Me.cmd_RecordEscalateMsg.Size = New System.Drawing.Size(67, 21)
        Me.cmd_RecordEscalateMsg.TabIndex = 1
        Me.cmd_RecordEscalateMsg.Text = "Record"
        '
        'rtb_EscalateMsg
        '
        Me.rtb_EscalateMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtb_EscalateMsg.BackColor = System.Drawing.SystemColors.Window
        Me.rtb_EscalateMsg.Location = New System.Drawing.Point(133, 31)
        Me.rtb_EscalateMsg.Multiline = False
        Me.rtb_EscalateMsg.Name = "rtb_EscalateMsg"
        Me.rtb_EscalateMsg.ReadOnly = True
        Me.rtb_EscalateMsg.Size = New System.Drawing.Size(73, 18)
        Me.rtb_EscalateMsg.TabIndex = 92
        Me.rtb_EscalateMsg.TabStop = False
        Me.rtb_EscalateMsg.Text = ""
        '
        'cmdRecLoBat_2
        '
        Me.cmdRecLoBat_2.AccessibleDescription = "3"
        Me.cmdRecLoBat_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecLoBat_2.Location = New System.Drawing.Point(236, 85)
        Me.cmdRecLoBat_2.Name = "cmdRecLoBat_2"
        Me.cmdRecLoBat_2.Size = New System.Drawing.Size(67, 21)
        Me.cmdRecLoBat_2.TabIndex = 3
        Me.cmdRecLoBat_2.Text = "Record"
        '
        'lbl_PlayEscalateMsg
        '
        Me.lbl_PlayEscalateMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl_PlayEscalateMsg.AutoSize = True
        Me.lbl_PlayEscalateMsg.Location = New System.Drawing.Point(123, 7)
        Me.lbl_PlayEscalateMsg.Name = "lbl_PlayEscalateMsg"
        Me.lbl_PlayEscalateMsg.Size = New System.Drawing.Size(94, 13)
        Me.lbl_PlayEscalateMsg.TabIndex = 91
        Me.lbl_PlayEscalateMsg.Text = "Escalate Message"
        '
        'rtb_LoBat_Time_2
        '
        Me.rtb_LoBat_Time_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtb_LoBat_Time_2.BackColor = System.Drawing.SystemColors.Window
        Me.rtb_LoBat_Time_2.Location = New System.Drawing.Point(233, 31)
        Me.rtb_LoBat_Time_2.Multiline = False
        Me.rtb_LoBat_Time_2.Name = "rtb_LoBat_Time_2"
        Me.rtb_LoBat_Time_2.ReadOnly = True
        Me.rtb_LoBat_Time_2.Size = New System.Drawing.Size(73, 18)
        Me.rtb_LoBat_Time_2.TabIndex = 93
        Me.rtb_LoBat_Time_2.TabStop = False
        Me.rtb_LoBat_Time_2.Text = ""
        '
        'cmdPlayLoBat_2
        '
        Me.cmdPlayLoBat_2.AccessibleDescription = "3"
        Me.cmdPlayLoBat_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPlayLoBat_2.Location = New System.Drawing.Point(236, 57)
        Me.cmdPlayLoBat_2.Name = "cmdPlayLoBat_2"
        Me.cmdPlayLoBat_2.Size = New System.Drawing.Size(67, 21)
        Me.cmdPlayLoBat_2.TabIndex = 2
        Me.cmdPlayLoBat_2.Text = "Play"
        '
        'lbl_LoBat_Time_2
        '
        Me.lbl_LoBat_Time_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl_LoBat_Time_2.AutoSize = True
        Me.lbl_LoBat_Time_2.Location = New System.Drawing.Point(227, 7)
        Me.lbl_LoBat_Time_2.Name = "lbl_LoBat_Time_2"
        Me.lbl_LoBat_Time_2.Size = New System.Drawing.Size(86, 13)
        Me.lbl_LoBat_Time_2.TabIndex = 92
        Me.lbl_LoBat_Time_2.Text = "Battery Message"
        '
        'lblVM_MaxRecTime
        '
        Me.lblVM_MaxRecTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblVM_MaxRecTime.AutoSize = True
        Me.lblVM_MaxRecTime.Location = New System.Drawing.Point(7, 34)
        Me.lblVM_MaxRecTime.Name = "lblVM_MaxRecTime"
        Me.lblVM_MaxRecTime.Size = New System.Drawing.Size(106, 13)
        Me.lblVM_MaxRecTime.TabIndex = 94
        Me.lblVM_MaxRecTime.Text = "Maximum record time"
        '
        'lblVMReset_2
        '
        Me.lblVMReset_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblVMReset_2.AutoSize = True
        Me.lblVMReset_2.Location = New System.Drawing.Point(429, 7)
        Me.lblVMReset_2.Name = "lblVMReset_2"
        Me.lblVMReset_2.Size = New System.Drawing.Size(81, 13)
        Me.lblVMReset_2.TabIndex = 95
        Me.lblVMReset_2.Text = "Reset Message"
        '
        'lblVMAssist_2
        '
        Me.lblVMAssist_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblVMAssist_2.AutoSize = True
        Me.lblVMAssist_2.Location = New System.Drawing.Point(330, 7)
        Me.lblVMAssist_2.Name = "lblVMAssist_2"
        Me.lblVMAssist_2.Size = New System.Drawing.Size(80, 13)
        Me.lblVMAssist_2.TabIndex = 96
        Me.lblVMAssist_2.Text = "Assist Message"
        '
        'rtbOpen_Time1_2
        '
        Me.rtbOpen_Time1_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbOpen_Time1_2.BackColor = System.Drawing.SystemColors.Window
        Me.rtbOpen_Time1_2.Location = New System.Drawing.Point(433, 31)
        Me.rtbOpen_Time1_2.Multiline = False
        Me.rtbOpen_Time1_2.Name = "rtbOpen_Time1_2"
        Me.rtbOpen_Time1_2.ReadOnly = True
        Me.rtbOpen_Time1_2.Size = New System.Drawing.Size(73, 18)
        Me.rtbOpen_Time1_2.TabIndex = 97
        Me.rtbOpen_Time1_2.TabStop = False
        Me.rtbOpen_Time1_2.Text = ""
        '
        'rtbClosed_Time1_2
        '
        Me.rtbClosed_Time1_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbClosed_Time1_2.BackColor = System.Drawing.SystemColors.Window
        Me.rtbClosed_Time1_2.Location = New System.Drawing.Point(333, 31)
        Me.rtbClosed_Time1_2.Multiline = False
        Me.rtbClosed_Time1_2.Name = "rtbClosed_Time1_2"
        Me.rtbClosed_Time1_2.ReadOnly = True
        Me.rtbClosed_Time1_2.Size = New System.Drawing.Size(73, 18)
        Me.rtbClosed_Time1_2.TabIndex = 98
        Me.rtbClosed_Time1_2.TabStop = False
        Me.rtbClosed_Time1_2.Text = ""
        '
        'cmd_PlayEscalateMsg
        '
        Me.cmd_PlayEscalateMsg.AccessibleDescription = "4"
        Me.cmd_PlayEscalateMsg.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmd_PlayEscalateMsg.Location = New System.Drawing.Point(136, 57)
        Me.cmd_PlayEscalateMsg.Name = "cmd_PlayEscalateMsg"
        Me.cmd_PlayEscalateMsg.Size = New System.Drawing.Size(67, 21)
        Me.cmd_PlayEscalateMsg.TabIndex = 0
        Me.cmd_PlayEscalateMsg.Text = "Play"
        '
        'cmdPlayClosed1_2
        '
        Me.cmdPlayClosed1_2.AccessibleDescription = "2"
        Me.cmdPlayClosed1_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPlayClosed1_2.Location = New System.Drawing.Point(336, 57)
        Me.cmdPlayClosed1_2.Name = "cmdPlayClosed1_2"
        Me.cmdPlayClosed1_2.Size = New System.Drawing.Size(67, 20)
        Me.cmdPlayClosed1_2.TabIndex = 4
        Me.cmdPlayClosed1_2.Text = "Play"
        '
        'gbEscalateChannel
        '
        Me.gbEscalateChannel.Controls.Add(Me.chkWidebandINPUT_3)
        Me.gbEscalateChannel.Controls.Add(Me.Label30)
        Me.gbEscalateChannel.Controls.Add(Me.Label31)
        Me.gbEscalateChannel.Controls.Add(Me.Label32)
        Me.gbEscalateChannel.Controls.Add(Me.cmbTxFrqTable1_3)
        Me.gbEscalateChannel.Controls.Add(Me.cmbTxScc1_3)
        Me.gbEscalateChannel.Controls.Add(Me.chkQCEncodePol1_3)
        Me.gbEscalateChannel.Controls.Add(Me.Label33)
        Me.gbEscalateChannel.Controls.Add(Me.rtbTxFreq1_3)
        Me.gbEscalateChannel.Location = New System.Drawing.Point(3, 292)
        Me.gbEscalateChannel.Name = "gbEscalateChannel"
        Me.gbEscalateChannel.Size = New System.Drawing.Size(221, 123)
        Me.gbEscalateChannel.TabIndex = 4
        Me.gbEscalateChannel.TabStop = False
        Me.gbEscalateChannel.Text = "2nd Escalate Channel"
        '
        'chkWidebandINPUT_3
        '
        Me.chkWidebandINPUT_3.AutoSize = True
        Me.chkWidebandINPUT_3.Location = New System.Drawing.Point(5, 104)
        Me.chkWidebandINPUT_3.Name = "chkWidebandINPUT_3"
        Me.chkWidebandINPUT_3.Size = New System.Drawing.Size(75, 17)
        Me.chkWidebandINPUT_3.TabIndex = 3
        Me.chkWidebandINPUT_3.Text = "Wideband"
        Me.chkWidebandINPUT_3.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(2, 16)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(97, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Frequency Table #"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(1, 59)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(100, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Transmit Frequency"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(1, 81)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(91, 13)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "QC or DQC Code:"
        '
        'cmbTxFrqTable1_3
        '
        Me.cmbTxFrqTable1_3.FormattingEnabled = True
        Me.cmbTxFrqTable1_3.Location = New System.Drawing.Point(3, 31)
        Me.cmbTxFrqTable1_3.Name = "cmbTxFrqTable1_3"
        Me.cmbTxFrqTable1_3.Size = New System.Drawing.Size(213, 21)
        Me.cmbTxFrqTable1_3.TabIndex = 0
        '
        'cmbTxScc1_3
        '
        Me.cmbTxScc1_3.FormattingEnabled = True
        Me.cmbTxScc1_3.Items.AddRange(New Object() {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbTxScc1_3.Location = New System.Drawing.Point(104, 77)
        Me.cmbTxScc1_3.Name = "cmbTxScc1_3"
        Me.cmbTxScc1_3.Size = New System.Drawing.Size(94, 21)
        Me.cmbTxScc1_3.TabIndex = 2
        '
        'chkQCEncodePol1_3
        '
        Me.chkQCEncodePol1_3.AutoSize = True
        Me.chkQCEncodePol1_3.Location = New System.Drawing.Point(103, 104)
        Me.chkQCEncodePol1_3.Name = "chkQCEncodePol1_3"
        Me.chkQCEncodePol1_3.Size = New System.Drawing.Size(79, 17)
        Me.chkQCEncodePol1_3.TabIndex = 4
        Me.chkQCEncodePol1_3.Text = "DQC Invert"
        Me.chkQCEncodePol1_3.UseVisualStyleBackColor = True
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(199, 81)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(20, 13)
        Me.Label33.TabIndex = 4
        Me.Label33.Text = "Hz"
        '
        'rtbTxFreq1_3
        '
        Me.rtbTxFreq1_3.Location = New System.Drawing.Point(104, 54)
        Me.rtbTxFreq1_3.Multiline = False
        Me.rtbTxFreq1_3.Name = "rtbTxFreq1_3"
        Me.rtbTxFreq1_3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTxFreq1_3.Size = New System.Drawing.Size(90, 20)
        Me.rtbTxFreq1_3.TabIndex = 1
        Me.rtbTxFreq1_3.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.pnlANISecondChannel)
        Me.GroupBox2.Controls.Add(Me.rbDTMF1_2)
        Me.GroupBox2.Controls.Add(Me.rbSelcall1_2)
        Me.GroupBox2.Controls.Add(Me.rbANINone1_2)
        Me.GroupBox2.Controls.Add(Me.flpANI_2)
        Me.GroupBox2.Location = New System.Drawing.Point(235, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(534, 115)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ANI"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Radio Channel ANI"
        '
        'pnlANISecondChannel
        '
        Me.pnlANISecondChannel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlANISecondChannel.Controls.Add(Me.Label35)
        Me.pnlANISecondChannel.Controls.Add(Me.rbDTMF_ESC)
        Me.pnlANISecondChannel.Controls.Add(Me.rbSelcall_ESC)
        Me.pnlANISecondChannel.Controls.Add(Me.rbANINoneESC)
        Me.pnlANISecondChannel.Controls.Add(Me.FlowLayoutPanel2)
        Me.pnlANISecondChannel.Location = New System.Drawing.Point(3, 57)
        Me.pnlANISecondChannel.Name = "pnlANISecondChannel"
        Me.pnlANISecondChannel.Size = New System.Drawing.Size(524, 56)
        Me.pnlANISecondChannel.TabIndex = 4
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 12)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(132, 13)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "2nd Escalate Channel ANI"
        '
        'rbDTMF_ESC
        '
        Me.rbDTMF_ESC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbDTMF_ESC.AutoSize = True
        Me.rbDTMF_ESC.Location = New System.Drawing.Point(263, 10)
        Me.rbDTMF_ESC.Name = "rbDTMF_ESC"
        Me.rbDTMF_ESC.Size = New System.Drawing.Size(55, 17)
        Me.rbDTMF_ESC.TabIndex = 5
        Me.rbDTMF_ESC.TabStop = True
        Me.rbDTMF_ESC.Text = "DTMF"
        Me.rbDTMF_ESC.UseVisualStyleBackColor = True
        '
        'rbSelcall_ESC
        '
        Me.rbSelcall_ESC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbSelcall_ESC.AutoSize = True
        Me.rbSelcall_ESC.Location = New System.Drawing.Point(325, 10)
        Me.rbSelcall_ESC.Name = "rbSelcall_ESC"
        Me.rbSelcall_ESC.Size = New System.Drawing.Size(56, 17)
        Me.rbSelcall_ESC.TabIndex = 6
        Me.rbSelcall_ESC.TabStop = True
        Me.rbSelcall_ESC.Text = "Selcall"
        Me.rbSelcall_ESC.UseVisualStyleBackColor = True
        '
        'rbANINoneESC
        '
        Me.rbANINoneESC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbANINoneESC.AutoSize = True
        Me.rbANINoneESC.Location = New System.Drawing.Point(205, 10)
        Me.rbANINoneESC.Name = "rbANINoneESC"
        Me.rbANINoneESC.Size = New System.Drawing.Size(51, 17)
        Me.rbANINoneESC.TabIndex = 4
        Me.rbANINoneESC.TabStop = True
        Me.rbANINoneESC.Text = "None"
        Me.rbANINoneESC.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlDTMF_ESC)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnlANINoneESC)
        Me.FlowLayoutPanel2.Controls.Add(Me.pnllSelcall_ESC)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(404, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(120, 53)
        Me.FlowLayoutPanel2.TabIndex = 7
        '
        'pnlDTMF_ESC
        '
        Me.pnlDTMF_ESC.Controls.Add(Me.Label13)
        Me.pnlDTMF_ESC.Controls.Add(Me.rtbDTMF_ESC)
        Me.pnlDTMF_ESC.Location = New System.Drawing.Point(3, 3)
        Me.pnlDTMF_ESC.Name = "pnlDTMF_ESC"
        Me.pnlDTMF_ESC.Size = New System.Drawing.Size(110, 47)
        Me.pnlDTMF_ESC.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(89, 13)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Enter 3 to 9 digits"
        '
        'rtbDTMF_ESC
        '
        Me.rtbDTMF_ESC.Location = New System.Drawing.Point(3, 3)
        Me.rtbDTMF_ESC.MaxLength = 9
        Me.rtbDTMF_ESC.Multiline = False
        Me.rtbDTMF_ESC.Name = "rtbDTMF_ESC"
        Me.rtbDTMF_ESC.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMF_ESC.Size = New System.Drawing.Size(105, 20)
        Me.rtbDTMF_ESC.TabIndex = 0
        Me.rtbDTMF_ESC.Tag = ""
        Me.rtbDTMF_ESC.Text = ""
        '
        'pnlANINoneESC
        '
        Me.pnlANINoneESC.Controls.Add(Me.RichTextBox2)
        Me.pnlANINoneESC.Location = New System.Drawing.Point(3, 56)
        Me.pnlANINoneESC.Name = "pnlANINoneESC"
        Me.pnlANINoneESC.Size = New System.Drawing.Size(110, 47)
        Me.pnlANINoneESC.TabIndex = 0
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Enabled = False
        Me.RichTextBox2.Location = New System.Drawing.Point(3, 3)
        Me.RichTextBox2.Multiline = False
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox2.Size = New System.Drawing.Size(105, 20)
        Me.RichTextBox2.TabIndex = 0
        Me.RichTextBox2.Tag = ""
        Me.RichTextBox2.Text = ""
        '
        'pnllSelcall_ESC
        '
        Me.pnllSelcall_ESC.Controls.Add(Me.rtbSelcall_ESC)
        Me.pnllSelcall_ESC.Controls.Add(Me.Label34)
        Me.pnllSelcall_ESC.Location = New System.Drawing.Point(3, 109)
        Me.pnllSelcall_ESC.Name = "pnllSelcall_ESC"
        Me.pnllSelcall_ESC.Size = New System.Drawing.Size(110, 47)
        Me.pnllSelcall_ESC.TabIndex = 84
        '
        'rtbSelcall_ESC
        '
        Me.rtbSelcall_ESC.Location = New System.Drawing.Point(3, 3)
        Me.rtbSelcall_ESC.MaxLength = 7
        Me.rtbSelcall_ESC.Multiline = False
        Me.rtbSelcall_ESC.Name = "rtbSelcall_ESC"
        Me.rtbSelcall_ESC.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSelcall_ESC.Size = New System.Drawing.Size(105, 20)
        Me.rtbSelcall_ESC.TabIndex = 81
        Me.rtbSelcall_ESC.Tag = ""
        Me.rtbSelcall_ESC.Text = ""
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(15, 27)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(89, 13)
        Me.Label34.TabIndex = 14
        Me.Label34.Text = "Enter 3 to 7 digits"
        '
        'rbDTMF1_2
        '
        Me.rbDTMF1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbDTMF1_2.AutoSize = True
        Me.rbDTMF1_2.Location = New System.Drawing.Point(266, 10)
        Me.rbDTMF1_2.Name = "rbDTMF1_2"
        Me.rbDTMF1_2.Size = New System.Drawing.Size(55, 17)
        Me.rbDTMF1_2.TabIndex = 1
        Me.rbDTMF1_2.TabStop = True
        Me.rbDTMF1_2.Text = "DTMF"
        Me.rbDTMF1_2.UseVisualStyleBackColor = True
        '
        'rbSelcall1_2
        '
        Me.rbSelcall1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbSelcall1_2.AutoSize = True
        Me.rbSelcall1_2.Location = New System.Drawing.Point(327, 10)
        Me.rbSelcall1_2.Name = "rbSelcall1_2"
        Me.rbSelcall1_2.Size = New System.Drawing.Size(56, 17)
        Me.rbSelcall1_2.TabIndex = 2
        Me.rbSelcall1_2.TabStop = True
        Me.rbSelcall1_2.Text = "Selcall"
        Me.rbSelcall1_2.UseVisualStyleBackColor = True
        '
        'rbANINone1_2
        '
        Me.rbANINone1_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbANINone1_2.AutoSize = True
        Me.rbANINone1_2.Location = New System.Drawing.Point(209, 10)
        Me.rbANINone1_2.Name = "rbANINone1_2"
        Me.rbANINone1_2.Size = New System.Drawing.Size(51, 17)
        Me.rbANINone1_2.TabIndex = 0
        Me.rbANINone1_2.TabStop = True
        Me.rbANINone1_2.Text = "None"
        Me.rbANINone1_2.UseVisualStyleBackColor = True
        '
        'flpANI_2
        '
        Me.flpANI_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flpANI_2.Controls.Add(Me.pnlANINone1_2)
        Me.flpANI_2.Controls.Add(Me.pnllSelcall_1cl_2)
        Me.flpANI_2.Controls.Add(Me.pnlDTMF_1cl_2)
        Me.flpANI_2.Location = New System.Drawing.Point(408, 3)
        Me.flpANI_2.Name = "flpANI_2"
        Me.flpANI_2.Size = New System.Drawing.Size(120, 53)
        Me.flpANI_2.TabIndex = 3
        '
        'pnlANINone1_2
        '
        Me.pnlANINone1_2.Controls.Add(Me.rtbANINone1_2)
        Me.pnlANINone1_2.Location = New System.Drawing.Point(3, 3)
        Me.pnlANINone1_2.Name = "pnlANINone1_2"
        Me.pnlANINone1_2.Size = New System.Drawing.Size(110, 47)
        Me.pnlANINone1_2.TabIndex = 0
        '
        'rtbANINone1_2
        '
        Me.rtbANINone1_2.Enabled = False
        Me.rtbANINone1_2.Location = New System.Drawing.Point(3, 3)
        Me.rtbANINone1_2.Multiline = False
        Me.rtbANINone1_2.Name = "rtbANINone1_2"
        Me.rtbANINone1_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbANINone1_2.Size = New System.Drawing.Size(105, 20)
        Me.rtbANINone1_2.TabIndex = 0
        Me.rtbANINone1_2.Tag = ""
        Me.rtbANINone1_2.Text = ""
        '
        'pnllSelcall_1cl_2
        '
        Me.pnllSelcall_1cl_2.Controls.Add(Me.rtbSelcall_1cl_2)
        Me.pnllSelcall_1cl_2.Controls.Add(Me.lblSelcall_1cl_2)
        Me.pnllSelcall_1cl_2.Location = New System.Drawing.Point(3, 56)
        Me.pnllSelcall_1cl_2.Name = "pnllSelcall_1cl_2"
        Me.pnllSelcall_1cl_2.Size = New System.Drawing.Size(110, 47)
        Me.pnllSelcall_1cl_2.TabIndex = 84
        '
        'rtbSelcall_1cl_2
        '
        Me.rtbSelcall_1cl_2.Location = New System.Drawing.Point(3, 3)
        Me.rtbSelcall_1cl_2.MaxLength = 7
        Me.rtbSelcall_1cl_2.Multiline = False
        Me.rtbSelcall_1cl_2.Name = "rtbSelcall_1cl_2"
        Me.rtbSelcall_1cl_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSelcall_1cl_2.Size = New System.Drawing.Size(105, 20)
        Me.rtbSelcall_1cl_2.TabIndex = 81
        Me.rtbSelcall_1cl_2.Tag = ""
        Me.rtbSelcall_1cl_2.Text = ""
        '
        'lblSelcall_1cl_2
        '
        Me.lblSelcall_1cl_2.AutoSize = True
        Me.lblSelcall_1cl_2.Location = New System.Drawing.Point(15, 27)
        Me.lblSelcall_1cl_2.Name = "lblSelcall_1cl_2"
        Me.lblSelcall_1cl_2.Size = New System.Drawing.Size(89, 13)
        Me.lblSelcall_1cl_2.TabIndex = 14
        Me.lblSelcall_1cl_2.Text = "Enter 3 to 7 digits"
        '
        'pnlDTMF_1cl_2
        '
        Me.pnlDTMF_1cl_2.Controls.Add(Me.rtbDTMF_1cl_2)
        Me.pnlDTMF_1cl_2.Controls.Add(Me.lblDTMF_1cl_2)
        Me.pnlDTMF_1cl_2.Location = New System.Drawing.Point(3, 109)
        Me.pnlDTMF_1cl_2.Name = "pnlDTMF_1cl_2"
        Me.pnlDTMF_1cl_2.Size = New System.Drawing.Size(110, 47)
        Me.pnlDTMF_1cl_2.TabIndex = 0
        '
        'rtbDTMF_1cl_2
        '
        Me.rtbDTMF_1cl_2.Location = New System.Drawing.Point(3, 3)
        Me.rtbDTMF_1cl_2.MaxLength = 9
        Me.rtbDTMF_1cl_2.Multiline = False
        Me.rtbDTMF_1cl_2.Name = "rtbDTMF_1cl_2"
        Me.rtbDTMF_1cl_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMF_1cl_2.Size = New System.Drawing.Size(105, 20)
        Me.rtbDTMF_1cl_2.TabIndex = 0
        Me.rtbDTMF_1cl_2.Tag = ""
        Me.rtbDTMF_1cl_2.Text = ""
        '
        'lblDTMF_1cl_2
        '
        Me.lblDTMF_1cl_2.AutoSize = True
        Me.lblDTMF_1cl_2.Location = New System.Drawing.Point(15, 27)
        Me.lblDTMF_1cl_2.Name = "lblDTMF_1cl_2"
        Me.lblDTMF_1cl_2.Size = New System.Drawing.Size(89, 13)
        Me.lblDTMF_1cl_2.TabIndex = 12
        Me.lblDTMF_1cl_2.Text = "Enter 3 to 9 digits"
        '
        'gbFreq_2
        '
        Me.gbFreq_2.Controls.Add(Me.GroupBox8)
        Me.gbFreq_2.Controls.Add(Me.chkEscalateEn)
        Me.gbFreq_2.Controls.Add(Me.chkPressNHoldRes_2)
        Me.gbFreq_2.Controls.Add(Me.chkPTTProgEn)
        Me.gbFreq_2.Controls.Add(Me.lblMsgDlyTX_2)
        Me.gbFreq_2.Controls.Add(Me.lblsec_2)
        Me.gbFreq_2.Controls.Add(Me.chkLBFAFB_2)
        Me.gbFreq_2.Controls.Add(Me.chkWidebandINPUT_2)
        Me.gbFreq_2.Controls.Add(Me.lblTblFreq_2)
        Me.gbFreq_2.Controls.Add(Me.lblTX_Freq_2)
        Me.gbFreq_2.Controls.Add(Me.lblQC_2)
        Me.gbFreq_2.Controls.Add(Me.cmbTxFrqTable1_2)
        Me.gbFreq_2.Controls.Add(Me.cmbTxScc1_2)
        Me.gbFreq_2.Controls.Add(Me.chkQCEncodePol1_2)
        Me.gbFreq_2.Controls.Add(Me.lblHz_2)
        Me.gbFreq_2.Controls.Add(Me.rtbTxFreq1_2)
        Me.gbFreq_2.Controls.Add(Me.rtbMsgDlyTX_2)
        Me.gbFreq_2.Location = New System.Drawing.Point(3, 5)
        Me.gbFreq_2.Name = "gbFreq_2"
        Me.gbFreq_2.Size = New System.Drawing.Size(222, 276)
        Me.gbFreq_2.TabIndex = 0
        Me.gbFreq_2.TabStop = False
        Me.gbFreq_2.Text = "Radio Operation"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkShortAlertTone1_2)
        Me.GroupBox8.Controls.Add(Me.pnlAlertTone_2)
        Me.GroupBox8.Controls.Add(Me.chkTXAlertTone1_2)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 115)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(219, 48)
        Me.GroupBox8.TabIndex = 83
        Me.GroupBox8.TabStop = False
        '
        'chkShortAlertTone1_2
        '
        Me.chkShortAlertTone1_2.AutoSize = True
        Me.chkShortAlertTone1_2.Location = New System.Drawing.Point(2, 29)
        Me.chkShortAlertTone1_2.Name = "chkShortAlertTone1_2"
        Me.chkShortAlertTone1_2.Size = New System.Drawing.Size(103, 17)
        Me.chkShortAlertTone1_2.TabIndex = 2
        Me.chkShortAlertTone1_2.Text = "Short Alert Tone"
        Me.chkShortAlertTone1_2.UseVisualStyleBackColor = True
        '
        'pnlAlertTone_2
        '
        Me.pnlAlertTone_2.Controls.Add(Me.rbAlertToneLow_2)
        Me.pnlAlertTone_2.Controls.Add(Me.rbAlertToneHigh_2)
        Me.pnlAlertTone_2.Location = New System.Drawing.Point(106, 4)
        Me.pnlAlertTone_2.Name = "pnlAlertTone_2"
        Me.pnlAlertTone_2.Size = New System.Drawing.Size(110, 24)
        Me.pnlAlertTone_2.TabIndex = 1
        '
        'rbAlertToneLow_2
        '
        Me.rbAlertToneLow_2.AutoSize = True
        Me.rbAlertToneLow_2.Location = New System.Drawing.Point(61, 3)
        Me.rbAlertToneLow_2.Name = "rbAlertToneLow_2"
        Me.rbAlertToneLow_2.Size = New System.Drawing.Size(45, 17)
        Me.rbAlertToneLow_2.TabIndex = 1
        Me.rbAlertToneLow_2.TabStop = True
        Me.rbAlertToneLow_2.Text = "Low"
        Me.rbAlertToneLow_2.UseVisualStyleBackColor = True
        '
        'rbAlertToneHigh_2
        '
        Me.rbAlertToneHigh_2.AutoSize = True
        Me.rbAlertToneHigh_2.Location = New System.Drawing.Point(5, 3)
        Me.rbAlertToneHigh_2.Name = "rbAlertToneHigh_2"
        Me.rbAlertToneHigh_2.Size = New System.Drawing.Size(47, 17)
        Me.rbAlertToneHigh_2.TabIndex = 0
        Me.rbAlertToneHigh_2.TabStop = True
        Me.rbAlertToneHigh_2.Text = "High"
        Me.rbAlertToneHigh_2.UseVisualStyleBackColor = True
        '
        'chkTXAlertTone1_2
        '
        Me.chkTXAlertTone1_2.AutoSize = True
        Me.chkTXAlertTone1_2.Location = New System.Drawing.Point(2, 8)
        Me.chkTXAlertTone1_2.Name = "chkTXAlertTone1_2"
        Me.chkTXAlertTone1_2.Size = New System.Drawing.Size(92, 17)
        Me.chkTXAlertTone1_2.TabIndex = 0
        Me.chkTXAlertTone1_2.Text = "TX Alert Tone"
        Me.chkTXAlertTone1_2.UseVisualStyleBackColor = True
        '
        'chkEscalateEn
        '
        Me.chkEscalateEn.Location = New System.Drawing.Point(4, 254)
        Me.chkEscalateEn.Name = "chkEscalateEn"
        Me.chkEscalateEn.Size = New System.Drawing.Size(163, 17)
        Me.chkEscalateEn.TabIndex = 82
        Me.chkEscalateEn.Text = "2nd Escalate Channel"
        Me.chkEscalateEn.UseVisualStyleBackColor = True
        '
        'chkPressNHoldRes_2
        '
        Me.chkPressNHoldRes_2.Location = New System.Drawing.Point(5, 190)
        Me.chkPressNHoldRes_2.Name = "chkPressNHoldRes_2"
        Me.chkPressNHoldRes_2.Size = New System.Drawing.Size(131, 19)
        Me.chkPressNHoldRes_2.TabIndex = 7
        Me.chkPressNHoldRes_2.Text = "Press and Hold Reset"
        Me.chkPressNHoldRes_2.UseVisualStyleBackColor = True
        '
        'chkPTTProgEn
        '
        Me.chkPTTProgEn.Location = New System.Drawing.Point(5, 213)
        Me.chkPTTProgEn.Name = "chkPTTProgEn"
        Me.chkPTTProgEn.Size = New System.Drawing.Size(163, 17)
        Me.chkPTTProgEn.TabIndex = 8
        Me.chkPTTProgEn.Text = "Field Programming Enable"
        Me.chkPTTProgEn.UseVisualStyleBackColor = True
        '
        'lblMsgDlyTX_2
        '
        Me.lblMsgDlyTX_2.Location = New System.Drawing.Point(2, 232)
        Me.lblMsgDlyTX_2.Name = "lblMsgDlyTX_2"
        Me.lblMsgDlyTX_2.Size = New System.Drawing.Size(112, 13)
        Me.lblMsgDlyTX_2.TabIndex = 8
        Me.lblMsgDlyTX_2.Text = "Message Delay on TX"
        '
        'lblsec_2
        '
        Me.lblsec_2.AutoSize = True
        Me.lblsec_2.Location = New System.Drawing.Point(172, 232)
        Me.lblsec_2.Name = "lblsec_2"
        Me.lblsec_2.Size = New System.Drawing.Size(27, 13)
        Me.lblsec_2.TabIndex = 81
        Me.lblsec_2.Text = "sec."
        '
        'chkLBFAFB_2
        '
        Me.chkLBFAFB_2.Location = New System.Drawing.Point(5, 169)
        Me.chkLBFAFB_2.Name = "chkLBFAFB_2"
        Me.chkLBFAFB_2.Size = New System.Drawing.Size(163, 17)
        Me.chkLBFAFB_2.TabIndex = 6
        Me.chkLBFAFB_2.Text = "Low Battery Message"
        Me.chkLBFAFB_2.UseVisualStyleBackColor = True
        '
        'chkWidebandINPUT_2
        '
        Me.chkWidebandINPUT_2.AutoSize = True
        Me.chkWidebandINPUT_2.Location = New System.Drawing.Point(5, 99)
        Me.chkWidebandINPUT_2.Name = "chkWidebandINPUT_2"
        Me.chkWidebandINPUT_2.Size = New System.Drawing.Size(75, 17)
        Me.chkWidebandINPUT_2.TabIndex = 3
        Me.chkWidebandINPUT_2.Text = "Wideband"
        Me.chkWidebandINPUT_2.UseVisualStyleBackColor = True
        '
        'lblTblFreq_2
        '
        Me.lblTblFreq_2.AutoSize = True
        Me.lblTblFreq_2.Location = New System.Drawing.Point(2, 14)
        Me.lblTblFreq_2.Name = "lblTblFreq_2"
        Me.lblTblFreq_2.Size = New System.Drawing.Size(97, 13)
        Me.lblTblFreq_2.TabIndex = 0
        Me.lblTblFreq_2.Text = "Frequency Table #"
        '
        'lblTX_Freq_2
        '
        Me.lblTX_Freq_2.AutoSize = True
        Me.lblTX_Freq_2.Location = New System.Drawing.Point(1, 57)
        Me.lblTX_Freq_2.Name = "lblTX_Freq_2"
        Me.lblTX_Freq_2.Size = New System.Drawing.Size(100, 13)
        Me.lblTX_Freq_2.TabIndex = 1
        Me.lblTX_Freq_2.Text = "Transmit Frequency"
        '
        'lblQC_2
        '
        Me.lblQC_2.AutoSize = True
        Me.lblQC_2.Location = New System.Drawing.Point(1, 79)
        Me.lblQC_2.Name = "lblQC_2"
        Me.lblQC_2.Size = New System.Drawing.Size(91, 13)
        Me.lblQC_2.TabIndex = 2
        Me.lblQC_2.Text = "QC or DQC Code:"
        '
        'cmbTxFrqTable1_2
        '
        Me.cmbTxFrqTable1_2.FormattingEnabled = True
        Me.cmbTxFrqTable1_2.Location = New System.Drawing.Point(5, 27)
        Me.cmbTxFrqTable1_2.Name = "cmbTxFrqTable1_2"
        Me.cmbTxFrqTable1_2.Size = New System.Drawing.Size(213, 21)
        Me.cmbTxFrqTable1_2.TabIndex = 0
        '
        'cmbTxScc1_2
        '
        Me.cmbTxScc1_2.FormattingEnabled = True
    End Sub
End Class
