Partial Friend Class frmAdvancedOpt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdvancedOpt))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdDone = New System.Windows.Forms.Button()
		Me.pnlPriDTMF = New System.Windows.Forms.Panel()
		Me.lblAllCall = New System.Windows.Forms.Label()
		Me.lblGrpCall = New System.Windows.Forms.Label()
		Me.lblUnitCall = New System.Windows.Forms.Label()
		Me.rtbPriUnit = New System.Windows.Forms.RichTextBox()
		Me.rtbAllCall = New System.Windows.Forms.RichTextBox()
		Me.rtbGrpCall = New System.Windows.Forms.RichTextBox()
		Me.chkDecodeNoDeEmphisis = New System.Windows.Forms.CheckBox()
		Me.pnlPri2Tone = New System.Windows.Forms.Panel()
		Me.pnlPrimaryTones = New System.Windows.Forms.Panel()
		Me.rtbEncode2ndDur = New System.Windows.Forms.RichTextBox()
		Me.rtbEncode1stDur = New System.Windows.Forms.RichTextBox()
		Me.rtbEncode2ndTone = New System.Windows.Forms.RichTextBox()
		Me.rtbEncode1stTone = New System.Windows.Forms.RichTextBox()
		Me._Label3_0 = New System.Windows.Forms.Label()
		Me._Label8_0 = New System.Windows.Forms.Label()
		Me._Label3_1 = New System.Windows.Forms.Label()
		Me._Label8_1 = New System.Windows.Forms.Label()
		Me._Label8_3 = New System.Windows.Forms.Label()
		Me._Label8_4 = New System.Windows.Forms.Label()
		Me.rtbEncodeAllCallDur = New System.Windows.Forms.RichTextBox()
		Me.rtbEncodeAllCallTone = New System.Windows.Forms.RichTextBox()
		Me.cmbTwoToneTable = New System.Windows.Forms.ComboBox()
		Me._Label8_10 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me._Label8_2 = New System.Windows.Forms.Label()
		Me._Label3_2 = New System.Windows.Forms.Label()
		Me._Label8_5 = New System.Windows.Forms.Label()
		Me.chkRingToneEnable = New System.Windows.Forms.CheckBox()
		Me.chkTranspond = New System.Windows.Forms.CheckBox()
		Me.chkMonTrip = New System.Windows.Forms.CheckBox()
		Me.chkGroupCall = New System.Windows.Forms.CheckBox()
		Me.chkAllCall = New System.Windows.Forms.CheckBox()
		Me.pnlSigOptions = New System.Windows.Forms.Panel()
		Me.rbSelcall = New System.Windows.Forms.RadioButton()
		Me.rbDTMF = New System.Windows.Forms.RadioButton()
		Me.rb2Tone = New System.Windows.Forms.RadioButton()
		Me.pnlSecDTMF = New System.Windows.Forms.Panel()
		Me.lblSecUnit = New System.Windows.Forms.Label()
		Me.rtbSecUnit = New System.Windows.Forms.RichTextBox()
		Me.pnlSec2Tone = New System.Windows.Forms.Panel()
		Me.pnlSecondaryTones = New System.Windows.Forms.Panel()
		Me.rtbDecode2ndDur = New System.Windows.Forms.RichTextBox()
		Me.rtbDecode1stDur = New System.Windows.Forms.RichTextBox()
		Me._Label3_6 = New System.Windows.Forms.Label()
		Me._Label3_7 = New System.Windows.Forms.Label()
		Me._Label8_6 = New System.Windows.Forms.Label()
		Me._Label8_7 = New System.Windows.Forms.Label()
		Me._Label8_8 = New System.Windows.Forms.Label()
		Me._Label8_9 = New System.Windows.Forms.Label()
		Me.rtbDecode1stTone = New System.Windows.Forms.RichTextBox()
		Me.rtbDecode2ndTone = New System.Windows.Forms.RichTextBox()
		Me.cmbIDCode2 = New System.Windows.Forms.ComboBox()
		Me.lblIDCode2 = New System.Windows.Forms.Label()
		Me.ChkDecod_w_SubtoneTurnOff = New System.Windows.Forms.CheckBox()
		Me.ChkTranspondTurnOff = New System.Windows.Forms.CheckBox()
		Me.ChkRingToneEn = New System.Windows.Forms.CheckBox()
		Me.lblModel = New System.Windows.Forms.Label()
		Me.lblCustID = New System.Windows.Forms.Label()
		Me.flpPrimary = New System.Windows.Forms.FlowLayoutPanel()
		Me.lblflpPrimary = New System.Windows.Forms.Label()
		Me.flpSecondary = New System.Windows.Forms.FlowLayoutPanel()
		Me.lblflpSecondary = New System.Windows.Forms.Label()
		Me.pnlAnalog = New System.Windows.Forms.Panel()
		Me.pnlSecondary = New System.Windows.Forms.Panel()
		Me.pnlPrimary = New System.Windows.Forms.Panel()
		Me.ChkDecod_w_Subtone = New System.Windows.Forms.CheckBox()
		Me.pnlDigital = New System.Windows.Forms.Panel()
		Me.pnlDigitalSecondary = New System.Windows.Forms.Panel()
		Me.chkDigSecRingToneEnable = New System.Windows.Forms.CheckBox()
		Me.chkDigSecTranspond = New System.Windows.Forms.CheckBox()
		Me.rtbDigitalSecondary = New System.Windows.Forms.RichTextBox()
		Me.lblDigitalSecondary = New System.Windows.Forms.Label()
		Me.pnlDigitalPrimary = New System.Windows.Forms.Panel()
		Me.chkDigPriRingToneEnable = New System.Windows.Forms.CheckBox()
		Me.chkDigPriTranspond = New System.Windows.Forms.CheckBox()
		Me.lblDigitalPrimary = New System.Windows.Forms.Label()
		Me.rtbDigitalPrimary = New System.Windows.Forms.RichTextBox()
		Me.flpDigital_Analog = New System.Windows.Forms.FlowLayoutPanel()
		Me.lblSwOpt = New System.Windows.Forms.Label()
		Me.lblListenIn = New System.Windows.Forms.Label()
		Me.pnlSwOpt = New System.Windows.Forms.Panel()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.rtbRelayCloseTime = New System.Windows.Forms.RichTextBox()
		Me.lblUOMRelayCloseTime = New System.Windows.Forms.Label()
		Me.rbSw_On_Called = New System.Windows.Forms.RadioButton()
		Me._optGuardMode_4 = New System.Windows.Forms.RadioButton()
		Me._optGuardMode_2 = New System.Windows.Forms.RadioButton()
		Me._optGuardMode_0 = New System.Windows.Forms.RadioButton()
		Me._optGuardMode_3 = New System.Windows.Forms.RadioButton()
		Me._optGuardMode_5 = New System.Windows.Forms.RadioButton()
		Me._optGuardMode_6 = New System.Windows.Forms.RadioButton()
		Me.pnlListenIn = New System.Windows.Forms.Panel()
		Me.pnlListenIn2 = New System.Windows.Forms.Panel()
		Me.ChkListenIn = New System.Windows.Forms.CheckBox()
		Me.rtbListenInTime = New System.Windows.Forms.RichTextBox()
		Me.lblListenInTime = New System.Windows.Forms.Label()
		Me.chkPQC = New System.Windows.Forms.CheckBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.pnlPQC = New System.Windows.Forms.Panel()
		Me.pnlPQC2 = New System.Windows.Forms.Panel()
		Me.lblDecodeProg = New System.Windows.Forms.Label()
		Me.pnlPriDTMF.SuspendLayout()
		Me.pnlPri2Tone.SuspendLayout()
		Me.pnlPrimaryTones.SuspendLayout()
		Me.pnlSigOptions.SuspendLayout()
		Me.pnlSecDTMF.SuspendLayout()
		Me.pnlSec2Tone.SuspendLayout()
		Me.pnlSecondaryTones.SuspendLayout()
		Me.flpPrimary.SuspendLayout()
		Me.flpSecondary.SuspendLayout()
		Me.pnlAnalog.SuspendLayout()
		Me.pnlSecondary.SuspendLayout()
		Me.pnlPrimary.SuspendLayout()
		Me.pnlDigital.SuspendLayout()
		Me.pnlDigitalSecondary.SuspendLayout()
		Me.pnlDigitalPrimary.SuspendLayout()
		Me.flpDigital_Analog.SuspendLayout()
		Me.pnlSwOpt.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.pnlListenIn.SuspendLayout()
		Me.pnlListenIn2.SuspendLayout()
		Me.pnlPQC.SuspendLayout()
		Me.pnlPQC2.SuspendLayout()
		Me.SuspendLayout()
		'
		'ToolTip1
		'
		Me.ToolTip1.AutoPopDelay = 20000
		Me.ToolTip1.InitialDelay = 500
		Me.ToolTip1.ReshowDelay = 100
		'
		'cmdDone
		'
		Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDone.Location = New System.Drawing.Point(261, 338)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDone.Size = New System.Drawing.Size(81, 33)
		Me.cmdDone.TabIndex = 0
		Me.cmdDone.Text = "&OK"
		Me.cmdDone.UseVisualStyleBackColor = False
		'
		'pnlPriDTMF
		'
		Me.pnlPriDTMF.Controls.Add(Me.lblAllCall)
		Me.pnlPriDTMF.Controls.Add(Me.lblGrpCall)
		Me.pnlPriDTMF.Controls.Add(Me.lblUnitCall)
		Me.pnlPriDTMF.Controls.Add(Me.rtbPriUnit)
		Me.pnlPriDTMF.Controls.Add(Me.rtbAllCall)
		Me.pnlPriDTMF.Controls.Add(Me.rtbGrpCall)
		Me.pnlPriDTMF.Location = New System.Drawing.Point(3, 3)
		Me.pnlPriDTMF.Name = "pnlPriDTMF"
		Me.pnlPriDTMF.Size = New System.Drawing.Size(290, 103)
		Me.pnlPriDTMF.TabIndex = 0
		'
		'lblAllCall
		'
		Me.lblAllCall.AccessibleDescription = " All Call"
		Me.lblAllCall.AutoSize = True
		Me.lblAllCall.Location = New System.Drawing.Point(5, 64)
		Me.lblAllCall.Name = "lblAllCall"
		Me.lblAllCall.Size = New System.Drawing.Size(38, 13)
		Me.lblAllCall.TabIndex = 62
		Me.lblAllCall.Text = "All Call"
		'
		'lblGrpCall
		'
		Me.lblGrpCall.AccessibleDescription = " Group Call"
		Me.lblGrpCall.AutoSize = True
		Me.lblGrpCall.Location = New System.Drawing.Point(5, 39)
		Me.lblGrpCall.Name = "lblGrpCall"
		Me.lblGrpCall.Size = New System.Drawing.Size(56, 13)
		Me.lblGrpCall.TabIndex = 61
		Me.lblGrpCall.Text = "Group Call"
		'
		'lblUnitCall
		'
		Me.lblUnitCall.AccessibleDescription = " Unit Call"
		Me.lblUnitCall.AutoSize = True
		Me.lblUnitCall.Location = New System.Drawing.Point(5, 14)
		Me.lblUnitCall.Name = "lblUnitCall"
		Me.lblUnitCall.Size = New System.Drawing.Size(46, 13)
		Me.lblUnitCall.TabIndex = 60
		Me.lblUnitCall.Text = "Unit Call"
		'
		'rtbPriUnit
		'
		Me.rtbPriUnit.AccessibleName = "Unit DTMF"
		Me.rtbPriUnit.Location = New System.Drawing.Point(96, 12)
		Me.rtbPriUnit.MaxLength = 7
		Me.rtbPriUnit.Name = "rtbPriUnit"
		Me.rtbPriUnit.Size = New System.Drawing.Size(70, 20)
		Me.rtbPriUnit.TabIndex = 54
		Me.rtbPriUnit.Tag = "I|0|65519|"
		Me.rtbPriUnit.Text = ""
		'
		'rtbAllCall
		'
		Me.rtbAllCall.AccessibleName = ""
		Me.rtbAllCall.Location = New System.Drawing.Point(96, 62)
		Me.rtbAllCall.MaxLength = 7
		Me.rtbAllCall.Name = "rtbAllCall"
		Me.rtbAllCall.Size = New System.Drawing.Size(70, 20)
		Me.rtbAllCall.TabIndex = 53
		Me.rtbAllCall.Tag = "I|0|65519|"
		Me.rtbAllCall.Text = ""
		'
		'rtbGrpCall
		'
		Me.rtbGrpCall.AccessibleName = ""
		Me.rtbGrpCall.Location = New System.Drawing.Point(96, 37)
		Me.rtbGrpCall.MaxLength = 7
		Me.rtbGrpCall.Name = "rtbGrpCall"
		Me.rtbGrpCall.Size = New System.Drawing.Size(70, 20)
		Me.rtbGrpCall.TabIndex = 52
		Me.rtbGrpCall.Tag = "I|0|65519|"
		Me.rtbGrpCall.Text = ""
		'
		'chkDecodeNoDeEmphisis
		'
		Me.chkDecodeNoDeEmphisis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkDecodeNoDeEmphisis.AutoSize = True
		Me.chkDecodeNoDeEmphisis.BackColor = System.Drawing.SystemColors.Control
		Me.chkDecodeNoDeEmphisis.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDecodeNoDeEmphisis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDecodeNoDeEmphisis.Location = New System.Drawing.Point(234, 7)
		Me.chkDecodeNoDeEmphisis.Name = "chkDecodeNoDeEmphisis"
		Me.chkDecodeNoDeEmphisis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDecodeNoDeEmphisis.Size = New System.Drawing.Size(166, 17)
		Me.chkDecodeNoDeEmphisis.TabIndex = 66
		Me.chkDecodeNoDeEmphisis.Text = "Decode without De-Emphasis"
		Me.chkDecodeNoDeEmphisis.UseVisualStyleBackColor = False
		'
		'pnlPri2Tone
		'
		Me.pnlPri2Tone.Controls.Add(Me.pnlPrimaryTones)
		Me.pnlPri2Tone.Controls.Add(Me.rtbEncodeAllCallDur)
		Me.pnlPri2Tone.Controls.Add(Me.rtbEncodeAllCallTone)
		Me.pnlPri2Tone.Controls.Add(Me.cmbTwoToneTable)
		Me.pnlPri2Tone.Controls.Add(Me._Label8_10)
		Me.pnlPri2Tone.Controls.Add(Me.Label9)
		Me.pnlPri2Tone.Controls.Add(Me._Label8_2)
		Me.pnlPri2Tone.Controls.Add(Me._Label3_2)
		Me.pnlPri2Tone.Controls.Add(Me._Label8_5)
		Me.pnlPri2Tone.Location = New System.Drawing.Point(3, 112)
		Me.pnlPri2Tone.Name = "pnlPri2Tone"
		Me.pnlPri2Tone.Size = New System.Drawing.Size(290, 103)
		Me.pnlPri2Tone.TabIndex = 54
		'
		'pnlPrimaryTones
		'
		Me.pnlPrimaryTones.Controls.Add(Me.rtbEncode2ndDur)
		Me.pnlPrimaryTones.Controls.Add(Me.rtbEncode1stDur)
		Me.pnlPrimaryTones.Controls.Add(Me.rtbEncode2ndTone)
		Me.pnlPrimaryTones.Controls.Add(Me.rtbEncode1stTone)
		Me.pnlPrimaryTones.Controls.Add(Me._Label3_0)
		Me.pnlPrimaryTones.Controls.Add(Me._Label8_0)
		Me.pnlPrimaryTones.Controls.Add(Me._Label3_1)
		Me.pnlPrimaryTones.Controls.Add(Me._Label8_1)
		Me.pnlPrimaryTones.Controls.Add(Me._Label8_3)
		Me.pnlPrimaryTones.Controls.Add(Me._Label8_4)
		Me.pnlPrimaryTones.Location = New System.Drawing.Point(4, 29)
		Me.pnlPrimaryTones.Name = "pnlPrimaryTones"
		Me.pnlPrimaryTones.Size = New System.Drawing.Size(283, 48)
		Me.pnlPrimaryTones.TabIndex = 1
		'
		'rtbEncode2ndDur
		'
		Me.rtbEncode2ndDur.AccessibleName = "2nd Tone Duration"
		Me.rtbEncode2ndDur.Location = New System.Drawing.Point(199, 27)
		Me.rtbEncode2ndDur.MaxLength = 4
		Me.rtbEncode2ndDur.Name = "rtbEncode2ndDur"
		Me.rtbEncode2ndDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbEncode2ndDur.TabIndex = 51
		Me.rtbEncode2ndDur.Tag = "D|0.25|8|"
		Me.rtbEncode2ndDur.Text = "2"
		'
		'rtbEncode1stDur
		'
		Me.rtbEncode1stDur.AccessibleName = "1st Tone Duration"
		Me.rtbEncode1stDur.Location = New System.Drawing.Point(199, 4)
		Me.rtbEncode1stDur.MaxLength = 4
		Me.rtbEncode1stDur.Name = "rtbEncode1stDur"
		Me.rtbEncode1stDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbEncode1stDur.TabIndex = 50
		Me.rtbEncode1stDur.Tag = "D|0.25|8|"
		Me.rtbEncode1stDur.Text = "2"
		'
		'rtbEncode2ndTone
		'
		Me.rtbEncode2ndTone.AccessibleName = "2nd Tone"
		Me.rtbEncode2ndTone.Location = New System.Drawing.Point(61, 27)
		Me.rtbEncode2ndTone.MaxLength = 6
		Me.rtbEncode2ndTone.Name = "rtbEncode2ndTone"
		Me.rtbEncode2ndTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbEncode2ndTone.TabIndex = 46
		Me.rtbEncode2ndTone.Tag = "D|300|1500|"
		Me.rtbEncode2ndTone.Text = "1500.5"
		'
		'rtbEncode1stTone
		'
		Me.rtbEncode1stTone.AccessibleName = "1st Tone"
		Me.rtbEncode1stTone.Location = New System.Drawing.Point(61, 4)
		Me.rtbEncode1stTone.MaxLength = 6
		Me.rtbEncode1stTone.Name = "rtbEncode1stTone"
		Me.rtbEncode1stTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbEncode1stTone.TabIndex = 45
		Me.rtbEncode1stTone.Tag = "D|300|1500|"
		Me.rtbEncode1stTone.Text = "300"
		'
		'_Label3_0
		'
		Me._Label3_0.AutoSize = True
		Me._Label3_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_0.Location = New System.Drawing.Point(4, 8)
		Me._Label3_0.Name = "_Label3_0"
		Me._Label3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_0.Size = New System.Drawing.Size(52, 13)
		Me._Label3_0.TabIndex = 0
		Me._Label3_0.Text = "1st Tone:"
		'
		'_Label8_0
		'
		Me._Label8_0.AutoSize = True
		Me._Label8_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_0.Location = New System.Drawing.Point(117, 8)
		Me._Label8_0.Name = "_Label8_0"
		Me._Label8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_0.Size = New System.Drawing.Size(82, 13)
		Me._Label8_0.TabIndex = 2
		Me._Label8_0.Text = "Hz   for duration"
		'
		'_Label3_1
		'
		Me._Label3_1.AutoSize = True
		Me._Label3_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_1.Location = New System.Drawing.Point(4, 31)
		Me._Label3_1.Name = "_Label3_1"
		Me._Label3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_1.Size = New System.Drawing.Size(56, 13)
		Me._Label3_1.TabIndex = 1
		Me._Label3_1.Text = "2nd Tone:"
		'
		'_Label8_1
		'
		Me._Label8_1.AutoSize = True
		Me._Label8_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_1.Location = New System.Drawing.Point(117, 31)
		Me._Label8_1.Name = "_Label8_1"
		Me._Label8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_1.Size = New System.Drawing.Size(82, 13)
		Me._Label8_1.TabIndex = 3
		Me._Label8_1.Text = "Hz   for duration"
		'
		'_Label8_3
		'
		Me._Label8_3.AutoSize = True
		Me._Label8_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_3.Location = New System.Drawing.Point(258, 8)
		Me._Label8_3.Name = "_Label8_3"
		Me._Label8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_3.Size = New System.Drawing.Size(24, 13)
		Me._Label8_3.TabIndex = 33
		Me._Label8_3.Text = "sec"
		'
		'_Label8_4
		'
		Me._Label8_4.AutoSize = True
		Me._Label8_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_4.Location = New System.Drawing.Point(258, 31)
		Me._Label8_4.Name = "_Label8_4"
		Me._Label8_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_4.Size = New System.Drawing.Size(24, 13)
		Me._Label8_4.TabIndex = 32
		Me._Label8_4.Text = "sec"
		'
		'rtbEncodeAllCallDur
		'
		Me.rtbEncodeAllCallDur.AccessibleName = "All Call Duration"
		Me.rtbEncodeAllCallDur.Location = New System.Drawing.Point(203, 80)
		Me.rtbEncodeAllCallDur.MaxLength = 4
		Me.rtbEncodeAllCallDur.Name = "rtbEncodeAllCallDur"
		Me.rtbEncodeAllCallDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbEncodeAllCallDur.TabIndex = 52
		Me.rtbEncodeAllCallDur.Tag = "D|0.25|8|"
		Me.rtbEncodeAllCallDur.Text = "4"
		'
		'rtbEncodeAllCallTone
		'
		Me.rtbEncodeAllCallTone.AccessibleName = "All Call tone"
		Me.rtbEncodeAllCallTone.Location = New System.Drawing.Point(65, 80)
		Me.rtbEncodeAllCallTone.MaxLength = 6
		Me.rtbEncodeAllCallTone.Name = "rtbEncodeAllCallTone"
		Me.rtbEncodeAllCallTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbEncodeAllCallTone.TabIndex = 47
		Me.rtbEncodeAllCallTone.Tag = "D|300|1500|"
		Me.rtbEncodeAllCallTone.Text = "1200"
		'
		'cmbTwoToneTable
		'
		Me.cmbTwoToneTable.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTwoToneTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTwoToneTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTwoToneTable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTwoToneTable.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
		Me.cmbTwoToneTable.Location = New System.Drawing.Point(78, 5)
		Me.cmbTwoToneTable.Name = "cmbTwoToneTable"
		Me.cmbTwoToneTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTwoToneTable.Size = New System.Drawing.Size(212, 21)
		Me.cmbTwoToneTable.TabIndex = 0
		'
		'_Label8_10
		'
		Me._Label8_10.AutoSize = True
		Me._Label8_10.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_10.Location = New System.Drawing.Point(142, 84)
		Me._Label8_10.Name = "_Label8_10"
		Me._Label8_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_10.Size = New System.Drawing.Size(60, 13)
		Me._Label8_10.TabIndex = 3
		Me._Label8_10.Text = "for duration"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(6, 9)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(71, 13)
		Me.Label9.TabIndex = 38
		Me.Label9.Text = "2-Tone Table"
		'
		'_Label8_2
		'
		Me._Label8_2.AutoSize = True
		Me._Label8_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_2.Location = New System.Drawing.Point(120, 84)
		Me._Label8_2.Name = "_Label8_2"
		Me._Label8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_2.Size = New System.Drawing.Size(20, 13)
		Me._Label8_2.TabIndex = 31
		Me._Label8_2.Text = "Hz"
		'
		'_Label3_2
		'
		Me._Label3_2.AutoSize = True
		Me._Label3_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_2.Location = New System.Drawing.Point(7, 84)
		Me._Label3_2.Name = "_Label3_2"
		Me._Label3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_2.Size = New System.Drawing.Size(41, 13)
		Me._Label3_2.TabIndex = 1
		Me._Label3_2.Text = "All Call:"
		'
		'_Label8_5
		'
		Me._Label8_5.AutoSize = True
		Me._Label8_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_5.Location = New System.Drawing.Point(262, 84)
		Me._Label8_5.Name = "_Label8_5"
		Me._Label8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_5.Size = New System.Drawing.Size(24, 13)
		Me._Label8_5.TabIndex = 29
		Me._Label8_5.Text = "sec"
		'
		'chkRingToneEnable
		'
		Me.chkRingToneEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkRingToneEnable.AutoSize = True
		Me.chkRingToneEnable.BackColor = System.Drawing.SystemColors.Control
		Me.chkRingToneEnable.Checked = True
		Me.chkRingToneEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkRingToneEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRingToneEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRingToneEnable.Location = New System.Drawing.Point(304, 3)
		Me.chkRingToneEnable.Name = "chkRingToneEnable"
		Me.chkRingToneEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRingToneEnable.Size = New System.Drawing.Size(112, 17)
		Me.chkRingToneEnable.TabIndex = 1
		Me.chkRingToneEnable.Text = "Ring Tone Enable"
		Me.chkRingToneEnable.UseVisualStyleBackColor = False
		'
		'chkTranspond
		'
		Me.chkTranspond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkTranspond.AutoSize = True
		Me.chkTranspond.BackColor = System.Drawing.SystemColors.Control
		Me.chkTranspond.Checked = True
		Me.chkTranspond.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkTranspond.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTranspond.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTranspond.Location = New System.Drawing.Point(304, 21)
		Me.chkTranspond.Name = "chkTranspond"
		Me.chkTranspond.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTranspond.Size = New System.Drawing.Size(77, 17)
		Me.chkTranspond.TabIndex = 2
		Me.chkTranspond.Text = "Transpond"
		Me.chkTranspond.UseVisualStyleBackColor = False
		'
		'chkMonTrip
		'
		Me.chkMonTrip.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkMonTrip.AutoSize = True
		Me.chkMonTrip.BackColor = System.Drawing.SystemColors.Control
		Me.chkMonTrip.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkMonTrip.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMonTrip.Location = New System.Drawing.Point(304, 75)
		Me.chkMonTrip.Name = "chkMonTrip"
		Me.chkMonTrip.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkMonTrip.Size = New System.Drawing.Size(82, 17)
		Me.chkMonTrip.TabIndex = 5
		Me.chkMonTrip.Text = "Monitor Trip"
		Me.chkMonTrip.UseVisualStyleBackColor = False
		'
		'chkGroupCall
		'
		Me.chkGroupCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkGroupCall.AutoSize = True
		Me.chkGroupCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkGroupCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGroupCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGroupCall.Location = New System.Drawing.Point(304, 57)
		Me.chkGroupCall.Name = "chkGroupCall"
		Me.chkGroupCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGroupCall.Size = New System.Drawing.Size(75, 17)
		Me.chkGroupCall.TabIndex = 4
		Me.chkGroupCall.Text = "Group Call"
		Me.chkGroupCall.UseVisualStyleBackColor = False
		'
		'chkAllCall
		'
		Me.chkAllCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkAllCall.AutoSize = True
		Me.chkAllCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkAllCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAllCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAllCall.Location = New System.Drawing.Point(304, 93)
		Me.chkAllCall.Name = "chkAllCall"
		Me.chkAllCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAllCall.Size = New System.Drawing.Size(57, 17)
		Me.chkAllCall.TabIndex = 6
		Me.chkAllCall.Text = "All Call"
		Me.chkAllCall.UseVisualStyleBackColor = False
		'
		'pnlSigOptions
		'
		Me.pnlSigOptions.Controls.Add(Me.rbSelcall)
		Me.pnlSigOptions.Controls.Add(Me.rbDTMF)
		Me.pnlSigOptions.Controls.Add(Me.rb2Tone)
		Me.pnlSigOptions.Location = New System.Drawing.Point(3, 3)
		Me.pnlSigOptions.Name = "pnlSigOptions"
		Me.pnlSigOptions.Size = New System.Drawing.Size(216, 26)
		Me.pnlSigOptions.TabIndex = 0
		'
		'rbSelcall
		'
		Me.rbSelcall.AccessibleDescription = "Selcall"
		Me.rbSelcall.AutoSize = True
		Me.rbSelcall.Location = New System.Drawing.Point(153, 3)
		Me.rbSelcall.Name = "rbSelcall"
		Me.rbSelcall.Size = New System.Drawing.Size(56, 17)
		Me.rbSelcall.TabIndex = 2
		Me.rbSelcall.TabStop = True
		Me.rbSelcall.Text = "Selcall"
		Me.rbSelcall.UseVisualStyleBackColor = True
		'
		'rbDTMF
		'
		Me.rbDTMF.AccessibleDescription = "DTMF"
		Me.rbDTMF.AutoSize = True
		Me.rbDTMF.Location = New System.Drawing.Point(80, 3)
		Me.rbDTMF.Name = "rbDTMF"
		Me.rbDTMF.Size = New System.Drawing.Size(55, 17)
		Me.rbDTMF.TabIndex = 1
		Me.rbDTMF.TabStop = True
		Me.rbDTMF.Text = "DTMF"
		Me.rbDTMF.UseVisualStyleBackColor = True
		'
		'rb2Tone
		'
		Me.rb2Tone.AutoSize = True
		Me.rb2Tone.Location = New System.Drawing.Point(3, 3)
		Me.rb2Tone.Name = "rb2Tone"
		Me.rb2Tone.Size = New System.Drawing.Size(59, 17)
		Me.rb2Tone.TabIndex = 0
		Me.rb2Tone.TabStop = True
		Me.rb2Tone.Text = "2-Tone"
		Me.rb2Tone.UseVisualStyleBackColor = True
		'
		'pnlSecDTMF
		'
		Me.pnlSecDTMF.Controls.Add(Me.lblSecUnit)
		Me.pnlSecDTMF.Controls.Add(Me.rtbSecUnit)
		Me.pnlSecDTMF.Location = New System.Drawing.Point(3, 84)
		Me.pnlSecDTMF.Name = "pnlSecDTMF"
		Me.pnlSecDTMF.Size = New System.Drawing.Size(290, 75)
		Me.pnlSecDTMF.TabIndex = 54
		'
		'lblSecUnit
		'
		Me.lblSecUnit.AccessibleDescription = " Code"
		Me.lblSecUnit.AccessibleName = ""
		Me.lblSecUnit.AutoSize = True
		Me.lblSecUnit.Location = New System.Drawing.Point(5, 9)
		Me.lblSecUnit.Name = "lblSecUnit"
		Me.lblSecUnit.Size = New System.Drawing.Size(65, 13)
		Me.lblSecUnit.TabIndex = 56
		Me.lblSecUnit.Text = "DTMF Code"
		'
		'rtbSecUnit
		'
		Me.rtbSecUnit.AccessibleName = ""
		Me.rtbSecUnit.Location = New System.Drawing.Point(96, 6)
		Me.rtbSecUnit.MaxLength = 7
		Me.rtbSecUnit.Name = "rtbSecUnit"
		Me.rtbSecUnit.Size = New System.Drawing.Size(70, 20)
		Me.rtbSecUnit.TabIndex = 55
		Me.rtbSecUnit.Tag = "I|0|65519|"
		Me.rtbSecUnit.Text = ""
		'
		'pnlSec2Tone
		'
		Me.pnlSec2Tone.Controls.Add(Me.pnlSecondaryTones)
		Me.pnlSec2Tone.Controls.Add(Me.cmbIDCode2)
		Me.pnlSec2Tone.Controls.Add(Me.lblIDCode2)
		Me.pnlSec2Tone.Location = New System.Drawing.Point(3, 3)
		Me.pnlSec2Tone.Name = "pnlSec2Tone"
		Me.pnlSec2Tone.Size = New System.Drawing.Size(290, 75)
		Me.pnlSec2Tone.TabIndex = 53
		'
		'pnlSecondaryTones
		'
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode2ndDur)
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode1stDur)
		Me.pnlSecondaryTones.Controls.Add(Me._Label3_6)
		Me.pnlSecondaryTones.Controls.Add(Me._Label3_7)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_6)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_7)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_8)
		Me.pnlSecondaryTones.Controls.Add(Me._Label8_9)
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode1stTone)
		Me.pnlSecondaryTones.Controls.Add(Me.rtbDecode2ndTone)
		Me.pnlSecondaryTones.Location = New System.Drawing.Point(4, 29)
		Me.pnlSecondaryTones.Name = "pnlSecondaryTones"
		Me.pnlSecondaryTones.Size = New System.Drawing.Size(283, 45)
		Me.pnlSecondaryTones.TabIndex = 53
		'
		'rtbDecode2ndDur
		'
		Me.rtbDecode2ndDur.AccessibleName = "2nd Tone Duration"
		Me.rtbDecode2ndDur.Location = New System.Drawing.Point(199, 23)
		Me.rtbDecode2ndDur.MaxLength = 4
		Me.rtbDecode2ndDur.Name = "rtbDecode2ndDur"
		Me.rtbDecode2ndDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode2ndDur.TabIndex = 52
		Me.rtbDecode2ndDur.Tag = "D|0.25|8|"
		Me.rtbDecode2ndDur.Text = "2"
		'
		'rtbDecode1stDur
		'
		Me.rtbDecode1stDur.AccessibleName = "1st Tone Duration"
		Me.rtbDecode1stDur.Location = New System.Drawing.Point(199, 2)
		Me.rtbDecode1stDur.MaxLength = 4
		Me.rtbDecode1stDur.Name = "rtbDecode1stDur"
		Me.rtbDecode1stDur.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode1stDur.TabIndex = 51
		Me.rtbDecode1stDur.Tag = "D|0.25|8|"
		Me.rtbDecode1stDur.Text = "2"
		'
		'_Label3_6
		'
		Me._Label3_6.AutoSize = True
		Me._Label3_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_6.Location = New System.Drawing.Point(1, 6)
		Me._Label3_6.Name = "_Label3_6"
		Me._Label3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_6.Size = New System.Drawing.Size(52, 13)
		Me._Label3_6.TabIndex = 27
		Me._Label3_6.Text = "1st Tone:"
		'
		'_Label3_7
		'
		Me._Label3_7.AutoSize = True
		Me._Label3_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label3_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label3_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label3_7.Location = New System.Drawing.Point(1, 27)
		Me._Label3_7.Name = "_Label3_7"
		Me._Label3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label3_7.Size = New System.Drawing.Size(56, 13)
		Me._Label3_7.TabIndex = 26
		Me._Label3_7.Text = "2nd Tone:"
		'
		'_Label8_6
		'
		Me._Label8_6.AutoSize = True
		Me._Label8_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_6.Location = New System.Drawing.Point(117, 6)
		Me._Label8_6.Name = "_Label8_6"
		Me._Label8_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_6.Size = New System.Drawing.Size(82, 13)
		Me._Label8_6.TabIndex = 25
		Me._Label8_6.Text = "Hz   for duration"
		'
		'_Label8_7
		'
		Me._Label8_7.AutoSize = True
		Me._Label8_7.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_7.Location = New System.Drawing.Point(117, 27)
		Me._Label8_7.Name = "_Label8_7"
		Me._Label8_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_7.Size = New System.Drawing.Size(82, 13)
		Me._Label8_7.TabIndex = 24
		Me._Label8_7.Text = "Hz   for duration"
		'
		'_Label8_8
		'
		Me._Label8_8.AutoSize = True
		Me._Label8_8.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_8.Location = New System.Drawing.Point(258, 6)
		Me._Label8_8.Name = "_Label8_8"
		Me._Label8_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_8.Size = New System.Drawing.Size(24, 13)
		Me._Label8_8.TabIndex = 23
		Me._Label8_8.Text = "sec"
		'
		'_Label8_9
		'
		Me._Label8_9.AutoSize = True
		Me._Label8_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_9.Location = New System.Drawing.Point(258, 27)
		Me._Label8_9.Name = "_Label8_9"
		Me._Label8_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_9.Size = New System.Drawing.Size(24, 13)
		Me._Label8_9.TabIndex = 22
		Me._Label8_9.Text = "sec"
		'
		'rtbDecode1stTone
		'
		Me.rtbDecode1stTone.AccessibleName = "1st Tone"
		Me.rtbDecode1stTone.Location = New System.Drawing.Point(61, 2)
		Me.rtbDecode1stTone.MaxLength = 6
		Me.rtbDecode1stTone.Name = "rtbDecode1stTone"
		Me.rtbDecode1stTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode1stTone.TabIndex = 48
		Me.rtbDecode1stTone.Tag = "D|300|1500|"
		Me.rtbDecode1stTone.Text = "300"
		'
		'rtbDecode2ndTone
		'
		Me.rtbDecode2ndTone.AccessibleName = "2nd Tone"
		Me.rtbDecode2ndTone.Location = New System.Drawing.Point(61, 23)
		Me.rtbDecode2ndTone.MaxLength = 6
		Me.rtbDecode2ndTone.Name = "rtbDecode2ndTone"
		Me.rtbDecode2ndTone.Size = New System.Drawing.Size(57, 20)
		Me.rtbDecode2ndTone.TabIndex = 49
		Me.rtbDecode2ndTone.Tag = "D|300|1500|"
		Me.rtbDecode2ndTone.Text = "600"
		'
		'cmbIDCode2
		'
		Me.cmbIDCode2.BackColor = System.Drawing.SystemColors.Window
		Me.cmbIDCode2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbIDCode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbIDCode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbIDCode2.Items.AddRange(New Object() {"none", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
		Me.cmbIDCode2.Location = New System.Drawing.Point(78, 3)
		Me.cmbIDCode2.Name = "cmbIDCode2"
		Me.cmbIDCode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbIDCode2.Size = New System.Drawing.Size(212, 21)
		Me.cmbIDCode2.TabIndex = 14
		'
		'lblIDCode2
		'
		Me.lblIDCode2.AutoSize = True
		Me.lblIDCode2.BackColor = System.Drawing.SystemColors.Control
		Me.lblIDCode2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIDCode2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIDCode2.Location = New System.Drawing.Point(6, 7)
		Me.lblIDCode2.Name = "lblIDCode2"
		Me.lblIDCode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIDCode2.Size = New System.Drawing.Size(71, 13)
		Me.lblIDCode2.TabIndex = 39
		Me.lblIDCode2.Text = "2-Tone Table"
		'
		'ChkDecod_w_SubtoneTurnOff
		'
		Me.ChkDecod_w_SubtoneTurnOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChkDecod_w_SubtoneTurnOff.AutoSize = True
		Me.ChkDecod_w_SubtoneTurnOff.BackColor = System.Drawing.SystemColors.Control
		Me.ChkDecod_w_SubtoneTurnOff.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkDecod_w_SubtoneTurnOff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkDecod_w_SubtoneTurnOff.Location = New System.Drawing.Point(301, 39)
		Me.ChkDecod_w_SubtoneTurnOff.Name = "ChkDecod_w_SubtoneTurnOff"
		Me.ChkDecod_w_SubtoneTurnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkDecod_w_SubtoneTurnOff.Size = New System.Drawing.Size(118, 17)
		Me.ChkDecod_w_SubtoneTurnOff.TabIndex = 43
		Me.ChkDecod_w_SubtoneTurnOff.Text = "Decode w/subtone"
		Me.ChkDecod_w_SubtoneTurnOff.UseVisualStyleBackColor = False
		'
		'ChkTranspondTurnOff
		'
		Me.ChkTranspondTurnOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChkTranspondTurnOff.AutoSize = True
		Me.ChkTranspondTurnOff.BackColor = System.Drawing.SystemColors.Control
		Me.ChkTranspondTurnOff.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkTranspondTurnOff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkTranspondTurnOff.Location = New System.Drawing.Point(301, 21)
		Me.ChkTranspondTurnOff.Name = "ChkTranspondTurnOff"
		Me.ChkTranspondTurnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkTranspondTurnOff.Size = New System.Drawing.Size(77, 17)
		Me.ChkTranspondTurnOff.TabIndex = 42
		Me.ChkTranspondTurnOff.Text = "Transpond"
		Me.ChkTranspondTurnOff.UseVisualStyleBackColor = False
		'
		'ChkRingToneEn
		'
		Me.ChkRingToneEn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChkRingToneEn.AutoSize = True
		Me.ChkRingToneEn.BackColor = System.Drawing.SystemColors.Control
		Me.ChkRingToneEn.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkRingToneEn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkRingToneEn.Location = New System.Drawing.Point(301, 3)
		Me.ChkRingToneEn.Name = "ChkRingToneEn"
		Me.ChkRingToneEn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkRingToneEn.Size = New System.Drawing.Size(112, 17)
		Me.ChkRingToneEn.TabIndex = 41
		Me.ChkRingToneEn.Text = "Ring Tone Enable"
		Me.ChkRingToneEn.UseVisualStyleBackColor = False
		'
		'lblModel
		'
		Me.lblModel.AutoSize = True
		Me.lblModel.BackColor = System.Drawing.SystemColors.Control
		Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModel.Location = New System.Drawing.Point(16, 8)
		Me.lblModel.Name = "lblModel"
		Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModel.Size = New System.Drawing.Size(39, 13)
		Me.lblModel.TabIndex = 20
		Me.lblModel.Text = "Model:"
		'
		'lblCustID
		'
		Me.lblCustID.AutoSize = True
		Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
		Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCustID.Location = New System.Drawing.Point(252, 8)
		Me.lblCustID.Name = "lblCustID"
		Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCustID.Size = New System.Drawing.Size(68, 13)
		Me.lblCustID.TabIndex = 19
		Me.lblCustID.Text = "Customer ID:"
		'
		'flpPrimary
		'
		Me.flpPrimary.Controls.Add(Me.pnlPriDTMF)
		Me.flpPrimary.Controls.Add(Me.pnlPri2Tone)
		Me.flpPrimary.Location = New System.Drawing.Point(2, 1)
		Me.flpPrimary.Name = "flpPrimary"
		Me.flpPrimary.Size = New System.Drawing.Size(296, 107)
		Me.flpPrimary.TabIndex = 0
		'
		'lblflpPrimary
		'
		Me.lblflpPrimary.AutoSize = True
		Me.lblflpPrimary.Location = New System.Drawing.Point(12, 27)
		Me.lblflpPrimary.Name = "lblflpPrimary"
		Me.lblflpPrimary.Size = New System.Drawing.Size(39, 13)
		Me.lblflpPrimary.TabIndex = 31
		Me.lblflpPrimary.Text = "Label1"
		'
		'flpSecondary
		'
		Me.flpSecondary.Controls.Add(Me.pnlSec2Tone)
		Me.flpSecondary.Controls.Add(Me.pnlSecDTMF)
		Me.flpSecondary.Location = New System.Drawing.Point(1, 3)
		Me.flpSecondary.Name = "flpSecondary"
		Me.flpSecondary.Size = New System.Drawing.Size(296, 78)
		Me.flpSecondary.TabIndex = 32
		'
		'lblflpSecondary
		'
		Me.lblflpSecondary.AutoSize = True
		Me.lblflpSecondary.Location = New System.Drawing.Point(12, 148)
		Me.lblflpSecondary.Name = "lblflpSecondary"
		Me.lblflpSecondary.Size = New System.Drawing.Size(39, 13)
		Me.lblflpSecondary.TabIndex = 33
		Me.lblflpSecondary.Text = "Label1"
		'
		'pnlAnalog
		'
		Me.pnlAnalog.Controls.Add(Me.chkDecodeNoDeEmphisis)
		Me.pnlAnalog.Controls.Add(Me.lblflpSecondary)
		Me.pnlAnalog.Controls.Add(Me.lblflpPrimary)
		Me.pnlAnalog.Controls.Add(Me.pnlSecondary)
		Me.pnlAnalog.Controls.Add(Me.pnlSigOptions)
		Me.pnlAnalog.Controls.Add(Me.pnlPrimary)
		Me.pnlAnalog.Location = New System.Drawing.Point(3, 3)
		Me.pnlAnalog.Name = "pnlAnalog"
		Me.pnlAnalog.Size = New System.Drawing.Size(428, 243)
		Me.pnlAnalog.TabIndex = 0
		'
		'pnlSecondary
		'
		Me.pnlSecondary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlSecondary.Controls.Add(Me.ChkRingToneEn)
		Me.pnlSecondary.Controls.Add(Me.ChkDecod_w_SubtoneTurnOff)
		Me.pnlSecondary.Controls.Add(Me.ChkTranspondTurnOff)
		Me.pnlSecondary.Controls.Add(Me.flpSecondary)
		Me.pnlSecondary.Location = New System.Drawing.Point(1, 156)
		Me.pnlSecondary.Name = "pnlSecondary"
		Me.pnlSecondary.Size = New System.Drawing.Size(421, 86)
		Me.pnlSecondary.TabIndex = 2
		'
		'pnlPrimary
		'
		Me.pnlPrimary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlPrimary.Controls.Add(Me.chkRingToneEnable)
		Me.pnlPrimary.Controls.Add(Me.chkAllCall)
		Me.pnlPrimary.Controls.Add(Me.chkGroupCall)
		Me.pnlPrimary.Controls.Add(Me.ChkDecod_w_Subtone)
		Me.pnlPrimary.Controls.Add(Me.chkMonTrip)
		Me.pnlPrimary.Controls.Add(Me.chkTranspond)
		Me.pnlPrimary.Controls.Add(Me.flpPrimary)
		Me.pnlPrimary.Location = New System.Drawing.Point(0, 34)
		Me.pnlPrimary.Name = "pnlPrimary"
		Me.pnlPrimary.Size = New System.Drawing.Size(422, 113)
		Me.pnlPrimary.TabIndex = 2
		'
		'ChkDecod_w_Subtone
		'
		Me.ChkDecod_w_Subtone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.ChkDecod_w_Subtone.AutoSize = True
		Me.ChkDecod_w_Subtone.BackColor = System.Drawing.SystemColors.Control
		Me.ChkDecod_w_Subtone.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkDecod_w_Subtone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkDecod_w_Subtone.Location = New System.Drawing.Point(304, 39)
		Me.ChkDecod_w_Subtone.Name = "ChkDecod_w_Subtone"
		Me.ChkDecod_w_Subtone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkDecod_w_Subtone.Size = New System.Drawing.Size(118, 17)
		Me.ChkDecod_w_Subtone.TabIndex = 3
		Me.ChkDecod_w_Subtone.Text = "Decode w/subtone"
		Me.ChkDecod_w_Subtone.UseVisualStyleBackColor = False
		'
		'pnlDigital
		'
		Me.pnlDigital.Controls.Add(Me.pnlDigitalSecondary)
		Me.pnlDigital.Controls.Add(Me.pnlDigitalPrimary)
		Me.pnlDigital.Location = New System.Drawing.Point(3, 252)
		Me.pnlDigital.Name = "pnlDigital"
		Me.pnlDigital.Size = New System.Drawing.Size(428, 240)
		Me.pnlDigital.TabIndex = 35
		'
		'pnlDigitalSecondary
		'
		Me.pnlDigitalSecondary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlDigitalSecondary.Controls.Add(Me.chkDigSecRingToneEnable)
		Me.pnlDigitalSecondary.Controls.Add(Me.chkDigSecTranspond)
		Me.pnlDigitalSecondary.Controls.Add(Me.rtbDigitalSecondary)
		Me.pnlDigitalSecondary.Controls.Add(Me.lblDigitalSecondary)
		Me.pnlDigitalSecondary.Location = New System.Drawing.Point(0, 122)
		Me.pnlDigitalSecondary.Name = "pnlDigitalSecondary"
		Me.pnlDigitalSecondary.Size = New System.Drawing.Size(422, 58)
		Me.pnlDigitalSecondary.TabIndex = 54
		'
		'chkDigSecRingToneEnable
		'
		Me.chkDigSecRingToneEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkDigSecRingToneEnable.AutoSize = True
		Me.chkDigSecRingToneEnable.BackColor = System.Drawing.SystemColors.Control
		Me.chkDigSecRingToneEnable.Checked = True
		Me.chkDigSecRingToneEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDigSecRingToneEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDigSecRingToneEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDigSecRingToneEnable.Location = New System.Drawing.Point(303, 14)
		Me.chkDigSecRingToneEnable.Name = "chkDigSecRingToneEnable"
		Me.chkDigSecRingToneEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDigSecRingToneEnable.Size = New System.Drawing.Size(112, 17)
		Me.chkDigSecRingToneEnable.TabIndex = 57
		Me.chkDigSecRingToneEnable.Text = "Ring Tone Enable"
		Me.chkDigSecRingToneEnable.UseVisualStyleBackColor = False
		'
		'chkDigSecTranspond
		'
		Me.chkDigSecTranspond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkDigSecTranspond.AutoSize = True
		Me.chkDigSecTranspond.BackColor = System.Drawing.SystemColors.Control
		Me.chkDigSecTranspond.Checked = True
		Me.chkDigSecTranspond.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDigSecTranspond.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDigSecTranspond.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDigSecTranspond.Location = New System.Drawing.Point(303, 37)
		Me.chkDigSecTranspond.Name = "chkDigSecTranspond"
		Me.chkDigSecTranspond.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDigSecTranspond.Size = New System.Drawing.Size(77, 17)
		Me.chkDigSecTranspond.TabIndex = 58
		Me.chkDigSecTranspond.Text = "Transpond"
		Me.chkDigSecTranspond.UseVisualStyleBackColor = False
		'
		'rtbDigitalSecondary
		'
		Me.rtbDigitalSecondary.Location = New System.Drawing.Point(232, 12)
		Me.rtbDigitalSecondary.MaxLength = 5
		Me.rtbDigitalSecondary.Name = "rtbDigitalSecondary"
		Me.rtbDigitalSecondary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbDigitalSecondary.Size = New System.Drawing.Size(64, 20)
		Me.rtbDigitalSecondary.TabIndex = 51
		Me.rtbDigitalSecondary.Tag = "I|1|65519|"
		Me.rtbDigitalSecondary.Text = "1"
		'
		'lblDigitalSecondary
		'
		Me.lblDigitalSecondary.AutoSize = True
		Me.lblDigitalSecondary.Location = New System.Drawing.Point(10, 16)
		Me.lblDigitalSecondary.Name = "lblDigitalSecondary"
		Me.lblDigitalSecondary.Size = New System.Drawing.Size(155, 13)
		Me.lblDigitalSecondary.TabIndex = 52
		Me.lblDigitalSecondary.Text = "RX Individual Relay Deactivate"
		'
		'pnlDigitalPrimary
		'
		Me.pnlDigitalPrimary.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlDigitalPrimary.Controls.Add(Me.chkDigPriRingToneEnable)
		Me.pnlDigitalPrimary.Controls.Add(Me.chkDigPriTranspond)
		Me.pnlDigitalPrimary.Controls.Add(Me.lblDigitalPrimary)
		Me.pnlDigitalPrimary.Controls.Add(Me.rtbDigitalPrimary)
		Me.pnlDigitalPrimary.Location = New System.Drawing.Point(0, 34)
		Me.pnlDigitalPrimary.Name = "pnlDigitalPrimary"
		Me.pnlDigitalPrimary.Size = New System.Drawing.Size(422, 58)
		Me.pnlDigitalPrimary.TabIndex = 53
		'
		'chkDigPriRingToneEnable
		'
		Me.chkDigPriRingToneEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkDigPriRingToneEnable.AutoSize = True
		Me.chkDigPriRingToneEnable.BackColor = System.Drawing.SystemColors.Control
		Me.chkDigPriRingToneEnable.Checked = True
		Me.chkDigPriRingToneEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDigPriRingToneEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDigPriRingToneEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDigPriRingToneEnable.Location = New System.Drawing.Point(304, 11)
		Me.chkDigPriRingToneEnable.Name = "chkDigPriRingToneEnable"
		Me.chkDigPriRingToneEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDigPriRingToneEnable.Size = New System.Drawing.Size(112, 17)
		Me.chkDigPriRingToneEnable.TabIndex = 55
		Me.chkDigPriRingToneEnable.Text = "Ring Tone Enable"
		Me.chkDigPriRingToneEnable.UseVisualStyleBackColor = False
		'
		'chkDigPriTranspond
		'
		Me.chkDigPriTranspond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chkDigPriTranspond.AutoSize = True
		Me.chkDigPriTranspond.BackColor = System.Drawing.SystemColors.Control
		Me.chkDigPriTranspond.Checked = True
		Me.chkDigPriTranspond.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDigPriTranspond.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDigPriTranspond.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDigPriTranspond.Location = New System.Drawing.Point(304, 34)
		Me.chkDigPriTranspond.Name = "chkDigPriTranspond"
		Me.chkDigPriTranspond.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDigPriTranspond.Size = New System.Drawing.Size(77, 17)
		Me.chkDigPriTranspond.TabIndex = 56
		Me.chkDigPriTranspond.Text = "Transpond"
		Me.chkDigPriTranspond.UseVisualStyleBackColor = False
		'
		'lblDigitalPrimary
		'
		Me.lblDigitalPrimary.AutoSize = True
		Me.lblDigitalPrimary.Location = New System.Drawing.Point(10, 15)
		Me.lblDigitalPrimary.Name = "lblDigitalPrimary"
		Me.lblDigitalPrimary.Size = New System.Drawing.Size(142, 13)
		Me.lblDigitalPrimary.TabIndex = 48
		Me.lblDigitalPrimary.Text = "RX Individual Relay Activate"
		'
		'rtbDigitalPrimary
		'
		Me.rtbDigitalPrimary.Location = New System.Drawing.Point(233, 12)
		Me.rtbDigitalPrimary.MaxLength = 5
		Me.rtbDigitalPrimary.Name = "rtbDigitalPrimary"
		Me.rtbDigitalPrimary.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbDigitalPrimary.Size = New System.Drawing.Size(64, 20)
		Me.rtbDigitalPrimary.TabIndex = 47
		Me.rtbDigitalPrimary.Tag = "I|1|65519|"
		Me.rtbDigitalPrimary.Text = "1"
		'
		'flpDigital_Analog
		'
		Me.flpDigital_Analog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.flpDigital_Analog.Controls.Add(Me.pnlAnalog)
		Me.flpDigital_Analog.Controls.Add(Me.pnlDigital)
		Me.flpDigital_Analog.Location = New System.Drawing.Point(174, 81)
		Me.flpDigital_Analog.Name = "flpDigital_Analog"
		Me.flpDigital_Analog.Size = New System.Drawing.Size(431, 252)
		Me.flpDigital_Analog.TabIndex = 4
		'
		'lblSwOpt
		'
		Me.lblSwOpt.AutoSize = True
		Me.lblSwOpt.Location = New System.Drawing.Point(14, 75)
		Me.lblSwOpt.Name = "lblSwOpt"
		Me.lblSwOpt.Size = New System.Drawing.Size(113, 13)
		Me.lblSwOpt.TabIndex = 0
		Me.lblSwOpt.Text = "Switch Output Options"
		'
		'lblListenIn
		'
		Me.lblListenIn.AutoSize = True
		Me.lblListenIn.Location = New System.Drawing.Point(9, 0)
		Me.lblListenIn.Name = "lblListenIn"
		Me.lblListenIn.Size = New System.Drawing.Size(96, 13)
		Me.lblListenIn.TabIndex = 63
		Me.lblListenIn.Text = "Listen In (Mic Live)"
		'
		'pnlSwOpt
		'
		Me.pnlSwOpt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlSwOpt.Controls.Add(Me.GroupBox1)
		Me.pnlSwOpt.Controls.Add(Me.rbSw_On_Called)
		Me.pnlSwOpt.Controls.Add(Me._optGuardMode_4)
		Me.pnlSwOpt.Controls.Add(Me._optGuardMode_2)
		Me.pnlSwOpt.Controls.Add(Me._optGuardMode_0)
		Me.pnlSwOpt.Controls.Add(Me._optGuardMode_3)
		Me.pnlSwOpt.Controls.Add(Me._optGuardMode_5)
		Me.pnlSwOpt.Controls.Add(Me._optGuardMode_6)
		Me.pnlSwOpt.Location = New System.Drawing.Point(4, 81)
		Me.pnlSwOpt.Name = "pnlSwOpt"
		Me.pnlSwOpt.Size = New System.Drawing.Size(167, 252)
		Me.pnlSwOpt.TabIndex = 3
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.rtbRelayCloseTime)
		Me.GroupBox1.Controls.Add(Me.lblUOMRelayCloseTime)
		Me.GroupBox1.Location = New System.Drawing.Point(69, 153)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(93, 33)
		Me.GroupBox1.TabIndex = 21
		Me.GroupBox1.TabStop = False
		'
		'rtbRelayCloseTime
		'
		Me.rtbRelayCloseTime.AccessibleName = "GateGuard - Momentary Time"
		Me.rtbRelayCloseTime.Enabled = False
		Me.rtbRelayCloseTime.Location = New System.Drawing.Point(6, 10)
		Me.rtbRelayCloseTime.MaxLength = 3
		Me.rtbRelayCloseTime.Name = "rtbRelayCloseTime"
		Me.rtbRelayCloseTime.Size = New System.Drawing.Size(47, 20)
		Me.rtbRelayCloseTime.TabIndex = 5
		Me.rtbRelayCloseTime.Tag = "I|1|255|"
		Me.rtbRelayCloseTime.Text = "1"
		'
		'lblUOMRelayCloseTime
		'
		Me.lblUOMRelayCloseTime.AutoSize = True
		Me.lblUOMRelayCloseTime.BackColor = System.Drawing.SystemColors.Control
		Me.lblUOMRelayCloseTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUOMRelayCloseTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUOMRelayCloseTime.Location = New System.Drawing.Point(59, 13)
		Me.lblUOMRelayCloseTime.Name = "lblUOMRelayCloseTime"
		Me.lblUOMRelayCloseTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUOMRelayCloseTime.Size = New System.Drawing.Size(24, 13)
		Me.lblUOMRelayCloseTime.TabIndex = 35
		Me.lblUOMRelayCloseTime.Text = "sec"
		'
		'rbSw_On_Called
		'
		Me.rbSw_On_Called.AutoSize = True
		Me.rbSw_On_Called.Location = New System.Drawing.Point(7, 30)
		Me.rbSw_On_Called.Name = "rbSw_On_Called"
		Me.rbSw_On_Called.Size = New System.Drawing.Size(138, 17)
		Me.rbSw_On_Called.TabIndex = 1
		Me.rbSw_On_Called.Text = "Switch On When Called"
		Me.rbSw_On_Called.UseVisualStyleBackColor = True
		'
		'_optGuardMode_4
		'
		Me._optGuardMode_4.AutoSize = True
		Me._optGuardMode_4.BackColor = System.Drawing.SystemColors.Control
		Me._optGuardMode_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optGuardMode_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optGuardMode_4.Location = New System.Drawing.Point(7, 136)
		Me._optGuardMode_4.Name = "_optGuardMode_4"
		Me._optGuardMode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optGuardMode_4.Size = New System.Drawing.Size(138, 17)
		Me._optGuardMode_4.TabIndex = 4
		Me._optGuardMode_4.Text = "GateGuard - Momentary"
		Me._optGuardMode_4.UseVisualStyleBackColor = False
		'
		'_optGuardMode_2
		'
		Me._optGuardMode_2.AutoSize = True
		Me._optGuardMode_2.BackColor = System.Drawing.SystemColors.Control
		Me._optGuardMode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optGuardMode_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optGuardMode_2.Location = New System.Drawing.Point(7, 52)
		Me._optGuardMode_2.Name = "_optGuardMode_2"
		Me._optGuardMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optGuardMode_2.Size = New System.Drawing.Size(143, 30)
		Me._optGuardMode_2.TabIndex = 2
		Me._optGuardMode_2.Text = "Switch On When Callbox" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In Use"
		Me._optGuardMode_2.UseVisualStyleBackColor = False
		'
		'_optGuardMode_0
		'
		Me._optGuardMode_0.AutoSize = True
		Me._optGuardMode_0.BackColor = System.Drawing.SystemColors.Control
		Me._optGuardMode_0.Checked = True
		Me._optGuardMode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optGuardMode_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optGuardMode_0.Location = New System.Drawing.Point(7, 8)
		Me._optGuardMode_0.Name = "_optGuardMode_0"
		Me._optGuardMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optGuardMode_0.Size = New System.Drawing.Size(74, 17)
		Me._optGuardMode_0.TabIndex = 0
		Me._optGuardMode_0.TabStop = True
		Me._optGuardMode_0.Text = "No Switch"
		Me._optGuardMode_0.UseVisualStyleBackColor = False
		'
		'_optGuardMode_3
		'
		Me._optGuardMode_3.AutoSize = True
		Me._optGuardMode_3.BackColor = System.Drawing.SystemColors.Control
		Me._optGuardMode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optGuardMode_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optGuardMode_3.Location = New System.Drawing.Point(7, 87)
		Me._optGuardMode_3.Name = "_optGuardMode_3"
		Me._optGuardMode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optGuardMode_3.Size = New System.Drawing.Size(139, 30)
		Me._optGuardMode_3.TabIndex = 3
		Me._optGuardMode_3.Text = "Switch On When Active" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with Turn Off Code"
		Me._optGuardMode_3.UseVisualStyleBackColor = False
		'
		'_optGuardMode_5
		'
		Me._optGuardMode_5.AutoSize = True
		Me._optGuardMode_5.BackColor = System.Drawing.SystemColors.Control
		Me._optGuardMode_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optGuardMode_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optGuardMode_5.Location = New System.Drawing.Point(7, 189)
		Me._optGuardMode_5.Name = "_optGuardMode_5"
		Me._optGuardMode_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optGuardMode_5.Size = New System.Drawing.Size(119, 17)
		Me._optGuardMode_5.TabIndex = 6
		Me._optGuardMode_5.Text = "GateGuard - Toggle"
		Me._optGuardMode_5.UseVisualStyleBackColor = False
		'
		'_optGuardMode_6
		'
		Me._optGuardMode_6.AutoSize = True
		Me._optGuardMode_6.BackColor = System.Drawing.SystemColors.Control
		Me._optGuardMode_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optGuardMode_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optGuardMode_6.Location = New System.Drawing.Point(7, 210)
		Me._optGuardMode_6.Name = "_optGuardMode_6"
		Me._optGuardMode_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optGuardMode_6.Size = New System.Drawing.Size(120, 30)
		Me._optGuardMode_6.TabIndex = 7
		Me._optGuardMode_6.Text = "GateGuard - " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "On Code / Off Code"
		Me._optGuardMode_6.UseVisualStyleBackColor = False
		'
		'pnlListenIn
		'
		Me.pnlListenIn.Controls.Add(Me.lblListenIn)
		Me.pnlListenIn.Controls.Add(Me.pnlListenIn2)
		Me.pnlListenIn.Location = New System.Drawing.Point(5, 34)
		Me.pnlListenIn.Name = "pnlListenIn"
		Me.pnlListenIn.Size = New System.Drawing.Size(279, 43)
		Me.pnlListenIn.TabIndex = 1
		'
		'pnlListenIn2
		'
		Me.pnlListenIn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlListenIn2.Controls.Add(Me.ChkListenIn)
		Me.pnlListenIn2.Controls.Add(Me.rtbListenInTime)
		Me.pnlListenIn2.Controls.Add(Me.lblListenInTime)
		Me.pnlListenIn2.Location = New System.Drawing.Point(1, 7)
		Me.pnlListenIn2.Name = "pnlListenIn2"
		Me.pnlListenIn2.Size = New System.Drawing.Size(273, 32)
		Me.pnlListenIn2.TabIndex = 0
		'
		'ChkListenIn
		'
		Me.ChkListenIn.AutoSize = True
		Me.ChkListenIn.BackColor = System.Drawing.SystemColors.Control
		Me.ChkListenIn.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkListenIn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkListenIn.Location = New System.Drawing.Point(5, 9)
		Me.ChkListenIn.Name = "ChkListenIn"
		Me.ChkListenIn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkListenIn.Size = New System.Drawing.Size(115, 17)
		Me.ChkListenIn.TabIndex = 0
		Me.ChkListenIn.Text = "Listen In (Mic Live)"
		Me.ChkListenIn.UseVisualStyleBackColor = False
		'
		'rtbListenInTime
		'
		Me.rtbListenInTime.AccessibleName = "Listen In (Mic Live) TX Time"
		Me.rtbListenInTime.Location = New System.Drawing.Point(191, 7)
		Me.rtbListenInTime.MaxLength = 3
		Me.rtbListenInTime.Name = "rtbListenInTime"
		Me.rtbListenInTime.Size = New System.Drawing.Size(47, 20)
		Me.rtbListenInTime.TabIndex = 1
		Me.rtbListenInTime.Tag = "I|1|255|"
		Me.rtbListenInTime.Text = "5"
		'
		'lblListenInTime
		'
		Me.lblListenInTime.AutoSize = True
		Me.lblListenInTime.BackColor = System.Drawing.SystemColors.Control
		Me.lblListenInTime.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblListenInTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblListenInTime.Location = New System.Drawing.Point(242, 11)
		Me.lblListenInTime.Name = "lblListenInTime"
		Me.lblListenInTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblListenInTime.Size = New System.Drawing.Size(24, 13)
		Me.lblListenInTime.TabIndex = 48
		Me.lblListenInTime.Text = "sec"
		'
		'chkPQC
		'
		Me.chkPQC.AutoSize = True
		Me.chkPQC.BackColor = System.Drawing.SystemColors.Control
		Me.chkPQC.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPQC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPQC.Location = New System.Drawing.Point(5, 9)
		Me.chkPQC.Name = "chkPQC"
		Me.chkPQC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPQC.Size = New System.Drawing.Size(184, 17)
		Me.chkPQC.TabIndex = 0
		Me.chkPQC.Text = "Paging Quiet Call Decode Enable"
		Me.chkPQC.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(9, 0)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(119, 13)
		Me.Label1.TabIndex = 66
		Me.Label1.Text = "Paging Quiet Call (PQC)"
		'
		'pnlPQC
		'
		Me.pnlPQC.Controls.Add(Me.Label1)
		Me.pnlPQC.Controls.Add(Me.pnlPQC2)
		Me.pnlPQC.Location = New System.Drawing.Point(295, 34)
		Me.pnlPQC.Name = "pnlPQC"
		Me.pnlPQC.Size = New System.Drawing.Size(279, 43)
		Me.pnlPQC.TabIndex = 2
		'
		'pnlPQC2
		'
		Me.pnlPQC2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlPQC2.Controls.Add(Me.chkPQC)
		Me.pnlPQC2.Location = New System.Drawing.Point(1, 7)
		Me.pnlPQC2.Name = "pnlPQC2"
		Me.pnlPQC2.Size = New System.Drawing.Size(273, 32)
		Me.pnlPQC2.TabIndex = 0
		'
		'lblDecodeProg
		'
		Me.lblDecodeProg.AccessibleName = ""
		Me.lblDecodeProg.AutoSize = True
		Me.lblDecodeProg.Location = New System.Drawing.Point(184, 75)
		Me.lblDecodeProg.Name = "lblDecodeProg"
		Me.lblDecodeProg.Size = New System.Drawing.Size(109, 13)
		Me.lblDecodeProg.TabIndex = 21
		Me.lblDecodeProg.Text = "Decode Programming"
		'
		'frmAdvancedOpt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(608, 384)
		Me.Controls.Add(Me.lblDecodeProg)
		Me.Controls.Add(Me.pnlPQC)
		Me.Controls.Add(Me.lblSwOpt)
		Me.Controls.Add(Me.pnlSwOpt)
		Me.Controls.Add(Me.pnlListenIn)
		Me.Controls.Add(Me.cmdDone)
		Me.Controls.Add(Me.lblModel)
		Me.Controls.Add(Me.lblCustID)
		Me.Controls.Add(Me.flpDigital_Analog)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(11, 59)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAdvancedOpt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Additional Options"
		Me.pnlPriDTMF.ResumeLayout(False)
		Me.pnlPriDTMF.PerformLayout()
		Me.pnlPri2Tone.ResumeLayout(False)
		Me.pnlPri2Tone.PerformLayout()
		Me.pnlPrimaryTones.ResumeLayout(False)
		Me.pnlPrimaryTones.PerformLayout()
		Me.pnlSigOptions.ResumeLayout(False)
		Me.pnlSigOptions.PerformLayout()
		Me.pnlSecDTMF.ResumeLayout(False)
		Me.pnlSecDTMF.PerformLayout()
		Me.pnlSec2Tone.ResumeLayout(False)
		Me.pnlSec2Tone.PerformLayout()
		Me.pnlSecondaryTones.ResumeLayout(False)
		Me.pnlSecondaryTones.PerformLayout()
		Me.flpPrimary.ResumeLayout(False)
		Me.flpSecondary.ResumeLayout(False)
		Me.pnlAnalog.ResumeLayout(False)
		Me.pnlAnalog.PerformLayout()
		Me.pnlSecondary.ResumeLayout(False)
		Me.pnlSecondary.PerformLayout()
		Me.pnlPrimary.ResumeLayout(False)
		Me.pnlPrimary.PerformLayout()
		Me.pnlDigital.ResumeLayout(False)
		Me.pnlDigitalSecondary.ResumeLayout(False)
		Me.pnlDigitalSecondary.PerformLayout()
		Me.pnlDigitalPrimary.ResumeLayout(False)
		Me.pnlDigitalPrimary.PerformLayout()
		Me.flpDigital_Analog.ResumeLayout(False)
		Me.pnlSwOpt.ResumeLayout(False)
		Me.pnlSwOpt.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.pnlListenIn.ResumeLayout(False)
		Me.pnlListenIn.PerformLayout()
		Me.pnlListenIn2.ResumeLayout(False)
		Me.pnlListenIn2.PerformLayout()
		Me.pnlPQC.ResumeLayout(False)
		Me.pnlPQC.PerformLayout()
		Me.pnlPQC2.ResumeLayout(False)
		Me.pnlPQC2.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
