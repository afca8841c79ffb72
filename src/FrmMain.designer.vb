Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblCustID_1 = New System.Windows.Forms.Label()
        Me.rtbAlign_W_DTMF = New System.Windows.Forms.RichTextBox()
        Me.rtbAlign_N_DTMF = New System.Windows.Forms.RichTextBox()
        Me.rtbDTMFOffTime = New System.Windows.Forms.RichTextBox()
        Me.rtbDTMFOnTime = New System.Windows.Forms.RichTextBox()
        Me.rtbTerminal = New System.Windows.Forms.RichTextBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.lblComStatus = New System.Windows.Forms.Label()
        Me.flpMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.gbSelcall = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.rtbIDCodeE = New System.Windows.Forms.RichTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.rtbIDDuration = New System.Windows.Forms.RichTextBox()
        Me.rtbIDDelay = New System.Windows.Forms.RichTextBox()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.rtbIDCode0 = New System.Windows.Forms.RichTextBox()
        Me.lblhz0 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.rtbIDCode5 = New System.Windows.Forms.RichTextBox()
        Me.lblhz5 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.rtbIDCode1 = New System.Windows.Forms.RichTextBox()
        Me.lblhz1 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.lblhz9 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.rtbIDCode9 = New System.Windows.Forms.RichTextBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.lblhz4 = New System.Windows.Forms.Label()
        Me.rtbIDCode6 = New System.Windows.Forms.RichTextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.rtbIDCode4 = New System.Windows.Forms.RichTextBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.lblhz8 = New System.Windows.Forms.Label()
        Me.lblhz6 = New System.Windows.Forms.Label()
        Me.lblhz3 = New System.Windows.Forms.Label()
        Me.rtbIDCode2 = New System.Windows.Forms.RichTextBox()
        Me.rtbIDCode8 = New System.Windows.Forms.RichTextBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lblhz2 = New System.Windows.Forms.Label()
        Me.rtbIDCode7 = New System.Windows.Forms.RichTextBox()
        Me.rtbIDCode3 = New System.Windows.Forms.RichTextBox()
        Me.lblhz7 = New System.Windows.Forms.Label()
        Me.cmdResetSelCall = New System.Windows.Forms.Button()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.gbMain_2 = New System.Windows.Forms.GroupBox()
        Me.gbVoiceMessages_2 = New System.Windows.Forms.GroupBox()
        Me.tlpVoiceMessages = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdRecordClosed1_2 = New System.Windows.Forms.Button()
        Me.cmdRecordOpen1_2 = New System.Windows.Forms.Button()
        Me.cmdPlayOpen1_2 = New System.Windows.Forms.Button()
        Me.cmd_RecordEscalateMsg = New System.Windows.Forms.Button()
        Me.rtb_EscalateMsg = New System.Windows.Forms.RichTextBox()
        Me.cmdRecLoBat_2 = New System.Windows.Forms.Button()
        Me.lbl_PlayEscalateMsg = New System.Windows.Forms.Label()
        Me.rtb_LoBat_Time_2 = New System.Windows.Forms.RichTextBox()
        Me.cmdPlayLoBat_2 = New System.Windows.Forms.Button()
        Me.lbl_LoBat_Time_2 = New System.Windows.Forms.Label()
        Me.lblVM_MaxRecTime = New System.Windows.Forms.Label()
        Me.lblVMReset_2 = New System.Windows.Forms.Label()
        Me.lblVMAssist_2 = New System.Windows.Forms.Label()
        Me.rtbOpen_Time1_2 = New System.Windows.Forms.RichTextBox()
        Me.rtbClosed_Time1_2 = New System.Windows.Forms.RichTextBox()
        Me.cmd_PlayEscalateMsg = New System.Windows.Forms.Button()
        Me.cmdPlayClosed1_2 = New System.Windows.Forms.Button()
        Me.gbEscalateChannel = New System.Windows.Forms.GroupBox()
        Me.chkWidebandINPUT_3 = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.cmbTxFrqTable1_3 = New System.Windows.Forms.ComboBox()
        Me.cmbTxScc1_3 = New System.Windows.Forms.ComboBox()
        Me.chkQCEncodePol1_3 = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.rtbTxFreq1_3 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlANISecondChannel = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.rbDTMF_ESC = New System.Windows.Forms.RadioButton()
        Me.rbSelcall_ESC = New System.Windows.Forms.RadioButton()
        Me.rbANINoneESC = New System.Windows.Forms.RadioButton()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlDTMF_ESC = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rtbDTMF_ESC = New System.Windows.Forms.RichTextBox()
        Me.pnlANINoneESC = New System.Windows.Forms.Panel()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.pnllSelcall_ESC = New System.Windows.Forms.Panel()
        Me.rtbSelcall_ESC = New System.Windows.Forms.RichTextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.rbDTMF1_2 = New System.Windows.Forms.RadioButton()
        Me.rbSelcall1_2 = New System.Windows.Forms.RadioButton()
        Me.rbANINone1_2 = New System.Windows.Forms.RadioButton()
        Me.flpANI_2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlANINone1_2 = New System.Windows.Forms.Panel()
        Me.rtbANINone1_2 = New System.Windows.Forms.RichTextBox()
        Me.pnllSelcall_1cl_2 = New System.Windows.Forms.Panel()
        Me.rtbSelcall_1cl_2 = New System.Windows.Forms.RichTextBox()
        Me.lblSelcall_1cl_2 = New System.Windows.Forms.Label()
        Me.pnlDTMF_1cl_2 = New System.Windows.Forms.Panel()
        Me.rtbDTMF_1cl_2 = New System.Windows.Forms.RichTextBox()
        Me.lblDTMF_1cl_2 = New System.Windows.Forms.Label()
        Me.gbFreq_2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkShortAlertTone1_2 = New System.Windows.Forms.CheckBox()
        Me.pnlAlertTone_2 = New System.Windows.Forms.Panel()
        Me.rbAlertToneLow_2 = New System.Windows.Forms.RadioButton()
        Me.rbAlertToneHigh_2 = New System.Windows.Forms.RadioButton()
        Me.chkTXAlertTone1_2 = New System.Windows.Forms.CheckBox()
        Me.chkEscalateEn = New System.Windows.Forms.CheckBox()
        Me.chkPressNHoldRes_2 = New System.Windows.Forms.CheckBox()
        Me.chkPTTProgEn = New System.Windows.Forms.CheckBox()
        Me.lblMsgDlyTX_2 = New System.Windows.Forms.Label()
        Me.lblsec_2 = New System.Windows.Forms.Label()
        Me.chkLBFAFB_2 = New System.Windows.Forms.CheckBox()
        Me.chkWidebandINPUT_2 = New System.Windows.Forms.CheckBox()
        Me.lblTblFreq_2 = New System.Windows.Forms.Label()
        Me.lblTX_Freq_2 = New System.Windows.Forms.Label()
        Me.lblQC_2 = New System.Windows.Forms.Label()
        Me.cmbTxFrqTable1_2 = New System.Windows.Forms.ComboBox()
        Me.cmbTxScc1_2 = New System.Windows.Forms.ComboBox()
        Me.chkQCEncodePol1_2 = New System.Windows.Forms.CheckBox()
        Me.lblHz_2 = New System.Windows.Forms.Label()
        Me.rtbTxFreq1_2 = New System.Windows.Forms.RichTextBox()
        Me.rtbMsgDlyTX_2 = New System.Windows.Forms.RichTextBox()
        Me.gbMessageRepeat_2 = New System.Windows.Forms.GroupBox()
        Me.cmbTimeBetweenMsgESC = New System.Windows.Forms.ComboBox()
        Me.lblTimeBetweenMsgESC = New System.Windows.Forms.Label()
        Me.cmbEscMsgOn = New System.Windows.Forms.ComboBox()
        Me.lblEscMsgOn = New System.Windows.Forms.Label()
        Me.pnlMsgRepOpen_2 = New System.Windows.Forms.Panel()
        Me.cmbRepeatPhraseOP1_2 = New System.Windows.Forms.ComboBox()
        Me.lblMsgRepReset_2 = New System.Windows.Forms.Label()
        Me.pnlMsgRepClose_2 = New System.Windows.Forms.Panel()
        Me.cmbRepeatPhraseCL1_2 = New System.Windows.Forms.ComboBox()
        Me.cmbRepeatMsgCL1_2 = New System.Windows.Forms.ComboBox()
        Me.cmbTimeBetweenMsgCL1_2 = New System.Windows.Forms.ComboBox()
        Me.lblMsgRepAssist_2 = New System.Windows.Forms.Label()
        Me.lblTimeBetnTxs_2 = New System.Windows.Forms.Label()
        Me.lblRepMsgOnTx_2 = New System.Windows.Forms.Label()
        Me.lblNumMsgTxs_2 = New System.Windows.Forms.Label()
        Me.gbProgID = New System.Windows.Forms.GroupBox()
        Me.gbPD = New System.Windows.Forms.GroupBox()
        Me.lblDLFW = New System.Windows.Forms.Label()
        Me.lblFingerCode = New System.Windows.Forms.Label()
        Me.rtbFinger = New System.Windows.Forms.RichTextBox()
        Me.gbRFD = New System.Windows.Forms.GroupBox()
        Me.lblAlignFreq = New System.Windows.Forms.Label()
        Me.lblMaxFreq = New System.Windows.Forms.Label()
        Me.lblMinFreq = New System.Windows.Forms.Label()
        Me.gbRadioID = New System.Windows.Forms.GroupBox()
        Me.lblBoardSerNum = New System.Windows.Forms.Label()
        Me.lblFCCID = New System.Windows.Forms.Label()
        Me.lblEEDOM = New System.Windows.Forms.Label()
        Me.lblSERIALN = New System.Windows.Forms.Label()
        Me.lblFWRev = New System.Windows.Forms.Label()
        Me.pnlTune = New System.Windows.Forms.Panel()
        Me.cmdSaveTuning = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.flpSelect = New System.Windows.Forms.FlowLayoutPanel()
        Me.tlplSelect = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdFreq = New System.Windows.Forms.Button()
        Me.cmdUser = New System.Windows.Forms.Button()
        Me.cmdModBal = New System.Windows.Forms.Button()
        Me.cmdDev = New System.Windows.Forms.Button()
        Me.cmdDTMF = New System.Windows.Forms.Button()
        Me.cmdPower = New System.Windows.Forms.Button()
        Me.cmdTone = New System.Windows.Forms.Button()
        Me.rtb_AlignFreq = New System.Windows.Forms.RichTextBox()
        Me._lblFreq_0 = New System.Windows.Forms.Label()
        Me._lbl2_1 = New System.Windows.Forms.Label()
        Me.lblCustID = New System.Windows.Forms.Label()
        Me.flpAlign = New System.Windows.Forms.FlowLayoutPanel()
        Me.gb2Tone = New System.Windows.Forms.GroupBox()
        Me.rtbDTMFDevHelp = New System.Windows.Forms.RichTextBox()
        Me.tlpDTMF = New System.Windows.Forms.TableLayoutPanel()
        Me.rbAlign_W_DTMF = New System.Windows.Forms.RadioButton()
        Me.cmdCancel_7 = New System.Windows.Forms.Button()
        Me._hsbAdjust_7 = New System.Windows.Forms.HScrollBar()
        Me._cmdSave_7 = New System.Windows.Forms.Button()
        Me.rbSidetoneLvl = New System.Windows.Forms.RadioButton()
        Me._cmdTune_7 = New System.Windows.Forms.Button()
        Me.rbDTMFOffTime = New System.Windows.Forms.RadioButton()
        Me.rbTwoToneEnStartDel = New System.Windows.Forms.RadioButton()
        Me.rbDTMFStartDly = New System.Windows.Forms.RadioButton()
        Me.rbAlign_N_DTMF = New System.Windows.Forms.RadioButton()
        Me.rbDTMFOnTime = New System.Windows.Forms.RadioButton()
        Me.rtbDTMFStartDly = New System.Windows.Forms.RichTextBox()
        Me.rtbTwoToneEnStartDel = New System.Windows.Forms.RichTextBox()
        Me.rtbSidetoneLvl = New System.Windows.Forms.RichTextBox()
        Me.gbFreqAlign = New System.Windows.Forms.GroupBox()
        Me.rtbFreqHlp = New System.Windows.Forms.RichTextBox()
        Me.tlpFrequency = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdCancel_1 = New System.Windows.Forms.Button()
        Me._hsbAdjust_1 = New System.Windows.Forms.HScrollBar()
        Me.rbDigFreqAdj = New System.Windows.Forms.RadioButton()
        Me._cmdSave_1 = New System.Windows.Forms.Button()
        Me._OptSelect_1 = New System.Windows.Forms.RadioButton()
        Me.rtbDigFreqAdj = New System.Windows.Forms.RichTextBox()
        Me.rtbFreqAdj = New System.Windows.Forms.RichTextBox()
        Me._cmdTune_1 = New System.Windows.Forms.Button()
        Me.gbModBalance = New System.Windows.Forms.GroupBox()
        Me.rtbModBalanceHelp = New System.Windows.Forms.RichTextBox()
        Me.tlpBalance = New System.Windows.Forms.TableLayoutPanel()
        Me.rtbAlignBal = New System.Windows.Forms.RichTextBox()
        Me.rbAlignBal = New System.Windows.Forms.RadioButton()
        Me._hsbAdjust_2 = New System.Windows.Forms.HScrollBar()
        Me.cmdCancel_2 = New System.Windows.Forms.Button()
        Me._cmdSave_2 = New System.Windows.Forms.Button()
        Me._cmdTune_2 = New System.Windows.Forms.Button()
        Me.gbTone = New System.Windows.Forms.GroupBox()
        Me.rtbQCDevHlp = New System.Windows.Forms.RichTextBox()
        Me.tlpTone = New System.Windows.Forms.TableLayoutPanel()
        Me._hsbAdjust_3 = New System.Windows.Forms.HScrollBar()
        Me._OptSelect_4 = New System.Windows.Forms.RadioButton()
        Me.cmdCancel_3 = New System.Windows.Forms.Button()
        Me._cmdSave_3 = New System.Windows.Forms.Button()
        Me._cmdTune_3 = New System.Windows.Forms.Button()
        Me._OptSelect_5 = New System.Windows.Forms.RadioButton()
        Me.rtbQCDevNB = New System.Windows.Forms.RichTextBox()
        Me.rtbQCDevWB = New System.Windows.Forms.RichTextBox()
        Me.gbDev = New System.Windows.Forms.GroupBox()
        Me.tlpVoice = New System.Windows.Forms.TableLayoutPanel()
        Me.cmdCancel_4 = New System.Windows.Forms.Button()
        Me._OptSelect_10 = New System.Windows.Forms.RadioButton()
        Me._cmdSave_4 = New System.Windows.Forms.Button()
        Me._cmdTune_4 = New System.Windows.Forms.Button()
        Me._hsbAdjust_4 = New System.Windows.Forms.HScrollBar()
        Me.rtbVoiceWB = New System.Windows.Forms.RichTextBox()
        Me.rbDigitalSuperDev = New System.Windows.Forms.RadioButton()
        Me.rtbDigitalSuperDev = New System.Windows.Forms.RichTextBox()
        Me.rbDigitalDev = New System.Windows.Forms.RadioButton()
        Me.rtbDigitalDev = New System.Windows.Forms.RichTextBox()
        Me._OptSelect_12 = New System.Windows.Forms.RadioButton()
        Me.rtbVoiceNB = New System.Windows.Forms.RichTextBox()
        Me._OptSelect_13 = New System.Windows.Forms.RadioButton()
        Me.rtbVoiceQCNB = New System.Windows.Forms.RichTextBox()
        Me._OptSelect_11 = New System.Windows.Forms.RadioButton()
        Me.rtbVoiceQCWB = New System.Windows.Forms.RichTextBox()
        Me.rtbVoiceDevHelp = New System.Windows.Forms.RichTextBox()
        Me.gbPowerAlign = New System.Windows.Forms.GroupBox()
        Me.rtbPowerHelp = New System.Windows.Forms.RichTextBox()
        Me.tlpPower = New System.Windows.Forms.TableLayoutPanel()
        Me._OptSelect_21 = New System.Windows.Forms.RadioButton()
        Me._cmdSave_5 = New System.Windows.Forms.Button()
        Me.cmdCancel_5 = New System.Windows.Forms.Button()
        Me._OptSelect_20 = New System.Windows.Forms.RadioButton()
        Me._cmdTune_5 = New System.Windows.Forms.Button()
        Me._hsbAdjust_5 = New System.Windows.Forms.HScrollBar()
        Me._OptSelect_23 = New System.Windows.Forms.RadioButton()
        Me._OptSelect_22 = New System.Windows.Forms.RadioButton()
        Me.rtbLowPwr = New System.Windows.Forms.RichTextBox()
        Me.rtbHighPwr = New System.Windows.Forms.RichTextBox()
        Me.rtbLowPwrBal = New System.Windows.Forms.RichTextBox()
        Me.rtbHighPwrBal = New System.Windows.Forms.RichTextBox()
        Me.pnlStatus = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelStatus2 = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.rtbCustID = New System.Windows.Forms.RichTextBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.tlpOK_Cancel = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip()
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRadio = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmReadRadio = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProgramRadio = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTerminalMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmUpgradeFirmware = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadioPersonalityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProgramID = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSelcallFrequencyTablle = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.QUARINORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Input4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmTuneRaido = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmProgrammerHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmRQTUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmQUARINORUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.gbInput1 = New System.Windows.Forms.GroupBox()
        Me.gbVoiceMessages = New System.Windows.Forms.GroupBox()
        Me.pnlVoiceMsgOpen = New System.Windows.Forms.Panel()
        Me.lblVMReset = New System.Windows.Forms.Label()
        Me.cmdPlayOpen1 = New System.Windows.Forms.Button()
        Me.cmdRecordOpen1 = New System.Windows.Forms.Button()
        Me.lblVMOpen = New System.Windows.Forms.Label()
        Me.rtbOpen_Time1 = New System.Windows.Forms.RichTextBox()
        Me.rtbMsgInp_1_Op_Rec = New System.Windows.Forms.RichTextBox()
        Me.lblVMKeyfobOp = New System.Windows.Forms.Label()
        Me.pnlVoiceMsgClose = New System.Windows.Forms.Panel()
        Me.lblVMAssist = New System.Windows.Forms.Label()
        Me.cmdPlayClosed1 = New System.Windows.Forms.Button()
        Me.rtbClosed_Time1 = New System.Windows.Forms.RichTextBox()
        Me.cmdRecordClosed1 = New System.Windows.Forms.Button()
        Me.rtbMsgInp_1_Cl_Rec = New System.Windows.Forms.RichTextBox()
        Me.lblVMClosed = New System.Windows.Forms.Label()
        Me.lblVMKeyfobCl = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.gbFreq = New System.Windows.Forms.GroupBox()
        Me.chkWidebandINPUT = New System.Windows.Forms.CheckBox()
        Me.lblTblFreq = New System.Windows.Forms.Label()
        Me.lblTX_Freq = New System.Windows.Forms.Label()
        Me.lblQC = New System.Windows.Forms.Label()
        Me.cmbTxFrqTable1 = New System.Windows.Forms.ComboBox()
        Me.cmbTxScc1 = New System.Windows.Forms.ComboBox()
        Me.chkQCEncodePol1 = New System.Windows.Forms.CheckBox()
        Me.chkCompand1 = New System.Windows.Forms.CheckBox()
        Me.lblHz = New System.Windows.Forms.Label()
        Me.rtbTxFreq1 = New System.Windows.Forms.RichTextBox()
        Me.gbAlertTone = New System.Windows.Forms.GroupBox()
        Me.pnlAlertTone = New System.Windows.Forms.Panel()
        Me.rbAlertToneLow = New System.Windows.Forms.RadioButton()
        Me.rbAlertToneHigh = New System.Windows.Forms.RadioButton()
        Me.chkTXAlertTone1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.pnlMsgRepOpen = New System.Windows.Forms.Panel()
        Me.cmbRepeatMsgOP1 = New System.Windows.Forms.ComboBox()
        Me.cmbRepeatPhraseOP1 = New System.Windows.Forms.ComboBox()
        Me.cmbTimeBetweenMsgOP1 = New System.Windows.Forms.ComboBox()
        Me.lblMsgRepReset = New System.Windows.Forms.Label()
        Me.lblMsgRepKeyfobOp = New System.Windows.Forms.Label()
        Me.lblMsgRepOp = New System.Windows.Forms.Label()
        Me.pnlMsgRepClose = New System.Windows.Forms.Panel()
        Me.lblMsgRepAssist = New System.Windows.Forms.Label()
        Me.lblMsgRepCl1 = New System.Windows.Forms.Label()
        Me.cmbRepeatPhraseCL1 = New System.Windows.Forms.ComboBox()
        Me.cmbRepeatMsgCL1 = New System.Windows.Forms.ComboBox()
        Me.cmbTimeBetweenMsgCL1 = New System.Windows.Forms.ComboBox()
        Me.lblMsgRepKeyfobCl = New System.Windows.Forms.Label()
        Me.lblTimeBetnTxs = New System.Windows.Forms.Label()
        Me.lblRepMsgOnTx = New System.Windows.Forms.Label()
        Me.lblNumMsgTxs = New System.Windows.Forms.Label()
        Me.gbLatching1 = New System.Windows.Forms.GroupBox()
        Me.chkLatchClosed1 = New System.Windows.Forms.CheckBox()
        Me.chkPressNHoldRes = New System.Windows.Forms.CheckBox()
        Me.rbLatchClosed1 = New System.Windows.Forms.RadioButton()
        Me.rbLatchNone1 = New System.Windows.Forms.RadioButton()
        Me.chkLatchOpen1 = New System.Windows.Forms.CheckBox()
        Me.rbLatchOpen1 = New System.Windows.Forms.RadioButton()
        Me.lblInputNum = New System.Windows.Forms.Label()
        Me.gbAnalogSet1 = New System.Windows.Forms.GroupBox()
        Me.rtbHyst1 = New System.Windows.Forms.RichTextBox()
        Me.rtbLoAnaSetPt1 = New System.Windows.Forms.RichTextBox()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rtbHiAnaSetPt1 = New System.Windows.Forms.RichTextBox()
        Me.gbANI1 = New System.Windows.Forms.GroupBox()
        Me.pnlANIOpen = New System.Windows.Forms.Panel()
        Me.lblANIKeyOp = New System.Windows.Forms.Label()
        Me.lblANIReset = New System.Windows.Forms.Label()
        Me.lblDTMF_1op = New System.Windows.Forms.Label()
        Me.lblSelcall_1op = New System.Windows.Forms.Label()
        Me.lblANIOpen = New System.Windows.Forms.Label()
        Me.rtbDTMF_1op = New System.Windows.Forms.RichTextBox()
        Me.rtbSelcall_1op = New System.Windows.Forms.RichTextBox()
        Me.rbDTMF1 = New System.Windows.Forms.RadioButton()
        Me.rbSelcall1 = New System.Windows.Forms.RadioButton()
        Me.rbANINone1 = New System.Windows.Forms.RadioButton()
        Me.pnlANIClosed = New System.Windows.Forms.Panel()
        Me.lblDTMF_1cl = New System.Windows.Forms.Label()
        Me.lblANIAssist = New System.Windows.Forms.Label()
        Me.lblANIKeyCl = New System.Windows.Forms.Label()
        Me.rtbDTMF_1cl = New System.Windows.Forms.RichTextBox()
        Me.rtbSelcall_1cl = New System.Windows.Forms.RichTextBox()
        Me.lblSelcall_1cl = New System.Windows.Forms.Label()
        Me.lblANIClosed = New System.Windows.Forms.Label()
        Me.gbInput1Type = New System.Windows.Forms.GroupBox()
        Me.rbPS = New System.Windows.Forms.RadioButton()
        Me.rbTermAlm1 = New System.Windows.Forms.RadioButton()
        Me.rbAnalog1 = New System.Windows.Forms.RadioButton()
        Me.rbContactClo1 = New System.Windows.Forms.RadioButton()
        Me.rbKeyfob1 = New System.Windows.Forms.RadioButton()
        Me.lblMHz = New System.Windows.Forms.Label()
        Me.gbInOP1 = New System.Windows.Forms.GroupBox()
        Me.pnlInOPOpen = New System.Windows.Forms.Panel()
        Me.lblInputOpKeyfobOp = New System.Windows.Forms.Label()
        Me.lblInputOpReset = New System.Windows.Forms.Label()
        Me.lblInputOpOpen = New System.Windows.Forms.Label()
        Me.cmbDebounceTimeOp1 = New System.Windows.Forms.ComboBox()
        Me.pnlInOPClosed = New System.Windows.Forms.Panel()
        Me.cmbDebounceTimeCl1 = New System.Windows.Forms.ComboBox()
        Me.lblInputOpKeyfobCl = New System.Windows.Forms.Label()
        Me.lblInputOpClosed = New System.Windows.Forms.Label()
        Me.lblInputOpAssist = New System.Windows.Forms.Label()
        Me.flpMain.SuspendLayout()
        Me.gbSelcall.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.gbMain_2.SuspendLayout()
        Me.gbVoiceMessages_2.SuspendLayout()
        Me.tlpVoiceMessages.SuspendLayout()
        Me.gbEscalateChannel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlANISecondChannel.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.pnlDTMF_ESC.SuspendLayout()
        Me.pnlANINoneESC.SuspendLayout()
        Me.pnllSelcall_ESC.SuspendLayout()
        Me.flpANI_2.SuspendLayout()
        Me.pnlANINone1_2.SuspendLayout()
        Me.pnllSelcall_1cl_2.SuspendLayout()
        Me.pnlDTMF_1cl_2.SuspendLayout()
        Me.gbFreq_2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.pnlAlertTone_2.SuspendLayout()
        Me.gbMessageRepeat_2.SuspendLayout()
        Me.pnlMsgRepOpen_2.SuspendLayout()
        Me.pnlMsgRepClose_2.SuspendLayout()
        Me.gbProgID.SuspendLayout()
        Me.gbPD.SuspendLayout()
        Me.gbRFD.SuspendLayout()
        Me.gbRadioID.SuspendLayout()
        Me.pnlTune.SuspendLayout()
        Me.flpSelect.SuspendLayout()
        Me.tlplSelect.SuspendLayout()
        Me.flpAlign.SuspendLayout()
        Me.gb2Tone.SuspendLayout()
        Me.tlpDTMF.SuspendLayout()
        Me.gbFreqAlign.SuspendLayout()
        Me.tlpFrequency.SuspendLayout()
        Me.gbModBalance.SuspendLayout()
        Me.tlpBalance.SuspendLayout()
        Me.gbTone.SuspendLayout()
        Me.tlpTone.SuspendLayout()
        Me.gbDev.SuspendLayout()
        Me.tlpVoice.SuspendLayout()
        Me.gbPowerAlign.SuspendLayout()
        Me.tlpPower.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tlpOK_Cancel.SuspendLayout()
        Me.MenuStripMain.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.gbInput1.SuspendLayout()
        Me.gbVoiceMessages.SuspendLayout()
        Me.pnlVoiceMsgOpen.SuspendLayout()
        Me.pnlVoiceMsgClose.SuspendLayout()
        Me.gbFreq.SuspendLayout()
        Me.gbAlertTone.SuspendLayout()
        Me.pnlAlertTone.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.pnlMsgRepOpen.SuspendLayout()
        Me.pnlMsgRepClose.SuspendLayout()
        Me.gbLatching1.SuspendLayout()
        Me.gbAnalogSet1.SuspendLayout()
        Me.gbANI1.SuspendLayout()
        Me.pnlANIOpen.SuspendLayout()
        Me.pnlANIClosed.SuspendLayout()
        Me.gbInput1Type.SuspendLayout()
        Me.gbInOP1.SuspendLayout()
        Me.pnlInOPOpen.SuspendLayout()
        Me.pnlInOPClosed.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 24000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'lblCustID_1
        '
        Me.lblCustID_1.AutoSize = True
        Me.lblCustID_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID_1.Location = New System.Drawing.Point(331, 27)
        Me.lblCustID_1.Name = "lblCustID_1"
        Me.lblCustID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID_1.Size = New System.Drawing.Size(68, 13)
        Me.lblCustID_1.TabIndex = 32
        Me.lblCustID_1.Text = "Customer ID:"
        Me.ToolTip1.SetToolTip(Me.lblCustID_1, "allows customer specific information to be stored in radio memory")
        '
        'rtbAlign_W_DTMF
        '
        Me.rtbAlign_W_DTMF.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbAlign_W_DTMF.Enabled = False
        Me.rtbAlign_W_DTMF.Location = New System.Drawing.Point(232, 8)
        Me.rtbAlign_W_DTMF.MaxLength = 4
        Me.rtbAlign_W_DTMF.Name = "rtbAlign_W_DTMF"
        Me.rtbAlign_W_DTMF.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbAlign_W_DTMF.Size = New System.Drawing.Size(33, 20)
        Me.rtbAlign_W_DTMF.TabIndex = 10006
        Me.rtbAlign_W_DTMF.Tag = ""
        Me.rtbAlign_W_DTMF.Text = "12"
        Me.ToolTip1.SetToolTip(Me.rtbAlign_W_DTMF, "The DTMF On Time can be set from 0 to 7968 ms.")
        '
        'rtbAlign_N_DTMF
        '
        Me.rtbAlign_N_DTMF.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbAlign_N_DTMF.Enabled = False
        Me.rtbAlign_N_DTMF.Location = New System.Drawing.Point(232, 45)
        Me.rtbAlign_N_DTMF.MaxLength = 4
        Me.rtbAlign_N_DTMF.Name = "rtbAlign_N_DTMF"
        Me.rtbAlign_N_DTMF.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbAlign_N_DTMF.Size = New System.Drawing.Size(33, 20)
        Me.rtbAlign_N_DTMF.TabIndex = 10007
        Me.rtbAlign_N_DTMF.Tag = ""
        Me.rtbAlign_N_DTMF.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbAlign_N_DTMF, "The DTMF On Time can be set from 0 to 7968 ms.")
        '
        'rtbDTMFOffTime
        '
        Me.rtbDTMFOffTime.AccessibleName = "DTMF Off Time"
        Me.rtbDTMFOffTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDTMFOffTime.Enabled = False
        Me.rtbDTMFOffTime.Location = New System.Drawing.Point(232, 156)
        Me.rtbDTMFOffTime.MaxLength = 4
        Me.rtbDTMFOffTime.Name = "rtbDTMFOffTime"
        Me.rtbDTMFOffTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFOffTime.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFOffTime.TabIndex = 10005
        Me.rtbDTMFOffTime.Tag = "I|0|8000|"
        Me.rtbDTMFOffTime.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbDTMFOffTime, "The DTMF On Time can be set from 0 to 7968 ms.")
        '
        'rtbDTMFOnTime
        '
        Me.rtbDTMFOnTime.AccessibleName = "DTMF On Time"
        Me.rtbDTMFOnTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDTMFOnTime.Enabled = False
        Me.rtbDTMFOnTime.Location = New System.Drawing.Point(232, 119)
        Me.rtbDTMFOnTime.MaxLength = 4
        Me.rtbDTMFOnTime.Name = "rtbDTMFOnTime"
        Me.rtbDTMFOnTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFOnTime.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFOnTime.TabIndex = 10004
        Me.rtbDTMFOnTime.Tag = "I|0|8000|"
        Me.rtbDTMFOnTime.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbDTMFOnTime, "The DTMF On Time can be set from 0 to 7968 ms.")
        '
        'rtbTerminal
        '
        Me.rtbTerminal.BackColor = System.Drawing.SystemColors.Window
        Me.rtbTerminal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTerminal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rtbTerminal.Location = New System.Drawing.Point(3, 816)
        Me.rtbTerminal.Name = "rtbTerminal"
        Me.rtbTerminal.Size = New System.Drawing.Size(772, 433)
        Me.rtbTerminal.TabIndex = 44
        Me.rtbTerminal.Text = ""
        Me.rtbTerminal.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'lblComStatus
        '
        Me.lblComStatus.AutoSize = True
        Me.lblComStatus.ForeColor = System.Drawing.Color.Red
        Me.lblComStatus.Location = New System.Drawing.Point(679, 6)
        Me.lblComStatus.Name = "lblComStatus"
        Me.lblComStatus.Size = New System.Drawing.Size(77, 13)
        Me.lblComStatus.TabIndex = 58
        Me.lblComStatus.Text = "Dis-Connected"
        '
        'flpMain
        '
        Me.flpMain.Controls.Add(Me.gbMain_2)
        Me.flpMain.Controls.Add(Me.gbProgID)
        Me.flpMain.Controls.Add(Me.rtbTerminal)
        Me.flpMain.Controls.Add(Me.pnlTune)
        Me.flpMain.Controls.Add(Me.gbSelcall)
        Me.flpMain.Location = New System.Drawing.Point(0, 53)
        Me.flpMain.Name = "flpMain"
        Me.flpMain.Size = New System.Drawing.Size(784, 436)
        Me.flpMain.TabIndex = 59
        Me.flpMain.Visible = False
        '
        'gbSelcall
        '
        Me.gbSelcall.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.gbSelcall.Controls.Add(Me.TableLayoutPanel3)
        Me.gbSelcall.Controls.Add(Me.TableLayoutPanel2)
        Me.gbSelcall.Controls.Add(Me.cmdResetSelCall)
        Me.gbSelcall.Controls.Add(Me.Label110)
        Me.gbSelcall.Location = New System.Drawing.Point(3, 1703)
        Me.gbSelcall.Name = "gbSelcall"
        Me.gbSelcall.Size = New System.Drawing.Size(766, 434)
        Me.gbSelcall.TabIndex = 10019
        Me.gbSelcall.TabStop = False
        Me.gbSelcall.Text = "Selcall"
        Me.gbSelcall.Visible = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel3.Controls.Add(Me.Label83, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCodeE, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label12, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label107, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDDuration, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDDelay, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label108, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label109, 0, 2)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(13, 193)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(234, 102)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Label83
        '
        Me.Label83.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(3, 10)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(42, 13)
        Me.Label83.TabIndex = 110
        Me.Label83.Text = "Repeat"
        '
        'rtbIDCodeE
        '
        Me.rtbIDCodeE.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbIDCodeE.Location = New System.Drawing.Point(154, 7)
        Me.rtbIDCodeE.MaxLength = 4
        Me.rtbIDCodeE.Multiline = False
        Me.rtbIDCodeE.Name = "rtbIDCodeE"
        Me.rtbIDCodeE.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCodeE.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCodeE.TabIndex = 0
        Me.rtbIDCodeE.Tag = "D|450|2110|"
        Me.rtbIDCodeE.Text = ""
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(211, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 115
        Me.Label12.Text = "Hz"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(211, 78)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "ms"
        '
        'Label107
        '
        Me.Label107.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(3, 44)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(89, 13)
        Me.Label107.TabIndex = 59
        Me.Label107.Text = "Selcall start delay"
        '
        'rtbIDDuration
        '
        Me.rtbIDDuration.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbIDDuration.Location = New System.Drawing.Point(154, 75)
        Me.rtbIDDuration.MaxLength = 4
        Me.rtbIDDuration.Multiline = False
        Me.rtbIDDuration.Name = "rtbIDDuration"
        Me.rtbIDDuration.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDDuration.TabIndex = 2
        Me.rtbIDDuration.Tag = "D|1|8000|"
        Me.rtbIDDuration.Text = ""
        '
        'rtbIDDelay
        '
        Me.rtbIDDelay.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbIDDelay.Location = New System.Drawing.Point(154, 41)
        Me.rtbIDDelay.MaxLength = 4
        Me.rtbIDDelay.Multiline = False
        Me.rtbIDDelay.Name = "rtbIDDelay"
        Me.rtbIDDelay.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDDelay.TabIndex = 1
        Me.rtbIDDelay.Tag = "D|1|8000|"
        Me.rtbIDDelay.Text = ""
        '
        'Label108
        '
        Me.Label108.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(211, 44)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(20, 13)
        Me.Label108.TabIndex = 60
        Me.Label108.Text = "ms"
        '
        'Label109
        '
        Me.Label109.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(3, 78)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(75, 13)
        Me.Label109.TabIndex = 56
        Me.Label109.Text = "Selcall on time"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 7
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label106, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode0, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz0, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label101, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode5, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz5, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label105, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode1, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz1, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label100, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label102, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz9, 6, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label97, 4, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode9, 5, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label104, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz4, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode6, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label99, 4, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode4, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label103, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz8, 6, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz6, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz3, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode2, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode8, 5, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label98, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz2, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode7, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbIDCode3, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblhz7, 6, 2)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(13, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(234, 168)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'Label106
        '
        Me.Label106.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(3, 10)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(13, 13)
        Me.Label106.TabIndex = 76
        Me.Label106.Text = "0"
        '
        'rtbIDCode0
        '
        Me.rtbIDCode0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode0.Location = New System.Drawing.Point(22, 6)
        Me.rtbIDCode0.MaxLength = 4
        Me.rtbIDCode0.Multiline = False
        Me.rtbIDCode0.Name = "rtbIDCode0"
        Me.rtbIDCode0.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode0.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode0.TabIndex = 0
        Me.rtbIDCode0.Tag = "D|450|2110|"
        Me.rtbIDCode0.Text = ""
        '
        'lblhz0
        '
        Me.lblhz0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz0.AutoSize = True
        Me.lblhz0.Location = New System.Drawing.Point(79, 10)
        Me.lblhz0.Name = "lblhz0"
        Me.lblhz0.Size = New System.Drawing.Size(20, 13)
        Me.lblhz0.TabIndex = 0
        Me.lblhz0.Text = "Hz"
        '
        'Label101
        '
        Me.Label101.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(135, 10)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(13, 13)
        Me.Label101.TabIndex = 81
        Me.Label101.Text = "5"
        '
        'rtbIDCode5
        '
        Me.rtbIDCode5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode5.Location = New System.Drawing.Point(154, 6)
        Me.rtbIDCode5.MaxLength = 4
        Me.rtbIDCode5.Multiline = False
        Me.rtbIDCode5.Name = "rtbIDCode5"
        Me.rtbIDCode5.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode5.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode5.TabIndex = 5
        Me.rtbIDCode5.Tag = "D|450|2110|"
        Me.rtbIDCode5.Text = ""
        '
        'lblhz5
        '
        Me.lblhz5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz5.AutoSize = True
        Me.lblhz5.Location = New System.Drawing.Point(211, 10)
        Me.lblhz5.Name = "lblhz5"
        Me.lblhz5.Size = New System.Drawing.Size(20, 13)
        Me.lblhz5.TabIndex = 91
        Me.lblhz5.Text = "Hz"
        '
        'Label105
        '
        Me.Label105.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(3, 43)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(13, 13)
        Me.Label105.TabIndex = 77
        Me.Label105.Text = "1"
        '
        'rtbIDCode1
        '
        Me.rtbIDCode1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode1.Location = New System.Drawing.Point(22, 39)
        Me.rtbIDCode1.MaxLength = 4
        Me.rtbIDCode1.Multiline = False
        Me.rtbIDCode1.Name = "rtbIDCode1"
        Me.rtbIDCode1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode1.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode1.TabIndex = 1
        Me.rtbIDCode1.Tag = "D|450|2110|"
        Me.rtbIDCode1.Text = ""
        '
        'lblhz1
        '
        Me.lblhz1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz1.AutoSize = True
        Me.lblhz1.Location = New System.Drawing.Point(79, 43)
        Me.lblhz1.Name = "lblhz1"
        Me.lblhz1.Size = New System.Drawing.Size(20, 13)
        Me.lblhz1.TabIndex = 1
        Me.lblhz1.Text = "Hz"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(135, 33)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(13, 13)
        Me.Label100.TabIndex = 82
        Me.Label100.Text = "6"
        '
        'Label102
        '
        Me.Label102.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(3, 143)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(13, 13)
        Me.Label102.TabIndex = 80
        Me.Label102.Text = "4"
        '
        'lblhz9
        '
        Me.lblhz9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz9.AutoSize = True
        Me.lblhz9.Location = New System.Drawing.Point(211, 143)
        Me.lblhz9.Name = "lblhz9"
        Me.lblhz9.Size = New System.Drawing.Size(20, 13)
        Me.lblhz9.TabIndex = 95
        Me.lblhz9.Text = "Hz"
        '
        'Label97
        '
        Me.Label97.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(135, 143)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(13, 13)
        Me.Label97.TabIndex = 85
        Me.Label97.Text = "9"
        '
        'rtbIDCode9
        '
        Me.rtbIDCode9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode9.Location = New System.Drawing.Point(154, 140)
        Me.rtbIDCode9.MaxLength = 4
        Me.rtbIDCode9.Multiline = False
        Me.rtbIDCode9.Name = "rtbIDCode9"
        Me.rtbIDCode9.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode9.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode9.TabIndex = 9
        Me.rtbIDCode9.Tag = "D|450|2110|"
        Me.rtbIDCode9.Text = ""
        '
        'Label104
        '
        Me.Label104.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(3, 109)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(13, 13)
        Me.Label104.TabIndex = 78
        Me.Label104.Text = "3"
        '
        'lblhz4
        '
        Me.lblhz4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblhz4.AutoSize = True
        Me.lblhz4.Location = New System.Drawing.Point(79, 143)
        Me.lblhz4.Name = "lblhz4"
        Me.lblhz4.Size = New System.Drawing.Size(20, 13)
        Me.lblhz4.TabIndex = 6
        Me.lblhz4.Text = "Hz"
        '
        'rtbIDCode6
        '
        Me.rtbIDCode6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode6.Location = New System.Drawing.Point(154, 39)
        Me.rtbIDCode6.MaxLength = 4
        Me.rtbIDCode6.Multiline = False
        Me.rtbIDCode6.Name = "rtbIDCode6"
        Me.rtbIDCode6.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode6.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode6.TabIndex = 6
        Me.rtbIDCode6.Tag = "D|450|2110|"
        Me.rtbIDCode6.Text = ""
        '
        'Label99
        '
        Me.Label99.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(135, 109)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(13, 13)
        Me.Label99.TabIndex = 83
        Me.Label99.Text = "8"
        '
        'rtbIDCode4
        '
        Me.rtbIDCode4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbIDCode4.Location = New System.Drawing.Point(22, 140)
        Me.rtbIDCode4.MaxLength = 4
        Me.rtbIDCode4.Multiline = False
        Me.rtbIDCode4.Name = "rtbIDCode4"
        Me.rtbIDCode4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbIDCode4.Size = New System.Drawing.Size(51, 20)
        Me.rtbIDCode4.TabIndex = 4
        Me.rtbIDCode4.Tag = "D|450|2110|"
        Me.rtbIDCode4.Text = ""
        '
        'Label103
        '
        Me.Label103.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(3, 76)
        Me.Label103.Name = "Label103"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
