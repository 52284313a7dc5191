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
        Me.cmdSenDetOff = New System.Windows.Forms.Button()
        Me.cmdSenDetOn = New System.Windows.Forms.Button()
        Me.cmdGreetingPlay = New System.Windows.Forms.Button()
        Me.cmdVoiceAlrt = New System.Windows.Forms.Button()
        Me.cmdPowerFail = New System.Windows.Forms.Button()
        Me.cmdLowBatt = New System.Windows.Forms.Button()
        Me.pnlStatus2 = New System.Windows.Forms.Panel()
        Me.LabelStatus2 = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdAll = New System.Windows.Forms.Button()
        Me.pnlStatus2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OK_Button.Location = New System.Drawing.Point(82, 220)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'cmdSenDetOff
        '
        Me.cmdSenDetOff.AccessibleDescription = "4"
        Me.cmdSenDetOff.AccessibleName = "Sensor Detect Off"
        Me.cmdSenDetOff.Location = New System.Drawing.Point(12, 97)
        Me.cmdSenDetOff.Name = "cmdSenDetOff"
        Me.cmdSenDetOff.Size = New System.Drawing.Size(173, 22)
        Me.cmdSenDetOff.TabIndex = 94
        Me.cmdSenDetOff.Text = "Save Sensor Detect Off"
        '
        'cmdSenDetOn
        '
        Me.cmdSenDetOn.AccessibleDescription = "3"
        Me.cmdSenDetOn.AccessibleName = "Sensor Detect On"
        Me.cmdSenDetOn.Location = New System.Drawing.Point(12, 68)
        Me.cmdSenDetOn.Name = "cmdSenDetOn"
        Me.cmdSenDetOn.Size = New System.Drawing.Size(173, 22)
        Me.cmdSenDetOn.TabIndex = 93
        Me.cmdSenDetOn.Text = "Save Sensor Detect On"
        '
        'cmdGreetingPlay
        '
        Me.cmdGreetingPlay.AccessibleDescription = "2"
        Me.cmdGreetingPlay.AccessibleName = "Greeting"
        Me.cmdGreetingPlay.Location = New System.Drawing.Point(12, 39)
        Me.cmdGreetingPlay.Name = "cmdGreetingPlay"
        Me.cmdGreetingPlay.Size = New System.Drawing.Size(173, 22)
        Me.cmdGreetingPlay.TabIndex = 92
        Me.cmdGreetingPlay.Text = "Save Greeting"
        '
        'cmdVoiceAlrt
        '
        Me.cmdVoiceAlrt.AccessibleDescription = "1"
        Me.cmdVoiceAlrt.AccessibleName = "Voice Alert"
        Me.cmdVoiceAlrt.Location = New System.Drawing.Point(12, 10)
        Me.cmdVoiceAlrt.Name = "cmdVoiceAlrt"
        Me.cmdVoiceAlrt.Size = New System.Drawing.Size(173, 22)
        Me.cmdVoiceAlrt.TabIndex = 89
        Me.cmdVoiceAlrt.Text = "Save Voice Alert"
        '
        'cmdPowerFail
        '
        Me.cmdPowerFail.AccessibleDescription = "6"
        Me.cmdPowerFail.AccessibleName = "Power Fail"
        Me.cmdPowerFail.Location = New System.Drawing.Point(12, 155)
        Me.cmdPowerFail.Name = "cmdPowerFail"
        Me.cmdPowerFail.Size = New System.Drawing.Size(173, 22)
        Me.cmdPowerFail.TabIndex = 90
        Me.cmdPowerFail.Text = "Save Power Fail"
        '
        'cmdLowBatt
        '
        Me.cmdLowBatt.AccessibleDescription = "5"
        Me.cmdLowBatt.AccessibleName = "Low Battery"
        Me.cmdLowBatt.Location = New System.Drawing.Point(12, 126)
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
        Me.pnlStatus2.TabIndex = 95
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
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdAll)
        Me.Panel1.Controls.Add(Me.cmdSenDetOff)
        Me.Panel1.Controls.Add(Me.cmdSenDetOn)
        Me.Panel1.Controls.Add(Me.cmdGreetingPlay)
        Me.Panel1.Controls.Add(Me.cmdVoiceAlrt)
        Me.Panel1.Controls.Add(Me.cmdPowerFail)
        Me.Panel1.Controls.Add(Me.cmdLowBatt)
        Me.Panel1.Location = New System.Drawing.Point(18, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(188, 215)
        Me.Panel1.TabIndex = 96
        '
        'cmdAll
        '
        Me.cmdAll.AccessibleDescription = "0"
        Me.cmdAll.AccessibleName = "Voice Alert"
        Me.cmdAll.Location = New System.Drawing.Point(12, 184)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(173, 22)
        Me.cmdAll.TabIndex = 95
        Me.cmdAll.Text = "Save All"
        '
        'diaDotSndSave
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(231, 251)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlStatus2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaDotSndSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save .snd files"
        Me.pnlStatus2.ResumeLayout(False)
        Me.pnlStatus2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents cmdSenDetOff As System.Windows.Forms.Button
    Friend WithEvents cmdSenDetOn As System.Windows.Forms.Button
    Friend WithEvents cmdGreetingPlay As System.Windows.Forms.Button
    Friend WithEvents cmdVoiceAlrt As System.Windows.Forms.Button
    Friend WithEvents cmdPowerFail As System.Windows.Forms.Button
    Friend WithEvents cmdLowBatt As System.Windows.Forms.Button
    Friend WithEvents pnlStatus2 As System.Windows.Forms.Panel
    Public WithEvents LabelStatus2 As System.Windows.Forms.Label
    Public WithEvents LabelStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdAll As System.Windows.Forms.Button

End Class
