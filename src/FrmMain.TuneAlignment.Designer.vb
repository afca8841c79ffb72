Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        '
        'rtbSidetoneLvl
        '
        Me.rtbSidetoneLvl.Location = New System.Drawing.Point(232, 230)
        Me.rtbSidetoneLvl.MaxLength = 3
        Me.rtbSidetoneLvl.Name = "rtbSidetoneLvl"
        Me.rtbSidetoneLvl.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSidetoneLvl.Size = New System.Drawing.Size(33, 20)
        Me.rtbSidetoneLvl.TabIndex = 10001
        Me.rtbSidetoneLvl.Tag = "I|0|100|"
        Me.rtbSidetoneLvl.Text = "25"
        Me.rtbSidetoneLvl.Visible = False
        '
        'gbFreqAlign
        '
        Me.gbFreqAlign.Controls.Add(Me.rtbFreqHlp)
        Me.gbFreqAlign.Controls.Add(Me.tlpFrequency)
        Me.gbFreqAlign.Location = New System.Drawing.Point(3, 381)
        Me.gbFreqAlign.Name = "gbFreqAlign"
        Me.gbFreqAlign.Size = New System.Drawing.Size(657, 369)
        Me.gbFreqAlign.TabIndex = 10013
        Me.gbFreqAlign.TabStop = False
        Me.gbFreqAlign.Text = "Frequency"
        '
        'rtbFreqHlp
        '
        Me.rtbFreqHlp.BackColor = System.Drawing.Color.White
        Me.rtbFreqHlp.Location = New System.Drawing.Point(280, 10)
        Me.rtbFreqHlp.Name = "rtbFreqHlp"
        Me.rtbFreqHlp.ReadOnly = True
        Me.rtbFreqHlp.Size = New System.Drawing.Size(372, 350)
        Me.rtbFreqHlp.TabIndex = 1
        Me.rtbFreqHlp.Text = resources.GetString("rtbFreqHlp.Text")
        '
        'tlpFrequency
        '
        Me.tlpFrequency.ColumnCount = 3
        Me.tlpFrequency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFrequency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFrequency.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpFrequency.Controls.Add(Me.cmdCancel_1, 2, 8)
        Me.tlpFrequency.Controls.Add(Me._hsbAdjust_1, 0, 7)
        Me.tlpFrequency.Controls.Add(Me.rbDigFreqAdj, 0, 1)
        Me.tlpFrequency.Controls.Add(Me._cmdSave_1, 1, 8)
        Me.tlpFrequency.Controls.Add(Me._OptSelect_1, 0, 0)
        Me.tlpFrequency.Controls.Add(Me.rtbDigFreqAdj, 2, 1)
        Me.tlpFrequency.Controls.Add(Me.rtbFreqAdj, 2, 0)
        Me.tlpFrequency.Controls.Add(Me._cmdTune_1, 0, 8)
        Me.tlpFrequency.Location = New System.Drawing.Point(6, 21)
        Me.tlpFrequency.Name = "tlpFrequency"
        Me.tlpFrequency.RowCount = 9
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpFrequency.Size = New System.Drawing.Size(268, 339)
        Me.tlpFrequency.TabIndex = 0
        Me.tlpFrequency.TabStop = True
        '
        'cmdCancel_1
        '
        Me.cmdCancel_1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdCancel_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_1.Enabled = False
        Me.cmdCancel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_1.Location = New System.Drawing.Point(181, 305)
        Me.cmdCancel_1.Name = "cmdCancel_1"
        Me.cmdCancel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_1.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_1.TabIndex = 4
        Me.cmdCancel_1.Text = "&Cancel"
        Me.cmdCancel_1.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_1
        '
        Me._hsbAdjust_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpFrequency.SetColumnSpan(Me._hsbAdjust_1, 3)
        Me._hsbAdjust_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_1.Enabled = False
        Me._hsbAdjust_1.Location = New System.Drawing.Point(9, 267)
        Me._hsbAdjust_1.Maximum = 9
        Me._hsbAdjust_1.Minimum = -255
        Me._hsbAdjust_1.Name = "_hsbAdjust_1"
        Me._hsbAdjust_1.Size = New System.Drawing.Size(250, 20)
        Me._hsbAdjust_1.TabIndex = 2
        Me._hsbAdjust_1.TabStop = True
        '
        'rbDigFreqAdj
        '
        Me.rbDigFreqAdj.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDigFreqAdj.AutoSize = True
        Me.rbDigFreqAdj.BackColor = System.Drawing.SystemColors.Control
        Me.tlpFrequency.SetColumnSpan(Me.rbDigFreqAdj, 2)
        Me.rbDigFreqAdj.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigFreqAdj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigFreqAdj.Location = New System.Drawing.Point(3, 47)
        Me.rbDigFreqAdj.Name = "rbDigFreqAdj"
        Me.rbDigFreqAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigFreqAdj.Size = New System.Drawing.Size(162, 17)
        Me.rbDigFreqAdj.TabIndex = 1
        Me.rbDigFreqAdj.TabStop = True
        Me.rbDigFreqAdj.Text = "Digital Frequency Adjustment"
        Me.rbDigFreqAdj.UseVisualStyleBackColor = False
        Me.rbDigFreqAdj.Visible = False
        '
        '_cmdSave_1
        '
        Me._cmdSave_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._cmdSave_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_1.Enabled = False
        Me._cmdSave_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_1.Location = New System.Drawing.Point(101, 305)
        Me._cmdSave_1.Name = "_cmdSave_1"
        Me._cmdSave_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_1.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_1.TabIndex = 3
        Me._cmdSave_1.Text = "&Save"
        Me._cmdSave_1.UseVisualStyleBackColor = False
        '
        '_OptSelect_1
        '
        Me._OptSelect_1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_1.AutoSize = True
        Me._OptSelect_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_1.Checked = True
        Me.tlpFrequency.SetColumnSpan(Me._OptSelect_1, 2)
        Me._OptSelect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_1.Location = New System.Drawing.Point(3, 10)
        Me._OptSelect_1.Name = "_OptSelect_1"
        Me._OptSelect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_1.Size = New System.Drawing.Size(130, 17)
        Me._OptSelect_1.TabIndex = 0
        Me._OptSelect_1.TabStop = True
        Me._OptSelect_1.Text = "Frequency Adjustment"
        Me._OptSelect_1.UseVisualStyleBackColor = False
        '
        'rtbDigFreqAdj
        '
        Me.rtbDigFreqAdj.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDigFreqAdj.Enabled = False
        Me.rtbDigFreqAdj.Location = New System.Drawing.Point(232, 45)
        Me.rtbDigFreqAdj.MaxLength = 4
        Me.rtbDigFreqAdj.Name = "rtbDigFreqAdj"
        Me.rtbDigFreqAdj.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigFreqAdj.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigFreqAdj.TabIndex = 10003
        Me.rtbDigFreqAdj.Tag = "I|0|255|"
        Me.rtbDigFreqAdj.Text = "35"
        Me.rtbDigFreqAdj.Visible = False
        '
        'rtbFreqAdj
        '
        Me.rtbFreqAdj.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbFreqAdj.Enabled = False
        Me.rtbFreqAdj.Location = New System.Drawing.Point(232, 8)
        Me.rtbFreqAdj.MaxLength = 4
        Me.rtbFreqAdj.Name = "rtbFreqAdj"
        Me.rtbFreqAdj.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbFreqAdj.Size = New System.Drawing.Size(33, 20)
        Me.rtbFreqAdj.TabIndex = 10001
        Me.rtbFreqAdj.Tag = "I|0|255|"
        Me.rtbFreqAdj.Text = "35"
        '
        '_cmdTune_1
        '
        Me._cmdTune_1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._cmdTune_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_1.Location = New System.Drawing.Point(21, 305)
        Me._cmdTune_1.Name = "_cmdTune_1"
        Me._cmdTune_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_1.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_1.TabIndex = 1
        Me._cmdTune_1.Text = "&Tune"
        Me._cmdTune_1.UseVisualStyleBackColor = False
        '
        'gbModBalance
        '
        Me.gbModBalance.Controls.Add(Me.rtbModBalanceHelp)
        Me.gbModBalance.Controls.Add(Me.tlpBalance)
        Me.gbModBalance.Location = New System.Drawing.Point(3, 756)
        Me.gbModBalance.Name = "gbModBalance"
        Me.gbModBalance.Size = New System.Drawing.Size(654, 361)
        Me.gbModBalance.TabIndex = 10013
        Me.gbModBalance.TabStop = False
        Me.gbModBalance.Text = "Modulation Balance"
        Me.gbModBalance.Visible = False
        '
        'rtbModBalanceHelp
        '
        Me.rtbModBalanceHelp.BackColor = System.Drawing.Color.White
        Me.rtbModBalanceHelp.Location = New System.Drawing.Point(280, 8)
        Me.rtbModBalanceHelp.Name = "rtbModBalanceHelp"
        Me.rtbModBalanceHelp.ReadOnly = True
        Me.rtbModBalanceHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbModBalanceHelp.TabIndex = 1
        Me.rtbModBalanceHelp.Text = resources.GetString("rtbModBalanceHelp.Text")
        '
        'tlpBalance
        '
        Me.tlpBalance.ColumnCount = 3
        Me.tlpBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpBalance.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpBalance.Controls.Add(Me.rtbAlignBal, 2, 0)
        Me.tlpBalance.Controls.Add(Me.rbAlignBal, 0, 0)
        Me.tlpBalance.Controls.Add(Me._hsbAdjust_2, 0, 7)
        Me.tlpBalance.Controls.Add(Me.cmdCancel_2, 2, 8)
        Me.tlpBalance.Controls.Add(Me._cmdSave_2, 1, 8)
        Me.tlpBalance.Controls.Add(Me._cmdTune_2, 0, 8)
        Me.tlpBalance.Location = New System.Drawing.Point(6, 19)
        Me.tlpBalance.Name = "tlpBalance"
        Me.tlpBalance.RowCount = 9
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpBalance.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpBalance.Size = New System.Drawing.Size(268, 339)
        Me.tlpBalance.TabIndex = 0
        Me.tlpBalance.TabStop = True
        '
        'rtbAlignBal
        '
        Me.rtbAlignBal.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbAlignBal.Enabled = False
        Me.rtbAlignBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rtbAlignBal.Location = New System.Drawing.Point(226, 9)
        Me.rtbAlignBal.Name = "rtbAlignBal"
        Me.rtbAlignBal.ReadOnly = True
        Me.rtbAlignBal.Size = New System.Drawing.Size(39, 18)
        Me.rtbAlignBal.TabIndex = 10014
        Me.rtbAlignBal.Text = ""
        '
        'rbAlignBal
        '
        Me.rbAlignBal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbAlignBal.AutoSize = True
        Me.rbAlignBal.Checked = True
        Me.rbAlignBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbAlignBal.Location = New System.Drawing.Point(3, 10)
        Me.rbAlignBal.Name = "rbAlignBal"
        Me.rbAlignBal.Size = New System.Drawing.Size(64, 17)
        Me.rbAlignBal.TabIndex = 10014
        Me.rbAlignBal.TabStop = True
        Me.rbAlignBal.Text = "Balance"
        Me.rbAlignBal.UseVisualStyleBackColor = True
        '
        '_hsbAdjust_2
        '
        Me._hsbAdjust_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpBalance.SetColumnSpan(Me._hsbAdjust_2, 3)
        Me._hsbAdjust_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_2.Enabled = False
        Me._hsbAdjust_2.Location = New System.Drawing.Point(9, 267)
        Me._hsbAdjust_2.Maximum = 72
        Me._hsbAdjust_2.Name = "_hsbAdjust_2"
        Me._hsbAdjust_2.Size = New System.Drawing.Size(250, 20)
        Me._hsbAdjust_2.TabIndex = 3
        Me._hsbAdjust_2.TabStop = True
        '
        'cmdCancel_2
        '
        Me.cmdCancel_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdCancel_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_2.Enabled = False
        Me.cmdCancel_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_2.Location = New System.Drawing.Point(181, 305)
        Me.cmdCancel_2.Name = "cmdCancel_2"
        Me.cmdCancel_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_2.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_2.TabIndex = 5
        Me.cmdCancel_2.Text = "&Cancel"
        Me.cmdCancel_2.UseVisualStyleBackColor = False
        '
        '_cmdSave_2
        '
        Me._cmdSave_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._cmdSave_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_2.Enabled = False
        Me._cmdSave_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_2.Location = New System.Drawing.Point(101, 305)
        Me._cmdSave_2.Name = "_cmdSave_2"
        Me._cmdSave_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_2.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_2.TabIndex = 4
        Me._cmdSave_2.Text = "&Save"
        Me._cmdSave_2.UseVisualStyleBackColor = False
        '
        '_cmdTune_2
        '
        Me._cmdTune_2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._cmdTune_2.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_2.Location = New System.Drawing.Point(21, 305)
        Me._cmdTune_2.Name = "_cmdTune_2"
        Me._cmdTune_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_2.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_2.TabIndex = 2
        Me._cmdTune_2.Text = "&Tune"
        Me._cmdTune_2.UseVisualStyleBackColor = False
        '
        'gbTone
        '
        Me.gbTone.Controls.Add(Me.rtbQCDevHlp)
        Me.gbTone.Controls.Add(Me.tlpTone)
        Me.gbTone.Location = New System.Drawing.Point(3, 1123)
        Me.gbTone.Name = "gbTone"
        Me.gbTone.Size = New System.Drawing.Size(654, 361)
        Me.gbTone.TabIndex = 10013
        Me.gbTone.TabStop = False
        Me.gbTone.Text = "Tone Deviation"
        '
        'rtbQCDevHlp
        '
        Me.rtbQCDevHlp.BackColor = System.Drawing.Color.White
        Me.rtbQCDevHlp.Location = New System.Drawing.Point(280, 10)
        Me.rtbQCDevHlp.Name = "rtbQCDevHlp"
        Me.rtbQCDevHlp.ReadOnly = True
        Me.rtbQCDevHlp.Size = New System.Drawing.Size(372, 350)
        Me.rtbQCDevHlp.TabIndex = 1
        Me.rtbQCDevHlp.Text = resources.GetString("rtbQCDevHlp.Text")
        '
        'tlpTone
        '
        Me.tlpTone.ColumnCount = 3
        Me.tlpTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTone.Controls.Add(Me._hsbAdjust_3, 0, 7)
        Me.tlpTone.Controls.Add(Me._OptSelect_4, 0, 0)
        Me.tlpTone.Controls.Add(Me.cmdCancel_3, 2, 8)
        Me.tlpTone.Controls.Add(Me._cmdSave_3, 1, 8)
        Me.tlpTone.Controls.Add(Me._cmdTune_3, 0, 8)
        Me.tlpTone.Controls.Add(Me._OptSelect_5, 0, 1)
        Me.tlpTone.Controls.Add(Me.rtbQCDevNB, 2, 1)
        Me.tlpTone.Controls.Add(Me.rtbQCDevWB, 2, 0)
        Me.tlpTone.Location = New System.Drawing.Point(6, 21)
        Me.tlpTone.Name = "tlpTone"
        Me.tlpTone.RowCount = 9
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpTone.Size = New System.Drawing.Size(268, 339)
        Me.tlpTone.TabIndex = 0
        Me.tlpTone.TabStop = True
        '
        '_hsbAdjust_3
        '
        Me._hsbAdjust_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpTone.SetColumnSpan(Me._hsbAdjust_3, 3)
        Me._hsbAdjust_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_3.Enabled = False
        Me._hsbAdjust_3.Location = New System.Drawing.Point(9, 267)
        Me._hsbAdjust_3.Maximum = 72
        Me._hsbAdjust_3.Name = "_hsbAdjust_3"
        Me._hsbAdjust_3.Size = New System.Drawing.Size(250, 20)
        Me._hsbAdjust_3.TabIndex = 3
        Me._hsbAdjust_3.TabStop = True
        '
        '_OptSelect_4
        '
        Me._OptSelect_4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_4.AutoSize = True
        Me._OptSelect_4.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_4.Checked = True
        Me.tlpTone.SetColumnSpan(Me._OptSelect_4, 2)
        Me._OptSelect_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_4.Location = New System.Drawing.Point(3, 10)
        Me._OptSelect_4.Name = "_OptSelect_4"
        Me._OptSelect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_4.Size = New System.Drawing.Size(95, 17)
        Me._OptSelect_4.TabIndex = 0
        Me._OptSelect_4.TabStop = True
        Me._OptSelect_4.Text = "Wideband, QC"
        Me._OptSelect_4.UseVisualStyleBackColor = False
        '
        'cmdCancel_3
        '
        Me.cmdCancel_3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdCancel_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_3.Enabled = False
        Me.cmdCancel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_3.Location = New System.Drawing.Point(181, 305)
        Me.cmdCancel_3.Name = "cmdCancel_3"
        Me.cmdCancel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_3.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_3.TabIndex = 5
        Me.cmdCancel_3.Text = "&Cancel"
        Me.cmdCancel_3.UseVisualStyleBackColor = False
        '
        '_cmdSave_3
        '
        Me._cmdSave_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._cmdSave_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_3.Enabled = False
        Me._cmdSave_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_3.Location = New System.Drawing.Point(101, 305)
        Me._cmdSave_3.Name = "_cmdSave_3"
        Me._cmdSave_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_3.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_3.TabIndex = 4
        Me._cmdSave_3.Text = "&Save"
        Me._cmdSave_3.UseVisualStyleBackColor = False
        '
        '_cmdTune_3
        '
        Me._cmdTune_3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._cmdTune_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_3.Location = New System.Drawing.Point(21, 305)
        Me._cmdTune_3.Name = "_cmdTune_3"
        Me._cmdTune_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_3.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_3.TabIndex = 2
        Me._cmdTune_3.Text = "&Tune"
        Me._cmdTune_3.UseVisualStyleBackColor = False
        '
        '_OptSelect_5
        '
        Me._OptSelect_5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_5.AutoSize = True
        Me._OptSelect_5.BackColor = System.Drawing.SystemColors.Control
        Me.tlpTone.SetColumnSpan(Me._OptSelect_5, 2)
        Me._OptSelect_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_5.Location = New System.Drawing.Point(3, 47)
        Me._OptSelect_5.Name = "_OptSelect_5"
        Me._OptSelect_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_5.Size = New System.Drawing.Size(104, 17)
        Me._OptSelect_5.TabIndex = 1
        Me._OptSelect_5.TabStop = True
        Me._OptSelect_5.Text = "Narrowband, QC"
        Me._OptSelect_5.UseVisualStyleBackColor = False
        '
        'rtbQCDevNB
        '
        Me.rtbQCDevNB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbQCDevNB.Enabled = False
        Me.rtbQCDevNB.Location = New System.Drawing.Point(232, 45)
        Me.rtbQCDevNB.MaxLength = 4
        Me.rtbQCDevNB.Name = "rtbQCDevNB"
        Me.rtbQCDevNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbQCDevNB.Size = New System.Drawing.Size(33, 20)
        Me.rtbQCDevNB.TabIndex = 10001
        Me.rtbQCDevNB.Tag = "I|0|255|"
        Me.rtbQCDevNB.Text = "19"
        '
        'rtbQCDevWB
        '
        Me.rtbQCDevWB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbQCDevWB.Enabled = False
        Me.rtbQCDevWB.Location = New System.Drawing.Point(232, 8)
        Me.rtbQCDevWB.MaxLength = 4
        Me.rtbQCDevWB.Name = "rtbQCDevWB"
        Me.rtbQCDevWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbQCDevWB.Size = New System.Drawing.Size(33, 20)
        Me.rtbQCDevWB.TabIndex = 10002
        Me.rtbQCDevWB.Tag = "I|0|255|"
        Me.rtbQCDevWB.Text = "34"
        '
        'gbDev
        '
        Me.gbDev.Controls.Add(Me.tlpVoice)
        Me.gbDev.Controls.Add(Me.rtbVoiceDevHelp)
        Me.gbDev.Location = New System.Drawing.Point(3, 1490)
        Me.gbDev.Name = "gbDev"
        Me.gbDev.Size = New System.Drawing.Size(657, 369)
        Me.gbDev.TabIndex = 10013
        Me.gbDev.TabStop = False
        Me.gbDev.Text = "Voice Deviation"
        '
        'tlpVoice
        '
        Me.tlpVoice.ColumnCount = 3
        Me.tlpVoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpVoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpVoice.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpVoice.Controls.Add(Me.cmdCancel_4, 2, 8)
        Me.tlpVoice.Controls.Add(Me._OptSelect_10, 0, 0)
        Me.tlpVoice.Controls.Add(Me._cmdSave_4, 1, 8)
        Me.tlpVoice.Controls.Add(Me._cmdTune_4, 0, 8)
        Me.tlpVoice.Controls.Add(Me._hsbAdjust_4, 0, 7)
        Me.tlpVoice.Controls.Add(Me.rtbVoiceWB, 2, 0)
        Me.tlpVoice.Controls.Add(Me.rbDigitalSuperDev, 0, 6)
        Me.tlpVoice.Controls.Add(Me.rtbDigitalSuperDev, 2, 6)
        Me.tlpVoice.Controls.Add(Me.rbDigitalDev, 0, 5)
        Me.tlpVoice.Controls.Add(Me.rtbDigitalDev, 2, 5)
        Me.tlpVoice.Controls.Add(Me._OptSelect_12, 0, 1)
        Me.tlpVoice.Controls.Add(Me.rtbVoiceNB, 2, 1)
        Me.tlpVoice.Controls.Add(Me._OptSelect_13, 0, 3)
        Me.tlpVoice.Controls.Add(Me.rtbVoiceQCNB, 2, 3)
        Me.tlpVoice.Controls.Add(Me._OptSelect_11, 0, 2)
        Me.tlpVoice.Controls.Add(Me.rtbVoiceQCWB, 2, 2)
        Me.tlpVoice.Location = New System.Drawing.Point(6, 21)
        Me.tlpVoice.Name = "tlpVoice"
        Me.tlpVoice.RowCount = 9
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpVoice.Size = New System.Drawing.Size(268, 339)
        Me.tlpVoice.TabIndex = 0
        Me.tlpVoice.TabStop = True
        '
        'cmdCancel_4
        '
        Me.cmdCancel_4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdCancel_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_4.Enabled = False
        Me.cmdCancel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_4.Location = New System.Drawing.Point(181, 305)
        Me.cmdCancel_4.Name = "cmdCancel_4"
        Me.cmdCancel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_4.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_4.TabIndex = 9
        Me.cmdCancel_4.Text = "&Cancel"
        Me.cmdCancel_4.UseVisualStyleBackColor = False
        '
        '_OptSelect_10
        '
        Me._OptSelect_10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_10.AutoSize = True
        Me._OptSelect_10.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_10.Checked = True
        Me.tlpVoice.SetColumnSpan(Me._OptSelect_10, 2)
        Me._OptSelect_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_10.Location = New System.Drawing.Point(3, 10)
        Me._OptSelect_10.Name = "_OptSelect_10"
        Me._OptSelect_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_10.Size = New System.Drawing.Size(110, 17)
        Me._OptSelect_10.TabIndex = 0
        Me._OptSelect_10.TabStop = True
        Me._OptSelect_10.Text = "Wideband, Carrier"
        Me._OptSelect_10.UseVisualStyleBackColor = False
        '
        '_cmdSave_4
        '
        Me._cmdSave_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._cmdSave_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_4.Enabled = False
        Me._cmdSave_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_4.Location = New System.Drawing.Point(101, 305)
        Me._cmdSave_4.Name = "_cmdSave_4"
        Me._cmdSave_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_4.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_4.TabIndex = 8
        Me._cmdSave_4.Text = "&Save"
        Me._cmdSave_4.UseVisualStyleBackColor = False
        '
        '_cmdTune_4
        '
        Me._cmdTune_4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._cmdTune_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_4.Location = New System.Drawing.Point(21, 305)
        Me._cmdTune_4.Name = "_cmdTune_4"
        Me._cmdTune_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_4.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_4.TabIndex = 6
        Me._cmdTune_4.Text = "&Tune"
        Me._cmdTune_4.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_4
        '
        Me._hsbAdjust_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpVoice.SetColumnSpan(Me._hsbAdjust_4, 3)
        Me._hsbAdjust_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_4.Enabled = False
        Me._hsbAdjust_4.Location = New System.Drawing.Point(9, 267)
        Me._hsbAdjust_4.Maximum = 264
        Me._hsbAdjust_4.Name = "_hsbAdjust_4"
        Me._hsbAdjust_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hsbAdjust_4.Size = New System.Drawing.Size(250, 20)
        Me._hsbAdjust_4.TabIndex = 7
        Me._hsbAdjust_4.TabStop = True
        '
        'rtbVoiceWB
        '
        Me.rtbVoiceWB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbVoiceWB.Enabled = False
        Me.rtbVoiceWB.Location = New System.Drawing.Point(232, 8)
        Me.rtbVoiceWB.MaxLength = 4
        Me.rtbVoiceWB.Name = "rtbVoiceWB"
        Me.rtbVoiceWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceWB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceWB.TabIndex = 10001
        Me.rtbVoiceWB.Tag = ""
        Me.rtbVoiceWB.Text = "34"
        '
        'rbDigitalSuperDev
        '
        Me.rbDigitalSuperDev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDigitalSuperDev.AutoSize = True
        Me.rbDigitalSuperDev.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me.rbDigitalSuperDev, 2)
        Me.rbDigitalSuperDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigitalSuperDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigitalSuperDev.Location = New System.Drawing.Point(3, 232)
        Me.rbDigitalSuperDev.Name = "rbDigitalSuperDev"
        Me.rbDigitalSuperDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigitalSuperDev.Size = New System.Drawing.Size(146, 17)
        Me.rbDigitalSuperDev.TabIndex = 5
        Me.rbDigitalSuperDev.TabStop = True
        Me.rbDigitalSuperDev.Text = "Digital Super Narrowband"
        Me.rbDigitalSuperDev.UseVisualStyleBackColor = False
        Me.rbDigitalSuperDev.Visible = False
        '
        'rtbDigitalSuperDev
        '
        Me.rtbDigitalSuperDev.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDigitalSuperDev.Enabled = False
        Me.rtbDigitalSuperDev.Location = New System.Drawing.Point(232, 230)
        Me.rtbDigitalSuperDev.MaxLength = 4
        Me.rtbDigitalSuperDev.Name = "rtbDigitalSuperDev"
        Me.rtbDigitalSuperDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigitalSuperDev.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigitalSuperDev.TabIndex = 10008
        Me.rtbDigitalSuperDev.Tag = ""
        Me.rtbDigitalSuperDev.Text = "34"
        Me.rtbDigitalSuperDev.Visible = False
        '
        'rbDigitalDev
        '
        Me.rbDigitalDev.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbDigitalDev.AutoSize = True
        Me.rbDigitalDev.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me.rbDigitalDev, 2)
        Me.rbDigitalDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigitalDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigitalDev.Location = New System.Drawing.Point(3, 195)
        Me.rbDigitalDev.Name = "rbDigitalDev"
        Me.rbDigitalDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigitalDev.Size = New System.Drawing.Size(115, 17)
        Me.rbDigitalDev.TabIndex = 4
        Me.rbDigitalDev.TabStop = True
        Me.rbDigitalDev.Text = "Digital Narrowband"
        Me.rbDigitalDev.UseVisualStyleBackColor = False
        Me.rbDigitalDev.Visible = False
        '
        'rtbDigitalDev
        '
        Me.rtbDigitalDev.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbDigitalDev.Enabled = False
        Me.rtbDigitalDev.Location = New System.Drawing.Point(232, 193)
        Me.rtbDigitalDev.MaxLength = 4
        Me.rtbDigitalDev.Name = "rtbDigitalDev"
        Me.rtbDigitalDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigitalDev.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigitalDev.TabIndex = 10005
        Me.rtbDigitalDev.Tag = ""
        Me.rtbDigitalDev.Text = "34"
        Me.rtbDigitalDev.Visible = False
        '
        '_OptSelect_12
        '
        Me._OptSelect_12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_12.AutoSize = True
        Me._OptSelect_12.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me._OptSelect_12, 2)
        Me._OptSelect_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_12.Location = New System.Drawing.Point(3, 47)
        Me._OptSelect_12.Name = "_OptSelect_12"
        Me._OptSelect_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_12.Size = New System.Drawing.Size(119, 17)
        Me._OptSelect_12.TabIndex = 2
        Me._OptSelect_12.TabStop = True
        Me._OptSelect_12.Text = "Narrowband, Carrier"
        Me._OptSelect_12.UseVisualStyleBackColor = False
        '
        'rtbVoiceNB
        '
        Me.rtbVoiceNB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbVoiceNB.Enabled = False
        Me.rtbVoiceNB.Location = New System.Drawing.Point(232, 45)
        Me.rtbVoiceNB.MaxLength = 4
        Me.rtbVoiceNB.Name = "rtbVoiceNB"
        Me.rtbVoiceNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceNB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceNB.TabIndex = 10003
        Me.rtbVoiceNB.Tag = ""
        Me.rtbVoiceNB.Text = "34"
        '
        '_OptSelect_13
        '
        Me._OptSelect_13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_13.AutoSize = True
        Me._OptSelect_13.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me._OptSelect_13, 2)
        Me._OptSelect_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_13.Location = New System.Drawing.Point(3, 121)
        Me._OptSelect_13.Name = "_OptSelect_13"
        Me._OptSelect_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_13.Size = New System.Drawing.Size(126, 17)
        Me._OptSelect_13.TabIndex = 3
        Me._OptSelect_13.TabStop = True
        Me._OptSelect_13.Text = "Narrowband, with QC"
        Me._OptSelect_13.UseVisualStyleBackColor = False
        '
        'rtbVoiceQCNB
        '
        Me.rtbVoiceQCNB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbVoiceQCNB.Enabled = False
        Me.rtbVoiceQCNB.Location = New System.Drawing.Point(232, 119)
        Me.rtbVoiceQCNB.MaxLength = 4
        Me.rtbVoiceQCNB.Name = "rtbVoiceQCNB"
        Me.rtbVoiceQCNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceQCNB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceQCNB.TabIndex = 10004
        Me.rtbVoiceQCNB.Tag = ""
        Me.rtbVoiceQCNB.Text = "34"
        '
        '_OptSelect_11
        '
        Me._OptSelect_11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_11.AutoSize = True
        Me._OptSelect_11.BackColor = System.Drawing.SystemColors.Control
        Me.tlpVoice.SetColumnSpan(Me._OptSelect_11, 2)
        Me._OptSelect_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_11.Location = New System.Drawing.Point(3, 84)
        Me._OptSelect_11.Name = "_OptSelect_11"
        Me._OptSelect_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_11.Size = New System.Drawing.Size(117, 17)
        Me._OptSelect_11.TabIndex = 1
        Me._OptSelect_11.TabStop = True
        Me._OptSelect_11.Text = "Wideband, with QC"
        Me._OptSelect_11.UseVisualStyleBackColor = False
        '
        'rtbVoiceQCWB
        '
        Me.rtbVoiceQCWB.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbVoiceQCWB.Enabled = False
        Me.rtbVoiceQCWB.Location = New System.Drawing.Point(232, 82)
        Me.rtbVoiceQCWB.MaxLength = 4
        Me.rtbVoiceQCWB.Name = "rtbVoiceQCWB"
        Me.rtbVoiceQCWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceQCWB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceQCWB.TabIndex = 10002
        Me.rtbVoiceQCWB.Tag = ""
        Me.rtbVoiceQCWB.Text = "34"
        '
        'rtbVoiceDevHelp
        '
        Me.rtbVoiceDevHelp.BackColor = System.Drawing.Color.White
        Me.rtbVoiceDevHelp.Location = New System.Drawing.Point(280, 10)
        Me.rtbVoiceDevHelp.Name = "rtbVoiceDevHelp"
        Me.rtbVoiceDevHelp.ReadOnly = True
        Me.rtbVoiceDevHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbVoiceDevHelp.TabIndex = 1
        Me.rtbVoiceDevHelp.Text = resources.GetString("rtbVoiceDevHelp.Text")
        '
        'gbPowerAlign
        '
        Me.gbPowerAlign.Controls.Add(Me.rtbPowerHelp)
        Me.gbPowerAlign.Controls.Add(Me.tlpPower)
        Me.gbPowerAlign.Location = New System.Drawing.Point(3, 1865)
        Me.gbPowerAlign.Name = "gbPowerAlign"
        Me.gbPowerAlign.Size = New System.Drawing.Size(657, 369)
        Me.gbPowerAlign.TabIndex = 10013
        Me.gbPowerAlign.TabStop = False
        Me.gbPowerAlign.Text = "Power"
        '
        'rtbPowerHelp
        '
        Me.rtbPowerHelp.BackColor = System.Drawing.Color.White
        Me.rtbPowerHelp.Location = New System.Drawing.Point(280, 10)
        Me.rtbPowerHelp.Name = "rtbPowerHelp"
        Me.rtbPowerHelp.ReadOnly = True
        Me.rtbPowerHelp.Size = New System.Drawing.Size(372, 350)
        Me.rtbPowerHelp.TabIndex = 1
        Me.rtbPowerHelp.Text = resources.GetString("rtbPowerHelp.Text")
        '
        'tlpPower
        '
        Me.tlpPower.ColumnCount = 3
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpPower.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpPower.Controls.Add(Me._OptSelect_21, 0, 1)
        Me.tlpPower.Controls.Add(Me._cmdSave_5, 1, 8)
        Me.tlpPower.Controls.Add(Me.cmdCancel_5, 2, 8)
        Me.tlpPower.Controls.Add(Me._OptSelect_20, 0, 0)
        Me.tlpPower.Controls.Add(Me._cmdTune_5, 0, 8)
        Me.tlpPower.Controls.Add(Me._hsbAdjust_5, 0, 7)
        Me.tlpPower.Controls.Add(Me._OptSelect_23, 0, 3)
        Me.tlpPower.Controls.Add(Me._OptSelect_22, 0, 2)
        Me.tlpPower.Controls.Add(Me.rtbLowPwr, 2, 0)
        Me.tlpPower.Controls.Add(Me.rtbHighPwr, 2, 1)
        Me.tlpPower.Controls.Add(Me.rtbLowPwrBal, 2, 2)
        Me.tlpPower.Controls.Add(Me.rtbHighPwrBal, 2, 3)
        Me.tlpPower.Location = New System.Drawing.Point(6, 21)
        Me.tlpPower.Name = "tlpPower"
        Me.tlpPower.RowCount = 9
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tlpPower.Size = New System.Drawing.Size(268, 339)
        Me.tlpPower.TabIndex = 0
        Me.tlpPower.TabStop = True
        '
        '_OptSelect_21
        '
        Me._OptSelect_21.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_21.AutoSize = True
        Me._OptSelect_21.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPower.SetColumnSpan(Me._OptSelect_21, 2)
        Me._OptSelect_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_21.Location = New System.Drawing.Point(3, 47)
        Me._OptSelect_21.Name = "_OptSelect_21"
        Me._OptSelect_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_21.Size = New System.Drawing.Size(80, 17)
        Me._OptSelect_21.TabIndex = 1
        Me._OptSelect_21.TabStop = True
        Me._OptSelect_21.Text = "High Power"
        Me._OptSelect_21.UseVisualStyleBackColor = False
        Me._OptSelect_21.Visible = False
        '
        '_cmdSave_5
        '
        Me._cmdSave_5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me._cmdSave_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_5.Enabled = False
        Me._cmdSave_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_5.Location = New System.Drawing.Point(101, 305)
        Me._cmdSave_5.Name = "_cmdSave_5"
        Me._cmdSave_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_5.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_5.TabIndex = 6
        Me._cmdSave_5.Text = "&Save"
        Me._cmdSave_5.UseVisualStyleBackColor = False
        '
        'cmdCancel_5
        '
        Me.cmdCancel_5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cmdCancel_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_5.Enabled = False
        Me.cmdCancel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_5.Location = New System.Drawing.Point(181, 305)
        Me.cmdCancel_5.Name = "cmdCancel_5"
        Me.cmdCancel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_5.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_5.TabIndex = 7
        Me.cmdCancel_5.Text = "&Cancel"
        Me.cmdCancel_5.UseVisualStyleBackColor = False
        '
        '_OptSelect_20
        '
        Me._OptSelect_20.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_20.AutoSize = True
        Me._OptSelect_20.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_20.Checked = True
        Me.tlpPower.SetColumnSpan(Me._OptSelect_20, 2)
        Me._OptSelect_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_20.Location = New System.Drawing.Point(3, 10)
        Me._OptSelect_20.Name = "_OptSelect_20"
        Me._OptSelect_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_20.Size = New System.Drawing.Size(55, 17)
        Me._OptSelect_20.TabIndex = 0
        Me._OptSelect_20.TabStop = True
        Me._OptSelect_20.Text = "Power"
        Me._OptSelect_20.UseVisualStyleBackColor = False
        '
        '_cmdTune_5
        '
        Me._cmdTune_5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._cmdTune_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_5.Location = New System.Drawing.Point(21, 305)
        Me._cmdTune_5.Name = "_cmdTune_5"
        Me._cmdTune_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_5.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_5.TabIndex = 4
        Me._cmdTune_5.Text = "&Tune"
        Me._cmdTune_5.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_5
        '
        Me._hsbAdjust_5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpPower.SetColumnSpan(Me._hsbAdjust_5, 3)
        Me._hsbAdjust_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_5.Enabled = False
        Me._hsbAdjust_5.Location = New System.Drawing.Point(9, 267)
        Me._hsbAdjust_5.Maximum = 72
        Me._hsbAdjust_5.Name = "_hsbAdjust_5"
        Me._hsbAdjust_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hsbAdjust_5.Size = New System.Drawing.Size(250, 20)
        Me._hsbAdjust_5.TabIndex = 5
        Me._hsbAdjust_5.TabStop = True
        '
        '_OptSelect_23
        '
        Me._OptSelect_23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_23.AutoSize = True
        Me._OptSelect_23.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPower.SetColumnSpan(Me._OptSelect_23, 2)
        Me._OptSelect_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_23.Location = New System.Drawing.Point(3, 121)
        Me._OptSelect_23.Name = "_OptSelect_23"
        Me._OptSelect_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_23.Size = New System.Drawing.Size(122, 17)
        Me._OptSelect_23.TabIndex = 3
        Me._OptSelect_23.Text = "High Power Balance"
        Me._OptSelect_23.UseVisualStyleBackColor = False
        Me._OptSelect_23.Visible = False
        '
        '_OptSelect_22
        '
        Me._OptSelect_22.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._OptSelect_22.AutoSize = True
        Me._OptSelect_22.BackColor = System.Drawing.SystemColors.Control
        Me.tlpPower.SetColumnSpan(Me._OptSelect_22, 2)
        Me._OptSelect_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_22.Location = New System.Drawing.Point(3, 84)
        Me._OptSelect_22.Name = "_OptSelect_22"
        Me._OptSelect_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_22.Size = New System.Drawing.Size(120, 17)
        Me._OptSelect_22.TabIndex = 2
        Me._OptSelect_22.Text = "Low Power Balance"
        Me._OptSelect_22.UseVisualStyleBackColor = False
        Me._OptSelect_22.Visible = False
        '
        'rtbLowPwr
        '
        Me.rtbLowPwr.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rtbLowPwr.Enabled = False
    End Sub

End Class
