' Runs the main programming form's startup, help, model selection, radio read and File menu
' handlers. Load prepares data buffers, lookup tables, the model list and the menus, then starts a
' background USB detection thread whose event enables the port menus through the UI thread.
' ReadRadio detects the model over the port, checks the password, loads model properties, reads
' memory and fills the form. Picking a model in cmbType loads its properties without a radio. The
' shared Reading flag makes the cmbType handler ignore selection changes, and the File menu
' commits form data before save and print and reloads the form after open.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Timers
Imports System.Management
Imports RQX_PCPS.RadioMem
Imports RQX_PCPS.Globals
Imports RQX_PCPS.Common
Imports RQX_PCPS.Types
Imports RQX_PCPS.Comm

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents rbSendCallToneOn As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Opens the document with the shell's associated program via ShellExecute, owned by the
    ''' desktop window, with show command 1 (normal window). It returns the raw ShellExecute result,
    ''' where 32 or less means failure; menuHelp_Click turns that code into a message.
    ''' </summary>
    Public Function StartDoc(ByRef DocName As String) As Integer
        Dim Rslt As Integer
        Dim desktopHandle As Integer = GetDesktopWindow()

        Rslt = ShellExecute(desktopHandle, "Open", DocName, "", "", 1)
        Return Rslt
    End Function

    ''' <summary>
    ''' Auto turn-off and power save exclude each other, so checking this unchecks and disables
    ''' power save and its sleep-time panel. Example: ChanStruct(0, 8) = &amp;H4C gives &amp;H4C And
    ''' &amp;H40 = &amp;H40, so the MURS branch also forces power save off. Unchecking outside MURS
    ''' only re-enables the checkbox, and the sleep panel keeps its state until power save is
    ''' clicked.
    ''' </summary>
    Private Sub chkAutoTurnOff_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAutoTurnOff.Click
        If chkAutoTurnOff.CheckState = CheckState.Checked Then
            chkPowerSave.Enabled = False
            chkPowerSave.CheckState = CheckState.Unchecked
            pnlBatSlpTme.Enabled = False
        ElseIf (RadioData.ChanStruct(0, 8) And &H40) = &H40 Then 'MURS frequencies
            chkPowerSave.Enabled = False
            chkPowerSave.CheckState = CheckState.Unchecked
        Else
            chkPowerSave.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The sleep-time panel is editable only while power save is checked.
    ''' </summary>
    Private Sub chkPowerSave_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPowerSave.Click
        If chkPowerSave.CheckState = CheckState.Checked Then
            pnlBatSlpTme.Enabled = True
        Else
            pnlBatSlpTme.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when detection, model recognition, the password and model properties all
    ''' succeed. A failed memory read still shows its message and returns True. Menus are disabled
    ''' first, and every failure path re-enables them with EnableMenus("") and restores the cursor
    ''' and status bar.
    ''' </summary>
    Public Function ReadRadio() As Boolean
        Dim radioid As String = ""
        Dim RetVal As Boolean = False

        ' The message and title are set before detection so the failure box below can show them.
        msgtext = "Radio is not detected or is busy! Please wait" & vbNewLine & "before trying again."
        msgtitle = "No Radio!"

        DisableMenus()

        Dim rver As Single
        Dim fwrev As Byte

        ' ListenForModel fills fwrev, radioid, rver and MemMapId by reference.
        If Not ListenForModel(fwrev, radioid, rver, MemMapId) Then
            Beep()
            MsgBox(msgtext, vbCritical, msgtitle)
            Me.Show()
            ResetStatusBar()
            EnableMenus("")
            Me.Cursor = Cursors.Default
            Reading = False
        Else
            If radioid = "Unrecognized" Then
                Beep()
                MsgBox("Radio Model is not recognized!  Update Programmer!", vbCritical, "New Model!")
                Me.Show()
                ResetStatusBar()
                Me.Cursor = Cursors.Default
                EnableMenus("")
                Return RetVal
            End If
            ' Globals.fwrev takes the Single rver, not the Byte fwrev filled by ListenForModel.
            ModelName = radioid 'this info is in the media file
            Globals.fwrev = rver 'this info is in the media file
            ' A password failure returns False but still shows pnlMain2 and re-enables the menus.
            If Not CheckPassword() Then
                EnableMenus("")
                ResetStatusBar()
                pnlMain2.Visible = True
                Me.Cursor = Cursors.Default
                Refresh()
            Else
                If Not ModelProperties() Then
                    Me.Show()
                    ResetStatusBar()
                    Me.Cursor = Cursors.Default
                    EnableMenus("")
                    Return RetVal
                End If
                'start writing to the screen!
                pnlType.Enabled = False
                ' Moves the drop-down to the detected model's position from the RadioList entry at
                ' SearchResult. cmbTypeLastIndex keeps the same index.
                Me.cmbType.SelectedIndex = RadioList(SearchResult).DropDownPos 'use the local radio list
                cmbTypeLastIndex = cmbType.SelectedIndex
                pnlStatus.Visible = True
                LabelStatus.Text = "Reading Radio" 'Reading read file

                ' Digital firmware revisions are queried only when the model flag and DigitalBoard
                ' are both set.
                If readCurrRadioData() Then
                    If NXDN_model And DigitalBoard Then
                        Get_NXDN_fwrev()
                    End If
                    If DMR_model And DigitalBoard Then
                        Get_DMR_fwrev()
                    End If
                    LoadMainFormData("")
                Else
                    MsgBox("Read Current Radio Data Failed", vbCritical, "Read Failed")
                End If

                ' The firmware submenus are exclusive: NXDN wins when both flags are set, because
                ' of the ElseIf.
                EnableMenus("mradioRead")
                mradioProgram.Enabled = True
                Me.cmdFreqTone.Enabled = True
                Me.tsmradioFirmware.Enabled = True
                If NXDN_model Then
                    Me.tsmNXDN_Firmware.Enabled = True
                ElseIf DMR_model Then
                    Me.tsmDMR_Firmware.Enabled = True
                End If

                Me._menuEdit_0.Enabled = True
                Me._menuRadio_0.Enabled = True

                WaitForModel = False
                Reading = False
                pnlType.Enabled = False
                RetVal = True
            End If

        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Runs for the window close box and for mfileQuit. Answering No cancels the close.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ans1 As MsgBoxResult?

        ans1 = MsgBox("Do you really want to exit the application?", vbQuestion + vbYesNo, Me.Text)
        If ans1 = MsgBoxResult.No Then
            e.Cancel = 1
            Exit Sub
        End If
        ' With no connection, CurrComPort is cleared to -1 and pending messages are pumped.
        If Not Connected Then
            CurrComPort = -1
            Application.DoEvents()
        Else
            ' Tuning mode is left through cmdExit's handler before the port is closed. Any
            ' exception from Close is swallowed so the form still closes.
            If mTuneRadio.Checked Then
                cmdExit.PerformClick()
            End If
            Try
                SerialPort1.Close()
            Catch ex As Exception
            Finally
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reads the number after "NT" in the OS version string. Example: "Microsoft Windows NT
    ''' 6.1.7601 Service Pack 1" has "NT" at position 19, so Mid takes "6.1." from 22 and Val gives
    ''' 6.1, which maps to "7". "10.0" gives 10, which maps to "10". Both 6.2 and 6.3 map to "8".
    ''' Below 5.1, CurrentOsVersion keeps its previous value.
    ''' </summary>
    Private Sub CheckOsVersion()
        Dim strOSVersion As String
        Dim strOSVer As Double
        Dim Is64bitOS As String
        'get the installed operating system
        strOSVersion = Environment.OSVersion.ToString()
        'Check for 64 bit OS 
        Is64bitOS = Environment.Is64BitOperatingSystem.ToString()
        'get the version
        strOSVer = Val(Mid(strOSVersion, InStr(strOSVersion, "NT") + 3, 4))
        If strOSVer >= 10 Then
            CurrentOsVersion = "10"
        ElseIf strOSVer >= 6.2 And strOSVer < 6.4 Then
            If strOSVer = 6.2 Then
                CurrentOsVersion = "8"
            Else
                CurrentOsVersion = "8"
            End If
        ElseIf strOSVer >= 6.1 And strOSVer < 6.2 Then
            CurrentOsVersion = "7"
        ElseIf strOSVer >= 6 And strOSVer < 6.1 Then
            CurrentOsVersion = "Vista"
        ElseIf strOSVer >= 5.1 And strOSVer < 6 Then
            CurrentOsVersion = "XP"
        End If
    End Sub

    ''' <summary>
    ''' Sets up the form before it is shown and ends by starting USB detection, so the port menus
    ''' stay disabled until a port is found.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim n As Integer
        Dim di As System.IO.DirectoryInfo
        Dim filespec As String = ""

        CheckOsVersion()

        ' A MURS-only build hides the firmware and tuning items and the NXDN and DMR help entries.
        If MURS_Programmer Then
            _mRadio_3.Visible = False
            tsmradioFirmware.Visible = False
            tsmNXDN_Firmware.Visible = False
            tsmDMR_Firmware.Visible = False
            ToolStripSeparator3.Visible = False
            mTuneRadio.Visible = False
            tsmNXDN_Series.Visible = False
            tsmDMR_Series.Visible = False
        End If

        RadioData.Initialize()

        ' DestRadio gets a 1024-byte Buf and a 13-byte Future array.
        DestRadio.Buf = New Byte(1023) {}
        DestRadio.Future = New Byte(12) {}

        mradioTerminal.Visible = TerminalWinVis
        open_FW_FileDialog.InitialDirectory = Application.StartupPath
        openFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.InitialDirectory = Application.StartupPath

        LoadRadioList()

        Init_Freq_Table_NB2()
        Init_TwoTone_Table()

        'avoid brutal exit
        CheckForIllegalCrossThreadCalls = False

        n = 5

        ' The channel limit starts at 4 here. Choosing a model in cmbType raises it to 10 before
        ' Init_Channels.
        RadioData.UserPrefs.ChnlLim = 4

        pnlMain2.Visible = False
        pnlStatus.Visible = False
        pnlTune.Visible = False
        rtbTerminal.Visible = False
        If My.Application.Info.Version.MinorRevision > 0 Then
            Me.Text = Application.ProductName & " ver: " & Application.ProductVersion & " Beta"
        Else
            Me.Text = Application.ProductName & " ver: " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End If

        'confirm that exists else creat it
        Try
            ' The Finally block has no Catch, so an exception from CreateDirectory still leaves
            ' Load.
            If System.IO.Directory.Exists(AppPath) = False Then
                di = System.IO.Directory.CreateDirectory(AppPath)
            End If
        Finally
        End Try

        LoadToolTips()

        ' PageSettings margins are in hundredths of an inch, so 50 is half an inch on every side.
        With PrintDocument1.DefaultPageSettings
            .Margins.Left = 50
            .Margins.Right = 50
            .Margins.Top = 50
            .Margins.Bottom = 50
        End With

        ' The placeholder is added after LoadRadioList, so it is the last item. Other handlers
        ' return to it by selecting Items.Count - 1, so it must stay last.
        cmbType.Items.Add("select model or read radio")
        cmbType.SelectedIndex = cmbType.Items.Count - 1
        cmbTypeLastIndex = cmbType.SelectedIndex

        'disable menus 
        mfileSave.Enabled = False
        mfilePageSetup.Enabled = False
        mfilePrintPreview.Enabled = False
        mfilePrint.Enabled = False
        mradioProgram.Enabled = False
        tsmradioFirmware.Enabled = False
        tsmNXDN_Firmware.Enabled = False
        tsmDMR_Firmware.Enabled = False
        _menuEdit_0.Enabled = False
        mEdit_Frequency.Enabled = False
        tsmAditionalOptions.Enabled = False
        mRadioID.Enabled = False
        mFrequency_Table.Enabled = False
        tsmSelcall_Table.Enabled = False

        ' Port-dependent menus stay off until FoundUSBEventHandler enables them.
        DisableMenusNoComm()

        LastPW = ""
        cmbType.Focus()
        Refresh()
        Me.Visible = True
        Application.DoEvents()
        StartThread()
    End Sub
    ''' <summary>
    ''' Attaches the FoundUSB handler before Start, so a port found right away still reaches the
    ''' form. The thread is kept in the shared Thread field.
    ''' </summary>
    Public Sub StartThread()
        Dim detect As New DetectUSB

        AddHandler detect.FoundUSB, AddressOf FoundUSBEventHandler
        ' FindPorts runs off the UI thread; FoundUSBEventHandler hands the menus to the UI thread.
        Thread = New System.Threading.Thread(AddressOf detect.FindPorts)
        Thread.Start()
    End Sub
    ''' <summary>
    ''' BeginInvoke queues EnableMenus_wComm and returns at once, so the detection thread never
    ''' waits on the UI.
    ''' </summary>
    Public Sub FoundUSBEventHandler()
        BeginInvoke(New MethodInvoker(AddressOf EnableMenus_wComm))
    End Sub
    ''' <summary>
    ''' The sender's name chooses which PDF in the startup folder to open.
    ''' </summary>
    Public Sub menuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tsmQ_Series.Click, tsmNXDN_Series.Click, tsmDMR_Series.Click
        Dim sMsg As String
        Dim iRslt As Integer

        If eventSender.name = "tsmQ_Series" Then
            iRslt = StartDoc(Application.StartupPath & "\RQX-PCPS_Programmer.pdf")
        ElseIf eventSender.name = "tsmNXDN_Series" Then
            iRslt = StartDoc(Application.StartupPath & "\RQXD_Programmer1.pdf")
        ElseIf eventSender.name = "tsmDMR_Series" Then
            iRslt = StartDoc(Application.StartupPath & "\DMR_Programmer.pdf")
        End If

        ' ShellExecute results of 32 or less are mapped to a message. Example: a missing PDF
        ' returns 2, which shows "File not found". Codes not listed, including 0, show "Unknown
        ' error".
        If iRslt <= 32 Then
            Select Case iRslt
                Case 2
                    sMsg = "File not found"
                Case 3
                    sMsg = "Path not found"
                Case 5
                    sMsg = "Access denied"
                Case 8
                    sMsg = "Out of memory"
                Case 32
                    sMsg = "DLL not found"
                Case 26
                    sMsg = "A sharing violation occurred"
                Case 27
                    sMsg = "Incomplete or invalid file association"
                Case 28
                    sMsg = "DDE Time out"
                Case 29
                    sMsg = "DDE transaction failed"
                Case 30
                    sMsg = "DDE busy"
                Case 31
                    sMsg = "No association for file extension"
                Case 11
                    sMsg = "Invalid EXE file or error in EXE image"
                Case Else
                    sMsg = "Unknown error"
            End Select
            MsgBox(sMsg)
        End If

    End Sub

    ''' <summary>
    ''' Returns at once while Reading is set, so programmatic selection changes cause no model load.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged

        If Reading Then Exit Sub

        If cmbType.SelectedItem = "select model or read radio" Then
            'do nothing
        ElseIf cmbType.SelectedItem = "***************** START OF NXDN RADIOS *****************" Then
            cmbType.SelectedIndex = cmbType.Items.Count - 1
        ElseIf cmbType.SelectedItem = "***************** START OF DMR RADIOS ******************" Then
            cmbType.SelectedIndex = cmbType.Items.Count - 1
        Else

            ' ModelDescription is updated even when cmbType is disabled and the handler stops on
            ' the next line.
            ModelDescription = cmbType.SelectedItem
            If Not cmbType.Enabled Then Exit Sub
            'read the  model properties file
            'use global variables set in ReadRadio() searchbyDD_Index
            If SearchByDD_Index(CShort(cmbType.SelectedIndex)) Then ModelName = RTrim(RadioList(SearchResult).DefNamePref) Else cmbType.SelectedIndex = cmbType.Items.Count - 1 : cmbTypeLastIndex = cmbType.SelectedIndex : Exit Sub

            If Not ModelProperties() Then 'sets radio properties 
                ' Reading is set around the reset so the re-entered handler exits at once.
                Reading = True
                cmbType.SelectedIndex = cmbType.Items.Count - 1
                cmbTypeLastIndex = cmbType.SelectedIndex
                Reading = False
                Exit Sub
            End If

            'set the max channel number 
            RadioData.UserPrefs.ChnlLim = 10
            If Not Init_Channels() Then
                Reading = True
                cmbType.SelectedIndex = cmbType.Items.Count - 1
                cmbTypeLastIndex = cmbType.SelectedIndex
                Reading = False
                Exit Sub
            End If
            ' File Open is enabled only after properties and channels are ready for the chosen
            ' model.
            EnableMenus("mfileOpen")
        End If
    End Sub

    Private Sub PageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mfilePageSetup.Click
        NewPrint.Page_Setup(sender, e)
    End Sub

    Private Sub PrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mfilePrintPreview.Click
        ' Preview runs only after the form data is committed successfully.
        If CommitMainFormData() Then NewPrint.Print_Preview(sender, e)
    End Sub

    ''' <summary>
    ''' Dispatches on the late-bound name of the menu item that was clicked.
    ''' </summary>
    Public Sub mFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mfileOpen.Click, mfileSave.Click, mfilePrint.Click, mfileQuit.Click
        Select Case eventSender.name
            Case "mfileOpen"
                ' MyCancel is cleared before the recall, and the error box appears only if it is
                ' still False afterwards.
                MyCancel = False
                If Not RecallRadioData() Then
                    If Not MyCancel Then
                        MsgBox("Error reading data file...", vbCritical, "File System Error")
                    End If
                    Reading = False
                    MyCancel = False
                    Exit Sub
                End If
                If Not LoadMainFormData("") Then
                    MsgBox("Error loading form data...", vbCritical, "Form System Error")
                    Reading = False
                    Exit Sub
                End If
                EnableMenus(eventSender.name)
            Case "mfileSave"
                If CommitMainFormData() Then
                    ' Saves to disk only after the form is committed and RadioDataToOutbuf
                    ' succeeds. If RadioDataToOutbuf returns False, nothing is saved and no
                    ' message is shown.
                    If RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId) Then
                        If Not DiskLayer.saveRadioData() Then
                            MsgBox("Error saving data file...", vbCritical, "File System Error")
                            Exit Sub
                        End If
                    End If
                Else
                    MsgBox("Error saving form data...", vbOKCancel, "Form System Error")
                End If
            Case "mfilePrint"
                If CommitMainFormData() Then
                    NewPrint.mfile_Print(eventSender, eventArgs)
                Else
                    MsgBox("Error saving form data...", vbOKCancel, "Form System Error")
                    Exit Sub
                End If
            Case "mfileQuit"
                ' Close raises FormClosing, which asks for confirmation.
                Me.Close()
        End Select
    End Sub
End Class
