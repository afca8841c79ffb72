Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        '
        'rtbLowPwr
        '
        Me.rtbLowPwr.Location = New System.Drawing.Point(232, 8)
        Me.rtbLowPwr.MaxLength = 4
        Me.rtbLowPwr.Name = "rtbLowPwr"
        Me.rtbLowPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbLowPwr.Size = New System.Drawing.Size(33, 20)
        Me.rtbLowPwr.TabIndex = 10000
        Me.rtbLowPwr.Tag = ""
        Me.rtbLowPwr.Text = "34"
        '
        'rtbHighPwr
        '
        Me.rtbHighPwr.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbHighPwr.Enabled = False
        Me.rtbHighPwr.Location = New System.Drawing.Point(232, 45)
        Me.rtbHighPwr.MaxLength = 4
        Me.rtbHighPwr.Name = "rtbHighPwr"
        Me.rtbHighPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHighPwr.Size = New System.Drawing.Size(33, 20)
        Me.rtbHighPwr.TabIndex = 10001
        Me.rtbHighPwr.Tag = ""
        Me.rtbHighPwr.Text = "34"
        Me.rtbHighPwr.Visible = False
        '
        'rtbLowPwrBal
        '
        Me.rtbLowPwrBal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbLowPwrBal.Enabled = False
        Me.rtbLowPwrBal.Location = New System.Drawing.Point(232, 82)
        Me.rtbLowPwrBal.MaxLength = 4
        Me.rtbLowPwrBal.Name = "rtbLowPwrBal"
        Me.rtbLowPwrBal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbLowPwrBal.Size = New System.Drawing.Size(33, 20)
        Me.rtbLowPwrBal.TabIndex = 10002
        Me.rtbLowPwrBal.Tag = ""
        Me.rtbLowPwrBal.Text = "34"
        Me.rtbLowPwrBal.Visible = False
        '
        'rtbHighPwrBal
        '
        Me.rtbHighPwrBal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbHighPwrBal.Enabled = False
        Me.rtbHighPwrBal.Location = New System.Drawing.Point(232, 119)
        Me.rtbHighPwrBal.MaxLength = 4
        Me.rtbHighPwrBal.Name = "rtbHighPwrBal"
        Me.rtbHighPwrBal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHighPwrBal.Size = New System.Drawing.Size(33, 20)
        Me.rtbHighPwrBal.TabIndex = 10003
        Me.rtbHighPwrBal.Tag = ""
        Me.rtbHighPwrBal.Text = "34"
        Me.rtbHighPwrBal.Visible = False
        '
        'pnlStatus
        '
        Me.pnlStatus.Controls.Add(Me.Panel1)
        Me.pnlStatus.Location = New System.Drawing.Point(3, 22)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(787, 467)
        Me.pnlStatus.TabIndex = 0
        Me.pnlStatus.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelStatus2)
        Me.Panel1.Controls.Add(Me.LabelStatus)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Location = New System.Drawing.Point(8, 321)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(769, 134)
        Me.Panel1.TabIndex = 20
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
        Me.ProgressBar1.Size = New System.Drawing.Size(726, 41)
        Me.ProgressBar1.TabIndex = 17
        '
        'rtbCustID
        '
        Me.rtbCustID.DetectUrls = False
        Me.rtbCustID.Enabled = False
        Me.rtbCustID.Location = New System.Drawing.Point(405, 24)
        Me.rtbCustID.MaxLength = 34
        Me.rtbCustID.Multiline = False
        Me.rtbCustID.Name = "rtbCustID"
        Me.rtbCustID.Size = New System.Drawing.Size(360, 22)
        Me.rtbCustID.TabIndex = 58
        Me.rtbCustID.Text = ""
        Me.rtbCustID.WordWrap = False
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.SystemColors.Control
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModel.Location = New System.Drawing.Point(11, 27)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 10012
        Me.lblModel.Text = "Model:"
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadBufferSize = 15000
        '
        'tlpOK_Cancel
        '
        Me.tlpOK_Cancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.tlpOK_Cancel.ColumnCount = 2
        Me.tlpOK_Cancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOK_Cancel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOK_Cancel.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.tlpOK_Cancel.Controls.Add(Me.OK_Button, 0, 0)
        Me.tlpOK_Cancel.Location = New System.Drawing.Point(318, 469)
        Me.tlpOK_Cancel.Name = "tlpOK_Cancel"
        Me.tlpOK_Cancel.RowCount = 1
        Me.tlpOK_Cancel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpOK_Cancel.Size = New System.Drawing.Size(146, 29)
        Me.tlpOK_Cancel.TabIndex = 61
        Me.tlpOK_Cancel.Visible = False
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "&Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "&OK"
        '
        'MenuStripMain
        '
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmRadio, Me.tsmEdit, Me.tsmHelp})
        Me.MenuStripMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.Size = New System.Drawing.Size(794, 24)
        Me.MenuStripMain.TabIndex = 62
        Me.MenuStripMain.Text = "MenuStrip1"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFileOpen, Me.tsmFileSave, Me.ToolStripSeparator1, Me.tsmPrintPreview, Me.tsmPrint, Me.ToolStripSeparator2, Me.tsmQuit})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(37, 20)
        Me.tsmFile.Text = "File"
        '
        'tsmFileOpen
        '
        Me.tsmFileOpen.Name = "tsmFileOpen"
        Me.tsmFileOpen.Size = New System.Drawing.Size(143, 22)
        Me.tsmFileOpen.Text = "Open"
        '
        'tsmFileSave
        '
        Me.tsmFileSave.Enabled = False
        Me.tsmFileSave.Name = "tsmFileSave"
        Me.tsmFileSave.Size = New System.Drawing.Size(143, 22)
        Me.tsmFileSave.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(140, 6)
        '
        'tsmPrintPreview
        '
        Me.tsmPrintPreview.Enabled = False
        Me.tsmPrintPreview.Name = "tsmPrintPreview"
        Me.tsmPrintPreview.Size = New System.Drawing.Size(143, 22)
        Me.tsmPrintPreview.Text = "Print Preview"
        '
        'tsmPrint
        '
        Me.tsmPrint.Enabled = False
        Me.tsmPrint.Name = "tsmPrint"
        Me.tsmPrint.Size = New System.Drawing.Size(143, 22)
        Me.tsmPrint.Text = "Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(140, 6)
        '
        'tsmQuit
        '
        Me.tsmQuit.Name = "tsmQuit"
        Me.tsmQuit.Size = New System.Drawing.Size(143, 22)
        Me.tsmQuit.Text = "Quit"
        '
        'tsmRadio
        '
        Me.tsmRadio.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmReadRadio, Me.tsmProgramRadio, Me.ToolStripSeparator3, Me.tsmTerminalMode, Me.tsmUpgradeFirmware})
        Me.tsmRadio.Name = "tsmRadio"
        Me.tsmRadio.Size = New System.Drawing.Size(49, 20)
        Me.tsmRadio.Text = "Radio"
        '
        'tsmReadRadio
        '
        Me.tsmReadRadio.Enabled = False
        Me.tsmReadRadio.Name = "tsmReadRadio"
        Me.tsmReadRadio.Size = New System.Drawing.Size(171, 22)
        Me.tsmReadRadio.Text = "Read Radio"
        '
        'tsmProgramRadio
        '
        Me.tsmProgramRadio.Enabled = False
        Me.tsmProgramRadio.Name = "tsmProgramRadio"
        Me.tsmProgramRadio.Size = New System.Drawing.Size(171, 22)
        Me.tsmProgramRadio.Text = "Program Radio"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(168, 6)
        '
        'tsmTerminalMode
        '
        Me.tsmTerminalMode.Enabled = False
        Me.tsmTerminalMode.Name = "tsmTerminalMode"
        Me.tsmTerminalMode.Size = New System.Drawing.Size(171, 22)
        Me.tsmTerminalMode.Text = "Terminal Mode"
        Me.tsmTerminalMode.Visible = False
        '
        'tsmUpgradeFirmware
        '
        Me.tsmUpgradeFirmware.Enabled = False
        Me.tsmUpgradeFirmware.Name = "tsmUpgradeFirmware"
        Me.tsmUpgradeFirmware.Size = New System.Drawing.Size(171, 22)
        Me.tsmUpgradeFirmware.Text = "Upgrade Firmware"
        '
        'tsmEdit
        '
        Me.tsmEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadioPersonalityToolStripMenuItem, Me.tsmProgramID, Me.tsmSelcallFrequencyTablle, Me.ToolStripSeparator5, Me.QUARINORToolStripMenuItem, Me.Input1ToolStripMenuItem, Me.Input2ToolStripMenuItem, Me.Input3ToolStripMenuItem, Me.Input4ToolStripMenuItem, Me.ToolStripSeparator4, Me.tsmTuneRaido})
        Me.tsmEdit.Name = "tsmEdit"
        Me.tsmEdit.Size = New System.Drawing.Size(39, 20)
        Me.tsmEdit.Text = "Edit"
        '
        'RadioPersonalityToolStripMenuItem
        '
        Me.RadioPersonalityToolStripMenuItem.Enabled = False
        Me.RadioPersonalityToolStripMenuItem.Name = "RadioPersonalityToolStripMenuItem"
        Me.RadioPersonalityToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.RadioPersonalityToolStripMenuItem.Text = "Radio Personality"
        Me.RadioPersonalityToolStripMenuItem.Visible = False
        '
        'tsmProgramID
        '
        Me.tsmProgramID.Enabled = False
        Me.tsmProgramID.Name = "tsmProgramID"
        Me.tsmProgramID.Size = New System.Drawing.Size(195, 22)
        Me.tsmProgramID.Text = "Program ID"
        '
        'tsmSelcallFrequencyTablle
        '
        Me.tsmSelcallFrequencyTablle.Enabled = False
        Me.tsmSelcallFrequencyTablle.Name = "tsmSelcallFrequencyTablle"
        Me.tsmSelcallFrequencyTablle.Size = New System.Drawing.Size(195, 22)
        Me.tsmSelcallFrequencyTablle.Text = "Selcall Frequency Table"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(192, 6)
        Me.ToolStripSeparator5.Visible = False
        '
        'QUARINORToolStripMenuItem
        '
        Me.QUARINORToolStripMenuItem.Name = "QUARINORToolStripMenuItem"
        Me.QUARINORToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.QUARINORToolStripMenuItem.Text = "QUARINOR"
        Me.QUARINORToolStripMenuItem.Visible = False
        '
        'Input1ToolStripMenuItem
        '
        Me.Input1ToolStripMenuItem.Name = "Input1ToolStripMenuItem"
        Me.Input1ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.Input1ToolStripMenuItem.Text = "Input 1"
        Me.Input1ToolStripMenuItem.Visible = False
        '
        'Input2ToolStripMenuItem
        '
        Me.Input2ToolStripMenuItem.Name = "Input2ToolStripMenuItem"
        Me.Input2ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.Input2ToolStripMenuItem.Text = "Input 2"
        Me.Input2ToolStripMenuItem.Visible = False
        '
        'Input3ToolStripMenuItem
        '
        Me.Input3ToolStripMenuItem.Name = "Input3ToolStripMenuItem"
        Me.Input3ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.Input3ToolStripMenuItem.Text = "Input 3"
        Me.Input3ToolStripMenuItem.Visible = False
        '
        'Input4ToolStripMenuItem
        '
        Me.Input4ToolStripMenuItem.Name = "Input4ToolStripMenuItem"
        Me.Input4ToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.Input4ToolStripMenuItem.Text = "Input 4"
        Me.Input4ToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(192, 6)
        '
        'tsmTuneRaido
        '
        Me.tsmTuneRaido.Enabled = False
        Me.tsmTuneRaido.Name = "tsmTuneRaido"
        Me.tsmTuneRaido.Size = New System.Drawing.Size(195, 22)
        Me.tsmTuneRaido.Text = "Tune Radio"
        '
        'tsmHelp
        '
        Me.tsmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmProgrammerHelp, Me.tsmRQTUserManual, Me.tsmQUARINORUserManual})
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(44, 20)
        Me.tsmHelp.Text = "Help"
        '
        'tsmProgrammerHelp
        '
        Me.tsmProgrammerHelp.Name = "tsmProgrammerHelp"
        Me.tsmProgrammerHelp.Size = New System.Drawing.Size(224, 22)
        Me.tsmProgrammerHelp.Text = "Programmer Help          F1"
        '
        'tsmRQTUserManual
        '
        Me.tsmRQTUserManual.Name = "tsmRQTUserManual"
        Me.tsmRQTUserManual.Size = New System.Drawing.Size(224, 22)
        Me.tsmRQTUserManual.Text = "Download RQT User Manual"
        Me.tsmRQTUserManual.Visible = False
        '
        'tsmQUARINORUserManual
        '
        Me.tsmQUARINORUserManual.Name = "tsmQUARINORUserManual"
        Me.tsmQUARINORUserManual.Size = New System.Drawing.Size(224, 22)
        Me.tsmQUARINORUserManual.Text = "Download QUARINOR User Manual"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.gbInput1)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(813, 12)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(840, 474)
        Me.FlowLayoutPanel1.TabIndex = 10013
        '
        'gbInput1
        '
        Me.gbInput1.Controls.Add(Me.gbVoiceMessages)
        Me.gbInput1.Controls.Add(Me.gbFreq)
        Me.gbInput1.Controls.Add(Me.GroupBox9)
        Me.gbInput1.Controls.Add(Me.gbLatching1)
        Me.gbInput1.Controls.Add(Me.lblInputNum)
        Me.gbInput1.Controls.Add(Me.gbAnalogSet1)
        Me.gbInput1.Controls.Add(Me.gbANI1)
        Me.gbInput1.Controls.Add(Me.gbInput1Type)
        Me.gbInput1.Controls.Add(Me.lblMHz)
        Me.gbInput1.Controls.Add(Me.gbInOP1)
        Me.gbInput1.Location = New System.Drawing.Point(3, 3)
        Me.gbInput1.Name = "gbInput1"
        Me.gbInput1.Size = New System.Drawing.Size(765, 406)
        Me.gbInput1.TabIndex = 10016
        Me.gbInput1.TabStop = False
        Me.gbInput1.Text = " "
        Me.gbInput1.Visible = False
        '
        'gbVoiceMessages
        '
        Me.gbVoiceMessages.Controls.Add(Me.pnlVoiceMsgOpen)
        Me.gbVoiceMessages.Controls.Add(Me.pnlVoiceMsgClose)
        Me.gbVoiceMessages.Controls.Add(Me.Label20)
        Me.gbVoiceMessages.Controls.Add(Me.Label23)
        Me.gbVoiceMessages.Location = New System.Drawing.Point(232, 287)
        Me.gbVoiceMessages.Name = "gbVoiceMessages"
        Me.gbVoiceMessages.Size = New System.Drawing.Size(526, 107)
        Me.gbVoiceMessages.TabIndex = 7
        Me.gbVoiceMessages.TabStop = False
        Me.gbVoiceMessages.Text = "Voice Messages"
        '
        'pnlVoiceMsgOpen
        '
        Me.pnlVoiceMsgOpen.Controls.Add(Me.lblVMReset)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.cmdPlayOpen1)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.cmdRecordOpen1)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.lblVMOpen)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.rtbOpen_Time1)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.rtbMsgInp_1_Op_Rec)
        Me.pnlVoiceMsgOpen.Controls.Add(Me.lblVMKeyfobOp)
        Me.pnlVoiceMsgOpen.Location = New System.Drawing.Point(212, 6)
        Me.pnlVoiceMsgOpen.Name = "pnlVoiceMsgOpen"
        Me.pnlVoiceMsgOpen.Size = New System.Drawing.Size(129, 97)
        Me.pnlVoiceMsgOpen.TabIndex = 0
        '
        'lblVMReset
        '
        Me.lblVMReset.AutoSize = True
        Me.lblVMReset.Location = New System.Drawing.Point(28, 3)
        Me.lblVMReset.Name = "lblVMReset"
        Me.lblVMReset.Size = New System.Drawing.Size(81, 13)
        Me.lblVMReset.TabIndex = 85
        Me.lblVMReset.Text = "Reset Message"
        '
        'cmdPlayOpen1
        '
        Me.cmdPlayOpen1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPlayOpen1.Location = New System.Drawing.Point(36, 56)
        Me.cmdPlayOpen1.Name = "cmdPlayOpen1"
        Me.cmdPlayOpen1.Size = New System.Drawing.Size(67, 20)
        Me.cmdPlayOpen1.TabIndex = 0
        Me.cmdPlayOpen1.Text = "Play"
        '
        'cmdRecordOpen1
        '
        Me.cmdRecordOpen1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecordOpen1.Location = New System.Drawing.Point(36, 77)
        Me.cmdRecordOpen1.Name = "cmdRecordOpen1"
        Me.cmdRecordOpen1.Size = New System.Drawing.Size(67, 20)
        Me.cmdRecordOpen1.TabIndex = 1
        Me.cmdRecordOpen1.Text = "Record"
        '
        'lblVMOpen
        '
        Me.lblVMOpen.AutoSize = True
        Me.lblVMOpen.Location = New System.Drawing.Point(50, 3)
        Me.lblVMOpen.Name = "lblVMOpen"
        Me.lblVMOpen.Size = New System.Drawing.Size(37, 13)
        Me.lblVMOpen.TabIndex = 78
        Me.lblVMOpen.Text = "OPEN"
        '
        'rtbOpen_Time1
        '
        Me.rtbOpen_Time1.BackColor = System.Drawing.SystemColors.Window
        Me.rtbOpen_Time1.Location = New System.Drawing.Point(17, 36)
        Me.rtbOpen_Time1.Multiline = False
        Me.rtbOpen_Time1.Name = "rtbOpen_Time1"
        Me.rtbOpen_Time1.ReadOnly = True
        Me.rtbOpen_Time1.Size = New System.Drawing.Size(105, 18)
        Me.rtbOpen_Time1.TabIndex = 82
        Me.rtbOpen_Time1.TabStop = False
        Me.rtbOpen_Time1.Text = ""
        '
        'rtbMsgInp_1_Op_Rec
        '
        Me.rtbMsgInp_1_Op_Rec.BackColor = System.Drawing.SystemColors.Window
        Me.rtbMsgInp_1_Op_Rec.Location = New System.Drawing.Point(17, 17)
        Me.rtbMsgInp_1_Op_Rec.Multiline = False
        Me.rtbMsgInp_1_Op_Rec.Name = "rtbMsgInp_1_Op_Rec"
        Me.rtbMsgInp_1_Op_Rec.ReadOnly = True
        Me.rtbMsgInp_1_Op_Rec.Size = New System.Drawing.Size(105, 18)
        Me.rtbMsgInp_1_Op_Rec.TabIndex = 80
        Me.rtbMsgInp_1_Op_Rec.TabStop = False
        Me.rtbMsgInp_1_Op_Rec.Text = ""
        '
        'lblVMKeyfobOp
        '
        Me.lblVMKeyfobOp.AutoSize = True
        Me.lblVMKeyfobOp.Location = New System.Drawing.Point(25, 3)
        Me.lblVMKeyfobOp.Name = "lblVMKeyfobOp"
        Me.lblVMKeyfobOp.Size = New System.Drawing.Size(84, 13)
        Me.lblVMKeyfobOp.TabIndex = 86
        Me.lblVMKeyfobOp.Text = "RQT-KEYFOB-?"
        '
        'pnlVoiceMsgClose
        '
        Me.pnlVoiceMsgClose.Controls.Add(Me.lblVMAssist)
        Me.pnlVoiceMsgClose.Controls.Add(Me.cmdPlayClosed1)
        Me.pnlVoiceMsgClose.Controls.Add(Me.rtbClosed_Time1)
        Me.pnlVoiceMsgClose.Controls.Add(Me.cmdRecordClosed1)
        Me.pnlVoiceMsgClose.Controls.Add(Me.rtbMsgInp_1_Cl_Rec)
        Me.pnlVoiceMsgClose.Controls.Add(Me.lblVMClosed)
        Me.pnlVoiceMsgClose.Controls.Add(Me.lblVMKeyfobCl)
        Me.pnlVoiceMsgClose.Location = New System.Drawing.Point(366, 6)
        Me.pnlVoiceMsgClose.Name = "pnlVoiceMsgClose"
        Me.pnlVoiceMsgClose.Size = New System.Drawing.Size(129, 97)
        Me.pnlVoiceMsgClose.TabIndex = 1
        '
        'lblVMAssist
        '
        Me.lblVMAssist.AutoSize = True
        Me.lblVMAssist.Location = New System.Drawing.Point(26, 3)
        Me.lblVMAssist.Name = "lblVMAssist"
        Me.lblVMAssist.Size = New System.Drawing.Size(80, 13)
        Me.lblVMAssist.TabIndex = 84
        Me.lblVMAssist.Text = "Assist Message"
        '
        'cmdPlayClosed1
        '
        Me.cmdPlayClosed1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPlayClosed1.Location = New System.Drawing.Point(33, 56)
        Me.cmdPlayClosed1.Name = "cmdPlayClosed1"
        Me.cmdPlayClosed1.Size = New System.Drawing.Size(67, 20)
        Me.cmdPlayClosed1.TabIndex = 0
        Me.cmdPlayClosed1.Text = "Play"
        '
        'rtbClosed_Time1
        '
        Me.rtbClosed_Time1.BackColor = System.Drawing.SystemColors.Window
        Me.rtbClosed_Time1.Location = New System.Drawing.Point(14, 36)
        Me.rtbClosed_Time1.Multiline = False
        Me.rtbClosed_Time1.Name = "rtbClosed_Time1"
        Me.rtbClosed_Time1.ReadOnly = True
        Me.rtbClosed_Time1.Size = New System.Drawing.Size(105, 18)
        Me.rtbClosed_Time1.TabIndex = 83
        Me.rtbClosed_Time1.TabStop = False
        Me.rtbClosed_Time1.Text = ""
        '
        'cmdRecordClosed1
        '
        Me.cmdRecordClosed1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdRecordClosed1.Location = New System.Drawing.Point(33, 78)
        Me.cmdRecordClosed1.Name = "cmdRecordClosed1"
        Me.cmdRecordClosed1.Size = New System.Drawing.Size(67, 20)
        Me.cmdRecordClosed1.TabIndex = 1
        Me.cmdRecordClosed1.Text = "Record"
        '
        'rtbMsgInp_1_Cl_Rec
        '
        Me.rtbMsgInp_1_Cl_Rec.BackColor = System.Drawing.SystemColors.Window
        Me.rtbMsgInp_1_Cl_Rec.Location = New System.Drawing.Point(14, 17)
        Me.rtbMsgInp_1_Cl_Rec.Multiline = False
        Me.rtbMsgInp_1_Cl_Rec.Name = "rtbMsgInp_1_Cl_Rec"
        Me.rtbMsgInp_1_Cl_Rec.ReadOnly = True
        Me.rtbMsgInp_1_Cl_Rec.Size = New System.Drawing.Size(105, 18)
        Me.rtbMsgInp_1_Cl_Rec.TabIndex = 81
        Me.rtbMsgInp_1_Cl_Rec.TabStop = False
        Me.rtbMsgInp_1_Cl_Rec.Text = ""
        '
        'lblVMClosed
        '
        Me.lblVMClosed.AutoSize = True
        Me.lblVMClosed.Location = New System.Drawing.Point(41, 3)
        Me.lblVMClosed.Name = "lblVMClosed"
        Me.lblVMClosed.Size = New System.Drawing.Size(50, 13)
        Me.lblVMClosed.TabIndex = 79
        Me.lblVMClosed.Text = "CLOSED"
        '
        'lblVMKeyfobCl
        '
        Me.lblVMKeyfobCl.AutoSize = True
        Me.lblVMKeyfobCl.Location = New System.Drawing.Point(25, 3)
        Me.lblVMKeyfobCl.Name = "lblVMKeyfobCl"
        Me.lblVMKeyfobCl.Size = New System.Drawing.Size(84, 13)
        Me.lblVMKeyfobCl.TabIndex = 87
        Me.lblVMKeyfobCl.Text = "RQT-KEYFOB-?"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(161, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "Recorded"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(108, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(106, 13)
        Me.Label23.TabIndex = 70
        Me.Label23.Text = "Maximum record time"
        '
        'gbFreq
        '
        Me.gbFreq.Controls.Add(Me.chkWidebandINPUT)
        Me.gbFreq.Controls.Add(Me.lblTblFreq)
        Me.gbFreq.Controls.Add(Me.lblTX_Freq)
        Me.gbFreq.Controls.Add(Me.lblQC)
        Me.gbFreq.Controls.Add(Me.cmbTxFrqTable1)
        Me.gbFreq.Controls.Add(Me.cmbTxScc1)
        Me.gbFreq.Controls.Add(Me.chkQCEncodePol1)
        Me.gbFreq.Controls.Add(Me.chkCompand1)
        Me.gbFreq.Controls.Add(Me.lblHz)
        Me.gbFreq.Controls.Add(Me.rtbTxFreq1)
        Me.gbFreq.Controls.Add(Me.gbAlertTone)
        Me.gbFreq.Location = New System.Drawing.Point(5, 29)
        Me.gbFreq.Name = "gbFreq"
        Me.gbFreq.Size = New System.Drawing.Size(221, 175)
        Me.gbFreq.TabIndex = 0
        Me.gbFreq.TabStop = False
        Me.gbFreq.Text = "Frequency"
        '
        'chkWidebandINPUT
        '
        Me.chkWidebandINPUT.AutoSize = True
        Me.chkWidebandINPUT.Location = New System.Drawing.Point(4, 154)
        Me.chkWidebandINPUT.Name = "chkWidebandINPUT"
        Me.chkWidebandINPUT.Size = New System.Drawing.Size(75, 17)
        Me.chkWidebandINPUT.TabIndex = 17
        Me.chkWidebandINPUT.Text = "Wideband"
        Me.chkWidebandINPUT.UseVisualStyleBackColor = True
        Me.chkWidebandINPUT.Visible = False
        '
        'lblTblFreq
        '
        Me.lblTblFreq.AutoSize = True
        Me.lblTblFreq.Location = New System.Drawing.Point(2, 14)
        Me.lblTblFreq.Name = "lblTblFreq"
        Me.lblTblFreq.Size = New System.Drawing.Size(97, 13)
        Me.lblTblFreq.TabIndex = 0
        Me.lblTblFreq.Text = "Frequency Table #"
        '
        'lblTX_Freq
        '
        Me.lblTX_Freq.AutoSize = True
        Me.lblTX_Freq.Location = New System.Drawing.Point(1, 60)
        Me.lblTX_Freq.Name = "lblTX_Freq"
        Me.lblTX_Freq.Size = New System.Drawing.Size(100, 13)
        Me.lblTX_Freq.TabIndex = 1
        Me.lblTX_Freq.Text = "Transmit Frequency"
        '
        'lblQC
        '
        Me.lblQC.AutoSize = True
        Me.lblQC.Location = New System.Drawing.Point(1, 82)
        Me.lblQC.Name = "lblQC"
        Me.lblQC.Size = New System.Drawing.Size(91, 13)
        Me.lblQC.TabIndex = 2
        Me.lblQC.Text = "QC or DQC Code:"
        '
        'cmbTxFrqTable1
        '
        Me.cmbTxFrqTable1.FormattingEnabled = True
        Me.cmbTxFrqTable1.Location = New System.Drawing.Point(3, 31)
        Me.cmbTxFrqTable1.Name = "cmbTxFrqTable1"
        Me.cmbTxFrqTable1.Size = New System.Drawing.Size(213, 21)
        Me.cmbTxFrqTable1.TabIndex = 0
        '
        'cmbTxScc1
        '
        Me.cmbTxScc1.FormattingEnabled = True
        Me.cmbTxScc1.Items.AddRange(New Object() {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbTxScc1.Location = New System.Drawing.Point(104, 78)
        Me.cmbTxScc1.Name = "cmbTxScc1"
        Me.cmbTxScc1.Size = New System.Drawing.Size(94, 21)
        Me.cmbTxScc1.TabIndex = 2
        '
        'chkQCEncodePol1
        '
        Me.chkQCEncodePol1.AutoSize = True
        Me.chkQCEncodePol1.Location = New System.Drawing.Point(103, 108)
        Me.chkQCEncodePol1.Name = "chkQCEncodePol1"
        Me.chkQCEncodePol1.Size = New System.Drawing.Size(79, 17)
        Me.chkQCEncodePol1.TabIndex = 3
        Me.chkQCEncodePol1.Text = "DQC Invert"
        Me.chkQCEncodePol1.UseVisualStyleBackColor = True
        '
        'chkCompand1
        '
        Me.chkCompand1.AutoSize = True
        Me.chkCompand1.Location = New System.Drawing.Point(5, 108)
        Me.chkCompand1.Name = "chkCompand1"
        Me.chkCompand1.Size = New System.Drawing.Size(71, 17)
        Me.chkCompand1.TabIndex = 4
        Me.chkCompand1.Text = "Compand"
        Me.chkCompand1.UseVisualStyleBackColor = True
        '
        'lblHz
        '
        Me.lblHz.AutoSize = True
        Me.lblHz.Location = New System.Drawing.Point(199, 82)
        Me.lblHz.Name = "lblHz"
        Me.lblHz.Size = New System.Drawing.Size(20, 13)
        Me.lblHz.TabIndex = 4
        Me.lblHz.Text = "Hz"
        '
        'rtbTxFreq1
        '
        Me.rtbTxFreq1.Location = New System.Drawing.Point(104, 55)
        Me.rtbTxFreq1.Multiline = False
        Me.rtbTxFreq1.Name = "rtbTxFreq1"
        Me.rtbTxFreq1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTxFreq1.Size = New System.Drawing.Size(90, 20)
        Me.rtbTxFreq1.TabIndex = 1
        Me.rtbTxFreq1.Text = ""
        '
        'gbAlertTone
        '
        Me.gbAlertTone.Controls.Add(Me.pnlAlertTone)
        Me.gbAlertTone.Controls.Add(Me.chkTXAlertTone1)
        Me.gbAlertTone.Location = New System.Drawing.Point(0, 122)
        Me.gbAlertTone.Name = "gbAlertTone"
        Me.gbAlertTone.Size = New System.Drawing.Size(220, 28)
        Me.gbAlertTone.TabIndex = 23
        Me.gbAlertTone.TabStop = False
        '
        'pnlAlertTone
        '
        Me.pnlAlertTone.Controls.Add(Me.rbAlertToneLow)
        Me.pnlAlertTone.Controls.Add(Me.rbAlertToneHigh)
        Me.pnlAlertTone.Location = New System.Drawing.Point(99, 7)
        Me.pnlAlertTone.Name = "pnlAlertTone"
        Me.pnlAlertTone.Size = New System.Drawing.Size(119, 21)
        Me.pnlAlertTone.TabIndex = 89
        '
        'rbAlertToneLow
        '
        Me.rbAlertToneLow.AutoSize = True
        Me.rbAlertToneLow.Location = New System.Drawing.Point(69, 2)
        Me.rbAlertToneLow.Name = "rbAlertToneLow"
        Me.rbAlertToneLow.Size = New System.Drawing.Size(45, 17)
        Me.rbAlertToneLow.TabIndex = 24
        Me.rbAlertToneLow.TabStop = True
        Me.rbAlertToneLow.Text = "Low"
        Me.rbAlertToneLow.UseVisualStyleBackColor = True
        '
        'rbAlertToneHigh
        '
        Me.rbAlertToneHigh.AutoSize = True
        Me.rbAlertToneHigh.Location = New System.Drawing.Point(9, 2)
        Me.rbAlertToneHigh.Name = "rbAlertToneHigh"
        Me.rbAlertToneHigh.Size = New System.Drawing.Size(47, 17)
        Me.rbAlertToneHigh.TabIndex = 0
        Me.rbAlertToneHigh.TabStop = True
        Me.rbAlertToneHigh.Text = "High"
        Me.rbAlertToneHigh.UseVisualStyleBackColor = True
        '
        'chkTXAlertTone1
        '
        Me.chkTXAlertTone1.AutoSize = True
        Me.chkTXAlertTone1.Location = New System.Drawing.Point(5, 8)
        Me.chkTXAlertTone1.Name = "chkTXAlertTone1"
        Me.chkTXAlertTone1.Size = New System.Drawing.Size(92, 17)
        Me.chkTXAlertTone1.TabIndex = 9
        Me.chkTXAlertTone1.Text = "TX Alert Tone"
        Me.chkTXAlertTone1.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.pnlMsgRepOpen)
        Me.GroupBox9.Controls.Add(Me.pnlMsgRepClose)
        Me.GroupBox9.Controls.Add(Me.lblTimeBetnTxs)
        Me.GroupBox9.Controls.Add(Me.lblRepMsgOnTx)
        Me.GroupBox9.Controls.Add(Me.lblNumMsgTxs)
        Me.GroupBox9.Location = New System.Drawing.Point(232, 189)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(526, 95)
        Me.GroupBox9.TabIndex = 6
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Message Repeat"
        '
        'pnlMsgRepOpen
        '
        Me.pnlMsgRepOpen.Controls.Add(Me.cmbRepeatMsgOP1)
        Me.pnlMsgRepOpen.Controls.Add(Me.cmbRepeatPhraseOP1)
        Me.pnlMsgRepOpen.Controls.Add(Me.cmbTimeBetweenMsgOP1)
        Me.pnlMsgRepOpen.Controls.Add(Me.lblMsgRepReset)
        Me.pnlMsgRepOpen.Controls.Add(Me.lblMsgRepKeyfobOp)
        Me.pnlMsgRepOpen.Controls.Add(Me.lblMsgRepOp)
        Me.pnlMsgRepOpen.Location = New System.Drawing.Point(212, 6)
        Me.pnlMsgRepOpen.Name = "pnlMsgRepOpen"
        Me.pnlMsgRepOpen.Size = New System.Drawing.Size(129, 86)
        Me.pnlMsgRepOpen.TabIndex = 25
        '
        'cmbRepeatMsgOP1
        '
        Me.cmbRepeatMsgOP1.FormattingEnabled = True
        Me.cmbRepeatMsgOP1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "Forever"})
        Me.cmbRepeatMsgOP1.Location = New System.Drawing.Point(17, 15)
        Me.cmbRepeatMsgOP1.Name = "cmbRepeatMsgOP1"
        Me.cmbRepeatMsgOP1.Size = New System.Drawing.Size(105, 21)
        Me.cmbRepeatMsgOP1.TabIndex = 0
        '
        'cmbRepeatPhraseOP1
        '
        Me.cmbRepeatPhraseOP1.FormattingEnabled = True
        Me.cmbRepeatPhraseOP1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseOP1.Location = New System.Drawing.Point(17, 63)
        Me.cmbRepeatPhraseOP1.Name = "cmbRepeatPhraseOP1"
        Me.cmbRepeatPhraseOP1.Size = New System.Drawing.Size(105, 21)
        Me.cmbRepeatPhraseOP1.TabIndex = 2
        '
        'cmbTimeBetweenMsgOP1
        '
        Me.cmbTimeBetweenMsgOP1.FormattingEnabled = True
        Me.cmbTimeBetweenMsgOP1.Items.AddRange(New Object() {"No message", "on changes only", "30 seconds", "1 minute", "2 minutes", "5 minutes", "10 minutes", "30 minutes", "1 hour", "2 hour"})
        Me.cmbTimeBetweenMsgOP1.Location = New System.Drawing.Point(17, 39)
        Me.cmbTimeBetweenMsgOP1.Name = "cmbTimeBetweenMsgOP1"
        Me.cmbTimeBetweenMsgOP1.Size = New System.Drawing.Size(105, 21)
        Me.cmbTimeBetweenMsgOP1.TabIndex = 1
        '
        'lblMsgRepReset
        '
        Me.lblMsgRepReset.AutoSize = True
        Me.lblMsgRepReset.Location = New System.Drawing.Point(28, 1)
        Me.lblMsgRepReset.Name = "lblMsgRepReset"
        Me.lblMsgRepReset.Size = New System.Drawing.Size(81, 13)
        Me.lblMsgRepReset.TabIndex = 22
        Me.lblMsgRepReset.Text = "Reset Message"
        '
        'lblMsgRepKeyfobOp
        '
        Me.lblMsgRepKeyfobOp.AutoSize = True
        Me.lblMsgRepKeyfobOp.Location = New System.Drawing.Point(25, 1)
        Me.lblMsgRepKeyfobOp.Name = "lblMsgRepKeyfobOp"
        Me.lblMsgRepKeyfobOp.Size = New System.Drawing.Size(84, 13)
        Me.lblMsgRepKeyfobOp.TabIndex = 23
        Me.lblMsgRepKeyfobOp.Text = "RQT-KEYFOB-?"
        '
        'lblMsgRepOp
        '
        Me.lblMsgRepOp.AutoSize = True
        Me.lblMsgRepOp.Location = New System.Drawing.Point(47, 1)
        Me.lblMsgRepOp.Name = "lblMsgRepOp"
        Me.lblMsgRepOp.Size = New System.Drawing.Size(37, 13)
        Me.lblMsgRepOp.TabIndex = 7
        Me.lblMsgRepOp.Text = "OPEN"
        '
        'pnlMsgRepClose
        '
        Me.pnlMsgRepClose.Controls.Add(Me.lblMsgRepAssist)
        Me.pnlMsgRepClose.Controls.Add(Me.lblMsgRepCl1)
        Me.pnlMsgRepClose.Controls.Add(Me.cmbRepeatPhraseCL1)
        Me.pnlMsgRepClose.Controls.Add(Me.cmbRepeatMsgCL1)
        Me.pnlMsgRepClose.Controls.Add(Me.cmbTimeBetweenMsgCL1)
        Me.pnlMsgRepClose.Controls.Add(Me.lblMsgRepKeyfobCl)
        Me.pnlMsgRepClose.Location = New System.Drawing.Point(366, 6)
        Me.pnlMsgRepClose.Name = "pnlMsgRepClose"
        Me.pnlMsgRepClose.Size = New System.Drawing.Size(129, 86)
        Me.pnlMsgRepClose.TabIndex = 26
        '
        'lblMsgRepAssist
        '
        Me.lblMsgRepAssist.AutoSize = True
        Me.lblMsgRepAssist.Location = New System.Drawing.Point(26, 1)
        Me.lblMsgRepAssist.Name = "lblMsgRepAssist"
        Me.lblMsgRepAssist.Size = New System.Drawing.Size(80, 13)
        Me.lblMsgRepAssist.TabIndex = 21
        Me.lblMsgRepAssist.Text = "Assist Message"
        '
        'lblMsgRepCl1
        '
        Me.lblMsgRepCl1.AutoSize = True
        Me.lblMsgRepCl1.Location = New System.Drawing.Point(42, 1)
        Me.lblMsgRepCl1.Name = "lblMsgRepCl1"
        Me.lblMsgRepCl1.Size = New System.Drawing.Size(50, 13)
        Me.lblMsgRepCl1.TabIndex = 8
        Me.lblMsgRepCl1.Text = "CLOSED"
        '
        'cmbRepeatPhraseCL1
        '
        Me.cmbRepeatPhraseCL1.FormattingEnabled = True
        Me.cmbRepeatPhraseCL1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseCL1.Location = New System.Drawing.Point(14, 63)
        Me.cmbRepeatPhraseCL1.Name = "cmbRepeatPhraseCL1"
        Me.cmbRepeatPhraseCL1.Size = New System.Drawing.Size(105, 21)
        Me.cmbRepeatPhraseCL1.TabIndex = 2
        '
        'cmbRepeatMsgCL1
        '
        Me.cmbRepeatMsgCL1.FormattingEnabled = True
        Me.cmbRepeatMsgCL1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "Forever"})
        Me.cmbRepeatMsgCL1.Location = New System.Drawing.Point(14, 15)
        Me.cmbRepeatMsgCL1.Name = "cmbRepeatMsgCL1"
        Me.cmbRepeatMsgCL1.Size = New System.Drawing.Size(105, 21)
        Me.cmbRepeatMsgCL1.TabIndex = 0
        '
        'cmbTimeBetweenMsgCL1
        '
        Me.cmbTimeBetweenMsgCL1.FormattingEnabled = True
        Me.cmbTimeBetweenMsgCL1.Items.AddRange(New Object() {"No message", "on changes only", "30 seconds", "1 minute", "2 minutes", "5 minutes", "10 minutes", "30 minutes", "1 hour", "2 hour"})
        Me.cmbTimeBetweenMsgCL1.Location = New System.Drawing.Point(14, 39)
        Me.cmbTimeBetweenMsgCL1.Name = "cmbTimeBetweenMsgCL1"
        Me.cmbTimeBetweenMsgCL1.Size = New System.Drawing.Size(105, 21)
        Me.cmbTimeBetweenMsgCL1.TabIndex = 1
        '
        'lblMsgRepKeyfobCl
        '
        Me.lblMsgRepKeyfobCl.AutoSize = True
        Me.lblMsgRepKeyfobCl.Location = New System.Drawing.Point(25, 1)
        Me.lblMsgRepKeyfobCl.Name = "lblMsgRepKeyfobCl"
        Me.lblMsgRepKeyfobCl.Size = New System.Drawing.Size(84, 13)
        Me.lblMsgRepKeyfobCl.TabIndex = 24
        Me.lblMsgRepKeyfobCl.Text = "RQT-KEYFOB-?"
        '
        'lblTimeBetnTxs
        '
        Me.lblTimeBetnTxs.AutoSize = True
        Me.lblTimeBetnTxs.Location = New System.Drawing.Point(77, 49)
        Me.lblTimeBetnTxs.Name = "lblTimeBetnTxs"
        Me.lblTimeBetnTxs.Size = New System.Drawing.Size(139, 13)
        Me.lblTimeBetnTxs.TabIndex = 20
        Me.lblTimeBetnTxs.Text = "Time between transmissions"
        '
        'lblRepMsgOnTx
        '
        Me.lblRepMsgOnTx.AutoSize = True
        Me.lblRepMsgOnTx.Location = New System.Drawing.Point(38, 72)
        Me.lblRepMsgOnTx.Name = "lblRepMsgOnTx"
        Me.lblRepMsgOnTx.Size = New System.Drawing.Size(175, 13)
        Me.lblRepMsgOnTx.TabIndex = 19
        Me.lblRepMsgOnTx.Text = "Play Message on each transmission"
        '
        'lblNumMsgTxs
        '
        Me.lblNumMsgTxs.AutoSize = True
        Me.lblNumMsgTxs.Location = New System.Drawing.Point(49, 24)
        Me.lblNumMsgTxs.Name = "lblNumMsgTxs"
        Me.lblNumMsgTxs.Size = New System.Drawing.Size(166, 13)
        Me.lblNumMsgTxs.TabIndex = 6
        Me.lblNumMsgTxs.Text = "Number of message transmissions"
        '
        'gbLatching1
        '
        Me.gbLatching1.Controls.Add(Me.chkLatchClosed1)
        Me.gbLatching1.Controls.Add(Me.chkPressNHoldRes)
        Me.gbLatching1.Controls.Add(Me.rbLatchClosed1)
        Me.gbLatching1.Controls.Add(Me.rbLatchNone1)
        Me.gbLatching1.Controls.Add(Me.chkLatchOpen1)
        Me.gbLatching1.Controls.Add(Me.rbLatchOpen1)
        Me.gbLatching1.Location = New System.Drawing.Point(232, 29)
        Me.gbLatching1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.gbLatching1.Name = "gbLatching1"
        Me.gbLatching1.Size = New System.Drawing.Size(526, 38)
        Me.gbLatching1.TabIndex = 3
        Me.gbLatching1.TabStop = False
        Me.gbLatching1.Text = "Latching"
        '
        'chkLatchClosed1
        '
        Me.chkLatchClosed1.AutoSize = True
        Me.chkLatchClosed1.Location = New System.Drawing.Point(380, 14)
        Me.chkLatchClosed1.Name = "chkLatchClosed1"
    End Sub

End Class
