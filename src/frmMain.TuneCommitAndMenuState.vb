' Runs the alignment screen of a radio-programming form: it starts tune sessions for audio-tone
' and power settings, copies edited text boxes into the alignment record and user preferences,
' resets everything to factory values, and turns menus on or off as the serial link comes and
' goes. A tune routine first locks its group of option buttons. It then stores the active option
' in NowTuning and that option's prior value in OldValue, keys the radio and seeds a scroll bar
' whose value is sent through SendDatatoRadio. The commit functions later read NowTuning and
' OldValue to put back a rejected entry. The menu routines share the Connected, WaitForModel and
' MessagesEN flags, which decide which items a later call enables.
Option Strict Off
Option Explicit On
Imports System
Imports System.IO
Imports System.Windows.Forms.CheckState
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Common Menubar"
#End Region
#Region "Common Terminal Control Variables"
#End Region
#Region "Common Frequency Control Variables"
#End Region
#Region "Common Menu Control Variables"
#End Region
#Region "Common Message Control Variables"
#End Region
#Region "Common RQX Control Variables"
#End Region
#Region "Common Status Control Variables"
#End Region
#Region "Common Option Control Variables"

#End Region
#Region "Common Voice Control Variables"
#End Region
#Region "Common Tone control variables"
#End Region
#Region "Common Frequency Control Variables"

#End Region
#Region "Common file menu variables"
#End Region

    Private d As Boolean

    ''' <summary>
    ''' Starts a tune session for options 30 to 36. Options 30 and 31 are adjusted live: after a
    ''' good ping the radio is initialised, keyed with modulation on, and fed the scroll bar's
    ''' starting value. Options 32 to 36 send nothing to the radio and only unlock their text box
    ''' for typing. Every path except a failed ping ends with Tune disabled and Save/Cancel enabled.
    ''' </summary>
    Private Sub TuneAudioTone()

        ' Disable option buttons so no other new option can be selected until save or cancel.
        _OptSelect_30.Enabled = False
        _OptSelect_31.Enabled = False
        _OptSelect_32.Enabled = False
        _OptSelect_33.Enabled = False
        _OptSelect_34.Enabled = False
        _OptSelect_35.Enabled = False
        _OptSelect_36.Enabled = False

        ' Only the checked option is enabled again, so the user can still see which setting is
        ' being tuned while the rest stay locked. If none of 30 to 36 is checked, NowTuning and
        ' OldValue keep their earlier values, which can lead to the Case Else message below.
        If _OptSelect_30.Checked Then
            _OptSelect_30.Enabled = True
            NowTuning = 30
            OldValue = Val(rtb2toneWBDev.Text)
        ElseIf _OptSelect_31.Checked Then
            _OptSelect_31.Enabled = True
            NowTuning = 31
            OldValue = Val(rtb2toneNBDev.Text)
        ElseIf _OptSelect_32.Checked Then
            _OptSelect_32.Enabled = True
            NowTuning = 32
            OldValue = Val(rtbSidetoneLvl.Text)
        ElseIf _OptSelect_33.Checked Then
            _OptSelect_33.Enabled = True
            NowTuning = 33
            OldValue = Val(rtb2ToneStartDly.Text)
        ElseIf _OptSelect_34.Checked Then
            _OptSelect_34.Enabled = True
            NowTuning = 34
            OldValue = Val(rtbDTMFStartDly.Text)
        ElseIf _OptSelect_35.Checked Then
            _OptSelect_35.Enabled = True
            NowTuning = 35
            OldValue = Val(rtbDTMFOnTime.Text)
        ElseIf _OptSelect_36.Checked Then
            _OptSelect_36.Enabled = True
            NowTuning = 36
            OldValue = Val(rtbDTMFOffTime.Text)
        End If

        Select Case NowTuning
            Case Is = 30, 31
                ' On a failed ping the option buttons stay disabled. Only the selection panel, its
                ' label and the reset button are enabled again before leaving, and the tune, save
                ' and cancel buttons are not touched.
                If Not PingRadio() Then
                    Beep()
                    MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                    Me.BringToFront()
                    Me.Cursor = Cursors.Default
                    Me.flpSelect.Enabled = True
                    Me.lblSelect.Enabled = True
                    Me.cmdReset.Enabled = True
                    Me.cmdReset.BringToFront()
                    Exit Sub
                End If
                SendInitRadio(11)

                ' Get Model Type and Enable appropriate channel.
                ActivateRadioTx()
                ' Turn On Modulation 
                SendCommandToRadio("*820A00", 4, Comm.Echo, 2)
                ' Turn On Transmit
                SendCommandToRadio("*13", 6, Comm.Echo, 2)

                Me._cmdTune_7.Enabled = False
                Me._cmdSave_7.Enabled = True
                Me.cmdCancel_7.Enabled = True
                ' The highest value a user can reach by dragging a WinForms scroll bar is Maximum
                ' - LargeChange + 1, so OldValue is reused only inside that reachable range. For
                ' example, with Minimum 0, Maximum 109 and LargeChange 10 the top is 100, so an
                ' OldValue of 150 is rejected and the bar is set to (100 - 0) / 2 + 0 = 50.
                If (Me._hsbAdjust_7.Minimum <= OldValue And Me._hsbAdjust_7.Maximum - Me._hsbAdjust_7.LargeChange + 1 >= OldValue) Then
                    Me._hsbAdjust_7.Value = OldValue
                Else
                    Me._hsbAdjust_7.Value = ((Me._hsbAdjust_7.Maximum - Me._hsbAdjust_7.LargeChange + 1 - Me._hsbAdjust_7.Minimum) / 2) + _
                    Me._hsbAdjust_7.Minimum ' 2<=o>2 
                    ' When the midpoint replaces OldValue, the matching text box is rewritten so
                    ' that the displayed value agrees with what is about to be sent to the radio.
                    If _OptSelect_30.Checked Then
                        rtb2toneWBDev.Text = Str(_hsbAdjust_7.Value)
                        rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                    ElseIf _OptSelect_31.Checked Then
                        rtb2toneNBDev.Text = Str(_hsbAdjust_7.Value)
                        rtb2toneNBDev.SelectionAlignment = HorizontalAlignment.Center
                    End If
                End If
                ' The starting value is sent at once, so the radio already runs at the bar's
                ' position before the user moves it. Only after this is the bar enabled for
                ' adjustment.
                SendDatatoRadio(FormattedHex(_hsbAdjust_7.Value, 2))

                Me._hsbAdjust_7.Enabled = True
            Case Is = 32, 33, 34, 35, 36
                ' For these options the whole text is selected after focusing, so the first
                ' keystroke replaces the old value. Range checking happens later, in
                ' CommitDTMFData, against OldValue.
                If _OptSelect_32.Checked Then
                    Me.rtbSidetoneLvl.Enabled = True
                    Me.rtbSidetoneLvl.ReadOnly = False
                    Me.rtbSidetoneLvl.Focus()
                    Me.rtbSidetoneLvl.SelectionStart = 0
                    Me.rtbSidetoneLvl.SelectionLength = Len(rtbSidetoneLvl.Text)
                    Me._cmdTune_7.Enabled = False
                    Me._cmdSave_7.Enabled = True
                    Me.cmdCancel_7.Enabled = True
                ElseIf _OptSelect_33.Checked Then
                    Me.rtb2ToneStartDly.Enabled = True
                    Me.rtb2ToneStartDly.ReadOnly = False
                    Me._cmdTune_7.Enabled = False
                    Me._cmdSave_7.Enabled = True
                    Me.cmdCancel_7.Enabled = True
                    Me.rtb2ToneStartDly.Focus()
                    Me.rtb2ToneStartDly.SelectionStart = 0
                    Me.rtb2ToneStartDly.SelectionLength = Len(rtb2ToneStartDly.Text)
                ElseIf _OptSelect_34.Checked Then
                    Me.rtbDTMFStartDly.Enabled = True
                    Me.rtbDTMFStartDly.ReadOnly = False
                    Me._cmdTune_7.Enabled = False
                    Me._cmdSave_7.Enabled = True
                    Me.cmdCancel_7.Enabled = True
                    Me.rtbDTMFStartDly.Focus()
                    Me.rtbDTMFStartDly.SelectionStart = 0
                    Me.rtbDTMFStartDly.SelectionLength = Len(rtbDTMFStartDly.Text)
                ElseIf _OptSelect_35.Checked Then
                    Me.rtbDTMFOnTime.Enabled = True
                    Me.rtbDTMFOnTime.ReadOnly = False
                    Me._cmdTune_7.Enabled = False
                    Me._cmdSave_7.Enabled = True
                    Me.cmdCancel_7.Enabled = True
                    Me.rtbDTMFOnTime.Focus()
                    Me.rtbDTMFOnTime.SelectionStart = 0
                    Me.rtbDTMFOnTime.SelectionLength = Len(rtbDTMFOnTime.Text)
                ElseIf _OptSelect_36.Checked Then
                    Me.rtbDTMFOffTime.Enabled = True
                    Me.rtbDTMFOffTime.ReadOnly = False
                    Me._cmdTune_7.Enabled = False
                    Me._cmdSave_7.Enabled = True
                    Me.cmdCancel_7.Enabled = True
                    Me.rtbDTMFOffTime.Focus()
                    Me.rtbDTMFOffTime.SelectionStart = 0
                    Me.rtbDTMFOffTime.SelectionLength = Len(rtbDTMFOffTime.Text)
                End If

            ' Reached when NowTuning holds something other than 30 to 36, for example a value left
            ' over from a session on another page.
            Case Else
                MsgBox("Error:  Improper case index for Audible Tone Deviation change.", MsgBoxStyle.OkOnly, "Internal Error")
                Me.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Starts a live power tune for option 20 (low) or 21 (high). The flow matches the deviation
    ''' path of TuneAudioTone: ping, initialise, key transmit, seed _hsbAdjust_5 and send its value.
    ''' Options 22 and 23 are disabled here but set neither NowTuning nor OldValue.
    ''' </summary>
    Private Sub TunePower()
        Dim Data As String

        ' Disable option buttons so no other new option can be selected until save or cancel.
        _OptSelect_20.Enabled = False
        _OptSelect_21.Enabled = False
        _OptSelect_22.Enabled = False
        _OptSelect_23.Enabled = False

        If _OptSelect_20.Checked Then
            _OptSelect_20.Enabled = True
            NowTuning = 20
            OldValue = Val(rtbLowPwr.Text)
        ElseIf _OptSelect_21.Checked Then
            _OptSelect_21.Enabled = True
            NowTuning = 21
            OldValue = Val(rtbHighPwr.Text)
        End If

        ' The ping failure path is the same as in TuneAudioTone: the option buttons stay locked
        ' and only the selection controls and reset button come back.
        If Not PingRadio() Then
            Beep()
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Me.BringToFront()
            Me.Cursor = Cursors.Default
            Me.flpSelect.Enabled = True
            Me.lblSelect.Enabled = True
            Me.cmdReset.Enabled = True
            Me.cmdReset.BringToFront()
            Exit Sub
        End If

        SendInitRadio(11)

        ' Get Model Type and Enable appropriate channel.
        If DMR_model Then
            If Not DMR_TDMA Then ActivateRadioTx()
            Data = "*68"
        Else
            ActivateRadioTx()
            Data = "*17"
        End If
        ' Turn On Transmit
        SendCommandToRadio(Data, 6, Comm.Echo, 2)

        Me._cmdTune_5.Enabled = False
        Me._cmdSave_5.Enabled = True
        Me.cmdCancel_5.Enabled = True
        ' The same reachable-range test as the deviation bar. An out-of-range OldValue is replaced
        ' by the midpoint of Minimum to Maximum - LargeChange + 1.
        If (Me._hsbAdjust_5.Minimum <= OldValue And Me._hsbAdjust_5.Maximum - Me._hsbAdjust_5.LargeChange + 1 >= OldValue) Then
            Me._hsbAdjust_5.Value = OldValue
        Else
            Me._hsbAdjust_5.Value = ((Me._hsbAdjust_5.Maximum - Me._hsbAdjust_5.LargeChange + 1 - _
                             Me._hsbAdjust_5.Minimum) / 2) + Me._hsbAdjust_5.Minimum ' 2<=o>2 
            ' The midpoint is written back to the text box only for 20 or 21. Any other NowTuning
            ' leaves both power boxes unchanged.
            Select Case NowTuning
                Case Is = 20
                    rtbLowPwr.Text = Str(_hsbAdjust_5.Value)
                    rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                Case Is = 21
                    rtbHighPwr.Text = Str(_hsbAdjust_5.Value)
                    rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
                Case Else
            End Select

        End If
        SendDatatoRadio(FormattedHex(_hsbAdjust_5.Value, 2))

        Me._hsbAdjust_5.Enabled = True
    End Sub


    ''' <summary>
    ''' Copies the frequency boxes into currAlignmentData and always returns True. FREF2 is stored
    ''' as an 8-bit two's-complement byte: a box value of -3 becomes 255 + (-3) + 1 = 253, while 0
    ''' and positive values are stored unchanged.
    ''' </summary>
    Private Function CommitFreqData() As Boolean
        ' assume failure
        CommitFreqData = False
        With currAlignmentData
            .FREF1 = Val(rtbFreqAdj.Text) ' Move TCXO adjust values.
            If Val(rtbDigFreqAdj.Text) >= 0 Then
                .FREF2 = Val(rtbDigFreqAdj.Text) ' Move range checked TCXO adjust values.
            Else
                .FREF2 = (&HFFS + Val(rtbDigFreqAdj.Text) + 1)
            End If
            CommitFreqData = True
        End With
    End Function
    ''' <summary>
    ''' Copies the voice deviation boxes into currAlignmentData using the implicit string
    ''' conversions that Option Strict Off allows, and always returns True when no conversion
    ''' throws.
    ''' </summary>
    Private Function CommitVoiceData() As Boolean
        ' assume failure
        CommitVoiceData = False
        With currAlignmentData
            .WVDEV = rtbVoiceWB.Text
            .WVQCDEV = rtbVoiceQCWB.Text
            .NVDEV = rtbVoiceNB.Text
            .NVQCDEV = rtbVoiceQCNB.Text

            ' The digital deviations are stored as their distance from 69, so "72" and "66" both
            ' store 3. The subtraction converts the text to a number, so a box with non-numeric
            ' text throws InvalidCastException here.
            .DigN_DEV = Math.Abs(rtbDigitalDev.Text - 69)
            .DigSN_DEV = Math.Abs(rtbDigitalSuperDev.Text - 69)
            CommitVoiceData = True
        End With
    End Function
    ''' <summary>
    ''' Copies the wide and narrow QC deviation boxes into currAlignmentData. It always returns
    ''' True.
    ''' </summary>
    Private Function CommitToneData() As Boolean
        ' assume failure
        CommitToneData = False
        With currAlignmentData
            .WQCDEV = rtbQCDevWB.Text
            .NQCDEV = rtbQCDevNB.Text
            CommitToneData = True
        End With
    End Function
    ''' <summary>
    ''' XT models store the high-power box in PWRH_XT and other models store it in PWRH. Low power
    ''' always goes to PWRL.
    ''' </summary>
    Private Function CommitPowerData() As Boolean
        ' assume failure
        CommitPowerData = False
        If XT_Model Then
            currAlignmentData.PWRH_XT = rtbHighPwr.Text
        Else
            currAlignmentData.PWRH = rtbHighPwr.Text
        End If

        currAlignmentData.PWRL = rtbLowPwr.Text
        CommitPowerData = True

    End Function

    ''' <summary>
    ''' Checks the one field being tuned, then converts every timing box from milliseconds into
    ''' units of 1/32 second for RadioData.UserPrefs. Each unit count is capped at 255, and the box
    ''' is rewritten with the value converted back, so the display shows the rounded figure the
    ''' radio will get.
    ''' </summary>
    Private Function CommitDTMFData() As Boolean
        Dim temp As Short
        ' assume failure
        CommitDTMFData = False


        ' Only the box named by NowTuning is range-checked and, if CompareMinMaxRTB rejects it,
        ' restored to OldValue. For any other NowTuning nothing is checked and all boxes are
        ' converted as they stand. The sidetone level is checked here but never converted below.
        Select Case NowTuning
            Case Is = 32
                If Not CompareMinMaxRTB(rtbSidetoneLvl) Then
                    rtbSidetoneLvl.Text = OldValue
                End If
            Case Is = 33
                If Not CompareMinMaxRTB(rtb2ToneStartDly) Then
                    rtb2ToneStartDly.Text = OldValue
                End If
            Case Is = 34
                If Not CompareMinMaxRTB(rtbDTMFStartDly) Then
                    rtbDTMFStartDly.Text = OldValue
                End If
            Case Is = 35
                If Not CompareMinMaxRTB(rtbDTMFOnTime) Then
                    rtbDTMFOnTime.Text = OldValue
                End If
            Case Is = 36
                If Not CompareMinMaxRTB(rtbDTMFOffTime) Then
                    rtbDTMFOffTime.Text = OldValue
                End If
        End Select


        ' The two-tone deviations are copied whatever NowTuning is, including the values left by a
        ' live 30/31 session.
        With currAlignmentData
            .WDTMFDEV = rtb2toneWBDev.Text
            .NDTMFDEV = rtb2toneNBDev.Text
        End With

        ' Milliseconds become 1/32-second units. For example, 500 ms gives 500 / 1000 * 32 = 16,
        ' and 16 converts back to 16 / 32 * 1000 = 500 ms. CInt rounds before Fix, so 515 ms gives
        ' 16.48, which becomes 16 and is then shown as 500.
        temp = Fix(CInt(Val(rtb2ToneStartDly.Text) / 1000 * 32)) ' ADD setting of actual data.
        If temp > 255 Then temp = 255
        RadioData.UserPrefs.TwoToneDel = temp
        rtb2ToneStartDly.Text = Int(RadioData.UserPrefs.TwoToneDel / 32 * 1000)
        rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center

        ' This is the same conversion as the two-tone delay, here using CShort. Values above 255
        ' are capped before storing.
        temp = Fix(CShort(Val(rtbDTMFStartDly.Text) / 1000 * 32)) ' ADD setting of actual data.    
        If temp > 255 Then temp = 255
        RadioData.UserPrefs.DtmfDel = temp ' ignore the 0x400 flag in resolution.
        ' Under Option Strict Off the string "7960" is converted and compared as a number. Only
        ' the capped count of 255 exceeds it (255 / 32 * 1000 = 7968), so only that count is shown
        ' as 8000. A count of 254 shows 7937.
        If Int(RadioData.UserPrefs.DtmfDel / 32 * 1000) > "7960" Then
            rtbDTMFStartDly.Text = "8000"
        Else
            rtbDTMFStartDly.Text = Int(RadioData.UserPrefs.DtmfDel / 32 * 1000)
        End If

        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center

        temp = Fix(CShort(Val(rtbDTMFOnTime.Text) / 1000 * 32)) ' ADD setting of actual data.    
        If temp > 255 Then temp = 255
        RadioData.UserPrefs.DtmfOn = temp
        ' The same display rule as the DTMF start delay: a capped count of 255 shows as 8000, and
        ' lower counts show their truncated millisecond value.
        If Int(RadioData.UserPrefs.DtmfOn / 32 * 1000) > "7960" Then
            rtbDTMFOnTime.Text = "8000"
        Else
            rtbDTMFOnTime.Text = Int(RadioData.UserPrefs.DtmfOn / 32 * 1000)
        End If

        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center

        temp = Fix(CShort(Val(rtbDTMFOffTime.Text) / 1000 * 32)) ' ADD setting of actual data.    
        If temp > 255 Then temp = 255
        RadioData.UserPrefs.DtmfOff = temp
        ' The same 8000 display rule is applied to the DTMF off time.
        If Int(RadioData.UserPrefs.DtmfOff / 32 * 1000) > "7960" Then
            rtbDTMFOffTime.Text = "8000"
        Else
            rtbDTMFOffTime.Text = Int(RadioData.UserPrefs.DtmfOff / 32 * 1000)
        End If
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center

        CommitDTMFData = True

    End Function

    ''' <summary>
    ''' After confirmation, locks the selection, exit and reset controls while the factory alignment
    ''' is restored in memory, programmed to the radio in four groups, and read back into the five
    ''' display pages. The loading flag is held True only around the reloads. The cursor is set back
    ''' to default at the end.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click
        Dim Response As MsgBoxResult = MsgBox("Are you sure you want to reset all radio alignment values to the factory settings?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Reset to Factory Alignment")
        Me.BringToFront()
        ' Closing an OkCancel message box with its close button also returns Cancel, so that exits
        ' without changes too.
        If Response = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Me.flpSelect.Enabled = False
        Me.lblSelect.Enabled = False
        Me.cmdExit.Enabled = False
        Me.cmdReset.Enabled = False
        ' The defaults are restored before any Program call, so the radio receives the factory
        ' values rather than the on-screen edits. The Load calls run last so the pages show what
        ' was just written.
        RestoreAlignmentsToDefaults()
        ProgramFrequencyData()
        ProgramDeviationData()
        ProgramMiscData()
        ProgramPowerData()
        loading = True
        LoadFreqData()
        LoadToneData()
        LoadVoiceData()
        LoadDTMFData()
        LoadPowerData()
        loading = False
        Me.flpSelect.Enabled = True
        Me.lblSelect.Enabled = True
        Me.cmdExit.Enabled = True
        Me.cmdReset.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

#Region "Common Menu Control Subs"
    ''' <summary>
    ''' Marks the serial link as down. If the tune screen is active, any open tune session is
    ''' cancelled, the tune and reset buttons are disabled and tune mode is left through the exit
    ''' button. Otherwise the Edit and Radio menus are disabled and closed, unless the terminal view
    ''' is active. The messages form, when flagged open, is refreshed in both cases.
    ''' </summary>
    Public Sub DisableMenusNoComm()
        Me.lblComStatus.Text = "Dis-Connected"
        Connected = False
        Me.lblComStatus.ForeColor = System.Drawing.Color.Red   'RED to indicate NO SERIAL PORT !!!
        Me.mradioTerminal.ShortcutKeys = System.Windows.Forms.Keys.None
        If Me.mTuneRadio.Checked Then
            cmdCancel_Click(New System.Object(), New System.EventArgs())  ' Restore previous Alignment settings if Tuneradio not completed succesfully 20110317.
            Me._cmdTune_1.Enabled = False
            Me._cmdTune_3.Enabled = False
            Me._cmdTune_4.Enabled = False
            Me._cmdTune_5.Enabled = False
            Me._cmdTune_7.Enabled = False
            Me.cmdReset.Enabled = False
            ' PerformClick runs the exit handler only when cmdExit is enabled and visible.
            cmdExit.PerformClick()
        ElseIf Not Me.mradioTerminal.Checked Then
            Me._menuEdit_0.Enabled = False
            Me._menuEdit_0.HideDropDown()
            Me._menuRadio_0.Enabled = False
            Me._menuRadio_0.HideDropDown()
        End If
        If _frmMessages Then
            frmMessages.Set_Screen()
        End If
    End Sub

    ''' <summary>
    ''' Marks the link as up and re-enables whatever the current mode allows. In tune mode that is
    ''' the tune and reset buttons, in terminal mode focus goes to the terminal, and otherwise the
    ''' Edit and Radio menus come back.
    ''' </summary>
    Public Sub EnableMenus_wComm()
        Me.lblComStatus.Text = "Connected"
        Connected = True
        Me.lblComStatus.ForeColor = System.Drawing.Color.Black
        Me.lblComStatus.Refresh()
        Me.mradioTerminal.ShortcutKeys = System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Tab
        If Me.mTuneRadio.Checked Then
            Me._cmdTune_1.Enabled = True
            Me._cmdTune_3.Enabled = True
            Me._cmdTune_4.Enabled = True
            Me._cmdTune_5.Enabled = True
            Me._cmdTune_7.Enabled = True
            Me.cmdReset.Enabled = True
        ElseIf Me.mradioTerminal.Checked Then
            Me.rtbTerminal.Focus()
        Else
            ' Edit is disabled and then enabled again within this branch, so it always ends
            ' enabled here.
            Me._menuEdit_0.Enabled = False
            Me._menuRadio_0.Enabled = True
            Me.mradioRead.Enabled = True
            Me.tsmradioFirmware.Enabled = True
            Me._menuEdit_0.Enabled = True
            Me.mTuneRadio.Enabled = True
            ' Program stays disabled while WaitForModel is set, so a radio of unknown model cannot
            ' be programmed.
            If Not WaitForModel Then Me.mradioProgram.Enabled = True
            If MessagesEN Then
                Me.mEditMessages.Visible = True
            Else
                Me.mEditMessages.Visible = False
            End If
        End If

        ' When the messages form is flagged open, the user is warned that the radio must be read
        ' first, and the form's screen is then refreshed.
        If _frmMessages Then
            MsgBox("Radio must be read before any messages should be recorded.", _
                MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning!")
            frmMessages.Set_Screen()
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Disables only the three top-level menus. Calling EnableMenus with a name other than the two
    ''' it lists enables File and Edit again, and enables Radio only when Connected.
    ''' </summary>
    Public Sub DisableMenus()
        _menuFile_0.Enabled = False
        _menuEdit_0.Enabled = False
        _menuRadio_0.Enabled = False
    End Sub

    ''' <summary>
    ''' Sending_Name selects which items are unlocked. "mfileOpen" enables Program only when
    ''' Connected and leaves the firmware, Edit-root and terminal items alone. "mradioRead" enables
    ''' Program, firmware and Edit only once WaitForModel is cleared, and always enables the
    ''' terminal. Any other name is treated as a communications call.
    ''' </summary>
    Public Sub EnableMenus(ByVal Sending_Name As String)
        Select Case Sending_Name
            Case "mfileOpen"
                mfileSave.Enabled = True
                mfilePrint.Enabled = True
                mfilePageSetup.Enabled = True
                mfilePrintPreview.Enabled = True
                cmdFreqTone.Enabled = True
                mEdit_Frequency.Enabled = True
                tsmAditionalOptions.Enabled = True
                mRadioID.Enabled = True
                mFrequency_Table.Enabled = True
                tsmSelcall_Table.Enabled = True
                If Connected Then mradioProgram.Enabled = True
                If MessagesEN Then
                    mEditMessages.Visible = True
                Else
                    mEditMessages.Visible = False
                End If
            Case "mradioRead"
                mfileSave.Enabled = True
                mfilePrint.Enabled = True
                mfilePageSetup.Enabled = True
                mfilePrintPreview.Enabled = True
                cmdFreqTone.Enabled = True
                mEdit_Frequency.Enabled = True
                tsmAditionalOptions.Enabled = True
                mRadioID.Enabled = True
                mFrequency_Table.Enabled = True
                tsmSelcall_Table.Enabled = True
                If MessagesEN Then
                    mEditMessages.Visible = True
                Else
                    mEditMessages.Visible = False
                End If
                If Not WaitForModel Then
                    mradioProgram.Enabled = True
                    tsmradioFirmware.Enabled = True
                    ' Only one model-specific firmware item is enabled: NXDN takes precedence over
                    ' DMR, and other models get neither.
                    If NXDN_model Then
                        tsmNXDN_Firmware.Enabled = True
                    ElseIf DMR_model Then
                        tsmDMR_Firmware.Enabled = True
                    End If
                    Me._menuEdit_0.Enabled = True
                End If
                mradioTerminal.Enabled = True
            Case Else ' a communications call.
                Me._menuFile_0.Enabled = True
                If Connected Then
                    Me._menuRadio_0.Enabled = True
                    Me.mTuneRadio.Enabled = True
                Else
                    Me._menuRadio_0.Enabled = False
                    Me.mTuneRadio.Enabled = False

                End If
                Me._menuEdit_0.Enabled = True
        End Select
        ' Every path, whatever Sending_Name is, hides the status panel and restores the default
        ' cursor.
        Me.pnlStatus.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub rtbCustID_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbCustID.Leave
        ' RTrim removes trailing spaces only, so leading spaces are kept. The customer ID is
        ' stored each time the box loses focus, not only on save.
        RadioData.UserPrefs.EECust = RTrim(rtbCustID.Text) ' strip spaces after data.
    End Sub
#End Region

End Class
