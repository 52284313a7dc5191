<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmIDFreqTable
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
	Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents _Label1_33 As System.Windows.Forms.Label
	Public WithEvents _Label1_32 As System.Windows.Forms.Label
	Public WithEvents _Label1_31 As System.Windows.Forms.Label
	Public WithEvents _Label1_30 As System.Windows.Forms.Label
	Public WithEvents _Label1_29 As System.Windows.Forms.Label
	Public WithEvents _Label1_28 As System.Windows.Forms.Label
	Public WithEvents _Label1_27 As System.Windows.Forms.Label
	Public WithEvents _Label1_26 As System.Windows.Forms.Label
	Public WithEvents _Label1_25 As System.Windows.Forms.Label
	Public WithEvents _Label1_24 As System.Windows.Forms.Label
	Public WithEvents _Label1_23 As System.Windows.Forms.Label
	Public WithEvents _Label1_22 As System.Windows.Forms.Label
	Public WithEvents _Label1_21 As System.Windows.Forms.Label
	Public WithEvents _Label1_16 As System.Windows.Forms.Label
	Public WithEvents _Label1_14 As System.Windows.Forms.Label
	Public WithEvents _Label1_13 As System.Windows.Forms.Label
	Public WithEvents _Label1_9 As System.Windows.Forms.Label
	Public WithEvents _Label1_8 As System.Windows.Forms.Label
	Public WithEvents _Label1_7 As System.Windows.Forms.Label
	Public WithEvents _Label1_6 As System.Windows.Forms.Label
	Public WithEvents _Label1_5 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdReset = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me._Label1_33 = New System.Windows.Forms.Label
        Me._Label1_32 = New System.Windows.Forms.Label
        Me._Label1_31 = New System.Windows.Forms.Label
        Me._Label1_30 = New System.Windows.Forms.Label
        Me._Label1_29 = New System.Windows.Forms.Label
        Me._Label1_28 = New System.Windows.Forms.Label
        Me._Label1_27 = New System.Windows.Forms.Label
        Me._Label1_26 = New System.Windows.Forms.Label
        Me._Label1_25 = New System.Windows.Forms.Label
        Me._Label1_24 = New System.Windows.Forms.Label
        Me._Label1_23 = New System.Windows.Forms.Label
        Me._Label1_22 = New System.Windows.Forms.Label
        Me._Label1_21 = New System.Windows.Forms.Label
        Me._Label1_16 = New System.Windows.Forms.Label
        Me._Label1_14 = New System.Windows.Forms.Label
        Me._Label1_13 = New System.Windows.Forms.Label
        Me._Label1_9 = New System.Windows.Forms.Label
        Me._Label1_8 = New System.Windows.Forms.Label
        Me._Label1_7 = New System.Windows.Forms.Label
        Me._Label1_6 = New System.Windows.Forms.Label
        Me._Label1_5 = New System.Windows.Forms.Label
        Me._Label1_4 = New System.Windows.Forms.Label
        Me._Label1_3 = New System.Windows.Forms.Label
        Me._Label1_2 = New System.Windows.Forms.Label
        Me._Label1_1 = New System.Windows.Forms.Label
        Me._Label1_0 = New System.Windows.Forms.Label
        Me.rtbIDCode_0 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_1 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_2 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_3 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_4 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_5 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_6 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_7 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_8 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_9 = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_Repeat = New System.Windows.Forms.RichTextBox
        Me.rtbToneDuration = New System.Windows.Forms.RichTextBox
        Me.rtbLeadDelay = New System.Windows.Forms.RichTextBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.rtbIDCode_A = New System.Windows.Forms.RichTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.rtbIDCode_B = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_C = New System.Windows.Forms.RichTextBox
        Me.rtbIDCode_D = New System.Windows.Forms.RichTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(373, 260)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(65, 25)
        Me.cmdReset.TabIndex = 4
        Me.cmdReset.Text = "&Reset"
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(205, 311)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(65, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        '_Label1_33
        '
        Me._Label1_33.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_33.AutoSize = True
        Me._Label1_33.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_33.Location = New System.Drawing.Point(3, 6)
        Me._Label1_33.Name = "_Label1_33"
        Me._Label1_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_33.Size = New System.Drawing.Size(76, 13)
        Me._Label1_33.TabIndex = 40
        Me._Label1_33.Text = "Lead In Delay:"
        '
        '_Label1_32
        '
        Me._Label1_32.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_32.AutoSize = True
        Me._Label1_32.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_32.Location = New System.Drawing.Point(3, 32)
        Me._Label1_32.Name = "_Label1_32"
        Me._Label1_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_32.Size = New System.Drawing.Size(78, 13)
        Me._Label1_32.TabIndex = 39
        Me._Label1_32.Text = "Tone Duration:"
        '
        '_Label1_31
        '
        Me._Label1_31.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_31.AutoSize = True
        Me._Label1_31.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_31.Location = New System.Drawing.Point(199, 6)
        Me._Label1_31.Name = "_Label1_31"
        Me._Label1_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_31.Size = New System.Drawing.Size(20, 13)
        Me._Label1_31.TabIndex = 37
        Me._Label1_31.Text = "ms"
        Me._Label1_31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_30
        '
        Me._Label1_30.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_30.AutoSize = True
        Me._Label1_30.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_30.Location = New System.Drawing.Point(199, 32)
        Me._Label1_30.Name = "_Label1_30"
        Me._Label1_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_30.Size = New System.Drawing.Size(20, 13)
        Me._Label1_30.TabIndex = 36
        Me._Label1_30.Text = "ms"
        Me._Label1_30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_29
        '
        Me._Label1_29.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_29.AutoSize = True
        Me._Label1_29.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_29.Location = New System.Drawing.Point(144, 32)
        Me._Label1_29.Name = "_Label1_29"
        Me._Label1_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_29.Size = New System.Drawing.Size(20, 13)
        Me._Label1_29.TabIndex = 33
        Me._Label1_29.Text = "Hz"
        Me._Label1_29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_28
        '
        Me._Label1_28.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_28.AutoSize = True
        Me._Label1_28.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_28.Location = New System.Drawing.Point(144, 58)
        Me._Label1_28.Name = "_Label1_28"
        Me._Label1_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_28.Size = New System.Drawing.Size(20, 13)
        Me._Label1_28.TabIndex = 32
        Me._Label1_28.Text = "Hz"
        Me._Label1_28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_27
        '
        Me._Label1_27.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_27.AutoSize = True
        Me._Label1_27.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_27.Location = New System.Drawing.Point(144, 84)
        Me._Label1_27.Name = "_Label1_27"
        Me._Label1_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_27.Size = New System.Drawing.Size(20, 13)
        Me._Label1_27.TabIndex = 31
        Me._Label1_27.Text = "Hz"
        Me._Label1_27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_26
        '
        Me._Label1_26.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_26.AutoSize = True
        Me._Label1_26.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_26.Location = New System.Drawing.Point(144, 110)
        Me._Label1_26.Name = "_Label1_26"
        Me._Label1_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_26.Size = New System.Drawing.Size(20, 13)
        Me._Label1_26.TabIndex = 30
        Me._Label1_26.Text = "Hz"
        Me._Label1_26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_25
        '
        Me._Label1_25.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_25.AutoSize = True
        Me._Label1_25.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_25.Location = New System.Drawing.Point(144, 136)
        Me._Label1_25.Name = "_Label1_25"
        Me._Label1_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_25.Size = New System.Drawing.Size(20, 13)
        Me._Label1_25.TabIndex = 29
        Me._Label1_25.Text = "Hz"
        Me._Label1_25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_24
        '
        Me._Label1_24.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_24.AutoSize = True
        Me._Label1_24.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_24.Location = New System.Drawing.Point(144, 162)
        Me._Label1_24.Name = "_Label1_24"
        Me._Label1_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_24.Size = New System.Drawing.Size(20, 13)
        Me._Label1_24.TabIndex = 28
        Me._Label1_24.Text = "Hz"
        Me._Label1_24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_23
        '
        Me._Label1_23.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_23.AutoSize = True
        Me._Label1_23.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_23.Location = New System.Drawing.Point(144, 188)
        Me._Label1_23.Name = "_Label1_23"
        Me._Label1_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_23.Size = New System.Drawing.Size(20, 13)
        Me._Label1_23.TabIndex = 27
        Me._Label1_23.Text = "Hz"
        Me._Label1_23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_22
        '
        Me._Label1_22.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_22.AutoSize = True
        Me._Label1_22.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_22.Location = New System.Drawing.Point(164, 6)
        Me._Label1_22.Name = "_Label1_22"
        Me._Label1_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_22.Size = New System.Drawing.Size(20, 13)
        Me._Label1_22.TabIndex = 26
        Me._Label1_22.Text = "Hz"
        Me._Label1_22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_21
        '
        Me._Label1_21.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_21.AutoSize = True
        Me._Label1_21.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_21.Location = New System.Drawing.Point(164, 32)
        Me._Label1_21.Name = "_Label1_21"
        Me._Label1_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_21.Size = New System.Drawing.Size(20, 13)
        Me._Label1_21.TabIndex = 25
        Me._Label1_21.Text = "Hz"
        Me._Label1_21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_16
        '
        Me._Label1_16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_16.AutoSize = True
        Me._Label1_16.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_16.Location = New System.Drawing.Point(164, 162)
        Me._Label1_16.Name = "_Label1_16"
        Me._Label1_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_16.Size = New System.Drawing.Size(20, 13)
        Me._Label1_16.TabIndex = 24
        Me._Label1_16.Text = "Hz"
        Me._Label1_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_14
        '
        Me._Label1_14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me._Label1_14.AutoSize = True
        Me._Label1_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_14.Location = New System.Drawing.Point(144, 6)
        Me._Label1_14.Name = "_Label1_14"
        Me._Label1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_14.Size = New System.Drawing.Size(20, 13)
        Me._Label1_14.TabIndex = 23
        Me._Label1_14.Text = "Hz"
        Me._Label1_14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_13
        '
        Me._Label1_13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_13.AutoSize = True
        Me._Label1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_13.Location = New System.Drawing.Point(3, 162)
        Me._Label1_13.Name = "_Label1_13"
        Me._Label1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_13.Size = New System.Drawing.Size(42, 13)
        Me._Label1_13.TabIndex = 21
        Me._Label1_13.Text = "Repeat"
        Me._Label1_13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_9
        '
        Me._Label1_9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_9.AutoSize = True
        Me._Label1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_9.Location = New System.Drawing.Point(3, 32)
        Me._Label1_9.Name = "_Label1_9"
        Me._Label1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_9.Size = New System.Drawing.Size(13, 13)
        Me._Label1_9.TabIndex = 19
        Me._Label1_9.Text = "9"
        Me._Label1_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_8
        '
        Me._Label1_8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_8.AutoSize = True
        Me._Label1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_8.Location = New System.Drawing.Point(3, 6)
        Me._Label1_8.Name = "_Label1_8"
        Me._Label1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_8.Size = New System.Drawing.Size(13, 13)
        Me._Label1_8.TabIndex = 17
        Me._Label1_8.Text = "8"
        Me._Label1_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_7
        '
        Me._Label1_7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_7.AutoSize = True
        Me._Label1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_7.Location = New System.Drawing.Point(3, 188)
        Me._Label1_7.Name = "_Label1_7"
        Me._Label1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_7.Size = New System.Drawing.Size(13, 13)
        Me._Label1_7.TabIndex = 15
        Me._Label1_7.Text = "7"
        Me._Label1_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_6
        '
        Me._Label1_6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_6.AutoSize = True
        Me._Label1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_6.Location = New System.Drawing.Point(3, 162)
        Me._Label1_6.Name = "_Label1_6"
        Me._Label1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_6.Size = New System.Drawing.Size(13, 13)
        Me._Label1_6.TabIndex = 13
        Me._Label1_6.Text = "6"
        Me._Label1_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_5
        '
        Me._Label1_5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_5.AutoSize = True
        Me._Label1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_5.Location = New System.Drawing.Point(3, 136)
        Me._Label1_5.Name = "_Label1_5"
        Me._Label1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_5.Size = New System.Drawing.Size(13, 13)
        Me._Label1_5.TabIndex = 11
        Me._Label1_5.Text = "5"
        Me._Label1_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_4
        '
        Me._Label1_4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_4.AutoSize = True
        Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_4.Location = New System.Drawing.Point(3, 110)
        Me._Label1_4.Name = "_Label1_4"
        Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_4.Size = New System.Drawing.Size(13, 13)
        Me._Label1_4.TabIndex = 9
        Me._Label1_4.Text = "4"
        Me._Label1_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_3
        '
        Me._Label1_3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_3.AutoSize = True
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_3.Location = New System.Drawing.Point(3, 84)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(13, 13)
        Me._Label1_3.TabIndex = 7
        Me._Label1_3.Text = "3"
        Me._Label1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_2
        '
        Me._Label1_2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_2.AutoSize = True
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_2.Location = New System.Drawing.Point(3, 58)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(13, 13)
        Me._Label1_2.TabIndex = 5
        Me._Label1_2.Text = "2"
        Me._Label1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_1
        '
        Me._Label1_1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_1.Location = New System.Drawing.Point(3, 32)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(13, 13)
        Me._Label1_1.TabIndex = 3
        Me._Label1_1.Text = "1"
        Me._Label1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_Label1_0
        '
        Me._Label1_0.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label1_0.Location = New System.Drawing.Point(3, 6)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(13, 13)
        Me._Label1_0.TabIndex = 1
        Me._Label1_0.Text = "0"
        Me._Label1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_0
        '
        Me.rtbIDCode_0.AccessibleName = "ID Code Frequency Table # 0"
        Me.rtbIDCode_0.Location = New System.Drawing.Point(33, 3)
        Me.rtbIDCode_0.MaxLength = 4
        Me.rtbIDCode_0.Name = "rtbIDCode_0"
        Me.rtbIDCode_0.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_0.TabIndex = 0
        Me.rtbIDCode_0.Tag = "D|300|3000|"
        Me.rtbIDCode_0.Text = "0"
        '
        'rtbIDCode_1
        '
        Me.rtbIDCode_1.AccessibleName = "ID Code Frequency Table # 1"
        Me.rtbIDCode_1.Location = New System.Drawing.Point(33, 29)
        Me.rtbIDCode_1.MaxLength = 4
        Me.rtbIDCode_1.Name = "rtbIDCode_1"
        Me.rtbIDCode_1.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_1.TabIndex = 1
        Me.rtbIDCode_1.Tag = "D|300|3000|"
        Me.rtbIDCode_1.Text = "0"
        '
        'rtbIDCode_2
        '
        Me.rtbIDCode_2.AccessibleName = "ID Code Frequency Table # 2"
        Me.rtbIDCode_2.Location = New System.Drawing.Point(33, 55)
        Me.rtbIDCode_2.MaxLength = 4
        Me.rtbIDCode_2.Name = "rtbIDCode_2"
        Me.rtbIDCode_2.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_2.TabIndex = 2
        Me.rtbIDCode_2.Tag = "D|300|3000|"
        Me.rtbIDCode_2.Text = "0"
        '
        'rtbIDCode_3
        '
        Me.rtbIDCode_3.AccessibleName = "ID Code Frequency Table # 3"
        Me.rtbIDCode_3.Location = New System.Drawing.Point(33, 81)
        Me.rtbIDCode_3.MaxLength = 4
        Me.rtbIDCode_3.Name = "rtbIDCode_3"
        Me.rtbIDCode_3.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_3.TabIndex = 3
        Me.rtbIDCode_3.Tag = "D|300|3000|"
        Me.rtbIDCode_3.Text = "0"
        '
        'rtbIDCode_4
        '
        Me.rtbIDCode_4.AccessibleName = "ID Code Frequency Table # 4"
        Me.rtbIDCode_4.Location = New System.Drawing.Point(33, 107)
        Me.rtbIDCode_4.MaxLength = 4
        Me.rtbIDCode_4.Name = "rtbIDCode_4"
        Me.rtbIDCode_4.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_4.TabIndex = 4
        Me.rtbIDCode_4.Tag = "D|300|3000|"
        Me.rtbIDCode_4.Text = "0"
        '
        'rtbIDCode_5
        '
        Me.rtbIDCode_5.AccessibleName = "ID Code Frequency Table # 5"
        Me.rtbIDCode_5.Location = New System.Drawing.Point(33, 133)
        Me.rtbIDCode_5.MaxLength = 4
        Me.rtbIDCode_5.Name = "rtbIDCode_5"
        Me.rtbIDCode_5.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_5.TabIndex = 5
        Me.rtbIDCode_5.Tag = "D|300|3000|"
        Me.rtbIDCode_5.Text = "0"
        '
        'rtbIDCode_6
        '
        Me.rtbIDCode_6.AccessibleName = "ID Code Frequency Table # 6"
        Me.rtbIDCode_6.Location = New System.Drawing.Point(33, 159)
        Me.rtbIDCode_6.MaxLength = 4
        Me.rtbIDCode_6.Name = "rtbIDCode_6"
        Me.rtbIDCode_6.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_6.TabIndex = 6
        Me.rtbIDCode_6.Tag = "D|300|3000|"
        Me.rtbIDCode_6.Text = "0"
        '
        'rtbIDCode_7
        '
        Me.rtbIDCode_7.AccessibleName = "ID Code Frequency Table # 7"
        Me.rtbIDCode_7.Location = New System.Drawing.Point(33, 185)
        Me.rtbIDCode_7.MaxLength = 4
        Me.rtbIDCode_7.Name = "rtbIDCode_7"
        Me.rtbIDCode_7.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_7.TabIndex = 7
        Me.rtbIDCode_7.Tag = "D|300|3000|"
        Me.rtbIDCode_7.Text = "0"
        '
        'rtbIDCode_8
        '
        Me.rtbIDCode_8.AccessibleName = "ID Code Frequency Table # 8"
        Me.rtbIDCode_8.Location = New System.Drawing.Point(53, 3)
        Me.rtbIDCode_8.MaxLength = 4
        Me.rtbIDCode_8.Name = "rtbIDCode_8"
        Me.rtbIDCode_8.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_8.TabIndex = 0
        Me.rtbIDCode_8.Tag = "D|300|3000|"
        Me.rtbIDCode_8.Text = "0"
        '
        'rtbIDCode_9
        '
        Me.rtbIDCode_9.AccessibleName = "ID Code Frequency Table # 9"
        Me.rtbIDCode_9.Location = New System.Drawing.Point(53, 29)
        Me.rtbIDCode_9.MaxLength = 4
        Me.rtbIDCode_9.Name = "rtbIDCode_9"
        Me.rtbIDCode_9.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_9.TabIndex = 1
        Me.rtbIDCode_9.Tag = "D|300|3000|"
        Me.rtbIDCode_9.Text = "0"
        '
        'rtbIDCode_Repeat
        '
        Me.rtbIDCode_Repeat.AccessibleName = "ID Code Frequency Table Repeat"
        Me.rtbIDCode_Repeat.Location = New System.Drawing.Point(53, 159)
        Me.rtbIDCode_Repeat.MaxLength = 4
        Me.rtbIDCode_Repeat.Name = "rtbIDCode_Repeat"
        Me.rtbIDCode_Repeat.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_Repeat.TabIndex = 6
        Me.rtbIDCode_Repeat.Tag = "D|300|3000|"
        Me.rtbIDCode_Repeat.Text = "0"
        '
        'rtbToneDuration
        '
        Me.rtbToneDuration.AccessibleName = "Tone Duration"
        Me.rtbToneDuration.Location = New System.Drawing.Point(87, 29)
        Me.rtbToneDuration.MaxLength = 4
        Me.rtbToneDuration.Name = "rtbToneDuration"
        Me.rtbToneDuration.Size = New System.Drawing.Size(100, 20)
        Me.rtbToneDuration.TabIndex = 1
        Me.rtbToneDuration.Tag = "D|1|1000|"
        Me.rtbToneDuration.Text = "0"
        '
        'rtbLeadDelay
        '
        Me.rtbLeadDelay.AccessibleName = "Lead In Delay"
        Me.rtbLeadDelay.Location = New System.Drawing.Point(87, 3)
        Me.rtbLeadDelay.MaxLength = 4
        Me.rtbLeadDelay.Name = "rtbLeadDelay"
        Me.rtbLeadDelay.Size = New System.Drawing.Size(100, 20)
        Me.rtbLeadDelay.TabIndex = 0
        Me.rtbLeadDelay.Tag = "D|1|8000|"
        Me.rtbLeadDelay.Text = "0"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_0, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_0, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_14, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_29, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_3, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_24, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_26, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_23, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_27, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_28, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_5, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_4, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_6, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_7, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_2, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_6, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_7, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_3, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_4, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbIDCode_5, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me._Label1_25, 2, 5)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(45, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(167, 208)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_21, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_22, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_8, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_8, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_9, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_9, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label10, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_A, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label12, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label13, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_B, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_C, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_D, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label16, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label14, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_13, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbIDCode_Repeat, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me._Label1_16, 2, 6)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(254, 12)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 7
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(187, 179)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(3, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "B"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(164, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Hz"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(164, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Hz"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_A
        '
        Me.rtbIDCode_A.AccessibleName = "ID Code Frequency Table # 7"
        Me.rtbIDCode_A.Location = New System.Drawing.Point(53, 55)
        Me.rtbIDCode_A.MaxLength = 4
        Me.rtbIDCode_A.Name = "rtbIDCode_A"
        Me.rtbIDCode_A.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_A.TabIndex = 2
        Me.rtbIDCode_A.Tag = "D|300|3000|"
        Me.rtbIDCode_A.Text = "0"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(164, 58)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(20, 13)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "Hz"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(3, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "D"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(3, 110)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(14, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "C"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rtbIDCode_B
        '
        Me.rtbIDCode_B.AccessibleName = "ID Code Frequency Table # 3"
        Me.rtbIDCode_B.Location = New System.Drawing.Point(53, 81)
        Me.rtbIDCode_B.MaxLength = 4
        Me.rtbIDCode_B.Name = "rtbIDCode_B"
        Me.rtbIDCode_B.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_B.TabIndex = 3
        Me.rtbIDCode_B.Tag = "D|300|3000|"
        Me.rtbIDCode_B.Text = "0"
        '
        'rtbIDCode_C
        '
        Me.rtbIDCode_C.AccessibleName = "ID Code Frequency Table # 4"
        Me.rtbIDCode_C.Location = New System.Drawing.Point(53, 107)
        Me.rtbIDCode_C.MaxLength = 4
        Me.rtbIDCode_C.Name = "rtbIDCode_C"
        Me.rtbIDCode_C.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_C.TabIndex = 4
        Me.rtbIDCode_C.Tag = "D|300|3000|"
        Me.rtbIDCode_C.Text = "0"
        '
        'rtbIDCode_D
        '
        Me.rtbIDCode_D.AccessibleName = "ID Code Frequency Table # 5"
        Me.rtbIDCode_D.Location = New System.Drawing.Point(53, 133)
        Me.rtbIDCode_D.MaxLength = 4
        Me.rtbIDCode_D.Name = "rtbIDCode_D"
        Me.rtbIDCode_D.Size = New System.Drawing.Size(100, 20)
        Me.rtbIDCode_D.TabIndex = 5
        Me.rtbIDCode_D.Tag = "D|300|3000|"
        Me.rtbIDCode_D.Text = "0"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(164, 136)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(20, 13)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Hz"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(3, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(14, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "A"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel2.Controls.Add(Me._Label1_32, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me._Label1_33, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me._Label1_31, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbToneDuration, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me._Label1_30, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbLeadDelay, 1, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(45, 233)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(222, 52)
        Me.TableLayoutPanel2.TabIndex = 3
        '
        'frmIDFreqTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(473, 348)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel3)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.cmdReset)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIDFreqTable"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ID Code Frequency Table"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rtbIDCode_0 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_4 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_5 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_6 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_7 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_8 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_9 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_Repeat As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbToneDuration As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbLeadDelay As System.Windows.Forms.RichTextBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents rtbIDCode_A As System.Windows.Forms.RichTextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents rtbIDCode_B As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_C As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbIDCode_D As System.Windows.Forms.RichTextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
#End Region
End Class
