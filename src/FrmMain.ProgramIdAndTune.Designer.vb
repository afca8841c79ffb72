Partial Class FrmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.cmbTxScc1_2.Items.AddRange(New Object() {"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
        Me.cmbTxScc1_2.Location = New System.Drawing.Point(104, 75)
        Me.cmbTxScc1_2.Name = "cmbTxScc1_2"
        Me.cmbTxScc1_2.Size = New System.Drawing.Size(94, 21)
        Me.cmbTxScc1_2.TabIndex = 2
        '
        'chkQCEncodePol1_2
        '
        Me.chkQCEncodePol1_2.AutoSize = True
        Me.chkQCEncodePol1_2.Location = New System.Drawing.Point(103, 99)
        Me.chkQCEncodePol1_2.Name = "chkQCEncodePol1_2"
        Me.chkQCEncodePol1_2.Size = New System.Drawing.Size(79, 17)
        Me.chkQCEncodePol1_2.TabIndex = 4
        Me.chkQCEncodePol1_2.Text = "DQC Invert"
        Me.chkQCEncodePol1_2.UseVisualStyleBackColor = True
        '
        'lblHz_2
        '
        Me.lblHz_2.AutoSize = True
        Me.lblHz_2.Location = New System.Drawing.Point(199, 79)
        Me.lblHz_2.Name = "lblHz_2"
        Me.lblHz_2.Size = New System.Drawing.Size(20, 13)
        Me.lblHz_2.TabIndex = 4
        Me.lblHz_2.Text = "Hz"
        '
        'rtbTxFreq1_2
        '
        Me.rtbTxFreq1_2.Location = New System.Drawing.Point(104, 52)
        Me.rtbTxFreq1_2.Multiline = False
        Me.rtbTxFreq1_2.Name = "rtbTxFreq1_2"
        Me.rtbTxFreq1_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTxFreq1_2.Size = New System.Drawing.Size(90, 20)
        Me.rtbTxFreq1_2.TabIndex = 1
        Me.rtbTxFreq1_2.Text = ""
        '
        'rtbMsgDlyTX_2
        '
        Me.rtbMsgDlyTX_2.Location = New System.Drawing.Point(119, 229)
        Me.rtbMsgDlyTX_2.Multiline = False
        Me.rtbMsgDlyTX_2.Name = "rtbMsgDlyTX_2"
        Me.rtbMsgDlyTX_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbMsgDlyTX_2.Size = New System.Drawing.Size(51, 20)
        Me.rtbMsgDlyTX_2.TabIndex = 9
        Me.rtbMsgDlyTX_2.Tag = "V|.25|5|"
        Me.rtbMsgDlyTX_2.Text = ""
        '
        'gbMessageRepeat_2
        '
        Me.gbMessageRepeat_2.Controls.Add(Me.cmbTimeBetweenMsgESC)
        Me.gbMessageRepeat_2.Controls.Add(Me.lblTimeBetweenMsgESC)
        Me.gbMessageRepeat_2.Controls.Add(Me.cmbEscMsgOn)
        Me.gbMessageRepeat_2.Controls.Add(Me.lblEscMsgOn)
        Me.gbMessageRepeat_2.Controls.Add(Me.pnlMsgRepOpen_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.pnlMsgRepClose_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.lblTimeBetnTxs_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.lblRepMsgOnTx_2)
        Me.gbMessageRepeat_2.Controls.Add(Me.lblNumMsgTxs_2)
        Me.gbMessageRepeat_2.Location = New System.Drawing.Point(235, 1)
        Me.gbMessageRepeat_2.Name = "gbMessageRepeat_2"
        Me.gbMessageRepeat_2.Size = New System.Drawing.Size(497, 160)
        Me.gbMessageRepeat_2.TabIndex = 2
        Me.gbMessageRepeat_2.TabStop = False
        Me.gbMessageRepeat_2.Text = "Message Repeat"
        '
        'cmbTimeBetweenMsgESC
        '
        Me.cmbTimeBetweenMsgESC.FormattingEnabled = True
        Me.cmbTimeBetweenMsgESC.Items.AddRange(New Object() {"Same", "15 seconds", "30 seconds", "1 minute", "1.5 minutes", "2 minutes", "3 minutes", "4 minutes", "5 minutes", "10 minutes"})
        Me.cmbTimeBetweenMsgESC.Location = New System.Drawing.Point(210, 134)
        Me.cmbTimeBetweenMsgESC.Name = "cmbTimeBetweenMsgESC"
        Me.cmbTimeBetweenMsgESC.Size = New System.Drawing.Size(105, 21)
        Me.cmbTimeBetweenMsgESC.TabIndex = 30
        '
        'lblTimeBetweenMsgESC
        '
        Me.lblTimeBetweenMsgESC.AutoSize = True
        Me.lblTimeBetweenMsgESC.Location = New System.Drawing.Point(-2, 137)
        Me.lblTimeBetweenMsgESC.Name = "lblTimeBetweenMsgESC"
        Me.lblTimeBetweenMsgESC.Size = New System.Drawing.Size(183, 13)
        Me.lblTimeBetweenMsgESC.TabIndex = 29
        Me.lblTimeBetweenMsgESC.Text = "Time between Escalate transmissions"
        '
        'cmbEscMsgOn
        '
        Me.cmbEscMsgOn.FormattingEnabled = True
        Me.cmbEscMsgOn.Items.AddRange(New Object() {"Never", "Always", "on 2nd transmission", "on 3rd transmission", "on 4th transmission", "on 5th transmission", "on 6th transmission", "on 7th transmission", "on 8th transmission", "on 9th transmission", "on 10th transmission", "on 11th transmission", "on 12th transmission", "on 13th transmission", "on 14th transmission", "on 15th transmission"})
        Me.cmbEscMsgOn.Location = New System.Drawing.Point(210, 109)
        Me.cmbEscMsgOn.Name = "cmbEscMsgOn"
        Me.cmbEscMsgOn.Size = New System.Drawing.Size(129, 21)
        Me.cmbEscMsgOn.TabIndex = 2
        '
        'lblEscMsgOn
        '
        Me.lblEscMsgOn.AutoSize = True
        Me.lblEscMsgOn.Location = New System.Drawing.Point(88, 113)
        Me.lblEscMsgOn.Name = "lblEscMsgOn"
        Me.lblEscMsgOn.Size = New System.Drawing.Size(93, 13)
        Me.lblEscMsgOn.TabIndex = 28
        Me.lblEscMsgOn.Text = "Escalate message"
        '
        'pnlMsgRepOpen_2
        '
        Me.pnlMsgRepOpen_2.Controls.Add(Me.cmbRepeatPhraseOP1_2)
        Me.pnlMsgRepOpen_2.Controls.Add(Me.lblMsgRepReset_2)
        Me.pnlMsgRepOpen_2.Location = New System.Drawing.Point(330, 21)
        Me.pnlMsgRepOpen_2.Name = "pnlMsgRepOpen_2"
        Me.pnlMsgRepOpen_2.Size = New System.Drawing.Size(129, 86)
        Me.pnlMsgRepOpen_2.TabIndex = 1
        '
        'cmbRepeatPhraseOP1_2
        '
        Me.cmbRepeatPhraseOP1_2.FormattingEnabled = True
        Me.cmbRepeatPhraseOP1_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseOP1_2.Location = New System.Drawing.Point(17, 63)
        Me.cmbRepeatPhraseOP1_2.Name = "cmbRepeatPhraseOP1_2"
        Me.cmbRepeatPhraseOP1_2.Size = New System.Drawing.Size(105, 21)
        Me.cmbRepeatPhraseOP1_2.TabIndex = 0
        '
        'lblMsgRepReset_2
        '
        Me.lblMsgRepReset_2.AutoSize = True
        Me.lblMsgRepReset_2.Location = New System.Drawing.Point(28, 1)
        Me.lblMsgRepReset_2.Name = "lblMsgRepReset_2"
        Me.lblMsgRepReset_2.Size = New System.Drawing.Size(81, 13)
        Me.lblMsgRepReset_2.TabIndex = 22
        Me.lblMsgRepReset_2.Text = "Reset Message"
        '
        'pnlMsgRepClose_2
        '
        Me.pnlMsgRepClose_2.Controls.Add(Me.cmbRepeatPhraseCL1_2)
        Me.pnlMsgRepClose_2.Controls.Add(Me.cmbRepeatMsgCL1_2)
        Me.pnlMsgRepClose_2.Controls.Add(Me.cmbTimeBetweenMsgCL1_2)
        Me.pnlMsgRepClose_2.Controls.Add(Me.lblMsgRepAssist_2)
        Me.pnlMsgRepClose_2.Location = New System.Drawing.Point(196, 20)
        Me.pnlMsgRepClose_2.Name = "pnlMsgRepClose_2"
        Me.pnlMsgRepClose_2.Size = New System.Drawing.Size(129, 86)
        Me.pnlMsgRepClose_2.TabIndex = 0
        '
        'cmbRepeatPhraseCL1_2
        '
        Me.cmbRepeatPhraseCL1_2.FormattingEnabled = True
        Me.cmbRepeatPhraseCL1_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cmbRepeatPhraseCL1_2.Location = New System.Drawing.Point(14, 63)
        Me.cmbRepeatPhraseCL1_2.Name = "cmbRepeatPhraseCL1_2"
        Me.cmbRepeatPhraseCL1_2.Size = New System.Drawing.Size(105, 21)
        Me.cmbRepeatPhraseCL1_2.TabIndex = 19
        '
        'cmbRepeatMsgCL1_2
        '
        Me.cmbRepeatMsgCL1_2.FormattingEnabled = True
        Me.cmbRepeatMsgCL1_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "Forever"})
        Me.cmbRepeatMsgCL1_2.Location = New System.Drawing.Point(14, 15)
        Me.cmbRepeatMsgCL1_2.Name = "cmbRepeatMsgCL1_2"
        Me.cmbRepeatMsgCL1_2.Size = New System.Drawing.Size(105, 21)
        Me.cmbRepeatMsgCL1_2.TabIndex = 17
        '
        'cmbTimeBetweenMsgCL1_2
        '
        Me.cmbTimeBetweenMsgCL1_2.FormattingEnabled = True
        Me.cmbTimeBetweenMsgCL1_2.Items.AddRange(New Object() {"on changes only", "15 seconds", "30 seconds", "1 minute", "1.5 minutes", "2 minutes", "3 minutes", "4 minutes", "5 minutes", "10 minutes"})
        Me.cmbTimeBetweenMsgCL1_2.Location = New System.Drawing.Point(14, 39)
        Me.cmbTimeBetweenMsgCL1_2.Name = "cmbTimeBetweenMsgCL1_2"
        Me.cmbTimeBetweenMsgCL1_2.Size = New System.Drawing.Size(105, 21)
        Me.cmbTimeBetweenMsgCL1_2.TabIndex = 18
        '
        'lblMsgRepAssist_2
        '
        Me.lblMsgRepAssist_2.AutoSize = True
        Me.lblMsgRepAssist_2.Location = New System.Drawing.Point(26, 1)
        Me.lblMsgRepAssist_2.Name = "lblMsgRepAssist_2"
        Me.lblMsgRepAssist_2.Size = New System.Drawing.Size(80, 13)
        Me.lblMsgRepAssist_2.TabIndex = 21
        Me.lblMsgRepAssist_2.Text = "Assist Message"
        '
        'lblTimeBetnTxs_2
        '
        Me.lblTimeBetnTxs_2.AutoSize = True
        Me.lblTimeBetnTxs_2.Location = New System.Drawing.Point(42, 63)
        Me.lblTimeBetnTxs_2.Name = "lblTimeBetnTxs_2"
        Me.lblTimeBetnTxs_2.Size = New System.Drawing.Size(139, 13)
        Me.lblTimeBetnTxs_2.TabIndex = 20
        Me.lblTimeBetnTxs_2.Text = "Time between transmissions"
        '
        'lblRepMsgOnTx_2
        '
        Me.lblRepMsgOnTx_2.AutoSize = True
        Me.lblRepMsgOnTx_2.Location = New System.Drawing.Point(6, 86)
        Me.lblRepMsgOnTx_2.Name = "lblRepMsgOnTx_2"
        Me.lblRepMsgOnTx_2.Size = New System.Drawing.Size(175, 13)
        Me.lblRepMsgOnTx_2.TabIndex = 19
        Me.lblRepMsgOnTx_2.Text = "Play Message on each transmission"
        '
        'lblNumMsgTxs_2
        '
        Me.lblNumMsgTxs_2.AutoSize = True
        Me.lblNumMsgTxs_2.Location = New System.Drawing.Point(15, 38)
        Me.lblNumMsgTxs_2.Name = "lblNumMsgTxs_2"
        Me.lblNumMsgTxs_2.Size = New System.Drawing.Size(166, 13)
        Me.lblNumMsgTxs_2.TabIndex = 6
        Me.lblNumMsgTxs_2.Text = "Number of message transmissions"
        '
        'gbProgID
        '
        Me.gbProgID.Controls.Add(Me.gbPD)
        Me.gbProgID.Controls.Add(Me.gbRFD)
        Me.gbProgID.Controls.Add(Me.gbRadioID)
        Me.gbProgID.Location = New System.Drawing.Point(3, 437)
        Me.gbProgID.Name = "gbProgID"
        Me.gbProgID.Size = New System.Drawing.Size(766, 373)
        Me.gbProgID.TabIndex = 10021
        Me.gbProgID.TabStop = False
        Me.gbProgID.Text = "Program ID"
        Me.gbProgID.Visible = False
        '
        'gbPD
        '
        Me.gbPD.Controls.Add(Me.lblDLFW)
        Me.gbPD.Controls.Add(Me.lblFingerCode)
        Me.gbPD.Controls.Add(Me.rtbFinger)
        Me.gbPD.Location = New System.Drawing.Point(12, 176)
        Me.gbPD.Name = "gbPD"
        Me.gbPD.Size = New System.Drawing.Size(308, 104)
        Me.gbPD.TabIndex = 8
        Me.gbPD.TabStop = False
        Me.gbPD.Text = "Programming Data"
        '
        'lblDLFW
        '
        Me.lblDLFW.AutoSize = True
        Me.lblDLFW.Location = New System.Drawing.Point(15, 51)
        Me.lblDLFW.Name = "lblDLFW"
        Me.lblDLFW.Size = New System.Drawing.Size(135, 13)
        Me.lblDLFW.TabIndex = 1
        Me.lblDLFW.Text = "Date Last Re-Programmed:"
        '
        'lblFingerCode
        '
        Me.lblFingerCode.AutoSize = True
        Me.lblFingerCode.Location = New System.Drawing.Point(15, 28)
        Me.lblFingerCode.Name = "lblFingerCode"
        Me.lblFingerCode.Size = New System.Drawing.Size(67, 13)
        Me.lblFingerCode.TabIndex = 0
        Me.lblFingerCode.Text = "Finger Code:"
        '
        'rtbFinger
        '
        Me.rtbFinger.DetectUrls = False
        Me.rtbFinger.Location = New System.Drawing.Point(97, 25)
        Me.rtbFinger.MaxLength = 3
        Me.rtbFinger.Multiline = False
        Me.rtbFinger.Name = "rtbFinger"
        Me.rtbFinger.Size = New System.Drawing.Size(43, 20)
        Me.rtbFinger.TabIndex = 10
        Me.rtbFinger.Text = ""
        Me.rtbFinger.WordWrap = False
        '
        'gbRFD
        '
        Me.gbRFD.Controls.Add(Me.lblAlignFreq)
        Me.gbRFD.Controls.Add(Me.lblMaxFreq)
        Me.gbRFD.Controls.Add(Me.lblMinFreq)
        Me.gbRFD.Location = New System.Drawing.Point(326, 20)
        Me.gbRFD.Name = "gbRFD"
        Me.gbRFD.Size = New System.Drawing.Size(292, 120)
        Me.gbRFD.TabIndex = 7
        Me.gbRFD.TabStop = False
        Me.gbRFD.Text = "Radio Frequency Data"
        '
        'lblAlignFreq
        '
        Me.lblAlignFreq.AutoSize = True
        Me.lblAlignFreq.Location = New System.Drawing.Point(15, 74)
        Me.lblAlignFreq.Name = "lblAlignFreq"
        Me.lblAlignFreq.Size = New System.Drawing.Size(109, 13)
        Me.lblAlignFreq.TabIndex = 2
        Me.lblAlignFreq.Text = "Alignment Frequency:"
        '
        'lblMaxFreq
        '
        Me.lblMaxFreq.AutoSize = True
        Me.lblMaxFreq.Location = New System.Drawing.Point(15, 51)
        Me.lblMaxFreq.Name = "lblMaxFreq"
        Me.lblMaxFreq.Size = New System.Drawing.Size(107, 13)
        Me.lblMaxFreq.TabIndex = 1
        Me.lblMaxFreq.Text = "Maximum Frequency:"
        '
        'lblMinFreq
        '
        Me.lblMinFreq.AutoSize = True
        Me.lblMinFreq.Location = New System.Drawing.Point(15, 28)
        Me.lblMinFreq.Name = "lblMinFreq"
        Me.lblMinFreq.Size = New System.Drawing.Size(104, 13)
        Me.lblMinFreq.TabIndex = 0
        Me.lblMinFreq.Text = "Minimum Frequency:"
        '
        'gbRadioID
        '
        Me.gbRadioID.Controls.Add(Me.lblBoardSerNum)
        Me.gbRadioID.Controls.Add(Me.lblFCCID)
        Me.gbRadioID.Controls.Add(Me.lblEEDOM)
        Me.gbRadioID.Controls.Add(Me.lblSERIALN)
        Me.gbRadioID.Controls.Add(Me.lblFWRev)
        Me.gbRadioID.Location = New System.Drawing.Point(12, 20)
        Me.gbRadioID.Name = "gbRadioID"
        Me.gbRadioID.Size = New System.Drawing.Size(308, 150)
        Me.gbRadioID.TabIndex = 6
        Me.gbRadioID.TabStop = False
        Me.gbRadioID.Text = "Radio Identification"
        '
        'lblBoardSerNum
        '
        Me.lblBoardSerNum.AutoSize = True
        Me.lblBoardSerNum.Location = New System.Drawing.Point(15, 74)
        Me.lblBoardSerNum.Name = "lblBoardSerNum"
        Me.lblBoardSerNum.Size = New System.Drawing.Size(107, 13)
        Me.lblBoardSerNum.TabIndex = 4
        Me.lblBoardSerNum.Text = "Board Serial Number:"
        '
        'lblFCCID
        '
        Me.lblFCCID.AutoSize = True
        Me.lblFCCID.Location = New System.Drawing.Point(15, 123)
        Me.lblFCCID.Name = "lblFCCID"
        Me.lblFCCID.Size = New System.Drawing.Size(44, 13)
        Me.lblFCCID.TabIndex = 3
        Me.lblFCCID.Text = "FCC ID:"
        '
        'lblEEDOM
        '
        Me.lblEEDOM.AutoSize = True
        Me.lblEEDOM.Location = New System.Drawing.Point(15, 100)
        Me.lblEEDOM.Name = "lblEEDOM"
        Me.lblEEDOM.Size = New System.Drawing.Size(108, 13)
        Me.lblEEDOM.TabIndex = 2
        Me.lblEEDOM.Text = "Date of Manufacture:"
        '
        'lblSERIALN
        '
        Me.lblSERIALN.AutoSize = True
        Me.lblSERIALN.Location = New System.Drawing.Point(15, 51)
        Me.lblSERIALN.Name = "lblSERIALN"
        Me.lblSERIALN.Size = New System.Drawing.Size(103, 13)
        Me.lblSERIALN.TabIndex = 1
        Me.lblSERIALN.Text = "Case Serial Number:"
        '
        'lblFWRev
        '
        Me.lblFWRev.AutoSize = True
        Me.lblFWRev.Location = New System.Drawing.Point(15, 28)
        Me.lblFWRev.Name = "lblFWRev"
        Me.lblFWRev.Size = New System.Drawing.Size(90, 13)
        Me.lblFWRev.TabIndex = 0
        Me.lblFWRev.Text = "Firmware Version:"
        '
        'pnlTune
        '
        Me.pnlTune.Controls.Add(Me.cmdSaveTuning)
        Me.pnlTune.Controls.Add(Me.cmdReset)
        Me.pnlTune.Controls.Add(Me.lblSelect)
        Me.pnlTune.Controls.Add(Me.flpSelect)
        Me.pnlTune.Controls.Add(Me.rtb_AlignFreq)
        Me.pnlTune.Controls.Add(Me._lblFreq_0)
        Me.pnlTune.Controls.Add(Me._lbl2_1)
        Me.pnlTune.Controls.Add(Me.lblCustID)
        Me.pnlTune.Controls.Add(Me.flpAlign)
        Me.pnlTune.Location = New System.Drawing.Point(3, 1255)
        Me.pnlTune.Name = "pnlTune"
        Me.pnlTune.Size = New System.Drawing.Size(770, 442)
        Me.pnlTune.TabIndex = 10015
        Me.pnlTune.Visible = False
        '
        'cmdSaveTuning
        '
        Me.cmdSaveTuning.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveTuning.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveTuning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveTuning.Location = New System.Drawing.Point(454, 392)
        Me.cmdSaveTuning.Name = "cmdSaveTuning"
        Me.cmdSaveTuning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveTuning.Size = New System.Drawing.Size(120, 25)
        Me.cmdSaveTuning.TabIndex = 10013
        Me.cmdSaveTuning.Text = "Save Factory Tuning"
        Me.cmdSaveTuning.UseVisualStyleBackColor = False
        Me.cmdSaveTuning.Visible = False
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(577, 392)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(185, 25)
        Me.cmdReset.TabIndex = 9999
        Me.cmdReset.Text = "&Reset Radio to Factory Tuning"
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Location = New System.Drawing.Point(10, 17)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(37, 13)
        Me.lblSelect.TabIndex = 10003
        Me.lblSelect.Text = "Select"
        '
        'flpSelect
        '
        Me.flpSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpSelect.Controls.Add(Me.tlplSelect)
        Me.flpSelect.Location = New System.Drawing.Point(4, 24)
        Me.flpSelect.Name = "flpSelect"
        Me.flpSelect.Size = New System.Drawing.Size(92, 364)
        Me.flpSelect.TabIndex = 10002
        '
        'tlplSelect
        '
        Me.tlplSelect.ColumnCount = 1
        Me.tlplSelect.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlplSelect.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlplSelect.Controls.Add(Me.cmdExit, 0, 8)
        Me.tlplSelect.Controls.Add(Me.cmdFreq, 0, 0)
        Me.tlplSelect.Controls.Add(Me.cmdUser, 0, 7)
        Me.tlplSelect.Controls.Add(Me.cmdModBal, 0, 6)
        Me.tlplSelect.Controls.Add(Me.cmdDev, 0, 2)
        Me.tlplSelect.Controls.Add(Me.cmdDTMF, 0, 3)
        Me.tlplSelect.Controls.Add(Me.cmdPower, 0, 4)
        Me.tlplSelect.Controls.Add(Me.cmdTone, 0, 1)
        Me.tlplSelect.Location = New System.Drawing.Point(3, 3)
        Me.tlplSelect.Name = "tlplSelect"
        Me.tlplSelect.RowCount = 9
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlplSelect.Size = New System.Drawing.Size(82, 357)
        Me.tlplSelect.TabIndex = 0
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(6, 322)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(70, 25)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdFreq
        '
        Me.cmdFreq.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdFreq.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFreq.Location = New System.Drawing.Point(6, 7)
        Me.cmdFreq.Name = "cmdFreq"
        Me.cmdFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFreq.Size = New System.Drawing.Size(70, 25)
        Me.cmdFreq.TabIndex = 0
        Me.cmdFreq.Text = "Frequency"
        Me.cmdFreq.UseVisualStyleBackColor = False
        '
        'cmdUser
        '
        Me.cmdUser.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdUser.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUser.Location = New System.Drawing.Point(6, 280)
        Me.cmdUser.Name = "cmdUser"
        Me.cmdUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUser.Size = New System.Drawing.Size(70, 25)
        Me.cmdUser.TabIndex = 6
        Me.cmdUser.Text = "&Misc"
        Me.cmdUser.UseVisualStyleBackColor = False
        '
        'cmdModBal
        '
        Me.cmdModBal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdModBal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdModBal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdModBal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdModBal.Location = New System.Drawing.Point(6, 241)
        Me.cmdModBal.Name = "cmdModBal"
        Me.cmdModBal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdModBal.Size = New System.Drawing.Size(70, 25)
        Me.cmdModBal.TabIndex = 5
        Me.cmdModBal.Text = "Mod Bal"
        Me.cmdModBal.UseVisualStyleBackColor = False
        Me.cmdModBal.Visible = False
        '
        'cmdDev
        '
        Me.cmdDev.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDev.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDev.Location = New System.Drawing.Point(6, 85)
        Me.cmdDev.Name = "cmdDev"
        Me.cmdDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDev.Size = New System.Drawing.Size(70, 25)
        Me.cmdDev.TabIndex = 2
        Me.cmdDev.Text = "Voice"
        Me.cmdDev.UseVisualStyleBackColor = False
        '
        'cmdDTMF
        '
        Me.cmdDTMF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdDTMF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDTMF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDTMF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDTMF.Location = New System.Drawing.Point(6, 124)
        Me.cmdDTMF.Name = "cmdDTMF"
        Me.cmdDTMF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDTMF.Size = New System.Drawing.Size(70, 25)
        Me.cmdDTMF.TabIndex = 3
        Me.cmdDTMF.Text = "DTMF"
        Me.cmdDTMF.UseVisualStyleBackColor = False
        '
        'cmdPower
        '
        Me.cmdPower.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdPower.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPower.Location = New System.Drawing.Point(6, 163)
        Me.cmdPower.Name = "cmdPower"
        Me.cmdPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPower.Size = New System.Drawing.Size(70, 25)
        Me.cmdPower.TabIndex = 4
        Me.cmdPower.Text = "Power"
        Me.cmdPower.UseVisualStyleBackColor = False
        '
        'cmdTone
        '
        Me.cmdTone.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdTone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTone.Location = New System.Drawing.Point(6, 46)
        Me.cmdTone.Name = "cmdTone"
        Me.cmdTone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTone.Size = New System.Drawing.Size(70, 25)
        Me.cmdTone.TabIndex = 1
        Me.cmdTone.Text = "Tone"
        Me.cmdTone.UseVisualStyleBackColor = False
        '
        'rtb_AlignFreq
        '
        Me.rtb_AlignFreq.BackColor = System.Drawing.Color.White
        Me.rtb_AlignFreq.Location = New System.Drawing.Point(643, -3)
        Me.rtb_AlignFreq.Multiline = False
        Me.rtb_AlignFreq.Name = "rtb_AlignFreq"
        Me.rtb_AlignFreq.ReadOnly = True
        Me.rtb_AlignFreq.Size = New System.Drawing.Size(81, 20)
        Me.rtb_AlignFreq.TabIndex = 10001
        Me.rtb_AlignFreq.TabStop = False
        Me.rtb_AlignFreq.Text = "450.050"
        '
        '_lblFreq_0
        '
        Me.[_lblFreq_0].AutoSize = True
        Me.[_lblFreq_0].BackColor = System.Drawing.SystemColors.Control
        Me.[_lblFreq_0].Cursor = System.Windows.Forms.Cursors.Default
        Me.[_lblFreq_0].ForeColor = System.Drawing.SystemColors.ControlText
        Me.[_lblFreq_0].Location = New System.Drawing.Point(528, 0)
        Me.[_lblFreq_0].Name = "_lblFreq_0"
        Me.[_lblFreq_0].RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.[_lblFreq_0].Size = New System.Drawing.Size(109, 13)
        Me.[_lblFreq_0].TabIndex = 48
        Me.[_lblFreq_0].Text = "Alignment Frequency:"
        '
        '_lbl2_1
        '
        Me.[_lbl2_1].AutoSize = True
        Me.[_lbl2_1].BackColor = System.Drawing.SystemColors.Control
        Me.[_lbl2_1].Cursor = System.Windows.Forms.Cursors.Default
        Me.[_lbl2_1].ForeColor = System.Drawing.SystemColors.ControlText
        Me.[_lbl2_1].Location = New System.Drawing.Point(730, 0)
        Me.[_lbl2_1].Name = "_lbl2_1"
        Me.[_lbl2_1].RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.[_lbl2_1].Size = New System.Drawing.Size(29, 13)
        Me.[_lbl2_1].TabIndex = 47
        Me.[_lbl2_1].Text = "MHz"
        '
        'lblCustID
        '
        Me.lblCustID.AutoSize = True
        Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID.Location = New System.Drawing.Point(6, 0)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID.Size = New System.Drawing.Size(68, 13)
        Me.lblCustID.TabIndex = 44
        Me.lblCustID.Text = "Customer ID:"
        '
        'flpAlign
        '
        Me.flpAlign.Controls.Add(Me.gb2Tone)
        Me.flpAlign.Controls.Add(Me.gbFreqAlign)
        Me.flpAlign.Controls.Add(Me.gbModBalance)
        Me.flpAlign.Controls.Add(Me.gbTone)
        Me.flpAlign.Controls.Add(Me.gbDev)
        Me.flpAlign.Controls.Add(Me.gbPowerAlign)
        Me.flpAlign.Location = New System.Drawing.Point(99, 16)
        Me.flpAlign.Name = "flpAlign"
        Me.flpAlign.Size = New System.Drawing.Size(682, 372)
        Me.flpAlign.TabIndex = 10012
        '
        'gb2Tone
        '
        Me.gb2Tone.Controls.Add(Me.rtbDTMFDevHelp)
        Me.gb2Tone.Controls.Add(Me.tlpDTMF)
        Me.gb2Tone.Location = New System.Drawing.Point(3, 3)
        Me.gb2Tone.Name = "gb2Tone"
        Me.gb2Tone.Size = New System.Drawing.Size(682, 372)
        Me.gb2Tone.TabIndex = 10013
        Me.gb2Tone.TabStop = False
        Me.gb2Tone.Text = "DTMF"
        '
        'rtbDTMFDevHelp
        '
        Me.rtbDTMFDevHelp.BackColor = System.Drawing.Color.White
        Me.rtbDTMFDevHelp.Location = New System.Drawing.Point(280, 10)
        Me.rtbDTMFDevHelp.Name = "rtbDTMFDevHelp"
        Me.rtbDTMFDevHelp.ReadOnly = True
        Me.rtbDTMFDevHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbDTMFDevHelp.TabIndex = 1
        Me.rtbDTMFDevHelp.Text = resources.GetString("rtbDTMFDevHelp.Text")
        '
        'tlpDTMF
        '
        Me.tlpDTMF.ColumnCount = 3
        Me.tlpDTMF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpDTMF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.07463!))
        Me.tlpDTMF.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 31.71642!))
        Me.tlpDTMF.Controls.Add(Me.rbAlign_W_DTMF, 0, 0)
        Me.tlpDTMF.Controls.Add(Me.cmdCancel_7, 2, 8)
        Me.tlpDTMF.Controls.Add(Me._hsbAdjust_7, 0, 7)
        Me.tlpDTMF.Controls.Add(Me._cmdSave_7, 1, 8)
        Me.tlpDTMF.Controls.Add(Me.rbSidetoneLvl, 0, 6)
        Me.tlpDTMF.Controls.Add(Me._cmdTune_7, 0, 8)
        Me.tlpDTMF.Controls.Add(Me.rbDTMFOffTime, 0, 4)
        Me.tlpDTMF.Controls.Add(Me.rbTwoToneEnStartDel, 0, 5)
        Me.tlpDTMF.Controls.Add(Me.rbDTMFStartDly, 0, 2)
        Me.tlpDTMF.Controls.Add(Me.rbAlign_N_DTMF, 0, 1)
        Me.tlpDTMF.Controls.Add(Me.rbDTMFOnTime, 0, 3)
        Me.tlpDTMF.Controls.Add(Me.rtbAlign_W_DTMF, 2, 0)
        Me.tlpDTMF.Controls.Add(Me.rtbDTMFStartDly, 2, 2)
        Me.tlpDTMF.Controls.Add(Me.rtbDTMFOnTime, 2, 3)
        Me.tlpDTMF.Controls.Add(Me.rtbDTMFOffTime, 2, 4)
        Me.tlpDTMF.Controls.Add(Me.rtbTwoToneEnStartDel, 2, 5)
        Me.tlpDTMF.Controls.Add(Me.rtbSidetoneLvl, 2, 6)
        Me.tlpDTMF.Controls.Add(Me.rtbAlign_N_DTMF, 2, 1)
        Me.tlpDTMF.Location = New System.Drawing.Point(6, 21)
        Me.tlpDTMF.Name = "tlpDTMF"
        Me.tlpDTMF.RowCount = 9
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpDTMF.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpDTMF.Size = New System.Drawing.Size(268, 339)
        Me.tlpDTMF.TabIndex = 0
        '
        'rbAlign_W_DTMF
        '
        Me.rbAlign_W_DTMF.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbAlign_W_DTMF.AutoSize = True
        Me.rbAlign_W_DTMF.BackColor = System.Drawing.SystemColors.Control
        Me.rbAlign_W_DTMF.Checked = True
        Me.tlpDTMF.SetColumnSpan(Me.rbAlign_W_DTMF, 2)
        Me.rbAlign_W_DTMF.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbAlign_W_DTMF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAlign_W_DTMF.Location = New System.Drawing.Point(3, 10)
        Me.rbAlign_W_DTMF.Name = "rbAlign_W_DTMF"
        Me.rbAlign_W_DTMF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbAlign_W_DTMF.Size = New System.Drawing.Size(126, 17)
        Me.rbAlign_W_DTMF.TabIndex = 0
        Me.rbAlign_W_DTMF.TabStop = True
        Me.rbAlign_W_DTMF.Text = "Wide Band Deviation"
        Me.rbAlign_W_DTMF.UseVisualStyleBackColor = False
        '
        'cmdCancel_7
        '
        Me.cmdCancel_7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdCancel_7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_7.Enabled = False
        Me.cmdCancel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_7.Location = New System.Drawing.Point(185, 305)
        Me.cmdCancel_7.Name = "cmdCancel_7"
        Me.cmdCancel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_7.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_7.TabIndex = 11
        Me.cmdCancel_7.Text = "Cancel"
        Me.cmdCancel_7.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_7
        '
        Me.[_hsbAdjust_7].Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpDTMF.SetColumnSpan(Me.[_hsbAdjust_7], 3)
        Me.[_hsbAdjust_7].Cursor = System.Windows.Forms.Cursors.Default
        Me.[_hsbAdjust_7].Enabled = False
        Me.[_hsbAdjust_7].Location = New System.Drawing.Point(9, 267)
        Me.[_hsbAdjust_7].Maximum = 264
        Me.[_hsbAdjust_7].Name = "_hsbAdjust_7"
        Me.[_hsbAdjust_7].RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.[_hsbAdjust_7].Size = New System.Drawing.Size(250, 20)
        Me.[_hsbAdjust_7].TabIndex = 9
        Me.[_hsbAdjust_7].TabStop = True
        '
        '_cmdSave_7
        '
        Me.[_cmdSave_7].Anchor = System.Windows.Forms.AnchorStyles.None
        Me.[_cmdSave_7].BackColor = System.Drawing.SystemColors.Control
        Me.[_cmdSave_7].Cursor = System.Windows.Forms.Cursors.Default
        Me.[_cmdSave_7].Enabled = False
        Me.[_cmdSave_7].ForeColor = System.Drawing.SystemColors.ControlText
        Me.[_cmdSave_7].Location = New System.Drawing.Point(103, 305)
        Me.[_cmdSave_7].Name = "_cmdSave_7"
        Me.[_cmdSave_7].RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.[_cmdSave_7].Size = New System.Drawing.Size(65, 25)
        Me.[_cmdSave_7].TabIndex = 10
        Me.[_cmdSave_7].Text = "Save"
        Me.[_cmdSave_7].UseVisualStyleBackColor = False
        '
        'rbSidetoneLvl
        '
        Me.rbSidetoneLvl.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbSidetoneLvl.AutoSize = True
        Me.rbSidetoneLvl.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbSidetoneLvl, 2)
        Me.rbSidetoneLvl.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSidetoneLvl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSidetoneLvl.Location = New System.Drawing.Point(3, 232)
        Me.rbSidetoneLvl.Name = "rbSidetoneLvl"
        Me.rbSidetoneLvl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSidetoneLvl.Size = New System.Drawing.Size(113, 17)
        Me.rbSidetoneLvl.TabIndex = 6
        Me.rbSidetoneLvl.TabStop = True
        Me.rbSidetoneLvl.Text = "Sidetone Level (%)"
        Me.rbSidetoneLvl.UseVisualStyleBackColor = False
        Me.rbSidetoneLvl.Visible = False
        '
        '_cmdTune_7
        '
        Me.[_cmdTune_7].Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.[_cmdTune_7].BackColor = System.Drawing.SystemColors.Control
        Me.[_cmdTune_7].Cursor = System.Windows.Forms.Cursors.Default
        Me.[_cmdTune_7].ForeColor = System.Drawing.SystemColors.ControlText
        Me.[_cmdTune_7].Location = New System.Drawing.Point(21, 305)
        Me.[_cmdTune_7].Name = "_cmdTune_7"
        Me.[_cmdTune_7].RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.[_cmdTune_7].Size = New System.Drawing.Size(65, 25)
        Me.[_cmdTune_7].TabIndex = 8
        Me.[_cmdTune_7].Text = "Tune"
        Me.[_cmdTune_7].UseVisualStyleBackColor = False
        '
        'rbDTMFOffTime
        '
        Me.rbDTMFOffTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDTMFOffTime.AutoSize = True
        Me.rbDTMFOffTime.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbDTMFOffTime, 2)
        Me.rbDTMFOffTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDTMFOffTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDTMFOffTime.Location = New System.Drawing.Point(3, 158)
        Me.rbDTMFOffTime.Name = "rbDTMFOffTime"
        Me.rbDTMFOffTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDTMFOffTime.Size = New System.Drawing.Size(120, 17)
        Me.rbDTMFOffTime.TabIndex = 4
        Me.rbDTMFOffTime.TabStop = True
        Me.rbDTMFOffTime.Text = "DTMF Off Time (ms)"
        Me.rbDTMFOffTime.UseVisualStyleBackColor = False
        '
        'rbTwoToneEnStartDel
        '
        Me.rbTwoToneEnStartDel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbTwoToneEnStartDel.AutoSize = True
        Me.rbTwoToneEnStartDel.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbTwoToneEnStartDel, 2)
        Me.rbTwoToneEnStartDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbTwoToneEnStartDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbTwoToneEnStartDel.Location = New System.Drawing.Point(3, 195)
        Me.rbTwoToneEnStartDel.Name = "rbTwoToneEnStartDel"
        Me.rbTwoToneEnStartDel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbTwoToneEnStartDel.Size = New System.Drawing.Size(176, 17)
        Me.rbTwoToneEnStartDel.TabIndex = 5
        Me.rbTwoToneEnStartDel.TabStop = True
        Me.rbTwoToneEnStartDel.Text = "2-Tone Encode Start Delay (ms)"
        Me.rbTwoToneEnStartDel.UseVisualStyleBackColor = False
        Me.rbTwoToneEnStartDel.Visible = False
        '
        'rbDTMFStartDly
        '
        Me.rbDTMFStartDly.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDTMFStartDly.AutoSize = True
        Me.rbDTMFStartDly.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbDTMFStartDly, 2)
        Me.rbDTMFStartDly.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDTMFStartDly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDTMFStartDly.Location = New System.Drawing.Point(3, 84)
        Me.rbDTMFStartDly.Name = "rbDTMFStartDly"
        Me.rbDTMFStartDly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDTMFStartDly.Size = New System.Drawing.Size(132, 17)
        Me.rbDTMFStartDly.TabIndex = 2
        Me.rbDTMFStartDly.TabStop = True
        Me.rbDTMFStartDly.Text = "DTMF Start Delay (ms)"
        Me.rbDTMFStartDly.UseVisualStyleBackColor = False
        '
        'rbAlign_N_DTMF
        '
        Me.rbAlign_N_DTMF.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbAlign_N_DTMF.AutoSize = True
        Me.rbAlign_N_DTMF.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbAlign_N_DTMF, 2)
        Me.rbAlign_N_DTMF.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbAlign_N_DTMF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAlign_N_DTMF.Location = New System.Drawing.Point(3, 47)
        Me.rbAlign_N_DTMF.Name = "rbAlign_N_DTMF"
        Me.rbAlign_N_DTMF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbAlign_N_DTMF.Size = New System.Drawing.Size(135, 17)
        Me.rbAlign_N_DTMF.TabIndex = 1
        Me.rbAlign_N_DTMF.TabStop = True
        Me.rbAlign_N_DTMF.Text = "Narrow Band Deviation"
        Me.rbAlign_N_DTMF.UseVisualStyleBackColor = False
        '
        'rbDTMFOnTime
        '
        Me.rbDTMFOnTime.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDTMFOnTime.AutoSize = True
        Me.rbDTMFOnTime.BackColor = System.Drawing.SystemColors.Control
        Me.tlpDTMF.SetColumnSpan(Me.rbDTMFOnTime, 2)
        Me.rbDTMFOnTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDTMFOnTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDTMFOnTime.Location = New System.Drawing.Point(3, 121)
        Me.rbDTMFOnTime.Name = "rbDTMFOnTime"
        Me.rbDTMFOnTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDTMFOnTime.Size = New System.Drawing.Size(120, 17)
        Me.rbDTMFOnTime.TabIndex = 3
        Me.rbDTMFOnTime.TabStop = True
        Me.rbDTMFOnTime.Text = "DTMF On Time (ms)"
        Me.rbDTMFOnTime.UseVisualStyleBackColor = False
        '
        'rtbDTMFStartDly
        '
        Me.rtbDTMFStartDly.AccessibleName = "DTMF Start Delay"
        Me.rtbDTMFStartDly.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDTMFStartDly.Enabled = False
        Me.rtbDTMFStartDly.Location = New System.Drawing.Point(232, 82)
        Me.rtbDTMFStartDly.MaxLength = 4
        Me.rtbDTMFStartDly.Name = "rtbDTMFStartDly"
        Me.rtbDTMFStartDly.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFStartDly.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFStartDly.TabIndex = 10003
        Me.rtbDTMFStartDly.Tag = "I|0|8000|"
        Me.rtbDTMFStartDly.Text = "34"
        '
        'rtbTwoToneEnStartDel
        '
        Me.rtbTwoToneEnStartDel.AccessibleName = "2-Tone Encode Start Delay"
        Me.rtbTwoToneEnStartDel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbTwoToneEnStartDel.Enabled = False
        Me.rtbTwoToneEnStartDel.Location = New System.Drawing.Point(232, 193)
        Me.rtbTwoToneEnStartDel.MaxLength = 4
        Me.rtbTwoToneEnStartDel.Name = "rtbTwoToneEnStartDel"
        Me.rtbTwoToneEnStartDel.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTwoToneEnStartDel.Size = New System.Drawing.Size(33, 20)
        Me.rtbTwoToneEnStartDel.TabIndex = 10002
        Me.rtbTwoToneEnStartDel.Tag = "I|0|8000|"
        Me.rtbTwoToneEnStartDel.Text = "34"
        Me.rtbTwoToneEnStartDel.Visible = False
        '
        'rtbSidetoneLvl
        '
        Me.rtbSidetoneLvl.AccessibleName = "Sidetone Level"
        Me.rtbSidetoneLvl.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbSidetoneLvl.Enabled = False
    End Sub
#End Region
End Class
