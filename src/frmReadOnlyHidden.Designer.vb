<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReadOnlyHidden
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
        Me.lblModel = New System.Windows.Forms.Label
        Me.txtModel = New System.Windows.Forms.TextBox
        Me.lblFCCID = New System.Windows.Forms.Label
        Me.txtFCCID = New System.Windows.Forms.TextBox
        Me.lblSerialN = New System.Windows.Forms.Label
        Me.txtSerialN = New System.Windows.Forms.TextBox
        Me.lblDOM = New System.Windows.Forms.Label
        Me.txtDOM = New System.Windows.Forms.TextBox
        Me.lblFreqRange = New System.Windows.Forms.Label
        Me.txtFreqRange = New System.Windows.Forms.TextBox
        Me.lblFinger = New System.Windows.Forms.Label
        Me.txtFinger = New System.Windows.Forms.TextBox
        Me.OK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblModel
        '
        Me.lblModel.Location = New System.Drawing.Point(12, 18)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(140, 20)
        Me.lblModel.TabIndex = 0
        Me.lblModel.Text = "Model"
        '
        'txtModel
        '
        Me.txtModel.Location = New System.Drawing.Point(158, 15)
        Me.txtModel.Name = "txtModel"
        Me.txtModel.ReadOnly = True
        Me.txtModel.Size = New System.Drawing.Size(150, 20)
        Me.txtModel.TabIndex = 1
        '
        'lblFCCID
        '
        Me.lblFCCID.Location = New System.Drawing.Point(12, 46)
        Me.lblFCCID.Name = "lblFCCID"
        Me.lblFCCID.Size = New System.Drawing.Size(140, 20)
        Me.lblFCCID.TabIndex = 2
        Me.lblFCCID.Text = "FCC ID"
        '
        'txtFCCID
        '
        Me.txtFCCID.Location = New System.Drawing.Point(158, 43)
        Me.txtFCCID.Name = "txtFCCID"
        Me.txtFCCID.ReadOnly = True
        Me.txtFCCID.Size = New System.Drawing.Size(150, 20)
        Me.txtFCCID.TabIndex = 3
        '
        'lblSerialN
        '
        Me.lblSerialN.Location = New System.Drawing.Point(12, 74)
        Me.lblSerialN.Name = "lblSerialN"
        Me.lblSerialN.Size = New System.Drawing.Size(140, 20)
        Me.lblSerialN.TabIndex = 4
        Me.lblSerialN.Text = "Serial Number"
        '
        'txtSerialN
        '
        Me.txtSerialN.Location = New System.Drawing.Point(158, 71)
        Me.txtSerialN.Name = "txtSerialN"
        Me.txtSerialN.ReadOnly = True
        Me.txtSerialN.Size = New System.Drawing.Size(150, 20)
        Me.txtSerialN.TabIndex = 5
        '
        'lblDOM
        '
        Me.lblDOM.Location = New System.Drawing.Point(12, 102)
        Me.lblDOM.Name = "lblDOM"
        Me.lblDOM.Size = New System.Drawing.Size(140, 20)
        Me.lblDOM.TabIndex = 6
        Me.lblDOM.Text = "Manufactured (Year/Week)"
        '
        'txtDOM
        '
        Me.txtDOM.Location = New System.Drawing.Point(158, 99)
        Me.txtDOM.Name = "txtDOM"
        Me.txtDOM.ReadOnly = True
        Me.txtDOM.Size = New System.Drawing.Size(150, 20)
        Me.txtDOM.TabIndex = 7
        '
        'lblFreqRange
        '
        Me.lblFreqRange.Location = New System.Drawing.Point(12, 130)
        Me.lblFreqRange.Name = "lblFreqRange"
        Me.lblFreqRange.Size = New System.Drawing.Size(140, 20)
        Me.lblFreqRange.TabIndex = 8
        Me.lblFreqRange.Text = "Frequency Range"
        '
        'txtFreqRange
        '
        Me.txtFreqRange.Location = New System.Drawing.Point(158, 127)
        Me.txtFreqRange.Name = "txtFreqRange"
        Me.txtFreqRange.ReadOnly = True
        Me.txtFreqRange.Size = New System.Drawing.Size(150, 20)
        Me.txtFreqRange.TabIndex = 9
        '
        'lblFinger
        '
        Me.lblFinger.Location = New System.Drawing.Point(12, 158)
        Me.lblFinger.Name = "lblFinger"
        Me.lblFinger.Size = New System.Drawing.Size(140, 20)
        Me.lblFinger.TabIndex = 10
        Me.lblFinger.Text = "Finger Code"
        '
        'txtFinger
        '
        Me.txtFinger.Location = New System.Drawing.Point(158, 155)
        Me.txtFinger.Name = "txtFinger"
        Me.txtFinger.ReadOnly = True
        Me.txtFinger.Size = New System.Drawing.Size(150, 20)
        Me.txtFinger.TabIndex = 11
        '
        'OK
        '
        Me.OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK.Location = New System.Drawing.Point(233, 188)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 12
        Me.OK.Text = "&OK"
        '
        'frmReadOnlyHidden
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.OK
        Me.ClientSize = New System.Drawing.Size(320, 223)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.txtModel)
        Me.Controls.Add(Me.lblFCCID)
        Me.Controls.Add(Me.txtFCCID)
        Me.Controls.Add(Me.lblSerialN)
        Me.Controls.Add(Me.txtSerialN)
        Me.Controls.Add(Me.lblDOM)
        Me.Controls.Add(Me.txtDOM)
        Me.Controls.Add(Me.lblFreqRange)
        Me.Controls.Add(Me.txtFreqRange)
        Me.Controls.Add(Me.lblFinger)
        Me.Controls.Add(Me.txtFinger)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReadOnlyHidden"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Radio ID"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents txtModel As System.Windows.Forms.TextBox
    Friend WithEvents lblFCCID As System.Windows.Forms.Label
    Friend WithEvents txtFCCID As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialN As System.Windows.Forms.Label
    Friend WithEvents txtSerialN As System.Windows.Forms.TextBox
    Friend WithEvents lblDOM As System.Windows.Forms.Label
    Friend WithEvents txtDOM As System.Windows.Forms.TextBox
    Friend WithEvents lblFreqRange As System.Windows.Forms.Label
    Friend WithEvents txtFreqRange As System.Windows.Forms.TextBox
    Friend WithEvents lblFinger As System.Windows.Forms.Label
    Friend WithEvents txtFinger As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
End Class
