' Handles the main form's Edit and Radio menu commands: editing dialogs, entering and leaving the
' alignment (tuning) panel, reading and programming a radio, firmware upgrades, the auto-read
' setting, a terminal view, and a hex text dump of the radio data buffer. Most radio commands
' follow the same order: disable menus, confirm the radio answers (PingRadio and/or
' ListenForModel), check the reported model and type against the loaded ModelName and
' Globals.RadioType, act, then call EnableMenus("") and reset the cursor. En_Dis_Menus and
' EnableMenus/DisableMenus share control of menu enabled states. The tuning and terminal items use
' their Checked flag as the record of which mode the form is in.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.IO.Ports
Imports System.Management
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    
    ''' <summary>
    ''' One handler for several Edit menu items, dispatched on the sender's Name, so renaming a menu
    ''' item breaks its Case. Local RadioType and RadioModel receive what the connected radio
    ''' reports; they are separate from the form-level and Globals values describing the loaded
    ''' data.
    ''' </summary>
    Public Sub mEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mEdit_Frequency.Click, tsmAditionalOptions.Click, mEditMessages.Click, mTuneRadio.Click, mRadioID.Click, mFrequency_Table.Click, mEditNXDN.Click
        Dim RadioModel As String = ""
        Dim RadioFirmVersion As Single
        Dim RadioType As Byte
        Select Case eventSender.name
            Case "mEdit_Frequency"
                cmdFreqTone_Click(eventSender, eventArgs)
                EnableMenus("")
            Case "tsmAditionalOptions"
                ' Passes cmdAdvancedOpt as the sender so cmdPQC_Click runs as if that button had
                ' been pressed.
                cmdPQC_Click(cmdAdvancedOpt, New System.EventArgs())
            Case "mEditMessages"
                ' Pending edits on the main form are committed before the messages dialog opens;
                ' if the commit fails the dialog is not shown at all.
                If (CommitMainFormData()) = True Then
                    ' _frmMessages is True only while the modal messages dialog is open.
                    _frmMessages = True
                    frmMessages.ShowDialog()
                    _frmMessages = False
                    Activate()
                Else
                    MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                End If
                EnableMenus("")
            Case "mRadioID"
                ' ShowDialog on a form that is already visible throws, so an open read-only dialog
                ' is only brought forward with a beep.
                If frmReadOnlyHidden.Visible = True Then
                    Beep()
                    frmReadOnlyHidden.Activate()
                    Exit Sub
                End If
                frmReadOnlyHidden.ShowDialog()
                EnableMenus("")
                
            Case "mFrequency_Table"
                diaFreqTable.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes; disposing it here
                ' means the next use of the default instance gets a fresh form.
                diaFreqTable.Dispose()
                EnableMenus("")
            Case "mTuneRadio"
                ' Checked means tuning mode is active, so this branch leaves it: menus come back,
                ' and the main panel replaces the tuning panel.
                If mTuneRadio.Checked = True Then
                    En_Dis_Menus(True, mTuneRadio)
                    mTuneRadio.Checked = False
                    pnlMain.Visible = True
                    pnlMain.Enabled = True
                    pnlTune.Visible = False
                    pnlTune.Enabled = False
                    EnableMenus("")
                    Cursor = Cursors.Default
                Else
                    ' Entering tuning mode: every failure path below must call EnableMenus("")
                    ' before exiting, or the menus stay disabled.
                    DisableMenus()
                    If ListenForModel(RadioType, RadioModel, RadioFirmVersion, MemMapId) = False Then
                        Beep()
                        MsgBox("Radio is not detected or is busy! Please wait" & vbCrLf & "before trying again.", MsgBoxStyle.Critical, "No Radio!")
                        Me.Show()
                        EnableMenus("")
                        Exit Sub
                    End If
                    If RadioModel = "Unrecognized" Then
                        Beep()
                        MsgBox("Radio Model is not recognized!  Update Programmer!", MsgBoxStyle.Critical, "New Model!")
                        Me.Show()
                        EnableMenus("")
                        Exit Sub
                    End If
                    ' The radio is read again only when its reported model or firmware type
                    ' differs from the data currently loaded, so alignment matches the connected
                    ' unit.
                    If Not ModelName = RadioModel Or Not RadioType = Globals.RadioType Then
                        ReadRadio()
                    End If
                    Sleep(255)
                    ' A failed password check leaves tuning mode off and puts the main panels back
                    ' exactly as on exit from tuning.
                    If Not CheckPassword() Then
                        EnableMenus("")
                        ResetStatusBar()
                        pnlMain2.Visible = True
                        pnlMain.Visible = True
                        pnlMain.Enabled = True
                        pnlTune.Visible = False
                        pnlTune.Enabled = False
                        [Refresh]()
                        Exit Sub
                    End If
                    pnlStatus.Visible = True
                    LabelStatus.Text = "Reading Tune Data"
                    If ReadAlignmentData() = True Then
                        ' OldValue is cleared before Align_Load fills the controls, then set to
                        ' the numeric value of the analog frequency adjustment box once loading is
                        ' done.
                        OldValue = ""
                        Align_Load()
                        OldValue = Val(rtbFreqAdj.Text)
                        EnableMenus("")
                        ' Passing False disables the file, edit and radio-config menus while
                        ' tuning; the same call with True on exit restores them.
                        En_Dis_Menus(False, mTuneRadio)
                        mTuneRadio.Checked = True
                        pnlMain.Enabled = False
                        pnlMain.Visible = False
                        pnlTune.Enabled = True
                        pnlTune.Visible = True
                        pnlTune.BringToFront()
                        cmdFreq.Focus()
                        Cursor = Cursors.Default
                    Else
                        pnlStatus.Visible = False
                        ResetStatusBar()
                        EnableMenus("")
                        Cursor = Cursors.Default
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Writes the radio data buffer to a user-chosen text file as a hex dump. RecallRadioData must
    ''' succeed first; a user cancel (MyCancel) suppresses the error box, and both Reading and
    ''' MyCancel are reset on that path.
    ''' </summary>
    Public Sub SaveTextRDF()
        Dim Save_file_text As String
        Dim q As Integer
        Dim SPG As Exception
        Dim fnum As Integer() = New Integer(0) {}
        If RecallRadioData() = False Then
            If MyCancel = False Then
                MsgBox("Error reading data file...", MsgBoxStyle.Critical, "File System Error")
            End If
            Reading = False : MyCancel = False : Exit Sub
        End If
        Dim file_name As String = ""
        ' Let the user select a file.
        SaveFileDialog1.Filter = "Text Files (*.txt)|*.txt"
        SaveFileDialog1.FilterIndex = 2
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Get the file name.
            file_name = SaveFileDialog1.FileName
            ' Save the file on the disk.
            Try
                ' File number 1 is fixed rather than taken from FreeFile, so it must not already
                ' be open elsewhere when this runs.
                FileOpen(1, file_name, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            Catch SPG
                MsgBox("Can not access " & file_name & " " & SPG.Message)
                fnum(0) = 1
                ' The catch path closes file 1 before leaving so a failed open does not leave that
                ' number held.
                FileClose(fnum)
                Exit Sub
            End Try
            q = 0
            ' Each pass writes one line: a 3-digit hex offset, two spaces, then 16 bytes as four
            ' space-separated groups of four two-digit hex values. q advances by 16 (15 then 1),
            ' so 1024 bytes give 64 lines, offsets 0, 16, 32 and so on; inbuf must hold at least
            ' 1024 bytes.
            While (q < 1024)
                Save_file_text = formattedHexint(q, 3) & "  " & formattedHex(inbuf(q), 2) & formattedHex(inbuf(q + 1), 2) & formattedHex(inbuf(q + 2), 2) & formattedHex(inbuf(q + 3), 2) & " "
                Save_file_text = Save_file_text & formattedHex(inbuf(q + 4), 2) & formattedHex(inbuf(q + 5), 2) & formattedHex(inbuf(q + 6), 2) & formattedHex(inbuf(q + 7), 2) & " "
                Save_file_text = Save_file_text & formattedHex(inbuf(q + 8), 2) & formattedHex(inbuf(q + 9), 2) & formattedHex(inbuf(q + 10), 2) & formattedHex(inbuf(q + 11), 2) & " "
                Save_file_text = Save_file_text & formattedHex(inbuf(q + 12), 2) & formattedHex(inbuf(q + 13), 2) & formattedHex(inbuf(q + 14), 2) & formattedHex(inbuf(q + 15), 2) & vbCrLf
                Print(1, Save_file_text)
                q = q + 15
                q = q + 1
            End While
            fnum(0) = 1
            FileClose(fnum)
        End If
    End Sub
    ''' <summary>
    ''' Sets menu enabled states for two modes keyed on the item's Name: En_Dis False disables menus
    ''' that must not be used during the mode, True restores them. For the terminal item it also
    ''' sets the Checked mark opposite to En_Dis.
    ''' </summary>
    Private Sub En_Dis_Menus(ByVal En_Dis As Boolean, ByVal tsmItem As System.Windows.Forms.ToolStripItem)
        ' disable common menus
        Select Case tsmItem.Name
            Case "mTuneRadio"
                mfileOpen.Enabled = En_Dis
                mfileSave.Enabled = En_Dis
                mfilePageSetup.Enabled = En_Dis
                mfilePrintPreview.Enabled = En_Dis
                mfilePrint.Enabled = En_Dis
                _menuRadio_0.Enabled = En_Dis
                mEdit_Frequency.Enabled = En_Dis
                tsmAditionalOptions.Enabled = En_Dis
                mEditMessages.Enabled = En_Dis
                mRadioID.Enabled = En_Dis
                mFrequency_Table.Enabled = En_Dis
                tsmSelcall_Table.Enabled = En_Dis
            Case "mradioTerminal"
                mfileOpen.Enabled = En_Dis
                mfileSave.Enabled = En_Dis
                mfilePageSetup.Enabled = En_Dis
                mfilePrintPreview.Enabled = En_Dis
                mfilePrint.Enabled = En_Dis
                If En_Dis = True Then
                    mradioTerminal.Checked = False
                Else
                    mradioTerminal.Checked = True
                End If
        End Select
        ' Read, program and firmware menus are enabled only when both enabling and Connected is
        ' True; any disable call, or a call while disconnected, turns them off regardless of mode.
        If (Connected = True) And (En_Dis = True) Then
            mradioRead.Enabled = En_Dis
            mradioProgram.Enabled = En_Dis
            tsmradioFirmware.Enabled = En_Dis
            _menuEdit_0.Enabled = En_Dis
            tsmNXDN_Firmware.Enabled = En_Dis
            tsmDMR_Firmware.Enabled = En_Dis
        Else
            mradioRead.Enabled = False
            mradioProgram.Enabled = False
            tsmradioFirmware.Enabled = False
            _menuEdit_0.Enabled = False
            tsmNXDN_Firmware.Enabled = False
            tsmDMR_Firmware.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' One handler for the Radio menu items, dispatched on the sender's Name. Reading and
    ''' programming both confirm the radio responds before touching it; programming adds model,
    ''' firmware-type and digital-board checks before ProgramRadio runs.
    ''' </summary>
    Public Sub mRadio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AutoRead.Click, mradioProgram.Click, mradioRead.Click, mradioTerminal.Click
        Dim RadioModel As String
        Dim RadioType As Byte
        Dim FentLen, MemMapId As Integer
        Dim RadioFirmVersion, temp As Single
        Dim answer, boardStatus As Short
        Dim modelOK As Boolean
        RadioModel = ""
        Select Case eventSender.name
            Case "mradioRead"
                If PingRadio() = False Then
                    ' When PingRadio fails while InBoot is set, the boot flag is cleared and menus
                    ' are restored without the power-cycle message; otherwise the message is shown
                    ' and the handler exits.
                    If InBoot = True Then
                        InBoot = False
                        ResetStatusBar()
                        EnableMenus("")
                        Cursor = Cursors.Default
                    Else
                        ResetStatusBar()
                        Cursor = Cursors.Default
                        MsgBox("Radio is not communicating. Please cycle the power on the" & vbCrLf & "radio and verify the radio is not transmitting before reading.")
                        Exit Sub
                    End If
                Else
                    ReadRadio()
                    ResetStatusBar()
                End If
            Case "mradioProgram"
                temp = fwrev
                DisableMenus()
                ' Form edits are committed into the radio data before anything is sent, so the
                ' programmed data includes what is on screen.
                If CommitMainFormData() = False Then
                    Beep()
                    MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                End If
                If PingRadio() = False Then
                    ResetStatusBar()
                    Cursor = Cursors.Default
                    Beep()
                    EnableMenus("")
                    Exit Sub
                End If
                If ListenForModel(RadioType, RadioModel, RadioFirmVersion, MemMapId) = False Then
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                End If
                modelOK = True
                ' modelOK becomes False only when the model the radio reports differs from the
                ' loaded ModelName; the check runs after the firmware-type check below.
                If RadioModel = ModelName Then
                Else
                    modelOK = False
                End If
                ' The radio's firmware type must be at least the type the loaded data was built
                ' for. Example: data of type 43 sent to a radio reporting 41 is refused, while
                ' data of type 41 may go to a radio reporting 43.
                If RadioType < Globals.RadioType Then
                    MsgBox("Warning! Firmware Version " & Globals.RadioType & " cannot be programmed into a radio with version " & RadioType & " Firmware.", MsgBoxStyle.Critical, "Radio Programming Error!")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                End If
                If modelOK = False Then
                    MsgBox("Warning! " + ModelName + " cannot be programmed into " + RadioModel, MsgBoxStyle.Critical, "Radio Programming Error!")
                    Me.Show()
                    EnableMenus("")
                    Exit Sub
                End If
                ' For radio type 41 the digital board is checked. digitalBoardOK returning 0 only
                ' prompts when DigitalMode is on; returning 1 offers a re-flash first, and
                ' declining it still prompts in DigitalMode.
                If RadioType = 41 Then
                    boardStatus = digitalBoardOK()
                    If (DigitalMode = True) And (boardStatus = 0) Then
                        answer = MsgBox("Continuing will program a digital frequency into a radio without" & vbCrLf & "a working digital board. Do you wish to continue?", MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, "Bad or Missing Digital Board!")
                        If answer <> vbOK Then
                            Me.Show()
                            EnableMenus("")
                            Exit Sub
                        End If
                    ElseIf boardStatus = 1 Then
                        If MsgBox("Firmware in the NXDN board is corrupt. A re-flash of the NXDN board" & vbCrLf & "is needed. Please contact Customer Service for assistance. Do you" & vbCrLf & "wish to re-flash the radio at this time?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "Bad Firmware!") = vbYes Then ' flash the NXDN board
                            ' Yes runs the NXDN board firmware handler through the menu item and
                            ' then exits, so programming does not run after a re-flash.
                            tsmNXDN_Firmware.PerformClick()
                            Me.Show()
                            EnableMenus("")
                            Exit Sub
                        Else
                            If DigitalMode = True Then
                                answer = MsgBox("Continuing will program a digital frequency into a radio without" & vbCrLf & "a working digital board. Do you wish to continue?", MsgBoxStyle.Critical Or MsgBoxStyle.OkCancel, "Bad or Missing Digital Board!")
                                If answer <> vbOK Then
                                    Me.Show()
                                    EnableMenus("")
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
                If (ProgramRadio(RadioData, RadioType, RadioModel, RadioFirmVersion, MemMapId) = True) Then
                    EnableMenus("")
                    ' With AUTOTURNOFF set, a second notice follows the completion message.
                    If RadioData.UserPrefs.AUTOTURNOFF = True Then
                        MsgBox("Radio Programming Complete.", MsgBoxStyle.OkOnly, "Radio Programming")
                        MsgBox("Disconnect USB cable to enable Automatic Turn-Off.", MsgBoxStyle.OkOnly, "Automatic Turn-Off")
                    Else
                        MsgBox("Radio Programming Complete.", MsgBoxStyle.OkOnly, "Radio Programming")
                    End If
                Else
                    EnableMenus("")
                    MsgBox("Radio Programming Error.", MsgBoxStyle.OkOnly, "Radio Programming Error")
                End If
            Case "AutoRead"
                ' ProgCfg is the inverse of the check mark: unchecking stores 1, checking stores
                ' 0.
                If AutoRead.Checked = True Then
                    AutoRead.Checked = False
                    ProgCfg = 1
                Else
                    AutoRead.Checked = True
                    ProgCfg = 0
                End If
                ' FreeFile picks an unused file number, and binary FilePut writes the IniData
                ' structure from the start of rcps.ini. ProgCfg is appended as the last character
                ' of CurrFingerCode, so the auto-read choice is saved alongside the port and model
                ' name.
                FentLen = FreeFile()
                FileOpen(FentLen, AppPath & "\rcps.ini", OpenMode.Binary)
                IniData.CurrComPort = CurrComPort
                IniData.CurrFingerCode = CurrFingerCode & ProgCfg
                IniData.ModelName = ModelName
                FilePut(FentLen, IniData)
                Dim fnum As Integer() = New Integer(0) {}
                fnum(0) = FentLen
                FileClose(fnum)
            Case "mradioTerminal"
                ' Checked means the terminal view is showing, so this branch hides it and restores
                ' the menus.
                If mradioTerminal.Checked = True Then
                    En_Dis_Menus(True, mradioTerminal)
                    rtbTerminal.Visible = False
                    If Connected = True Then
                        ' When connected, this fixed command is sent as the terminal view closes.
                        Dim OutCmd As String = "????*00"
                        SendCommandToRadio(OutCmd, 0, Echo, 6)
                    End If
                    mradioTerminal.Checked = False
                    Cursor = Cursors.Default
                Else
                    ' The serial port is opened only if it is closed, so entering the terminal
                    ' view never reopens a port already in use.
                    If SerialPort1.IsOpen = False Then
                        SetSerialPort()
                    End If
                    mradioTerminal.Checked = True
                    rtbTerminal.BringToFront()
                    rtbTerminal.Visible = True
                    En_Dis_Menus(False, mradioTerminal)
                    Cursor = Cursors.Default
                    rtbTerminal.Focus()
                End If
                [Refresh]()
        End Select
    End Sub
    ''' <summary>
    ''' Both the DMR and NXDN sub-board firmware items share this path. ModelName itself is passed
    ''' to ListenForModel before ModelProperties runs, then UpgradeDsPIC33F does the upgrade; menus
    ''' are restored on success and on a failed detection alike.
    ''' </summary>
    Private Sub tsmSubBoard_Firmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDMR_Firmware.Click, tsmNXDN_Firmware.Click
        Dim temp As Single
        Dim newbyte As Byte
        Dim newint As Integer
        If ListenForModel(newbyte, ModelName, temp, newint) = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Me.Show()
            Cursor = Cursors.Default
            EnableMenus("")
            Exit Sub
        End If
        ModelProperties()
        UpgradeDsPIC33F()
        ResetStatusBar()
        EnableMenus("")
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Main radio firmware upgrade: detection must succeed, then ModelProperties runs before
    ''' GetFirmwareFile starts the upgrade.
    ''' </summary>
    Private Sub tsmradioFirmware_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmradioFirmware.Click
        Dim temp As Single
        Dim newbyte As Byte
        Dim newint As Integer
        If ListenForModel(newbyte, ModelName, temp, newint) = False Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Cursor = Cursors.Default
            Me.Show()
            Exit Sub
        End If
        ModelProperties()
        GetFirmwareFile()
        ResetStatusBar()
        EnableMenus("")
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Prepares the tuning panel. It sets tooltips, the adjust scrollbar range and which controls
    ''' each model shows, then fills the controls from the alignment data with loading set, and
    ''' finally selects the frequency adjustment.
    ''' </summary>
    Private Sub Align_Load()
        ToolTip1.SetToolTip(cmdFreq, "Trims the unit on frequency. Special equipment and expertise is required to" & vbCrLf & "set this correctly. Incorrect setting could cause violation of FCC rules.")
        ToolTip1.SetToolTip(cmdModBal, "Set the PLL Frequency Synthesizer for nominal transmit audio frequency response." & vbCrLf & "Special equipment and expertise is required to set this correctly.")
        ToolTip1.SetToolTip(cmdTone, "Used to set the QC tone deviation.")
        ToolTip1.SetToolTip(cmdDev, "Sets the maximum modulation levels for the voice audio components. Special equipment" & vbCrLf & "and expertise is required to set this correctly. Setting this value too high will" & vbCrLf & "cause violation of FCC rules.")
        ToolTip1.SetToolTip(cmdDTMF, "Used to set the Two Tone/DTMF Deviation and DTMF timing.")
        ToolTip1.SetToolTip(cmdPower, "Used to set the high and low power. Special equipment and expertise is required to" & vbCrLf & "set this correctly. Setting power too high will cause violation of FCC.")
        ToolTip1.SetToolTip(cmdUser, "Used to set the Low Battery levels and Power Saver Off Time.")
        ToolTip1.SetToolTip(rtbSidetoneLvl, "Used to set the Sidetone Level (0 to 100%).")
        ToolTip1.SetToolTip(rtb2ToneStartDly, "Used to set the 2-Tone Encode Start Delay (0 to 8000ms).")
        ToolTip1.SetToolTip(rtbDTMFStartDly, "Used to set the DTMF Start Delay (0 to 8000ms).")
        ToolTip1.SetToolTip(rtbDTMFOnTime, "Used to set the DTMF On Time (0 to 8000ms).")
        ToolTip1.SetToolTip(rtbDTMFOffTime, "Used to set the DTMF Off Time (0 to 8000ms).")
        ' Load_rtb_Helps runs after the button tooltips are set and before control visibility and
        ' data loading.
        Load_rtb_Helps()
        ' A scrollbar's Value can reach only Maximum - LargeChange + 1, so adding LargeChange - 1
        ' makes the top reachable value exactly 255 for types 41 and 43, or 63 otherwise. Example:
        ' LargeChange 10 gives Maximum 264, top Value 255.
        If (RadioType = 41) Or (RadioType = 43) Then
            _hsbAdjust_5.Maximum = 255 + _hsbAdjust_5.LargeChange - 1
        Else
            _hsbAdjust_5.Maximum = 63 + _hsbAdjust_5.LargeChange - 1
        End If
        ' These controls are hidden for every model; the branches below never show them again.
        cmdModBal.Visible = False
        cmdUser.Visible = False
        _OptSelect_22.Visible = False
        rtbLowPwrBal.Visible = False
        _OptSelect_23.Visible = False
        rtbHighPwrBal.Visible = False
        ' NXDN models show both analog and digital controls with analog TX selected; DMR models
        ' hide the analog controls and select digital TX; other models show only the analog
        ' controls.
        If NXDN_model = True Then
            rtbDigFreqAdj.Visible = True
            rbDigFreqAdj.Visible = True
            cmdTone.Visible = True
            cmdDTMF.Visible = True
            rtbFreqAdj.Visible = True
            _OptSelect_1.Visible = True
            _OptSelect_10.Visible = True
            rtbVoiceWB.Visible = True
            _OptSelect_11.Visible = True
            rtbVoiceQCWB.Visible = True
            _OptSelect_12.Visible = True
            rtbVoiceNB.Visible = True
            _OptSelect_13.Visible = True
            rtbVoiceQCNB.Visible = True
            tlpTX_Analog_Digital.Visible = True
            _OptSelect_1.Text = "Analog Frequency Adjustment"
            rbAnalogTX.Checked = True
            ' The displayed digital deviation is the distance of the stored value from 69, so
            ' stored 72 and stored 66 both show 3.
            rtbDigitalDev.Text = Math.Abs(currAlignmentData.DigN_DEV - 69)
            rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            rtbDigitalSuperDev.Text = Math.Abs(currAlignmentData.DigSN_DEV - 69)
            rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
            rbDigitalDev.Visible = True
            rtbDigitalDev.Visible = True
            rbDigitalSuperDev.Visible = True
            rtbDigitalSuperDev.Visible = True
        ElseIf DMR_model = True Then
            rtbDigFreqAdj.Visible = True
            rbDigFreqAdj.Visible = True
            cmdTone.Visible = False
            cmdDTMF.Visible = False
            rtbFreqAdj.Visible = False
            _OptSelect_1.Visible = False
            _OptSelect_10.Visible = False
            rtbVoiceWB.Visible = False
            _OptSelect_11.Visible = False
            rtbVoiceQCWB.Visible = False
            _OptSelect_12.Visible = False
            rtbVoiceNB.Visible = False
            _OptSelect_13.Visible = False
            rtbVoiceQCNB.Visible = False
            tlpTX_Analog_Digital.Visible = False
            ' Only the DMR branch also disables the analog/digital table, since DMR has no analog
            ' TX choice here.
            tlpTX_Analog_Digital.Enabled = False
            rbNXDN_DMR_TX.Checked = True
            rtbDigitalDev.Text = Math.Abs(currAlignmentData.DigN_DEV - 69)
            rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            rbDigitalDev.Visible = True
            rtbDigitalDev.Visible = True
            rbDigitalSuperDev.Visible = False
            rtbDigitalSuperDev.Visible = False
        Else
            rtbDigFreqAdj.Visible = False
            rbDigFreqAdj.Visible = False
            cmdTone.Visible = True
            cmdDTMF.Visible = True
            rtbFreqAdj.Visible = True
            _OptSelect_1.Visible = True
            _OptSelect_10.Visible = True
            rtbVoiceWB.Visible = True
            _OptSelect_11.Visible = True
            rtbVoiceQCWB.Visible = True
            _OptSelect_12.Visible = True
            rtbVoiceNB.Visible = True
            _OptSelect_13.Visible = True
            rtbVoiceQCNB.Visible = True
            _OptSelect_1.Text = "Frequency Adjustment"
            tlpTX_Analog_Digital.Visible = False
            rbAnalogTX.Checked = False
            rbNXDN_DMR_TX.Checked = False
            rbDigitalDev.Visible = False
            rtbDigitalDev.Visible = False
            rbDigitalSuperDev.Visible = False
            rtbDigitalSuperDev.Visible = False
        End If
        ' loading is True only while the Load* routines fill the controls from the alignment data.
        loading = True
        LoadCommonData()
        LoadFreqData()
        LoadToneData()
        LoadVoiceData()
        LoadDTMFData()
        LoadPowerData()
        loading = False
        ' The frequency adjustment starts selected once data is loaded, and NowTuning is set to 1
        ' only after setup is complete.
        cmdSelect_Click(cmdFreq, New System.EventArgs())
        NowTuning = 1
    End Sub
End Class
