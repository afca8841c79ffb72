<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaDotSndSave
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.cmdAll = New System.Windows.Forms.Button()
        Me.cmd_Escalate = New System.Windows.Forms.Button()
        Me.cmdSaveResetMesg = New System.Windows.Forms.Button()
        Me.cmdSaveVoiceAlrt = New System.Windows.Forms.Button()
        Me.cmdLowBatt = New System.Windows.Forms.Button()
        Me.pnlStatus2 = New System.Windows.Forms.Panel()
        Me.LabelStatus2 = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlStatus2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OK_Button.Location = New System.Drawing.Point(82, 220)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 97
        Me.OK_Button.Text = "OK"
        '
        'cmdAll
        '
        Me.cmdAll.AccessibleDescription = "0"
        Me.cmdAll.AccessibleName = "Voice Alert"
        Me.cmdAll.Location = New System.Drawing.Point(3, 131)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(173, 22)
        Me.cmdAll.TabIndex = 95
        Me.cmdAll.Text = "Save All"
        '
        'cmd_Escalate
        '
        Me.cmd_Escalate.AccessibleDescription = "4"
        Me.cmd_Escalate.AccessibleName = "Escalate"
        Me.cmd_Escalate.Location = New System.Drawing.Point(3, 99)
        Me.cmd_Escalate.Name = "cmd_Escalate"
        Me.cmd_Escalate.Size = New System.Drawing.Size(173, 22)
        Me.cmd_Escalate.TabIndex = 94
        Me.cmd_Escalate.Text = "Save Escalate Message"
        '
        'cmdSaveResetMesg
        '
        Me.cmdSaveResetMesg.AccessibleDescription = "1"
        Me.cmdSaveResetMesg.AccessibleName = "Reset Message"
        Me.cmdSaveResetMesg.Location = New System.Drawing.Point(3, 35)
        Me.cmdSaveResetMesg.Name = "cmdSaveResetMesg"
        Me.cmdSaveResetMesg.Size = New System.Drawing.Size(173, 22)
        Me.cmdSaveResetMesg.TabIndex = 92
        Me.cmdSaveResetMesg.Text = "Save Reset Message"
        '
        'cmdSaveVoiceAlrt
        '
        Me.cmdSaveVoiceAlrt.AccessibleDescription = "2"
        Me.cmdSaveVoiceAlrt.AccessibleName = "Voice Alert"
        Me.cmdSaveVoiceAlrt.Location = New System.Drawing.Point(3, 3)
        Me.cmdSaveVoiceAlrt.Name = "cmdSaveVoiceAlrt"
        Me.cmdSaveVoiceAlrt.Size = New System.Drawing.Size(173, 22)
        Me.cmdSaveVoiceAlrt.TabIndex = 89
        Me.cmdSaveVoiceAlrt.Text = "Save Assist Message"
        '
        'cmdLowBatt
        '
        Me.cmdLowBatt.AccessibleDescription = "3"
        Me.cmdLowBatt.AccessibleName = "Low Battery"
        Me.cmdLowBatt.Location = New System.Drawing.Point(3, 67)
        Me.cmdLowBatt.Name = "cmdLowBatt"
        Me.cmdLowBatt.Size = New System.Drawing.Size(173, 22)
        Me.cmdLowBatt.TabIndex = 91
        Me.cmdLowBatt.Text = "Save Low Battery"
        '
        'pnlStatus2
        '
        Me.pnlStatus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus2.Controls.Add(Me.LabelStatus2)
        Me.pnlStatus2.Controls.Add(Me.LabelStatus)
        Me.pnlStatus2.Controls.Add(Me.ProgressBar1)
        Me.pnlStatus2.Location = New System.Drawing.Point(0, 114)
        Me.pnlStatus2.Name = "pnlStatus2"
        Me.pnlStatus2.Size = New System.Drawing.Size(230, 134)
        Me.pnlStatus2.TabIndex = 98
        '
        'LabelStatus2
        '
        Me.LabelStatus2.AutoSize = True
        Me.LabelStatus2.BackColor = System.Drawing.SystemColors.Control
        Me.LabelStatus2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatus2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelStatus2.Location = New System.Drawing.Point(29, 48)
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
        Me.LabelStatus.Location = New System.Drawing.Point(4, 19)
        Me.LabelStatus.Name = "LabelStatus"
        Me.LabelStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LabelStatus.Size = New System.Drawing.Size(166, 20)
        Me.LabelStatus.TabIndex = 16
        Me.LabelStatus.Text = "Programming Radio"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 67)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(222, 41)
        Me.ProgressBar1.TabIndex = 17
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.cmdAll, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSaveVoiceAlrt, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cmd_Escalate, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdSaveResetMesg, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cmdLowBatt, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(22, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(179, 161)
        Me.TableLayoutPanel1.TabIndex = 100
        '
        'diaDotSndSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 251)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.pnlStatus2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaDotSndSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save .snd file"
        Me.pnlStatus2.ResumeLayout(False)
        Me.pnlStatus2.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents cmdAll As System.Windows.Forms.Button
    Friend WithEvents cmd_Escalate As System.Windows.Forms.Button
    Friend WithEvents cmdSaveResetMesg As System.Windows.Forms.Button
    Friend WithEvents cmdSaveVoiceAlrt As System.Windows.Forms.Button
    Friend WithEvents cmdLowBatt As System.Windows.Forms.Button
    Friend WithEvents pnlStatus2 As System.Windows.Forms.Panel
    Public WithEvents LabelStatus2 As System.Windows.Forms.Label
    Public WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
