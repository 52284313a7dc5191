<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessages
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdDone As System.Windows.Forms.Button
	Public WithEvents chkLowBattEn As System.Windows.Forms.CheckBox
	Public WithEvents chkSenDetOffEn As System.Windows.Forms.CheckBox
	Public WithEvents chkSenDetOnEn As System.Windows.Forms.CheckBox
	Public WithEvents chkGreetingEn As System.Windows.Forms.CheckBox
	Public WithEvents chkVoiceAlrtEn As System.Windows.Forms.CheckBox
	Public WithEvents chkLowBattRec As System.Windows.Forms.CheckBox
	Public WithEvents chkSenDetOffRec As System.Windows.Forms.CheckBox
	Public WithEvents chkSenDetOnRec As System.Windows.Forms.CheckBox
	Public WithEvents chkGreetingRec As System.Windows.Forms.CheckBox
	Public WithEvents chkVoiceAlrtRec As System.Windows.Forms.CheckBox
	Public WithEvents _txtDescription_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_4 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_3 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtDescription_1 As System.Windows.Forms.TextBox
	Public WithEvents lblDescription As System.Windows.Forms.Label
	Public WithEvents lblCustID As System.Windows.Forms.Label
	Public WithEvents lblModel As System.Windows.Forms.Label
	Public WithEvents lblEnabled As System.Windows.Forms.Label
	Public WithEvents chkPowerFailEn As System.Windows.Forms.CheckBox
	Public WithEvents chkPowerFailRec As System.Windows.Forms.CheckBox
	Public WithEvents _txtDescription_5 As System.Windows.Forms.TextBox
	Public WithEvents lblRecorded As System.Windows.Forms.Label
	Friend WithEvents cmdVoiceAlrtPlay As System.Windows.Forms.Button
	Friend WithEvents cmdVoiceAlrtRec As System.Windows.Forms.Button
	Friend WithEvents cmdSenDetOffPlay As System.Windows.Forms.Button
	Friend WithEvents cmdSenDetOnPlay As System.Windows.Forms.Button
	Friend WithEvents cmdGreetingPlay As System.Windows.Forms.Button
	Friend WithEvents cmdSenDetOnRec As System.Windows.Forms.Button
	Friend WithEvents cmdGreetingRec As System.Windows.Forms.Button
	Friend WithEvents cmdSenDetOffRec As System.Windows.Forms.Button
	Friend WithEvents cmdLowBattRec As System.Windows.Forms.Button
	Friend WithEvents cmdPowerFailRec As System.Windows.Forms.Button
	Friend WithEvents cmdLowBattPlay As System.Windows.Forms.Button
	Friend WithEvents cmdPowerFailPlay As System.Windows.Forms.Button
	Friend WithEvents rbMic As System.Windows.Forms.RadioButton
	Friend WithEvents rbSnd As System.Windows.Forms.RadioButton
	Friend WithEvents flpRecMode As System.Windows.Forms.FlowLayoutPanel
	Friend WithEvents lblRecMode As System.Windows.Forms.Label
	Friend WithEvents cmdSndSave As System.Windows.Forms.Button
	Friend WithEvents cmdRecAll As System.Windows.Forms.Button
	Friend WithEvents pnlStatus2 As System.Windows.Forms.Panel
	Public WithEvents LabelStatus2 As System.Windows.Forms.Label
	Public WithEvents LabelStatus As System.Windows.Forms.Label
	Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
	Friend WithEvents rtbAudTerm As System.Windows.Forms.RichTextBox
	Friend WithEvents lblAll As System.Windows.Forms.Label
    Public WithEvents _txtDescription_6 As System.Windows.Forms.TextBox
	Friend WithEvents rbWave As System.Windows.Forms.RadioButton
	Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents lblRetrys As System.Windows.Forms.Label
	Friend WithEvents rtbRetrys As System.Windows.Forms.RichTextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessages))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.rbMic = New System.Windows.Forms.RadioButton()
        Me.rbSnd = New System.Windows.Forms.RadioButton()
        Me.rbWave = New System.Windows.Forms.RadioButton()
        Me.chkVoiceAlrtEn = New System.Windows.Forms.CheckBox()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.chkLowBattEn = New System.Windows.Forms.CheckBox()
        Me.chkSenDetOffEn = New System.Windows.Forms.CheckBox()
        Me.chkSenDetOnEn = New System.Windows.Forms.CheckBox()
        Me.chkGreetingEn = New System.Windows.Forms.CheckBox()
        Me.chkLowBattRec = New System.Windows.Forms.CheckBox()
        Me.chkSenDetOffRec = New System.Windows.Forms.CheckBox()
        Me.chkSenDetOnRec = New System.Windows.Forms.CheckBox()
        Me.chkGreetingRec = New System.Windows.Forms.CheckBox()
        Me.chkVoiceAlrtRec = New System.Windows.Forms.CheckBox()
        Me._txtDescription_0 = New System.Windows.Forms.TextBox()
        Me._txtDescription_4 = New System.Windows.Forms.TextBox()
        Me._txtDescription_3 = New System.Windows.Forms.TextBox()
        Me._txtDescription_2 = New System.Windows.Forms.TextBox()
        Me._txtDescription_1 = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblCustID = New System.Windows.Forms.Label()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblEnabled = New System.Windows.Forms.Label()
        Me.chkPowerFailEn = New System.Windows.Forms.CheckBox()
        Me.chkPowerFailRec = New System.Windows.Forms.CheckBox()
        Me._txtDescription_5 = New System.Windows.Forms.TextBox()
        Me.cmdSenDetOffPlay = New System.Windows.Forms.Button()
        Me.cmdSenDetOnPlay = New System.Windows.Forms.Button()
        Me.cmdGreetingPlay = New System.Windows.Forms.Button()
        Me.cmdSenDetOnRec = New System.Windows.Forms.Button()
        Me.cmdGreetingRec = New System.Windows.Forms.Button()
        Me.cmdVoiceAlrtPlay = New System.Windows.Forms.Button()
        Me.cmdVoiceAlrtRec = New System.Windows.Forms.Button()
        Me.lblRecorded = New System.Windows.Forms.Label()
        Me.cmdSenDetOffRec = New System.Windows.Forms.Button()
        Me.cmdLowBattRec = New System.Windows.Forms.Button()
        Me.cmdPowerFailRec = New System.Windows.Forms.Button()
        Me.cmdLowBattPlay = New System.Windows.Forms.Button()
        Me.cmdPowerFailPlay = New System.Windows.Forms.Button()
        Me.cmdRecAll = New System.Windows.Forms.Button()
        Me.cmdSndSave = New System.Windows.Forms.Button()
        Me.lblAll = New System.Windows.Forms.Label()
        Me.flpRecMode = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblRecMode = New System.Windows.Forms.Label()
        Me.pnlStatus2 = New System.Windows.Forms.Panel()
        Me.LabelStatus2 = New System.Windows.Forms.Label()
        Me.LabelStatus = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.rtbAudTerm = New System.Windows.Forms.RichTextBox()
        Me._txtDescription_6 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lblRetrys = New System.Windows.Forms.Label()
        Me.rtbRetrys = New System.Windows.Forms.RichTextBox()
        Me.flpRecMode.SuspendLayout()
        Me.pnlStatus2.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbMic
        '
        Me.rbMic.AutoSize = True
        Me.rbMic.Checked = True
        Me.rbMic.Location = New System.Drawing.Point(3, 3)
        Me.rbMic.Name = "rbMic"
        Me.rbMic.Size = New System.Drawing.Size(81, 17)
        Me.rbMic.TabIndex = 33
        Me.rbMic.TabStop = True
        Me.rbMic.Text = "Microphone"
        Me.ToolTip1.SetToolTip(Me.rbMic, "Record the selected message through the microphone.")
        Me.rbMic.UseVisualStyleBackColor = True
        '
        'rbSnd
        '
        Me.rbSnd.AutoSize = True
        Me.rbSnd.Location = New System.Drawing.Point(160, 3)
        Me.rbSnd.Name = "rbSnd"
        Me.rbSnd.Size = New System.Drawing.Size(61, 17)
        Me.rbSnd.TabIndex = 34
        Me.rbSnd.Text = ".snd file"
        Me.ToolTip1.SetToolTip(Me.rbSnd, "Saves or Records the selected message through the USB port on " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a computer. Programming requires the mes" & _
                "sage be read from an" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "RQX first. ")
        Me.rbSnd.UseVisualStyleBackColor = True
        '
        'rbWave
        '
        Me.rbWave.AutoSize = True
        Me.rbWave.Location = New System.Drawing.Point(90, 3)
        Me.rbWave.Name = "rbWave"
        Me.rbWave.Size = New System.Drawing.Size(64, 17)
        Me.rbWave.TabIndex = 35
        Me.rbWave.Text = ".wav file"
        Me.ToolTip1.SetToolTip(Me.rbWave, "Record the selected message by playing a wav file on a computer. Requires an audio" & _
                " cable (Ralredor PN 60201123).")
        Me.rbWave.UseVisualStyleBackColor = True
        '
        'chkVoiceAlrtEn
        '
        Me.chkVoiceAlrtEn.AccessibleDescription = "1"
        Me.chkVoiceAlrtEn.AccessibleName = "chkVoiceAlrtEn"
        Me.chkVoiceAlrtEn.AutoSize = True
        Me.chkVoiceAlrtEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkVoiceAlrtEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVoiceAlrtEn.Enabled = False
        Me.chkVoiceAlrtEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVoiceAlrtEn.Location = New System.Drawing.Point(68, 104)
        Me.chkVoiceAlrtEn.Name = "chkVoiceAlrtEn"
        Me.chkVoiceAlrtEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVoiceAlrtEn.Size = New System.Drawing.Size(77, 17)
        Me.chkVoiceAlrtEn.TabIndex = 1
        Me.chkVoiceAlrtEn.Text = "Voice Alert"
        Me.chkVoiceAlrtEn.UseVisualStyleBackColor = False
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDone.Location = New System.Drawing.Point(261, 346)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDone.Size = New System.Drawing.Size(81, 32)
        Me.cmdDone.TabIndex = 0
        Me.cmdDone.Text = "&OK"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'chkLowBattEn
        '
        Me.chkLowBattEn.AccessibleDescription = "5"
        Me.chkLowBattEn.AccessibleName = "chkLowBattEn"
        Me.chkLowBattEn.AutoSize = True
        Me.chkLowBattEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkLowBattEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLowBattEn.Enabled = False
        Me.chkLowBattEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLowBattEn.Location = New System.Drawing.Point(68, 216)
        Me.chkLowBattEn.Name = "chkLowBattEn"
        Me.chkLowBattEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLowBattEn.Size = New System.Drawing.Size(82, 17)
        Me.chkLowBattEn.TabIndex = 5
        Me.chkLowBattEn.Text = "Low Battery"
        Me.chkLowBattEn.UseVisualStyleBackColor = False
        '
        'chkSenDetOffEn
        '
        Me.chkSenDetOffEn.AccessibleDescription = "4"
        Me.chkSenDetOffEn.AccessibleName = "chkSenDetOffEn"
        Me.chkSenDetOffEn.AutoSize = True
        Me.chkSenDetOffEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkSenDetOffEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSenDetOffEn.Enabled = False
        Me.chkSenDetOffEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSenDetOffEn.Location = New System.Drawing.Point(68, 188)
        Me.chkSenDetOffEn.Name = "chkSenDetOffEn"
        Me.chkSenDetOffEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSenDetOffEn.Size = New System.Drawing.Size(111, 17)
        Me.chkSenDetOffEn.TabIndex = 4
        Me.chkSenDetOffEn.Text = "Sensor Detect Off"
        Me.chkSenDetOffEn.UseVisualStyleBackColor = False
        '
        'chkSenDetOnEn
        '
        Me.chkSenDetOnEn.AccessibleDescription = "3"
        Me.chkSenDetOnEn.AccessibleName = "chkSenDetOnEn"
        Me.chkSenDetOnEn.AutoSize = True
        Me.chkSenDetOnEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkSenDetOnEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSenDetOnEn.Enabled = False
        Me.chkSenDetOnEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSenDetOnEn.Location = New System.Drawing.Point(68, 160)
        Me.chkSenDetOnEn.Name = "chkSenDetOnEn"
        Me.chkSenDetOnEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSenDetOnEn.Size = New System.Drawing.Size(111, 17)
        Me.chkSenDetOnEn.TabIndex = 3
        Me.chkSenDetOnEn.Text = "Sensor Detect On"
        Me.chkSenDetOnEn.UseVisualStyleBackColor = False
        '
        'chkGreetingEn
        '
        Me.chkGreetingEn.AccessibleDescription = "2"
        Me.chkGreetingEn.AccessibleName = "chkGreetingEn"
        Me.chkGreetingEn.AutoSize = True
        Me.chkGreetingEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkGreetingEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGreetingEn.Enabled = False
        Me.chkGreetingEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGreetingEn.Location = New System.Drawing.Point(68, 132)
        Me.chkGreetingEn.Name = "chkGreetingEn"
        Me.chkGreetingEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGreetingEn.Size = New System.Drawing.Size(66, 17)
        Me.chkGreetingEn.TabIndex = 2
        Me.chkGreetingEn.Text = "Greeting"
        Me.chkGreetingEn.UseVisualStyleBackColor = False
        '
        'chkLowBattRec
        '
        Me.chkLowBattRec.AutoSize = True
        Me.chkLowBattRec.BackColor = System.Drawing.SystemColors.Control
        Me.chkLowBattRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLowBattRec.Enabled = False
        Me.chkLowBattRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLowBattRec.Location = New System.Drawing.Point(24, 217)
        Me.chkLowBattRec.Margin = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.chkLowBattRec.Name = "chkLowBattRec"
        Me.chkLowBattRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLowBattRec.Size = New System.Drawing.Size(15, 14)
        Me.chkLowBattRec.TabIndex = 11
        Me.chkLowBattRec.UseVisualStyleBackColor = False
        '
        'chkSenDetOffRec
        '
        Me.chkSenDetOffRec.AutoSize = True
        Me.chkSenDetOffRec.BackColor = System.Drawing.SystemColors.Control
        Me.chkSenDetOffRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSenDetOffRec.Enabled = False
        Me.chkSenDetOffRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSenDetOffRec.Location = New System.Drawing.Point(24, 189)
        Me.chkSenDetOffRec.Margin = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.chkSenDetOffRec.Name = "chkSenDetOffRec"
        Me.chkSenDetOffRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSenDetOffRec.Size = New System.Drawing.Size(15, 14)
        Me.chkSenDetOffRec.TabIndex = 10
        Me.chkSenDetOffRec.UseVisualStyleBackColor = False
        '
        'chkSenDetOnRec
        '
        Me.chkSenDetOnRec.AutoSize = True
        Me.chkSenDetOnRec.BackColor = System.Drawing.SystemColors.Control
        Me.chkSenDetOnRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSenDetOnRec.Enabled = False
        Me.chkSenDetOnRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSenDetOnRec.Location = New System.Drawing.Point(24, 161)
        Me.chkSenDetOnRec.Margin = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.chkSenDetOnRec.Name = "chkSenDetOnRec"
        Me.chkSenDetOnRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSenDetOnRec.Size = New System.Drawing.Size(15, 14)
        Me.chkSenDetOnRec.TabIndex = 9
        Me.chkSenDetOnRec.UseVisualStyleBackColor = False
        '
        'chkGreetingRec
        '
        Me.chkGreetingRec.AutoSize = True
        Me.chkGreetingRec.BackColor = System.Drawing.SystemColors.Control
        Me.chkGreetingRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGreetingRec.Enabled = False
        Me.chkGreetingRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGreetingRec.Location = New System.Drawing.Point(24, 133)
        Me.chkGreetingRec.Margin = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.chkGreetingRec.Name = "chkGreetingRec"
        Me.chkGreetingRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGreetingRec.Size = New System.Drawing.Size(15, 14)
        Me.chkGreetingRec.TabIndex = 8
        Me.chkGreetingRec.UseVisualStyleBackColor = False
        '
        'chkVoiceAlrtRec
        '
        Me.chkVoiceAlrtRec.AutoSize = True
        Me.chkVoiceAlrtRec.BackColor = System.Drawing.SystemColors.Control
        Me.chkVoiceAlrtRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVoiceAlrtRec.Enabled = False
        Me.chkVoiceAlrtRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVoiceAlrtRec.Location = New System.Drawing.Point(24, 105)
        Me.chkVoiceAlrtRec.Margin = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.chkVoiceAlrtRec.Name = "chkVoiceAlrtRec"
        Me.chkVoiceAlrtRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVoiceAlrtRec.Size = New System.Drawing.Size(15, 14)
        Me.chkVoiceAlrtRec.TabIndex = 7
        Me.chkVoiceAlrtRec.UseVisualStyleBackColor = False
        '
        '_txtDescription_0
        '
        Me._txtDescription_0.AcceptsReturn = True
        Me._txtDescription_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_0.Location = New System.Drawing.Point(351, 96)
        Me._txtDescription_0.MaxLength = 0
        Me._txtDescription_0.Multiline = True
        Me._txtDescription_0.Name = "_txtDescription_0"
        Me._txtDescription_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_0.Size = New System.Drawing.Size(242, 230)
        Me._txtDescription_0.TabIndex = 20
        Me._txtDescription_0.TabStop = False
        Me._txtDescription_0.Text = "When selected, the Voice Alert Message is " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "transmitted" & _
            " to identify which unit is in operation." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_txtDescription_4
        '
        Me._txtDescription_4.AcceptsReturn = True
        Me._txtDescription_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_4.Location = New System.Drawing.Point(351, 96)
        Me._txtDescription_4.MaxLength = 0
        Me._txtDescription_4.Multiline = True
        Me._txtDescription_4.Name = "_txtDescription_4"
        Me._txtDescription_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_4.Size = New System.Drawing.Size(242, 230)
        Me._txtDescription_4.TabIndex = 27
        Me._txtDescription_4.TabStop = False
        Me._txtDescription_4.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "When selected, the unit Transmits the Low Battery message when the battery voltage is low."
        '
        '_txtDescription_3
        '
        Me._txtDescription_3.AcceptsReturn = True
        Me._txtDescription_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_3.Location = New System.Drawing.Point(351, 96)
        Me._txtDescription_3.MaxLength = 0
        Me._txtDescription_3.Multiline = True
        Me._txtDescription_3.Name = "_txtDescription_3"
        Me._txtDescription_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_3.Size = New System.Drawing.Size(242, 230)
        Me._txtDescription_3.TabIndex = 26
        Me._txtDescription_3.TabStop = False
        Me._txtDescription_3.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "When selected, the unit Transmits the Sensor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Detect Off message whe" & _
            "n the unit detects an" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "open condition on the sensor terminals." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_txtDescription_2
        '
        Me._txtDescription_2.AcceptsReturn = True
        Me._txtDescription_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_2.Location = New System.Drawing.Point(351, 96)
        Me._txtDescription_2.MaxLength = 0
        Me._txtDescription_2.Multiline = True
        Me._txtDescription_2.Name = "_txtDescription_2"
        Me._txtDescription_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_2.Size = New System.Drawing.Size(242, 230)
        Me._txtDescription_2.TabIndex = 25
        Me._txtDescription_2.TabStop = False
        Me._txtDescription_2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "When selected, the unit transmits the Sensor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Detect On message when it dete" & _
            "cts a closed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "condition on the sensor terminals." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_txtDescription_1
        '
        Me._txtDescription_1.AcceptsReturn = True
        Me._txtDescription_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_1.Location = New System.Drawing.Point(351, 96)
        Me._txtDescription_1.MaxLength = 0
        Me._txtDescription_1.Multiline = True
        Me._txtDescription_1.Name = "_txtDescription_1"
        Me._txtDescription_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_1.Size = New System.Drawing.Size(242, 230)
        Me._txtDescription_1.TabIndex = 24
        Me._txtDescription_1.TabStop = False
        Me._txtDescription_1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "When selected, a Greeting Message is played" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "through the" & _
            " units speaker." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(348, 78)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(63, 13)
        Me.lblDescription.TabIndex = 21
        Me.lblDescription.Text = "Description:"
        '
        'lblCustID
        '
        Me.lblCustID.AutoSize = True
        Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID.Location = New System.Drawing.Point(6, 26)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID.Size = New System.Drawing.Size(68, 13)
        Me.lblCustID.TabIndex = 19
        Me.lblCustID.Text = "Customer ID:"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.SystemColors.Control
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModel.Location = New System.Drawing.Point(6, 7)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 18
        Me.lblModel.Text = "Model:"
        '
        'lblEnabled
        '
        Me.lblEnabled.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblEnabled.AutoSize = True
        Me.lblEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.lblEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEnabled.Location = New System.Drawing.Point(68, 84)
        Me.lblEnabled.Name = "lblEnabled"
        Me.lblEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEnabled.Size = New System.Drawing.Size(46, 13)
        Me.lblEnabled.TabIndex = 12
        Me.lblEnabled.Text = "Enabled"
        '
        'chkPowerFailEn
        '
        Me.chkPowerFailEn.AccessibleDescription = "6"
        Me.chkPowerFailEn.AccessibleName = "chkPowerFailEn"
        Me.chkPowerFailEn.AutoSize = True
        Me.chkPowerFailEn.BackColor = System.Drawing.SystemColors.Control
        Me.chkPowerFailEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPowerFailEn.Enabled = False
        Me.chkPowerFailEn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPowerFailEn.Location = New System.Drawing.Point(68, 244)
        Me.chkPowerFailEn.Name = "chkPowerFailEn"
        Me.chkPowerFailEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPowerFailEn.Size = New System.Drawing.Size(75, 17)
        Me.chkPowerFailEn.TabIndex = 6
        Me.chkPowerFailEn.Text = "Power Fail"
        Me.chkPowerFailEn.UseVisualStyleBackColor = False
        '
        'chkPowerFailRec
        '
        Me.chkPowerFailRec.AutoSize = True
        Me.chkPowerFailRec.BackColor = System.Drawing.SystemColors.Control
        Me.chkPowerFailRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPowerFailRec.Enabled = False
        Me.chkPowerFailRec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPowerFailRec.Location = New System.Drawing.Point(24, 245)
        Me.chkPowerFailRec.Margin = New System.Windows.Forms.Padding(21, 3, 3, 3)
        Me.chkPowerFailRec.Name = "chkPowerFailRec"
        Me.chkPowerFailRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPowerFailRec.Size = New System.Drawing.Size(15, 14)
        Me.chkPowerFailRec.TabIndex = 30
        Me.chkPowerFailRec.UseVisualStyleBackColor = False
        '
        '_txtDescription_5
        '
        Me._txtDescription_5.AcceptsReturn = True
        Me._txtDescription_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_5.Location = New System.Drawing.Point(351, 96)
        Me._txtDescription_5.MaxLength = 0
        Me._txtDescription_5.Multiline = True
        Me._txtDescription_5.Name = "_txtDescription_5"
        Me._txtDescription_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_5.Size = New System.Drawing.Size(242, 230)
        Me._txtDescription_5.TabIndex = 32
        Me._txtDescription_5.TabStop = False
        Me._txtDescription_5.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "When selected, the unit Transmits the Power Fail message when the external power is low."
        '
        'cmdSenDetOffPlay
        '
        Me.cmdSenDetOffPlay.AccessibleDescription = "4"
        Me.cmdSenDetOffPlay.AccessibleName = "Sensor Detect Off"
        Me.cmdSenDetOffPlay.Location = New System.Drawing.Point(263, 186)
        Me.cmdSenDetOffPlay.Name = "cmdSenDetOffPlay"
        Me.cmdSenDetOffPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdSenDetOffPlay.TabIndex = 84
        Me.cmdSenDetOffPlay.Text = "Play"
        '
        'cmdSenDetOnPlay
        '
        Me.cmdSenDetOnPlay.AccessibleDescription = "3"
        Me.cmdSenDetOnPlay.AccessibleName = "Sensor Detect On"
        Me.cmdSenDetOnPlay.Location = New System.Drawing.Point(263, 158)
        Me.cmdSenDetOnPlay.Name = "cmdSenDetOnPlay"
        Me.cmdSenDetOnPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdSenDetOnPlay.TabIndex = 83
        Me.cmdSenDetOnPlay.Text = "Play"
        '
        'cmdGreetingPlay
        '
        Me.cmdGreetingPlay.AccessibleDescription = "2"
        Me.cmdGreetingPlay.AccessibleName = "Greeting"
        Me.cmdGreetingPlay.Location = New System.Drawing.Point(263, 130)
        Me.cmdGreetingPlay.Name = "cmdGreetingPlay"
        Me.cmdGreetingPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdGreetingPlay.TabIndex = 82
        Me.cmdGreetingPlay.Text = "Play"
        '
        'cmdSenDetOnRec
        '
        Me.cmdSenDetOnRec.AccessibleDescription = "3"
        Me.cmdSenDetOnRec.AccessibleName = "Sensor Detect On"
        Me.cmdSenDetOnRec.Location = New System.Drawing.Point(186, 158)
        Me.cmdSenDetOnRec.Name = "cmdSenDetOnRec"
        Me.cmdSenDetOnRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdSenDetOnRec.TabIndex = 79
        Me.cmdSenDetOnRec.Text = "Record"
        '
        'cmdGreetingRec
        '
        Me.cmdGreetingRec.AccessibleDescription = "2"
        Me.cmdGreetingRec.AccessibleName = "Greeting"
        Me.cmdGreetingRec.Location = New System.Drawing.Point(186, 130)
        Me.cmdGreetingRec.Name = "cmdGreetingRec"
        Me.cmdGreetingRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdGreetingRec.TabIndex = 77
        Me.cmdGreetingRec.Text = "Record"
        '
        'cmdVoiceAlrtPlay
        '
        Me.cmdVoiceAlrtPlay.AccessibleDescription = "1"
        Me.cmdVoiceAlrtPlay.AccessibleName = "Voice Alert"
        Me.cmdVoiceAlrtPlay.Location = New System.Drawing.Point(263, 102)
        Me.cmdVoiceAlrtPlay.Name = "cmdVoiceAlrtPlay"
        Me.cmdVoiceAlrtPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdVoiceAlrtPlay.TabIndex = 74
        Me.cmdVoiceAlrtPlay.Text = "Play"
        '
        'cmdVoiceAlrtRec
        '
        Me.cmdVoiceAlrtRec.AccessibleDescription = "1"
        Me.cmdVoiceAlrtRec.AccessibleName = "Voice Alert"
        Me.cmdVoiceAlrtRec.Location = New System.Drawing.Point(186, 102)
        Me.cmdVoiceAlrtRec.Name = "cmdVoiceAlrtRec"
        Me.cmdVoiceAlrtRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdVoiceAlrtRec.TabIndex = 73
        Me.cmdVoiceAlrtRec.Text = "Record"
        '
        'lblRecorded
        '
        Me.lblRecorded.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRecorded.AutoSize = True
        Me.lblRecorded.BackColor = System.Drawing.SystemColors.Control
        Me.lblRecorded.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRecorded.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRecorded.Location = New System.Drawing.Point(6, 84)
        Me.lblRecorded.Name = "lblRecorded"
        Me.lblRecorded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRecorded.Size = New System.Drawing.Size(54, 13)
        Me.lblRecorded.TabIndex = 31
        Me.lblRecorded.Text = "Recorded"
        '
        'cmdSenDetOffRec
        '
        Me.cmdSenDetOffRec.AccessibleDescription = "4"
        Me.cmdSenDetOffRec.AccessibleName = "Sensor Detect Off"
        Me.cmdSenDetOffRec.Location = New System.Drawing.Point(186, 186)
        Me.cmdSenDetOffRec.Name = "cmdSenDetOffRec"
        Me.cmdSenDetOffRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdSenDetOffRec.TabIndex = 78
        Me.cmdSenDetOffRec.Text = "Record"
        '
        'cmdLowBattRec
        '
        Me.cmdLowBattRec.AccessibleDescription = "5"
        Me.cmdLowBattRec.AccessibleName = "Low Battery"
        Me.cmdLowBattRec.Location = New System.Drawing.Point(186, 214)
        Me.cmdLowBattRec.Name = "cmdLowBattRec"
        Me.cmdLowBattRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdLowBattRec.TabIndex = 76
        Me.cmdLowBattRec.Text = "Record"
        '
        'cmdPowerFailRec
        '
        Me.cmdPowerFailRec.AccessibleDescription = "6"
        Me.cmdPowerFailRec.AccessibleName = "Power Fail"
        Me.cmdPowerFailRec.Location = New System.Drawing.Point(186, 242)
        Me.cmdPowerFailRec.Name = "cmdPowerFailRec"
        Me.cmdPowerFailRec.Size = New System.Drawing.Size(67, 20)
        Me.cmdPowerFailRec.TabIndex = 75
        Me.cmdPowerFailRec.Text = "Record"
        '
        'cmdLowBattPlay
        '
        Me.cmdLowBattPlay.AccessibleDescription = "5"
        Me.cmdLowBattPlay.AccessibleName = "Low Battery"
        Me.cmdLowBattPlay.Location = New System.Drawing.Point(263, 214)
        Me.cmdLowBattPlay.Name = "cmdLowBattPlay"
        Me.cmdLowBattPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdLowBattPlay.TabIndex = 81
        Me.cmdLowBattPlay.Text = "Play"
        '
        'cmdPowerFailPlay
        '
        Me.cmdPowerFailPlay.AccessibleDescription = "6"
        Me.cmdPowerFailPlay.AccessibleName = "Power Fail"
        Me.cmdPowerFailPlay.Location = New System.Drawing.Point(263, 242)
        Me.cmdPowerFailPlay.Name = "cmdPowerFailPlay"
        Me.cmdPowerFailPlay.Size = New System.Drawing.Size(67, 20)
        Me.cmdPowerFailPlay.TabIndex = 80
        Me.cmdPowerFailPlay.Text = "Play"
        '
        'cmdRecAll
        '
        Me.cmdRecAll.AccessibleDescription = "0"
        Me.cmdRecAll.AccessibleName = "All"
        Me.cmdRecAll.Location = New System.Drawing.Point(186, 270)
        Me.cmdRecAll.Name = "cmdRecAll"
        Me.cmdRecAll.Size = New System.Drawing.Size(67, 20)
        Me.cmdRecAll.TabIndex = 85
        Me.cmdRecAll.Text = "Record"
        '
        'cmdSndSave
        '
        Me.cmdSndSave.AccessibleDescription = "0"
        Me.cmdSndSave.AccessibleName = "All"
        Me.cmdSndSave.Location = New System.Drawing.Point(186, 298)
        Me.cmdSndSave.Name = "cmdSndSave"
        Me.cmdSndSave.Size = New System.Drawing.Size(144, 20)
        Me.cmdSndSave.TabIndex = 86
        Me.cmdSndSave.Text = "Save .snd file"
        '
        'lblAll
        '
        Me.lblAll.AccessibleName = "All"
        Me.lblAll.AutoSize = True
        Me.lblAll.Location = New System.Drawing.Point(86, 274)
        Me.lblAll.Name = "lblAll"
        Me.lblAll.Size = New System.Drawing.Size(18, 13)
        Me.lblAll.TabIndex = 505
        Me.lblAll.Text = "All"
        '
        'flpRecMode
        '
        Me.flpRecMode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpRecMode.Controls.Add(Me.rbMic)
        Me.flpRecMode.Controls.Add(Me.rbWave)
        Me.flpRecMode.Controls.Add(Me.rbSnd)
        Me.flpRecMode.Location = New System.Drawing.Point(9, 53)
        Me.flpRecMode.Name = "flpRecMode"
        Me.flpRecMode.Size = New System.Drawing.Size(237, 26)
        Me.flpRecMode.TabIndex = 86
        '
        'lblRecMode
        '
        Me.lblRecMode.AutoSize = True
        Me.lblRecMode.Location = New System.Drawing.Point(17, 45)
        Me.lblRecMode.Name = "lblRecMode"
        Me.lblRecMode.Size = New System.Drawing.Size(72, 13)
        Me.lblRecMode.TabIndex = 87
        Me.lblRecMode.Text = "Record Mode"
        '
        'pnlStatus2
        '
        Me.pnlStatus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus2.Controls.Add(Me.LabelStatus2)
        Me.pnlStatus2.Controls.Add(Me.LabelStatus)
        Me.pnlStatus2.Controls.Add(Me.ProgressBar1)
        Me.pnlStatus2.Location = New System.Drawing.Point(4, 243)
        Me.pnlStatus2.Name = "pnlStatus2"
        Me.pnlStatus2.Size = New System.Drawing.Size(603, 134)
        Me.pnlStatus2.TabIndex = 88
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
        Me.ProgressBar1.Size = New System.Drawing.Size(555, 41)
        Me.ProgressBar1.TabIndex = 17
        '
        'rtbAudTerm
        '
        Me.rtbAudTerm.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbAudTerm.Location = New System.Drawing.Point(1323, 23)
        Me.rtbAudTerm.Name = "rtbAudTerm"
        Me.rtbAudTerm.Size = New System.Drawing.Size(523, 338)
        Me.rtbAudTerm.TabIndex = 504
        Me.rtbAudTerm.Text = ""
        '
        '_txtDescription_6
        '
        Me._txtDescription_6.AcceptsReturn = True
        Me._txtDescription_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtDescription_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDescription_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtDescription_6.Location = New System.Drawing.Point(351, 96)
        Me._txtDescription_6.MaxLength = 0
        Me._txtDescription_6.Multiline = True
        Me._txtDescription_6.Name = "_txtDescription_6"
        Me._txtDescription_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDescription_6.Size = New System.Drawing.Size(242, 230)
        Me._txtDescription_6.TabIndex = 505
        Me._txtDescription_6.TabStop = False
        Me._txtDescription_6.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Programs the all the messages into the radio." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(351, 96)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(242, 230)
        Me.TextBox1.TabIndex = 506
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Saves all the messages from the radio in the .snd format." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblRetrys
        '
        Me.lblRetrys.AutoSize = True
        Me.lblRetrys.BackColor = System.Drawing.SystemColors.Control
        Me.lblRetrys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRetrys.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRetrys.Location = New System.Drawing.Point(21, 329)
        Me.lblRetrys.Name = "lblRetrys"
        Me.lblRetrys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRetrys.Size = New System.Drawing.Size(138, 13)
        Me.lblRetrys.TabIndex = 508
        Me.lblRetrys.Text = "Number of Message Retries"
        '
        'rtbRetrys
        '
        Me.rtbRetrys.AccessibleName = "Number of Retries"
        Me.rtbRetrys.Location = New System.Drawing.Point(211, 326)
        Me.rtbRetrys.MaxLength = 1
        Me.rtbRetrys.Name = "rtbRetrys"
        Me.rtbRetrys.Size = New System.Drawing.Size(47, 20)
        Me.rtbRetrys.TabIndex = 507
        Me.rtbRetrys.Tag = "I|0|5|"
        Me.rtbRetrys.Text = "0"
        '
        'frmMessages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(608, 384)
        Me.Controls.Add(Me.lblRetrys)
        Me.Controls.Add(Me.rtbRetrys)
        Me.Controls.Add(Me.cmdSndSave)
        Me.Controls.Add(Me.cmdSenDetOffPlay)
        Me.Controls.Add(Me.rtbAudTerm)
        Me.Controls.Add(Me.cmdSenDetOnPlay)
        Me.Controls.Add(Me.lblRecMode)
        Me.Controls.Add(Me.cmdGreetingPlay)
        Me.Controls.Add(Me.flpRecMode)
        Me.Controls.Add(Me.cmdSenDetOnRec)
        Me.Controls.Add(Me.cmdGreetingRec)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdVoiceAlrtPlay)
        Me.Controls.Add(Me.chkPowerFailEn)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.cmdVoiceAlrtRec)
        Me.Controls.Add(Me.lblCustID)
        Me.Controls.Add(Me.chkLowBattEn)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.chkSenDetOffEn)
        Me.Controls.Add(Me.chkSenDetOnEn)
        Me.Controls.Add(Me.chkGreetingEn)
        Me.Controls.Add(Me._txtDescription_5)
        Me.Controls.Add(Me.chkVoiceAlrtEn)
        Me.Controls.Add(Me._txtDescription_4)
        Me.Controls.Add(Me.chkPowerFailRec)
        Me.Controls.Add(Me._txtDescription_3)
        Me.Controls.Add(Me.chkLowBattRec)
        Me.Controls.Add(Me._txtDescription_2)
        Me.Controls.Add(Me.chkSenDetOffRec)
        Me.Controls.Add(Me._txtDescription_1)
        Me.Controls.Add(Me.chkSenDetOnRec)
        Me.Controls.Add(Me._txtDescription_0)
        Me.Controls.Add(Me.chkGreetingRec)
        Me.Controls.Add(Me.chkVoiceAlrtRec)
        Me.Controls.Add(Me.lblRecorded)
        Me.Controls.Add(Me.lblEnabled)
        Me.Controls.Add(Me.lblAll)
        Me.Controls.Add(Me.cmdRecAll)
        Me.Controls.Add(Me.cmdSenDetOffRec)
        Me.Controls.Add(Me.cmdPowerFailPlay)
        Me.Controls.Add(Me.cmdLowBattRec)
        Me.Controls.Add(Me.cmdLowBattPlay)
        Me.Controls.Add(Me.cmdPowerFailRec)
        Me.Controls.Add(Me.pnlStatus2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me._txtDescription_6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(11, 59)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessages"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Voice Messages"
        Me.flpRecMode.ResumeLayout(False)
        Me.flpRecMode.PerformLayout()
        Me.pnlStatus2.ResumeLayout(False)
        Me.pnlStatus2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
