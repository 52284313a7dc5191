' Fills the main settings form from the shared RadioData structure, loads default channel and tone
' tables for the selected radio model, and routes the main form's hotkeys. Init_Channels reads a
' per-model default file, hands the buffer to Comm.InBuftoRadioData, then calls LoadMainFormData
' to push RadioData into the controls. The flags NXDN_model, DMR_model, MURS, VHFmodel and CAN are
' set elsewhere and read here: they pick which panels, value ranges and tables apply.
' Init_TwoTone_Table and Init_Freq_Table_NB2 only write fixed values into RadioData and touch no
' controls.
Option Strict On
Option Explicit On

Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Load Form "

    ''' <summary>
    ''' Form-level hotkeys: F1 opens the series menu for the current model, Alt+F4 closes, Escape
    ''' acts only on the terminal radio item, and Ctrl+U, Ctrl+N and Ctrl+T run firmware or tuning
    ''' actions only while Connected is True.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' MURS is tested before the NXDN and DMR flags, so a MURS model always gets the Q series
        ' item even if another flag is also set; any model with no flag set falls back to the same
        ' item.
        If e.KeyValue = Keys.F1 Then
            If MURS Then
                tsmQ_Series.PerformClick()
            ElseIf NXDN_model = True Then
                tsmNXDN_Series.PerformClick()
            ElseIf DMR_model Then
                tsmDMR_Series.PerformClick()
            Else
                tsmQ_Series.PerformClick()
            End If
        ElseIf e.Alt And e.KeyValue = Keys.F4 Then
            Close()
        ElseIf (e.Control And e.KeyValue = Keys.Shift And e.KeyValue = Keys.Tab) And (mTuneRadio.Checked = False) Then
            mRadio_Click(mradioTerminal, New System.EventArgs)
        ElseIf e.Control And e.KeyValue = Keys.Shift And e.KeyValue = Keys.Tab Then
            mRadio_Click(mradioTerminal, New System.EventArgs)
        ElseIf e.KeyValue = Keys.Escape Then
            If mradioTerminal.Checked Then
                mRadio_Click(mradioTerminal, New System.EventArgs)
            End If
        ElseIf Connected And (e.Control And e.KeyCode = Keys.U) Then
            ' Handled, so the key goes no further: under Mono the Model list would hand it here twice.
            e.Handled = True
            ' Refresh repaints the form before the firmware or tuning action starts, so the screen
            ' is current while that handler runs; the Ctrl+N and Ctrl+T branches below follow the
            ' same order.
            Refresh()
            tsmradioFirmware_Click(sender, New System.EventArgs)
        ElseIf Connected And (e.Control And e.KeyCode = Keys.N) Then
            e.Handled = True
            Refresh()
            tsmSubBoard_Firmware_Click(sender, New System.EventArgs)
        ElseIf Connected And (e.Control And e.KeyCode = Keys.T) Then
            e.Handled = True
            Refresh()
            mEdit_Click(mTuneRadio, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Copies RadioData into the settings controls and adapts the visible panels to the model
    ''' flags. FromWhere is passed unchanged to EnableMenus. The function sets its result to True at
    ''' both start and end and has no path that returns False, so callers cannot use the result to
    ''' detect a failed load.
    ''' </summary>
    Public Function LoadMainFormData(Optional ByVal FromWhere As String = "") As Boolean

        Dim n As Integer, Tempstr As String, k As Boolean
        Dim L As Boolean, mdlLen As Short, str As String

        LoadMainFormData = True

        ' Reading is True only while cmbType's selection is set by code below and is cleared
        ' before any other control is filled.
        Reading = True

        ' Index 0 is the fallback: if no item matches ModelName, the combo stays on the first
        ' entry and ModelDescription and cmbTypeLastIndex keep their earlier values.
        cmbType.SelectedIndex = 0

        'Find the radio type
        mdlLen = CShort(Len(ModelName))
        ' Matching is by prefix: each item is cut to the length of ModelName and compared. A
        ' ModelName of "XY" would match an item "XY-10 Portable", so a short name picks the first
        ' item in list order that starts with it.
        For n = 0 To cmbType.Items.Count - 1
            str = Strings.Left(CStr(cmbType.Items(n)), mdlLen)
            If str = ModelName Then
                ModelDescription = CStr(cmbType.Items(n))
                cmbType.SelectedIndex = n
                cmbTypeLastIndex = CShort(cmbType.SelectedIndex)
                ' Exit For stops at the first match, so later items that share the prefix are
                ' never chosen.
                Exit For
            End If
        Next n

        Reading = False

        rtbCustID.Text = RadioData.UserPrefs.EECust

        ' NXDN and DMR models get a 20 to 100 percent speaker range and other models 2 to 100
        ' percent; the displayed value uses the same scaling in both branches.
        If NXDN_model Or DMR_model Then
            ' The pipe-separated Tag carries the same lower and upper bounds as the tooltip text
            ' below, so the two must be changed together.
            rtbSpkrVol.Tag = "I|20|100|"
            ' ProgVol is scaled to a percentage of PotSteps: with ProgVol 33 and PotSteps 66 the
            ' box shows 50. CShort rounds halves to even, so 50.5 shows as 50.
            rtbSpkrVol.Text = CStr(CShort((RadioData.UserPrefs.ProgVol * 100) / PotSteps))
            rtbSpkrVol.SelectionAlignment = HorizontalAlignment.Center

            Tempstr = "Sets the audio level at the speaker. Can be set from 20 to 100%. Large values result in louder" & vbNewLine & _
                    "signals but may result in distorted sound. Set no louder than necessary; factory default is 50%."

            ToolTip1.SetToolTip(rtbSpkrVol, Tempstr)
        Else
            rtbSpkrVol.Tag = "I|2|100|"
            rtbSpkrVol.Text = CStr(CShort((RadioData.UserPrefs.ProgVol * 100) / PotSteps))
            rtbSpkrVol.SelectionAlignment = HorizontalAlignment.Center

            Tempstr = "Sets the audio level at the speaker. Can be set from 2 to 100%. Large values result in louder" & vbNewLine & _
                    "signals but may result in distorted sound. Set no louder than necessary; factory default is 50%."

            ToolTip1.SetToolTip(rtbSpkrVol, Tempstr)
        End If

        ' Beep volume uses the same percentage scaling as the speaker volume, but no range Tag or
        ' tooltip is set for it here.
        rtbBeepVol.Text = CStr(CShort((RadioData.UserPrefs.BeepVol * 100) / PotSteps))
        rtbBeepVol.SelectionAlignment = HorizontalAlignment.Center


        chkTXBeepEnable.CheckState = CType(IIf(RadioData.UserPrefs.TXBEEPENA = True, CheckState.Checked, CheckState.Unchecked), CheckState)
        chkRxRogerBeep.CheckState = CType(IIf(RadioData.UserPrefs.RXBEEPENA = True, CheckState.Checked, CheckState.Unchecked), CheckState)

        ' The sleep-time panel starts disabled and is enabled only in the one branch below where
        ' power save is allowed and checked.
        pnlBatSlpTme.Enabled = False

        chkExtPwr.CheckState = CType(IIf(RadioData.UserPrefs.EXT12V = True, CheckState.Checked, CheckState.Unchecked), CheckState)

        ' chkAutoTurnOff must be set before the power-save block, because that block reads its
        ' CheckState to decide whether power save is allowed.
        chkAutoTurnOff.CheckState = CType(IIf((RadioData.UserPrefs.AUTOTURNOFF), CheckState.Checked, CheckState.Unchecked), CheckState)

        ' If bit &H40 of ChanStruct(0, 8) is set, power save is forced off and locked, whatever
        ' PSEB or auto turn-off say.
        If (RadioData.ChanStruct(0, 8) And &H40) = &H40 Then
            chkPowerSave.Enabled = False
            chkPowerSave.CheckState = CheckState.Unchecked
        Else
            ' With auto turn-off checked, power save is also forced off and locked; only when both
            ' this and the &H40 bit are clear does PSEB decide the box.
            If chkAutoTurnOff.CheckState = CheckState.Checked Then
                chkPowerSave.Enabled = False
                chkPowerSave.CheckState = CheckState.Unchecked
            Else
                chkPowerSave.Enabled = True
                chkPowerSave.CheckState = CType(IIf((RadioData.UserPrefs.PSEB), CheckState.Checked, CheckState.Unchecked), CheckState)
                If chkPowerSave.CheckState = CheckState.Checked Then pnlBatSlpTme.Enabled = True
            End If
        End If

        ' DMR models show only the On and Disabled call-tone choices; the High and Low buttons are
        ' hidden. DigitalMode is set True here, and no other branch in this method changes it.
        If DMR_model = True Then
            DigitalMode = True

            rbSendCallToneHigh.Visible = False
            rbSendCallToneLow.Visible = False

            rbSendCallToneOn.Visible = True

            ' Each branch checks a button and then calls rbSendCallTone_CheckedChanged directly
            ' with that button as sender. Setting Checked to a value it already has raises no
            ' CheckedChanged event, so the direct call makes sure the handler runs on every load.
            If RadioData.UserPrefs.CALLTONE Then
                rbSendCallToneOn.Checked = True
                rbSendCallTone_CheckedChanged(rbSendCallToneOn, New System.EventArgs)
            Else
                rbSendCallToneDis.Checked = True
                rbSendCallTone_CheckedChanged(rbSendCallToneDis, New System.EventArgs)
            End If

        Else

            ' Non-DMR models use High and Low in place of On; CALLTONELevel True selects High, and
            ' CALLTONE False selects Disabled whatever the level.
            rbSendCallToneHigh.Visible = True
            rbSendCallToneLow.Visible = True

            rbSendCallToneOn.Visible = False

            If RadioData.UserPrefs.CALLTONE Then
                If RadioData.UserPrefs.CALLTONELevel = True Then
                    rbSendCallToneHigh.Checked = True
                    rbSendCallTone_CheckedChanged(rbSendCallToneHigh, New System.EventArgs)
                Else
                    rbSendCallToneLow.Checked = True
                    rbSendCallTone_CheckedChanged(rbSendCallToneLow, New System.EventArgs)
                End If
            Else
                rbSendCallToneDis.Checked = True
                rbSendCallTone_CheckedChanged(rbSendCallToneDis, New System.EventArgs)
            End If

        End If

        ' The stored duration is in sixteenths and shown to two decimals, capped at 8: a value of
        ' 40 shows 2.5, 127 gives 7.9375 and shows 7.94, and 128 gives 8 and shows "8".
        If (RadioData.UserPrefs.CALLTONEDuration / 16) >= 7.96 Then
            rtbCALLTONEDuration.Text = "8"
        Else
            rtbCALLTONEDuration.Text = CStr(Math.Round(CDbl(CStr(RadioData.UserPrefs.CALLTONEDuration / 16)), 2))
        End If
        rtbCALLTONEDuration.SelectionAlignment = HorizontalAlignment.Center

        chkTxInhibit.CheckState = CType(IIf(RadioData.UserPrefs.BUSYCHANTXINH, CheckState.Checked, CheckState.Unchecked), CheckState)
        chkPTTProg.CheckState = CType(IIf(RadioData.UserPrefs.PTTPROGMDENA, CheckState.Checked, CheckState.Unchecked), CheckState)

        ' NXDN and DMR share the fixed/AGC mic-gain controls: AGC checked disables the fixed-gain
        ' box, fixed checked enables it. Both also hide the beep-volume panel, which is shown only
        ' for other models.
        If NXDN_model = True Then
            rtbMicGainFixed.Text = CStr(RadioData.UserPrefs.FixedMicGain)
            rtbMicGainFixed.SelectionAlignment = HorizontalAlignment.Center
            If RadioData.UserPrefs.AGCMicGain Then
                rbMicGainFixed.Checked = False
                rbMicGainAGC.Checked = True
                rtbMicGainFixed.Enabled = False
            Else
                rbMicGainFixed.Checked = True
                rbMicGainAGC.Checked = False
                rtbMicGainFixed.Enabled = True
            End If
            pnlBeepVol.Visible = False
        ElseIf DMR_model = True Then
            rtbMicGainFixed.Text = CStr(RadioData.UserPrefs.FixedMicGain)
            rtbMicGainFixed.SelectionAlignment = HorizontalAlignment.Center
            If RadioData.UserPrefs.AGCMicGain Then
                rbMicGainFixed.Checked = False
                rbMicGainAGC.Checked = True
                rtbMicGainFixed.Enabled = False
            Else
                rbMicGainFixed.Checked = True
                rbMicGainAGC.Checked = False
                rtbMicGainFixed.Enabled = True
            End If
            pnlBeepVol.Visible = False
        Else
            If RadioData.UserPrefs.AGCMicGain Then
                rbMicGainNom.Checked = False
                rbMicGainHigh.Checked = True
            Else
                rbMicGainNom.Checked = True
                rbMicGainHigh.Checked = False
            End If
            pnlBeepVol.Visible = True
        End If

        ' The Nom/High pair is set from AGCMicGain for every model, including NXDN and DMR whose
        ' analog mic-gain panel is hidden below, so this pair always mirrors AGCMicGain after a
        ' load.
        If RadioData.UserPrefs.AGCMicGain Then
            rbMicGainNom.Checked = False
            rbMicGainHigh.Checked = True
        Else
            rbMicGainNom.Checked = True
            rbMicGainHigh.Checked = False
        End If

        ' Sleep time is stored in thirty-seconds and capped at 8 for display: 48 shows 1.5, 254
        ' gives 7.9375 and shows 7.94, and 255 gives 7.96875 and shows "8".
        If (RadioData.UserPrefs.PWRSTRBOFFTIM / 32) >= 7.96 Then
            rtbBattSvrSleepTm.Text = "8"
        Else
            rtbBattSvrSleepTm.Text = CStr(Math.Round(CDbl(CStr(RadioData.UserPrefs.PWRSTRBOFFTIM / 32)), 2))
        End If
        rtbBattSvrSleepTm.SelectionAlignment = HorizontalAlignment.Center

        ' Reset time is shown as the raw stored value, with no scaling.
        rtbResetTime.Text = CStr(RadioData.UserPrefs.RQX_ResetTime)
        rtbResetTime.SelectionAlignment = HorizontalAlignment.Center

        ' Repeater delay uses the same thirty-seconds scale and cap of 8 as the sleep time, so a
        ' stored 64 shows 2.
        If (RadioData.UserPrefs.RepeaterDelTime / 32) >= 7.96 Then
            rtbRepDlyTime.Text = "8"
        Else
            rtbRepDlyTime.Text = CStr(Math.Round(CDbl(CStr(RadioData.UserPrefs.RepeaterDelTime / 32)), 2))
        End If
        rtbRepDlyTime.SelectionAlignment = HorizontalAlignment.Center

        If NXDN_model = True Then
            ' The NXDN unit ID is shown with &H8000 added to the stored SUID, so a stored 1
            ' displays as 32769; any code that writes the box back must subtract the same offset.
            rtbGenUnitID.Text = (RadioData.NXDNPrefs.SUID + &H8000).ToString
            rtbGenUnitID.SelectionAlignment = HorizontalAlignment.Center
            flpDigital.Visible = True
            pnlNXDN.Visible = True
            pnl_DMR.Visible = False
            tsmNXDN_Firmware.Visible = True
            tsmDMR_Firmware.Visible = False
            pnlMicGainAnalog.Visible = False
            pnlMicGainDigital.Visible = True
            tsmSelcall_Table.Visible = True
        ElseIf DMR_model = True Then

            ' The DMR unit ID is shown as stored, with no offset, unlike the NXDN ID above.
            rtbDMRUnitID.Text = RadioData.DMRPrefs.SUID.ToString
            rtbDMRUnitID.SelectionAlignment = HorizontalAlignment.Center

            ' Hang time is stored in milliseconds and shown in seconds, so 2500 displays as 2.5.
            rtbHangTime.Text = (RadioData.DMRPrefs.HangTime / 1000).ToString
            rtbHangTime.SelectionAlignment = HorizontalAlignment.Center

            flpDigital.Visible = True
            pnlNXDN.Visible = False
            pnl_DMR.Visible = True
            tsmNXDN_Firmware.Visible = False
            tsmDMR_Firmware.Visible = True
            pnlMicGainAnalog.Visible = False
            pnlMicGainDigital.Visible = True
            ' The selcall table menu is hidden only for DMR; NXDN and analog models both show it.
            tsmSelcall_Table.Visible = False
        Else
            ' For analog models the digital flow panel is hidden, both digital firmware menus are
            ' hidden and the analog mic-gain panel is shown; pnlNXDN and pnl_DMR are left as they
            ' were.
            flpDigital.Visible = False
            flpDigital.Visible = False
            tsmNXDN_Firmware.Visible = False
            tsmDMR_Firmware.Visible = False
            pnlMicGainAnalog.Visible = True
            pnlMicGainDigital.Visible = False
            tsmSelcall_Table.Visible = True
        End If

        ' Menus are enabled only after every control is filled, then the main panel is shown and
        ' focus goes to the customer ID box.
        EnableMenus(FromWhere)
        pnlMain2.Visible = True
        rtbCustID.Focus()
        Refresh()

        LoadMainFormData = True

    End Function

    ''' <summary>
    ''' Writes nine fixed entries, indices 0 to 8, into TwoToneTable without resizing it, so the
    ''' array must already hold at least nine elements. Every entry gets RingTone and Xpond True,
    ''' MonTrip False and 32 for both durations.
    ''' </summary>
    Public Sub Init_TwoTone_Table()
        ' Entries 0 to 7 rise steadily in both Tone1 and Tone2, so each entry index maps to a
        ' distinct tone pair.
        RadioData.TwoToneTable(0).RingTone = True
        RadioData.TwoToneTable(0).MonTrip = False
        RadioData.TwoToneTable(0).Xpond = True
        RadioData.TwoToneTable(0).Tone1 = CSng(330.5)
        RadioData.TwoToneTable(0).Duration1 = 32
        RadioData.TwoToneTable(0).Tone2 = CSng(569.1)
        RadioData.TwoToneTable(0).Duration2 = 32

        RadioData.TwoToneTable(1).RingTone = True
        RadioData.TwoToneTable(1).MonTrip = False
        RadioData.TwoToneTable(1).Xpond = True
        RadioData.TwoToneTable(1).Tone1 = CSng(349)
        RadioData.TwoToneTable(1).Duration1 = 32
        RadioData.TwoToneTable(1).Tone2 = CSng(600.9)
        RadioData.TwoToneTable(1).Duration2 = 32

        RadioData.TwoToneTable(2).RingTone = True
        RadioData.TwoToneTable(2).MonTrip = False
        RadioData.TwoToneTable(2).Xpond = True
        RadioData.TwoToneTable(2).Tone1 = CSng(368.5)
        RadioData.TwoToneTable(2).Duration1 = 32
        RadioData.TwoToneTable(2).Tone2 = CSng(634.5)
        RadioData.TwoToneTable(2).Duration2 = 32

        RadioData.TwoToneTable(3).RingTone = True
        RadioData.TwoToneTable(3).MonTrip = False
        RadioData.TwoToneTable(3).Xpond = True
        RadioData.TwoToneTable(3).Tone1 = CSng(389)
        RadioData.TwoToneTable(3).Duration1 = 32
        RadioData.TwoToneTable(3).Tone2 = CSng(669.9)
        RadioData.TwoToneTable(3).Duration2 = 32

        RadioData.TwoToneTable(4).RingTone = True
        RadioData.TwoToneTable(4).MonTrip = False
        RadioData.TwoToneTable(4).Xpond = True
        RadioData.TwoToneTable(4).Tone1 = CSng(410.8)
        RadioData.TwoToneTable(4).Duration1 = 32
        RadioData.TwoToneTable(4).Tone2 = CSng(707.3)
        RadioData.TwoToneTable(4).Duration2 = 32

        RadioData.TwoToneTable(5).RingTone = True
        RadioData.TwoToneTable(5).MonTrip = False
        RadioData.TwoToneTable(5).Xpond = True
        RadioData.TwoToneTable(5).Tone1 = CSng(433.7)
        RadioData.TwoToneTable(5).Duration1 = 32
        RadioData.TwoToneTable(5).Tone2 = CSng(746.8)
        RadioData.TwoToneTable(5).Duration2 = 32

        RadioData.TwoToneTable(6).RingTone = True
        RadioData.TwoToneTable(6).MonTrip = False
        RadioData.TwoToneTable(6).Xpond = True
        RadioData.TwoToneTable(6).Tone1 = CSng(457.9)
        RadioData.TwoToneTable(6).Duration1 = 32
        RadioData.TwoToneTable(6).Tone2 = CSng(788.5)
        RadioData.TwoToneTable(6).Duration2 = 32

        RadioData.TwoToneTable(7).RingTone = True
        RadioData.TwoToneTable(7).MonTrip = False
        RadioData.TwoToneTable(7).Xpond = True
        RadioData.TwoToneTable(7).Tone1 = CSng(483.5)
        RadioData.TwoToneTable(7).Duration1 = 32
        RadioData.TwoToneTable(7).Tone2 = CSng(832.5)
        RadioData.TwoToneTable(7).Duration2 = 32

        RadioData.TwoToneTable(8).RingTone = True
        RadioData.TwoToneTable(8).MonTrip = False
        RadioData.TwoToneTable(8).Xpond = True
        ' Entry 8 pairs the Tone1 of entry 0 with the Tone2 of entry 1, so it differs from every
        ' other entry.
        RadioData.TwoToneTable(8).Tone1 = CSng(330.5)
        RadioData.TwoToneTable(8).Duration1 = 32
        RadioData.TwoToneTable(8).Tone2 = CSng(600.9)
        RadioData.TwoToneTable(8).Duration2 = 32
    End Sub

    ''' <summary>
    ''' Rebuilds the frequency and BW tables for the current model. VHFmodel picks the VHF or UHF
    ''' list and CAN or MURS picks the sub-list; for VHF, CAN is tested before MURS, so a model with
    ''' both flags gets the CAN list.
    ''' </summary>
    Public Sub Init_Freq_Table_NB2()
        Dim n As Integer

        ' ReDim without Preserve throws away any earlier contents and leaves 123 slots, 0 to 122.
        ' Slots not assigned below keep zero in FreqTable and True in BWTable.
        ReDim RadioData.BWTable(122)
        ReDim RadioData.FreqTable(122)
        For n = 0 To 122
            RadioData.BWTable(n) = True
        Next

        If VHFmodel Then    'VHF Model
            ' VHF CAN fills slots 0 and 1 only and marks both False in BWTable.
            If CAN Then
                RadioData.FreqTable(0) = 151.055
                RadioData.FreqTable(1) = 151.115
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            ElseIf MURS Then
                RadioData.FreqTable(0) = 154.6
                RadioData.FreqTable(1) = 154.57
                RadioData.FreqTable(2) = 151.82
                RadioData.FreqTable(3) = 151.88
                RadioData.FreqTable(4) = 151.94
                RadioData.FreqTable(5) = 154.6
                RadioData.FreqTable(6) = 154.57
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            Else
                RadioData.FreqTable(0) = 151.625
                RadioData.FreqTable(1) = 151.955
                RadioData.FreqTable(2) = 151.925
                RadioData.FreqTable(3) = 154.54
                RadioData.FreqTable(4) = 154.515
                RadioData.FreqTable(5) = 154.655
                RadioData.FreqTable(6) = 151.685
                RadioData.FreqTable(7) = 151.715
                RadioData.FreqTable(8) = 151.775
                RadioData.FreqTable(9) = 151.805
                RadioData.FreqTable(10) = 151.835
                RadioData.FreqTable(11) = 151.895
                RadioData.FreqTable(12) = 154.49
                RadioData.FreqTable(13) = 151.655
                RadioData.FreqTable(14) = 151.745
                RadioData.FreqTable(15) = 151.865
                RadioData.FreqTable(16) = 151.7
                RadioData.FreqTable(17) = 151.76
                RadioData.FreqTable(18) = 152.7
                RadioData.FreqTable(19) = 152.885
                RadioData.FreqTable(20) = 152.915
                RadioData.FreqTable(21) = 152.945
                RadioData.FreqTable(22) = 151.5125
                RadioData.FreqTable(23) = 154.5275
                RadioData.FreqTable(24) = 153.005
                RadioData.FreqTable(25) = 158.4
                RadioData.FreqTable(26) = 158.4075
            End If
        Else                'A UHF model
            ' UHF CAN mirrors VHF CAN: two slots, both marked False in BWTable. The other UHF list
            ' fills slots 0 to 113 and leaves BWTable all True, so slots 114 to 122 stay at zero.
            If CAN Then
                RadioData.FreqTable(0) = 458.6625               '12.5 Band Canada
                RadioData.FreqTable(1) = 469.2625
                RadioData.BWTable(0) = False
                RadioData.BWTable(1) = False
            Else
                RadioData.FreqTable(0) = 469.2625
                RadioData.FreqTable(1) = 462.575
                RadioData.FreqTable(2) = 462.625
                RadioData.FreqTable(3) = 462.675
                RadioData.FreqTable(4) = 464.325
                RadioData.FreqTable(5) = 464.825
                RadioData.FreqTable(6) = 469.5
                RadioData.FreqTable(7) = 469.55
                RadioData.FreqTable(8) = 463.2625
                RadioData.FreqTable(9) = 464.9125
                RadioData.FreqTable(10) = 464.6
                RadioData.FreqTable(11) = 464.7
                RadioData.FreqTable(12) = 462.725
                RadioData.FreqTable(13) = 464.5
                RadioData.FreqTable(14) = 464.55
                RadioData.FreqTable(15) = 467.7625
                RadioData.FreqTable(16) = 467.8125
                RadioData.FreqTable(17) = 467.85
                RadioData.FreqTable(18) = 467.875
                RadioData.FreqTable(19) = 467.9
                RadioData.FreqTable(20) = 467.925
                RadioData.FreqTable(21) = 461.0375              '25khz band Canada
                RadioData.FreqTable(22) = 461.0625
                RadioData.FreqTable(23) = 461.0875
                RadioData.FreqTable(24) = 461.1125
                RadioData.FreqTable(25) = 461.1375
                RadioData.FreqTable(26) = 461.1625
                RadioData.FreqTable(27) = 461.1875
                RadioData.FreqTable(28) = 461.2125
                RadioData.FreqTable(29) = 461.2375
                RadioData.FreqTable(30) = 461.2625
                RadioData.FreqTable(31) = 461.2875
                RadioData.FreqTable(32) = 461.3125
                RadioData.FreqTable(33) = 461.3375
                RadioData.FreqTable(34) = 461.3625
                RadioData.FreqTable(35) = 462.7625
                RadioData.FreqTable(36) = 462.7875
                RadioData.FreqTable(37) = 462.8125
                RadioData.FreqTable(38) = 462.8375
                RadioData.FreqTable(39) = 462.8625
                RadioData.FreqTable(40) = 462.8875
                RadioData.FreqTable(41) = 462.9125
                RadioData.FreqTable(42) = 464.4875
                RadioData.FreqTable(43) = 464.5125
                RadioData.FreqTable(44) = 464.5375
                RadioData.FreqTable(45) = 464.5625
                RadioData.FreqTable(46) = 466.0375
                RadioData.FreqTable(47) = 466.0625
                RadioData.FreqTable(48) = 466.0875
                RadioData.FreqTable(49) = 466.1125
                RadioData.FreqTable(50) = 466.1375
                RadioData.FreqTable(51) = 466.1625
                RadioData.FreqTable(52) = 466.1875
                RadioData.FreqTable(53) = 466.2125
                RadioData.FreqTable(54) = 466.2375
                RadioData.FreqTable(55) = 466.2625
                RadioData.FreqTable(56) = 466.2875
                RadioData.FreqTable(57) = 466.3125
                RadioData.FreqTable(58) = 466.3375
                RadioData.FreqTable(59) = 466.3625
                RadioData.FreqTable(60) = 467.7875
                RadioData.FreqTable(61) = 467.8375
                RadioData.FreqTable(62) = 467.8625
                RadioData.FreqTable(63) = 467.8875
                RadioData.FreqTable(64) = 467.9125
                RadioData.FreqTable(65) = 469.4875
                RadioData.FreqTable(66) = 469.5125
                RadioData.FreqTable(67) = 469.5375
                RadioData.FreqTable(68) = 469.5625
                RadioData.FreqTable(69) = 462.1875              '12.5 Band USA
                RadioData.FreqTable(70) = 462.4625
                RadioData.FreqTable(71) = 462.4875
                RadioData.FreqTable(72) = 462.5125
                RadioData.FreqTable(73) = 467.1875
                RadioData.FreqTable(74) = 467.4625
                RadioData.FreqTable(75) = 467.4875
                RadioData.FreqTable(76) = 467.5125
                RadioData.FreqTable(77) = 451.1875              '25khz band USA (LB25)
                RadioData.FreqTable(78) = 451.2375
                RadioData.FreqTable(79) = 451.2875
                RadioData.FreqTable(80) = 451.3375
                RadioData.FreqTable(81) = 451.4375
                RadioData.FreqTable(82) = 451.5375
                RadioData.FreqTable(83) = 451.6375
                RadioData.FreqTable(84) = 452.3125
                RadioData.FreqTable(85) = 452.5375
                RadioData.FreqTable(86) = 452.4125
                RadioData.FreqTable(87) = 452.5125
                RadioData.FreqTable(88) = 452.7625
                RadioData.FreqTable(89) = 452.8625
                RadioData.FreqTable(90) = 456.1875              '25khz band USA (UB25)
                RadioData.FreqTable(91) = 456.2375
                RadioData.FreqTable(92) = 456.2875
                RadioData.FreqTable(93) = 468.2125              '12.5 Band USA
                RadioData.FreqTable(94) = 468.2625
                RadioData.FreqTable(95) = 468.3125
                RadioData.FreqTable(96) = 468.3625
                RadioData.FreqTable(97) = 468.4125
                RadioData.FreqTable(98) = 468.4625
                RadioData.FreqTable(99) = 468.5125
                RadioData.FreqTable(100) = 468.5625
                RadioData.FreqTable(101) = 468.6125
                RadioData.FreqTable(102) = 468.6625
                RadioData.FreqTable(103) = 456.3375             '25khz band USA (UB28)
                RadioData.FreqTable(104) = 456.4375
                RadioData.FreqTable(105) = 456.5375
                RadioData.FreqTable(106) = 456.6375
                RadioData.FreqTable(107) = 457.3125
                RadioData.FreqTable(108) = 457.4125
                RadioData.FreqTable(109) = 457.5125
                RadioData.FreqTable(110) = 457.7625
                RadioData.FreqTable(111) = 457.8625
                RadioData.FreqTable(112) = 461.3175
                RadioData.FreqTable(113) = 464.8375
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the model's default settings file into RadioData and, only if that read succeeds,
    ''' converts the buffer and refreshes the form; it returns False when the read fails and True
    ''' otherwise.
    ''' </summary>
    Private Function Init_Channels() As Boolean

        Init_Channels = True

        ' The file name is the selected RadioList entry's DefNamePref with trailing spaces
        ' removed, plus "_default.rdf", looked up in the application's startup folder.
        ' SearchResult must be a valid index into RadioList before this is called.
        If readData(RadioData, Application.StartupPath & "\" & RTrim(RadioList(SearchResult).DefNamePref) & "_default.rdf") = False Then
            Init_Channels = False
            Exit Function
        End If

        ' RadioData and Comm.inbuf are passed to Comm.InBuftoRadioData only after a successful
        ' read, and before the form is filled.
        Comm.InBuftoRadioData(RadioData, Comm.inbuf)

        ' LoadMainFormData runs last so the controls show RadioData as it stands after the
        ' conversion step; its return value is not checked.
        LoadMainFormData()

    End Function

#End Region

End Class
