' Fills the advanced decode options form from the loaded radio settings, sets tooltips on its
' controls and handles keys and text-box focus. The Load handler first points Temp_RadioData at
' RadioData, then sets every tooltip, then calls LoadPQCFormData. LoadPQCFormData sets the
' guard-mode, in-band signalling and listen-in controls, builds the two-tone code lists, and then
' fills either the digital panel (DMR or NXDN IDs) or the analog panel (DTMF/Selcall digit strings
' or table selections). It ends with SetScreen. Several steps read checkbox states set earlier in
' the same method, so the order of assignments matters.
Imports System.Runtime.InteropServices
Partial Friend Class frmAdvancedOpt
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns True when every control was filled, and False after showing a message if any runtime
    ''' error occurs, since On Error sends every failure to errSub. SP is set to 0 first, so every
    ''' SP-indexed read below uses entry 0 of PQCinfo, ANIList and the digital ID arrays.
    ''' </summary>
    Private Function LoadPQCFormData() As Boolean
        On Error GoTo errSub
        SP = 0
        lblModel.Text = "Model:  " & ModelDescription
        lblCustID.Text = "Customer ID:  " & Temp_RadioData.UserPrefs.EECust

        ' The no-de-emphasis option is shown only when DTMFwoDeemphsys is set, but it starts
        ' disabled and unchecked in every case; only the DTMF branch of the in-band Select further
        ' down can enable it or load a stored value.
        If DTMFwoDeemphsys = True Then
            chkDecodeNoDeEmphisis.Visible = True
        Else
            chkDecodeNoDeEmphisis.Visible = False
        End If

        chkDecodeNoDeEmphisis.Enabled = False
        chkDecodeNoDeEmphisis.Checked = False

        ' Maps the stored switch mode to one radio button: 0 to _optGuardMode_0, 2 to
        ' rbSw_On_Called, 3 to _optGuardMode_2, and 4 to 7 to _optGuardMode_3 through
        ' _optGuardMode_6. A value of 1 or any other value leaves every button as it was. Mode and
        ' customer ID come from Temp_RadioData, which the Load handler assigns before this method
        ' runs.
        If Temp_RadioData.UserPrefs.SMODE = 0 Then
            _optGuardMode_0.Checked = True
        ElseIf Temp_RadioData.UserPrefs.SMODE = 2 Then
            rbSw_On_Called.Checked = True
        ElseIf Temp_RadioData.UserPrefs.SMODE = 3 Then
            _optGuardMode_2.Checked = True
        ElseIf Temp_RadioData.UserPrefs.SMODE = 4 Then
            _optGuardMode_3.Checked = True
        ElseIf Temp_RadioData.UserPrefs.SMODE = 5 Then
            _optGuardMode_4.Checked = True
        ElseIf Temp_RadioData.UserPrefs.SMODE = 6 Then
            _optGuardMode_5.Checked = True
        ElseIf Temp_RadioData.UserPrefs.SMODE = 7 Then
            _optGuardMode_6.Checked = True
        End If

        'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.UserPrefs.ListenIn. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        ChkListenIn.CheckState = IIf(RadioData.UserPrefs.ListenIn, 1, 0)
        'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.UserPrefs.ListenInTime. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        rtbListenInTime.Text = RadioData.UserPrefs.ListenInTime
        ' The alignment is set after the text so that it applies to the paragraph that now holds
        ' the value.
        rtbListenInTime.SelectionAlignment = HorizontalAlignment.Center
        'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.UserPrefs.GateRelayDuration. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        rtbRelayCloseTime.Text = RadioData.UserPrefs.GateRelayDuration
        rtbRelayCloseTime.SelectionAlignment = HorizontalAlignment.Center

        ' DMR models skip this block, so none of the three signalling buttons is checked from the
        ' stored value. Otherwise InbandSignal 16 is two-tone, 32 is DTMF, 48 is Selcall, and any
        ' other value falls back to two-tone.
        If Not DMR_model Then
            'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.UserPrefs.InbandSignal. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Select Case RadioData.UserPrefs.InbandSignal
                Case 16
                    rb2Tone.Checked = True
                Case 32
                    rbDTMF.Checked = True
                    If DTMFwoDeemphsys = True Then
                        ' Only DTMF with DTMFwoDeemphsys set loads the saved no-de-emphasis flag
                        ' and lets the user change it.
                        chkDecodeNoDeEmphisis.Checked = RadioData.PQCinfo(SP).DecodeNoDeEmphsis
                        chkDecodeNoDeEmphisis.Enabled = True
                    Else
                        chkDecodeNoDeEmphisis.Enabled = False
                        chkDecodeNoDeEmphisis.Checked = False
                    End If
                Case 48
                    rbSelcall.Checked = True
                Case Else
                    rb2Tone.Checked = True
            End Select
        End If

        ' Runs the signalling-type click handler by hand with a throwaway sender, so that the
        ' controls depending on it follow the button that was just checked.
        Call DTMF2ToneSelcall_Click(New System.Object(), New System.EventArgs())

        Dim I As Short
        Dim strFreq1 As String
        Dim strDur1 As String
        Dim strFreq2 As String
        Dim strDur2 As String

        ' Both combos share one layout. Index 0 is "custom" and indexes 1 to 9 hold table entries
        ' 0 to 8, labelled 91 to 99. A stored table number therefore equals the combo index, and
        ' index n shows code 90+n.
        cmbTwoToneTable.Items.Clear()
        cmbTwoToneTable.Items.Insert(0, "custom")

        'UPGRADE_WARNING: Couldn't resolve default property of object cmbIDCode2.Items. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        cmbIDCode2.Items.Clear()
        'UPGRADE_WARNING: Couldn't resolve default property of object cmbIDCode2.Items. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        cmbIDCode2.Items.Insert(0, "custom")

        ' Each row shows the tone frequency rounded to one decimal place and the duration divided
        ' by 32 as seconds. For example, Tone1 850 with Duration1 80 gives "91    850.0 Hz  2.5
        ' Sec" followed by the second tone.
        For I = 0 To 8
            'convert to string with fix width font
            strFreq1 = "    " & FormatNumber(Math.Round(RadioData.TwoToneTable(I).Tone1, 1), 1) & " Hz"
            strDur1 = "  " & (Math.Round(RadioData.TwoToneTable(I).Duration1 / 32, 2) & " Sec")
            strFreq2 = "    " & FormatNumber(Math.Round(RadioData.TwoToneTable(I).Tone2, 1), 1) & " Hz"
            strDur2 = "  " & (Math.Round(RadioData.TwoToneTable(I).Duration2 / 32, 2) & " Sec")

            cmbTwoToneTable.Items.insert(I + 1, CStr(I + 91) & strFreq1 & strDur1 & strFreq2 & strDur2)
            cmbIDCode2.Items.insert(I + 1, CStr(I + 91) & strFreq1 & strDur1 & strFreq2 & strDur2)
        Next I

        ' Both lists default to code 91. The analog branch later overrides cmbTwoToneTable for
        ' two-tone signalling and overrides cmbIDCode2 when the secondary section is enabled.
        cmbTwoToneTable.SelectedIndex = 1
        cmbIDCode2.SelectedIndex = 1

        ' In digital mode only the digital panel shows, and PQC paging is forced unchecked.
        ' Otherwise the analog panel shows and its controls are loaded.
        If DigitalMode Then
            pnlAnalog.Visible = False
            pnlDigital.Visible = True

            If DMR_model Then
                lblDecodeProg.Text = "DMR Decode Programming"

                ' The tag holds the same bounds that the tooltip states for DMR IDs (1 to
                ' 16,776,415), and eight characters is enough for the largest value.
                rtbDigitalPrimary.Tag = "I|1|16776415|"
                rtbDigitalPrimary.MaxLength = 8
                'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.DMRPrefs.DigitalPrimary(SP). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                rtbDigitalPrimary.Text = RadioData.DMRPrefs.DigitalPrimary(SP).ToString
                ' A stored ID of 0 counts as unset and is shown as an empty box instead of "0".
                If rtbDigitalPrimary.Text = "0" Then rtbDigitalPrimary.Text = ""
                rtbDigitalPrimary.SelectionAlignment = HorizontalAlignment.Center


                rtbDigitalSecondary.Tag = "I|1|16776415|"
                rtbDigitalSecondary.MaxLength = 8
                'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.DMRPrefs.DigitalSecondary(SP). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                rtbDigitalSecondary.Text = RadioData.DMRPrefs.DigitalSecondary(SP).ToString
                If rtbDigitalSecondary.Text = "0" Then rtbDigitalSecondary.Text = ""
                rtbDigitalSecondary.SelectionAlignment = HorizontalAlignment.Center
            Else
                lblDecodeProg.Text = "NXDN Decode Programming"

                ' NXDN IDs are limited to five digits, matching the 1 to 65,519 range in the
                ' tooltip.
                rtbDigitalPrimary.Tag = "I|1|65519|"
                rtbDigitalPrimary.MaxLength = 5
                'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.NXDNPrefs.DigitalPrimary(SP). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                rtbDigitalPrimary.Text = RadioData.NXDNPrefs.DigitalPrimary(SP) + 32768
                ' A stored 32766 becomes 65534 after the shift. That value counts as unset and
                ' leaves the box empty.
                If rtbDigitalPrimary.Text = "65534" Then rtbDigitalPrimary.Text = ""
                rtbDigitalPrimary.SelectionAlignment = HorizontalAlignment.Center


                rtbDigitalSecondary.Tag = "I|1|65519|"
                rtbDigitalSecondary.MaxLength = 5
                'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.NXDNPrefs.DigitalSecondary(SP). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                rtbDigitalSecondary.Text = RadioData.NXDNPrefs.DigitalSecondary(SP) + 32768
                If rtbDigitalSecondary.Text = "65534" Then rtbDigitalSecondary.Text = ""
                rtbDigitalSecondary.SelectionAlignment = HorizontalAlignment.Center
            End If
            ' The secondary ring-tone and transpond boxes read the same RingToneEn and
            ' TranspondTurnOff fields that the analog turn-off checkboxes use, so both modes edit
            ' one shared pair of flags.
            chkDigPriRingToneEnable.CheckState = IIf(RadioData.PQCinfo(SP).NXDN_RingTone, 1, 0)
            chkDigPriTranspond.CheckState = IIf(RadioData.PQCinfo(SP).NXDN_Xpond, 1, 0)
            chkDigSecRingToneEnable.CheckState = IIf(RadioData.PQCinfo(SP).RingToneEn, 1, 0)
            chkDigSecTranspond.CheckState = IIf(RadioData.PQCinfo(SP).TranspondTurnOff, 1, 0)
            chkPQC.CheckState = System.Windows.Forms.CheckState.Unchecked

        Else
            lblDecodeProg.Text = "Decode Programming"
            pnlAnalog.Visible = True
            pnlDigital.Visible = False

            ' The analog call options below are read here first, because the group-call and
            ' all-call blocks further down test these checkbox states.
            chkPQC.CheckState = IIf(RadioData.UserPrefs.Paging = True, System.Windows.Forms.CheckState.Checked, System.Windows.Forms.CheckState.Unchecked)
            chkAllCall.CheckState = IIf(RadioData.PQCinfo(SP).AllCall, 1, 0)
            chkGroupCall.CheckState = IIf(RadioData.PQCinfo(SP).GroupCall, 1, 0)
            chkMonTrip.CheckState = IIf(RadioData.PQCinfo(SP).MonTrip, 1, 0)
            chkRingToneEnable.CheckState = IIf(RadioData.PQCinfo(SP).RingTone, 1, 0)
            chkTranspond.CheckState = IIf(RadioData.PQCinfo(SP).Xpond, 1, 0)
            ChkDecod_w_Subtone.CheckState = IIf(RadioData.PQCinfo(SP).Decod_w_Subtone, 1, 0)

            'Label 'DTMF'
            'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.UserPrefs.InbandSignal. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If RadioData.UserPrefs.InbandSignal = 32 Or RadioData.UserPrefs.InbandSignal = 48 Then
                ' For DTMF or Selcall, each stored digit value is turned into a character by its
                ' position in an alphabet string. Value 10 gives "A", 14 gives "*" and 15 gives
                ' "#". temp is reused as the accumulator for each box in turn.
                temp = ""
                If RadioData.ANIList(SP).DTMF_NumDigits > 0 Then
                    For I = 0 To RadioData.ANIList(SP).DTMF_NumDigits - 1
                        If RadioData.UserPrefs.InbandSignal = 48 Then
                            ' Selcall uses the shorter alphabet without "*" and "#", so a digit
                            ' value of 14 or 15 adds nothing because Mid returns an empty string
                            ' past the end.
                            temp = temp & Mid("0123456789ABCD", RadioData.ANIList(SP).DTMFData(I) + 1, 1)
                        Else
                            temp = temp & Mid("0123456789ABCD*#", RadioData.ANIList(SP).DTMFData(I) + 1, 1)
                        End If
                    Next
                End If
                rtbPriUnit.Text = temp
                rtbPriUnit.SelectionAlignment = HorizontalAlignment.Center

                temp = ""
                ' Group digits are built only when chkGroupCall, set a few lines earlier, is
                ' checked. Otherwise the label and box are disabled and the box gets an empty
                ' string.
                If (chkGroupCall.Checked = True) Then
                    If RadioData.ANIList(SP).DTMF_Group_NumDigits > 0 Then
                        For I = 0 To RadioData.ANIList(SP).DTMF_Group_NumDigits - 1
                            If RadioData.UserPrefs.InbandSignal = 48 Then
                                temp = temp & Mid("0123456789ABCD", RadioData.ANIList(SP).DTMF_Group_Data(I) + 1, 1)
                            Else
                                temp = temp & Mid("0123456789ABCD*#", RadioData.ANIList(SP).DTMF_Group_Data(I) + 1, 1)
                            End If
                        Next
                    End If
                Else
                    lblGrpCall.Enabled = False
                    rtbGrpCall.Enabled = False
                End If
                rtbGrpCall.Text = temp
                rtbGrpCall.SelectionAlignment = HorizontalAlignment.Center

                temp = ""
                ' All-call digits follow the same rule as group call but always use the
                ' 16-character DTMF alphabet, even when Selcall is selected.
                If (chkAllCall.Checked = True) Then
                    If RadioData.ANIList(SP).DTMF_All_NumDigits > 0 Then
                        For I = 0 To RadioData.ANIList(SP).DTMF_All_NumDigits - 1
                            temp = temp & Mid("0123456789ABCD*#", RadioData.ANIList(SP).DTMF_All_Data(I) + 1, 1)
                        Next
                    End If
                Else
                    lblAllCall.Enabled = False
                    rtbAllCall.Enabled = False
                End If
                rtbAllCall.Text = temp
                rtbAllCall.SelectionAlignment = HorizontalAlignment.Center

                ' These turn-off flags are loaded here for DTMF/Selcall and may be set again in
                ' the secondary section below.
                ChkRingToneEn.CheckState = IIf(RadioData.PQCinfo(SP).RingToneEn, 1, 0)
                ChkDecod_w_SubtoneTurnOff.CheckState = IIf(RadioData.PQCinfo(SP).Decod_w_SubtoneTurnOff, 1, 0)
                ChkTranspondTurnOff.CheckState = IIf(RadioData.PQCinfo(SP).TranspondTurnOff, 1, 0)


                temp = ""
                ' Secondary unit digits also always use the DTMF alphabet with "*" and "#".
                If RadioData.ANIList(SP).DTMF_Sec_NumDigits > 0 Then
                    For I = 0 To RadioData.ANIList(SP).DTMF_Sec_NumDigits - 1
                        temp = temp & Mid("0123456789ABCD*#", RadioData.ANIList(SP).DTMF_Sec_Data(I) + 1, 1)
                    Next
                End If
                rtbSecUnit.Text = temp
                rtbSecUnit.SelectionAlignment = HorizontalAlignment.Center
            Else
                'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.pqcinfo(SP).DecodeTableNumber. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                cmbTwoToneTable.SelectedIndex = RadioData.PQCinfo(SP).DecodeTableNumber
            End If

            ' The call checkbox handlers run by hand with the real checkbox as sender, so the
            ' controls that depend on them match the states loaded above.
            Call chkAllCall_Click(chkAllCall, New System.EventArgs())
            Call chkGroupCall_Click(chkGroupCall, New System.EventArgs())

            ' The secondary code section is enabled when _optGuardMode_3 or _optGuardMode_6 is
            ' checked or listen-in is on. ChkListenIn here still holds the value assigned near the
            ' top of the method.
            If _optGuardMode_3.Checked = True Or _optGuardMode_6.Checked = True Or ChkListenIn.CheckState = System.Windows.Forms.CheckState.Checked Then
                flpSecondary.Enabled = True
                cmbIDCode2.Enabled = True
                lblIDCode2.Enabled = True
                ChkTranspondTurnOff.Enabled = True

                ' With listen-in on, turn-off transpond is forced off and locked. The same rule is
                ' applied again a few lines further down.
                If ChkListenIn.CheckState = System.Windows.Forms.CheckState.Checked Then
                    ChkTranspondTurnOff.Enabled = False
                    ChkTranspondTurnOff.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If

                'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.PQCinfo(SP).Sec_DecodeTableNumber. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                cmbIDCode2.SelectedIndex = RadioData.PQCinfo(SP).Sec_DecodeTableNumber
                If cmbIDCode2.SelectedIndex > 0 Then
                    pnlSecondaryTones.Enabled = False
                Else
                    pnlSecondaryTones.Enabled = True
                End If

                ' Entry 0 is read directly here. It is the same entry as SP, which is always 0 in
                ' this method.
                ChkRingToneEn.CheckState = IIf(RadioData.PQCinfo(0).RingToneEn, 1, 0)

                ' CheckState 1 is Checked, so the listen-in time can be edited only while
                ' listen-in is on.
                If ChkListenIn.CheckState = 1 Then
                    rtbListenInTime.Enabled = True
                Else
                    rtbListenInTime.Enabled = False
                End If


                ' When listen-in is off, the transpond turn-off flag is reloaded from storage,
                ' undoing the forced uncheck made just above.
                If ChkListenIn.Checked = True Then
                    ChkTranspondTurnOff.Enabled = False
                    ChkTranspondTurnOff.CheckState = System.Windows.Forms.CheckState.Unchecked
                Else
                    ChkTranspondTurnOff.Enabled = True
                    ChkTranspondTurnOff.CheckState = IIf(RadioData.PQCinfo(0).TranspondTurnOff, 1, 0)
                End If

                ChkDecod_w_SubtoneTurnOff.CheckState = IIf(RadioData.PQCinfo(0).Decod_w_SubtoneTurnOff, 1, 0)
            End If
            ' Listen-in state and time are applied again after the secondary block, and the time
            ' box is enabled to match. The digital branch leaves the time box's enabled state as
            ' it already was.
            pnlListenIn.Visible = True
            'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.UserPrefs.ListenIn. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            ChkListenIn.CheckState = IIf(RadioData.UserPrefs.ListenIn, 1, 0)
            'UPGRADE_WARNING: Couldn't resolve default property of object RadioData.UserPrefs.ListenInTime. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            rtbListenInTime.Text = RadioData.UserPrefs.ListenInTime
            rtbListenInTime.SelectionAlignment = HorizontalAlignment.Center
            If ChkListenIn.CheckState = 1 Then
                rtbListenInTime.Enabled = True
            Else
                rtbListenInTime.Enabled = False
            End If
        End If

        'now everything is setup go ahead and set the screen values
        SetScreen()
        ' The success path returns here, before the errSub label, so the error message is shown
        ' only after a jump from On Error.
        Return True
errSub:
        ' Err.Description carries the text of whatever runtime error stopped the load partway,
        ' which can leave some controls already filled.
        MsgBox("Unable to load all decode settings: " & Err.Description, MsgBoxStyle.Exclamation)
        Return False
    End Function

    ''' <summary>
    ''' Disposes the form as soon as it closes, so a new instance is needed to show it again.
    ''' </summary>
    Private Sub frmPQC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmPQC_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Must run before LoadPQCFormData, which reads guard mode and customer ID through
        ' Temp_RadioData.
        Temp_RadioData = RadioData

        ' Each tooltip text is built in tTxt, which is then reused. One text can be assigned to
        ' several related encode/decode boxes.
        Dim tTxt As String = "Nine predetermined 2-tone codes are preprogrammed into the unit and numbered." & vbNewLine & _
        "These nine codes are supported by other Ralredor radio products which have 2-tone" & vbNewLine & _
        "signaling as an option."
        ToolTip1.SetToolTip(cmbTwoToneTable, tTxt)

        tTxt = "The 1st tone of the 2-tone sequence can be programmed to any audio frequency between" & vbNewLine & _
        "300 and 1500 Hz with 1 Hz resolution. In addition, its minimum on time for decoding" & vbNewLine & _
        "can be programmed from .25 to 8 seconds."
        ToolTip1.SetToolTip(rtbEncode1stTone, tTxt)
        ToolTip1.SetToolTip(rtbDecode1stTone, tTxt)
        ToolTip1.SetToolTip(rtbEncode1stDur, tTxt)
        ToolTip1.SetToolTip(rtbDecode1stDur, tTxt)

        tTxt = "The 2nd tone of the 2-tone sequence can be programmed to any audio frequency between" & vbNewLine & _
        "300 and 1500 Hz with 1 Hz resolution. In addition, its minimum on time for decoding" & vbNewLine & _
        "can be programmed from .25 to 8 seconds."
        ToolTip1.SetToolTip(rtbEncode2ndTone, tTxt)
        ToolTip1.SetToolTip(rtbDecode2ndTone, tTxt)
        ToolTip1.SetToolTip(rtbEncode2ndDur, tTxt)
        ToolTip1.SetToolTip(rtbDecode2ndDur, tTxt)

        tTxt = "The All Call tone (all units respond) can be programmed to any frequency between 300" & vbNewLine & _
        "and 1500 Hz. In addition, its minimum on time for decoding can be programmed from" & vbNewLine & _
        ".25 to 8 seconds."
        ToolTip1.SetToolTip(rtbEncodeAllCallTone, tTxt)
        ToolTip1.SetToolTip(rtbEncodeAllCallDur, tTxt)

        tTxt = "A telephone type ring sound will be emitted by the speaker when the programmed Inband Decode" & vbNewLine & _
        "code for the Switch Output option, the Group Call code, or All Call code is received."
        ToolTip1.SetToolTip(chkRingToneEnable, tTxt)

        tTxt = "A telephone type ring sound will be emitted by the speaker when the programmed GateGuard code" & vbNewLine & _
        "or the GateGuard On code is received."
        ToolTip1.SetToolTip(chkDigPriRingToneEnable, tTxt)

        tTxt = "A telephone type ring sound will be emitted by the speaker when the programmed GateGuard Off code" & vbNewLine & _
        "or the Listen In Code code is received."
        ToolTip1.SetToolTip(chkDigSecRingToneEnable, tTxt)

        tTxt = "The unit transmits an acknowledgement tone back to the originating unit when the" & vbNewLine & _
        "programmed Inband Decode, Group, or All Call code is received. This allows the radio" & vbNewLine & _
        "transmitting the code to know that the code was successfully received."
        ToolTip1.SetToolTip(chkTranspond, tTxt)
        ToolTip1.SetToolTip(chkDigPriTranspond, tTxt)

        tTxt = "Successful decode is recognized when the first tone of the two tone pair is received" & vbNewLine & _
        "for the All Call duration. If this option is selected, the All Call time must be" & vbNewLine & _
        "longer than the 1st Tone time."
        ToolTip1.SetToolTip(chkGroupCall, tTxt)

        tTxt = "When the programmed tone is decoded, the unit's squelch mode is switched to carrier-only" & vbNewLine & _
        "i.e. no squelch signaling tone/code is necessary to receive a signal. The unit stays in" & vbNewLine & _
        "carrier-only mode until the Reset Time expires or the PTT button is depressed, then it" & vbNewLine & _
        "reverts to its normal programmed squelch mode"
        ToolTip1.SetToolTip(chkMonTrip, tTxt)

        tTxt = "Nine predetermined 2-tone codes are preprogrammed into the unit and numbered. The Listen" & vbNewLine & _
        "In Code, the Turn Off Code, or the GateGuard Off Code cannot be the same as the 2-Tone" & vbNewLine & _
        "Paging Code, GateGuard Decode or the GateGuard On Code."
        ToolTip1.SetToolTip(cmbIDCode2, tTxt)

        tTxt = "Checking this box will enable All Call tone decode."
        ToolTip1.SetToolTip(chkAllCall, tTxt)

        tTxt = "The unit transmits an acknowledgement tone back to the originating unit when the the" & vbNewLine & _
        "Turn Off Code, or the GateGuard Off Code is received. This allows the radio transmitting" & vbNewLine & _
        "the code to know that the code was successfully received."
        ToolTip1.SetToolTip(ChkTranspondTurnOff, tTxt)
        ToolTip1.SetToolTip(chkDigSecTranspond, tTxt)

        tTxt = "Checking this box will enable Inband Decode w/Subtone."
        ToolTip1.SetToolTip(ChkDecod_w_SubtoneTurnOff, tTxt)

        tTxt = "Checking this box will enable Inband Decode w/Subtone."
        ToolTip1.SetToolTip(ChkDecod_w_Subtone, tTxt)

        ' The DMR and NXDN tooltips differ only in the stated ID range, matching the limits set in
        ' LoadPQCFormData.
        If DMR_model Then
            tTxt = "Defines Individual ID for GateGuard (relay). Companion radios (i.e. portables) will transmit " & vbNewLine & _
            "this code to activate the function(s). Other manufacturers may refer to ""Individual ID"" codes" & vbNewLine & _
            "as ""Unit ID List"" or ""Individual ID List No."". It can be set from 1~16,776,415."
        Else
            tTxt = "Defines Individual ID for GateGuard (relay). Companion radios (i.e. portables) will transmit " & vbNewLine & _
            "this code to activate the function(s). Other manufacturers may refer to ""Individual ID"" codes" & vbNewLine & _
            "as ""Unit ID List"" or ""Individual ID List No."". It can be set from 1~65,519."
        End If
        ToolTip1.SetToolTip(rtbDigitalPrimary, tTxt)

        If DMR_model Then
            tTxt = "Defines Individual ID for GateGuard (relay) or Listen-In function. Companion radios (i.e. portables)" & vbNewLine & _
            "will transmit this code to activate the function(s). Other manufacturers may refer to ""Individual ID""" & vbNewLine & _
            "codes as ""Unit ID List"" or ""Individual ID List No."". It can be set from 1~16,776,415."
        Else
            tTxt = "Defines Individual ID for GateGuard (relay) or Listen-In function. Companion radios (i.e. portables)" & vbNewLine & _
            "will transmit this code to activate the function(s). Other manufacturers may refer to ""Individual ID""" & vbNewLine & _
            "codes as ""Unit ID List"" or ""Individual ID List No."". It can be set from 1~65,519."
        End If
        ToolTip1.SetToolTip(rtbDigitalSecondary, tTxt)

        tTxt = "When the programmed Inband Decode code is decoded, the Callbox will transmit with an" & vbNewLine & _
        "open microphone for the Listen In (Mic Live) TX Time specified. (1~255 sec)"
        ToolTip1.SetToolTip(rtbListenInTime, tTxt)

        tTxt = "When the programmed Inband Decode code is decoded, the Callbox will transmit with an" & vbNewLine & _
        "open microphone for the Listen In (Mic Live) TX Time."
        ToolTip1.SetToolTip(ChkListenIn, tTxt)

        tTxt = "The switch will close when the programmed GateGuard Inband Decode code is received. The switch will remain" & vbNewLine & _
            "closed for the specified time (1~255 sec), at which time it will open. This is the most common mode" & vbNewLine & _
            "for electrically operated gates and doors."
        ToolTip1.SetToolTip(_optGuardMode_4, tTxt)
        ToolTip1.SetToolTip(rtbRelayCloseTime, tTxt)

        tTxt = "Switch is not used."
        ToolTip1.SetToolTip(_optGuardMode_0, tTxt)

        tTxt = "The switch will close if a call is received after the reset timer has expired. This will restart" & vbNewLine & _
            "the reset timer and the switch will stay closed until the reset timer times out or the ON/PTT" & vbNewLine & _
            "button is depressed. The Automatic Turn Off mode cannot be used with this option."
        ToolTip1.SetToolTip(rbSw_On_Called, tTxt)

        tTxt = "The switch will close when the reset timer is running (yet to time out) and open after the reset" & vbNewLine & _
            "timer times out. Receiving a call or depressing the ON/PTT button will start the reset timer." & vbNewLine & _
            "The Automatic Turn Off mode can be used with this option."
        ToolTip1.SetToolTip(_optGuardMode_2, tTxt)

        tTxt = "The switch will close when a call is received or the ON/PTT button is depressed. The switch will" & vbNewLine & _
            "open when the programmed Inband Decode Turn Off code is received, or when the Callbox turns off in" & vbNewLine & _
            "Automatic Turn-Off mode."
        ToolTip1.SetToolTip(_optGuardMode_3, tTxt)

        tTxt = "The switch is alternately closed and opened as the Callbox receives the programmed GateGuard" & vbNewLine & _
            "Inband Decode code. The Callbox will automatically transmit a single beep when the switch is opened" & vbNewLine & _
            "and a double beep when the switch is closed. The switch will open when the Callbox turns off" & vbNewLine & _
            "in Automatic Turn-Off mode."
        ToolTip1.SetToolTip(_optGuardMode_5, tTxt)

        tTxt = "The switch will close when the programmed GateGuard On code is received, and will open when the" & vbNewLine & _
            "GateGuard Off code is received. The switch will open when the CallBox turns off in Automatic" & vbNewLine & _
            "Turn-Off mode."
        ToolTip1.SetToolTip(_optGuardMode_6, tTxt)

        ' Data loads only after all tooltips are assigned. Its Boolean result is ignored, because
        ' the failure message is already shown inside. Focus then goes to the Done button before
        ' the form is shown and brought to the front.
        Call LoadPQCFormData()
        cmdDone.Focus()
        Me.Show()
        Me.Activate()
    End Sub


    ''' <summary>
    ''' F1 opens help by clicking a menu item on frmMain. MURS and all other models use tsmQ_Series,
    ''' and only NXDN_model uses tsmNXDN_Series. Alt+F4 closes the form.
    ''' </summary>
    Private Sub frmPQC_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F1 Then
            If MURS Then
                frmMain.tsmQ_Series.PerformClick()
            ElseIf NXDN_model Then
                frmMain.tsmNXDN_Series.PerformClick()
            Else
                frmMain.tsmQ_Series.PerformClick()
            End If
        ElseIf ((e.Alt) And (e.KeyValue = Keys.F4)) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Shared Enter handler for the 18 rich text boxes listed. It is late-bound on sender, so it
    ''' resets the entered box's colour to black, saves its MaxLength and current text into the
    ''' shared MyLength and OldValue variables, and centres its alignment. Those variables keep only
    ''' the values of the box entered most recently.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbPriUnit.Enter, rtbSecUnit.Enter, rtbGrpCall.Enter, _
        rtbAllCall.Enter, rtbDigitalPrimary.Enter, rtbDigitalSecondary.Enter, rtbRelayCloseTime.Enter, rtbListenInTime.Enter, rtbDecode1stTone.Enter, rtbDecode2ndTone.Enter, _
        rtbDecode1stDur.Enter, rtbDecode2ndDur.Enter, rtbEncode1stTone.Enter, rtbEncode2ndTone.Enter, _
        rtbEncode1stDur.Enter, rtbEncode2ndDur.Enter, rtbEncodeAllCallTone.Enter, rtbEncodeAllCallDur.Enter

        'UPGRADE_WARNING: Couldn't resolve default property of object sender.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        sender.ForeColor = System.Drawing.Color.Black

        'UPGRADE_WARNING: Couldn't resolve default property of object sender.MaxLength. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        MyLength = sender.MaxLength
        'UPGRADE_WARNING: Couldn't resolve default property of object sender.Text. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        OldValue = sender.Text


        'UPGRADE_WARNING: Couldn't resolve default property of object sender.SelectionAlignment. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub
End Class
