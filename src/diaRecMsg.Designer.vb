<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaRecMsg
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(diaRecMsg))
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblRecording = New System.Windows.Forms.Label()
        Me.cmdRecordWav = New System.Windows.Forms.Button()
        Me.cmdRecordMic = New System.Windows.Forms.Button()
        Me.lblMsgLength = New System.Windows.Forms.Label()
        Me.lblMsgRecord = New System.Windows.Forms.Label()
        Me.txtRecCompInst = New System.Windows.Forms.TextBox()
        Me.txtMicRecord = New System.Windows.Forms.TextBox()
        Me.pnlWav = New System.Windows.Forms.Panel()
        Me.flpMicWav_Recording = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnlRecording = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMic = New System.Windows.Forms.Panel()
        Me.pnlWav.SuspendLayout()
        Me.flpMicWav_Recording.SuspendLayout()
        Me.pnlRecording.SuspendLayout()
        Me.pnlMic.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(126, 209)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'lblRecording
        '
        Me.lblRecording.AutoSize = True
        Me.lblRecording.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecording.Location = New System.Drawing.Point(15, 17)
        Me.lblRecording.Name = "lblRecording"
        Me.lblRecording.Size = New System.Drawing.Size(252, 25)
        Me.lblRecording.TabIndex = 82
        Me.lblRecording.Text = "Recording Please Wait"
        '
        'cmdRecordWav
        '
        Me.cmdRecordWav.Location = New System.Drawing.Point(94, 3)
        Me.cmdRecordWav.Name = "cmdRecordWav"
        Me.cmdRecordWav.Size = New System.Drawing.Size(121, 34)
        Me.cmdRecordWav.TabIndex = 76
        Me.cmdRecordWav.Text = "Record"
        Me.cmdRecordWav.UseVisualStyleBackColor = True
        '
        'cmdRecordMic
        '
        Me.cmdRecordMic.Location = New System.Drawing.Point(724, 98)
        Me.cmdRecordMic.Name = "cmdRecordMic"
        Me.cmdRecordMic.Size = New System.Drawing.Size(121, 35)
        Me.cmdRecordMic.TabIndex = 75
        Me.cmdRecordMic.Text = "Record"
        Me.cmdRecordMic.UseVisualStyleBackColor = True
        Me.cmdRecordMic.Visible = False
        '
        'lblMsgLength
        '
        Me.lblMsgLength.AutoSize = True
        Me.lblMsgLength.Location = New System.Drawing.Point(9, 32)
        Me.lblMsgLength.Name = "lblMsgLength"
        Me.lblMsgLength.Size = New System.Drawing.Size(129, 13)
        Me.lblMsgLength.TabIndex = 78
        Me.lblMsgLength.Text = "Length of message (Max.)"
        '
        'lblMsgRecord
        '
        Me.lblMsgRecord.AutoSize = True
        Me.lblMsgRecord.Location = New System.Drawing.Point(9, 8)
        Me.lblMsgRecord.Name = "lblMsgRecord"
        Me.lblMsgRecord.Size = New System.Drawing.Size(122, 13)
        Me.lblMsgRecord.TabIndex = 77
        Me.lblMsgRecord.Text = "Message to be recorded"
        '
        'txtRecCompInst
        '
        Me.txtRecCompInst.BackColor = System.Drawing.Color.White
        Me.txtRecCompInst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecCompInst.ForeColor = System.Drawing.Color.Black
        Me.txtRecCompInst.Location = New System.Drawing.Point(6, 41)
        Me.txtRecCompInst.Multiline = True
        Me.txtRecCompInst.Name = "txtRecCompInst"
        Me.txtRecCompInst.ReadOnly = True
        Me.txtRecCompInst.Size = New System.Drawing.Size(294, 100)
        Me.txtRecCompInst.TabIndex = 81
        Me.txtRecCompInst.Text = resources.GetString("txtRecCompInst.Text")
        '
        'txtMicRecord
        '
        Me.txtMicRecord.BackColor = System.Drawing.Color.White
        Me.txtMicRecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMicRecord.ForeColor = System.Drawing.Color.Black
        Me.txtMicRecord.Location = New System.Drawing.Point(2, 1)
        Me.txtMicRecord.Multiline = True
        Me.txtMicRecord.Name = "txtMicRecord"
        Me.txtMicRecord.ReadOnly = True
        Me.txtMicRecord.Size = New System.Drawing.Size(300, 140)
        Me.txtMicRecord.TabIndex = 83
        Me.txtMicRecord.Text = resources.GetString("txtMicRecord.Text")
        '
        'pnlWav
        '
        Me.pnlWav.Controls.Add(Me.cmdRecordWav)
        Me.pnlWav.Controls.Add(Me.txtRecCompInst)
        Me.pnlWav.Location = New System.Drawing.Point(3, 3)
        Me.pnlWav.Name = "pnlWav"
        Me.pnlWav.Size = New System.Drawing.Size(303, 146)
        Me.pnlWav.TabIndex = 84
        '
        'flpMicWav_Recording
        '
        Me.flpMicWav_Recording.Controls.Add(Me.pnlWav)
        Me.flpMicWav_Recording.Controls.Add(Me.pnlRecording)
        Me.flpMicWav_Recording.Controls.Add(Me.pnlMic)
        Me.flpMicWav_Recording.Location = New System.Drawing.Point(3, 45)
        Me.flpMicWav_Recording.Name = "flpMicWav_Recording"
        Me.flpMicWav_Recording.Size = New System.Drawing.Size(306, 154)
        Me.flpMicWav_Recording.TabIndex = 85
        '
        'pnlRecording
        '
        Me.pnlRecording.Controls.Add(Me.lblRecording)
        Me.pnlRecording.Location = New System.Drawing.Point(3, 155)
        Me.pnlRecording.Name = "pnlRecording"
        Me.pnlRecording.Size = New System.Drawing.Size(300, 146)
        Me.pnlRecording.TabIndex = 86
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'pnlMic
        '
        Me.pnlMic.Controls.Add(Me.txtMicRecord)
        Me.pnlMic.Location = New System.Drawing.Point(3, 307)
        Me.pnlMic.Name = "pnlMic"
        Me.pnlMic.Size = New System.Drawing.Size(303, 146)
        Me.pnlMic.TabIndex = 86
        '
        'diaRecMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(312, 235)
        Me.Controls.Add(Me.cmdRecordMic)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.lblMsgLength)
        Me.Controls.Add(Me.lblMsgRecord)
        Me.Controls.Add(Me.flpMicWav_Recording)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaRecMsg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Record Message"
        Me.pnlWav.ResumeLayout(False)
        Me.pnlWav.PerformLayout()
        Me.flpMicWav_Recording.ResumeLayout(False)
        Me.pnlRecording.ResumeLayout(False)
        Me.pnlRecording.PerformLayout()
        Me.pnlMic.ResumeLayout(False)
        Me.pnlMic.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblRecording As System.Windows.Forms.Label
    Friend WithEvents cmdRecordWav As System.Windows.Forms.Button
    Friend WithEvents cmdRecordMic As System.Windows.Forms.Button
    Friend WithEvents lblMsgLength As System.Windows.Forms.Label
    Friend WithEvents lblMsgRecord As System.Windows.Forms.Label
    Friend WithEvents txtRecCompInst As System.Windows.Forms.TextBox
    Friend WithEvents txtMicRecord As System.Windows.Forms.TextBox
    Friend WithEvents pnlWav As System.Windows.Forms.Panel
    Friend WithEvents flpMicWav_Recording As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnlRecording As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlMic As System.Windows.Forms.Panel

End Class
