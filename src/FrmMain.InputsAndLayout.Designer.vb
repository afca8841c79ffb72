Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        '
        'chkLatchClosed1
        '
        Me.chkLatchClosed1.Size = New System.Drawing.Size(88, 17)
        Me.chkLatchClosed1.TabIndex = 73
        Me.chkLatchClosed1.Text = "Latch Closed"
        Me.chkLatchClosed1.UseVisualStyleBackColor = True
        '
        'chkPressNHoldRes
        '
        Me.chkPressNHoldRes.Location = New System.Drawing.Point(7, 13)
        Me.chkPressNHoldRes.Name = "chkPressNHoldRes"
        Me.chkPressNHoldRes.Size = New System.Drawing.Size(131, 19)
        Me.chkPressNHoldRes.TabIndex = 71
        Me.chkPressNHoldRes.Text = "Press and Hold Reset"
        Me.chkPressNHoldRes.UseVisualStyleBackColor = True
        '
        'rbLatchClosed1
        '
        Me.rbLatchClosed1.AutoSize = True
        Me.rbLatchClosed1.Location = New System.Drawing.Point(380, 14)
        Me.rbLatchClosed1.Name = "rbLatchClosed1"
        Me.rbLatchClosed1.Size = New System.Drawing.Size(87, 17)
        Me.rbLatchClosed1.TabIndex = 2
        Me.rbLatchClosed1.TabStop = True
        Me.rbLatchClosed1.Text = "Latch Closed"
        Me.rbLatchClosed1.UseVisualStyleBackColor = True
        '
        'rbLatchNone1
        '
        Me.rbLatchNone1.AutoSize = True
        Me.rbLatchNone1.Location = New System.Drawing.Point(150, 14)
        Me.rbLatchNone1.Name = "rbLatchNone1"
        Me.rbLatchNone1.Size = New System.Drawing.Size(51, 17)
        Me.rbLatchNone1.TabIndex = 0
        Me.rbLatchNone1.TabStop = True
        Me.rbLatchNone1.Text = "None"
        Me.rbLatchNone1.UseVisualStyleBackColor = True
        '
        'chkLatchOpen1
        '
        Me.chkLatchOpen1.AutoSize = True
        Me.chkLatchOpen1.Location = New System.Drawing.Point(229, 14)
        Me.chkLatchOpen1.Name = "chkLatchOpen1"
        Me.chkLatchOpen1.Size = New System.Drawing.Size(82, 17)
        Me.chkLatchOpen1.TabIndex = 72
        Me.chkLatchOpen1.Text = "Latch Open"
        Me.chkLatchOpen1.UseVisualStyleBackColor = True
        '
        'rbLatchOpen1
        '
        Me.rbLatchOpen1.AutoSize = True
        Me.rbLatchOpen1.Location = New System.Drawing.Point(229, 14)
        Me.rbLatchOpen1.Name = "rbLatchOpen1"
        Me.rbLatchOpen1.Size = New System.Drawing.Size(81, 17)
        Me.rbLatchOpen1.TabIndex = 1
        Me.rbLatchOpen1.TabStop = True
        Me.rbLatchOpen1.Text = "Latch Open"
        Me.rbLatchOpen1.UseVisualStyleBackColor = True
        '
        'lblInputNum
        '
        Me.lblInputNum.AutoSize = True
        Me.lblInputNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblInputNum.Location = New System.Drawing.Point(348, 6)
        Me.lblInputNum.Name = "lblInputNum"
        Me.lblInputNum.Size = New System.Drawing.Size(73, 24)
        Me.lblInputNum.TabIndex = 74
        Me.lblInputNum.Text = "Input 1"
        '
        'gbAnalogSet1
        '
        Me.gbAnalogSet1.Controls.Add(Me.rtbHyst1)
        Me.gbAnalogSet1.Controls.Add(Me.rtbLoAnaSetPt1)
        Me.gbAnalogSet1.Controls.Add(Me.Label113)
        Me.gbAnalogSet1.Controls.Add(Me.Label111)
        Me.gbAnalogSet1.Controls.Add(Me.Label7)
        Me.gbAnalogSet1.Controls.Add(Me.Label8)
        Me.gbAnalogSet1.Controls.Add(Me.Label117)
        Me.gbAnalogSet1.Controls.Add(Me.Label9)
        Me.gbAnalogSet1.Controls.Add(Me.rtbHiAnaSetPt1)
        Me.gbAnalogSet1.Location = New System.Drawing.Point(5, 301)
        Me.gbAnalogSet1.Name = "gbAnalogSet1"
        Me.gbAnalogSet1.Size = New System.Drawing.Size(222, 100)
        Me.gbAnalogSet1.TabIndex = 2
        Me.gbAnalogSet1.TabStop = False
        Me.gbAnalogSet1.Text = "Analog Setpoints"
        '
        'rtbHyst1
        '
        Me.rtbHyst1.Location = New System.Drawing.Point(69, 74)
        Me.rtbHyst1.Multiline = False
        Me.rtbHyst1.Name = "rtbHyst1"
        Me.rtbHyst1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHyst1.Size = New System.Drawing.Size(66, 20)
        Me.rtbHyst1.TabIndex = 80
        Me.rtbHyst1.Tag = "V|.1|5|"
        Me.rtbHyst1.Text = ""
        '
        'rtbLoAnaSetPt1
        '
        Me.rtbLoAnaSetPt1.Location = New System.Drawing.Point(69, 48)
        Me.rtbLoAnaSetPt1.Multiline = False
        Me.rtbLoAnaSetPt1.Name = "rtbLoAnaSetPt1"
        Me.rtbLoAnaSetPt1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbLoAnaSetPt1.Size = New System.Drawing.Size(66, 20)
        Me.rtbLoAnaSetPt1.TabIndex = 79
        Me.rtbLoAnaSetPt1.Tag = "V|.1|5|"
        Me.rtbLoAnaSetPt1.Text = ""
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(139, 52)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(29, 13)
        Me.Label113.TabIndex = 18
        Me.Label113.Text = "VDC"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(139, 77)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(29, 13)
        Me.Label111.TabIndex = 17
        Me.Label111.Text = "VDC"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(139, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "VDC"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "HIGH"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(8, 77)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(55, 13)
        Me.Label117.TabIndex = 15
        Me.Label117.Text = "Hysteresis"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "LOW"
        '
        'rtbHiAnaSetPt1
        '
        Me.rtbHiAnaSetPt1.Location = New System.Drawing.Point(69, 20)
        Me.rtbHiAnaSetPt1.Multiline = False
        Me.rtbHiAnaSetPt1.Name = "rtbHiAnaSetPt1"
        Me.rtbHiAnaSetPt1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHiAnaSetPt1.Size = New System.Drawing.Size(66, 20)
        Me.rtbHiAnaSetPt1.TabIndex = 78
        Me.rtbHiAnaSetPt1.Tag = "V|.1|5|"
        Me.rtbHiAnaSetPt1.Text = ""
        '
        'gbANI1
        '
        Me.gbANI1.Controls.Add(Me.pnlANIOpen)
        Me.gbANI1.Controls.Add(Me.rbDTMF1)
        Me.gbANI1.Controls.Add(Me.rbSelcall1)
        Me.gbANI1.Controls.Add(Me.rbANINone1)
        Me.gbANI1.Controls.Add(Me.pnlANIClosed)
        Me.gbANI1.Location = New System.Drawing.Point(232, 67)
        Me.gbANI1.Name = "gbANI1"
        Me.gbANI1.Size = New System.Drawing.Size(526, 70)
        Me.gbANI1.TabIndex = 4
        Me.gbANI1.TabStop = False
        Me.gbANI1.Text = "ANI"
        '
        'pnlANIOpen
        '
        Me.pnlANIOpen.Controls.Add(Me.lblANIKeyOp)
        Me.pnlANIOpen.Controls.Add(Me.lblANIReset)
        Me.pnlANIOpen.Controls.Add(Me.lblDTMF_1op)
        Me.pnlANIOpen.Controls.Add(Me.lblSelcall_1op)
        Me.pnlANIOpen.Controls.Add(Me.lblANIOpen)
        Me.pnlANIOpen.Controls.Add(Me.rtbDTMF_1op)
        Me.pnlANIOpen.Controls.Add(Me.rtbSelcall_1op)
        Me.pnlANIOpen.Location = New System.Drawing.Point(212, 7)
        Me.pnlANIOpen.Name = "pnlANIOpen"
        Me.pnlANIOpen.Size = New System.Drawing.Size(129, 61)
        Me.pnlANIOpen.TabIndex = 19
        '
        'lblANIKeyOp
        '
        Me.lblANIKeyOp.AutoSize = True
        Me.lblANIKeyOp.Location = New System.Drawing.Point(25, 4)
        Me.lblANIKeyOp.Name = "lblANIKeyOp"
        Me.lblANIKeyOp.Size = New System.Drawing.Size(84, 13)
        Me.lblANIKeyOp.TabIndex = 17
        Me.lblANIKeyOp.Text = "RENVERA-KEYFOB-?"
        '
        'lblANIReset
        '
        Me.lblANIReset.AutoSize = True
        Me.lblANIReset.Location = New System.Drawing.Point(28, 4)
        Me.lblANIReset.Name = "lblANIReset"
        Me.lblANIReset.Size = New System.Drawing.Size(81, 13)
        Me.lblANIReset.TabIndex = 16
        Me.lblANIReset.Text = "Reset Message"
        '
        'lblDTMF_1op
        '
        Me.lblDTMF_1op.AutoSize = True
        Me.lblDTMF_1op.Location = New System.Drawing.Point(21, 45)
        Me.lblDTMF_1op.Name = "lblDTMF_1op"
        Me.lblDTMF_1op.Size = New System.Drawing.Size(95, 13)
        Me.lblDTMF_1op.TabIndex = 11
        Me.lblDTMF_1op.Text = "Enter up to 9 digits"
        '
        'lblSelcall_1op
        '
        Me.lblSelcall_1op.AutoSize = True
        Me.lblSelcall_1op.Location = New System.Drawing.Point(25, 45)
        Me.lblSelcall_1op.Name = "lblSelcall_1op"
        Me.lblSelcall_1op.Size = New System.Drawing.Size(89, 13)
        Me.lblSelcall_1op.TabIndex = 13
        Me.lblSelcall_1op.Text = "Enter 3 to 7 digits"
        '
        'lblANIOpen
        '
        Me.lblANIOpen.AutoSize = True
        Me.lblANIOpen.Location = New System.Drawing.Point(49, 4)
        Me.lblANIOpen.Name = "lblANIOpen"
        Me.lblANIOpen.Size = New System.Drawing.Size(37, 13)
        Me.lblANIOpen.TabIndex = 9
        Me.lblANIOpen.Text = "OPEN"
        '
        'rtbDTMF_1op
        '
        Me.rtbDTMF_1op.Location = New System.Drawing.Point(17, 20)
        Me.rtbDTMF_1op.Multiline = False
        Me.rtbDTMF_1op.Name = "rtbDTMF_1op"
        Me.rtbDTMF_1op.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMF_1op.Size = New System.Drawing.Size(105, 20)
        Me.rtbDTMF_1op.TabIndex = 79
        Me.rtbDTMF_1op.Tag = ""
        Me.rtbDTMF_1op.Text = ""
        '
        'rtbSelcall_1op
        '
        Me.rtbSelcall_1op.Location = New System.Drawing.Point(17, 20)
        Me.rtbSelcall_1op.Multiline = False
        Me.rtbSelcall_1op.Name = "rtbSelcall_1op"
        Me.rtbSelcall_1op.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSelcall_1op.Size = New System.Drawing.Size(105, 20)
        Me.rtbSelcall_1op.TabIndex = 80
        Me.rtbSelcall_1op.Tag = ""
        Me.rtbSelcall_1op.Text = ""
        '
        'rbDTMF1
        '
        Me.rbDTMF1.AutoSize = True
        Me.rbDTMF1.Location = New System.Drawing.Point(150, 28)
        Me.rbDTMF1.Name = "rbDTMF1"
        Me.rbDTMF1.Size = New System.Drawing.Size(55, 17)
        Me.rbDTMF1.TabIndex = 8
        Me.rbDTMF1.TabStop = True
        Me.rbDTMF1.Text = "DTMF"
        Me.rbDTMF1.UseVisualStyleBackColor = True
        '
        'rbSelcall1
        '
        Me.rbSelcall1.AutoSize = True
        Me.rbSelcall1.Location = New System.Drawing.Point(150, 48)
        Me.rbSelcall1.Name = "rbSelcall1"
        Me.rbSelcall1.Size = New System.Drawing.Size(56, 17)
        Me.rbSelcall1.TabIndex = 7
        Me.rbSelcall1.TabStop = True
        Me.rbSelcall1.Text = "Selcall"
        Me.rbSelcall1.UseVisualStyleBackColor = True
        '
        'rbANINone1
        '
        Me.rbANINone1.AutoSize = True
        Me.rbANINone1.Location = New System.Drawing.Point(150, 9)
        Me.rbANINone1.Name = "rbANINone1"
        Me.rbANINone1.Size = New System.Drawing.Size(51, 17)
        Me.rbANINone1.TabIndex = 6
        Me.rbANINone1.TabStop = True
        Me.rbANINone1.Text = "None"
        Me.rbANINone1.UseVisualStyleBackColor = True
        '
        'pnlANIClosed
        '
        Me.pnlANIClosed.Controls.Add(Me.lblDTMF_1cl)
        Me.pnlANIClosed.Controls.Add(Me.lblANIAssist)
        Me.pnlANIClosed.Controls.Add(Me.lblANIKeyCl)
        Me.pnlANIClosed.Controls.Add(Me.rtbDTMF_1cl)
        Me.pnlANIClosed.Controls.Add(Me.rtbSelcall_1cl)
        Me.pnlANIClosed.Controls.Add(Me.lblSelcall_1cl)
        Me.pnlANIClosed.Controls.Add(Me.lblANIClosed)
        Me.pnlANIClosed.Location = New System.Drawing.Point(366, 7)
        Me.pnlANIClosed.Name = "pnlANIClosed"
        Me.pnlANIClosed.Size = New System.Drawing.Size(129, 61)
        Me.pnlANIClosed.TabIndex = 21
        '
        'lblDTMF_1cl
        '
        Me.lblDTMF_1cl.AutoSize = True
        Me.lblDTMF_1cl.Location = New System.Drawing.Point(18, 45)
        Me.lblDTMF_1cl.Name = "lblDTMF_1cl"
        Me.lblDTMF_1cl.Size = New System.Drawing.Size(95, 13)
        Me.lblDTMF_1cl.TabIndex = 12
        Me.lblDTMF_1cl.Text = "Enter up to 9 digits"
        '
        'lblANIAssist
        '
        Me.lblANIAssist.AutoSize = True
        Me.lblANIAssist.Location = New System.Drawing.Point(26, 4)
        Me.lblANIAssist.Name = "lblANIAssist"
        Me.lblANIAssist.Size = New System.Drawing.Size(80, 13)
        Me.lblANIAssist.TabIndex = 15
        Me.lblANIAssist.Text = "Assist Message"
        '
        'lblANIKeyCl
        '
        Me.lblANIKeyCl.AutoSize = True
        Me.lblANIKeyCl.Location = New System.Drawing.Point(25, 4)
        Me.lblANIKeyCl.Name = "lblANIKeyCl"
        Me.lblANIKeyCl.Size = New System.Drawing.Size(84, 13)
        Me.lblANIKeyCl.TabIndex = 18
        Me.lblANIKeyCl.Text = "RENVERA-KEYFOB-?"
        '
        'rtbDTMF_1cl
        '
        Me.rtbDTMF_1cl.Location = New System.Drawing.Point(14, 20)
        Me.rtbDTMF_1cl.Multiline = False
        Me.rtbDTMF_1cl.Name = "rtbDTMF_1cl"
        Me.rtbDTMF_1cl.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMF_1cl.Size = New System.Drawing.Size(105, 20)
        Me.rtbDTMF_1cl.TabIndex = 82
        Me.rtbDTMF_1cl.Tag = ""
        Me.rtbDTMF_1cl.Text = ""
        '
        'rtbSelcall_1cl
        '
        Me.rtbSelcall_1cl.Location = New System.Drawing.Point(14, 20)
        Me.rtbSelcall_1cl.Multiline = False
        Me.rtbSelcall_1cl.Name = "rtbSelcall_1cl"
        Me.rtbSelcall_1cl.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSelcall_1cl.Size = New System.Drawing.Size(105, 20)
        Me.rtbSelcall_1cl.TabIndex = 81
        Me.rtbSelcall_1cl.Tag = ""
        Me.rtbSelcall_1cl.Text = ""
        '
        'lblSelcall_1cl
        '
        Me.lblSelcall_1cl.AutoSize = True
        Me.lblSelcall_1cl.Location = New System.Drawing.Point(25, 45)
        Me.lblSelcall_1cl.Name = "lblSelcall_1cl"
        Me.lblSelcall_1cl.Size = New System.Drawing.Size(89, 13)
        Me.lblSelcall_1cl.TabIndex = 14
        Me.lblSelcall_1cl.Text = "Enter 3 to 7 digits"
        '
        'lblANIClosed
        '
        Me.lblANIClosed.AutoSize = True
        Me.lblANIClosed.Location = New System.Drawing.Point(41, 4)
        Me.lblANIClosed.Name = "lblANIClosed"
        Me.lblANIClosed.Size = New System.Drawing.Size(50, 13)
        Me.lblANIClosed.TabIndex = 10
        Me.lblANIClosed.Text = "CLOSED"
        '
        'gbInput1Type
        '
        Me.gbInput1Type.Controls.Add(Me.rbPS)
        Me.gbInput1Type.Controls.Add(Me.rbTermAlm1)
        Me.gbInput1Type.Controls.Add(Me.rbAnalog1)
        Me.gbInput1Type.Controls.Add(Me.rbContactClo1)
        Me.gbInput1Type.Controls.Add(Me.rbKeyfob1)
        Me.gbInput1Type.Location = New System.Drawing.Point(6, 206)
        Me.gbInput1Type.Name = "gbInput1Type"
        Me.gbInput1Type.Size = New System.Drawing.Size(221, 95)
        Me.gbInput1Type.TabIndex = 1
        Me.gbInput1Type.TabStop = False
        Me.gbInput1Type.Text = "Input Type"
        '
        'rbPS
        '
        Me.rbPS.AutoSize = True
        Me.rbPS.Location = New System.Drawing.Point(124, 43)
        Me.rbPS.Name = "rbPS"
        Me.rbPS.Size = New System.Drawing.Size(39, 17)
        Me.rbPS.TabIndex = 19
        Me.rbPS.TabStop = True
        Me.rbPS.Text = "PS"
        Me.rbPS.UseVisualStyleBackColor = True
        Me.rbPS.Visible = False
        '
        'rbTermAlm1
        '
        Me.rbTermAlm1.AutoSize = True
        Me.rbTermAlm1.Location = New System.Drawing.Point(13, 65)
        Me.rbTermAlm1.Name = "rbTermAlm1"
        Me.rbTermAlm1.Size = New System.Drawing.Size(107, 17)
        Me.rbTermAlm1.TabIndex = 2
        Me.rbTermAlm1.TabStop = True
        Me.rbTermAlm1.Text = "Terminated Alarm" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rbTermAlm1.UseVisualStyleBackColor = True
        '
        'rbAnalog1
        '
        Me.rbAnalog1.AutoSize = True
        Me.rbAnalog1.Location = New System.Drawing.Point(13, 43)
        Me.rbAnalog1.Name = "rbAnalog1"
        Me.rbAnalog1.Size = New System.Drawing.Size(58, 17)
        Me.rbAnalog1.TabIndex = 1
        Me.rbAnalog1.TabStop = True
        Me.rbAnalog1.Text = "Analog"
        Me.rbAnalog1.UseVisualStyleBackColor = True
        '
        'rbContactClo1
        '
        Me.rbContactClo1.AutoSize = True
        Me.rbContactClo1.Location = New System.Drawing.Point(13, 19)
        Me.rbContactClo1.Name = "rbContactClo1"
        Me.rbContactClo1.Size = New System.Drawing.Size(100, 17)
        Me.rbContactClo1.TabIndex = 0
        Me.rbContactClo1.TabStop = True
        Me.rbContactClo1.Text = "Contact Closure"
        Me.rbContactClo1.UseVisualStyleBackColor = True
        '
        'rbKeyfob1
        '
        Me.rbKeyfob1.AutoSize = True
        Me.rbKeyfob1.Location = New System.Drawing.Point(124, 19)
        Me.rbKeyfob1.Name = "rbKeyfob1"
        Me.rbKeyfob1.Size = New System.Drawing.Size(58, 17)
        Me.rbKeyfob1.TabIndex = 18
        Me.rbKeyfob1.TabStop = True
        Me.rbKeyfob1.Text = "Keyfob"
        Me.rbKeyfob1.UseVisualStyleBackColor = True
        Me.rbKeyfob1.Visible = False
        '
        'lblMHz
        '
        Me.lblMHz.AutoSize = True
        Me.lblMHz.Location = New System.Drawing.Point(198, 91)
        Me.lblMHz.Name = "lblMHz"
        Me.lblMHz.Size = New System.Drawing.Size(29, 13)
        Me.lblMHz.TabIndex = 3
        Me.lblMHz.Text = "MHz"
        '
        'gbInOP1
        '
        Me.gbInOP1.Controls.Add(Me.pnlInOPOpen)
        Me.gbInOP1.Controls.Add(Me.pnlInOPClosed)
        Me.gbInOP1.Location = New System.Drawing.Point(232, 138)
        Me.gbInOP1.Name = "gbInOP1"
        Me.gbInOP1.Size = New System.Drawing.Size(526, 51)
        Me.gbInOP1.TabIndex = 5
        Me.gbInOP1.TabStop = False
        Me.gbInOP1.Text = "Input Operation"
        '
        'pnlInOPOpen
        '
        Me.pnlInOPOpen.Controls.Add(Me.lblInputOpKeyfobOp)
        Me.pnlInOPOpen.Controls.Add(Me.lblInputOpReset)
        Me.pnlInOPOpen.Controls.Add(Me.lblInputOpOpen)
        Me.pnlInOPOpen.Controls.Add(Me.cmbDebounceTimeOp1)
        Me.pnlInOPOpen.Location = New System.Drawing.Point(212, 6)
        Me.pnlInOPOpen.Name = "pnlInOPOpen"
        Me.pnlInOPOpen.Size = New System.Drawing.Size(129, 43)
        Me.pnlInOPOpen.TabIndex = 21
        '
        'lblInputOpKeyfobOp
        '
        Me.lblInputOpKeyfobOp.AutoSize = True
        Me.lblInputOpKeyfobOp.Location = New System.Drawing.Point(25, 4)
        Me.lblInputOpKeyfobOp.Name = "lblInputOpKeyfobOp"
        Me.lblInputOpKeyfobOp.Size = New System.Drawing.Size(84, 13)
        Me.lblInputOpKeyfobOp.TabIndex = 19
        Me.lblInputOpKeyfobOp.Text = "RENVERA-KEYFOB-?"
        '
        'lblInputOpReset
        '
        Me.lblInputOpReset.AutoSize = True
        Me.lblInputOpReset.Location = New System.Drawing.Point(28, 4)
        Me.lblInputOpReset.Name = "lblInputOpReset"
        Me.lblInputOpReset.Size = New System.Drawing.Size(81, 13)
        Me.lblInputOpReset.TabIndex = 16
        Me.lblInputOpReset.Text = "Reset Message"
        '
        'lblInputOpOpen
        '
        Me.lblInputOpOpen.AutoSize = True
        Me.lblInputOpOpen.Location = New System.Drawing.Point(48, 4)
        Me.lblInputOpOpen.Name = "lblInputOpOpen"
        Me.lblInputOpOpen.Size = New System.Drawing.Size(37, 13)
        Me.lblInputOpOpen.TabIndex = 7
        Me.lblInputOpOpen.Text = "OPEN"
        '
        'cmbDebounceTimeOp1
        '
        Me.cmbDebounceTimeOp1.FormattingEnabled = True
        Me.cmbDebounceTimeOp1.Items.AddRange(New Object() {"Normal", "10 sec. dwell", "30 sec. dwell", "1 min. dwell", "3 min. dwell", "5 min. dwell", "10 sec. holdoff", "30 sec. holdoff", "1 min. holdoff", "3 min. holdoff", "5 min. holdoff"})
        Me.cmbDebounceTimeOp1.Location = New System.Drawing.Point(17, 20)
        Me.cmbDebounceTimeOp1.Name = "cmbDebounceTimeOp1"
        Me.cmbDebounceTimeOp1.Size = New System.Drawing.Size(105, 21)
        Me.cmbDebounceTimeOp1.TabIndex = 13
        '
        'pnlInOPClosed
        '
        Me.pnlInOPClosed.Controls.Add(Me.cmbDebounceTimeCl1)
        Me.pnlInOPClosed.Controls.Add(Me.lblInputOpKeyfobCl)
        Me.pnlInOPClosed.Controls.Add(Me.lblInputOpClosed)
        Me.pnlInOPClosed.Controls.Add(Me.lblInputOpAssist)
        Me.pnlInOPClosed.Location = New System.Drawing.Point(366, 6)
        Me.pnlInOPClosed.Name = "pnlInOPClosed"
        Me.pnlInOPClosed.Size = New System.Drawing.Size(129, 43)
        Me.pnlInOPClosed.TabIndex = 22
        '
        'cmbDebounceTimeCl1
        '
        Me.cmbDebounceTimeCl1.FormattingEnabled = True
        Me.cmbDebounceTimeCl1.Items.AddRange(New Object() {"Normal", "10 sec. dwell", "30 sec. dwell", "1 min. dwell", "3 min. dwell", "5 min. dwell", "10 sec. holdoff", "30 sec. holdoff", "1 min. holdoff", "3 min. holdoff", "5 min. holdoff"})
        Me.cmbDebounceTimeCl1.Location = New System.Drawing.Point(14, 21)
        Me.cmbDebounceTimeCl1.Name = "cmbDebounceTimeCl1"
        Me.cmbDebounceTimeCl1.Size = New System.Drawing.Size(105, 21)
        Me.cmbDebounceTimeCl1.TabIndex = 14
        '
        'lblInputOpKeyfobCl
        '
        Me.lblInputOpKeyfobCl.AutoSize = True
        Me.lblInputOpKeyfobCl.Location = New System.Drawing.Point(25, 4)
        Me.lblInputOpKeyfobCl.Name = "lblInputOpKeyfobCl"
        Me.lblInputOpKeyfobCl.Size = New System.Drawing.Size(84, 13)
        Me.lblInputOpKeyfobCl.TabIndex = 20
        Me.lblInputOpKeyfobCl.Text = "RENVERA-KEYFOB-?"
        '
        'lblInputOpClosed
        '
        Me.lblInputOpClosed.AutoSize = True
        Me.lblInputOpClosed.Location = New System.Drawing.Point(42, 4)
        Me.lblInputOpClosed.Name = "lblInputOpClosed"
        Me.lblInputOpClosed.Size = New System.Drawing.Size(50, 13)
        Me.lblInputOpClosed.TabIndex = 8
        Me.lblInputOpClosed.Text = "CLOSED"
        '
        'lblInputOpAssist
        '
        Me.lblInputOpAssist.AutoSize = True
        Me.lblInputOpAssist.Location = New System.Drawing.Point(26, 4)
        Me.lblInputOpAssist.Name = "lblInputOpAssist"
        Me.lblInputOpAssist.Size = New System.Drawing.Size(80, 13)
        Me.lblInputOpAssist.TabIndex = 15
        Me.lblInputOpAssist.Text = "Assist Message"
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 510)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.rtbCustID)
        Me.Controls.Add(Me.tlpOK_Cancel)
        Me.Controls.Add(Me.lblCustID_1)
        Me.Controls.Add(Me.lblComStatus)
        Me.Controls.Add(Me.MenuStripMain)
        Me.Controls.Add(Me.flpMain)
        Me.Controls.Add(Me.pnlStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStripMain
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Channels"
        Me.flpMain.ResumeLayout(False)
        Me.gbSelcall.ResumeLayout(False)
        Me.gbSelcall.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.gbMain_2.ResumeLayout(False)
        Me.gbVoiceMessages_2.ResumeLayout(False)
        Me.tlpVoiceMessages.ResumeLayout(False)
        Me.tlpVoiceMessages.PerformLayout()
        Me.gbEscalateChannel.ResumeLayout(False)
        Me.gbEscalateChannel.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlANISecondChannel.ResumeLayout(False)
        Me.pnlANISecondChannel.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.pnlDTMF_ESC.ResumeLayout(False)
        Me.pnlDTMF_ESC.PerformLayout()
        Me.pnlANINoneESC.ResumeLayout(False)
        Me.pnllSelcall_ESC.ResumeLayout(False)
        Me.pnllSelcall_ESC.PerformLayout()
        Me.flpANI_2.ResumeLayout(False)
        Me.pnlANINone1_2.ResumeLayout(False)
        Me.pnllSelcall_1cl_2.ResumeLayout(False)
        Me.pnllSelcall_1cl_2.PerformLayout()
        Me.pnlDTMF_1cl_2.ResumeLayout(False)
        Me.pnlDTMF_1cl_2.PerformLayout()
        Me.gbFreq_2.ResumeLayout(False)
        Me.gbFreq_2.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.pnlAlertTone_2.ResumeLayout(False)
        Me.pnlAlertTone_2.PerformLayout()
        Me.gbMessageRepeat_2.ResumeLayout(False)
        Me.gbMessageRepeat_2.PerformLayout()
        Me.pnlMsgRepOpen_2.ResumeLayout(False)
        Me.pnlMsgRepOpen_2.PerformLayout()
        Me.pnlMsgRepClose_2.ResumeLayout(False)
        Me.pnlMsgRepClose_2.PerformLayout()
        Me.gbProgID.ResumeLayout(False)
        Me.gbPD.ResumeLayout(False)
        Me.gbPD.PerformLayout()
        Me.gbRFD.ResumeLayout(False)
        Me.gbRFD.PerformLayout()
        Me.gbRadioID.ResumeLayout(False)
        Me.gbRadioID.PerformLayout()
        Me.pnlTune.ResumeLayout(False)
        Me.pnlTune.PerformLayout()
        Me.flpSelect.ResumeLayout(False)
        Me.tlplSelect.ResumeLayout(False)
        Me.flpAlign.ResumeLayout(False)
        Me.gb2Tone.ResumeLayout(False)
        Me.tlpDTMF.ResumeLayout(False)
        Me.tlpDTMF.PerformLayout()
        Me.gbFreqAlign.ResumeLayout(False)
        Me.tlpFrequency.ResumeLayout(False)
        Me.tlpFrequency.PerformLayout()
        Me.gbModBalance.ResumeLayout(False)
        Me.tlpBalance.ResumeLayout(False)
        Me.tlpBalance.PerformLayout()
        Me.gbTone.ResumeLayout(False)
        Me.tlpTone.ResumeLayout(False)
        Me.tlpTone.PerformLayout()
        Me.gbDev.ResumeLayout(False)
        Me.tlpVoice.ResumeLayout(False)
        Me.tlpVoice.PerformLayout()
        Me.gbPowerAlign.ResumeLayout(False)
        Me.tlpPower.ResumeLayout(False)
        Me.tlpPower.PerformLayout()
        Me.pnlStatus.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tlpOK_Cancel.ResumeLayout(False)
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.gbInput1.ResumeLayout(False)
        Me.gbInput1.PerformLayout()
        Me.gbVoiceMessages.ResumeLayout(False)
        Me.gbVoiceMessages.PerformLayout()
        Me.pnlVoiceMsgOpen.ResumeLayout(False)
        Me.pnlVoiceMsgOpen.PerformLayout()
        Me.pnlVoiceMsgClose.ResumeLayout(False)
        Me.pnlVoiceMsgClose.PerformLayout()
        Me.gbFreq.ResumeLayout(False)
        Me.gbFreq.PerformLayout()
        Me.gbAlertTone.ResumeLayout(False)
        Me.gbAlertTone.PerformLayout()
        Me.pnlAlertTone.ResumeLayout(False)
        Me.pnlAlertTone.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.pnlMsgRepOpen.ResumeLayout(False)
        Me.pnlMsgRepOpen.PerformLayout()
        Me.pnlMsgRepClose.ResumeLayout(False)
        Me.pnlMsgRepClose.PerformLayout()
        Me.gbLatching1.ResumeLayout(False)
        Me.gbLatching1.PerformLayout()
        Me.gbAnalogSet1.ResumeLayout(False)
        Me.gbAnalogSet1.PerformLayout()
        Me.gbANI1.ResumeLayout(False)
        Me.gbANI1.PerformLayout()
        Me.pnlANIOpen.ResumeLayout(False)
        Me.pnlANIOpen.PerformLayout()
        Me.pnlANIClosed.ResumeLayout(False)
        Me.pnlANIClosed.PerformLayout()
        Me.gbInput1Type.ResumeLayout(False)
        Me.gbInput1Type.PerformLayout()
        Me.gbInOP1.ResumeLayout(False)
        Me.pnlInOPOpen.ResumeLayout(False)
        Me.pnlInOPOpen.PerformLayout()
        Me.pnlInOPClosed.ResumeLayout(False)
        Me.pnlInOPClosed.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
