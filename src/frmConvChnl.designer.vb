Partial Friend Class frmConvChnl
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConvChnl))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.chkTxCompanding = New System.Windows.Forms.CheckBox()
		Me.cmbSquelch = New System.Windows.Forms.ComboBox()
		Me.cmbRxFrqTable = New System.Windows.Forms.ComboBox()
		Me.pnlTXAnalog = New System.Windows.Forms.Panel()
		Me.pnlHighLowPwr = New System.Windows.Forms.Panel()
		Me.optHiPwr = New System.Windows.Forms.RadioButton()
		Me.optLoPwr = New System.Windows.Forms.RadioButton()
		Me.cmbTxScc = New System.Windows.Forms.ComboBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.chkQCEncodePol = New System.Windows.Forms.CheckBox()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.gbEncodeANI = New System.Windows.Forms.GroupBox()
		Me._OptANI_2 = New System.Windows.Forms.RadioButton()
		Me.OptIDCodeEn = New System.Windows.Forms.RadioButton()
		Me.OptDTMFEn = New System.Windows.Forms.RadioButton()
		Me.rtbDTMF = New System.Windows.Forms.RichTextBox()
		Me.rtbIDCode = New System.Windows.Forms.RichTextBox()
		Me.rtbTXTimeOut = New System.Windows.Forms.RichTextBox()
		Me._LblUOM_1 = New System.Windows.Forms.Label()
		Me._lblMain_1 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me._label7_1 = New System.Windows.Forms.Label()
		Me.rtbTxFreq = New System.Windows.Forms.RichTextBox()
		Me.lblDestID = New System.Windows.Forms.Label()
		Me.lblCallType = New System.Windows.Forms.Label()
		Me.lblTX_RAN = New System.Windows.Forms.Label()
		Me.cmbCallType = New System.Windows.Forms.ComboBox()
		Me.rtbDestID = New System.Windows.Forms.RichTextBox()
		Me.rtbTXRAN = New System.Windows.Forms.RichTextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.rtbRxFreq = New System.Windows.Forms.RichTextBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.cmbRxScc = New System.Windows.Forms.ComboBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.chkQCDecodePol = New System.Windows.Forms.CheckBox()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.cmbSQType = New System.Windows.Forms.ComboBox()
		Me.lblRXRan = New System.Windows.Forms.Label()
		Me.rtbRXGroupVoice = New System.Windows.Forms.RichTextBox()
		Me.rtbRXRAN = New System.Windows.Forms.RichTextBox()
		Me.cmdDone = New System.Windows.Forms.Button()
		Me.lblRxFrqTable = New System.Windows.Forms.Label()
		Me.lblCustID = New System.Windows.Forms.Label()
		Me.lblModel = New System.Windows.Forms.Label()
		Me.rbDigitalNarrow = New System.Windows.Forms.RadioButton()
		Me.rbNarrow = New System.Windows.Forms.RadioButton()
		Me.rbSuperNarrow = New System.Windows.Forms.RadioButton()
		Me.rbWideband = New System.Windows.Forms.RadioButton()
		Me.pnlRX = New System.Windows.Forms.Panel()
		Me.flpRX = New System.Windows.Forms.FlowLayoutPanel()
		Me.pnlRXAnalog = New System.Windows.Forms.Panel()
		Me.lblPQC = New System.Windows.Forms.Label()
		Me.pnlRX_DMR = New System.Windows.Forms.Panel()
		Me.cmbRX_ColorCode = New System.Windows.Forms.ComboBox()
		Me.chkDMR_RingToneEnable = New System.Windows.Forms.CheckBox()
		Me.chkDMR_AllCall = New System.Windows.Forms.CheckBox()
		Me.lblDMR_SQType = New System.Windows.Forms.Label()
		Me.chkDMR_GroupCall = New System.Windows.Forms.CheckBox()
		Me.lblRX_ColorCode = New System.Windows.Forms.Label()
		Me.cmbDMR_SQType = New System.Windows.Forms.ComboBox()
		Me.chkDMR_Transpond = New System.Windows.Forms.CheckBox()
		Me.rtbDMR_RXGroupVoice = New System.Windows.Forms.RichTextBox()
		Me.pnlRXDigital = New System.Windows.Forms.Panel()
		Me.lblNXDN_PS_Mode = New System.Windows.Forms.Label()
		Me.cmbNXDN_PS_Mode = New System.Windows.Forms.ComboBox()
		Me.chkRingToneEnable = New System.Windows.Forms.CheckBox()
		Me.chkAllCall = New System.Windows.Forms.CheckBox()
		Me.chkGroupCall = New System.Windows.Forms.CheckBox()
		Me.chkTranspond = New System.Windows.Forms.CheckBox()
		Me.lblRX = New System.Windows.Forms.Label()
		Me.pnlTX = New System.Windows.Forms.Panel()
		Me.flpTX = New System.Windows.Forms.FlowLayoutPanel()
		Me.pnlTX_DMR = New System.Windows.Forms.Panel()
		Me.cmbTX_ColorCode = New System.Windows.Forms.ComboBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.lblTX_ColorCode = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.rtbDMR_DestID = New System.Windows.Forms.RichTextBox()
		Me.cmbDMR_CallType = New System.Windows.Forms.ComboBox()
		Me.pnlTXDigital = New System.Windows.Forms.Panel()
		Me.chkRepeaterMode = New System.Windows.Forms.CheckBox()
		Me.lblTX = New System.Windows.Forms.Label()
		Me.pnlBandwidth = New System.Windows.Forms.Panel()
		Me.lblBandwidth = New System.Windows.Forms.Label()
		Me.flpGeneral = New System.Windows.Forms.FlowLayoutPanel()
		Me.pnlDMR = New System.Windows.Forms.Panel()
		Me.pnlRepeater = New System.Windows.Forms.Panel()
		Me.lblRepeaterAddress = New System.Windows.Forms.Label()
		Me.rtbRepeaterAddress = New System.Windows.Forms.RichTextBox()
		Me.lblSlotSelection = New System.Windows.Forms.Label()
		Me.cmbSlotSelection = New System.Windows.Forms.ComboBox()
		Me.pnlTDMAMode = New System.Windows.Forms.Panel()
		Me.cmbTDMAMode = New System.Windows.Forms.ComboBox()
		Me.lblTDMAMode = New System.Windows.Forms.Label()
		Me.pnlAnalog = New System.Windows.Forms.Panel()
		Me.pnlTXAnalog.SuspendLayout()
		Me.pnlHighLowPwr.SuspendLayout()
		Me.gbEncodeANI.SuspendLayout()
		Me.pnlRX.SuspendLayout()
		Me.flpRX.SuspendLayout()
		Me.pnlRXAnalog.SuspendLayout()
		Me.pnlRX_DMR.SuspendLayout()
		Me.pnlRXDigital.SuspendLayout()
		Me.pnlTX.SuspendLayout()
		Me.flpTX.SuspendLayout()
		Me.pnlTX_DMR.SuspendLayout()
		Me.pnlTXDigital.SuspendLayout()
		Me.pnlBandwidth.SuspendLayout()
		Me.flpGeneral.SuspendLayout()
		Me.pnlDMR.SuspendLayout()
		Me.pnlRepeater.SuspendLayout()
		Me.pnlTDMAMode.SuspendLayout()
		Me.pnlAnalog.SuspendLayout()
		Me.SuspendLayout()
		'
		'ToolTip1
		'
		Me.ToolTip1.AutoPopDelay = 24000
		Me.ToolTip1.InitialDelay = 500
		Me.ToolTip1.ReshowDelay = 100
		'
		'chkTxCompanding
		'
		Me.chkTxCompanding.AutoSize = True
		Me.chkTxCompanding.BackColor = System.Drawing.SystemColors.Control
		Me.chkTxCompanding.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTxCompanding.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTxCompanding.Location = New System.Drawing.Point(6, 4)
		Me.chkTxCompanding.Name = "chkTxCompanding"
		Me.chkTxCompanding.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTxCompanding.Size = New System.Drawing.Size(85, 17)
		Me.chkTxCompanding.TabIndex = 3
		Me.chkTxCompanding.Text = "Companding"
		Me.chkTxCompanding.UseVisualStyleBackColor = False
		'
		'cmbSquelch
		'
		Me.cmbSquelch.BackColor = System.Drawing.SystemColors.Window
		Me.cmbSquelch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbSquelch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSquelch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSquelch.Items.AddRange(New Object(){"0", "1", "2", "3", "4", "5", "6", "7"})
		Me.cmbSquelch.Location = New System.Drawing.Point(163, 188)
		Me.cmbSquelch.Name = "cmbSquelch"
		Me.cmbSquelch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbSquelch.Size = New System.Drawing.Size(41, 21)
		Me.cmbSquelch.TabIndex = 3
		'
		'cmbRxFrqTable
		'
		Me.cmbRxFrqTable.BackColor = System.Drawing.SystemColors.Window
		Me.cmbRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbRxFrqTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbRxFrqTable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRxFrqTable.Items.AddRange(New Object(){"none", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21"})
		Me.cmbRxFrqTable.Location = New System.Drawing.Point(112, 19)
		Me.cmbRxFrqTable.Name = "cmbRxFrqTable"
		Me.cmbRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbRxFrqTable.Size = New System.Drawing.Size(185, 21)
		Me.cmbRxFrqTable.TabIndex = 0
		'
		'pnlTXAnalog
		'
		Me.pnlTXAnalog.Controls.Add(Me.pnlHighLowPwr)
		Me.pnlTXAnalog.Controls.Add(Me.cmbTxScc)
		Me.pnlTXAnalog.Controls.Add(Me.Label6)
		Me.pnlTXAnalog.Controls.Add(Me.chkQCEncodePol)
		Me.pnlTXAnalog.Controls.Add(Me.Label13)
		Me.pnlTXAnalog.Controls.Add(Me.gbEncodeANI)
		Me.pnlTXAnalog.Location = New System.Drawing.Point(3, 3)
		Me.pnlTXAnalog.Name = "pnlTXAnalog"
		Me.pnlTXAnalog.Size = New System.Drawing.Size(270, 174)
		Me.pnlTXAnalog.TabIndex = 1
		'
		'pnlHighLowPwr
		'
		Me.pnlHighLowPwr.Controls.Add(Me.optHiPwr)
		Me.pnlHighLowPwr.Controls.Add(Me.optLoPwr)
		Me.pnlHighLowPwr.Location = New System.Drawing.Point(4, 146)
		Me.pnlHighLowPwr.Name = "pnlHighLowPwr"
		Me.pnlHighLowPwr.Size = New System.Drawing.Size(191, 26)
		Me.pnlHighLowPwr.TabIndex = 4
		'
		'optHiPwr
		'
		Me.optHiPwr.AutoSize = True
		Me.optHiPwr.BackColor = System.Drawing.SystemColors.Control
		Me.optHiPwr.Cursor = System.Windows.Forms.Cursors.Default
		Me.optHiPwr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHiPwr.Location = New System.Drawing.Point(5, 4)
		Me.optHiPwr.Name = "optHiPwr"
		Me.optHiPwr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optHiPwr.Size = New System.Drawing.Size(80, 17)
		Me.optHiPwr.TabIndex = 0
		Me.optHiPwr.TabStop = True
		Me.optHiPwr.Text = "High Power"
		Me.optHiPwr.UseVisualStyleBackColor = False
		'
		'optLoPwr
		'
		Me.optLoPwr.AutoSize = True
		Me.optLoPwr.BackColor = System.Drawing.SystemColors.Control
		Me.optLoPwr.Checked = True
		Me.optLoPwr.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLoPwr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLoPwr.Location = New System.Drawing.Point(102, 4)
		Me.optLoPwr.Name = "optLoPwr"
		Me.optLoPwr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLoPwr.Size = New System.Drawing.Size(78, 17)
		Me.optLoPwr.TabIndex = 1
		Me.optLoPwr.TabStop = True
		Me.optLoPwr.Text = "Low Power"
		Me.optLoPwr.UseVisualStyleBackColor = False
		'
		'cmbTxScc
		'
		Me.cmbTxScc.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTxScc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTxScc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTxScc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTxScc.Items.AddRange(New Object(){"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
		Me.cmbTxScc.Location = New System.Drawing.Point(148, 4)
		Me.cmbTxScc.Name = "cmbTxScc"
		Me.cmbTxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTxScc.Size = New System.Drawing.Size(88, 21)
		Me.cmbTxScc.TabIndex = 0
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(5, 4)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(133, 29)
		Me.Label6.TabIndex = 22
		Me.Label6.Text = "Tx Quiet Call (QC) and Digital Quiet Call (DQC):"
		'
		'chkQCEncodePol
		'
		Me.chkQCEncodePol.AutoSize = True
		Me.chkQCEncodePol.BackColor = System.Drawing.SystemColors.Control
		Me.chkQCEncodePol.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkQCEncodePol.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQCEncodePol.Location = New System.Drawing.Point(8, 40)
		Me.chkQCEncodePol.Name = "chkQCEncodePol"
		Me.chkQCEncodePol.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkQCEncodePol.Size = New System.Drawing.Size(156, 17)
		Me.chkQCEncodePol.TabIndex = 1
		Me.chkQCEncodePol.Text = "DQC Encode Polarity Invert"
		Me.chkQCEncodePol.UseVisualStyleBackColor = False
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(245, 12)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(20, 13)
		Me.Label13.TabIndex = 26
		Me.Label13.Text = "Hz"
		'
		'gbEncodeANI
		'
		Me.gbEncodeANI.BackColor = System.Drawing.SystemColors.Control
		Me.gbEncodeANI.Controls.Add(Me._OptANI_2)
		Me.gbEncodeANI.Controls.Add(Me.OptIDCodeEn)
		Me.gbEncodeANI.Controls.Add(Me.OptDTMFEn)
		Me.gbEncodeANI.Controls.Add(Me.rtbDTMF)
		Me.gbEncodeANI.Controls.Add(Me.rtbIDCode)
		Me.gbEncodeANI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.gbEncodeANI.Location = New System.Drawing.Point(1, 63)
		Me.gbEncodeANI.Name = "gbEncodeANI"
		Me.gbEncodeANI.Padding = New System.Windows.Forms.Padding(0)
		Me.gbEncodeANI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbEncodeANI.Size = New System.Drawing.Size(266, 81)
		Me.gbEncodeANI.TabIndex = 2
		Me.gbEncodeANI.TabStop = False
		Me.gbEncodeANI.Text = "Callbox Encode ANI"
		'
		'_OptANI_2
		'
		Me._OptANI_2.AutoSize = True
		Me._OptANI_2.BackColor = System.Drawing.SystemColors.Control
		Me._OptANI_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._OptANI_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._OptANI_2.Location = New System.Drawing.Point(8, 64)
		Me._OptANI_2.Name = "_OptANI_2"
		Me._OptANI_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._OptANI_2.Size = New System.Drawing.Size(60, 17)
		Me._OptANI_2.TabIndex = 4
		Me._OptANI_2.TabStop = True
		Me._OptANI_2.Text = "No ANI"
		Me._OptANI_2.UseVisualStyleBackColor = False
		'
		'OptIDCodeEn
		'
		Me.OptIDCodeEn.AutoSize = True
		Me.OptIDCodeEn.BackColor = System.Drawing.SystemColors.Control
		Me.OptIDCodeEn.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptIDCodeEn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptIDCodeEn.Location = New System.Drawing.Point(8, 40)
		Me.OptIDCodeEn.Name = "OptIDCodeEn"
		Me.OptIDCodeEn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptIDCodeEn.Size = New System.Drawing.Size(98, 17)
		Me.OptIDCodeEn.TabIndex = 2
		Me.OptIDCodeEn.TabStop = True
		Me.OptIDCodeEn.Text = "Selcall ID Code"
		Me.OptIDCodeEn.UseVisualStyleBackColor = False
		'
		'OptDTMFEn
		'
		Me.OptDTMFEn.AutoSize = True
		Me.OptDTMFEn.BackColor = System.Drawing.SystemColors.Control
		Me.OptDTMFEn.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptDTMFEn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptDTMFEn.Location = New System.Drawing.Point(8, 16)
		Me.OptDTMFEn.Name = "OptDTMFEn"
		Me.OptDTMFEn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptDTMFEn.Size = New System.Drawing.Size(106, 17)
		Me.OptDTMFEn.TabIndex = 0
		Me.OptDTMFEn.TabStop = True
		Me.OptDTMFEn.Text = "DTMF ANI String"
		Me.OptDTMFEn.UseVisualStyleBackColor = False
		'
		'rtbDTMF
		'
		Me.rtbDTMF.Location = New System.Drawing.Point(147, 15)
		Me.rtbDTMF.MaxLength = 7
		Me.rtbDTMF.Name = "rtbDTMF"
		Me.rtbDTMF.Size = New System.Drawing.Size(89, 20)
		Me.rtbDTMF.TabIndex = 1
		Me.rtbDTMF.TabStop = False
		Me.rtbDTMF.Text = ""
		'
		'rtbIDCode
		'
		Me.rtbIDCode.Location = New System.Drawing.Point(147, 39)
		Me.rtbIDCode.MaxLength = 7
		Me.rtbIDCode.Name = "rtbIDCode"
		Me.rtbIDCode.Size = New System.Drawing.Size(89, 20)
		Me.rtbIDCode.TabIndex = 3
		Me.rtbIDCode.TabStop = False
		Me.rtbIDCode.Text = ""
		'
		'rtbTXTimeOut
		'
		Me.rtbTXTimeOut.AccessibleName = "TX Time Out Time"
		Me.rtbTXTimeOut.Location = New System.Drawing.Point(155, 203)
		Me.rtbTXTimeOut.MaxLength = 3
		Me.rtbTXTimeOut.Name = "rtbTXTimeOut"
		Me.rtbTXTimeOut.Size = New System.Drawing.Size(49, 20)
		Me.rtbTXTimeOut.TabIndex = 5
		Me.rtbTXTimeOut.Tag = "I|1|255|"
		Me.rtbTXTimeOut.Text = ""
		'
		'_LblUOM_1
		'
		Me._LblUOM_1.AutoSize = True
		Me._LblUOM_1.BackColor = System.Drawing.SystemColors.Control
		Me._LblUOM_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LblUOM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LblUOM_1.Location = New System.Drawing.Point(210, 206)
		Me._LblUOM_1.Name = "_LblUOM_1"
		Me._LblUOM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LblUOM_1.Size = New System.Drawing.Size(24, 13)
		Me._LblUOM_1.TabIndex = 30
		Me._LblUOM_1.Text = "sec"
		'
		'_lblMain_1
		'
		Me._lblMain_1.AutoSize = True
		Me._lblMain_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblMain_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMain_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblMain_1.Location = New System.Drawing.Point(14, 206)
		Me._lblMain_1.Name = "_lblMain_1"
		Me._lblMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMain_1.Size = New System.Drawing.Size(96, 13)
		Me._lblMain_1.TabIndex = 29
		Me._lblMain_1.Text = "TX Time Out Time:"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(11, 7)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(75, 13)
		Me.Label4.TabIndex = 23
		Me.Label4.Text = "Tx Frequency:"
		'
		'_label7_1
		'
		Me._label7_1.AutoSize = True
		Me._label7_1.BackColor = System.Drawing.SystemColors.Control
		Me._label7_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._label7_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._label7_1.Location = New System.Drawing.Point(235, 7)
		Me._label7_1.Name = "_label7_1"
		Me._label7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._label7_1.Size = New System.Drawing.Size(29, 13)
		Me._label7_1.TabIndex = 21
		Me._label7_1.Text = "MHz"
		'
		'rtbTxFreq
		'
		Me.rtbTxFreq.Location = New System.Drawing.Point(155, 4)
		Me.rtbTxFreq.MaxLength = 10
		Me.rtbTxFreq.Name = "rtbTxFreq"
		Me.rtbTxFreq.Size = New System.Drawing.Size(80, 20)
		Me.rtbTxFreq.TabIndex = 0
		Me.rtbTxFreq.Text = ""
		'
		'lblDestID
		'
		Me.lblDestID.AutoSize = True
		Me.lblDestID.Location = New System.Drawing.Point(5, 39)
		Me.lblDestID.Name = "lblDestID"
		Me.lblDestID.Size = New System.Drawing.Size(74, 13)
		Me.lblDestID.TabIndex = 32
		Me.lblDestID.Text = "Destination ID"
		'
		'lblCallType
		'
		Me.lblCallType.AutoSize = True
		Me.lblCallType.Location = New System.Drawing.Point(5, 62)
		Me.lblCallType.Name = "lblCallType"
		Me.lblCallType.Size = New System.Drawing.Size(51, 13)
		Me.lblCallType.TabIndex = 30
		Me.lblCallType.Text = "Call Type"
		'
		'lblTX_RAN
		'
		Me.lblTX_RAN.AutoSize = True
		Me.lblTX_RAN.Location = New System.Drawing.Point(7, 13)
		Me.lblTX_RAN.Name = "lblTX_RAN"
		Me.lblTX_RAN.Size = New System.Drawing.Size(47, 13)
		Me.lblTX_RAN.TabIndex = 0
		Me.lblTX_RAN.Text = "TX RAN"
		'
		'cmbCallType
		'
		Me.cmbCallType.FormattingEnabled = True
		Me.cmbCallType.Items.AddRange(New Object(){"Off", "Individual", "Group"})
		Me.cmbCallType.Location = New System.Drawing.Point(148, 59)
		Me.cmbCallType.Name = "cmbCallType"
		Me.cmbCallType.Size = New System.Drawing.Size(75, 21)
		Me.cmbCallType.TabIndex = 2
		'
		'rtbDestID
		'
		Me.rtbDestID.Location = New System.Drawing.Point(148, 36)
		Me.rtbDestID.MaxLength = 5
		Me.rtbDestID.Name = "rtbDestID"
		Me.rtbDestID.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbDestID.Size = New System.Drawing.Size(50, 20)
		Me.rtbDestID.TabIndex = 1
		Me.rtbDestID.Tag = "I|1|65519|"
		Me.rtbDestID.Text = "1"
		'
		'rtbTXRAN
		'
		Me.rtbTXRAN.AccessibleName = "TX RAN"
		Me.rtbTXRAN.Location = New System.Drawing.Point(148, 10)
		Me.rtbTXRAN.MaxLength = 2
		Me.rtbTXRAN.Name = "rtbTXRAN"
		Me.rtbTXRAN.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbTXRAN.Size = New System.Drawing.Size(50, 20)
		Me.rtbTXRAN.TabIndex = 1
		Me.rtbTXRAN.Tag = "I|0|63|"
		Me.rtbTXRAN.Text = "0"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(11, 9)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(76, 13)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "Rx Frequency:"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(239, 9)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(29, 13)
		Me.Label8.TabIndex = 16
		Me.Label8.Text = "MHz"
		'
		'rtbRxFreq
		'
		Me.rtbRxFreq.Location = New System.Drawing.Point(153, 6)
		Me.rtbRxFreq.MaxLength = 10
		Me.rtbRxFreq.Name = "rtbRxFreq"
		Me.rtbRxFreq.Size = New System.Drawing.Size(80, 20)
		Me.rtbRxFreq.TabIndex = 0
		Me.rtbRxFreq.Text = ""
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(5, 4)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(138, 29)
		Me.Label5.TabIndex = 17
		Me.Label5.Text = "Rx Quiet Call (QC) and Digital Quiet Call (DQC):"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(9, 190)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(97, 13)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "Squelch Tightener:"
		'
		'cmbRxScc
		'
		Me.cmbRxScc.BackColor = System.Drawing.SystemColors.Window
		Me.cmbRxScc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbRxScc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbRxScc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRxScc.Items.AddRange(New Object(){"00 None", "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", "DQC 051", "DQC 053", "DQC 054", "DQC 065", "DQC 071", "DQC 072", "DQC 073", "DQC 074", "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"})
		Me.cmbRxScc.Location = New System.Drawing.Point(157, 9)
		Me.cmbRxScc.Name = "cmbRxScc"
		Me.cmbRxScc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbRxScc.Size = New System.Drawing.Size(85, 21)
		Me.cmbRxScc.TabIndex = 0
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(245, 12)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(20, 13)
		Me.Label12.TabIndex = 25
		Me.Label12.Text = "Hz"
		'
		'chkQCDecodePol
		'
		Me.chkQCDecodePol.AutoSize = True
		Me.chkQCDecodePol.BackColor = System.Drawing.SystemColors.Control
		Me.chkQCDecodePol.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkQCDecodePol.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkQCDecodePol.Location = New System.Drawing.Point(8, 44)
		Me.chkQCDecodePol.Name = "chkQCDecodePol"
		Me.chkQCDecodePol.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkQCDecodePol.Size = New System.Drawing.Size(157, 17)
		Me.chkQCDecodePol.TabIndex = 1
		Me.chkQCDecodePol.Text = "DQC Decode Polarity Invert"
		Me.chkQCDecodePol.UseVisualStyleBackColor = False
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Location = New System.Drawing.Point(5, 108)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(73, 13)
		Me.Label10.TabIndex = 38
		Me.Label10.Text = "Squelch Type"
		'
		'cmbSQType
		'
		Me.cmbSQType.FormattingEnabled = True
		Me.cmbSQType.Items.AddRange(New Object(){"Off", "RAN", "ID", "RAN + ID"})
		Me.cmbSQType.Location = New System.Drawing.Point(157, 106)
		Me.cmbSQType.Name = "cmbSQType"
		Me.cmbSQType.Size = New System.Drawing.Size(75, 21)
		Me.cmbSQType.TabIndex = 2
		'
		'lblRXRan
		'
		Me.lblRXRan.AutoSize = True
		Me.lblRXRan.Location = New System.Drawing.Point(5, 5)
		Me.lblRXRan.Name = "lblRXRan"
		Me.lblRXRan.Size = New System.Drawing.Size(48, 13)
		Me.lblRXRan.TabIndex = 35
		Me.lblRXRan.Text = "RX RAN"
		'
		'rtbRXGroupVoice
		'
		Me.rtbRXGroupVoice.AccessibleName = "RX Group Call"
		Me.rtbRXGroupVoice.Location = New System.Drawing.Point(157, 64)
		Me.rtbRXGroupVoice.MaxLength = 5
		Me.rtbRXGroupVoice.Name = "rtbRXGroupVoice"
		Me.rtbRXGroupVoice.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbRXGroupVoice.Size = New System.Drawing.Size(50, 20)
		Me.rtbRXGroupVoice.TabIndex = 1
		Me.rtbRXGroupVoice.Tag = "I|1|65519|"
		Me.rtbRXGroupVoice.Text = "1"
		'
		'rtbRXRAN
		'
		Me.rtbRXRAN.Location = New System.Drawing.Point(157, 2)
		Me.rtbRXRAN.MaxLength = 2
		Me.rtbRXRAN.Name = "rtbRXRAN"
		Me.rtbRXRAN.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbRXRAN.Size = New System.Drawing.Size(50, 20)
		Me.rtbRXRAN.TabIndex = 0
		Me.rtbRXRAN.Tag = "I|0|63|"
		Me.rtbRXRAN.Text = "0"
		'
		'cmdDone
		'
		Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDone.Location = New System.Drawing.Point(264, 346)
		Me.cmdDone.Name = "cmdDone"
		Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDone.Size = New System.Drawing.Size(81, 22)
		Me.cmdDone.TabIndex = 6
		Me.cmdDone.Text = "&OK"
		Me.cmdDone.UseVisualStyleBackColor = False
		'
		'lblRxFrqTable
		'
		Me.lblRxFrqTable.AutoSize = True
		Me.lblRxFrqTable.BackColor = System.Drawing.SystemColors.Control
		Me.lblRxFrqTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRxFrqTable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRxFrqTable.Location = New System.Drawing.Point(9, 23)
		Me.lblRxFrqTable.Name = "lblRxFrqTable"
		Me.lblRxFrqTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRxFrqTable.Size = New System.Drawing.Size(97, 13)
		Me.lblRxFrqTable.TabIndex = 24
		Me.lblRxFrqTable.Text = "Frequency Table #"
		'
		'lblCustID
		'
		Me.lblCustID.AutoSize = True
		Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
		Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCustID.Location = New System.Drawing.Point(312, 4)
		Me.lblCustID.Name = "lblCustID"
		Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCustID.Size = New System.Drawing.Size(68, 13)
		Me.lblCustID.TabIndex = 14
		Me.lblCustID.Text = "Customer ID:"
		'
		'lblModel
		'
		Me.lblModel.AutoSize = True
		Me.lblModel.BackColor = System.Drawing.SystemColors.Control
		Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModel.Location = New System.Drawing.Point(9, 4)
		Me.lblModel.Name = "lblModel"
		Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModel.Size = New System.Drawing.Size(39, 13)
		Me.lblModel.TabIndex = 13
		Me.lblModel.Text = "Model:"
		'
		'rbDigitalNarrow
		'
		Me.rbDigitalNarrow.AutoSize = True
		Me.rbDigitalNarrow.BackColor = System.Drawing.SystemColors.Control
		Me.rbDigitalNarrow.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbDigitalNarrow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbDigitalNarrow.Location = New System.Drawing.Point(128, 9)
		Me.rbDigitalNarrow.Name = "rbDigitalNarrow"
		Me.rbDigitalNarrow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbDigitalNarrow.Size = New System.Drawing.Size(115, 17)
		Me.rbDigitalNarrow.TabIndex = 2
		Me.rbDigitalNarrow.TabStop = True
		Me.rbDigitalNarrow.Text = "Digital Narrowband"
		Me.rbDigitalNarrow.UseVisualStyleBackColor = False
		'
		'rbNarrow
		'
		Me.rbNarrow.AutoSize = True
		Me.rbNarrow.BackColor = System.Drawing.SystemColors.Control
		Me.rbNarrow.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbNarrow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbNarrow.Location = New System.Drawing.Point(12, 28)
		Me.rbNarrow.Name = "rbNarrow"
		Me.rbNarrow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbNarrow.Size = New System.Drawing.Size(83, 17)
		Me.rbNarrow.TabIndex = 1
		Me.rbNarrow.TabStop = True
		Me.rbNarrow.Text = "Narrowband"
		Me.rbNarrow.UseVisualStyleBackColor = False
		'
		'rbSuperNarrow
		'
		Me.rbSuperNarrow.AutoSize = True
		Me.rbSuperNarrow.BackColor = System.Drawing.SystemColors.Control
		Me.rbSuperNarrow.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbSuperNarrow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbSuperNarrow.Location = New System.Drawing.Point(128, 28)
		Me.rbSuperNarrow.Name = "rbSuperNarrow"
		Me.rbSuperNarrow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbSuperNarrow.Size = New System.Drawing.Size(146, 17)
		Me.rbSuperNarrow.TabIndex = 3
		Me.rbSuperNarrow.TabStop = True
		Me.rbSuperNarrow.Text = "Digital Super Narrowband"
		Me.rbSuperNarrow.UseVisualStyleBackColor = False
		'
		'rbWideband
		'
		Me.rbWideband.AutoSize = True
		Me.rbWideband.BackColor = System.Drawing.SystemColors.Control
		Me.rbWideband.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbWideband.ForeColor = System.Drawing.SystemColors.ControlText
		Me.rbWideband.Location = New System.Drawing.Point(12, 9)
		Me.rbWideband.Name = "rbWideband"
		Me.rbWideband.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbWideband.Size = New System.Drawing.Size(74, 17)
		Me.rbWideband.TabIndex = 0
		Me.rbWideband.TabStop = True
		Me.rbWideband.Text = "Wideband"
		Me.rbWideband.UseVisualStyleBackColor = False
		'
		'pnlRX
		'
		Me.pnlRX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlRX.Controls.Add(Me.Label3)
		Me.pnlRX.Controls.Add(Me.Label8)
		Me.pnlRX.Controls.Add(Me.rtbRxFreq)
		Me.pnlRX.Controls.Add(Me.flpRX)
		Me.pnlRX.Controls.Add(Me.Label2)
		Me.pnlRX.Controls.Add(Me.cmbSquelch)
		Me.pnlRX.Location = New System.Drawing.Point(15, 114)
		Me.pnlRX.Name = "pnlRX"
		Me.pnlRX.Size = New System.Drawing.Size(282, 214)
		Me.pnlRX.TabIndex = 2
		'
		'flpRX
		'
		Me.flpRX.Controls.Add(Me.pnlRXAnalog)
		Me.flpRX.Controls.Add(Me.pnlRX_DMR)
		Me.flpRX.Controls.Add(Me.pnlRXDigital)
		Me.flpRX.Location = New System.Drawing.Point(3, 29)
		Me.flpRX.Name = "flpRX"
		Me.flpRX.Size = New System.Drawing.Size(276, 158)
		Me.flpRX.TabIndex = 1
		'
		'pnlRXAnalog
		'
		Me.pnlRXAnalog.Controls.Add(Me.lblPQC)
		Me.pnlRXAnalog.Controls.Add(Me.Label5)
		Me.pnlRXAnalog.Controls.Add(Me.chkQCDecodePol)
		Me.pnlRXAnalog.Controls.Add(Me.Label12)
		Me.pnlRXAnalog.Controls.Add(Me.cmbRxScc)
		Me.pnlRXAnalog.Location = New System.Drawing.Point(3, 3)
		Me.pnlRXAnalog.Name = "pnlRXAnalog"
		Me.pnlRXAnalog.Size = New System.Drawing.Size(270, 121)
		Me.pnlRXAnalog.TabIndex = 1
		'
		'lblPQC
		'
		Me.lblPQC.AccessibleDescription = "Paging Quiet Call Decode"
		Me.lblPQC.AutoSize = True
		Me.lblPQC.Location = New System.Drawing.Point(5, 73)
		Me.lblPQC.Name = "lblPQC"
		Me.lblPQC.Size = New System.Drawing.Size(132, 13)
		Me.lblPQC.TabIndex = 2
		Me.lblPQC.Text = "Paging Quiet Call Decode "
		'
		'pnlRX_DMR
		'
		Me.pnlRX_DMR.Controls.Add(Me.cmbRX_ColorCode)
		Me.pnlRX_DMR.Controls.Add(Me.chkDMR_RingToneEnable)
		Me.pnlRX_DMR.Controls.Add(Me.chkDMR_AllCall)
		Me.pnlRX_DMR.Controls.Add(Me.lblDMR_SQType)
		Me.pnlRX_DMR.Controls.Add(Me.chkDMR_GroupCall)
		Me.pnlRX_DMR.Controls.Add(Me.lblRX_ColorCode)
		Me.pnlRX_DMR.Controls.Add(Me.cmbDMR_SQType)
		Me.pnlRX_DMR.Controls.Add(Me.chkDMR_Transpond)
		Me.pnlRX_DMR.Controls.Add(Me.rtbDMR_RXGroupVoice)
		Me.pnlRX_DMR.Location = New System.Drawing.Point(3, 130)
		Me.pnlRX_DMR.Name = "pnlRX_DMR"
		Me.pnlRX_DMR.Size = New System.Drawing.Size(270, 135)
		Me.pnlRX_DMR.TabIndex = 39
		'
		'cmbRX_ColorCode
		'
		Me.cmbRX_ColorCode.FormattingEnabled = True
		Me.cmbRX_ColorCode.Items.AddRange(New Object(){"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
		Me.cmbRX_ColorCode.Location = New System.Drawing.Point(157, 3)
		Me.cmbRX_ColorCode.Name = "cmbRX_ColorCode"
		Me.cmbRX_ColorCode.Size = New System.Drawing.Size(75, 21)
		Me.cmbRX_ColorCode.TabIndex = 57
		'
		'chkDMR_RingToneEnable
		'
		Me.chkDMR_RingToneEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkDMR_RingToneEnable.AutoSize = True
		Me.chkDMR_RingToneEnable.BackColor = System.Drawing.SystemColors.Control
		Me.chkDMR_RingToneEnable.Checked = True
		Me.chkDMR_RingToneEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDMR_RingToneEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDMR_RingToneEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDMR_RingToneEnable.Location = New System.Drawing.Point(13, 46)
		Me.chkDMR_RingToneEnable.Name = "chkDMR_RingToneEnable"
		Me.chkDMR_RingToneEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDMR_RingToneEnable.Size = New System.Drawing.Size(112, 17)
		Me.chkDMR_RingToneEnable.TabIndex = 51
		Me.chkDMR_RingToneEnable.Text = "Ring Tone Enable"
		Me.chkDMR_RingToneEnable.UseVisualStyleBackColor = False
		'
		'chkDMR_AllCall
		'
		Me.chkDMR_AllCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkDMR_AllCall.AutoSize = True
		Me.chkDMR_AllCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkDMR_AllCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDMR_AllCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDMR_AllCall.Location = New System.Drawing.Point(13, 88)
		Me.chkDMR_AllCall.Name = "chkDMR_AllCall"
		Me.chkDMR_AllCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDMR_AllCall.Size = New System.Drawing.Size(57, 17)
		Me.chkDMR_AllCall.TabIndex = 54
		Me.chkDMR_AllCall.Text = "All Call"
		Me.chkDMR_AllCall.UseVisualStyleBackColor = False
		'
		'lblDMR_SQType
		'
		Me.lblDMR_SQType.AutoSize = True
		Me.lblDMR_SQType.Location = New System.Drawing.Point(10, 109)
		Me.lblDMR_SQType.Name = "lblDMR_SQType"
		Me.lblDMR_SQType.Size = New System.Drawing.Size(73, 13)
		Me.lblDMR_SQType.TabIndex = 50
		Me.lblDMR_SQType.Text = "Squelch Type"
		'
		'chkDMR_GroupCall
		'
		Me.chkDMR_GroupCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkDMR_GroupCall.AutoSize = True
		Me.chkDMR_GroupCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkDMR_GroupCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDMR_GroupCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDMR_GroupCall.Location = New System.Drawing.Point(13, 67)
		Me.chkDMR_GroupCall.Name = "chkDMR_GroupCall"
		Me.chkDMR_GroupCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDMR_GroupCall.Size = New System.Drawing.Size(93, 17)
		Me.chkDMR_GroupCall.TabIndex = 53
		Me.chkDMR_GroupCall.Text = "RX Group Call"
		Me.chkDMR_GroupCall.UseVisualStyleBackColor = False
		'
		'lblRX_ColorCode
		'
		Me.lblRX_ColorCode.AutoSize = True
		Me.lblRX_ColorCode.Location = New System.Drawing.Point(10, 6)
		Me.lblRX_ColorCode.Name = "lblRX_ColorCode"
		Me.lblRX_ColorCode.Size = New System.Drawing.Size(77, 13)
		Me.lblRX_ColorCode.TabIndex = 49
		Me.lblRX_ColorCode.Text = "RX Color Code"
		'
		'cmbDMR_SQType
		'
		Me.cmbDMR_SQType.FormattingEnabled = True
		Me.cmbDMR_SQType.Items.AddRange(New Object(){"Off", "Color Code", "ID", "Color Code+ ID"})
		Me.cmbDMR_SQType.Location = New System.Drawing.Point(162, 107)
		Me.cmbDMR_SQType.Name = "cmbDMR_SQType"
		Me.cmbDMR_SQType.Size = New System.Drawing.Size(99, 21)
		Me.cmbDMR_SQType.TabIndex = 48
		'
		'chkDMR_Transpond
		'
		Me.chkDMR_Transpond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkDMR_Transpond.AutoSize = True
		Me.chkDMR_Transpond.BackColor = System.Drawing.SystemColors.Control
		Me.chkDMR_Transpond.Checked = True
		Me.chkDMR_Transpond.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDMR_Transpond.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDMR_Transpond.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDMR_Transpond.Location = New System.Drawing.Point(13, 25)
		Me.chkDMR_Transpond.Name = "chkDMR_Transpond"
		Me.chkDMR_Transpond.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDMR_Transpond.Size = New System.Drawing.Size(77, 17)
		Me.chkDMR_Transpond.TabIndex = 52
		Me.chkDMR_Transpond.Text = "Transpond"
		Me.chkDMR_Transpond.UseVisualStyleBackColor = False
		'
		'rtbDMR_RXGroupVoice
		'
		Me.rtbDMR_RXGroupVoice.AccessibleName = "RX Group Call"
		Me.rtbDMR_RXGroupVoice.Location = New System.Drawing.Point(162, 65)
		Me.rtbDMR_RXGroupVoice.MaxLength = 8
		Me.rtbDMR_RXGroupVoice.Name = "rtbDMR_RXGroupVoice"
		Me.rtbDMR_RXGroupVoice.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbDMR_RXGroupVoice.Size = New System.Drawing.Size(70, 20)
		Me.rtbDMR_RXGroupVoice.TabIndex = 47
		Me.rtbDMR_RXGroupVoice.Tag = "I|1|16776415|"
		Me.rtbDMR_RXGroupVoice.Text = "1"
		'
		'pnlRXDigital
		'
		Me.pnlRXDigital.Controls.Add(Me.lblNXDN_PS_Mode)
		Me.pnlRXDigital.Controls.Add(Me.cmbNXDN_PS_Mode)
		Me.pnlRXDigital.Controls.Add(Me.chkRingToneEnable)
		Me.pnlRXDigital.Controls.Add(Me.chkAllCall)
		Me.pnlRXDigital.Controls.Add(Me.Label10)
		Me.pnlRXDigital.Controls.Add(Me.chkGroupCall)
		Me.pnlRXDigital.Controls.Add(Me.lblRXRan)
		Me.pnlRXDigital.Controls.Add(Me.cmbSQType)
		Me.pnlRXDigital.Controls.Add(Me.chkTranspond)
		Me.pnlRXDigital.Controls.Add(Me.rtbRXRAN)
		Me.pnlRXDigital.Controls.Add(Me.rtbRXGroupVoice)
		Me.pnlRXDigital.Location = New System.Drawing.Point(3, 271)
		Me.pnlRXDigital.Name = "pnlRXDigital"
		Me.pnlRXDigital.Size = New System.Drawing.Size(270, 154)
		Me.pnlRXDigital.TabIndex = 35
		'
		'lblNXDN_PS_Mode
		'
		Me.lblNXDN_PS_Mode.AutoSize = True
		Me.lblNXDN_PS_Mode.Location = New System.Drawing.Point(5, 131)
		Me.lblNXDN_PS_Mode.Name = "lblNXDN_PS_Mode"
		Me.lblNXDN_PS_Mode.Size = New System.Drawing.Size(141, 13)
		Me.lblNXDN_PS_Mode.TabIndex = 45
		Me.lblNXDN_PS_Mode.Text = "Receiver Power Save Mode"
		'
		'cmbNXDN_PS_Mode
		'
		Me.cmbNXDN_PS_Mode.FormattingEnabled = True
		Me.cmbNXDN_PS_Mode.Items.AddRange(New Object(){"On with Sync", "Always On"})
		Me.cmbNXDN_PS_Mode.Location = New System.Drawing.Point(157, 129)
		Me.cmbNXDN_PS_Mode.Name = "cmbNXDN_PS_Mode"
		Me.cmbNXDN_PS_Mode.Size = New System.Drawing.Size(99, 21)
		Me.cmbNXDN_PS_Mode.TabIndex = 44
		Me.cmbNXDN_PS_Mode.Text = "On with Sync"
		'
		'chkRingToneEnable
		'
		Me.chkRingToneEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkRingToneEnable.AutoSize = True
		Me.chkRingToneEnable.BackColor = System.Drawing.SystemColors.Control
		Me.chkRingToneEnable.Checked = True
		Me.chkRingToneEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkRingToneEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRingToneEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRingToneEnable.Location = New System.Drawing.Point(8, 45)
		Me.chkRingToneEnable.Name = "chkRingToneEnable"
		Me.chkRingToneEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRingToneEnable.Size = New System.Drawing.Size(112, 17)
		Me.chkRingToneEnable.TabIndex = 40
		Me.chkRingToneEnable.Text = "Ring Tone Enable"
		Me.chkRingToneEnable.UseVisualStyleBackColor = False
		'
		'chkAllCall
		'
		Me.chkAllCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkAllCall.AutoSize = True
		Me.chkAllCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkAllCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAllCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAllCall.Location = New System.Drawing.Point(8, 87)
		Me.chkAllCall.Name = "chkAllCall"
		Me.chkAllCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAllCall.Size = New System.Drawing.Size(57, 17)
		Me.chkAllCall.TabIndex = 43
		Me.chkAllCall.Text = "All Call"
		Me.chkAllCall.UseVisualStyleBackColor = False
		'
		'chkGroupCall
		'
		Me.chkGroupCall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkGroupCall.AutoSize = True
		Me.chkGroupCall.BackColor = System.Drawing.SystemColors.Control
		Me.chkGroupCall.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGroupCall.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGroupCall.Location = New System.Drawing.Point(8, 66)
		Me.chkGroupCall.Name = "chkGroupCall"
		Me.chkGroupCall.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGroupCall.Size = New System.Drawing.Size(93, 17)
		Me.chkGroupCall.TabIndex = 42
		Me.chkGroupCall.Text = "RX Group Call"
		Me.chkGroupCall.UseVisualStyleBackColor = False
		'
		'chkTranspond
		'
		Me.chkTranspond.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.chkTranspond.AutoSize = True
		Me.chkTranspond.BackColor = System.Drawing.SystemColors.Control
		Me.chkTranspond.Checked = True
		Me.chkTranspond.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkTranspond.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTranspond.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTranspond.Location = New System.Drawing.Point(8, 24)
		Me.chkTranspond.Name = "chkTranspond"
		Me.chkTranspond.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTranspond.Size = New System.Drawing.Size(77, 17)
		Me.chkTranspond.TabIndex = 41
		Me.chkTranspond.Text = "Transpond"
		Me.chkTranspond.UseVisualStyleBackColor = False
		'
		'lblRX
		'
		Me.lblRX.AutoSize = True
		Me.lblRX.Location = New System.Drawing.Point(23, 107)
		Me.lblRX.Name = "lblRX"
		Me.lblRX.Size = New System.Drawing.Size(50, 13)
		Me.lblRX.TabIndex = 34
		Me.lblRX.Text = "Receiver"
		'
		'pnlTX
		'
		Me.pnlTX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlTX.Controls.Add(Me.flpTX)
		Me.pnlTX.Controls.Add(Me.rtbTXTimeOut)
		Me.pnlTX.Controls.Add(Me.rtbTxFreq)
		Me.pnlTX.Controls.Add(Me._label7_1)
		Me.pnlTX.Controls.Add(Me._LblUOM_1)
		Me.pnlTX.Controls.Add(Me.Label4)
		Me.pnlTX.Controls.Add(Me._lblMain_1)
		Me.pnlTX.Location = New System.Drawing.Point(314, 110)
		Me.pnlTX.Name = "pnlTX"
		Me.pnlTX.Size = New System.Drawing.Size(282, 230)
		Me.pnlTX.TabIndex = 4
		'
		'flpTX
		'
		Me.flpTX.Controls.Add(Me.pnlTXAnalog)
		Me.flpTX.Controls.Add(Me.pnlTX_DMR)
		Me.flpTX.Controls.Add(Me.pnlTXDigital)
		Me.flpTX.Location = New System.Drawing.Point(2, 25)
		Me.flpTX.Name = "flpTX"
		Me.flpTX.Size = New System.Drawing.Size(276, 175)
		Me.flpTX.TabIndex = 1
		'
		'pnlTX_DMR
		'
		Me.pnlTX_DMR.Controls.Add(Me.cmbTX_ColorCode)
		Me.pnlTX_DMR.Controls.Add(Me.Label9)
		Me.pnlTX_DMR.Controls.Add(Me.lblTX_ColorCode)
		Me.pnlTX_DMR.Controls.Add(Me.Label14)
		Me.pnlTX_DMR.Controls.Add(Me.rtbDMR_DestID)
		Me.pnlTX_DMR.Controls.Add(Me.cmbDMR_CallType)
		Me.pnlTX_DMR.Location = New System.Drawing.Point(3, 183)
		Me.pnlTX_DMR.Name = "pnlTX_DMR"
		Me.pnlTX_DMR.Size = New System.Drawing.Size(270, 83)
		Me.pnlTX_DMR.TabIndex = 39
		'
		'cmbTX_ColorCode
		'
		Me.cmbTX_ColorCode.FormattingEnabled = True
		Me.cmbTX_ColorCode.Items.AddRange(New Object(){"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
		Me.cmbTX_ColorCode.Location = New System.Drawing.Point(148, 10)
		Me.cmbTX_ColorCode.Name = "cmbTX_ColorCode"
		Me.cmbTX_ColorCode.Size = New System.Drawing.Size(75, 21)
		Me.cmbTX_ColorCode.TabIndex = 58
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(8, 36)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(74, 13)
		Me.Label9.TabIndex = 32
		Me.Label9.Text = "Destination ID"
		'
		'lblTX_ColorCode
		'
		Me.lblTX_ColorCode.AutoSize = True
		Me.lblTX_ColorCode.Location = New System.Drawing.Point(8, 10)
		Me.lblTX_ColorCode.Name = "lblTX_ColorCode"
		Me.lblTX_ColorCode.Size = New System.Drawing.Size(76, 13)
		Me.lblTX_ColorCode.TabIndex = 0
		Me.lblTX_ColorCode.Text = "TX Color Code"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Location = New System.Drawing.Point(8, 59)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(51, 13)
		Me.Label14.TabIndex = 30
		Me.Label14.Text = "Call Type"
		'
		'rtbDMR_DestID
		'
		Me.rtbDMR_DestID.AccessibleName = "Destination ID"
		Me.rtbDMR_DestID.Location = New System.Drawing.Point(148, 36)
		Me.rtbDMR_DestID.MaxLength = 8
		Me.rtbDMR_DestID.Name = "rtbDMR_DestID"
		Me.rtbDMR_DestID.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbDMR_DestID.Size = New System.Drawing.Size(75, 20)
		Me.rtbDMR_DestID.TabIndex = 1
		Me.rtbDMR_DestID.Tag = "I|1|16776415|"
		Me.rtbDMR_DestID.Text = "1"
		'
		'cmbDMR_CallType
		'
		Me.cmbDMR_CallType.FormattingEnabled = True
		Me.cmbDMR_CallType.Items.AddRange(New Object(){"All Call", "Group Call", "Private Call"})
		Me.cmbDMR_CallType.Location = New System.Drawing.Point(148, 59)
		Me.cmbDMR_CallType.Name = "cmbDMR_CallType"
		Me.cmbDMR_CallType.Size = New System.Drawing.Size(75, 21)
		Me.cmbDMR_CallType.TabIndex = 2
		'
		'pnlTXDigital
		'
		Me.pnlTXDigital.Controls.Add(Me.lblDestID)
		Me.pnlTXDigital.Controls.Add(Me.lblTX_RAN)
		Me.pnlTXDigital.Controls.Add(Me.lblCallType)
		Me.pnlTXDigital.Controls.Add(Me.rtbTXRAN)
		Me.pnlTXDigital.Controls.Add(Me.rtbDestID)
		Me.pnlTXDigital.Controls.Add(Me.cmbCallType)
		Me.pnlTXDigital.Location = New System.Drawing.Point(3, 272)
		Me.pnlTXDigital.Name = "pnlTXDigital"
		Me.pnlTXDigital.Size = New System.Drawing.Size(270, 94)
		Me.pnlTXDigital.TabIndex = 0
		'
		'chkRepeaterMode
		'
		Me.chkRepeaterMode.AutoSize = True
		Me.chkRepeaterMode.Location = New System.Drawing.Point(7, 9)
		Me.chkRepeaterMode.Name = "chkRepeaterMode"
		Me.chkRepeaterMode.Size = New System.Drawing.Size(100, 17)
		Me.chkRepeaterMode.TabIndex = 60
		Me.chkRepeaterMode.Text = "Repeater Mode"
		Me.chkRepeaterMode.UseVisualStyleBackColor = True
		'
		'lblTX
		'
		Me.lblTX.AutoSize = True
		Me.lblTX.Location = New System.Drawing.Point(324, 105)
		Me.lblTX.Name = "lblTX"
		Me.lblTX.Size = New System.Drawing.Size(59, 13)
		Me.lblTX.TabIndex = 36
		Me.lblTX.Text = "Transmitter"
		'
		'pnlBandwidth
		'
		Me.pnlBandwidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pnlBandwidth.Controls.Add(Me.rbWideband)
		Me.pnlBandwidth.Controls.Add(Me.rbNarrow)
		Me.pnlBandwidth.Controls.Add(Me.rbDigitalNarrow)
		Me.pnlBandwidth.Controls.Add(Me.rbSuperNarrow)
		Me.pnlBandwidth.Location = New System.Drawing.Point(15, 49)
		Me.pnlBandwidth.Name = "pnlBandwidth"
		Me.pnlBandwidth.Size = New System.Drawing.Size(282, 55)
		Me.pnlBandwidth.TabIndex = 1
		'
		'lblBandwidth
		'
		Me.lblBandwidth.AutoSize = True
		Me.lblBandwidth.Location = New System.Drawing.Point(23, 43)
		Me.lblBandwidth.Name = "lblBandwidth"
		Me.lblBandwidth.Size = New System.Drawing.Size(57, 13)
		Me.lblBandwidth.TabIndex = 38
		Me.lblBandwidth.Text = "Bandwidth"
		'
		'flpGeneral
		'
		Me.flpGeneral.Controls.Add(Me.pnlDMR)
		Me.flpGeneral.Controls.Add(Me.pnlAnalog)
		Me.flpGeneral.Location = New System.Drawing.Point(315, 17)
		Me.flpGeneral.Name = "flpGeneral"
		Me.flpGeneral.Size = New System.Drawing.Size(281, 87)
		Me.flpGeneral.TabIndex = 60
		'
		'pnlDMR
		'
		Me.pnlDMR.Controls.Add(Me.pnlRepeater)
		Me.pnlDMR.Controls.Add(Me.lblSlotSelection)
		Me.pnlDMR.Controls.Add(Me.cmbSlotSelection)
		Me.pnlDMR.Controls.Add(Me.pnlTDMAMode)
		Me.pnlDMR.Location = New System.Drawing.Point(3, 3)
		Me.pnlDMR.Name = "pnlDMR"
		Me.pnlDMR.Size = New System.Drawing.Size(275, 84)
		Me.pnlDMR.TabIndex = 1
		'
		'pnlRepeater
		'
		Me.pnlRepeater.Controls.Add(Me.chkRepeaterMode)
		Me.pnlRepeater.Controls.Add(Me.lblRepeaterAddress)
		Me.pnlRepeater.Controls.Add(Me.rtbRepeaterAddress)
		Me.pnlRepeater.Location = New System.Drawing.Point(2, 23)
		Me.pnlRepeater.Name = "pnlRepeater"
		Me.pnlRepeater.Size = New System.Drawing.Size(272, 33)
		Me.pnlRepeater.TabIndex = 61
		'
		'lblRepeaterAddress
		'
		Me.lblRepeaterAddress.AutoSize = True
		Me.lblRepeaterAddress.Location = New System.Drawing.Point(30, 30)
		Me.lblRepeaterAddress.Name = "lblRepeaterAddress"
		Me.lblRepeaterAddress.Size = New System.Drawing.Size(156, 13)
		Me.lblRepeaterAddress.TabIndex = 64
		Me.lblRepeaterAddress.Text = "Base Station (repeater) Address"
		Me.lblRepeaterAddress.Visible = False
		'
		'rtbRepeaterAddress
		'
		Me.rtbRepeaterAddress.AccessibleName = "Base Station (repeater) Address"
		Me.rtbRepeaterAddress.Location = New System.Drawing.Point(198, 27)
		Me.rtbRepeaterAddress.MaxLength = 8
		Me.rtbRepeaterAddress.Name = "rtbRepeaterAddress"
		Me.rtbRepeaterAddress.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
		Me.rtbRepeaterAddress.Size = New System.Drawing.Size(59, 20)
		Me.rtbRepeaterAddress.TabIndex = 63
		Me.rtbRepeaterAddress.Tag = "I|1|16776415|"
		Me.rtbRepeaterAddress.Text = "16776415"
		Me.rtbRepeaterAddress.Visible = False
		'
		'lblSlotSelection
		'
		Me.lblSlotSelection.AutoSize = True
		Me.lblSlotSelection.Location = New System.Drawing.Point(11, 2)
		Me.lblSlotSelection.Name = "lblSlotSelection"
		Me.lblSlotSelection.Size = New System.Drawing.Size(51, 13)
		Me.lblSlotSelection.TabIndex = 62
		Me.lblSlotSelection.Text = "Time Slot"
		'
		'cmbSlotSelection
		'
		Me.cmbSlotSelection.FormattingEnabled = True
		Me.cmbSlotSelection.Items.AddRange(New Object(){"1", "2"})
		Me.cmbSlotSelection.Location = New System.Drawing.Point(208, 0)
		Me.cmbSlotSelection.Name = "cmbSlotSelection"
		Me.cmbSlotSelection.Size = New System.Drawing.Size(59, 21)
		Me.cmbSlotSelection.TabIndex = 61
		'
		'pnlTDMAMode
		'
		Me.pnlTDMAMode.Controls.Add(Me.cmbTDMAMode)
		Me.pnlTDMAMode.Controls.Add(Me.lblTDMAMode)
		Me.pnlTDMAMode.Location = New System.Drawing.Point(3, 55)
		Me.pnlTDMAMode.Name = "pnlTDMAMode"
		Me.pnlTDMAMode.Size = New System.Drawing.Size(270, 29)
		Me.pnlTDMAMode.TabIndex = 602
		'
		'cmbTDMAMode
		'
		Me.cmbTDMAMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTDMAMode.FormattingEnabled = True
		Me.cmbTDMAMode.Items.AddRange(New Object(){"TDMA Off", "TDMA On"})
		Me.cmbTDMAMode.Location = New System.Drawing.Point(170, 5)
		Me.cmbTDMAMode.Name = "cmbTDMAMode"
		Me.cmbTDMAMode.Size = New System.Drawing.Size(94, 21)
		Me.cmbTDMAMode.TabIndex = 1
		'
		'lblTDMAMode
		'
		Me.lblTDMAMode.AutoSize = True
		Me.lblTDMAMode.Location = New System.Drawing.Point(6, 7)
		Me.lblTDMAMode.Name = "lblTDMAMode"
		Me.lblTDMAMode.Size = New System.Drawing.Size(99, 13)
		Me.lblTDMAMode.TabIndex = 0
		Me.lblTDMAMode.Text = "TDMA Direct Mode"
		'
		'pnlAnalog
		'
		Me.pnlAnalog.Controls.Add(Me.chkTxCompanding)
		Me.pnlAnalog.Location = New System.Drawing.Point(3, 93)
		Me.pnlAnalog.Name = "pnlAnalog"
		Me.pnlAnalog.Size = New System.Drawing.Size(272, 29)
		Me.pnlAnalog.TabIndex = 0
		'
		'frmConvChnl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(603, 374)
		Me.Controls.Add(Me.lblBandwidth)
		Me.Controls.Add(Me.pnlBandwidth)
		Me.Controls.Add(Me.lblRX)
		Me.Controls.Add(Me.pnlRX)
		Me.Controls.Add(Me.lblTX)
		Me.Controls.Add(Me.cmbRxFrqTable)
		Me.Controls.Add(Me.cmdDone)
		Me.Controls.Add(Me.lblRxFrqTable)
		Me.Controls.Add(Me.lblCustID)
		Me.Controls.Add(Me.lblModel)
		Me.Controls.Add(Me.pnlTX)
		Me.Controls.Add(Me.flpGeneral)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(210, 200)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmConvChnl"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = " "
		Me.pnlTXAnalog.ResumeLayout(false)
		Me.pnlTXAnalog.PerformLayout
		Me.pnlHighLowPwr.ResumeLayout(false)
		Me.pnlHighLowPwr.PerformLayout
		Me.gbEncodeANI.ResumeLayout(false)
		Me.gbEncodeANI.PerformLayout
		Me.pnlRX.ResumeLayout(false)
		Me.pnlRX.PerformLayout
		Me.flpRX.ResumeLayout(false)
		Me.pnlRXAnalog.ResumeLayout(false)
		Me.pnlRXAnalog.PerformLayout
		Me.pnlRX_DMR.ResumeLayout(false)
		Me.pnlRX_DMR.PerformLayout
		Me.pnlRXDigital.ResumeLayout(false)
		Me.pnlRXDigital.PerformLayout
		Me.pnlTX.ResumeLayout(false)
		Me.pnlTX.PerformLayout
		Me.flpTX.ResumeLayout(false)
		Me.pnlTX_DMR.ResumeLayout(false)
		Me.pnlTX_DMR.PerformLayout
		Me.pnlTXDigital.ResumeLayout(false)
		Me.pnlTXDigital.PerformLayout
		Me.pnlBandwidth.ResumeLayout(false)
		Me.pnlBandwidth.PerformLayout
		Me.flpGeneral.ResumeLayout(false)
		Me.pnlDMR.ResumeLayout(false)
		Me.pnlDMR.PerformLayout
		Me.pnlRepeater.ResumeLayout(false)
		Me.pnlRepeater.PerformLayout
		Me.pnlTDMAMode.ResumeLayout(false)
		Me.pnlTDMAMode.PerformLayout
		Me.pnlAnalog.ResumeLayout(false)
		Me.pnlAnalog.PerformLayout
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
#End Region 
End Class
