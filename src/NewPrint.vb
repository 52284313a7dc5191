''' <summary>
''' Builds a plain-text report of the radio's settings and prints or previews it through one shared
''' PrintDocument. Page_Setup, Print_Preview and mfile_Print are the entry points. The last two
''' first call Load_PBox, which rebuilds the PBox text from RadioData. Load_PBox calls PrintChnl
''' before PrintChannel and the decode helpers, because PrintChnl sets DigitalFreq and Print_data,
''' which they read. During printing, each PrintPage event draws the next slice of PBox.Text in a
''' monospaced font and keeps a static character offset so the following page resumes where the last
''' one stopped.
''' </summary>
Module NewPrint

    'Printing variables
    Private WithEvents PrintDocument1 As New Printing.PrintDocument()
    ''' <summary>
    ''' These dialog instances are module-wide, so they keep their settings between uses. Each one
    ''' is pointed at PrintDocument1 just before it is shown.
    ''' </summary>
    Public PageSetupDialog1 As New PageSetupDialog, PrintPreviewDialog1 As New PrintPreviewDialog
    Public PrintDialog1 As New PrintDialog    'Printing variables
    ''' <summary>
    ''' Load_PBox writes the whole report into this RichTextBox with AppendText. pdoc_PrintPage then
    ''' reads it only through its Text property, page by page.
    ''' </summary>
    Public PBox As New RichTextBox 'Panel that holds main data.
    Public DTMFANI As String
    ''' <summary>
    ''' PrintChnl sets this flag from the bandwidth bits of the channel it decodes. PrintChannel and
    ''' Load_PBox read it afterwards, so a PrintChnl call must come first or they see the value left
    ''' over from an earlier run.
    ''' </summary>
    Public DigitalFreq As Boolean = False
    ''' <summary>
    ''' Load_PBox recomputes this on each build as one seventh of the printable width. Header
    ''' padding and section underlines are sized from it.
    ''' </summary>
    Public CHtextwidth As Integer 'Width of the column in which we print channel info
    ''' <summary>
    ''' PrintChnl fills this module-level record and returns it. Any field a call does not assign
    ''' keeps the value it had from an earlier call.
    ''' </summary>
    Public Print_data As t_ConvChnl
    ''' <summary>
    ''' These unit suffixes each begin with a space, so they are appended directly after a number.
    ''' </summary>
    Private Const SEC As String = " SEC."
    Private Const MILSEC As String = " mSEC."
    Private Const HRS As String = " HRS."

    ''' <summary>
    ''' The dialog edits the document's DefaultPageSettings. They are copied back only on OK, and
    ''' Load_PBox and pdoc_PrintPage later read margins and paper size from them.
    ''' </summary>
    Public Sub Page_Setup(ByVal sender As Object, ByVal e As System.EventArgs)
        With PageSetupDialog1
            .Document = PrintDocument1
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With

        ' Cancelling leaves the previous page settings untouched.
        If PageSetupDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        End If
    End Sub


    ''' <summary>
    ''' The report is rebuilt before the dialog opens, so the preview always shows the current
    ''' RadioData values.
    ''' </summary>
    Public Sub Print_Preview(ByVal sender As Object, ByVal e As System.EventArgs)
        Load_PBox() 'Loads up the RichTextBox with the data to be printed.

        Try
            PrintPreviewDialog1.Document = PrintDocument1
            ' The dialog size is fixed at 1100 by 900 pixels, and Zoom 1 shows the page at 100
            ' percent.
            PrintPreviewDialog1.Height = 900
            PrintPreviewDialog1.Width = 1100
            PrintPreviewDialog1.PrintPreviewControl.Zoom = (1)
            ' Under Mono the preview renders through a print controller already on the document
            ' (one that prints), so it is cleared for the preview to put its own.
            PrintDocument1.PrintController = Nothing
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            ' Any exception while setting up or showing the preview is reported in a message box
            ' titled with the main form's caption, and is not rethrown.
            MsgBox("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", , frmMain.Text)
        End Try
    End Sub


    ''' <summary>
    ''' The report is rebuilt before the print dialog opens, so it is rebuilt even if the user then
    ''' cancels.
    ''' </summary>
    Public Sub mfile_Print(ByVal sender As Object, ByVal e As System.EventArgs)
        Load_PBox() 'Loads up the RichTextBox with the data to be printed.
        'Load printer stuff
        PrintDialog1.Document = PrintDocument1
        ' Print raises PrintPage once per page until HasMorePages is False. It goes to the printer
        ' even when a preview left its own print controller on the document.
        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' PrintControllerWithStatusDialog wraps a StandardPrintController, so the job goes to
            ' the real printer while a progress dialog is shown. In pdoc_PrintPage this controller
            ' reports IsPreview as False, which switches drawing to points.
            PrintDocument1.PrintController = New PrintControllerWithStatusDialog(New Printing.StandardPrintController)
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' The report is assembled in a fixed order: header, user preferences, channel 0 frequency
    ''' block, advanced options with decode details, and optional voice messages. Most value lines
    ''' pad their label with Space(30 - Len(label)), so the value starts at column 31. For example,
    ''' "CUSTOMER ID:" is 12 characters and gets 18 spaces. Space raises an ArgumentException for a
    ''' negative count, so a label longer than its column cannot be used unchanged.
    ''' </summary>
    Private Sub Load_PBox()
        'Loads the richTextBox with all data.
        Dim PrintHeight, PrintWidth, MarginLeft, MarginTop As Integer
        With PrintDocument1.DefaultPageSettings
            ' Page sizes and margins are in hundredths of an inch. PrintHeight, MarginLeft and
            ' MarginTop are computed here but only PrintWidth feeds CHtextwidth.
            PrintHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            PrintWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            MarginLeft = .Margins.Left
            MarginTop = .Margins.Top
        End With
        ' For example, Letter paper 850 wide with 100 margins each side gives PrintWidth 650. 650
        ' / 7 is 92.86, so CInt gives 93 characters.
        CHtextwidth = CInt(PrintWidth / 7)
        ' Clearing the text first keeps repeated previews or prints from stacking one report after
        ' another.
        PBox.Text = ""

        With PBox
            'Write header. ie. Date, Radio Model... 
            .AppendText("RALREDOR RADIO MODEL: " + ModelName + Space(CHtextwidth - Len("RALREDOR RADIO MODEL: " & ModelName & CStr(Today) & "   " & CStr(TimeOfDay))) + CStr(Today) + "   " + CStr(TimeOfDay))
            .AppendText(vbNewLine & vbNewLine)
            'Write User info etc.
            Dim dataline As String
            dataline = "CUSTOMER ID:" + Space(30 - Len("CUSTOMER ID:")) + RadioData.UserPrefs.EECust
            .AppendText(dataline + vbNewLine)
            dataline = "CASE SERIAL NUMBER:" + Space(30 - Len("CASE SERIAL NUMBER:")) + RadioData.ReadOnlys.SERIALN
            .AppendText(dataline)
            .AppendText(vbNewLine)
            .AppendText("FIRMWARE VERSION:" + Space(30 - Len("FIRMWARE VERSION:")) + FormatNumber(fwrev, 2) + vbNewLine & vbNewLine)
            ' The level is scaled to a percentage of PotSteps. For example, ProgVol 32 with
            ' PotSteps 64 gives 32 * 100 / 64 = 50, printed as "50%". CShort rounds to the nearest
            ' whole number, with halves going to even.
            dataline = "ADJUSTABLE VOLUME LEVEL:" + Space(30 - Len("ADJUSTABLE VOLUME LEVEL:")) & CShort(((RadioData.UserPrefs.ProgVol * 100) / PotSteps)) & "%"
            .AppendText(dataline + vbNewLine)
            dataline = "TRANSMIT BEEP ENABLE:" + Space(30 - Len("TRANSMIT BEEP ENABLE:")) + BoolYesNo(RadioData.UserPrefs.TXBEEPENA)
            .AppendText(dataline + vbNewLine)
            dataline = "RX COURTESY BEEP:" + Space(30 - Len("RX COURTESY BEEP:")) + BoolYesNo(RadioData.UserPrefs.RXBEEPENA)
            .AppendText(dataline + vbNewLine)
            dataline = "BEEP VOLUME LEVEL:" + Space(30 - Len("BEEP VOLUME LEVEL:")) & CShort(((RadioData.UserPrefs.BeepVol * 100) / PotSteps)) & "%"
            .AppendText(dataline + vbNewLine)
            ' The AGC flag has two readings. On NXDN or DMR models it means AGC versus a fixed
            ' gain whose value is printed. On other models it means HIGH versus NORMAL.
            If RadioData.UserPrefs.AGCMicGain Then
                If NXDN_model Or DMR_model Then
                    dataline = "MICROPHONE GAIN:" + Space(30 - Len("MICROPHONE GAIN:")) + "AGC"
                Else
                    dataline = "MICROPHONE GAIN:" + Space(30 - Len("MICROPHONE GAIN:")) + "HIGH"
                End If
            Else
                If NXDN_model Or DMR_model Then
                    dataline = "MICROPHONE GAIN:" + Space(30 - Len("MICROPHONE GAIN:")) + "FIXED: " & RadioData.UserPrefs.FixedMicGain
                Else
                    dataline = "MICROPHONE GAIN:" + Space(30 - Len("MICROPHONE GAIN:")) + "NORMAL"
                End If
            End If
            .AppendText(dataline + vbNewLine & vbNewLine)
            dataline = "EXTERNAL +12VDC:" + Space(30 - Len("EXTERNAL +12VDC:")) + BoolYesNo(RadioData.UserPrefs.EXT12V)
            .AppendText(dataline + vbNewLine)
            dataline = "AUTOMATIC TURN OFF:" + Space(30 - Len("AUTOMATIC TURN OFF:")) + BoolYesNo(RadioData.UserPrefs.AUTOTURNOFF)
            .AppendText(dataline + vbNewLine)
            dataline = "SEND CALL TONE:" + Space(30 - Len("SEND CALL TONE:")) + BoolYesNo(RadioData.UserPrefs.CALLTONE)
            .AppendText(dataline + vbNewLine)
            ' The level and duration lines appear only when the call tone is enabled. The level
            ' line is also omitted on DMR models.
            If RadioData.UserPrefs.CALLTONE Then
                If DMR_model = False Then
                    If RadioData.UserPrefs.CALLTONELevel Then
                        dataline = "CALL TONE LEVEL:" + Space(30 - Len("CALL TONE LEVEL:")) + "HIGH LEVEL"
                    Else
                        dataline = "CALL TONE LEVEL:" + Space(30 - Len("CALL TONE LEVEL:")) + "LOW LEVEL"
                    End If
                    .AppendText(dataline + vbNewLine)
                End If
                ' The raw duration is in sixteenths. It is assigned to a string here so it can be
                ' compared numerically on the next line.
                dataline = RadioData.UserPrefs.CALLTONEDuration / 16
                ' Results of 7.96 and above are shown as 8 seconds. For example, 128 / 16 = 8
                ' prints "8 SEC.", while 100 / 16 = 6.25 prints "6.25 SEC.", rounded to two
                ' decimals.
                If CDbl(dataline) >= 7.96 Then
                    dataline = "CALL TONE DURATION:" + Space(30 - Len("CALL TONE DURATION:")) + "8" + SEC
                Else
                    dataline = CStr(Math.Round(CType(CStr(RadioData.UserPrefs.CALLTONEDuration / 16), Double), 2))
                    dataline = "CALL TONE DURATION:" + Space(30 - Len("CALL TONE DURATION:")) + dataline + SEC
                End If
                .AppendText(dataline + vbNewLine)
            End If
            ' This value comes from the main form's checkbox state rather than from RadioData, so
            ' the printout reflects what is currently shown on screen.
            dataline = "BUSY CHANNEL TX INHIBIT:" + Space(30 - Len("BUSY CHANNEL TX INHIBIT:")) + BoolYesNo(frmMain.chkTxInhibit.CheckState = CheckState.Checked)
            .AppendText(dataline + vbNewLine)
            '----------------------------------
            dataline = "FIELD PROGRAMMING:" + Space(30 - Len("FIELD PROGRAMMING:")) + BoolYesNo(RadioData.UserPrefs.PTTPROGMDENA)
            .AppendText(dataline + vbNewLine)
            dataline = "BATTERY SAVER:" + Space(30 - Len("BATTERY SAVER:")) + BoolYesNo(RadioData.UserPrefs.PSEB)
            .AppendText(dataline + vbNewLine)
            ' This test compares the formatted YES/NO text, which gives the same result as testing
            ' PSEB directly.
            If BoolYesNo(RadioData.UserPrefs.PSEB) = "YES" Then
                ' The off time is stored in 32nds. For example, 64 / 32 prints "2 SEC.". Anything
                ' above 7.96 is printed as "8".
                dataline = RadioData.UserPrefs.PWRSTRBOFFTIM / 32
                If CDbl(dataline) > 7.96 Then
                    dataline = "8"
                Else
                    dataline = CStr(Math.Round(CType(CStr(RadioData.UserPrefs.PWRSTRBOFFTIM / 32), Double), 2))
                End If
                dataline = "BATTERY SAVER OFF TIME:" + Space(30 - Len("BATTERY SAVER OFF TIME:")) + dataline + SEC
                .AppendText(dataline + vbNewLine)
            End If
            dataline = "RQX RESET TIME:" + Space(30 - Len("RQX RESET TIME:")) & RadioData.UserPrefs.RQX_ResetTime.ToString + SEC
            .AppendText(dataline + vbNewLine)
            If NXDN_model Then
                ' The stored ID is offset by 32768 for display. For example, a stored value of
                ' -32767 prints as 1.
                dataline = "NXDN Unit ID (own):" + Space(30 - Len("NXDN Unit ID (own):")) & (CInt(RadioData.NXDNPrefs.SUID) + 32768).ToString
                .AppendText(dataline + vbNewLine)
            End If
            If DMR_model Then
                dataline = "DMR UNIT ID (own):" + Space(30 - Len("DMR UNIT ID (own):")) & RadioData.DMRPrefs.SUID.ToString
                .AppendText(dataline + vbNewLine)
                ' The hang time is divided by 1000 for display in seconds. For example, 2500
                ' prints "2.5 SEC.".
                dataline = "CALL HANG TIME:" + Space(30 - Len("CALL HANG TIME:")) & (RadioData.DMRPrefs.HangTime / 1000).ToString & SEC
                .AppendText(dataline + vbNewLine)
            End If
            '----------------------------------
            Dim chnl As t_ConvChnl, line As String
            ' The heading starts with a newline, and those newline characters count in Len(line),
            ' so the underscore run is shortened by them. The whole underlined heading still
            ' totals CHtextwidth characters.
            line = vbNewLine & "RADIO FREQUENCY"
            .AppendText(line & (StrDup(CHtextwidth - Len(line), "_")) & vbNewLine)
            ' Only channel 0 is decoded and printed. This call must run before PrintChannel and
            ' before the DigitalFreq test below, because it sets DigitalFreq and Print_data.
            chnl = PrintChnl(0, RadioData.ChanStruct)
            PrintChannel(chnl, RadioData.PQCinfo(0))
            '----------------------------------
            line = "ADVANCED OPTIONS"
            ' The underscores fill the line so that the heading text plus underline is CHtextwidth
            ' characters wide.
            .AppendText(vbNewLine & line & (StrDup(CHtextwidth - Len(line), "_")) & vbNewLine)
            Dim RelayMode As String, dataline2 As String
            ' SMODE 5 is the only mode that prints an extra value, the relay duration in seconds.
            Select Case (RadioData.UserPrefs.SMODE)
                Case 0
                    RelayMode = "NO SWITCH"
                Case 2
                    RelayMode = "SWITCH ON WHEN CALLED"
                Case 3
                    RelayMode = "SWITCH ON WHEN CALLBOX IN USE"
                Case 4
                    RelayMode = "SWITCH ON WHEN ACTIVE WITH TURN OFF CODE"
                Case 5
                    RelayMode = "GATEGUARD - MOMENTARY FOR " & RadioData.UserPrefs.GateRelayDuration & " SECONDS"
                Case 6
                    RelayMode = "GATEGUARD - TOGGLE"
                Case 7
                    RelayMode = "GATEGUARD - ON CODE/OFF CODE "
            End Select
            ' The two-space indent is counted inside the Len, so the value still starts at column
            ' 31.
            dataline2 = (Space(2) + "SWITCH OUTPUT OPTION:") + Space(30 - Len(Space(2) + "SWITCH OUTPUT OPTION:")) + RelayMode
            .AppendText(dataline2 + vbNewLine)
            'Print the decode options for Gateguard, Paging and listen in
            If (NXDN_model = False And DMR_model = False) Then
                AnalogDecodeOpt()    'Standard 2-tone or DTMF
            Else    'DIGITAL specific Decodes
                If DigitalFreq Then 'Digital freq found
                    DigitalDecodeOpt()
                Else
                    'They set the relay mode up on an analog channel?  Maybe they had forgotten initially to set 
                    'the channel up as digital?  Maybe still references Analog channel setup
                    AnalogDecodeOpt()
                End If
            End If
            '----------------------------------
            If MessagesEN Then
                dataline = "VOICE MESSAGES"
                .AppendText(vbNewLine & dataline & (StrDup(CHtextwidth - Len(dataline), "_")) & vbNewLine)
                Dim temp As String = Nothing, temp2 As String = Nothing, temp3 As String = Nothing
                temp = Space(2) + "MESSAGE TYPE"
                ' The column headings are padded to 28 and 38 characters, while the rows below pad
                ' to 30 and 40.
                temp2 = temp + Space(28 - Len(temp)) + "RECORDED"
                temp3 = temp2 + Space(38 - Len(temp2)) + "ENABLED"
                .AppendText(temp3 + vbNewLine)
                temp = Space(2) + "IDENTIFICATION"
                ' Each message row pads to column 30 for the recorded flag and then to column 40
                ' for the enabled flag.
                temp2 = temp + Space(30 - Len(temp)) + BoolYesNo(RadioData.MessageData.VoiceAlertMessageRecorded)
                temp3 = temp2 + Space(40 - Len(temp2)) + BoolYesNo(RadioData.MessageData.VoiceAlertMessageEnabled)
                .AppendText(temp3 + vbNewLine)
                temp = Space(2) + "GREETING"
                temp2 = temp + Space(30 - Len(temp)) + BoolYesNo(RadioData.MessageData.GreetingMessageRecorded)
                temp3 = temp2 + Space(40 - Len(temp2)) + BoolYesNo(RadioData.MessageData.GreetingMessageEnabled)
                .AppendText(temp3 + vbNewLine)
                temp = Space(2) + "SENSOR DETECT ON"
                temp2 = temp + Space(30 - Len(temp)) + BoolYesNo(RadioData.MessageData.SensorOnMessageRecorded)
                temp3 = temp2 + Space(40 - Len(temp2)) + BoolYesNo(RadioData.MessageData.SensorOnMessageEnabled)
                .AppendText(temp3 + vbNewLine)
                temp = Space(2) + "SENSOR DETECT OFF"
                temp2 = temp + Space(30 - Len(temp)) + BoolYesNo(RadioData.MessageData.SensorOffMessageRecorded)
                temp3 = temp2 + Space(40 - Len(temp2)) + BoolYesNo(RadioData.MessageData.SensorOffMessageEnabled)
                .AppendText(temp3 + vbNewLine)
                temp = Space(2) + "LOW BATTERY"
                temp2 = temp + Space(30 - Len(temp)) + BoolYesNo(RadioData.MessageData.LowBatteryMessageRecorded)
                temp3 = temp2 + Space(40 - Len(temp2)) + BoolYesNo(RadioData.MessageData.LowBatteryMessageEnabled)
                .AppendText(temp3 + vbNewLine)
                temp = Space(2) + "POWER FAIL"
                temp2 = temp + Space(30 - Len(temp)) + BoolYesNo(RadioData.MessageData.PowerFailMessageRecorded)
                temp3 = temp2 + Space(40 - Len(temp2)) + BoolYesNo(RadioData.MessageData.PowerFailMessageEnabled)
                .AppendText(temp3 + vbNewLine)
                ' Retries is printed as a plain number with no unit.
                temp = Space(2) + "NUMBER OF RETRYS:" + Space(30 - Len(Space(2) + "NUMBER OF RETRYS:")) & CStr(RadioData.UserPrefs.Retries)
                .AppendText(temp + vbNewLine)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the gateguard and paging block and the gateguard-off or listen-in block for digital
    ''' models, using channel 0 data only. Each block depends on its own condition, so either, both
    ''' or neither may print. The NXDN and DMR branches have the same layout. They differ in which
    ''' prefs supply the codes: NXDN codes are shifted by 32768, while DMR codes print as stored.
    ''' </summary>
    Private Sub DigitalDecodeOpt()
        Dim dataline As String = ""

        With PBox
            If NXDN_model Then
                ' SMODE 5, 6 and 7, or paging, all print the primary code block.
                If RadioData.UserPrefs.SMODE = 5 Or RadioData.UserPrefs.SMODE = 6 Or RadioData.UserPrefs.SMODE = 7 Or RadioData.UserPrefs.Paging Then
                    .AppendText(vbNewLine)
                    'GATEGUARD PAGING
                    dataline = Space(2) + "GATEGUARD"
                    .AppendText(dataline + vbNewLine)
                    ' For example, a stored DigitalPrimary of -32000 prints as 768.
                    dataline = CStr(RadioData.NXDNPrefs.DigitalPrimary(0) + 32768)
                    Dim dgpag As String = ""
                    ' The label depends on the mode: SMODE 5 and 6 print "GATEGUARD CODE:", and
                    ' SMODE 7 prints "GATEGUARD ON CODE". When only Paging is set, dgpag stays
                    ' empty and the code is printed with no label.
                    If RadioData.UserPrefs.SMODE = 5 Or RadioData.UserPrefs.SMODE = 6 Then
                        ' With the 4-space indent, padding to 30 - Len - 3 places the value after
                        ' 31 characters. For example, 4 + 15 + 12 = 31 for "GATEGUARD CODE:".
                        dgpag = Space(4) + "GATEGUARD CODE:" + Space(30 - (Len("GATEGUARD CODE:")) - 3)
                    ElseIf RadioData.UserPrefs.SMODE = 7 Then
                        dgpag = Space(4) + "GATEGUARD ON CODE" + Space(30 - (Len("GATEGUARD ON CODE:")) - 3)
                    End If
                    .AppendText(dgpag + dataline + vbNewLine)
                    dataline = Space(4) + "RING TONE:" + Space(30 - (Len("RING TONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).NXDN_RingTone)
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(4) + "TRANSPOND:" + Space(30 - (Len("TRANSPOND:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).NXDN_Xpond)
                    .AppendText(dataline + vbNewLine)
                End If
                ' SMODE 7, SMODE 4 or listen-in print the secondary code block. When ListenIn is
                ' set, the listen-in labels are used and the TX time line is added.
                If RadioData.UserPrefs.SMODE = 7 Or RadioData.UserPrefs.SMODE = 4 Or RadioData.UserPrefs.ListenIn Then
                    Dim Lming As String, GGoff As String
                    If RadioData.UserPrefs.ListenIn Then Lming = Space(2) + "LISTEN IN(MIC LIVE)" : GGoff = "LISTEN IN CODE:"
                    If Not RadioData.UserPrefs.ListenIn Then Lming = Space(2) + "GATEGUARD OFF" : GGoff = "GATEGUARD OFF CODE:"
                    .AppendText(vbNewLine + Lming + vbNewLine)
                    ' The secondary code gets the same +32768 display shift as the primary.
                    dataline = Space(4) + GGoff + Space(30 - (Len(GGoff)) - 3) & RadioData.NXDNPrefs.DigitalSecondary(0) + 32768
                    .AppendText(dataline + vbNewLine)
                    If RadioData.UserPrefs.ListenIn Then
                        dataline = Space(4) + "LISTEN IN TX TIME:" + Space(30 - (Len("LISTEN IN TX TIME:")) - 3) & RadioData.UserPrefs.ListenInTime & SEC
                        .AppendText(dataline + vbNewLine)
                    End If
                    dataline = Space(4) + "RING TONE:" + Space(30 - (Len("RING TONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).RingToneEn)
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(4) + "TRANSPOND:" + Space(30 - (Len("TRANSPOND:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).TranspondTurnOff)
                    .AppendText(dataline + vbNewLine)
                End If
            Else    'DMR Model
                If RadioData.UserPrefs.SMODE = 5 Or RadioData.UserPrefs.SMODE = 6 Or RadioData.UserPrefs.SMODE = 7 Or RadioData.UserPrefs.Paging Then
                    .AppendText(vbNewLine)
                    'GATEGUARD PAGING
                    dataline = Space(2) + "GATEGUARD"
                    .AppendText(dataline + vbNewLine)
                    ' DMR codes are printed as stored, with no offset.
                    dataline = CStr(RadioData.DMRPrefs.DigitalPrimary(0))
                    Dim dgpag As String = ""
                    If RadioData.UserPrefs.SMODE = 5 Or RadioData.UserPrefs.SMODE = 6 Then
                        dgpag = Space(4) + "GATEGUARD CODE:" + Space(30 - (Len("GATEGUARD CODE:")) - 3)
                    ElseIf RadioData.UserPrefs.SMODE = 7 Then
                        dgpag = Space(4) + "GATEGUARD ON CODE" + Space(30 - (Len("GATEGUARD ON CODE:")) - 3)
                    End If
                    .AppendText(dgpag + dataline + vbNewLine)
                    dataline = Space(4) + "RING TONE:" + Space(30 - (Len("RING TONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).NXDN_RingTone)
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(4) + "TRANSPOND:" + Space(30 - (Len("TRANSPOND:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).NXDN_Xpond)
                    .AppendText(dataline + vbNewLine)
                End If
                If RadioData.UserPrefs.SMODE = 7 Or RadioData.UserPrefs.SMODE = 4 Or RadioData.UserPrefs.ListenIn Then
                    Dim Lming As String, GGoff As String
                    If RadioData.UserPrefs.ListenIn Then Lming = Space(2) + "LISTEN IN(MIC LIVE)" : GGoff = "LISTEN IN CODE:"
                    If Not RadioData.UserPrefs.ListenIn Then Lming = Space(2) + "GATEGUARD OFF" : GGoff = "GATEGUARD OFF CODE:"
                    .AppendText(vbNewLine + Lming + vbNewLine)
                    ' The DMR secondary code is also printed without an offset.
                    dataline = Space(4) + GGoff + Space(30 - (Len(GGoff)) - 3) & RadioData.DMRPrefs.DigitalSecondary(0)
                    .AppendText(dataline + vbNewLine)
                    If RadioData.UserPrefs.ListenIn Then
                        dataline = Space(4) + "LISTEN IN TX TIME:" + Space(30 - (Len("LISTEN IN TX TIME:")) - 3) & RadioData.UserPrefs.ListenInTime & SEC
                        .AppendText(dataline + vbNewLine)
                    End If
                    dataline = Space(4) + "RING TONE:" + Space(30 - (Len("RING TONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).RingToneEn)
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(4) + "TRANSPOND:" + Space(30 - (Len("TRANSPOND:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).TranspondTurnOff)
                    .AppendText(dataline + vbNewLine)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Prints the analog decode details for channel 0. There are two independent blocks: the
    ''' primary code for gateguard or paging, and the secondary code for turn-off, gateguard-off or
    ''' listen-in. An ID code frequency table follows when selcall is in use. Within each block, the
    ''' in-band signalling type chooses between two-tone and digit-string layouts.
    ''' </summary>
    Private Sub AnalogDecodeOpt()
        Dim i As Short, dataline As String = "", dataline2 As String

        With PBox
            If RadioData.UserPrefs.SMODE = 5 Or RadioData.UserPrefs.SMODE = 6 Or RadioData.UserPrefs.SMODE = 7 Or RadioData.UserPrefs.Paging Then
                .AppendText(vbNewLine)
                'GATEGUARD PAGING
                If RadioData.UserPrefs.Paging Then
                    dataline = Space(2) + "PAGING QUIET CALL DECODE"
                ElseIf RadioData.UserPrefs.SMODE = 5 Or RadioData.UserPrefs.SMODE = 6 Then
                    dataline = Space(2) + "GATEGUARD CODE"
                ElseIf RadioData.UserPrefs.SMODE = 7 Then
                    dataline = Space(2) + "GATEGUARD ON CODE"
                End If
                .AppendText(dataline + vbNewLine)
                Select Case (RadioData.UserPrefs.InbandSignal)
                    Case InbandType.tTwoTone
                        ' A table number of 0 means the tones are stored directly in PQCinfo. Any
                        ' other number n selects entry n - 1 of TwoToneTable.
                        If (RadioData.PQCinfo(0).DecodeTableNumber) = 0 Then
                            .AppendText(Space(4) + "2-TONE CODE:" & vbNewLine)
                            ' Space(2 - 9 + 12) is Space(5), which puts DURATION to the right of
                            ' FREQUENCY.
                            dataline = Space(18) + "FREQUENCY" & Space(2 - Len("FREQUENCY") + 12) + "DURATION"
                            .AppendText(dataline + vbNewLine)
                            ' The stored tone value is a divisor. The frequency printed is 3000000
                            ' divided by it, rounded to one decimal. For example, 3000 prints
                            ' 1000, and 2400 prints 1250.
                            dataline = Space(6) + "1ST TONE:" & Space(14 - Len("1ST TONE:") + 0) & CStr(Math.Round((3000000.0F / RadioData.PQCinfo(0).Tone1), 1))
                            ' The duration column is padded to character 35, and the duration is
                            ' stored in 32nds. For example, 16 prints "0.5 SEC.".
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.PQCinfo(0).Duration1 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                            dataline = Space(6) + "2ND TONE:" & Space(14 - Len("2ND TONE:") + 0) & CStr(Math.Round((3000000.0F / RadioData.PQCinfo(0).Tone2), 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.PQCinfo(0).Duration2 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                        Else
                            ' The table code is printed as "9" followed by the table number. For
                            ' example, table 3 prints as "93".
                            dataline = Space(4) + "2-TONE TABLE CODE:" + Space(30 - (Len("2-TONE TABLE CODE:")) - 4) + "9" & RadioData.PQCinfo(0).DecodeTableNumber
                            .AppendText(dataline + vbNewLine)
                            dataline = Space(18) + "FREQUENCY" & Space(2 - Len("FREQUENCY") + 12) + "DURATION"
                            .AppendText(dataline + vbNewLine)
                            ' Table entries are printed as stored, rounded to one decimal, without
                            ' the 3000000 division used for direct tones.
                            dataline = Space(6) + "1ST TONE:" & Space(14 - Len("1ST TONE:") + 0) & CStr(Math.Round((RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Tone1), 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Duration1 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                            dataline = Space(6) + "2ND TONE:" & Space(14 - Len("2ND TONE:") + 0) & CStr(Math.Round((RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Tone2), 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.TwoToneTable(RadioData.PQCinfo(0).DecodeTableNumber - 1).Duration2 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                        End If
                        ' When all-call is on, its tone and duration use the same 3000000 divisor
                        ' and 32nds scaling as the unit tones.
                        If (RadioData.PQCinfo(0).AllCall) = True Then
                            dataline = Space(6) + "ALL CALL:" + Space(30 - (Len("ALL CALL:")) - 3) & CStr(Math.Round(3000000.0F / RadioData.PQCinfo(0).ToneAll, 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.PQCinfo(0).DurationAll / 32) & SEC
                            .AppendText(dataline2 & vbNewLine & vbNewLine)
                        Else
                            dataline = Space(6) + "ALL CALL:" + Space(30 - (Len("ALL CALL:")) - 3) + "NO"
                            .AppendText(vbNewLine + dataline + vbNewLine)
                        End If
                        dataline = Space(6) + "RING TONE:" + Space(30 - (Len("RING TONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).RingTone)
                        .AppendText(dataline + vbNewLine)
                        dataline = Space(6) + "TRANSPOND:" + Space(30 - (Len("TRANSPOND:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).Xpond)
                        .AppendText(dataline + vbNewLine)
                        ' IIf returns an Object here, and concatenation turns it into the YES/NO
                        ' text.
                        dataline = Space(6) + "2-TONE DECODE w/SUBTONE:" + Space(30 - (Len("2-TONE DECODE w/SUBTONE:")) - 3) & IIf((RadioData.PQCinfo(0).Decod_w_Subtone), "YES", "NO")
                        .AppendText(dataline + vbNewLine)
                        If (RadioData.PQCinfo(0).GroupCall) = True Then
                            ' The group call duration is taken from DurationAll, in 32nds.
                            dataline = Space(6) + "GROUP CALL DURATION:" + Space(30 - (Len("GROUP CALL DURATION:")) - 3) & CStr(RadioData.PQCinfo(0).DurationAll / 32) & SEC
                            .AppendText(dataline + vbNewLine)
                        Else
                            dataline = Space(6) + "GROUP CALL:" + Space(30 - (Len("GROUP CALL:")) - 3) + "NO"
                            .AppendText(dataline + vbNewLine)
                        End If
                        dataline = Space(6) + "MONITOR TRIP:" + Space(30 - (Len("MONITOR TRIP:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).MonTrip)
                        .AppendText(dataline + vbNewLine)
                    ' Every in-band type other than two-tone is listed as digit strings from
                    ' ANIList(0).
                    Case Else
                        'Build the DTMF Unit call and print it
                        dataline = ""
                        ' Each stored digit d selects character d + 1 of the 16-character string.
                        ' For example, 10 gives "A", 14 gives "*" and 15 gives "#". Mid returns an
                        ' empty string for a start past the end. A count of zero prints "NO"
                        ' instead of an empty code.
                        If RadioData.ANIList(0).DTMF_NumDigits > 0 Then
                            For i = 0 To RadioData.ANIList(0).DTMF_NumDigits - 1
                                dataline += Mid("0123456789ABCD*#", RadioData.ANIList(0).DTMFData(i) + 1, 1)
                            Next
                        Else
                            dataline = "NO"
                        End If
                        dataline2 = Space(6) + "UNIT CALL:" + Space(30 - (Len("UNIT CALL:")) - 3)
                        .AppendText(dataline2 + dataline + vbNewLine)
                        dataline = ""
                        If RadioData.ANIList(0).DTMF_Group_NumDigits > 0 Then
                            For i = 0 To RadioData.ANIList(0).DTMF_Group_NumDigits - 1
                                dataline += Mid("0123456789ABCD*#", RadioData.ANIList(0).DTMF_Group_Data(i) + 1, 1)
                            Next
                        Else
                            dataline = "NO"
                        End If
                        dataline2 = Space(6) + "GROUP CALL:" + Space(30 - (Len("GROUP CALL:")) - 3)
                        .AppendText(dataline2 + dataline + vbNewLine)
                        dataline = ""
                        If RadioData.ANIList(0).DTMF_All_NumDigits > 0 Then
                            For i = 0 To RadioData.ANIList(0).DTMF_All_NumDigits - 1
                                dataline += Mid("0123456789ABCD*#", RadioData.ANIList(0).DTMF_All_Data(i) + 1, 1)
                            Next
                        Else
                            dataline = "NO"
                        End If
                        dataline2 = Space(6) + "ALL CALL:" + Space(30 - (Len("ALL CALL:")) - 3)
                        .AppendText(dataline2 + dataline + vbNewLine)
                        dataline = Space(6) + "RING TONE:" + Space(30 - (Len("RING TONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).RingTone)
                        .AppendText(dataline + vbNewLine)
                        dataline = Space(6) + "TRANSPOND:" + Space(30 - (Len("TRANSPOND:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).Xpond)
                        .AppendText(dataline + vbNewLine)
                        dataline = Space(6) + "DECODE W/SUBTONE:" + Space(30 - (Len("DECODE W/SUBTONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).Decod_w_Subtone)
                        .AppendText(dataline + vbNewLine)
                        dataline = Space(6) + "MONITOR TRIP:" + Space(30 - (Len("MONITOR TRIP:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).MonTrip)
                        .AppendText(dataline + vbNewLine)
                        ' This line appears only when the module-level DTMFwoDeemphsys flag is
                        ' True.
                        If DTMFwoDeemphsys = True Then
                            dataline = Space(6) + "DECODE WITHOUT DE-EMPHASIS:" + Space(30 - (Len("DECODE WITHOUT DE-EMPHASIS:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).DecodeNoDeEmphsis)
                            .AppendText(dataline + vbNewLine)
                        End If
                End Select  'SCC
            End If  'Gateguard, so2, so7, paging
            ' Gateguard-off, turn-off and listen-in all share this block. The heading chooses
            ' ListenIn first, then SMODE 4, then SMODE 7.
            If RadioData.UserPrefs.SMODE = 7 Or RadioData.UserPrefs.SMODE = 4 Or RadioData.UserPrefs.ListenIn Then
                Dim Lming As String
                If RadioData.UserPrefs.ListenIn Then
                    Lming = Space(2) + "LISTEN IN(MIC LIVE)"
                ElseIf RadioData.UserPrefs.SMODE = 4 Then
                    Lming = Space(2) + "TURN OFF CODE"
                ElseIf RadioData.UserPrefs.SMODE = 7 Then
                    Lming = Space(2) + "GATEGUARD OFF CODE"
                End If
                .AppendText(vbNewLine + Lming + vbNewLine)
                If RadioData.UserPrefs.ListenIn Then
                    dataline = Space(4) + "LISTEN IN TX TIME:" + Space(30 - (Len("LISTEN IN TX TIME:")) - 4) & RadioData.UserPrefs.ListenInTime & SEC
                    .AppendText(dataline + vbNewLine)
                End If
                Select Case (RadioData.UserPrefs.InbandSignal)
                    Case InbandType.tTwoTone
                        ' This mirrors the primary two-tone listing but uses the Sec_ fields:
                        ' table 0 means direct divisor tones, and n means TwoToneTable entry n -
                        ' 1.
                        If (RadioData.PQCinfo(0).Sec_DecodeTableNumber) = 0 Then
                            .AppendText(Space(4) + "TWO TONE CODE:" & vbNewLine)
                            dataline = Space(18) + "FREQUENCY" & Space(2 - Len("FREQUENCY") + 12) + "DURATION"
                            .AppendText(dataline + vbNewLine)
                            dataline = Space(6) + "1ST TONE:" & Space(14 - Len("1ST TONE:") + 0) & CStr(Math.Round((3000000.0F / RadioData.PQCinfo(0).Sec_Tone1), 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.PQCinfo(0).Sec_Duration1 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                            dataline = Space(6) + "2ND TONE:" & Space(14 - Len("2ND TONE:") + 0) & CStr(Math.Round((3000000.0F / RadioData.PQCinfo(0).Sec_Tone2), 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.PQCinfo(0).Sec_Duration2 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                        Else
                            dataline = Space(4) + "2-TONE TABLE CODE:" + Space(30 - (Len("2-TONE TABLE CODE:")) - 4) + "9" & RadioData.PQCinfo(0).Sec_DecodeTableNumber
                            .AppendText(dataline + vbNewLine)
                            dataline = Space(18) + "FREQUENCY" & Space(2 - Len("FREQUENCY") + 12) + "DURATION"
                            .AppendText(dataline + vbNewLine)
                            dataline = Space(6) + "1ST TONE:" & Space(14 - Len("1ST TONE:") + 0) & CStr(Math.Round((RadioData.TwoToneTable(RadioData.PQCinfo(0).Sec_DecodeTableNumber - 1).Tone1), 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.TwoToneTable(RadioData.PQCinfo(0).Sec_DecodeTableNumber - 1).Duration1 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                            dataline = Space(6) + "2ND TONE:" & Space(14 - Len("2ND TONE:") + 0) & CStr(Math.Round((RadioData.TwoToneTable(RadioData.PQCinfo(0).Sec_DecodeTableNumber - 1).Tone2), 1))
                            dataline2 = dataline & Space(35 - Len(dataline)) & (RadioData.TwoToneTable(RadioData.PQCinfo(0).Sec_DecodeTableNumber - 1).Duration2 / 32) & SEC
                            .AppendText(dataline2 + vbNewLine)
                        End If
                    Case Else
                        dataline = ""
                        ' Unlike the primary listing, an empty secondary digit string prints
                        ' nothing after the label, not "NO".
                        If RadioData.ANIList(0).DTMF_Sec_NumDigits > 0 Then
                            For i = 0 To RadioData.ANIList(0).DTMF_Sec_NumDigits - 1
                                dataline += Mid("0123456789ABCD*#", RadioData.ANIList(0).DTMF_Sec_Data(i) + 1, 1)
                            Next
                        End If
                        ' DTMF gets the DTMF label, and every other non-two-tone type is labelled
                        ' as selcall. The digits come from the same decoding either way.
                        Select Case (RadioData.UserPrefs.InbandSignal)
                            Case InbandType.tDTMF
                                .AppendText(Space(6) + "LISTEN IN DTMF CODE:" + Space(30 - (Len("LISTEN IN DTMF CODE:")) - 6) + dataline + vbNewLine)
                            Case Else   'Selcall Use SelCall In
                                .AppendText(Space(6) + "LISTEN IN SELCALL CODE:" + Space(30 - (Len("LISTEN IN SELCALL CODE:")) - 6) + dataline + vbNewLine)
                        End Select
                End Select
                dataline = Space(6) + "RING TONE:" + Space(30 - (Len("RING TONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).RingToneEn)
                .AppendText(dataline + vbNewLine)
                dataline = Space(6) + "TRANSPOND:" + Space(30 - (Len("TRANSPOND:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).TranspondTurnOff)
                .AppendText(dataline + vbNewLine)
                dataline = Space(6) + "2-TONE DECODE w/SUBTONE:" + Space(30 - (Len("2-TONE DECODE w/SUBTONE:")) - 3) + BoolYesNo(RadioData.PQCinfo(0).Decod_w_SubtoneTurnOff)
                .AppendText(dataline + vbNewLine)
            End If  'SMODE=listen

            ' The table is printed when both &H30 bits are set in channel 0's byte 6, the same
            ' bits PrintChnl uses to mark a selcall encode ANI, or when InbandSignal equals &H30.
            If (RadioData.ChanStruct(0, 6) And &H30) = &H30 Or RadioData.UserPrefs.InbandSignal = &H30 Then
                dataline = vbNewLine & "ID CODE FREQUENCY TABLE "
                .AppendText(dataline & (StrDup(CHtextwidth - Len(dataline), "_")) & vbNewLine)
                ' The table has four rows at 20-character steps, four columns across but three in
                ' the last row. It prints indices 0-14, and index 14 is labelled REPEAT.
                dataline = Space(2) & "0       " & CStr(RadioData.IDCodeTable.IDCODE(0))
                ' Each column is padded to a fixed start position (20, 40, then 60 characters). A
                ' long entry in one column pushes Space toward a negative count.
                dataline2 = dataline & Space(20 - Len(dataline)) & "4       " & CStr(RadioData.IDCodeTable.IDCODE(4))
                Dim dataline3 = dataline2 & Space(40 - Len(dataline2)) & "8       " & CStr(RadioData.IDCodeTable.IDCODE(8))
                Dim dataline4 = dataline3 & Space(60 - Len(dataline3)) & "C       " & CStr(RadioData.IDCodeTable.IDCODE(12))
                .AppendText(dataline4 + vbNewLine)
                dataline = Space(2) & "1       " & CStr(RadioData.IDCodeTable.IDCODE(1))
                dataline2 = dataline & Space(20 - Len(dataline)) & "5       " & CStr(RadioData.IDCodeTable.IDCODE(5))
                dataline3 = dataline2 & Space(40 - Len(dataline2)) & "9       " & CStr(RadioData.IDCodeTable.IDCODE(9))
                dataline4 = dataline3 & Space(60 - Len(dataline3)) & "D       " & CStr(RadioData.IDCodeTable.IDCODE(13))
                .AppendText(dataline4 + vbNewLine)
                dataline = Space(2) & "2       " & CStr(RadioData.IDCodeTable.IDCODE(2))
                dataline2 = dataline & Space(20 - Len(dataline)) & "6       " & CStr(RadioData.IDCodeTable.IDCODE(6))
                dataline3 = dataline2 & Space(40 - Len(dataline2)) & "A       " & CStr(RadioData.IDCodeTable.IDCODE(10))
                dataline4 = dataline3 & Space(60 - Len(dataline3)) & "REPEAT  " & CStr(RadioData.IDCodeTable.IDCODE(14))
                .AppendText(dataline4 + vbNewLine)
                dataline = Space(2) & "3       " & CStr(RadioData.IDCodeTable.IDCODE(3))
                dataline2 = dataline & Space(20 - Len(dataline)) & "7       " & CStr(RadioData.IDCodeTable.IDCODE(7))
                dataline3 = dataline2 & Space(40 - Len(dataline2)) & "B       " & CStr(RadioData.IDCodeTable.IDCODE(11))
                .AppendText(dataline3 + vbNewLine)
                If RadioData.IDCodeTable.IDDelay > "7960" Then
                    dataline = Space(2) & "LEAD IN DELAY:" + Space(30 - Len("LEAD IN DELAY:")) + "8000"
                Else
                    dataline = Space(2) + "LEAD IN DELAY:" + Space(30 - Len("LEAD IN DELAY:")) & CStr(RadioData.IDCodeTable.IDDelay)
                End If
                ' The lead-in delay and the tone duration are printed as stored, with the
                ' millisecond suffix.
                .AppendText(dataline & MILSEC & vbNewLine)
                dataline = Space(2) + "TONE DURATION:" + Space(30 - Len("TONE DURATION:")) & CStr(RadioData.IDCodeTable.IDDuration)
                .AppendText(dataline & MILSEC & vbNewLine)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handles one page per call. It measures how much of the remaining PBox text fits in the
    ''' printable rectangle, draws that much, and advances a static offset. HasMorePages tells
    ''' PrintDocument whether to raise this event again.
    ''' </summary>
    Private Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Static keeps the offset between page events of one job. It is reset to 0 after the last
        ' page so the next preview or print starts at the beginning of the text.
        Static j As Integer 'Characters printed so far
        'Variable to hold font used to print text
        Dim Printfont As New Drawing.Font("Courier New", 8)
        'Variables to hold paper info
        Dim PrintHeight, PrintWidth, MarginLeft, MarginTop As Integer
        Dim CharFit As Integer 'No of chars printed
        Dim LineFit As Integer ' No of lines printed
        Dim LinesPerPage As Integer 'Printable lines per page
        With PrintDocument1.DefaultPageSettings
            PrintHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            PrintWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            MarginLeft = .Margins.Left
            MarginTop = .Margins.Top
        End With
        ' Compensate for default saved page orientation and orientation
        ' selected in the PrintDialog box.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            Dim ph, pw As Integer
            ph = PrintHeight : pw = PrintWidth : PrintHeight = pw : PrintWidth = ph
        End If
        ' Calculate the number of lines per page.
        LinesPerPage = PrintHeight / Printfont.Height
        ' Print data. On the printer it is laid out in points (0.72 of the page settings'
        ' hundredths of an inch): under Mono the printer places text in points whatever the page
        ' unit, while the rectangle clips in it. A preview keeps the page unit.
        Dim toPage As Single = 1
        ' For example, a 100 margin becomes 72 points. The rectangle is scaled by the same factor
        ' so it covers the same physical area in either unit.
        If Not PrintDocument1.PrintController.IsPreview Then e.Graphics.PageUnit = GraphicsUnit.Point : toPage = 0.72F
        Dim rectPrintingArea As New RectangleF(MarginLeft * toPage, MarginTop * toPage, PrintWidth * toPage, PrintHeight * toPage)
        ' LineLimit keeps partially visible lines out of the layout. The count MeasureString
        ' returns therefore covers only whole lines, and the next page starts with the first line
        ' not drawn.
        Dim format As New StringFormat(StringFormatFlags.LineLimit)
        ' Mid is 1-based, so j + 1 starts at the first character not yet printed. For example,
        ' with 5000 characters and 3200 fitting on page one, page two starts at character 3201.
        e.Graphics.MeasureString(Mid(PBox.Text, j + 1), Printfont, rectPrintingArea.Size, format, CharFit, LineFit)
        e.Graphics.DrawString(Mid(PBox.Text, j + 1), Printfont, Brushes.Black, rectPrintingArea, format)
        ' Collect how many characters have been printed so far.
        j += CharFit
        ' If there are more lines, print another page.
        If j < PBox.Text.Length Then
            e.HasMorePages = True
        Else
            ' When all the lines of data have been printed, stop printing
            e.HasMorePages = False
            j = 0
        End If
        Printfont.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the frequency block for an analog channel, and for a digital-model channel whose
    ''' bandwidth is not digital. It uses the record PrintChnl produced. Either one table-frequency
    ''' line is printed, or separate RX and TX lines with their squelch codes.
    ''' </summary>
    Private Sub PrintAnalogFreq(ByRef data As t_ConvChnl, ByRef PQC As t_PQCinfo)
        Dim dataline, dataline2 As String
        With PBox
            ' The Radio Frequency values were set to zero in "PrintChnl".  This
            '  then indicates that it is a Analog Frequency, NXDN light, or DMR Light unit
            If data.TableFreq <> 0 Then
                ' TableFreqStr maps the table number to a FreqTable key, and FormatFreq formats
                ' that entry after the number.
                dataline = Space(2) & "TABLE FREQUENCY:" & Space(30 - Len(Space(2) & "TABLE FREQUENCY:")) & data.TableFreq.ToString & ", " & FormatFreq(RadioData.FreqTable(TableFreqStr(data.TableFreq)))
                .AppendText(dataline & Space(50 - Len(dataline)) + "QUIET CALL:     " + QC_DQC_Table(data.RxSCC) + vbNewLine)
            Else
                dataline = Space(2) & "RX: " & freqToStr(data.RxFreq) & Space(30 - Len(Space(2) + "RX: " & freqToStr(data.RxFreq)))
                .AppendText(dataline + QC_DQC_Table(data.RxSCC) + vbNewLine)
                ' Squelch codes above 51 get an extra polarity line. The same threshold is applied
                ' to the TX code below.
                If CDbl(data.RxSCC) > 51 Then
                    dataline2 = IIf(data.QCDecodePol, "INVERT", "NORMAL")
                    .AppendText(Space(30) + "DQC DECODE POLARITY: " + Space(22 - Len("DQC DECODE POLARITY: ")) + dataline2 + vbNewLine)
                End If
                ' A zero TX frequency suppresses the TX line and its polarity line.
                If data.TxFreq <> 0 Then
                    dataline = Space(2) & "TX: " & freqToStr(data.TxFreq) & Space(30 - Len(Space(2) + "TX: " & freqToStr(data.TxFreq)))
                    .AppendText(dataline + QC_DQC_Table(data.TxSCC) + vbNewLine)
                    If CDbl(data.TxSCC) > 51 Then
                        dataline2 = IIf(data.QCEncodePol, "INVERT", "NORMAL")
                        .AppendText(Space(30) + "DQC ENCODE POLARITY: " + Space(22 - Len("DQC ENCODE POLARITY: ")) + dataline2 + vbNewLine)
                    End If
                End If
            End If
            .AppendText(data.EncodeANI + vbNewLine)
            dataline = Space(2) + "BANDWIDTH:" + Space(30 - Len(Space(2) & "BANDWIDTH:")) & data.NarrowMode
            .AppendText(dataline + vbNewLine)
            ' Companding is read directly from bit 2 of channel 0's byte 8, not from the record's
            ' TXCompanding.
            dataline = Space(2) & "COMPANDING:" & Space(30 - Len(Space(2) + "COMPANDING:")) & IIf((RadioData.ChanStruct(0, 8) And 2) <> 0, "YES", "NO")
            .AppendText(dataline + vbNewLine)
            ' SqTight holds 0 to 7 from PrintChnl, and the printout shifts it down by 2. For
            ' example, a stored 5 prints as 3, and 0 prints as -2.
            dataline = Space(2) + "SQUELCH TIGHTENER:" + Space(30 - Len(Space(2) & "SQUELCH TIGHTENER:")) & data.SqTight - 2
            .AppendText(dataline + vbNewLine)
            ' TXPwr was stored as 1 or 0 by PrintChnl, so nonzero prints HIGH.
            dataline = Space(2) & "POWER SETTING: " & Space(30 - Len(Space(2) & "POWER SETTING: ")) & IIf(data.TXPwr, "HIGH", "LOW")
            .AppendText(dataline + vbNewLine)
        End With
    End Sub

    ''' <summary>
    ''' Prints the channel block, choosing the layout by model. Analog radios use PrintAnalogFreq.
    ''' On NXDN models, digital-bandwidth channels get the NXDN layout and others fall back to the
    ''' analog layout. DMR models always use the DMR layout. Every path ends with the TX timeout
    ''' line.
    ''' </summary>
    Private Sub PrintChannel(ByRef data As t_ConvChnl, ByRef PQC As t_PQCinfo)
        Dim dataline As String
        With PBox
            'Check to determine if a Digital channel or not. DigitalFreq determined in PrintChnl
            If (NXDN_model = False And DMR_model = False) Then    'Analog radio
                PrintAnalogFreq(data, PQC)
            ElseIf NXDN_model Then  'NXDN
                If DigitalFreq Then 'Digital freq found
                    'Print Digital info
                    If data.TableFreq <> 0 Then
                        ' NXDN table frequencies are shown with 200 added to the table number,
                        ' while the FreqTable lookup still uses the unshifted number.
                        dataline = Space(2) + "TABLE FREQUENCY:" + Space(30 - Len(Space(2) + "TABLE FREQUENCY:")) & (data.TableFreq + 200).ToString + ", " & FormatFreq(RadioData.FreqTable(TableFreqStr(data.TableFreq)))
                        .AppendText(dataline + vbNewLine)
                    Else
                        dataline = Space(2) & "RX: " & freqToStr(data.RxFreq) & Space(30 - Len(Space(2) & "RX: " & freqToStr(data.RxFreq)))
                        .AppendText(dataline + vbNewLine)
                        dataline = Space(2) & "TX: " & freqToStr(data.TxFreq) & Space(30 - Len(Space(2) & "TX: " & freqToStr(data.TxFreq)))
                        .AppendText(dataline + vbNewLine)
                    End If
                    dataline = Space(2) + "BANDWIDTH:" + Space(30 - Len(Space(2) & "BANDWIDTH:")) & data.NarrowMode
                    .AppendText(dataline + vbNewLine)
                    'Radio RAN values should be "None" since Modem takes their place
                    dataline = "RX"
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) & "RX RAN:" & Space(30 - Len(Space(2) & "RX RAN:")) & data.RXRAN
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) & "RX GROUP VOICE:" & Space(30 - Len(Space(2) + "RX GROUP VOICE:")) & data.RXGroupVoice
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) + "RING TONE ENABLE:" + Space(30 - Len(Space(2) & "RING TONE ENABLE:")) & IIf(RadioData.PQCinfo(0).RingTone, "YES", "NO")
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) & "TRANSPOND:" & Space(30 - Len(Space(2) + "TRANSPOND:")) & IIf(RadioData.PQCinfo(0).Xpond, "YES", "NO")
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) + "GROUP CALL:" + Space(30 - Len(Space(2) & "GROUP CALL:")) & IIf(RadioData.PQCinfo(0).GroupCall, "YES", "NO")
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) & "ALL CALL:" & Space(30 - Len(Space(2) + "ALL CALL:")) & IIf(RadioData.PQCinfo(0).AllCall, "YES", "NO")
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) + "SQUELCH TYPE:" + Space(30 - Len(Space(2) & "SQUELCH TYPE:")) & data.SQType
                    .AppendText(dataline + vbNewLine)
                    ' Any NXDN_CD_Mode other than 2 prints "ON WITH SYNC", and 2 prints "ALWAYS
                    ' ON".
                    If (RadioData.NXDNPrefs.NXDN_CD_Mode <> 2) Then
                        dataline = Space(2) & UCase("Receiver Power Save Mode") & ":" & Space(30 - Len(Space(2) & UCase("Receiver Power Save Mode") & ":")) & UCase("On with Sync")
                    Else
                        dataline = Space(2) & UCase("Receiver Power Save Mode") & ":" & Space(30 - Len(Space(2) & UCase("Receiver Power Save Mode") & ":")) & UCase("Always On")
                    End If
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) & "SQUELCH TIGHTENER:" & Space(30 - Len(Space(2) & "SQUELCH TIGHTENER:")) & data.SqTight - 2
                    .AppendText(dataline + vbNewLine)
                    'TX Column data
                    dataline = "TX"
                    .AppendText(dataline + vbNewLine)
                    ' PrintChnl stores "NONE" for a zero TX RAN. This branch prints that case as
                    ' "NO RAN".
                    If data.TXRAN = "NONE" Then
                        dataline = Space(2) & "TX RAN:" & Space(30 - Len(Space(2) & "TX RAN:")) & "NO RAN"
                    Else
                        dataline = Space(2) & "TX RAN:" & Space(30 - Len(Space(2) & "TX RAN:")) & data.TXRAN
                    End If
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) + "CALL TYPE:" & Space(30 - Len(Space(2) + "CALL TYPE:")) & data.CallType
                    .AppendText(dataline + vbNewLine)
                    ' PrintChnl sets "OFF" when a group call has destination 0. In that case no
                    ' destination line is printed.
                    If data.CallType <> "OFF" Then
                        dataline = Space(2) + "DESTINATION ID:" & Space(30 - Len(Space(2) & "DESTINATION ID:")) & data.DestID
                        .AppendText(dataline + vbNewLine)
                    End If
                Else
                    PrintAnalogFreq(data, PQC)
                End If
            ElseIf DMR_model Then    'DMR
                If data.TableFreq <> 0 Then
                    dataline = Space(2) + "TABLE FREQUENCY:" + Space(30 - Len(Space(2) & "TABLE FREQUENCY:")) & data.TableFreq.ToString & ", " & FormatFreq(RadioData.FreqTable(TableFreqStr(data.TableFreq)))
                    .AppendText(dataline + vbNewLine)
                Else
                    dataline = Space(2) & "RX: " & freqToStr(data.RxFreq) & Space(30 - Len(Space(2) & "RX: " & freqToStr(data.RxFreq)))
                    .AppendText(dataline + vbNewLine)
                    dataline = Space(2) & "TX: " & freqToStr(data.TxFreq) & Space(30 - Len(Space(2) & "TX: " & freqToStr(data.TxFreq)))
                    .AppendText(dataline + vbNewLine)
                End If
                dataline = Space(2) + "BANDWIDTH:" + Space(30 - Len(Space(2) & "BANDWIDTH:")) & data.NarrowMode
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) + "Repeater/Time Slot:" + Space(30 - Len(Space(2) + "Repeater/Time Slot:")) & data.SlotSelection
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "Repeater Mode:" & Space(30 - Len(Space(2) + "Repeater Mode:")) & data.RepeaterMode
                .AppendText(dataline + vbNewLine)
                ' The address line appears only when PrintChnl stored "Yes" for repeater mode.
                If data.RepeaterMode = "Yes" Then
                    dataline = Space(2) & "Base Station Address:" + Space(30 - Len(Space(2) & "Base Station Address:")) & data.RepeaterAddress
                    .AppendText(dataline + vbNewLine)
                End If
                If DMR_TDMA Then
                    dataline = Space(2) & "TDMA Direct Mode" + Space(30 - Len(Space(2) & "TDMA Direct Mode")) & data.TDMA_Mode
                    .AppendText(dataline + vbNewLine)
                End If

                dataline = "RX"
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "RX COLOR CODE:" & Space(30 - Len(Space(2) & "RX COLOR CODE:")) & CStr(data.RXColorCode)
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "RX GROUP VOICE:" & Space(30 - Len(Space(2) & "RX GROUP VOICE:")) & CStr(data.RXGroupVoice)
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) + "RING TONE ENABLE:" + Space(30 - Len(Space(2) & "RING TONE ENABLE:")) & IIf(RadioData.PQCinfo(0).RingTone, "YES", "NO")
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "TRANSPOND:" & Space(30 - Len(Space(2) + "TRANSPOND:")) & IIf(RadioData.PQCinfo(0).Xpond, "YES", "NO")
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) + "GROUP CALL:" + Space(30 - Len(Space(2) & "GROUP CALL:")) & IIf(RadioData.PQCinfo(0).GroupCall, "YES", "NO")
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "ALL CALL:" & Space(30 - Len(Space(2) + "ALL CALL:")) & IIf(RadioData.PQCinfo(0).AllCall, "YES", "NO")
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) + "SQUELCH TYPE:" + Space(30 - Len(Space(2) & "SQUELCH TYPE:")) & data.SQType
                .AppendText(dataline + vbNewLine)
                ' The label text and option names come from controls on frmConvChnl. NXDN_CD_Mode
                ' is used as an index into the combo's items, so it must be within the item count.
                dataline = Space(2) + UCase(frmConvChnl.lblNXDN_PS_Mode.Text) + ":" + Space(30 - Len(Space(2) + UCase(frmConvChnl.lblNXDN_PS_Mode.Text) + ":")) + UCase(frmConvChnl.cmbNXDN_PS_Mode.Items(RadioData.NXDNPrefs.NXDN_CD_Mode).ToString)
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "SQUELCH TIGHTENER:" & Space(30 - Len(Space(2) & "SQUELCH TIGHTENER:")) & data.SqTight - 2
                .AppendText(dataline + vbNewLine)
                'TX Column data
                dataline = "TX"
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "TX COLOR CODE:" & Space(30 - Len(Space(2) & "TX COLOR CODE:")) & CStr(data.TXColorCode)
                .AppendText(dataline + vbNewLine)
                dataline = Space(2) & "CALL TYPE:" & Space(30 - Len(Space(2) & "CALL TYPE:")) & data.CallType
                .AppendText(dataline + vbNewLine)
                If data.CallType <> "OFF" Then
                    dataline = Space(2) + "DESTINATION ID:" & Space(30 - Len(Space(2) & "DESTINATION ID:")) & data.DestID
                    .AppendText(dataline + vbNewLine)
                End If

            End If
            ' EETot is printed as stored, with the seconds suffix.
            dataline = Space(2) + "TX TIMEOUT TIME:" & Space(30 - Len(Space(2) & "TX TIMEOUT TIME:")) & RadioData.UserPrefs.EETot & SEC
            .AppendText(dataline + vbNewLine)
        End With
    End Sub

    ''' <summary>
    ''' Decodes one raw channel row of ChanStruct into Print_data and returns it. It also sets
    ''' DigitalFreq. The first two bytes are read as digit pairs: a leading zero digit marks a table
    ''' frequency, and otherwise the raw bytes give RX and TX values. When both bytes decode to
    ''' zero, only TableFreq is set to 9999 and the rest of the record and DigitalFreq keep their
    ''' earlier values.
    ''' </summary>
    Private Function PrintChnl(ByRef Chan As Short, ByRef ChanStruct As Object) As t_ConvChnl
        Dim i As Integer
        Dim temp As Integer, TempStr As String 'Used in translating the BCD encoded to Binary frequency values I store it in.
        Dim byte1 As Byte
        Dim qdFreq As Integer
        Dim word As String  'Used in translating the BCD encoded to Binary frequency values I store it in.
        Dim tempFreq As String  'Used in translating the BCD encoded to Binary frequency values I store it in.
        ' The two BcdToBin results are each formatted to two digits and joined. For example, 1 and
        ' 52 give "0152", which is 152.
        qdFreq = CInt(Format(BcdToBin(RadioData.ChanStruct(Chan, 0)), "00") _
        & (Format(BcdToBin(RadioData.ChanStruct(Chan, 1)), "00")))  'Concatenates the two into: hybrid BCD decimal values (BCDH)
        If qdFreq = 0 Then
            tempFreq = "9999"
            Print_data.TableFreq = CInt(tempFreq)
        Else
            word = Format(qdFreq, "0000")
            ' The first digit of the four-digit form decides the case. For example, "0152" is
            ' table frequency 152, while "1512" leads to direct RX and TX values from the raw
            ' bytes.
            If CDbl(Mid(word, 1, 1)) = 0 Then  'It is a table Frequency value.
                Print_data.TableFreq = CInt(word)
            Else
                Print_data.TableFreq = 0
                ' The raw bytes are combined big-endian. For example, byte 0 = 1 and byte 1 = 2
                ' give 1 * 256 + 2 = 258.
                Print_data.RxFreq = (ChanStruct(Chan, 0) * 256) + ChanStruct(Chan, 1) 'Returns freq: whole Mhz eg 151
                Print_data.TxFreq = (ChanStruct(Chan, 2) * 256) + ChanStruct(Chan, 3) 'Returns freq: whole Mhz eg 155
            End If

            'DigitalFreq is a global variable used to determine what extra data to print
            If ((RadioData.ChanStruct(Chan, 8) And &HC0) = &HC0) Or DMR_model Then
                Print_data.NarrowMode = "DIGITAL NARROWBAND"
                DigitalFreq = True
            ElseIf (RadioData.ChanStruct(Chan, 8) And &H80) = &H80 Then    '0x80 set for Wideband
                Print_data.NarrowMode = "WIDEBAND"
                DigitalFreq = False
            ElseIf (RadioData.ChanStruct(Chan, 8) And &H40) = &H40 Then    'Super NarrowBand digital
                Print_data.NarrowMode = "DIGITAL SUPER NARROWBAND"
                DigitalFreq = True
            Else
                Print_data.NarrowMode = "NARROWBAND"
                DigitalFreq = False
            End If
            If NXDN_model Then
                ' A zero RAN is stored as "NONE". Other values are stored as the number.
                Print_data.RXRAN = IIf(RadioData.NXDNPrefs.RXRAN(Chan) = 0, "NONE", RadioData.NXDNPrefs.RXRAN(Chan))
                Print_data.TXRAN = IIf(RadioData.NXDNPrefs.TXRAN(Chan) = 0, "NONE", RadioData.NXDNPrefs.TXRAN(Chan))
                ' NXDN IDs are stored shifted and printed with 32768 added. For example, a stored
                ' -32768 prints as 0.
                Print_data.DestID = (CInt(RadioData.NXDNPrefs.DestID(Chan)) + 32768)
                Print_data.RXGroupVoice = (CInt(RadioData.NXDNPrefs.RXGroupVoice(Chan)) + 32768)
                ' This compares the string form of the shifted group ID, so a shifted value of 0
                ' becomes "NONE".
                If (Print_data.RXGroupVoice = "0") Then Print_data.RXGroupVoice = "NONE"

                Select Case (RadioData.NXDNPrefs.SQType(Chan))
                    Case 0
                        Print_data.SQType = "OFF"
                    Case 1
                        Print_data.SQType = "RAN"
                    Case 2
                        Print_data.SQType = "ID"
                    Case Else
                        Print_data.SQType = "RAN +ID"
                End Select  'SQType

                ' Call type 1 with a shifted destination of 0 is OFF. Call type 1 with any other
                ' destination is GROUP. Any other call type is INDIVIDUAL.
                If (RadioData.NXDNPrefs.CallType(Chan) = 1 And CInt(RadioData.NXDNPrefs.DestID(Chan)) + 32768 = 0) Then
                    Print_data.CallType = "OFF"
                ElseIf (RadioData.NXDNPrefs.CallType(Chan) = 1) Then
                    Print_data.CallType = "GROUP"
                Else
                    Print_data.CallType = "INDIVIDUAL"
                End If
                Print_data.DigitalPrimary = (CInt(RadioData.NXDNPrefs.DigitalPrimary(Chan)) + 32768)
                Print_data.DigitalSecondary = (CInt(RadioData.NXDNPrefs.DigitalSecondary(Chan)) + 32768)

            ElseIf DMR_model Then
                ' The slot number is stored from zero and printed from one. For example, 0 prints
                ' "1".
                Print_data.SlotSelection = (RadioData.DMRPrefs.SlotSelection(Chan) + 1).ToString
                Print_data.RepeaterMode = IIf(RadioData.DMRPrefs.RepeaterMode(Chan), "Yes", "No")
                ' The TDMA mode field is set only when DMR_TDMA is on. Otherwise it keeps its
                ' earlier value, and PrintChannel checks the same flag before printing it.
                If DMR_TDMA Then Print_data.TDMA_Mode = IIf(RadioData.DMRPrefs.TDMA_Mode(Chan), "On", "Off")

                Print_data.RXColorCode = (RadioData.DMRPrefs.RXColorCode(Chan))
                Print_data.TXColorCode = (RadioData.DMRPrefs.TXColorCode(Chan))
                Print_data.DestID = (RadioData.DMRPrefs.DestID(Chan).ToString)
                Print_data.RXGroupVoice = (RadioData.DMRPrefs.RXGroupVoice(Chan))
                If (Print_data.RXGroupVoice = "0") Then Print_data.RXGroupVoice = "NONE"
                Select Case (RadioData.DMRPrefs.SQType(Chan))
                    Case 0
                        Print_data.SQType = "OFF"
                    Case 1
                        Print_data.SQType = "COLOR CODE"
                    Case 2
                        Print_data.SQType = "ID"
                    Case Else
                        Print_data.SQType = "COLOR CODE + ID"
                End Select  'SQType

                ' Call type 0 with destination 16777215 is ALL CALL. Call type 0 with any other
                ' destination is GROUP CALL. Any other call type is PRIVATE CALL.
                If (RadioData.DMRPrefs.CallType(Chan) = 0 And RadioData.DMRPrefs.DestID(Chan) = CLng("16777215")) Then
                    Print_data.CallType = "ALL CALL"
                ElseIf (RadioData.DMRPrefs.CallType(Chan) = 0) Then
                    Print_data.CallType = "GROUP CALL"
                Else
                    Print_data.CallType = "PRIVATE CALL"
                End If

            End If
            ' Only the low three bits are kept, so SqTight ranges from 0 to 7.
            Print_data.SqTight = (ChanStruct(Chan, 9) And 7)
            Print_data.TXCompanding = IIf((ChanStruct(Chan, 8) And 2), 1, 0)
            Print_data.TXPwr = IIf((ChanStruct(Chan, 8) And &H20), 1, 0)
            Print_data.QCEncodePol = IIf((ChanStruct(Chan, 6) And &H40), 1, 0)
            Print_data.QCDecodePol = IIf((ChanStruct(Chan, 4) And &H40), 1, 0)

            Print_data.TwoTone = IIf((ChanStruct(Chan, 4) And &H20), 1, 0) 'Store one if 2 Tone is enabled otherwise zero
            Print_data.TwoToneEnc = IIf((ChanStruct(Chan, 4) And &H10), 1, 0) 'Store one if 2 Tone is enabled otherwise zero
            ' Bits &H81 of byte 4 become the high byte and byte 5 the low byte. A result above
            ' &H7FFF (bit &H80 set) is translated by DQCIndexFromCode. Otherwise only the low byte
            ' is kept and passed through BcdToBin.
            temp = ((ChanStruct(Chan, 4) And &H81) * 256) + ChanStruct(Chan, 5)

            If temp > &H7FFF Then temp = DQCIndexFromCode(temp) 'The rxScc returned an index to the QC_DQC_Table to get back the number
            If temp <= &H7FFF Then
                byte1 = CByte(temp And &HFF)
                temp = BcdToBin(byte1)
            End If

            ' The squelch code is stored as text. PrintAnalogFreq converts it back to compare
            ' against 51 and to index QC_DQC_Table.
            Print_data.RxSCC = CStr(temp)

            ' The TX squelch code is decoded the same way, from bytes 6 and 7.
            temp = ((ChanStruct(Chan, 6) And &H81) * 256) + ChanStruct(Chan, 7)

            If temp > &H7FFF Then temp = DQCIndexFromCode(temp) 'The rxScc returned an index to the QC_DQC_Table to get back the number
            If temp <= &H7FFF Then
                byte1 = CByte(temp And &HFF)
                temp = BcdToBin(byte1)
            End If

            Print_data.TxSCC = CStr(temp)

            ' Bits &H30 both set give a selcall ANI, printed as hex digits. &H20 alone gives a
            ' DTMF ANI, where digit d selects character d + 1 of "0123456789*#ABCD" (for example,
            ' 10 gives "*"). Otherwise the ANI is NONE.
            If (RadioData.ChanStruct(Chan, 6) And &H30) = &H30 Then
                TempStr = ""
                For i = 0 To RadioData.ANIList(Chan).NumDigits - 1
                    TempStr += Hex(RadioData.ANIList(Chan).ANIData(i))
                Next
                Print_data.EncodeANI = Space(2) + "SELCALL ENCODE ANI:" & Space(30 - Len(Space(2) + "SELCALL ENCODE ANI:")) & TempStr
            ElseIf (RadioData.ChanStruct(Chan, 6) And &H20) = &H20 Then
                TempStr = ""
                For i = 0 To RadioData.ANIList(Chan).NumDigits - 1
                    TempStr += Mid("0123456789*#ABCD", RadioData.ANIList(Chan).ANIData(i) + 1, 1)
                Next
                Print_data.EncodeANI = Space(2) + "DTMF ENCODE ANI:" & Space(30 - Len(Space(2) + "DTMF ENCODE ANI:")) & TempStr
            Else
                Print_data.EncodeANI = Space(2) + "ENCODE ANI:" + Space(30 - Len(Space(2) + "ENCODE ANI:")) + "NONE"
            End If
        End If
        PrintChnl = Print_data
    End Function

    ''' <summary>
    ''' IIf returns an Object, and the function's String return type converts it to "YES" or "NO".
    ''' </summary>
    Public Function BoolYesNo(ByRef var As Boolean) As String
        Return IIf(var, "YES", "NO")
    End Function


End Module
