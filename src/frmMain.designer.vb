Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me._menuFile_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mfileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mfileSave = New System.Windows.Forms.ToolStripMenuItem
        Me._mFile_3 = New System.Windows.Forms.ToolStripSeparator
        Me.mfilePageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.mfilePrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mfilePrint = New System.Windows.Forms.ToolStripMenuItem
        Me._mFile_5 = New System.Windows.Forms.ToolStripSeparator
        Me.mfileQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileSaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._menuRadio_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mradioRead = New System.Windows.Forms.ToolStripMenuItem
        Me.mradioProgram = New System.Windows.Forms.ToolStripMenuItem
        Me._mRadio_3 = New System.Windows.Forms.ToolStripSeparator
        Me.AutoRead = New System.Windows.Forms.ToolStripMenuItem
        Me.mradioTerminal = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmradioFirmware = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmNXDN_Firmware = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDMR_Firmware = New System.Windows.Forms.ToolStripMenuItem
        Me._menuEdit_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.mEdit_Frequency = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmAditionalOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mEditNXDN = New System.Windows.Forms.ToolStripMenuItem
        Me.mEditMessages = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mRadioID = New System.Windows.Forms.ToolStripMenuItem
        Me.mFrequency_Table = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSelcall_Table = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mTuneRadio = New System.Windows.Forms.ToolStripMenuItem
        Me.menuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmQ_Series = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmNXDN_Series = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDMR_Series = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me._lbl1_10 = New System.Windows.Forms.Label
        Me._lbl1_11 = New System.Windows.Forms.Label
        Me.rtb2toneWBDev = New System.Windows.Forms.RichTextBox
        Me.rtb2toneNBDev = New System.Windows.Forms.RichTextBox
        Me.rtbDTMFOffTime = New System.Windows.Forms.RichTextBox
        Me.rtbDTMFOnTime = New System.Windows.Forms.RichTextBox
        Me.LabelStatus2 = New System.Windows.Forms.Label
        Me.LabelStatus = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.rtbTerminal = New System.Windows.Forms.RichTextBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.rtbResetTime = New System.Windows.Forms.RichTextBox
        Me.pnlBatSlpTme = New System.Windows.Forms.Panel
        Me._lblMain_0 = New System.Windows.Forms.Label
        Me._LblUOM_3 = New System.Windows.Forms.Label
        Me.rtbBattSvrSleepTm = New System.Windows.Forms.RichTextBox
        Me.chkPowerSave = New System.Windows.Forms.CheckBox
        Me.chkPTTProg = New System.Windows.Forms.CheckBox
        Me.chkAutoTurnOff = New System.Windows.Forms.CheckBox
        Me.chkExtPwr = New System.Windows.Forms.CheckBox
        Me.chkTxInhibit = New System.Windows.Forms.CheckBox
        Me._lblMain_1 = New System.Windows.Forms.Label
        Me._LblUOM_1 = New System.Windows.Forms.Label
        Me._LblUOM_0 = New System.Windows.Forms.Label
        Me._lblMain_2 = New System.Windows.Forms.Label
        Me.rtbRepDlyTime = New System.Windows.Forms.RichTextBox
        Me.rtbBeepVol = New System.Windows.Forms.RichTextBox
        Me.rtbSpkrVol = New System.Windows.Forms.RichTextBox
        Me.chkRxRogerBeep = New System.Windows.Forms.CheckBox
        Me.chkTXBeepEnable = New System.Windows.Forms.CheckBox
        Me.lblSpkrVo = New System.Windows.Forms.Label
        Me.lblUOMSpkrVol = New System.Windows.Forms.Label
        Me.lblBeepVol = New System.Windows.Forms.Label
        Me.lblUOMBeepVol = New System.Windows.Forms.Label
        Me.cmdAdvancedOpt = New System.Windows.Forms.Button
        Me.rbMicGainNom = New System.Windows.Forms.RadioButton
        Me.rbMicGainHigh = New System.Windows.Forms.RadioButton
        Me.cmdFreqTone = New System.Windows.Forms.Button
        Me.pnlMain2 = New System.Windows.Forms.Panel
        Me.flpDigital = New System.Windows.Forms.FlowLayoutPanel
        Me.pnl_DMR = New System.Windows.Forms.Panel
        Me.lblpnlDMR = New System.Windows.Forms.Label
        Me.pnlDMR = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.rtbHangTime = New System.Windows.Forms.RichTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.rtbDMRUnitID = New System.Windows.Forms.RichTextBox
        Me.lblDMRUnitID = New System.Windows.Forms.Label
        Me.pnl_NXDN = New System.Windows.Forms.Panel
        Me.lblpnlNXDN = New System.Windows.Forms.Label
        Me.pnlNXDN = New System.Windows.Forms.Panel
        Me.rtbGenUnitID = New System.Windows.Forms.RichTextBox
        Me.lblGenUnitID = New System.Windows.Forms.Label
        Me.lblMicGain = New System.Windows.Forms.Label
        Me.flpMicGain = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlMicGainDigital = New System.Windows.Forms.Panel
        Me.rtbMicGainFixed = New System.Windows.Forms.RichTextBox
        Me.rbMicGainFixed = New System.Windows.Forms.RadioButton
        Me.rbMicGainAGC = New System.Windows.Forms.RadioButton
        Me.pnlMicGainAnalog = New System.Windows.Forms.Panel
        Me.lblCallBoxOptions = New System.Windows.Forms.Label
        Me.lblVolume = New System.Windows.Forms.Label
        Me.rtbCustID = New System.Windows.Forms.RichTextBox
        Me.pnlCallBoxOptions = New System.Windows.Forms.Panel
        Me.pnlVolume = New System.Windows.Forms.Panel
        Me.pnlBeepVol = New System.Windows.Forms.Panel
        Me.gbCallTone = New System.Windows.Forms.GroupBox
        Me.pnlCallToneDuration = New System.Windows.Forms.Panel
        Me.rtbCALLTONEDuration = New System.Windows.Forms.RichTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tlpCallTone = New System.Windows.Forms.TableLayoutPanel
        Me.rbSendCallToneOn = New System.Windows.Forms.RadioButton
        Me.rbSendCallToneLow = New System.Windows.Forms.RadioButton
        Me.rbSendCallToneDis = New System.Windows.Forms.RadioButton
        Me.rbSendCallToneHigh = New System.Windows.Forms.RadioButton
        Me.pnlType = New System.Windows.Forms.Panel
        Me.pnlStatus = New System.Windows.Forms.Panel
        Me.pnlStatus2 = New System.Windows.Forms.Panel
        Me.lblComStatus = New System.Windows.Forms.Label
        Me.flpMain = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.pnlTune = New System.Windows.Forms.Panel
        Me.cmdReset = New System.Windows.Forms.Button
        Me.chkSetFreq = New System.Windows.Forms.CheckBox
        Me.lblModel = New System.Windows.Forms.Label
        Me.lblSelect = New System.Windows.Forms.Label
        Me.flpSelect = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlSelect = New System.Windows.Forms.Panel
        Me.cmdDTMF = New System.Windows.Forms.Button
        Me.cmdFreq = New System.Windows.Forms.Button
        Me.cmdTone = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdPower = New System.Windows.Forms.Button
        Me.cmdDev = New System.Windows.Forms.Button
        Me.cmdModBal = New System.Windows.Forms.Button
        Me.cmdUser = New System.Windows.Forms.Button
        Me.rtbFreq = New System.Windows.Forms.RichTextBox
        Me._lblFreq_0 = New System.Windows.Forms.Label
        Me._lbl2_1 = New System.Windows.Forms.Label
        Me.lblCustID = New System.Windows.Forms.Label
        Me.flpAlign = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlFreq = New System.Windows.Forms.Panel
        Me.lblFreq = New System.Windows.Forms.Label
        Me.pnlFreq2 = New System.Windows.Forms.Panel
        Me._cmdTune_1 = New System.Windows.Forms.Button
        Me.rtbDigFreqAdj = New System.Windows.Forms.RichTextBox
        Me.rbDigFreqAdj = New System.Windows.Forms.RadioButton
        Me.rtbFreqAdj = New System.Windows.Forms.RichTextBox
        Me._OptSelect_1 = New System.Windows.Forms.RadioButton
        Me.cmdCancel_1 = New System.Windows.Forms.Button
        Me.rtbFreqHlp = New System.Windows.Forms.RichTextBox
        Me._cmdSave_1 = New System.Windows.Forms.Button
        Me._hsbAdjust_1 = New System.Windows.Forms.HScrollBar
        Me.pnl2Tone = New System.Windows.Forms.Panel
        Me.lbl2Tone = New System.Windows.Forms.Label
        Me.pnl2Tone2 = New System.Windows.Forms.Panel
        Me._OptSelect_30 = New System.Windows.Forms.RadioButton
        Me._OptSelect_36 = New System.Windows.Forms.RadioButton
        Me.rtbDTMFDevHelp = New System.Windows.Forms.RichTextBox
        Me._hsbAdjust_7 = New System.Windows.Forms.HScrollBar
        Me._OptSelect_35 = New System.Windows.Forms.RadioButton
        Me.cmdCancel_7 = New System.Windows.Forms.Button
        Me._cmdSave_7 = New System.Windows.Forms.Button
        Me._OptSelect_34 = New System.Windows.Forms.RadioButton
        Me.rtbDTMFStartDly = New System.Windows.Forms.RichTextBox
        Me._cmdTune_7 = New System.Windows.Forms.Button
        Me.rtb2ToneStartDly = New System.Windows.Forms.RichTextBox
        Me._OptSelect_31 = New System.Windows.Forms.RadioButton
        Me.rtbSidetoneLvl = New System.Windows.Forms.RichTextBox
        Me._OptSelect_33 = New System.Windows.Forms.RadioButton
        Me._OptSelect_32 = New System.Windows.Forms.RadioButton
        Me.pnlPower = New System.Windows.Forms.Panel
        Me.lblPower = New System.Windows.Forms.Label
        Me.pnlPower2 = New System.Windows.Forms.Panel
        Me.tlpTX_Analog_Digital = New System.Windows.Forms.TableLayoutPanel
        Me.rbNXDN_DMR_TX = New System.Windows.Forms.RadioButton
        Me.rbAnalogTX = New System.Windows.Forms.RadioButton
        Me.rtbHighPwrBal = New System.Windows.Forms.RichTextBox
        Me._OptSelect_21 = New System.Windows.Forms.RadioButton
        Me.rtbLowPwrBal = New System.Windows.Forms.RichTextBox
        Me.rtbHighPwr = New System.Windows.Forms.RichTextBox
        Me._OptSelect_22 = New System.Windows.Forms.RadioButton
        Me._OptSelect_23 = New System.Windows.Forms.RadioButton
        Me.rtbPowerHelp = New System.Windows.Forms.RichTextBox
        Me._OptSelect_20 = New System.Windows.Forms.RadioButton
        Me.cmdCancel_5 = New System.Windows.Forms.Button
        Me.rtbLowPwr = New System.Windows.Forms.RichTextBox
        Me._cmdSave_5 = New System.Windows.Forms.Button
        Me._hsbAdjust_5 = New System.Windows.Forms.HScrollBar
        Me._cmdTune_5 = New System.Windows.Forms.Button
        Me.pnlDev = New System.Windows.Forms.Panel
        Me.lblDev = New System.Windows.Forms.Label
        Me.pnlDev2 = New System.Windows.Forms.Panel
        Me._OptSelect_10 = New System.Windows.Forms.RadioButton
        Me.rtbVoiceQCWB = New System.Windows.Forms.RichTextBox
        Me.rtbVoiceWB = New System.Windows.Forms.RichTextBox
        Me.rtbDigitalDev = New System.Windows.Forms.RichTextBox
        Me._OptSelect_11 = New System.Windows.Forms.RadioButton
        Me.rtbDigitalSuperDev = New System.Windows.Forms.RichTextBox
        Me.rtbVoiceQCNB = New System.Windows.Forms.RichTextBox
        Me.rbDigitalSuperDev = New System.Windows.Forms.RadioButton
        Me.rtbVoiceNB = New System.Windows.Forms.RichTextBox
        Me.rbDigitalDev = New System.Windows.Forms.RadioButton
        Me._OptSelect_13 = New System.Windows.Forms.RadioButton
        Me._OptSelect_12 = New System.Windows.Forms.RadioButton
        Me.rtbVoiceDevHelp = New System.Windows.Forms.RichTextBox
        Me.cmdCancel_4 = New System.Windows.Forms.Button
        Me._cmdSave_4 = New System.Windows.Forms.Button
        Me._hsbAdjust_4 = New System.Windows.Forms.HScrollBar
        Me._cmdTune_4 = New System.Windows.Forms.Button
        Me.pnlTone = New System.Windows.Forms.Panel
        Me.lblTone = New System.Windows.Forms.Label
        Me.pnlTone2 = New System.Windows.Forms.Panel
        Me._hsbAdjust_3 = New System.Windows.Forms.HScrollBar
        Me.rtbQCDevWB = New System.Windows.Forms.RichTextBox
        Me._OptSelect_4 = New System.Windows.Forms.RadioButton
        Me.rtbQCDevNB = New System.Windows.Forms.RichTextBox
        Me.rtbQCDevHlp = New System.Windows.Forms.RichTextBox
        Me.cmdCancel_3 = New System.Windows.Forms.Button
        Me._cmdTune_3 = New System.Windows.Forms.Button
        Me._cmdSave_3 = New System.Windows.Forms.Button
        Me._OptSelect_5 = New System.Windows.Forms.RadioButton
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.pnlBatSlpTme.SuspendLayout()
        Me.pnlMain2.SuspendLayout()
        Me.flpDigital.SuspendLayout()
        Me.pnl_DMR.SuspendLayout()
        Me.pnlDMR.SuspendLayout()
        Me.pnl_NXDN.SuspendLayout()
        Me.pnlNXDN.SuspendLayout()
        Me.flpMicGain.SuspendLayout()
        Me.pnlMicGainDigital.SuspendLayout()
        Me.pnlMicGainAnalog.SuspendLayout()
        Me.pnlCallBoxOptions.SuspendLayout()
        Me.pnlVolume.SuspendLayout()
        Me.pnlBeepVol.SuspendLayout()
        Me.gbCallTone.SuspendLayout()
        Me.pnlCallToneDuration.SuspendLayout()
        Me.tlpCallTone.SuspendLayout()
        Me.pnlType.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.pnlStatus2.SuspendLayout()
        Me.flpMain.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.pnlTune.SuspendLayout()
        Me.flpSelect.SuspendLayout()
        Me.pnlSelect.SuspendLayout()
        Me.flpAlign.SuspendLayout()
        Me.pnlFreq.SuspendLayout()
        Me.pnlFreq2.SuspendLayout()
        Me.pnl2Tone.SuspendLayout()
        Me.pnl2Tone2.SuspendLayout()
        Me.pnlPower.SuspendLayout()
        Me.pnlPower2.SuspendLayout()
        Me.tlpTX_Analog_Digital.SuspendLayout()
        Me.pnlDev.SuspendLayout()
        Me.pnlDev2.SuspendLayout()
        Me.pnlTone.SuspendLayout()
        Me.pnlTone2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._menuFile_0, Me._menuRadio_0, Me._menuEdit_0, Me.menuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(608, 24)
        Me.MainMenu1.TabIndex = 0
        '
        '_menuFile_0
        '
        Me._menuFile_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mfileOpen, Me.mfileSave, Me._mFile_3, Me.mfilePageSetup, Me.mfilePrintPreview, Me.mfilePrint, Me._mFile_5, Me.mfileQuit, Me.OpenFileSaveAsToolStripMenuItem})
        Me._menuFile_0.Name = "_menuFile_0"
        Me._menuFile_0.Size = New System.Drawing.Size(37, 20)
        Me._menuFile_0.Text = "&File"
        '
        'mfileOpen
        '
        Me.mfileOpen.Name = "mfileOpen"
        Me.mfileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mfileOpen.Size = New System.Drawing.Size(167, 22)
        Me.mfileOpen.Text = "&Open File"
        '
        'mfileSave
        '
        Me.mfileSave.Name = "mfileSave"
        Me.mfileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mfileSave.Size = New System.Drawing.Size(167, 22)
        Me.mfileSave.Text = "&Save File"
        '
        '_mFile_3
        '
        Me._mFile_3.Name = "_mFile_3"
        Me._mFile_3.Size = New System.Drawing.Size(164, 6)
        '
        'mfilePageSetup
        '
        Me.mfilePageSetup.Name = "mfilePageSetup"
        Me.mfilePageSetup.Size = New System.Drawing.Size(167, 22)
        Me.mfilePageSetup.Text = "Page Setup"
        '
        'mfilePrintPreview
        '
        Me.mfilePrintPreview.Name = "mfilePrintPreview"
        Me.mfilePrintPreview.Size = New System.Drawing.Size(167, 22)
        Me.mfilePrintPreview.Text = "Print Preview"
        '
        'mfilePrint
        '
        Me.mfilePrint.Name = "mfilePrint"
        Me.mfilePrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mfilePrint.Size = New System.Drawing.Size(167, 22)
        Me.mfilePrint.Text = "&Print"
        '
        '_mFile_5
        '
        Me._mFile_5.Name = "_mFile_5"
        Me._mFile_5.Size = New System.Drawing.Size(164, 6)
        '
        'mfileQuit
        '
        Me.mfileQuit.Name = "mfileQuit"
        Me.mfileQuit.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mfileQuit.Size = New System.Drawing.Size(167, 22)
        Me.mfileQuit.Text = "&Quit"
        '
        'OpenFileSaveAsToolStripMenuItem
        '
        Me.OpenFileSaveAsToolStripMenuItem.Name = "OpenFileSaveAsToolStripMenuItem"
        Me.OpenFileSaveAsToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.OpenFileSaveAsToolStripMenuItem.Text = "OpenFileSaveAs"
        Me.OpenFileSaveAsToolStripMenuItem.Visible = False
        '
        '_menuRadio_0
        '
        Me._menuRadio_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mradioRead, Me.mradioProgram, Me._mRadio_3, Me.AutoRead, Me.mradioTerminal, Me.tsmradioFirmware, Me.tsmNXDN_Firmware, Me.tsmDMR_Firmware})
        Me._menuRadio_0.Name = "_menuRadio_0"
        Me._menuRadio_0.Size = New System.Drawing.Size(49, 20)
        Me._menuRadio_0.Text = "&Radio"
        '
        'mradioRead
        '
        Me.mradioRead.Name = "mradioRead"
        Me.mradioRead.Size = New System.Drawing.Size(222, 22)
        Me.mradioRead.Text = "&Read Radio"
        '
        'mradioProgram
        '
        Me.mradioProgram.Name = "mradioProgram"
        Me.mradioProgram.Size = New System.Drawing.Size(222, 22)
        Me.mradioProgram.Text = "&Program Radio"
        '
        '_mRadio_3
        '
        Me._mRadio_3.Name = "_mRadio_3"
        Me._mRadio_3.Size = New System.Drawing.Size(219, 6)
        '
        'AutoRead
        '
        Me.AutoRead.Name = "AutoRead"
        Me.AutoRead.Size = New System.Drawing.Size(222, 22)
        Me.AutoRead.Text = "Auto Read on Program Start"
        Me.AutoRead.ToolTipText = "When selected the programmer will automatically try to read a radio when the pro" & _
            "gram is run. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.AutoRead.Visible = False
        '
        'mradioTerminal
        '
        Me.mradioTerminal.Name = "mradioTerminal"
        Me.mradioTerminal.ShowShortcutKeys = False
        Me.mradioTerminal.Size = New System.Drawing.Size(222, 22)
        Me.mradioTerminal.Text = "Terminal Mode"
        '
        'tsmradioFirmware
        '
        Me.tsmradioFirmware.Name = "tsmradioFirmware"
        Me.tsmradioFirmware.Size = New System.Drawing.Size(222, 22)
        Me.tsmradioFirmware.Text = "&Upgrade RQX Firmware"
        '
        'tsmNXDN_Firmware
        '
        Me.tsmNXDN_Firmware.Name = "tsmNXDN_Firmware"
        Me.tsmNXDN_Firmware.Size = New System.Drawing.Size(222, 22)
        Me.tsmNXDN_Firmware.Text = "Upgrade &NXDN Firmware"
        Me.tsmNXDN_Firmware.Visible = False
        '
        'tsmDMR_Firmware
        '
        Me.tsmDMR_Firmware.Name = "tsmDMR_Firmware"
        Me.tsmDMR_Firmware.Size = New System.Drawing.Size(222, 22)
        Me.tsmDMR_Firmware.Text = "Upgrade &DMR Firmware"
        Me.tsmDMR_Firmware.Visible = False
        '
        '_menuEdit_0
        '
        Me._menuEdit_0.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mEdit_Frequency, Me.tsmAditionalOptions, Me.mEditNXDN, Me.mEditMessages, Me.ToolStripSeparator2, Me.mRadioID, Me.mFrequency_Table, Me.tsmSelcall_Table, Me.ToolStripSeparator3, Me.mTuneRadio})
        Me._menuEdit_0.Name = "_menuEdit_0"
        Me._menuEdit_0.Size = New System.Drawing.Size(39, 20)
        Me._menuEdit_0.Text = "&Edit"
        '
        'mEdit_Frequency
        '
        Me.mEdit_Frequency.Name = "mEdit_Frequency"
        Me.mEdit_Frequency.Size = New System.Drawing.Size(204, 22)
        Me.mEdit_Frequency.Text = "&Radio Frequency"
        '
        'tsmAditionalOptions
        '
        Me.tsmAditionalOptions.Name = "tsmAditionalOptions"
        Me.tsmAditionalOptions.Size = New System.Drawing.Size(204, 22)
        Me.tsmAditionalOptions.Text = "Additional Options"
        '
        'mEditNXDN
        '
        Me.mEditNXDN.Name = "mEditNXDN"
        Me.mEditNXDN.Size = New System.Drawing.Size(204, 22)
        Me.mEditNXDN.Text = "Additional Options"
        Me.mEditNXDN.Visible = False
        '
        'mEditMessages
        '
        Me.mEditMessages.Name = "mEditMessages"
        Me.mEditMessages.Size = New System.Drawing.Size(204, 22)
        Me.mEditMessages.Text = "Voice &Messages"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(201, 6)
        '
        'mRadioID
        '
        Me.mRadioID.Name = "mRadioID"
        Me.mRadioID.Size = New System.Drawing.Size(204, 22)
        Me.mRadioID.Text = "Radio &ID"
        '
        'mFrequency_Table
        '
        Me.mFrequency_Table.Name = "mFrequency_Table"
        Me.mFrequency_Table.Size = New System.Drawing.Size(204, 22)
        Me.mFrequency_Table.Text = "&Frequency Table"
        '
        'tsmSelcall_Table
        '
        Me.tsmSelcall_Table.Name = "tsmSelcall_Table"
        Me.tsmSelcall_Table.Size = New System.Drawing.Size(204, 22)
        Me.tsmSelcall_Table.Text = "I&D Code Frequency Table"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(201, 6)
        '
        'mTuneRadio
        '
        Me.mTuneRadio.Name = "mTuneRadio"
        Me.mTuneRadio.Size = New System.Drawing.Size(204, 22)
        Me.mTuneRadio.Text = "&Tune Radio"
        '
        'menuHelp
        '
        Me.menuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmQ_Series, Me.tsmNXDN_Series, Me.tsmDMR_Series})
        Me.menuHelp.Name = "menuHelp"
        Me.menuHelp.Size = New System.Drawing.Size(44, 20)
        Me.menuHelp.Text = "&Help"
        '
        'tsmQ_Series
        '
        Me.tsmQ_Series.Name = "tsmQ_Series"
        Me.tsmQ_Series.Size = New System.Drawing.Size(203, 22)
        Me.tsmQ_Series.Text = "RQX-PCPS Programmer"
        '
        'tsmNXDN_Series
        '
        Me.tsmNXDN_Series.Name = "tsmNXDN_Series"
        Me.tsmNXDN_Series.Size = New System.Drawing.Size(203, 22)
        Me.tsmNXDN_Series.Text = "RQX NXDN Programmer"
        '
        'tsmDMR_Series
        '
        Me.tsmDMR_Series.Name = "tsmDMR_Series"
        Me.tsmDMR_Series.Size = New System.Drawing.Size(203, 22)
        Me.tsmDMR_Series.Text = "RQX DMR Programmer"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 24000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'cmbType
        '
        Me.cmbType.BackColor = System.Drawing.SystemColors.Window
        Me.cmbType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbType.DropDownWidth = 300
        Me.cmbType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbType.Location = New System.Drawing.Point(48, -1)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbType.Size = New System.Drawing.Size(299, 21)
        Me.cmbType.TabIndex = 30
        Me.cmbType.TabStop = False
        Me.ToolTip1.SetToolTip(Me.cmbType, "Sets the type of radio data to edit if selected before reading radio")
        '
        '_lbl1_10
        '
        Me._lbl1_10.AutoSize = True
        Me._lbl1_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl1_10.Location = New System.Drawing.Point(3, 4)
        Me._lbl1_10.Name = "_lbl1_10"
        Me._lbl1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl1_10.Size = New System.Drawing.Size(39, 13)
        Me._lbl1_10.TabIndex = 33
        Me._lbl1_10.Text = "Model:"
        Me.ToolTip1.SetToolTip(Me._lbl1_10, "sets the type of radio data to edit if selected before reading radio")
        '
        '_lbl1_11
        '
        Me._lbl1_11.AutoSize = True
        Me._lbl1_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl1_11.Location = New System.Drawing.Point(3, 8)
        Me._lbl1_11.Name = "_lbl1_11"
        Me._lbl1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl1_11.Size = New System.Drawing.Size(68, 13)
        Me._lbl1_11.TabIndex = 32
        Me._lbl1_11.Text = "Customer ID:"
        Me.ToolTip1.SetToolTip(Me._lbl1_11, "allows customer specific information to be stored in radio memory")
        '
        'rtb2toneWBDev
        '
        Me.rtb2toneWBDev.Enabled = False
        Me.rtb2toneWBDev.Location = New System.Drawing.Point(192, 13)
        Me.rtb2toneWBDev.MaxLength = 4
        Me.rtb2toneWBDev.Name = "rtb2toneWBDev"
        Me.rtb2toneWBDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtb2toneWBDev.Size = New System.Drawing.Size(33, 20)
        Me.rtb2toneWBDev.TabIndex = 10006
        Me.rtb2toneWBDev.Tag = ""
        Me.rtb2toneWBDev.Text = "12"
        Me.ToolTip1.SetToolTip(Me.rtb2toneWBDev, "The DTMF On Time can be set from 0 to 7968 ms.")
        '
        'rtb2toneNBDev
        '
        Me.rtb2toneNBDev.Enabled = False
        Me.rtb2toneNBDev.Location = New System.Drawing.Point(192, 39)
        Me.rtb2toneNBDev.MaxLength = 4
        Me.rtb2toneNBDev.Name = "rtb2toneNBDev"
        Me.rtb2toneNBDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtb2toneNBDev.Size = New System.Drawing.Size(33, 20)
        Me.rtb2toneNBDev.TabIndex = 10007
        Me.rtb2toneNBDev.Tag = ""
        Me.rtb2toneNBDev.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtb2toneNBDev, "The DTMF On Time can be set from 0 to 7968 ms.")
        '
        'rtbDTMFOffTime
        '
        Me.rtbDTMFOffTime.AccessibleName = "DTMF Off Time"
        Me.rtbDTMFOffTime.Enabled = False
        Me.rtbDTMFOffTime.Location = New System.Drawing.Point(192, 117)
        Me.rtbDTMFOffTime.MaxLength = 4
        Me.rtbDTMFOffTime.Name = "rtbDTMFOffTime"
        Me.rtbDTMFOffTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFOffTime.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFOffTime.TabIndex = 10005
        Me.rtbDTMFOffTime.Tag = "I|0|8000|"
        Me.rtbDTMFOffTime.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbDTMFOffTime, "The DTMF On Time can be set from 0 to 7968 ms.")
        '
        'rtbDTMFOnTime
        '
        Me.rtbDTMFOnTime.AccessibleName = "DTMF On Time"
        Me.rtbDTMFOnTime.Enabled = False
        Me.rtbDTMFOnTime.Location = New System.Drawing.Point(192, 91)
        Me.rtbDTMFOnTime.MaxLength = 4
        Me.rtbDTMFOnTime.Name = "rtbDTMFOnTime"
        Me.rtbDTMFOnTime.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFOnTime.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFOnTime.TabIndex = 10004
        Me.rtbDTMFOnTime.Tag = "I|0|8000|"
        Me.rtbDTMFOnTime.Text = "34"
        Me.ToolTip1.SetToolTip(Me.rtbDTMFOnTime, "The DTMF On Time can be set from 0 to 7968 ms.")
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
        'rtbTerminal
        '
        Me.rtbTerminal.BackColor = System.Drawing.SystemColors.Window
        Me.rtbTerminal.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTerminal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rtbTerminal.Location = New System.Drawing.Point(3, 1092)
        Me.rtbTerminal.Name = "rtbTerminal"
        Me.rtbTerminal.Size = New System.Drawing.Size(605, 357)
        Me.rtbTerminal.TabIndex = 44
        Me.rtbTerminal.Text = ""
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'rtbResetTime
        '
        Me.rtbResetTime.AccessibleName = "Reset Time"
        Me.rtbResetTime.Location = New System.Drawing.Point(194, 199)
        Me.rtbResetTime.MaxLength = 3
        Me.rtbResetTime.Name = "rtbResetTime"
        Me.rtbResetTime.Size = New System.Drawing.Size(47, 20)
        Me.rtbResetTime.TabIndex = 6
        Me.rtbResetTime.Tag = "I|5|255|"
        Me.rtbResetTime.Text = "10"
        '
        'pnlBatSlpTme
        '
        Me.pnlBatSlpTme.Controls.Add(Me._lblMain_0)
        Me.pnlBatSlpTme.Controls.Add(Me._LblUOM_3)
        Me.pnlBatSlpTme.Controls.Add(Me.rtbBattSvrSleepTm)
        Me.pnlBatSlpTme.Enabled = False
        Me.pnlBatSlpTme.Location = New System.Drawing.Point(12, 111)
        Me.pnlBatSlpTme.Name = "pnlBatSlpTme"
        Me.pnlBatSlpTme.Size = New System.Drawing.Size(279, 20)
        Me.pnlBatSlpTme.TabIndex = 3
        '
        '_lblMain_0
        '
        Me._lblMain_0.AccessibleName = ""
        Me._lblMain_0.AutoSize = True
        Me._lblMain_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMain_0.Location = New System.Drawing.Point(10, 4)
        Me._lblMain_0.Name = "_lblMain_0"
        Me._lblMain_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_0.Size = New System.Drawing.Size(140, 13)
        Me._lblMain_0.TabIndex = 38
        Me._lblMain_0.Text = "Battery Saver ""Sleep"" Time:"
        '
        '_LblUOM_3
        '
        Me._LblUOM_3.AutoSize = True
        Me._LblUOM_3.BackColor = System.Drawing.SystemColors.Control
        Me._LblUOM_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblUOM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblUOM_3.Location = New System.Drawing.Point(238, 4)
        Me._LblUOM_3.Name = "_LblUOM_3"
        Me._LblUOM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblUOM_3.Size = New System.Drawing.Size(24, 13)
        Me._LblUOM_3.TabIndex = 36
        Me._LblUOM_3.Text = "sec"
        '
        'rtbBattSvrSleepTm
        '
        Me.rtbBattSvrSleepTm.AccessibleName = "Battery Saver ""Sleep"" Time"
        Me.rtbBattSvrSleepTm.Location = New System.Drawing.Point(185, 0)
        Me.rtbBattSvrSleepTm.MaxLength = 3
        Me.rtbBattSvrSleepTm.Name = "rtbBattSvrSleepTm"
        Me.rtbBattSvrSleepTm.Size = New System.Drawing.Size(47, 20)
        Me.rtbBattSvrSleepTm.TabIndex = 0
        Me.rtbBattSvrSleepTm.Tag = "D|0.5|8|"
        Me.rtbBattSvrSleepTm.Text = ".5"
        '
        'chkPowerSave
        '
        Me.chkPowerSave.AutoSize = True
        Me.chkPowerSave.BackColor = System.Drawing.SystemColors.Control
        Me.chkPowerSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPowerSave.Enabled = False
        Me.chkPowerSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPowerSave.Location = New System.Drawing.Point(6, 80)
        Me.chkPowerSave.Name = "chkPowerSave"
        Me.chkPowerSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPowerSave.Size = New System.Drawing.Size(126, 17)
        Me.chkPowerSave.TabIndex = 2
        Me.chkPowerSave.Text = "Battery Saver Enable"
        Me.chkPowerSave.UseVisualStyleBackColor = False
        '
        'chkPTTProg
        '
        Me.chkPTTProg.AutoSize = True
        Me.chkPTTProg.BackColor = System.Drawing.SystemColors.Control
        Me.chkPTTProg.Checked = True
        Me.chkPTTProg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPTTProg.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPTTProg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPTTProg.Location = New System.Drawing.Point(6, 176)
        Me.chkPTTProg.Name = "chkPTTProg"
        Me.chkPTTProg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPTTProg.Size = New System.Drawing.Size(148, 17)
        Me.chkPTTProg.TabIndex = 5
        Me.chkPTTProg.Text = "Field Programming Enable"
        Me.chkPTTProg.UseVisualStyleBackColor = False
        '
        'chkAutoTurnOff
        '
        Me.chkAutoTurnOff.AutoSize = True
        Me.chkAutoTurnOff.BackColor = System.Drawing.SystemColors.Control
        Me.chkAutoTurnOff.Checked = True
        Me.chkAutoTurnOff.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoTurnOff.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoTurnOff.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoTurnOff.Location = New System.Drawing.Point(6, 49)
        Me.chkAutoTurnOff.Name = "chkAutoTurnOff"
        Me.chkAutoTurnOff.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoTurnOff.Size = New System.Drawing.Size(115, 17)
        Me.chkAutoTurnOff.TabIndex = 1
        Me.chkAutoTurnOff.Text = "Automatic Turn-Off"
        Me.chkAutoTurnOff.UseVisualStyleBackColor = False
        '
        'chkExtPwr
        '
        Me.chkExtPwr.AutoSize = True
        Me.chkExtPwr.BackColor = System.Drawing.SystemColors.Control
        Me.chkExtPwr.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExtPwr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExtPwr.Location = New System.Drawing.Point(6, 18)
        Me.chkExtPwr.Name = "chkExtPwr"
        Me.chkExtPwr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkExtPwr.Size = New System.Drawing.Size(186, 17)
        Me.chkExtPwr.TabIndex = 0
        Me.chkExtPwr.Text = "External +12 VDC Power Fail Alert"
        Me.chkExtPwr.UseVisualStyleBackColor = False
        '
        'chkTxInhibit
        '
        Me.chkTxInhibit.AutoSize = True
        Me.chkTxInhibit.BackColor = System.Drawing.SystemColors.Control
        Me.chkTxInhibit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTxInhibit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTxInhibit.Location = New System.Drawing.Point(6, 145)
        Me.chkTxInhibit.Name = "chkTxInhibit"
        Me.chkTxInhibit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTxInhibit.Size = New System.Drawing.Size(139, 17)
        Me.chkTxInhibit.TabIndex = 4
        Me.chkTxInhibit.Text = "Busy Channel TX Inhibit"
        Me.chkTxInhibit.UseVisualStyleBackColor = False
        '
        '_lblMain_1
        '
        Me._lblMain_1.AutoSize = True
        Me._lblMain_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMain_1.Location = New System.Drawing.Point(4, 230)
        Me._lblMain_1.Name = "_lblMain_1"
        Me._lblMain_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_1.Size = New System.Drawing.Size(110, 13)
        Me._lblMain_1.TabIndex = 6
        Me._lblMain_1.Text = "Repeater Delay Time:"
        '
        '_LblUOM_1
        '
        Me._LblUOM_1.AutoSize = True
        Me._LblUOM_1.BackColor = System.Drawing.SystemColors.Control
        Me._LblUOM_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblUOM_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblUOM_1.Location = New System.Drawing.Point(248, 230)
        Me._LblUOM_1.Name = "_LblUOM_1"
        Me._LblUOM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblUOM_1.Size = New System.Drawing.Size(24, 13)
        Me._LblUOM_1.TabIndex = 53
        Me._LblUOM_1.Text = "sec"
        '
        '_LblUOM_0
        '
        Me._LblUOM_0.AutoSize = True
        Me._LblUOM_0.BackColor = System.Drawing.SystemColors.Control
        Me._LblUOM_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LblUOM_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LblUOM_0.Location = New System.Drawing.Point(248, 203)
        Me._LblUOM_0.Name = "_LblUOM_0"
        Me._LblUOM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LblUOM_0.Size = New System.Drawing.Size(24, 13)
        Me._LblUOM_0.TabIndex = 39
        Me._LblUOM_0.Text = "sec"
        '
        '_lblMain_2
        '
        Me._lblMain_2.AutoSize = True
        Me._lblMain_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblMain_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMain_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblMain_2.Location = New System.Drawing.Point(4, 203)
        Me._lblMain_2.Name = "_lblMain_2"
        Me._lblMain_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMain_2.Size = New System.Drawing.Size(64, 13)
        Me._lblMain_2.TabIndex = 501
        Me._lblMain_2.Text = "Reset Time:"
        '
        'rtbRepDlyTime
        '
        Me.rtbRepDlyTime.AccessibleName = "Repeater Delay Time"
        Me.rtbRepDlyTime.Location = New System.Drawing.Point(194, 227)
        Me.rtbRepDlyTime.MaxLength = 4
        Me.rtbRepDlyTime.Name = "rtbRepDlyTime"
        Me.rtbRepDlyTime.Size = New System.Drawing.Size(47, 20)
        Me.rtbRepDlyTime.TabIndex = 7
        Me.rtbRepDlyTime.Tag = "D|0|8|"
        Me.rtbRepDlyTime.Text = "0"
        '
        'rtbBeepVol
        '
        Me.rtbBeepVol.AccessibleName = "Beep Volume"
        Me.rtbBeepVol.Location = New System.Drawing.Point(190, 3)
        Me.rtbBeepVol.MaxLength = 3
        Me.rtbBeepVol.Name = "rtbBeepVol"
        Me.rtbBeepVol.Size = New System.Drawing.Size(47, 20)
        Me.rtbBeepVol.TabIndex = 1
        Me.rtbBeepVol.Tag = "I|2|100|"
        Me.rtbBeepVol.Text = "25"
        '
        'rtbSpkrVol
        '
        Me.rtbSpkrVol.AccessibleName = "Speaker Volume"
        Me.rtbSpkrVol.Location = New System.Drawing.Point(196, 10)
        Me.rtbSpkrVol.MaxLength = 3
        Me.rtbSpkrVol.Name = "rtbSpkrVol"
        Me.rtbSpkrVol.Size = New System.Drawing.Size(47, 20)
        Me.rtbSpkrVol.TabIndex = 0
        Me.rtbSpkrVol.Tag = "I|2|100|"
        Me.rtbSpkrVol.Text = "51"
        '
        'chkRxRogerBeep
        '
        Me.chkRxRogerBeep.AutoSize = True
        Me.chkRxRogerBeep.BackColor = System.Drawing.SystemColors.Control
        Me.chkRxRogerBeep.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRxRogerBeep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRxRogerBeep.Location = New System.Drawing.Point(164, 117)
        Me.chkRxRogerBeep.Name = "chkRxRogerBeep"
        Me.chkRxRogerBeep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRxRogerBeep.Size = New System.Drawing.Size(111, 17)
        Me.chkRxRogerBeep.TabIndex = 3
        Me.chkRxRogerBeep.Text = "Rx Courtesy Beep"
        Me.chkRxRogerBeep.UseVisualStyleBackColor = False
        '
        'chkTXBeepEnable
        '
        Me.chkTXBeepEnable.AutoSize = True
        Me.chkTXBeepEnable.BackColor = System.Drawing.SystemColors.Control
        Me.chkTXBeepEnable.Checked = True
        Me.chkTXBeepEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTXBeepEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTXBeepEnable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTXBeepEnable.Location = New System.Drawing.Point(9, 117)
        Me.chkTXBeepEnable.Name = "chkTXBeepEnable"
        Me.chkTXBeepEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTXBeepEnable.Size = New System.Drawing.Size(130, 17)
        Me.chkTXBeepEnable.TabIndex = 2
        Me.chkTXBeepEnable.Text = "Transmit Beep Enable"
        Me.chkTXBeepEnable.UseVisualStyleBackColor = False
        '
        'lblSpkrVo
        '
        Me.lblSpkrVo.AutoSize = True
        Me.lblSpkrVo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSpkrVo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpkrVo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpkrVo.Location = New System.Drawing.Point(6, 13)
        Me.lblSpkrVo.Name = "lblSpkrVo"
        Me.lblSpkrVo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpkrVo.Size = New System.Drawing.Size(88, 13)
        Me.lblSpkrVo.TabIndex = 0
        Me.lblSpkrVo.Text = "Speaker Volume:"
        '
        'lblUOMSpkrVol
        '
        Me.lblUOMSpkrVol.AutoSize = True
        Me.lblUOMSpkrVol.BackColor = System.Drawing.SystemColors.Control
        Me.lblUOMSpkrVol.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUOMSpkrVol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOMSpkrVol.Location = New System.Drawing.Point(252, 14)
        Me.lblUOMSpkrVol.Name = "lblUOMSpkrVol"
        Me.lblUOMSpkrVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUOMSpkrVol.Size = New System.Drawing.Size(15, 13)
        Me.lblUOMSpkrVol.TabIndex = 43
        Me.lblUOMSpkrVol.Text = "%"
        '
        'lblBeepVol
        '
        Me.lblBeepVol.AutoSize = True
        Me.lblBeepVol.BackColor = System.Drawing.SystemColors.Control
        Me.lblBeepVol.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBeepVol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBeepVol.Location = New System.Drawing.Point(0, 4)
        Me.lblBeepVol.Name = "lblBeepVol"
        Me.lblBeepVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBeepVol.Size = New System.Drawing.Size(73, 13)
        Me.lblBeepVol.TabIndex = 1
        Me.lblBeepVol.Text = "Beep Volume:"
        '
        'lblUOMBeepVol
        '
        Me.lblUOMBeepVol.AutoSize = True
        Me.lblUOMBeepVol.BackColor = System.Drawing.SystemColors.Control
        Me.lblUOMBeepVol.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUOMBeepVol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUOMBeepVol.Location = New System.Drawing.Point(246, 5)
        Me.lblUOMBeepVol.Name = "lblUOMBeepVol"
        Me.lblUOMBeepVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUOMBeepVol.Size = New System.Drawing.Size(15, 13)
        Me.lblUOMBeepVol.TabIndex = 40
        Me.lblUOMBeepVol.Text = "%"
        '
        'cmdAdvancedOpt
        '
        Me.cmdAdvancedOpt.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdvancedOpt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdvancedOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdvancedOpt.Location = New System.Drawing.Point(464, 289)
        Me.cmdAdvancedOpt.Name = "cmdAdvancedOpt"
        Me.cmdAdvancedOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdvancedOpt.Size = New System.Drawing.Size(132, 29)
        Me.cmdAdvancedOpt.TabIndex = 4
        Me.cmdAdvancedOpt.Text = "Additional Options"
        Me.cmdAdvancedOpt.UseVisualStyleBackColor = False
        '
        'rbMicGainNom
        '
        Me.rbMicGainNom.AutoSize = True
        Me.rbMicGainNom.Location = New System.Drawing.Point(55, 2)
        Me.rbMicGainNom.Name = "rbMicGainNom"
        Me.rbMicGainNom.Size = New System.Drawing.Size(58, 17)
        Me.rbMicGainNom.TabIndex = 0
        Me.rbMicGainNom.TabStop = True
        Me.rbMicGainNom.Text = "Normal"
        Me.rbMicGainNom.UseVisualStyleBackColor = True
        '
        'rbMicGainHigh
        '
        Me.rbMicGainHigh.AutoSize = True
        Me.rbMicGainHigh.Location = New System.Drawing.Point(167, 2)
        Me.rbMicGainHigh.Name = "rbMicGainHigh"
        Me.rbMicGainHigh.Size = New System.Drawing.Size(47, 17)
        Me.rbMicGainHigh.TabIndex = 1
        Me.rbMicGainHigh.TabStop = True
        Me.rbMicGainHigh.Text = "High"
        Me.rbMicGainHigh.UseVisualStyleBackColor = True
        '
        'cmdFreqTone
        '
        Me.cmdFreqTone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFreqTone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFreqTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFreqTone.Location = New System.Drawing.Point(318, 289)
        Me.cmdFreqTone.Name = "cmdFreqTone"
        Me.cmdFreqTone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFreqTone.Size = New System.Drawing.Size(132, 29)
        Me.cmdFreqTone.TabIndex = 3
        Me.cmdFreqTone.Text = "Radio Frequency"
        Me.cmdFreqTone.UseVisualStyleBackColor = False
        '
        'pnlMain2
        '
        Me.pnlMain2.Controls.Add(Me.flpDigital)
        Me.pnlMain2.Controls.Add(Me.lblMicGain)
        Me.pnlMain2.Controls.Add(Me.flpMicGain)
        Me.pnlMain2.Controls.Add(Me.cmdAdvancedOpt)
        Me.pnlMain2.Controls.Add(Me.lblCallBoxOptions)
        Me.pnlMain2.Controls.Add(Me.lblVolume)
        Me.pnlMain2.Controls.Add(Me.rtbCustID)
        Me.pnlMain2.Controls.Add(Me._lbl1_11)
        Me.pnlMain2.Controls.Add(Me.cmdFreqTone)
        Me.pnlMain2.Controls.Add(Me.pnlCallBoxOptions)
        Me.pnlMain2.Controls.Add(Me.pnlVolume)
        Me.pnlMain2.Location = New System.Drawing.Point(0, 29)
        Me.pnlMain2.Name = "pnlMain2"
        Me.pnlMain2.Size = New System.Drawing.Size(603, 325)
        Me.pnlMain2.TabIndex = 0
        '
        'flpDigital
        '
        Me.flpDigital.Controls.Add(Me.pnl_DMR)
        Me.flpDigital.Controls.Add(Me.pnl_NXDN)
        Me.flpDigital.Location = New System.Drawing.Point(315, 214)
        Me.flpDigital.Name = "flpDigital"
        Me.flpDigital.Size = New System.Drawing.Size(289, 69)
        Me.flpDigital.TabIndex = 502
        '
        'pnl_DMR
        '
        Me.pnl_DMR.Controls.Add(Me.lblpnlDMR)
        Me.pnl_DMR.Controls.Add(Me.pnlDMR)
        Me.pnl_DMR.Location = New System.Drawing.Point(3, 3)
        Me.pnl_DMR.Name = "pnl_DMR"
        Me.pnl_DMR.Size = New System.Drawing.Size(282, 66)
        Me.pnl_DMR.TabIndex = 501
        '
        'lblpnlDMR
        '
        Me.lblpnlDMR.AutoSize = True
        Me.lblpnlDMR.Location = New System.Drawing.Point(9, 2)
        Me.lblpnlDMR.Name = "lblpnlDMR"
        Me.lblpnlDMR.Size = New System.Drawing.Size(32, 13)
        Me.lblpnlDMR.TabIndex = 65
        Me.lblpnlDMR.Text = "DMR"
        '
        'pnlDMR
        '
        Me.pnlDMR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDMR.Controls.Add(Me.Label5)
        Me.pnlDMR.Controls.Add(Me.rtbHangTime)
        Me.pnlDMR.Controls.Add(Me.Label3)
        Me.pnlDMR.Controls.Add(Me.rtbDMRUnitID)
        Me.pnlDMR.Controls.Add(Me.lblDMRUnitID)
        Me.pnlDMR.Location = New System.Drawing.Point(3, 9)
        Me.pnlDMR.Name = "pnlDMR"
        Me.pnlDMR.Size = New System.Drawing.Size(278, 53)
        Me.pnlDMR.TabIndex = 64
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(248, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 66
        Me.Label5.Text = "sec"
        '
        'rtbHangTime
        '
        Me.rtbHangTime.DetectUrls = False
        Me.rtbHangTime.Location = New System.Drawing.Point(178, 26)
        Me.rtbHangTime.MaxLength = 2
        Me.rtbHangTime.Name = "rtbHangTime"
        Me.rtbHangTime.Size = New System.Drawing.Size(64, 20)
        Me.rtbHangTime.TabIndex = 64
        Me.rtbHangTime.Tag = "I|0|30 |"
        Me.rtbHangTime.Text = "0"
        Me.rtbHangTime.WordWrap = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "Call Hang Time"
        '
        'rtbDMRUnitID
        '
        Me.rtbDMRUnitID.DetectUrls = False
        Me.rtbDMRUnitID.Location = New System.Drawing.Point(178, 5)
        Me.rtbDMRUnitID.MaxLength = 8
        Me.rtbDMRUnitID.Name = "rtbDMRUnitID"
        Me.rtbDMRUnitID.Size = New System.Drawing.Size(64, 20)
        Me.rtbDMRUnitID.TabIndex = 0
        Me.rtbDMRUnitID.Tag = "I|1|16776415 |"
        Me.rtbDMRUnitID.Text = "1"
        Me.rtbDMRUnitID.WordWrap = False
        '
        'lblDMRUnitID
        '
        Me.lblDMRUnitID.AutoSize = True
        Me.lblDMRUnitID.Location = New System.Drawing.Point(13, 8)
        Me.lblDMRUnitID.Name = "lblDMRUnitID"
        Me.lblDMRUnitID.Size = New System.Drawing.Size(85, 13)
        Me.lblDMRUnitID.TabIndex = 63
        Me.lblDMRUnitID.Text = "Unit ID (this unit)"
        '
        'pnl_NXDN
        '
        Me.pnl_NXDN.Controls.Add(Me.lblpnlNXDN)
        Me.pnl_NXDN.Controls.Add(Me.pnlNXDN)
        Me.pnl_NXDN.Location = New System.Drawing.Point(3, 75)
        Me.pnl_NXDN.Name = "pnl_NXDN"
        Me.pnl_NXDN.Size = New System.Drawing.Size(282, 40)
        Me.pnl_NXDN.TabIndex = 501
        '
        'lblpnlNXDN
        '
        Me.lblpnlNXDN.AutoSize = True
        Me.lblpnlNXDN.Location = New System.Drawing.Point(6, 1)
        Me.lblpnlNXDN.Name = "lblpnlNXDN"
        Me.lblpnlNXDN.Size = New System.Drawing.Size(38, 13)
        Me.lblpnlNXDN.TabIndex = 60
        Me.lblpnlNXDN.Text = "NXDN"
        '
        'pnlNXDN
        '
        Me.pnlNXDN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNXDN.Controls.Add(Me.rtbGenUnitID)
        Me.pnlNXDN.Controls.Add(Me.lblGenUnitID)
        Me.pnlNXDN.Location = New System.Drawing.Point(0, 8)
        Me.pnlNXDN.Name = "pnlNXDN"
        Me.pnlNXDN.Size = New System.Drawing.Size(278, 30)
        Me.pnlNXDN.TabIndex = 2
        '
        'rtbGenUnitID
        '
        Me.rtbGenUnitID.DetectUrls = False
        Me.rtbGenUnitID.Location = New System.Drawing.Point(195, 5)
        Me.rtbGenUnitID.MaxLength = 5
        Me.rtbGenUnitID.Name = "rtbGenUnitID"
        Me.rtbGenUnitID.Size = New System.Drawing.Size(47, 20)
        Me.rtbGenUnitID.TabIndex = 0
        Me.rtbGenUnitID.Tag = "I|1|65519|"
        Me.rtbGenUnitID.Text = ""
        Me.rtbGenUnitID.WordWrap = False
        '
        'lblGenUnitID
        '
        Me.lblGenUnitID.AutoSize = True
        Me.lblGenUnitID.Location = New System.Drawing.Point(13, 8)
        Me.lblGenUnitID.Name = "lblGenUnitID"
        Me.lblGenUnitID.Size = New System.Drawing.Size(85, 13)
        Me.lblGenUnitID.TabIndex = 63
        Me.lblGenUnitID.Text = "Unit ID (this unit)"
        '
        'lblMicGain
        '
        Me.lblMicGain.AutoSize = True
        Me.lblMicGain.Location = New System.Drawing.Point(324, 173)
        Me.lblMicGain.Name = "lblMicGain"
        Me.lblMicGain.Size = New System.Drawing.Size(88, 13)
        Me.lblMicGain.TabIndex = 500
        Me.lblMicGain.Text = "Microphone Gain"
        '
        'flpMicGain
        '
        Me.flpMicGain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpMicGain.Controls.Add(Me.pnlMicGainDigital)
        Me.flpMicGain.Controls.Add(Me.pnlMicGainAnalog)
        Me.flpMicGain.Location = New System.Drawing.Point(318, 181)
        Me.flpMicGain.Name = "flpMicGain"
        Me.flpMicGain.Size = New System.Drawing.Size(278, 31)
        Me.flpMicGain.TabIndex = 1
        '
        'pnlMicGainDigital
        '
        Me.pnlMicGainDigital.Controls.Add(Me.rtbMicGainFixed)
        Me.pnlMicGainDigital.Controls.Add(Me.rbMicGainFixed)
        Me.pnlMicGainDigital.Controls.Add(Me.rbMicGainAGC)
        Me.pnlMicGainDigital.Location = New System.Drawing.Point(3, 3)
        Me.pnlMicGainDigital.Name = "pnlMicGainDigital"
        Me.pnlMicGainDigital.Size = New System.Drawing.Size(272, 25)
        Me.pnlMicGainDigital.TabIndex = 3
        '
        'rtbMicGainFixed
        '
        Me.rtbMicGainFixed.AccessibleName = "Mic Gain Fixed"
        Me.rtbMicGainFixed.Location = New System.Drawing.Point(74, 3)
        Me.rtbMicGainFixed.MaxLength = 3
        Me.rtbMicGainFixed.Name = "rtbMicGainFixed"
        Me.rtbMicGainFixed.Size = New System.Drawing.Size(47, 20)
        Me.rtbMicGainFixed.TabIndex = 3
        Me.rtbMicGainFixed.TabStop = False
        Me.rtbMicGainFixed.Tag = "I|0|255|"
        Me.rtbMicGainFixed.Text = "10"
        '
        'rbMicGainFixed
        '
        Me.rbMicGainFixed.AutoSize = True
        Me.rbMicGainFixed.Location = New System.Drawing.Point(3, 4)
        Me.rbMicGainFixed.Name = "rbMicGainFixed"
        Me.rbMicGainFixed.Size = New System.Drawing.Size(50, 17)
        Me.rbMicGainFixed.TabIndex = 2
        Me.rbMicGainFixed.TabStop = True
        Me.rbMicGainFixed.Text = "Fixed"
        Me.rbMicGainFixed.UseVisualStyleBackColor = True
        '
        'rbMicGainAGC
        '
        Me.rbMicGainAGC.AutoSize = True
        Me.rbMicGainAGC.Location = New System.Drawing.Point(188, 4)
        Me.rbMicGainAGC.Name = "rbMicGainAGC"
        Me.rbMicGainAGC.Size = New System.Drawing.Size(47, 17)
        Me.rbMicGainAGC.TabIndex = 4
        Me.rbMicGainAGC.TabStop = True
        Me.rbMicGainAGC.Text = "AGC"
        Me.rbMicGainAGC.UseVisualStyleBackColor = True
        '
        'pnlMicGainAnalog
        '
        Me.pnlMicGainAnalog.Controls.Add(Me.rbMicGainNom)
        Me.pnlMicGainAnalog.Controls.Add(Me.rbMicGainHigh)
        Me.pnlMicGainAnalog.Location = New System.Drawing.Point(3, 34)
        Me.pnlMicGainAnalog.Name = "pnlMicGainAnalog"
        Me.pnlMicGainAnalog.Size = New System.Drawing.Size(272, 21)
        Me.pnlMicGainAnalog.TabIndex = 2
        '
        'lblCallBoxOptions
        '
        Me.lblCallBoxOptions.AutoSize = True
        Me.lblCallBoxOptions.Location = New System.Drawing.Point(19, 25)
        Me.lblCallBoxOptions.Name = "lblCallBoxOptions"
        Me.lblCallBoxOptions.Size = New System.Drawing.Size(80, 13)
        Me.lblCallBoxOptions.TabIndex = 3
        Me.lblCallBoxOptions.Text = "Callbox Options"
        '
        'lblVolume
        '
        Me.lblVolume.AutoSize = True
        Me.lblVolume.Location = New System.Drawing.Point(324, 24)
        Me.lblVolume.Name = "lblVolume"
        Me.lblVolume.Size = New System.Drawing.Size(163, 13)
        Me.lblVolume.TabIndex = 57
        Me.lblVolume.Text = "Speaker Volume and Alert Tones"
        '
        'rtbCustID
        '
        Me.rtbCustID.Location = New System.Drawing.Point(78, 4)
        Me.rtbCustID.MaxLength = 35
        Me.rtbCustID.Name = "rtbCustID"
        Me.rtbCustID.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCustID.ShowSelectionMargin = True
        Me.rtbCustID.Size = New System.Drawing.Size(272, 21)
        Me.rtbCustID.TabIndex = 0
        Me.rtbCustID.Text = ""
        '
        'pnlCallBoxOptions
        '
        Me.pnlCallBoxOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCallBoxOptions.Controls.Add(Me.rtbResetTime)
        Me.pnlCallBoxOptions.Controls.Add(Me.chkExtPwr)
        Me.pnlCallBoxOptions.Controls.Add(Me.pnlBatSlpTme)
        Me.pnlCallBoxOptions.Controls.Add(Me.rtbRepDlyTime)
        Me.pnlCallBoxOptions.Controls.Add(Me.chkPowerSave)
        Me.pnlCallBoxOptions.Controls.Add(Me._lblMain_2)
        Me.pnlCallBoxOptions.Controls.Add(Me.chkPTTProg)
        Me.pnlCallBoxOptions.Controls.Add(Me._LblUOM_0)
        Me.pnlCallBoxOptions.Controls.Add(Me._LblUOM_1)
        Me.pnlCallBoxOptions.Controls.Add(Me.chkAutoTurnOff)
        Me.pnlCallBoxOptions.Controls.Add(Me._lblMain_1)
        Me.pnlCallBoxOptions.Controls.Add(Me.chkTxInhibit)
        Me.pnlCallBoxOptions.Location = New System.Drawing.Point(11, 31)
        Me.pnlCallBoxOptions.Name = "pnlCallBoxOptions"
        Me.pnlCallBoxOptions.Size = New System.Drawing.Size(300, 289)
        Me.pnlCallBoxOptions.TabIndex = 0
        '
        'pnlVolume
        '
        Me.pnlVolume.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlVolume.Controls.Add(Me.pnlBeepVol)
        Me.pnlVolume.Controls.Add(Me.rtbSpkrVol)
        Me.pnlVolume.Controls.Add(Me.lblUOMSpkrVol)
        Me.pnlVolume.Controls.Add(Me.lblSpkrVo)
        Me.pnlVolume.Controls.Add(Me.chkRxRogerBeep)
        Me.pnlVolume.Controls.Add(Me.chkTXBeepEnable)
        Me.pnlVolume.Controls.Add(Me.gbCallTone)
        Me.pnlVolume.Location = New System.Drawing.Point(318, 31)
        Me.pnlVolume.Name = "pnlVolume"
        Me.pnlVolume.Size = New System.Drawing.Size(278, 141)
        Me.pnlVolume.TabIndex = 0
        '
        'pnlBeepVol
        '
        Me.pnlBeepVol.Controls.Add(Me.rtbBeepVol)
        Me.pnlBeepVol.Controls.Add(Me.lblUOMBeepVol)
        Me.pnlBeepVol.Controls.Add(Me.lblBeepVol)
        Me.pnlBeepVol.Location = New System.Drawing.Point(6, 29)
        Me.pnlBeepVol.Name = "pnlBeepVol"
        Me.pnlBeepVol.Size = New System.Drawing.Size(266, 25)
        Me.pnlBeepVol.TabIndex = 44
        '
        'gbCallTone
        '
        Me.gbCallTone.Controls.Add(Me.pnlCallToneDuration)
        Me.gbCallTone.Controls.Add(Me.tlpCallTone)
        Me.gbCallTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbCallTone.Location = New System.Drawing.Point(1, 54)
        Me.gbCallTone.Name = "gbCallTone"
        Me.gbCallTone.Size = New System.Drawing.Size(274, 61)
        Me.gbCallTone.TabIndex = 1
        Me.gbCallTone.TabStop = False
        Me.gbCallTone.Text = "Call Tone"
        '
        'pnlCallToneDuration
        '
        Me.pnlCallToneDuration.Controls.Add(Me.rtbCALLTONEDuration)
        Me.pnlCallToneDuration.Controls.Add(Me.Label2)
        Me.pnlCallToneDuration.Controls.Add(Me.Label1)
        Me.pnlCallToneDuration.Location = New System.Drawing.Point(5, 37)
        Me.pnlCallToneDuration.Name = "pnlCallToneDuration"
        Me.pnlCallToneDuration.Size = New System.Drawing.Size(266, 23)
        Me.pnlCallToneDuration.TabIndex = 3
        '
        'rtbCALLTONEDuration
        '
        Me.rtbCALLTONEDuration.AccessibleName = ""
        Me.rtbCALLTONEDuration.Location = New System.Drawing.Point(190, 0)
        Me.rtbCALLTONEDuration.MaxLength = 3
        Me.rtbCALLTONEDuration.Name = "rtbCALLTONEDuration"
        Me.rtbCALLTONEDuration.Size = New System.Drawing.Size(47, 20)
        Me.rtbCALLTONEDuration.TabIndex = 0
        Me.rtbCALLTONEDuration.Tag = "D|0.5|8|"
        Me.rtbCALLTONEDuration.Text = ".5"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Call Tone Duration"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(243, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "sec"
        '
        'tlpCallTone
        '
        Me.tlpCallTone.ColumnCount = 4
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneOn, 3, 0)
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneLow, 2, 0)
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneDis, 0, 0)
        Me.tlpCallTone.Controls.Add(Me.rbSendCallToneHigh, 1, 0)
        Me.tlpCallTone.Location = New System.Drawing.Point(5, 11)
        Me.tlpCallTone.Name = "tlpCallTone"
        Me.tlpCallTone.RowCount = 1
        Me.tlpCallTone.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCallTone.Size = New System.Drawing.Size(267, 27)
        Me.tlpCallTone.TabIndex = 502
        '
        'rbSendCallToneOn
        '
        Me.rbSendCallToneOn.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbSendCallToneOn.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneOn.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneOn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneOn.Location = New System.Drawing.Point(261, 5)
        Me.rbSendCallToneOn.Name = "rbSendCallToneOn"
        Me.rbSendCallToneOn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneOn.Size = New System.Drawing.Size(80, 17)
        Me.rbSendCallToneOn.TabIndex = 3
        Me.rbSendCallToneOn.Text = "On"
        Me.rbSendCallToneOn.UseVisualStyleBackColor = False
        '
        'rbSendCallToneLow
        '
        Me.rbSendCallToneLow.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rbSendCallToneLow.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneLow.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneLow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneLow.Location = New System.Drawing.Point(175, 5)
        Me.rbSendCallToneLow.Name = "rbSendCallToneLow"
        Me.rbSendCallToneLow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneLow.Size = New System.Drawing.Size(80, 17)
        Me.rbSendCallToneLow.TabIndex = 2
        Me.rbSendCallToneLow.Text = "Low Level"
        Me.rbSendCallToneLow.UseVisualStyleBackColor = False
        '
        'rbSendCallToneDis
        '
        Me.rbSendCallToneDis.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbSendCallToneDis.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneDis.Checked = True
        Me.rbSendCallToneDis.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneDis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneDis.Location = New System.Drawing.Point(3, 5)
        Me.rbSendCallToneDis.Name = "rbSendCallToneDis"
        Me.rbSendCallToneDis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneDis.Size = New System.Drawing.Size(80, 17)
        Me.rbSendCallToneDis.TabIndex = 0
        Me.rbSendCallToneDis.TabStop = True
        Me.rbSendCallToneDis.Text = "None"
        Me.rbSendCallToneDis.UseVisualStyleBackColor = False
        '
        'rbSendCallToneHigh
        '
        Me.rbSendCallToneHigh.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rbSendCallToneHigh.BackColor = System.Drawing.SystemColors.Control
        Me.rbSendCallToneHigh.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbSendCallToneHigh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbSendCallToneHigh.Location = New System.Drawing.Point(89, 5)
        Me.rbSendCallToneHigh.Name = "rbSendCallToneHigh"
        Me.rbSendCallToneHigh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbSendCallToneHigh.Size = New System.Drawing.Size(80, 17)
        Me.rbSendCallToneHigh.TabIndex = 1
        Me.rbSendCallToneHigh.Text = "High Level"
        Me.rbSendCallToneHigh.UseVisualStyleBackColor = False
        '
        'pnlType
        '
        Me.pnlType.Controls.Add(Me.cmbType)
        Me.pnlType.Controls.Add(Me._lbl1_10)
        Me.pnlType.Location = New System.Drawing.Point(3, 3)
        Me.pnlType.Name = "pnlType"
        Me.pnlType.Size = New System.Drawing.Size(349, 21)
        Me.pnlType.TabIndex = 56
        '
        'pnlStatus
        '
        Me.pnlStatus.Controls.Add(Me.pnlStatus2)
        Me.pnlStatus.Location = New System.Drawing.Point(3, 729)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(605, 357)
        Me.pnlStatus.TabIndex = 0
        '
        'pnlStatus2
        '
        Me.pnlStatus2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlStatus2.Controls.Add(Me.LabelStatus2)
        Me.pnlStatus2.Controls.Add(Me.LabelStatus)
        Me.pnlStatus2.Controls.Add(Me.ProgressBar1)
        Me.pnlStatus2.Location = New System.Drawing.Point(0, 215)
        Me.pnlStatus2.Name = "pnlStatus2"
        Me.pnlStatus2.Size = New System.Drawing.Size(603, 134)
        Me.pnlStatus2.TabIndex = 19
        '
        'lblComStatus
        '
        Me.lblComStatus.AutoSize = True
        Me.lblComStatus.ForeColor = System.Drawing.Color.Red
        Me.lblComStatus.Location = New System.Drawing.Point(500, 9)
        Me.lblComStatus.Name = "lblComStatus"
        Me.lblComStatus.Size = New System.Drawing.Size(77, 13)
        Me.lblComStatus.TabIndex = 58
        Me.lblComStatus.Text = "Dis-Connected"
        '
        'flpMain
        '
        Me.flpMain.Controls.Add(Me.pnlTune)
        Me.flpMain.Controls.Add(Me.pnlMain)
        Me.flpMain.Controls.Add(Me.pnlStatus)
        Me.flpMain.Controls.Add(Me.rtbTerminal)
        Me.flpMain.Location = New System.Drawing.Point(0, 25)
        Me.flpMain.Name = "flpMain"
        Me.flpMain.Size = New System.Drawing.Size(608, 357)
        Me.flpMain.TabIndex = 59
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.pnlType)
        Me.pnlMain.Controls.Add(Me.pnlMain2)
        Me.pnlMain.Location = New System.Drawing.Point(3, 366)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(605, 357)
        Me.pnlMain.TabIndex = 0
        '
        'pnlTune
        '
        Me.pnlTune.Controls.Add(Me.cmdReset)
        Me.pnlTune.Controls.Add(Me.chkSetFreq)
        Me.pnlTune.Controls.Add(Me.lblModel)
        Me.pnlTune.Controls.Add(Me.lblSelect)
        Me.pnlTune.Controls.Add(Me.flpSelect)
        Me.pnlTune.Controls.Add(Me.rtbFreq)
        Me.pnlTune.Controls.Add(Me._lblFreq_0)
        Me.pnlTune.Controls.Add(Me._lbl2_1)
        Me.pnlTune.Controls.Add(Me.lblCustID)
        Me.pnlTune.Controls.Add(Me.flpAlign)
        Me.pnlTune.Location = New System.Drawing.Point(3, 3)
        Me.pnlTune.Name = "pnlTune"
        Me.pnlTune.Size = New System.Drawing.Size(605, 357)
        Me.pnlTune.TabIndex = 10015
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(372, 303)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(185, 25)
        Me.cmdReset.TabIndex = 9999
        Me.cmdReset.Text = "&Reset Radio to Factory Tuning"
        Me.cmdReset.UseVisualStyleBackColor = False
        '
        'chkSetFreq
        '
        Me.chkSetFreq.AutoSize = True
        Me.chkSetFreq.Location = New System.Drawing.Point(387, 3)
        Me.chkSetFreq.Name = "chkSetFreq"
        Me.chkSetFreq.Size = New System.Drawing.Size(95, 17)
        Me.chkSetFreq.TabIndex = 10013
        Me.chkSetFreq.Text = "Set Frequency"
        Me.chkSetFreq.UseVisualStyleBackColor = True
        Me.chkSetFreq.Visible = False
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.BackColor = System.Drawing.SystemColors.Control
        Me.lblModel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblModel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblModel.Location = New System.Drawing.Point(10, 10)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 10012
        Me.lblModel.Text = "Model:"
        '
        'lblSelect
        '
        Me.lblSelect.AutoSize = True
        Me.lblSelect.Location = New System.Drawing.Point(13, 47)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.Size = New System.Drawing.Size(37, 13)
        Me.lblSelect.TabIndex = 10003
        Me.lblSelect.Text = "Select"
        '
        'flpSelect
        '
        Me.flpSelect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.flpSelect.Controls.Add(Me.pnlSelect)
        Me.flpSelect.Location = New System.Drawing.Point(7, 54)
        Me.flpSelect.Name = "flpSelect"
        Me.flpSelect.Size = New System.Drawing.Size(92, 279)
        Me.flpSelect.TabIndex = 10002
        '
        'pnlSelect
        '
        Me.pnlSelect.Controls.Add(Me.cmdDTMF)
        Me.pnlSelect.Controls.Add(Me.cmdFreq)
        Me.pnlSelect.Controls.Add(Me.cmdTone)
        Me.pnlSelect.Controls.Add(Me.cmdExit)
        Me.pnlSelect.Controls.Add(Me.cmdPower)
        Me.pnlSelect.Controls.Add(Me.cmdDev)
        Me.pnlSelect.Controls.Add(Me.cmdModBal)
        Me.pnlSelect.Controls.Add(Me.cmdUser)
        Me.pnlSelect.Location = New System.Drawing.Point(3, 3)
        Me.pnlSelect.Name = "pnlSelect"
        Me.pnlSelect.Size = New System.Drawing.Size(82, 272)
        Me.pnlSelect.TabIndex = 0
        '
        'cmdDTMF
        '
        Me.cmdDTMF.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDTMF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDTMF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDTMF.Location = New System.Drawing.Point(5, 109)
        Me.cmdDTMF.Name = "cmdDTMF"
        Me.cmdDTMF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDTMF.Size = New System.Drawing.Size(70, 25)
        Me.cmdDTMF.TabIndex = 3
        Me.cmdDTMF.Text = "&DTMF"
        Me.cmdDTMF.UseVisualStyleBackColor = False
        '
        'cmdFreq
        '
        Me.cmdFreq.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFreq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFreq.Location = New System.Drawing.Point(5, 13)
        Me.cmdFreq.Name = "cmdFreq"
        Me.cmdFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFreq.Size = New System.Drawing.Size(70, 25)
        Me.cmdFreq.TabIndex = 0
        Me.cmdFreq.Text = "&Frequency"
        Me.cmdFreq.UseVisualStyleBackColor = False
        '
        'cmdTone
        '
        Me.cmdTone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTone.Location = New System.Drawing.Point(5, 45)
        Me.cmdTone.Name = "cmdTone"
        Me.cmdTone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTone.Size = New System.Drawing.Size(70, 25)
        Me.cmdTone.TabIndex = 1
        Me.cmdTone.Text = "T&one"
        Me.cmdTone.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(5, 245)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(70, 25)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdPower
        '
        Me.cmdPower.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPower.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPower.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPower.Location = New System.Drawing.Point(5, 141)
        Me.cmdPower.Name = "cmdPower"
        Me.cmdPower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPower.Size = New System.Drawing.Size(70, 25)
        Me.cmdPower.TabIndex = 4
        Me.cmdPower.Text = "&Power"
        Me.cmdPower.UseVisualStyleBackColor = False
        '
        'cmdDev
        '
        Me.cmdDev.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDev.Location = New System.Drawing.Point(5, 77)
        Me.cmdDev.Name = "cmdDev"
        Me.cmdDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDev.Size = New System.Drawing.Size(70, 25)
        Me.cmdDev.TabIndex = 2
        Me.cmdDev.Text = "&Voice"
        Me.cmdDev.UseVisualStyleBackColor = False
        '
        'cmdModBal
        '
        Me.cmdModBal.BackColor = System.Drawing.SystemColors.Control
        Me.cmdModBal.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdModBal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdModBal.Location = New System.Drawing.Point(5, 174)
        Me.cmdModBal.Name = "cmdModBal"
        Me.cmdModBal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdModBal.Size = New System.Drawing.Size(70, 25)
        Me.cmdModBal.TabIndex = 5
        Me.cmdModBal.Text = "Mod &Bal"
        Me.cmdModBal.UseVisualStyleBackColor = False
        '
        'cmdUser
        '
        Me.cmdUser.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUser.Location = New System.Drawing.Point(5, 205)
        Me.cmdUser.Name = "cmdUser"
        Me.cmdUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUser.Size = New System.Drawing.Size(70, 25)
        Me.cmdUser.TabIndex = 6
        Me.cmdUser.Text = "&Misc"
        Me.cmdUser.UseVisualStyleBackColor = False
        '
        'rtbFreq
        '
        Me.rtbFreq.BackColor = System.Drawing.Color.White
        Me.rtbFreq.Location = New System.Drawing.Point(474, 27)
        Me.rtbFreq.Multiline = False
        Me.rtbFreq.Name = "rtbFreq"
        Me.rtbFreq.Size = New System.Drawing.Size(81, 20)
        Me.rtbFreq.TabIndex = 10001
        Me.rtbFreq.TabStop = False
        Me.rtbFreq.Text = "450.050"
        '
        '_lblFreq_0
        '
        Me._lblFreq_0.AutoSize = True
        Me._lblFreq_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblFreq_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFreq_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFreq_0.Location = New System.Drawing.Point(359, 30)
        Me._lblFreq_0.Name = "_lblFreq_0"
        Me._lblFreq_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFreq_0.Size = New System.Drawing.Size(109, 13)
        Me._lblFreq_0.TabIndex = 48
        Me._lblFreq_0.Text = "Alignment Frequency:"
        '
        '_lbl2_1
        '
        Me._lbl2_1.AutoSize = True
        Me._lbl2_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl2_1.Location = New System.Drawing.Point(561, 30)
        Me._lbl2_1.Name = "_lbl2_1"
        Me._lbl2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl2_1.Size = New System.Drawing.Size(29, 13)
        Me._lbl2_1.TabIndex = 47
        Me._lbl2_1.Text = "MHz"
        '
        'lblCustID
        '
        Me.lblCustID.AutoSize = True
        Me.lblCustID.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustID.Location = New System.Drawing.Point(9, 30)
        Me.lblCustID.Name = "lblCustID"
        Me.lblCustID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustID.Size = New System.Drawing.Size(68, 13)
        Me.lblCustID.TabIndex = 44
        Me.lblCustID.Text = "Customer ID:"
        '
        'flpAlign
        '
        Me.flpAlign.Controls.Add(Me.pnlDev)
        Me.flpAlign.Controls.Add(Me.pnlTone)
        Me.flpAlign.Controls.Add(Me.pnlFreq)
        Me.flpAlign.Controls.Add(Me.pnl2Tone)
        Me.flpAlign.Controls.Add(Me.pnlPower)
        Me.flpAlign.Location = New System.Drawing.Point(102, 46)
        Me.flpAlign.Name = "flpAlign"
        Me.flpAlign.Size = New System.Drawing.Size(501, 293)
        Me.flpAlign.TabIndex = 10012
        '
        'pnlFreq
        '
        Me.pnlFreq.Controls.Add(Me.lblFreq)
        Me.pnlFreq.Controls.Add(Me.pnlFreq2)
        Me.pnlFreq.Location = New System.Drawing.Point(3, 591)
        Me.pnlFreq.Name = "pnlFreq"
        Me.pnlFreq.Size = New System.Drawing.Size(495, 288)
        Me.pnlFreq.TabIndex = 10006
        '
        'lblFreq
        '
        Me.lblFreq.AutoSize = True
        Me.lblFreq.Location = New System.Drawing.Point(16, -2)
        Me.lblFreq.Name = "lblFreq"
        Me.lblFreq.Size = New System.Drawing.Size(57, 13)
        Me.lblFreq.TabIndex = 10007
        Me.lblFreq.Text = "Frequency"
        '
        'pnlFreq2
        '
        Me.pnlFreq2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFreq2.Controls.Add(Me._cmdTune_1)
        Me.pnlFreq2.Controls.Add(Me.rtbDigFreqAdj)
        Me.pnlFreq2.Controls.Add(Me.rbDigFreqAdj)
        Me.pnlFreq2.Controls.Add(Me.rtbFreqAdj)
        Me.pnlFreq2.Controls.Add(Me._OptSelect_1)
        Me.pnlFreq2.Controls.Add(Me.cmdCancel_1)
        Me.pnlFreq2.Controls.Add(Me.rtbFreqHlp)
        Me.pnlFreq2.Controls.Add(Me._cmdSave_1)
        Me.pnlFreq2.Controls.Add(Me._hsbAdjust_1)
        Me.pnlFreq2.Location = New System.Drawing.Point(3, 5)
        Me.pnlFreq2.Name = "pnlFreq2"
        Me.pnlFreq2.Size = New System.Drawing.Size(488, 279)
        Me.pnlFreq2.TabIndex = 0
        '
        '_cmdTune_1
        '
        Me._cmdTune_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_1.Location = New System.Drawing.Point(19, 246)
        Me._cmdTune_1.Name = "_cmdTune_1"
        Me._cmdTune_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_1.Size = New System.Drawing.Size(63, 25)
        Me._cmdTune_1.TabIndex = 2
        Me._cmdTune_1.Text = "&Tune"
        Me._cmdTune_1.UseVisualStyleBackColor = False
        '
        'rtbDigFreqAdj
        '
        Me.rtbDigFreqAdj.Enabled = False
        Me.rtbDigFreqAdj.Location = New System.Drawing.Point(192, 39)
        Me.rtbDigFreqAdj.MaxLength = 4
        Me.rtbDigFreqAdj.Name = "rtbDigFreqAdj"
        Me.rtbDigFreqAdj.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigFreqAdj.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigFreqAdj.TabIndex = 10003
        Me.rtbDigFreqAdj.Tag = "I|0|255|"
        Me.rtbDigFreqAdj.Text = "35"
        '
        'rbDigFreqAdj
        '
        Me.rbDigFreqAdj.AutoSize = True
        Me.rbDigFreqAdj.BackColor = System.Drawing.SystemColors.Control
        Me.rbDigFreqAdj.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigFreqAdj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigFreqAdj.Location = New System.Drawing.Point(16, 38)
        Me.rbDigFreqAdj.Name = "rbDigFreqAdj"
        Me.rbDigFreqAdj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigFreqAdj.Size = New System.Drawing.Size(162, 17)
        Me.rbDigFreqAdj.TabIndex = 1
        Me.rbDigFreqAdj.TabStop = True
        Me.rbDigFreqAdj.Text = "Digital Frequency Adjustment"
        Me.rbDigFreqAdj.UseVisualStyleBackColor = False
        '
        'rtbFreqAdj
        '
        Me.rtbFreqAdj.Enabled = False
        Me.rtbFreqAdj.Location = New System.Drawing.Point(192, 13)
        Me.rtbFreqAdj.MaxLength = 4
        Me.rtbFreqAdj.Name = "rtbFreqAdj"
        Me.rtbFreqAdj.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbFreqAdj.Size = New System.Drawing.Size(33, 20)
        Me.rtbFreqAdj.TabIndex = 10001
        Me.rtbFreqAdj.Tag = "I|0|255|"
        Me.rtbFreqAdj.Text = "35"
        '
        '_OptSelect_1
        '
        Me._OptSelect_1.AutoSize = True
        Me._OptSelect_1.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_1.Checked = True
        Me._OptSelect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_1.Location = New System.Drawing.Point(16, 12)
        Me._OptSelect_1.Name = "_OptSelect_1"
        Me._OptSelect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_1.Size = New System.Drawing.Size(130, 17)
        Me._OptSelect_1.TabIndex = 0
        Me._OptSelect_1.TabStop = True
        Me._OptSelect_1.Text = "Frequency Adjustment"
        Me._OptSelect_1.UseVisualStyleBackColor = False
        '
        'cmdCancel_1
        '
        Me.cmdCancel_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_1.Enabled = False
        Me.cmdCancel_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_1.Location = New System.Drawing.Point(163, 246)
        Me.cmdCancel_1.Name = "cmdCancel_1"
        Me.cmdCancel_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_1.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_1.TabIndex = 4
        Me.cmdCancel_1.Text = "&Cancel"
        Me.cmdCancel_1.UseVisualStyleBackColor = False
        '
        'rtbFreqHlp
        '
        Me.rtbFreqHlp.BackColor = System.Drawing.Color.White
        Me.rtbFreqHlp.Location = New System.Drawing.Point(237, 6)
        Me.rtbFreqHlp.Name = "rtbFreqHlp"
        Me.rtbFreqHlp.ReadOnly = True
        Me.rtbFreqHlp.Size = New System.Drawing.Size(249, 235)
        Me.rtbFreqHlp.TabIndex = 10002
        Me.rtbFreqHlp.TabStop = False
        Me.rtbFreqHlp.Text = resources.GetString("rtbFreqHlp.Text")
        '
        '_cmdSave_1
        '
        Me._cmdSave_1.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_1.Enabled = False
        Me._cmdSave_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_1.Location = New System.Drawing.Point(91, 246)
        Me._cmdSave_1.Name = "_cmdSave_1"
        Me._cmdSave_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_1.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_1.TabIndex = 3
        Me._cmdSave_1.Text = "&Save"
        Me._cmdSave_1.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_1
        '
        Me._hsbAdjust_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_1.Enabled = False
        Me._hsbAdjust_1.Location = New System.Drawing.Point(19, 222)
        Me._hsbAdjust_1.Maximum = 9
        Me._hsbAdjust_1.Minimum = -255
        Me._hsbAdjust_1.Name = "_hsbAdjust_1"
        Me._hsbAdjust_1.Size = New System.Drawing.Size(209, 17)
        Me._hsbAdjust_1.TabIndex = 15
        Me._hsbAdjust_1.TabStop = True
        '
        'pnl2Tone
        '
        Me.pnl2Tone.Controls.Add(Me.lbl2Tone)
        Me.pnl2Tone.Controls.Add(Me.pnl2Tone2)
        Me.pnl2Tone.Location = New System.Drawing.Point(3, 885)
        Me.pnl2Tone.Name = "pnl2Tone"
        Me.pnl2Tone.Size = New System.Drawing.Size(495, 288)
        Me.pnl2Tone.TabIndex = 10010
        '
        'lbl2Tone
        '
        Me.lbl2Tone.AutoSize = True
        Me.lbl2Tone.Location = New System.Drawing.Point(16, -1)
        Me.lbl2Tone.Name = "lbl2Tone"
        Me.lbl2Tone.Size = New System.Drawing.Size(37, 13)
        Me.lbl2Tone.TabIndex = 0
        Me.lbl2Tone.Text = "DTMF"
        '
        'pnl2Tone2
        '
        Me.pnl2Tone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl2Tone2.Controls.Add(Me._OptSelect_30)
        Me.pnl2Tone2.Controls.Add(Me.rtb2toneWBDev)
        Me.pnl2Tone2.Controls.Add(Me._OptSelect_36)
        Me.pnl2Tone2.Controls.Add(Me.rtbDTMFDevHelp)
        Me.pnl2Tone2.Controls.Add(Me._hsbAdjust_7)
        Me.pnl2Tone2.Controls.Add(Me.rtb2toneNBDev)
        Me.pnl2Tone2.Controls.Add(Me._OptSelect_35)
        Me.pnl2Tone2.Controls.Add(Me.cmdCancel_7)
        Me.pnl2Tone2.Controls.Add(Me.rtbDTMFOffTime)
        Me.pnl2Tone2.Controls.Add(Me._cmdSave_7)
        Me.pnl2Tone2.Controls.Add(Me.rtbDTMFOnTime)
        Me.pnl2Tone2.Controls.Add(Me._OptSelect_34)
        Me.pnl2Tone2.Controls.Add(Me.rtbDTMFStartDly)
        Me.pnl2Tone2.Controls.Add(Me._cmdTune_7)
        Me.pnl2Tone2.Controls.Add(Me.rtb2ToneStartDly)
        Me.pnl2Tone2.Controls.Add(Me._OptSelect_31)
        Me.pnl2Tone2.Controls.Add(Me.rtbSidetoneLvl)
        Me.pnl2Tone2.Controls.Add(Me._OptSelect_33)
        Me.pnl2Tone2.Controls.Add(Me._OptSelect_32)
        Me.pnl2Tone2.Location = New System.Drawing.Point(3, 5)
        Me.pnl2Tone2.Name = "pnl2Tone2"
        Me.pnl2Tone2.Size = New System.Drawing.Size(488, 279)
        Me.pnl2Tone2.TabIndex = 0
        '
        '_OptSelect_30
        '
        Me._OptSelect_30.AutoSize = True
        Me._OptSelect_30.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_30.Checked = True
        Me._OptSelect_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_30.Location = New System.Drawing.Point(16, 12)
        Me._OptSelect_30.Name = "_OptSelect_30"
        Me._OptSelect_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_30.Size = New System.Drawing.Size(126, 17)
        Me._OptSelect_30.TabIndex = 99
        Me._OptSelect_30.TabStop = True
        Me._OptSelect_30.Text = "Wide Band Deviation"
        Me._OptSelect_30.UseVisualStyleBackColor = False
        '
        '_OptSelect_36
        '
        Me._OptSelect_36.AutoSize = True
        Me._OptSelect_36.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_36.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_36.Location = New System.Drawing.Point(16, 116)
        Me._OptSelect_36.Name = "_OptSelect_36"
        Me._OptSelect_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_36.Size = New System.Drawing.Size(120, 17)
        Me._OptSelect_36.TabIndex = 105
        Me._OptSelect_36.TabStop = True
        Me._OptSelect_36.Text = "DTMF Off Time (ms)"
        Me._OptSelect_36.UseVisualStyleBackColor = False
        '
        'rtbDTMFDevHelp
        '
        Me.rtbDTMFDevHelp.BackColor = System.Drawing.Color.White
        Me.rtbDTMFDevHelp.Location = New System.Drawing.Point(237, 6)
        Me.rtbDTMFDevHelp.Name = "rtbDTMFDevHelp"
        Me.rtbDTMFDevHelp.ReadOnly = True
        Me.rtbDTMFDevHelp.Size = New System.Drawing.Size(249, 235)
        Me.rtbDTMFDevHelp.TabIndex = 10008
        Me.rtbDTMFDevHelp.TabStop = False
        Me.rtbDTMFDevHelp.Text = resources.GetString("rtbDTMFDevHelp.Text")
        '
        '_hsbAdjust_7
        '
        Me._hsbAdjust_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_7.Enabled = False
        Me._hsbAdjust_7.Location = New System.Drawing.Point(19, 222)
        Me._hsbAdjust_7.Maximum = 264
        Me._hsbAdjust_7.Name = "_hsbAdjust_7"
        Me._hsbAdjust_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hsbAdjust_7.Size = New System.Drawing.Size(209, 17)
        Me._hsbAdjust_7.TabIndex = 111
        Me._hsbAdjust_7.TabStop = True
        '
        '_OptSelect_35
        '
        Me._OptSelect_35.AutoSize = True
        Me._OptSelect_35.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_35.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_35.Location = New System.Drawing.Point(16, 90)
        Me._OptSelect_35.Name = "_OptSelect_35"
        Me._OptSelect_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_35.Size = New System.Drawing.Size(120, 17)
        Me._OptSelect_35.TabIndex = 104
        Me._OptSelect_35.TabStop = True
        Me._OptSelect_35.Text = "DTMF On Time (ms)"
        Me._OptSelect_35.UseVisualStyleBackColor = False
        '
        'cmdCancel_7
        '
        Me.cmdCancel_7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_7.Enabled = False
        Me.cmdCancel_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_7.Location = New System.Drawing.Point(163, 246)
        Me.cmdCancel_7.Name = "cmdCancel_7"
        Me.cmdCancel_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_7.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_7.TabIndex = 108
        Me.cmdCancel_7.Text = "Cancel"
        Me.cmdCancel_7.UseVisualStyleBackColor = False
        '
        '_cmdSave_7
        '
        Me._cmdSave_7.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_7.Enabled = False
        Me._cmdSave_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_7.Location = New System.Drawing.Point(91, 246)
        Me._cmdSave_7.Name = "_cmdSave_7"
        Me._cmdSave_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_7.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_7.TabIndex = 107
        Me._cmdSave_7.Text = "Save"
        Me._cmdSave_7.UseVisualStyleBackColor = False
        '
        '_OptSelect_34
        '
        Me._OptSelect_34.AutoSize = True
        Me._OptSelect_34.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_34.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_34.Location = New System.Drawing.Point(16, 64)
        Me._OptSelect_34.Name = "_OptSelect_34"
        Me._OptSelect_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_34.Size = New System.Drawing.Size(132, 17)
        Me._OptSelect_34.TabIndex = 103
        Me._OptSelect_34.TabStop = True
        Me._OptSelect_34.Text = "DTMF Start Delay (ms)"
        Me._OptSelect_34.UseVisualStyleBackColor = False
        '
        'rtbDTMFStartDly
        '
        Me.rtbDTMFStartDly.AccessibleName = "DTMF Start Delay"
        Me.rtbDTMFStartDly.Enabled = False
        Me.rtbDTMFStartDly.Location = New System.Drawing.Point(192, 65)
        Me.rtbDTMFStartDly.MaxLength = 4
        Me.rtbDTMFStartDly.Name = "rtbDTMFStartDly"
        Me.rtbDTMFStartDly.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDTMFStartDly.Size = New System.Drawing.Size(33, 20)
        Me.rtbDTMFStartDly.TabIndex = 10003
        Me.rtbDTMFStartDly.Tag = "I|0|8000|"
        Me.rtbDTMFStartDly.Text = "34"
        '
        '_cmdTune_7
        '
        Me._cmdTune_7.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_7.Location = New System.Drawing.Point(19, 246)
        Me._cmdTune_7.Name = "_cmdTune_7"
        Me._cmdTune_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_7.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_7.TabIndex = 106
        Me._cmdTune_7.Text = "Tune"
        Me._cmdTune_7.UseVisualStyleBackColor = False
        '
        'rtb2ToneStartDly
        '
        Me.rtb2ToneStartDly.AccessibleName = "2-Tone Encode Start Delay"
        Me.rtb2ToneStartDly.Enabled = False
        Me.rtb2ToneStartDly.Location = New System.Drawing.Point(192, 143)
        Me.rtb2ToneStartDly.MaxLength = 4
        Me.rtb2ToneStartDly.Name = "rtb2ToneStartDly"
        Me.rtb2ToneStartDly.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtb2ToneStartDly.Size = New System.Drawing.Size(33, 20)
        Me.rtb2ToneStartDly.TabIndex = 10002
        Me.rtb2ToneStartDly.Tag = "I|0|8000|"
        Me.rtb2ToneStartDly.Text = "34"
        Me.rtb2ToneStartDly.Visible = False
        '
        '_OptSelect_31
        '
        Me._OptSelect_31.AutoSize = True
        Me._OptSelect_31.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_31.Location = New System.Drawing.Point(16, 38)
        Me._OptSelect_31.Name = "_OptSelect_31"
        Me._OptSelect_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_31.Size = New System.Drawing.Size(135, 17)
        Me._OptSelect_31.TabIndex = 100
        Me._OptSelect_31.TabStop = True
        Me._OptSelect_31.Text = "Narrow Band Deviation"
        Me._OptSelect_31.UseVisualStyleBackColor = False
        '
        'rtbSidetoneLvl
        '
        Me.rtbSidetoneLvl.AccessibleName = "Sidetone Level"
        Me.rtbSidetoneLvl.Enabled = False
        Me.rtbSidetoneLvl.Location = New System.Drawing.Point(192, 166)
        Me.rtbSidetoneLvl.MaxLength = 3
        Me.rtbSidetoneLvl.Name = "rtbSidetoneLvl"
        Me.rtbSidetoneLvl.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbSidetoneLvl.Size = New System.Drawing.Size(33, 20)
        Me.rtbSidetoneLvl.TabIndex = 10001
        Me.rtbSidetoneLvl.Tag = "I|0|100|"
        Me.rtbSidetoneLvl.Text = "25"
        Me.rtbSidetoneLvl.Visible = False
        '
        '_OptSelect_33
        '
        Me._OptSelect_33.AutoSize = True
        Me._OptSelect_33.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_33.Location = New System.Drawing.Point(16, 142)
        Me._OptSelect_33.Name = "_OptSelect_33"
        Me._OptSelect_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_33.Size = New System.Drawing.Size(176, 17)
        Me._OptSelect_33.TabIndex = 102
        Me._OptSelect_33.TabStop = True
        Me._OptSelect_33.Text = "2-Tone Encode Start Delay (ms)"
        Me._OptSelect_33.UseVisualStyleBackColor = False
        Me._OptSelect_33.Visible = False
        '
        '_OptSelect_32
        '
        Me._OptSelect_32.AutoSize = True
        Me._OptSelect_32.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_32.Location = New System.Drawing.Point(16, 165)
        Me._OptSelect_32.Name = "_OptSelect_32"
        Me._OptSelect_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_32.Size = New System.Drawing.Size(113, 17)
        Me._OptSelect_32.TabIndex = 101
        Me._OptSelect_32.TabStop = True
        Me._OptSelect_32.Text = "Sidetone Level (%)"
        Me._OptSelect_32.UseVisualStyleBackColor = False
        Me._OptSelect_32.Visible = False
        '
        'pnlPower
        '
        Me.pnlPower.Controls.Add(Me.lblPower)
        Me.pnlPower.Controls.Add(Me.pnlPower2)
        Me.pnlPower.Location = New System.Drawing.Point(3, 1179)
        Me.pnlPower.Name = "pnlPower"
        Me.pnlPower.Size = New System.Drawing.Size(495, 288)
        Me.pnlPower.TabIndex = 10011
        '
        'lblPower
        '
        Me.lblPower.AutoSize = True
        Me.lblPower.Location = New System.Drawing.Point(16, -2)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(37, 13)
        Me.lblPower.TabIndex = 0
        Me.lblPower.Text = "Power"
        '
        'pnlPower2
        '
        Me.pnlPower2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPower2.Controls.Add(Me.tlpTX_Analog_Digital)
        Me.pnlPower2.Controls.Add(Me.rtbHighPwrBal)
        Me.pnlPower2.Controls.Add(Me._OptSelect_21)
        Me.pnlPower2.Controls.Add(Me.rtbLowPwrBal)
        Me.pnlPower2.Controls.Add(Me.rtbHighPwr)
        Me.pnlPower2.Controls.Add(Me._OptSelect_22)
        Me.pnlPower2.Controls.Add(Me._OptSelect_23)
        Me.pnlPower2.Controls.Add(Me.rtbPowerHelp)
        Me.pnlPower2.Controls.Add(Me._OptSelect_20)
        Me.pnlPower2.Controls.Add(Me.cmdCancel_5)
        Me.pnlPower2.Controls.Add(Me.rtbLowPwr)
        Me.pnlPower2.Controls.Add(Me._cmdSave_5)
        Me.pnlPower2.Controls.Add(Me._hsbAdjust_5)
        Me.pnlPower2.Controls.Add(Me._cmdTune_5)
        Me.pnlPower2.Location = New System.Drawing.Point(3, 5)
        Me.pnlPower2.Name = "pnlPower2"
        Me.pnlPower2.Size = New System.Drawing.Size(488, 279)
        Me.pnlPower2.TabIndex = 0
        '
        'tlpTX_Analog_Digital
        '
        Me.tlpTX_Analog_Digital.ColumnCount = 2
        Me.tlpTX_Analog_Digital.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTX_Analog_Digital.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpTX_Analog_Digital.Controls.Add(Me.rbNXDN_DMR_TX, 1, 0)
        Me.tlpTX_Analog_Digital.Controls.Add(Me.rbAnalogTX, 0, 0)
        Me.tlpTX_Analog_Digital.Location = New System.Drawing.Point(37, 5)
        Me.tlpTX_Analog_Digital.Name = "tlpTX_Analog_Digital"
        Me.tlpTX_Analog_Digital.RowCount = 1
        Me.tlpTX_Analog_Digital.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTX_Analog_Digital.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tlpTX_Analog_Digital.Size = New System.Drawing.Size(165, 25)
        Me.tlpTX_Analog_Digital.TabIndex = 10006
        '
        'rbNXDN_DMR_TX
        '
        Me.rbNXDN_DMR_TX.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.rbNXDN_DMR_TX.AutoSize = True
        Me.rbNXDN_DMR_TX.Location = New System.Drawing.Point(108, 4)
        Me.rbNXDN_DMR_TX.Name = "rbNXDN_DMR_TX"
        Me.rbNXDN_DMR_TX.Size = New System.Drawing.Size(54, 17)
        Me.rbNXDN_DMR_TX.TabIndex = 2
        Me.rbNXDN_DMR_TX.TabStop = True
        Me.rbNXDN_DMR_TX.Text = "Digital"
        Me.rbNXDN_DMR_TX.UseVisualStyleBackColor = True
        '
        'rbAnalogTX
        '
        Me.rbAnalogTX.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbAnalogTX.AutoSize = True
        Me.rbAnalogTX.Location = New System.Drawing.Point(3, 4)
        Me.rbAnalogTX.Name = "rbAnalogTX"
        Me.rbAnalogTX.Size = New System.Drawing.Size(58, 17)
        Me.rbAnalogTX.TabIndex = 1
        Me.rbAnalogTX.TabStop = True
        Me.rbAnalogTX.Text = "Analog"
        Me.rbAnalogTX.UseVisualStyleBackColor = True
        '
        'rtbHighPwrBal
        '
        Me.rtbHighPwrBal.Enabled = False
        Me.rtbHighPwrBal.Location = New System.Drawing.Point(193, 178)
        Me.rtbHighPwrBal.MaxLength = 4
        Me.rtbHighPwrBal.Name = "rtbHighPwrBal"
        Me.rtbHighPwrBal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHighPwrBal.Size = New System.Drawing.Size(33, 20)
        Me.rtbHighPwrBal.TabIndex = 10003
        Me.rtbHighPwrBal.Tag = ""
        Me.rtbHighPwrBal.Text = "34"
        '
        '_OptSelect_21
        '
        Me._OptSelect_21.AutoSize = True
        Me._OptSelect_21.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_21.Location = New System.Drawing.Point(16, 61)
        Me._OptSelect_21.Name = "_OptSelect_21"
        Me._OptSelect_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_21.Size = New System.Drawing.Size(80, 17)
        Me._OptSelect_21.TabIndex = 183
        Me._OptSelect_21.TabStop = True
        Me._OptSelect_21.Text = "High Power"
        Me._OptSelect_21.UseVisualStyleBackColor = False
        '
        'rtbLowPwrBal
        '
        Me.rtbLowPwrBal.Enabled = False
        Me.rtbLowPwrBal.Location = New System.Drawing.Point(193, 152)
        Me.rtbLowPwrBal.MaxLength = 4
        Me.rtbLowPwrBal.Name = "rtbLowPwrBal"
        Me.rtbLowPwrBal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbLowPwrBal.Size = New System.Drawing.Size(33, 20)
        Me.rtbLowPwrBal.TabIndex = 10002
        Me.rtbLowPwrBal.Tag = ""
        Me.rtbLowPwrBal.Text = "34"
        '
        'rtbHighPwr
        '
        Me.rtbHighPwr.Enabled = False
        Me.rtbHighPwr.Location = New System.Drawing.Point(192, 62)
        Me.rtbHighPwr.MaxLength = 4
        Me.rtbHighPwr.Name = "rtbHighPwr"
        Me.rtbHighPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbHighPwr.Size = New System.Drawing.Size(33, 20)
        Me.rtbHighPwr.TabIndex = 10001
        Me.rtbHighPwr.Tag = ""
        Me.rtbHighPwr.Text = "34"
        '
        '_OptSelect_22
        '
        Me._OptSelect_22.AutoSize = True
        Me._OptSelect_22.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_22.Location = New System.Drawing.Point(17, 151)
        Me._OptSelect_22.Name = "_OptSelect_22"
        Me._OptSelect_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_22.Size = New System.Drawing.Size(120, 17)
        Me._OptSelect_22.TabIndex = 184
        Me._OptSelect_22.Text = "Low Power Balance"
        Me._OptSelect_22.UseVisualStyleBackColor = False
        '
        '_OptSelect_23
        '
        Me._OptSelect_23.AutoSize = True
        Me._OptSelect_23.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_23.Location = New System.Drawing.Point(17, 177)
        Me._OptSelect_23.Name = "_OptSelect_23"
        Me._OptSelect_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_23.Size = New System.Drawing.Size(122, 17)
        Me._OptSelect_23.TabIndex = 185
        Me._OptSelect_23.Text = "High Power Balance"
        Me._OptSelect_23.UseVisualStyleBackColor = False
        '
        'rtbPowerHelp
        '
        Me.rtbPowerHelp.BackColor = System.Drawing.Color.White
        Me.rtbPowerHelp.Location = New System.Drawing.Point(237, 6)
        Me.rtbPowerHelp.Name = "rtbPowerHelp"
        Me.rtbPowerHelp.ReadOnly = True
        Me.rtbPowerHelp.Size = New System.Drawing.Size(249, 235)
        Me.rtbPowerHelp.TabIndex = 10004
        Me.rtbPowerHelp.TabStop = False
        Me.rtbPowerHelp.Text = resources.GetString("rtbPowerHelp.Text")
        '
        '_OptSelect_20
        '
        Me._OptSelect_20.AutoSize = True
        Me._OptSelect_20.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_20.Checked = True
        Me._OptSelect_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_20.Location = New System.Drawing.Point(16, 38)
        Me._OptSelect_20.Name = "_OptSelect_20"
        Me._OptSelect_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_20.Size = New System.Drawing.Size(78, 17)
        Me._OptSelect_20.TabIndex = 182
        Me._OptSelect_20.TabStop = True
        Me._OptSelect_20.Text = "Low Power"
        Me._OptSelect_20.UseVisualStyleBackColor = False
        '
        'cmdCancel_5
        '
        Me.cmdCancel_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_5.Enabled = False
        Me.cmdCancel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_5.Location = New System.Drawing.Point(163, 246)
        Me.cmdCancel_5.Name = "cmdCancel_5"
        Me.cmdCancel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_5.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_5.TabIndex = 190
        Me.cmdCancel_5.Text = "&Cancel"
        Me.cmdCancel_5.UseVisualStyleBackColor = False
        '
        'rtbLowPwr
        '
        Me.rtbLowPwr.Enabled = False
        Me.rtbLowPwr.Location = New System.Drawing.Point(192, 39)
        Me.rtbLowPwr.MaxLength = 4
        Me.rtbLowPwr.Name = "rtbLowPwr"
        Me.rtbLowPwr.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbLowPwr.Size = New System.Drawing.Size(33, 20)
        Me.rtbLowPwr.TabIndex = 10000
        Me.rtbLowPwr.Tag = ""
        Me.rtbLowPwr.Text = "34"
        '
        '_cmdSave_5
        '
        Me._cmdSave_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_5.Enabled = False
        Me._cmdSave_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_5.Location = New System.Drawing.Point(91, 246)
        Me._cmdSave_5.Name = "_cmdSave_5"
        Me._cmdSave_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_5.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_5.TabIndex = 189
        Me._cmdSave_5.Text = "&Save"
        Me._cmdSave_5.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_5
        '
        Me._hsbAdjust_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_5.Enabled = False
        Me._hsbAdjust_5.Location = New System.Drawing.Point(19, 222)
        Me._hsbAdjust_5.Maximum = 72
        Me._hsbAdjust_5.Name = "_hsbAdjust_5"
        Me._hsbAdjust_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hsbAdjust_5.Size = New System.Drawing.Size(209, 17)
        Me._hsbAdjust_5.TabIndex = 91
        Me._hsbAdjust_5.TabStop = True
        '
        '_cmdTune_5
        '
        Me._cmdTune_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_5.Location = New System.Drawing.Point(19, 246)
        Me._cmdTune_5.Name = "_cmdTune_5"
        Me._cmdTune_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_5.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_5.TabIndex = 186
        Me._cmdTune_5.Text = "&Tune"
        Me._cmdTune_5.UseVisualStyleBackColor = False
        '
        'pnlDev
        '
        Me.pnlDev.Controls.Add(Me.lblDev)
        Me.pnlDev.Controls.Add(Me.pnlDev2)
        Me.pnlDev.Location = New System.Drawing.Point(3, 3)
        Me.pnlDev.Name = "pnlDev"
        Me.pnlDev.Size = New System.Drawing.Size(495, 288)
        Me.pnlDev.TabIndex = 10009
        '
        'lblDev
        '
        Me.lblDev.AutoSize = True
        Me.lblDev.Location = New System.Drawing.Point(16, -2)
        Me.lblDev.Name = "lblDev"
        Me.lblDev.Size = New System.Drawing.Size(82, 13)
        Me.lblDev.TabIndex = 10010
        Me.lblDev.Text = "Voice Deviation"
        '
        'pnlDev2
        '
        Me.pnlDev2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDev2.Controls.Add(Me._OptSelect_10)
        Me.pnlDev2.Controls.Add(Me.rtbVoiceQCWB)
        Me.pnlDev2.Controls.Add(Me.rtbVoiceWB)
        Me.pnlDev2.Controls.Add(Me.rtbDigitalDev)
        Me.pnlDev2.Controls.Add(Me._OptSelect_11)
        Me.pnlDev2.Controls.Add(Me.rtbDigitalSuperDev)
        Me.pnlDev2.Controls.Add(Me.rtbVoiceQCNB)
        Me.pnlDev2.Controls.Add(Me.rbDigitalSuperDev)
        Me.pnlDev2.Controls.Add(Me.rtbVoiceNB)
        Me.pnlDev2.Controls.Add(Me.rbDigitalDev)
        Me.pnlDev2.Controls.Add(Me._OptSelect_13)
        Me.pnlDev2.Controls.Add(Me._OptSelect_12)
        Me.pnlDev2.Controls.Add(Me.rtbVoiceDevHelp)
        Me.pnlDev2.Controls.Add(Me.cmdCancel_4)
        Me.pnlDev2.Controls.Add(Me._cmdSave_4)
        Me.pnlDev2.Controls.Add(Me._hsbAdjust_4)
        Me.pnlDev2.Controls.Add(Me._cmdTune_4)
        Me.pnlDev2.Location = New System.Drawing.Point(3, 5)
        Me.pnlDev2.Name = "pnlDev2"
        Me.pnlDev2.Size = New System.Drawing.Size(488, 279)
        Me.pnlDev2.TabIndex = 0
        '
        '_OptSelect_10
        '
        Me._OptSelect_10.AutoSize = True
        Me._OptSelect_10.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_10.Checked = True
        Me._OptSelect_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_10.Location = New System.Drawing.Point(17, 12)
        Me._OptSelect_10.Name = "_OptSelect_10"
        Me._OptSelect_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_10.Size = New System.Drawing.Size(110, 17)
        Me._OptSelect_10.TabIndex = 1
        Me._OptSelect_10.TabStop = True
        Me._OptSelect_10.Text = "Wideband, Carrier"
        Me._OptSelect_10.UseVisualStyleBackColor = False
        '
        'rtbVoiceQCWB
        '
        Me.rtbVoiceQCWB.Enabled = False
        Me.rtbVoiceQCWB.Location = New System.Drawing.Point(193, 39)
        Me.rtbVoiceQCWB.MaxLength = 4
        Me.rtbVoiceQCWB.Name = "rtbVoiceQCWB"
        Me.rtbVoiceQCWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceQCWB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceQCWB.TabIndex = 10002
        Me.rtbVoiceQCWB.Tag = ""
        Me.rtbVoiceQCWB.Text = "34"
        '
        'rtbVoiceWB
        '
        Me.rtbVoiceWB.Enabled = False
        Me.rtbVoiceWB.Location = New System.Drawing.Point(193, 13)
        Me.rtbVoiceWB.MaxLength = 4
        Me.rtbVoiceWB.Name = "rtbVoiceWB"
        Me.rtbVoiceWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceWB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceWB.TabIndex = 10001
        Me.rtbVoiceWB.Tag = ""
        Me.rtbVoiceWB.Text = "34"
        '
        'rtbDigitalDev
        '
        Me.rtbDigitalDev.Enabled = False
        Me.rtbDigitalDev.Location = New System.Drawing.Point(192, 114)
        Me.rtbDigitalDev.MaxLength = 4
        Me.rtbDigitalDev.Name = "rtbDigitalDev"
        Me.rtbDigitalDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigitalDev.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigitalDev.TabIndex = 10005
        Me.rtbDigitalDev.Tag = ""
        Me.rtbDigitalDev.Text = "34"
        '
        '_OptSelect_11
        '
        Me._OptSelect_11.AutoSize = True
        Me._OptSelect_11.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_11.Location = New System.Drawing.Point(17, 38)
        Me._OptSelect_11.Name = "_OptSelect_11"
        Me._OptSelect_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_11.Size = New System.Drawing.Size(117, 17)
        Me._OptSelect_11.TabIndex = 2
        Me._OptSelect_11.TabStop = True
        Me._OptSelect_11.Text = "Wideband, with QC"
        Me._OptSelect_11.UseVisualStyleBackColor = False
        '
        'rtbDigitalSuperDev
        '
        Me.rtbDigitalSuperDev.Enabled = False
        Me.rtbDigitalSuperDev.Location = New System.Drawing.Point(192, 137)
        Me.rtbDigitalSuperDev.MaxLength = 4
        Me.rtbDigitalSuperDev.Name = "rtbDigitalSuperDev"
        Me.rtbDigitalSuperDev.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDigitalSuperDev.Size = New System.Drawing.Size(33, 20)
        Me.rtbDigitalSuperDev.TabIndex = 10008
        Me.rtbDigitalSuperDev.Tag = ""
        Me.rtbDigitalSuperDev.Text = "34"
        '
        'rtbVoiceQCNB
        '
        Me.rtbVoiceQCNB.Enabled = False
        Me.rtbVoiceQCNB.Location = New System.Drawing.Point(193, 91)
        Me.rtbVoiceQCNB.MaxLength = 4
        Me.rtbVoiceQCNB.Name = "rtbVoiceQCNB"
        Me.rtbVoiceQCNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceQCNB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceQCNB.TabIndex = 10004
        Me.rtbVoiceQCNB.Tag = ""
        Me.rtbVoiceQCNB.Text = "34"
        '
        'rbDigitalSuperDev
        '
        Me.rbDigitalSuperDev.AutoSize = True
        Me.rbDigitalSuperDev.BackColor = System.Drawing.SystemColors.Control
        Me.rbDigitalSuperDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigitalSuperDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigitalSuperDev.Location = New System.Drawing.Point(16, 136)
        Me.rbDigitalSuperDev.Name = "rbDigitalSuperDev"
        Me.rbDigitalSuperDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigitalSuperDev.Size = New System.Drawing.Size(146, 17)
        Me.rbDigitalSuperDev.TabIndex = 10007
        Me.rbDigitalSuperDev.TabStop = True
        Me.rbDigitalSuperDev.Text = "Digital Super Narrowband"
        Me.rbDigitalSuperDev.UseVisualStyleBackColor = False
        '
        'rtbVoiceNB
        '
        Me.rtbVoiceNB.Enabled = False
        Me.rtbVoiceNB.Location = New System.Drawing.Point(193, 65)
        Me.rtbVoiceNB.MaxLength = 4
        Me.rtbVoiceNB.Name = "rtbVoiceNB"
        Me.rtbVoiceNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbVoiceNB.Size = New System.Drawing.Size(33, 20)
        Me.rtbVoiceNB.TabIndex = 10003
        Me.rtbVoiceNB.Tag = ""
        Me.rtbVoiceNB.Text = "34"
        '
        'rbDigitalDev
        '
        Me.rbDigitalDev.AutoSize = True
        Me.rbDigitalDev.BackColor = System.Drawing.SystemColors.Control
        Me.rbDigitalDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDigitalDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDigitalDev.Location = New System.Drawing.Point(16, 113)
        Me.rbDigitalDev.Name = "rbDigitalDev"
        Me.rbDigitalDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbDigitalDev.Size = New System.Drawing.Size(115, 17)
        Me.rbDigitalDev.TabIndex = 190
        Me.rbDigitalDev.TabStop = True
        Me.rbDigitalDev.Text = "Digital Narrowband"
        Me.rbDigitalDev.UseVisualStyleBackColor = False
        '
        '_OptSelect_13
        '
        Me._OptSelect_13.AutoSize = True
        Me._OptSelect_13.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_13.Location = New System.Drawing.Point(17, 90)
        Me._OptSelect_13.Name = "_OptSelect_13"
        Me._OptSelect_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_13.Size = New System.Drawing.Size(126, 17)
        Me._OptSelect_13.TabIndex = 4
        Me._OptSelect_13.TabStop = True
        Me._OptSelect_13.Text = "Narrowband, with QC"
        Me._OptSelect_13.UseVisualStyleBackColor = False
        '
        '_OptSelect_12
        '
        Me._OptSelect_12.AutoSize = True
        Me._OptSelect_12.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_12.Location = New System.Drawing.Point(17, 64)
        Me._OptSelect_12.Name = "_OptSelect_12"
        Me._OptSelect_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_12.Size = New System.Drawing.Size(119, 17)
        Me._OptSelect_12.TabIndex = 3
        Me._OptSelect_12.TabStop = True
        Me._OptSelect_12.Text = "Narrowband, Carrier"
        Me._OptSelect_12.UseVisualStyleBackColor = False
        '
        'rtbVoiceDevHelp
        '
        Me.rtbVoiceDevHelp.BackColor = System.Drawing.Color.White
        Me.rtbVoiceDevHelp.Location = New System.Drawing.Point(237, 6)
        Me.rtbVoiceDevHelp.Name = "rtbVoiceDevHelp"
        Me.rtbVoiceDevHelp.ReadOnly = True
        Me.rtbVoiceDevHelp.Size = New System.Drawing.Size(249, 235)
        Me.rtbVoiceDevHelp.TabIndex = 10006
        Me.rtbVoiceDevHelp.TabStop = False
        Me.rtbVoiceDevHelp.Text = resources.GetString("rtbVoiceDevHelp.Text")
        '
        'cmdCancel_4
        '
        Me.cmdCancel_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_4.Enabled = False
        Me.cmdCancel_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_4.Location = New System.Drawing.Point(163, 246)
        Me.cmdCancel_4.Name = "cmdCancel_4"
        Me.cmdCancel_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_4.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_4.TabIndex = 7
        Me.cmdCancel_4.Text = "&Cancel"
        Me.cmdCancel_4.UseVisualStyleBackColor = False
        '
        '_cmdSave_4
        '
        Me._cmdSave_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_4.Enabled = False
        Me._cmdSave_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_4.Location = New System.Drawing.Point(91, 246)
        Me._cmdSave_4.Name = "_cmdSave_4"
        Me._cmdSave_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_4.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_4.TabIndex = 6
        Me._cmdSave_4.Text = "&Save"
        Me._cmdSave_4.UseVisualStyleBackColor = False
        '
        '_hsbAdjust_4
        '
        Me._hsbAdjust_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_4.Enabled = False
        Me._hsbAdjust_4.Location = New System.Drawing.Point(19, 222)
        Me._hsbAdjust_4.Maximum = 264
        Me._hsbAdjust_4.Name = "_hsbAdjust_4"
        Me._hsbAdjust_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._hsbAdjust_4.Size = New System.Drawing.Size(209, 17)
        Me._hsbAdjust_4.TabIndex = 189
        Me._hsbAdjust_4.TabStop = True
        '
        '_cmdTune_4
        '
        Me._cmdTune_4.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_4.Location = New System.Drawing.Point(19, 246)
        Me._cmdTune_4.Name = "_cmdTune_4"
        Me._cmdTune_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_4.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_4.TabIndex = 5
        Me._cmdTune_4.Text = "&Tune"
        Me._cmdTune_4.UseVisualStyleBackColor = False
        '
        'pnlTone
        '
        Me.pnlTone.Controls.Add(Me.lblTone)
        Me.pnlTone.Controls.Add(Me.pnlTone2)
        Me.pnlTone.Location = New System.Drawing.Point(3, 297)
        Me.pnlTone.Name = "pnlTone"
        Me.pnlTone.Size = New System.Drawing.Size(495, 288)
        Me.pnlTone.TabIndex = 10008
        '
        'lblTone
        '
        Me.lblTone.AutoSize = True
        Me.lblTone.Location = New System.Drawing.Point(16, -2)
        Me.lblTone.Name = "lblTone"
        Me.lblTone.Size = New System.Drawing.Size(80, 13)
        Me.lblTone.TabIndex = 0
        Me.lblTone.Text = "Tone Deviation"
        '
        'pnlTone2
        '
        Me.pnlTone2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTone2.Controls.Add(Me._hsbAdjust_3)
        Me.pnlTone2.Controls.Add(Me.rtbQCDevWB)
        Me.pnlTone2.Controls.Add(Me._OptSelect_4)
        Me.pnlTone2.Controls.Add(Me.rtbQCDevNB)
        Me.pnlTone2.Controls.Add(Me.rtbQCDevHlp)
        Me.pnlTone2.Controls.Add(Me.cmdCancel_3)
        Me.pnlTone2.Controls.Add(Me._cmdTune_3)
        Me.pnlTone2.Controls.Add(Me._cmdSave_3)
        Me.pnlTone2.Controls.Add(Me._OptSelect_5)
        Me.pnlTone2.Location = New System.Drawing.Point(3, 5)
        Me.pnlTone2.Name = "pnlTone2"
        Me.pnlTone2.Size = New System.Drawing.Size(488, 279)
        Me.pnlTone2.TabIndex = 0
        '
        '_hsbAdjust_3
        '
        Me._hsbAdjust_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._hsbAdjust_3.Enabled = False
        Me._hsbAdjust_3.Location = New System.Drawing.Point(19, 222)
        Me._hsbAdjust_3.Maximum = 72
        Me._hsbAdjust_3.Name = "_hsbAdjust_3"
        Me._hsbAdjust_3.Size = New System.Drawing.Size(209, 17)
        Me._hsbAdjust_3.TabIndex = 10005
        Me._hsbAdjust_3.TabStop = True
        '
        'rtbQCDevWB
        '
        Me.rtbQCDevWB.Enabled = False
        Me.rtbQCDevWB.Location = New System.Drawing.Point(192, 13)
        Me.rtbQCDevWB.MaxLength = 4
        Me.rtbQCDevWB.Name = "rtbQCDevWB"
        Me.rtbQCDevWB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbQCDevWB.Size = New System.Drawing.Size(33, 20)
        Me.rtbQCDevWB.TabIndex = 10002
        Me.rtbQCDevWB.Tag = "I|0|255|"
        Me.rtbQCDevWB.Text = "34"
        '
        '_OptSelect_4
        '
        Me._OptSelect_4.AutoSize = True
        Me._OptSelect_4.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_4.Checked = True
        Me._OptSelect_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_4.Location = New System.Drawing.Point(16, 12)
        Me._OptSelect_4.Name = "_OptSelect_4"
        Me._OptSelect_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_4.Size = New System.Drawing.Size(95, 17)
        Me._OptSelect_4.TabIndex = 156
        Me._OptSelect_4.TabStop = True
        Me._OptSelect_4.Text = "Wideband, QC"
        Me._OptSelect_4.UseVisualStyleBackColor = False
        '
        'rtbQCDevNB
        '
        Me.rtbQCDevNB.Enabled = False
        Me.rtbQCDevNB.Location = New System.Drawing.Point(192, 39)
        Me.rtbQCDevNB.MaxLength = 4
        Me.rtbQCDevNB.Name = "rtbQCDevNB"
        Me.rtbQCDevNB.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbQCDevNB.Size = New System.Drawing.Size(33, 20)
        Me.rtbQCDevNB.TabIndex = 10001
        Me.rtbQCDevNB.Tag = "I|0|255|"
        Me.rtbQCDevNB.Text = "19"
        '
        'rtbQCDevHlp
        '
        Me.rtbQCDevHlp.BackColor = System.Drawing.Color.White
        Me.rtbQCDevHlp.Location = New System.Drawing.Point(237, 6)
        Me.rtbQCDevHlp.Name = "rtbQCDevHlp"
        Me.rtbQCDevHlp.ReadOnly = True
        Me.rtbQCDevHlp.Size = New System.Drawing.Size(249, 235)
        Me.rtbQCDevHlp.TabIndex = 10004
        Me.rtbQCDevHlp.TabStop = False
        Me.rtbQCDevHlp.Text = resources.GetString("rtbQCDevHlp.Text")
        '
        'cmdCancel_3
        '
        Me.cmdCancel_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel_3.Enabled = False
        Me.cmdCancel_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel_3.Location = New System.Drawing.Point(163, 246)
        Me.cmdCancel_3.Name = "cmdCancel_3"
        Me.cmdCancel_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel_3.Size = New System.Drawing.Size(65, 25)
        Me.cmdCancel_3.TabIndex = 179
        Me.cmdCancel_3.Text = "&Cancel"
        Me.cmdCancel_3.UseVisualStyleBackColor = False
        '
        '_cmdTune_3
        '
        Me._cmdTune_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdTune_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdTune_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdTune_3.Location = New System.Drawing.Point(19, 246)
        Me._cmdTune_3.Name = "_cmdTune_3"
        Me._cmdTune_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdTune_3.Size = New System.Drawing.Size(65, 25)
        Me._cmdTune_3.TabIndex = 177
        Me._cmdTune_3.Text = "&Tune"
        Me._cmdTune_3.UseVisualStyleBackColor = False
        '
        '_cmdSave_3
        '
        Me._cmdSave_3.BackColor = System.Drawing.SystemColors.Control
        Me._cmdSave_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdSave_3.Enabled = False
        Me._cmdSave_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdSave_3.Location = New System.Drawing.Point(91, 246)
        Me._cmdSave_3.Name = "_cmdSave_3"
        Me._cmdSave_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdSave_3.Size = New System.Drawing.Size(65, 25)
        Me._cmdSave_3.TabIndex = 178
        Me._cmdSave_3.Text = "&Save"
        Me._cmdSave_3.UseVisualStyleBackColor = False
        '
        '_OptSelect_5
        '
        Me._OptSelect_5.AutoSize = True
        Me._OptSelect_5.BackColor = System.Drawing.SystemColors.Control
        Me._OptSelect_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._OptSelect_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._OptSelect_5.Location = New System.Drawing.Point(16, 38)
        Me._OptSelect_5.Name = "_OptSelect_5"
        Me._OptSelect_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._OptSelect_5.Size = New System.Drawing.Size(104, 17)
        Me._OptSelect_5.TabIndex = 157
        Me._OptSelect_5.TabStop = True
        Me._OptSelect_5.Text = "Narrowband, QC"
        Me._OptSelect_5.UseVisualStyleBackColor = False
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadBufferSize = 15000
        Me.SerialPort1.WriteBufferSize = 3100
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 384)
        Me.Controls.Add(Me.lblComStatus)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.flpMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Channels"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.pnlBatSlpTme.ResumeLayout(False)
        Me.pnlBatSlpTme.PerformLayout()
        Me.pnlMain2.ResumeLayout(False)
        Me.pnlMain2.PerformLayout()
        Me.flpDigital.ResumeLayout(False)
        Me.pnl_DMR.ResumeLayout(False)
        Me.pnl_DMR.PerformLayout()
        Me.pnlDMR.ResumeLayout(False)
        Me.pnlDMR.PerformLayout()
        Me.pnl_NXDN.ResumeLayout(False)
        Me.pnl_NXDN.PerformLayout()
        Me.pnlNXDN.ResumeLayout(False)
        Me.pnlNXDN.PerformLayout()
        Me.flpMicGain.ResumeLayout(False)
        Me.pnlMicGainDigital.ResumeLayout(False)
        Me.pnlMicGainDigital.PerformLayout()
        Me.pnlMicGainAnalog.ResumeLayout(False)
        Me.pnlMicGainAnalog.PerformLayout()
        Me.pnlCallBoxOptions.ResumeLayout(False)
        Me.pnlCallBoxOptions.PerformLayout()
        Me.pnlVolume.ResumeLayout(False)
        Me.pnlVolume.PerformLayout()
        Me.pnlBeepVol.ResumeLayout(False)
        Me.pnlBeepVol.PerformLayout()
        Me.gbCallTone.ResumeLayout(False)
        Me.pnlCallToneDuration.ResumeLayout(False)
        Me.pnlCallToneDuration.PerformLayout()
        Me.tlpCallTone.ResumeLayout(False)
        Me.pnlType.ResumeLayout(False)
        Me.pnlType.PerformLayout()
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlStatus2.ResumeLayout(False)
        Me.pnlStatus2.PerformLayout()
        Me.flpMain.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlTune.ResumeLayout(False)
        Me.pnlTune.PerformLayout()
        Me.flpSelect.ResumeLayout(False)
        Me.pnlSelect.ResumeLayout(False)
        Me.flpAlign.ResumeLayout(False)
        Me.pnlFreq.ResumeLayout(False)
        Me.pnlFreq.PerformLayout()
        Me.pnlFreq2.ResumeLayout(False)
        Me.pnlFreq2.PerformLayout()
        Me.pnl2Tone.ResumeLayout(False)
        Me.pnl2Tone.PerformLayout()
        Me.pnl2Tone2.ResumeLayout(False)
        Me.pnl2Tone2.PerformLayout()
        Me.pnlPower.ResumeLayout(False)
        Me.pnlPower.PerformLayout()
        Me.pnlPower2.ResumeLayout(False)
        Me.pnlPower2.PerformLayout()
        Me.tlpTX_Analog_Digital.ResumeLayout(False)
        Me.tlpTX_Analog_Digital.PerformLayout()
        Me.pnlDev.ResumeLayout(False)
        Me.pnlDev.PerformLayout()
        Me.pnlDev2.ResumeLayout(False)
        Me.pnlDev2.PerformLayout()
        Me.pnlTone.ResumeLayout(False)
        Me.pnlTone.PerformLayout()
        Me.pnlTone2.ResumeLayout(False)
        Me.pnlTone2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
