' Fills the channel-editing form from the shared RadioData store. LoadConvData reads one channel
' row (index SP) of the ChanStruct byte array, plus the per-channel NXDN, DMR, ANI and paging
' tables, and decodes their bit fields into radio buttons, combo indexes and text boxes. Control
' takes one of three model branches (NXDN, DMR or analog); each repeats the Rx/Tx frequency decode
' and differs in which panels and options it shows. Several steps call the form's own click and
' change handlers so dependent controls update as if the user had chosen the value, so the order
' of assignments matters. Some out-of-range stored values raise a message box and are written back
' into RadioData, and a runtime error ends the load with False.
Option Strict Off
Option Explicit On

Partial Friend Class frmConvChnl
    Inherits Form

#Region "Frequency and Channel Loading Functions"
    ''' <summary>
    ''' Returns True once every control has been set, and False only when a runtime error reaches
    ''' EH.
    ''' </summary>
    Public Function LoadConvData() As Boolean

        ' Any runtime error, for example a stored value outside a combo's index range, jumps
        ' straight to EH. Controls set before the error keep their new values and the rest keep
        ' their old ones.
        On Error GoTo EH
        ' Updates all the controls on the frmConvChnl to the values stored in RadioData.
        Dim RxTxFreq As Integer
        Dim lowfreq, highfreq As String
        ' SP selects the channel row for every ChanStruct, ANIList, PQCinfo and per-channel
        ' preference read below, and it is set to 0 before any of them.
        SP = 0
        ' Both frequency boxes are cleared first because some paths below never write them, such
        ' as a zero Rx table number or an all-zero Tx field.
        rtbRxFreq.Text = ""
        rtbTxFreq.Text = ""
        ' Add limits values as tooltip to RTXT controls
        lowfreq = Types.freqToStr(RadioData.ReadOnlys.RADFRQL)
        highfreq = Types.freqToStr(RadioData.ReadOnlys.RADFRQH)
        ToolTip1.SetToolTip(rtbRxFreq, lowfreq & " to " & highfreq & " MHz")
        ToolTip1.SetToolTip(rtbTxFreq, lowfreq & " to " & highfreq & " MHz")

        ' Wideband starts hidden and disabled; the MURS and model branches below re-show or
        ' re-enable it where allowed.
        rbWideband.Visible = False
        rbWideband.Enabled = False

        ' In MURS mode the frequencies cannot be typed and the polarity boxes are hidden, whatever
        ' the stored channel says.
        If MURS Then
            rbWideband.Visible = True
            rtbRxFreq.Enabled = False ' Transmit/Receive frequency is fixed and added via selecting MURS radio.
            rtbTxFreq.Enabled = False
            chkQCDecodePol.Visible = False
            chkQCEncodePol.Visible = False
            cmbTxScc.Enabled = False ' Fine tuning not required/available.
        Else
            rtbRxFreq.Enabled = True
            rtbTxFreq.Enabled = True
            chkQCDecodePol.Visible = True
            chkQCEncodePol.Visible = True
            cmbTxScc.Enabled = True
        End If

        ' If DMR then different channel layout
        If DMR_model = True Then
            ' Hide Analog channel data and show DMR channel data
            pnlAnalog.Visible = False
            pnlDMR.Visible = True

            If DMR_TDMA = True Then
                pnlTDMAMode.Visible = True
            Else
                pnlTDMAMode.Visible = False
            End If

        Else
            pnlAnalog.Visible = True
            pnlDMR.Visible = False

            ' Bit &H2 of byte 8 holds the companding flag. It is read only when Compand is 1;
            ' otherwise the box is hidden and forced off.
            If Compand = 1 Then
                chkTxCompanding.Visible = True
                chkTxCompanding.CheckState = IIf((RadioData.ChanStruct(SP, 8) And &H2S) <> 0, 1, 0)
            Else
                chkTxCompanding.Visible = False
                chkTxCompanding.CheckState = CheckState.Unchecked
            End If
        End If


        'TX Powerlevel
        If ((RadioData.ChanStruct(SP, 8) And &H20S) = &H20S) Then
            optHiPwr.Checked = True
        Else
            optLoPwr.Checked = True
        End If

        If SevenSerEn Then
            lblPQC.Visible = True
        Else
            lblPQC.Visible = False
        End If

        Dim i As Short
        Dim s As String


        ' The section above sets the common NXDN/P controls to values stored in the ChanStruct values (Receiver Power Save Mode is an NXDN specific mode)
        ' The following sections sets the NXDN/P Specific and Analog specific values from ChanStruct as necessary.
        If NXDN_model Then
            ' NXDN keeps the global digital mode, while the DMR branch below forces
            ' tempDigitalMode to True.
            tempDigitalMode = Globals.DigitalMode
            rbDigitalNarrow.Visible = True 'XP
            rbSuperNarrow.Visible = True 'XP
            pnlHighLowPwr.Visible = False

            If CAN = True Then
                rbWideband.Enabled = True
            Else
                rbWideband.Enabled = False
            End If

            rbNarrow.Enabled = True

            'Enable Digital Narrow for NXDN Model 'XP
            rbDigitalNarrow.Enabled = True

            rbSuperNarrow.Enabled = True 'added for Super Narrow

            'Radio Power Save mode
            If RadioData.NXDNPrefs.NXDN_CD_Mode = 0 Then
                cmbNXDN_PS_Mode.SelectedIndex = RadioData.NXDNPrefs.NXDN_CD_Mode
            ElseIf RadioData.NXDNPrefs.NXDN_CD_Mode = 2 Then
                cmbNXDN_PS_Mode.SelectedIndex = 1
            Else
                MsgBox("Receiver Power Save Mode is out of range. Receiver Power" & vbNewLine & "Save Mode is being set to On with Sync.", MsgBoxStyle.Exclamation, "Receiver Power Save Mode Error!")
                cmbNXDN_PS_Mode.SelectedIndex = 0
            End If

            ' NXDN/P2 Polarity. Note that additional controls are affected only if mode is changed to/from NXDN/P2
            chkQCEncodePol.CheckState = IIf((RadioData.ChanStruct(SP, 6) And &H40S) <> 0, 1, 0)
            chkQCDecodePol.CheckState = IIf((RadioData.ChanStruct(SP, 4) And &H40S) <> 0, 1, 0)


            'Set up control for PQC Status
            If (RadioData.UserPrefs.Paging = True) Then
                lblPQC.Text = lblPQC.AccessibleDescription & " " & "Enabled"
            Else
                lblPQC.Text = lblPQC.AccessibleDescription & " " & "Disabled"
            End If

            'Frequency Squelch
            cmbSquelch.SelectedIndex = RadioData.ChanStruct(SP, 9) And &HFS

            If (WidebandEn = True) Then 'XP
                rbWideband.Visible = True 'XP
                rbNarrow.Visible = True 'XP
                rbNarrow.Enabled = True 'XP
                rbDigitalNarrow.Enabled = True

                rbSuperNarrow.Enabled = True 'added for SS   
            Else
                rbDigitalNarrow.Enabled = True

                rbSuperNarrow.Enabled = True 'added for SS

                rbNarrow.Enabled = True
                If CAN = True Then
                    rbWideband.Enabled = True
                End If
            End If

            'Added SS to follow
            If (RadioData.ChanStruct(SP, 8) And &HC0S) = &HC0S Then
                rbDigitalNarrow.Checked = True
                SetDigAnalogVisible(rbDigitalNarrow)
            ElseIf (RadioData.ChanStruct(SP, 8) And &H80S) = &H80S Then
                rbWideband.Checked = True
                SetDigAnalogVisible(rbWideband)
            ElseIf (RadioData.ChanStruct(SP, 8) And &H40S) = &H40S Then
                rbSuperNarrow.Checked = True
                SetDigAnalogVisible(rbSuperNarrow)
            Else
                rbNarrow.Checked = True
                SetDigAnalogVisible(rbNarrow)
            End If

            ' Bytes 0 and 1 are each passed through BcdToBin and formatted as two digits, giving a
            ' four-character string. For example, if they yield 0 and 12, s is "0012".
            s = Format(BcdToBin(RadioData.ChanStruct(SP, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(SP, 1)), "00")

            ' A zero Rx field selects combo index 1 and leaves the Rx box empty.
            If Val(s) = 0 Then
                cmbRxFrqTable.SelectedIndex = 1
            Else
                ' A nonzero leading digit means the bytes hold a direct frequency. The raw bytes
                ' are joined high byte first (byte0 * 256 + byte1) and formatted by freqToStr.
                If Microsoft.VisualBasic.Left(s, 1) <> 0 Then
                    cmbRxFrqTable.SelectedIndex = 0

                    RxTxFreq = CInt(RadioData.ChanStruct(SP, 0) * 256 + RadioData.ChanStruct(SP, 1))
                    rtbRxFreq.Text = Types.freqToStr(RxTxFreq)
                Else
                    ' A leading zero means s is a table number. Combo index 0 is reserved for
                    ' direct entry, so table entry n sits at combo index n + 1, and FreqTable and
                    ' BWTable are read at SelectedIndex - 1.
                    i = TableFreqStr(Val(s))
                    cmbRxFrqTable.SelectedIndex = i + 1

                    ' For analog bandwidths only, the table's bandwidth flag replaces the choice
                    ' taken from byte 8: True gives narrow, False gives wideband. Digital and
                    ' super-narrow channels keep their byte-8 bandwidth.
                    If rbDigitalNarrow.Checked = False And rbSuperNarrow.Checked = False Then 'XP 'added SS
                        rtbRxFreq.Text = Types.FormatFreq(CSng(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1)))
                        rtbTxFreq.Text = rtbRxFreq.Text

                        ' This code sets the bandwidth of the RAM (SP) channel to match the ROM table
                        ' when the table is used as a starting point. 
                        If (RadioData.BWTable(cmbRxFrqTable.SelectedIndex - 1) = True) Then
                            rbNarrow.Checked = True
                            SetDigAnalogVisible(rbNarrow)
                        Else
                            rbWideband.Checked = True
                            SetDigAnalogVisible(rbWideband)
                        End If

                    Else  'XP
                        rtbRxFreq.Text = Types.FormatFreq(CSng(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1)))
                        rtbTxFreq.Text = rtbRxFreq.Text
                    End If

                End If
            End If

            ' Both Tx bytes zero means no Tx frequency, so the Tx box stays blank even if the
            ' table path copied the Rx text into it.
            If RadioData.ChanStruct(SP, 2) = 0 And RadioData.ChanStruct(SP, 3) = 0 Then
                rtbTxFreq.Text = ""

            Else
                s = Format(BcdToBin(RadioData.ChanStruct(SP, 2)), "00") & Format(BcdToBin(RadioData.ChanStruct(SP, 3)), "00")

                ' A Tx field with a leading zero digit reuses the Rx text; otherwise bytes 2 and 3
                ' are decoded as a direct frequency, the same way as the Rx bytes.
                If Microsoft.VisualBasic.Left(s, 1) = 0 Then
                    rtbTxFreq.Text = rtbRxFreq.Text
                Else
                    RxTxFreq = CInt(RadioData.ChanStruct(SP, 2) * 256 + RadioData.ChanStruct(SP, 3))
                    rtbTxFreq.Text = Types.freqToStr(RxTxFreq)
                End If
            End If

            ' freqset keeps the combo index just chosen: 0 for direct entry, or a table entry plus
            ' one.
            freqset = cmbRxFrqTable.SelectedIndex
            rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
            rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center

            ' QC and SC needs to be here because they depend on the model
            ' CTCSS Rx Code
            If (RadioData.ChanStruct(SP, 4) And &H80S) Then
                cmbRxScc.SelectedIndex = Types.DQCIndexFromCode(CShort(RadioData.ChanStruct(SP, 4) And &H1S) * 256 + RadioData.ChanStruct(SP, 5))
            Else
                cmbRxScc.SelectedIndex = BcdToBin(RadioData.ChanStruct(SP, 5))
                chkQCDecodePol.Enabled = False
            End If

            ' CTCSS Tx Code
            If (RadioData.ChanStruct(SP, 6) And &H80S) Then
                cmbTxScc.SelectedIndex = Types.DQCIndexFromCode(CShort(RadioData.ChanStruct(SP, 6) And &H1S) * 256 + RadioData.ChanStruct(SP, 7))
            Else
                cmbTxScc.SelectedIndex = BcdToBin(RadioData.ChanStruct(SP, 7))
                chkQCEncodePol.Enabled = False
            End If

            ' The routine disables controls on the DTMF items below, as the DTMF menu can handle the on/off function.
            rtbDTMF.Enabled = False
            rtbIDCode.Enabled = False

            ' &H30 is tested before &H20 because an ID-code byte also has the &H20 bit set.
            If (RadioData.ChanStruct(SP, 6) And &H30S) = &H30S Then
                OptIDCodeEn.Checked = True
                OptANI_click(OptIDCodeEn, New EventArgs())
                s = ""
                ' Each stored ANI digit becomes one hex character. When NumDigits is 0 the loop
                ' runs from 0 to -1, so the text stays empty.
                For i = 0 To CShort(Types.RadioData.ANIList(SP).NumDigits - 1S)
                    s = s & Hex(Types.RadioData.ANIList(SP).ANIData(i))
                Next i
                rtbIDCode.Text = s
                rtbIDCode.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (RadioData.ChanStruct(SP, 6) And &H20S) = &H20S Then
                OptDTMFEn.Checked = True
                OptANI_click(OptDTMFEn, New EventArgs())
                s = ""
                For i = 0 To CShort(Types.RadioData.ANIList(SP).NumDigits - 1S)
                    ' Each stored value picks one character by position: 0 to 9 give the digits,
                    ' 10 gives "*", 11 gives "#", and 12 to 15 give A to D.
                    s = s & Mid("0123456789*#ABCD", Types.RadioData.ANIList(SP).ANIData(i) + 1, 1)
                Next i
                rtbDTMF.Text = s
                rtbDTMF.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (RadioData.ChanStruct(SP, 6) And &H8S) = &H8S Then
                _OptANI_2.Checked = True
                OptANI_click(_OptANI_2, New EventArgs())
            Else
                _OptANI_2.Checked = True
                OptANI_click(_OptANI_2, New EventArgs())
            End If

            rtbRXRAN.Text = Types.RadioData.NXDNPrefs.RXRAN(SP)
            rtbRXRAN.SelectionAlignment = HorizontalAlignment.Center

            rtbTXRAN.Text = Types.RadioData.NXDNPrefs.TXRAN(SP)
            rtbTXRAN.SelectionAlignment = HorizontalAlignment.Center

            ' The group voice value is stored offset by -32768, so adding 32768 restores it. A
            ' stored -32768 shows as "0" and is then blanked.
            rtbRxGroupVoice.Text = Types.RadioData.NXDNPrefs.RXGroupVoice(SP) + 32768

            If rtbRxGroupVoice.Text = "0" Then
                rtbRxGroupVoice.Text = ""
            End If

            rtbRxGroupVoice.SelectionAlignment = HorizontalAlignment.Center

            'SQ Type
            If RadioData.NXDNPrefs.SQType(SP) > 3 Then
                RadioData.NXDNPrefs.SQType(SP) = 0
            End If
            cmbSQType.SelectedIndex = RadioData.NXDNPrefs.SQType(SP)

            ' Types 0 and 1 go through the combo's handler. The other types load the four PQC
            ' option boxes and then run the group-call click handler so dependent controls follow.
            If cmbSQType.SelectedIndex = 0 Or cmbSQType.SelectedIndex = 1 Then
                cmbSQType_(cmbSQType, New EventArgs())
            Else
                chkAllCall.CheckState = IIf(RadioData.PQCinfo(SP).AllCall, 1, 0)
                chkGroupCall.CheckState = IIf(RadioData.PQCinfo(SP).GroupCall, 1, 0)
                chkRingToneEnable.CheckState = IIf(RadioData.PQCinfo(SP).RingTone, 1, 0)
                chkTranspond.CheckState = IIf(RadioData.PQCinfo(SP).Xpond, 1, 0)
                chkGroupCall_Click(chkGroupCall, New EventArgs()) 'XP
            End If

            'Digital Call Type
            If RadioData.NXDNPrefs.CallType(SP) < 1 Or RadioData.NXDNPrefs.CallType(SP) = 2 Or RadioData.NXDNPrefs.CallType(SP) = 3 Or RadioData.NXDNPrefs.CallType(SP) > 4 Then
                MsgBox("Radio Call Type is out of range! Call Type is being set to Off.", MsgBoxStyle.Critical, "Bad Call Type!")

                RadioData.NXDNPrefs.CallType(SP) = 1
                RadioData.NXDNPrefs.DestID(SP) = -32768
            End If

            ' Type 1 with a restored ID of 0 means Off, type 1 with any other ID means Group, and
            ' type 4 means Individual. The destination box is enabled only for Group and
            ' Individual.
            If RadioData.NXDNPrefs.CallType(SP) = 1 And (RadioData.NXDNPrefs.DestID(SP) + 32768) = 0 Then
                cmbCallType.Text = "Off"
                rtbDestID.Enabled = False
            ElseIf RadioData.NXDNPrefs.CallType(SP) = 1 Then
                cmbCallType.Text = "Group"
                rtbDestID.Enabled = True
            ElseIf RadioData.NXDNPrefs.CallType(SP) = 4 Then
                cmbCallType.Text = "Individual"
                rtbDestID.Enabled = True
            End If

            ' The destination ID uses the same +32768 offset as the group voice value, but a
            ' result of 0 is shown as "0", not blanked.
            rtbDestID.Text = RadioData.NXDNPrefs.DestID(SP) + 32768
            rtbDestID.SelectionAlignment = HorizontalAlignment.Center


        ElseIf DMR_model Then 'DMR Code
            ' DMR channels always use the digital-narrow layout, whatever bandwidth bits byte 8
            ' holds, and the narrow and power options are hidden.
            tempDigitalMode = True
            rbSuperNarrow.Visible = False
            pnlHighLowPwr.Visible = False
            rbNarrow.Visible = False
            rbDigitalNarrow.Enabled = False
            'Frequency Squelch
            cmbSquelch.SelectedIndex = RadioData.ChanStruct(SP, 9) And &HFS
            rbDigitalNarrow.Checked = True
            SetDigAnalogVisible(rbDigitalNarrow)

            s = Format(BcdToBin(RadioData.ChanStruct(SP, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(SP, 1)), "00")

            If Val(s) = 0 Then
                cmbRxFrqTable.SelectedIndex = 1
            Else

                If Microsoft.VisualBasic.Left(s, 1) <> 0 Then
                    cmbRxFrqTable.SelectedIndex = 0

                    RxTxFreq = CInt(RadioData.ChanStruct(SP, 0) * 256 + RadioData.ChanStruct(SP, 1))
                    rtbRxFreq.Text = Types.freqToStr(RxTxFreq)
                Else
                    i = TableFreqStr(Val(s))
                    cmbRxFrqTable.SelectedIndex = i + 1

                    If rbDigitalNarrow.Checked = False And rbSuperNarrow.Checked = False Then 'XP 'added SS
                        rtbRxFreq.Text = FormatFreq(CSng(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1)))
                        rtbTxFreq.Text = rtbRxFreq.Text
                    Else  'XP
                        rtbRxFreq.Text = FormatFreq(CSng(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1)))
                        rtbTxFreq.Text = rtbRxFreq.Text
                    End If

                End If
            End If

            If RadioData.ChanStruct(SP, 2) = 0 And RadioData.ChanStruct(SP, 3) = 0 Then
                rtbTxFreq.Text = ""

            Else
                s = Format(BcdToBin(RadioData.ChanStruct(SP, 2)), "00") & Format(BcdToBin(RadioData.ChanStruct(SP, 3)), "00")

                If Microsoft.VisualBasic.Left(s, 1) = 0 Then
                    rtbTxFreq.Text = rtbRxFreq.Text
                Else
                    RxTxFreq = CInt(RadioData.ChanStruct(SP, 2) * 256 + RadioData.ChanStruct(SP, 3))
                    rtbTxFreq.Text = freqToStr(RxTxFreq)
                End If
            End If

            freqset = cmbRxFrqTable.SelectedIndex
            rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
            rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center

            ' The routine disables controls on the DTMF items below, as the DTMF menu can handle the on/off function.
            rtbDTMF.Enabled = False
            rtbIDCode.Enabled = False

            If (RadioData.ChanStruct(SP, 6) And &H30S) = &H30S Then
                OptIDCodeEn.Checked = True
                OptANI_click(OptIDCodeEn, New EventArgs())
                s = ""
                For i = 0 To CShort(Types.RadioData.ANIList(SP).NumDigits - 1S)
                    s = s & Hex(Types.RadioData.ANIList(SP).ANIData(i))
                Next i
                rtbIDCode.Text = s
                rtbIDCode.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (RadioData.ChanStruct(SP, 6) And &H20S) = &H20S Then
                OptDTMFEn.Checked = True
                OptANI_click(OptDTMFEn, New EventArgs())
                s = ""
                For i = 0 To CShort(Types.RadioData.ANIList(SP).NumDigits - 1S)
                    s = s & Mid("0123456789*#ABCD", Types.RadioData.ANIList(SP).ANIData(i) + 1, 1)
                Next i
                rtbDTMF.Text = s
                rtbDTMF.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (RadioData.ChanStruct(SP, 6) And &H8S) = &H8S Then
                _OptANI_2.Checked = True
                OptANI_click(_OptANI_2, New EventArgs())
            Else
                _OptANI_2.Checked = True
                OptANI_click(_OptANI_2, New EventArgs())
            End If

            ' Unlike NXDN, the DMR group voice value is shown with no offset, and 0 is blanked.
            rtbDMR_RxGroupVoice.Text = Types.RadioData.DMRPrefs.RXGroupVoice(SP)
            If rtbDMR_RxGroupVoice.Text = "0" Then rtbDMR_RxGroupVoice.Text = ""
            rtbDMR_RxGroupVoice.SelectionAlignment = HorizontalAlignment.Center

            'DMR SQ Control
            If RadioData.DMRPrefs.SQType(SP) > 3 Then RadioData.DMRPrefs.SQType(SP) = 0
            cmbDMR_SQType.SelectedIndex = RadioData.DMRPrefs.SQType(SP)

            If cmbDMR_SQType.SelectedIndex = 0 Or cmbDMR_SQType.SelectedIndex = 1 Then
                cmbDMR_SQType_(cmbSQType, New EventArgs())
            End If

            ' DMR loads the PQC option boxes for every squelch type, while NXDN loads them only
            ' for types 2 and 3.
            chkDMR_AllCall.CheckState = IIf(RadioData.PQCinfo(SP).AllCall, 1, 0)
            chkDMR_GroupCall.CheckState = IIf(RadioData.PQCinfo(SP).GroupCall, 1, 0)
            chkDMR_RingToneEnable.CheckState = IIf(RadioData.PQCinfo(SP).RingTone, 1, 0)
            chkDMR_Transpond.CheckState = IIf(RadioData.PQCinfo(SP).Xpond, 1, 0)
            chkDMR_GroupCall_Click(chkGroupCall, New EventArgs())

            ' The stored color codes are used directly as combo indexes.
            cmbRX_ColorCode.SelectedIndex = RadioData.DMRPrefs.RXColorCode(SP)
            cmbTX_ColorCode.SelectedIndex = RadioData.DMRPrefs.TXColorCode(SP)
            rtbDMR_DestID.Text = RadioData.DMRPrefs.DestID(SP).ToString
            rtbDMR_DestID.SelectionAlignment = HorizontalAlignment.Center

            ' Enable DestID for displaying individual contact
            rtbDMR_DestID.Enabled = True

            ' Call type 0 with destination &HFFFFFF selects index 0, call type 0 with any other
            ' destination selects index 1, and any nonzero call type selects index 2.
            If RadioData.DMRPrefs.CallType(SP) = 0 Then

                'Check if Destination ID is FFFFFF
                If RadioData.DMRPrefs.DestID(SP) = &HFFFFFFUL Then
                    cmbDMR_CallType.SelectedIndex = 0
                Else
                    cmbDMR_CallType.SelectedIndex = 1
                End If
            Else
                cmbDMR_CallType.SelectedIndex = 2
            End If

            cmbDMR_SQType.SelectedIndex = RadioData.DMRPrefs.SQType(SP)
            cmbSlotSelection.SelectedIndex = RadioData.DMRPrefs.SlotSelection(SP)

            ' For MOTOTRBO detect the TDMA mode to enable the 2 TDMA slots
            If (DMR_TDMA <> 0) Then
                cmbTDMAMode.SelectedIndex = RadioData.DMRPrefs.TDMA_Mode(SP)
                If cmbTDMAMode.SelectedIndex > 0 Then
                    pnlRepeater.Enabled = False
                    pnlTDMAMode.Enabled = True
                Else
                    pnlRepeater.Enabled = True
                    pnlTDMAMode.Enabled = True
                End If
            Else
                pnlRepeater.Enabled = True
                pnlTDMAMode.Enabled = False
            End If

            'Check for Repeater Mode to activate Repeater Address
            If (rtbTxFreq.Text <> "" And rtbRxFreq.Text <> "" And (Val(rtbTxFreq.Text) <> Val(rtbRxFreq.Text))) Or (cmbRxFrqTable.SelectedIndex = 0 And (Val(rtbTxFreq.Text) <> Val(rtbRxFreq.Text))) Then
                chkRepeaterMode.CheckState = IIf(RadioData.DMRPrefs.RepeaterMode(SP) = True, 1, 0)
                If chkRepeaterMode.CheckState Then
                    lblRepeaterAddress.Enabled = True
                    ' A checked repeater mode disables the TDMA panel, overriding the enable set
                    ' just above.
                    pnlTDMAMode.Enabled = False
                Else
                    lblRepeaterAddress.Enabled = False
                End If
            Else
                chkRepeaterMode.CheckState = CheckState.Unchecked
                lblRepeaterAddress.Enabled = False
            End If

        Else
            ' In the analog branch the digital bandwidth options are hidden and the high/low power
            ' panel is shown.
            rbDigitalNarrow.Visible = False
            rbSuperNarrow.Visible = False 'XP
            pnlHighLowPwr.Visible = True

            If WidebandEn = True Then 'XP
                rbWideband.Visible = True 'XP
            End If

            ' NXDN/P2 Polarity. Note that additional controls are affected only if mode is changed to/from NXDN/P2
            chkQCEncodePol.CheckState = IIf((RadioData.ChanStruct(SP, 6) And &H40S) <> 0, 1, 0)
            chkQCDecodePol.CheckState = IIf((RadioData.ChanStruct(SP, 4) And &H40S) <> 0, 1, 0)

            'Set up control for PQC Status
            If (RadioData.UserPrefs.Paging = True) Then
                lblPQC.Text = lblPQC.AccessibleDescription & " " & "Enabled"
            Else
                lblPQC.Text = lblPQC.AccessibleDescription & " " & "Disabled"
            End If

            'Frequency Squelch
            cmbSquelch.SelectedIndex = RadioData.ChanStruct(SP, 9) And &H7S
            s = Format(BcdToBin(RadioData.ChanStruct(SP, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(SP, 1)), "00")

            If Val(s) = 0 Then
                cmbRxFrqTable.SelectedIndex = 1
            Else
                ' For a directly entered frequency, bandwidth comes from bit &H80 of byte 8 alone:
                ' set gives wideband, clear gives narrow.
                If Microsoft.VisualBasic.Left(s, 1) <> 0 Then
                    If WidebandEn = True Then   'XP
                        rbWideband.Enabled = True  'XP
                        rbNarrow.Enabled = True
                    Else                        'XP
                        rbNarrow.Enabled = False
                    End If                     'XP
                    cmbRxFrqTable.SelectedIndex = 0
                    RxTxFreq = CInt(RadioData.ChanStruct(SP, 0) * 256 + RadioData.ChanStruct(SP, 1))
                    rtbRxFreq.Text = Types.freqToStr(RxTxFreq)
                    If (RadioData.ChanStruct(SP, 8) And &H80S) = &H80S Then
                        rbWideband.Checked = True
                        SetDigAnalogVisible(rbWideband)
                    Else
                        rbNarrow.Checked = True

                        SetDigAnalogVisible(rbNarrow)  'XP

                    End If
                Else
                    ' For a table frequency both bandwidth buttons are disabled, because the
                    ' table's flag decides the bandwidth.
                    rbWideband.Enabled = False  'XP
                    rbNarrow.Enabled = False             'XP
                    ' Determine the table index of the frequency
                    If VHFmodel Then
                        For i = 0 To ((Globals.VHF_Freq_Table.Count) - 1S)
                            If (Val(s) = Globals.VHF_Freq_Table(i)) Then
                                Exit For
                            End If
                        Next i
                        If i > ((Globals.VHF_Freq_Table.Count) - 1S) Then
                            MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                            i = 0
                        End If
                    Else
                        For i = 0 To ((Globals.UHF_Freq_Table.Count) - 1S)
                            If (Val(s) = Globals.UHF_Freq_Table(i)) Then
                                Exit For
                            End If
                        Next i
                        If i > ((Globals.UHF_Freq_Table.Count) - 1S) Then
                            MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                            i = 0
                        End If
                    End If
                    ' The table position found is shown one index higher because combo index 0 is
                    ' direct entry, and FreqTable is read at the same position i.
                    cmbRxFrqTable.SelectedIndex = i + 1
                    rtbRxFreq.Text = Types.FormatFreq(CSng(RadioData.FreqTable(i)))
                    If (RadioData.BWTable(cmbRxFrqTable.SelectedIndex - 1) = True) Then
                        rbNarrow.Checked = True
                        SetDigAnalogVisible(rbNarrow)
                    Else
                        rbWideband.Checked = True
                        SetDigAnalogVisible(rbWideband)
                    End If
                End If
            End If

            ' The Tx decode follows the same rules as in the NXDN branch: all-zero gives blank, a
            ' leading zero reuses Rx, and otherwise it is a direct frequency.
            If RadioData.ChanStruct(SP, 2) = 0 And RadioData.ChanStruct(SP, 3) = 0 Then
                rtbTxFreq.Text = ""
            Else
                s = Format(BcdToBin(RadioData.ChanStruct(SP, 2)), "00") & Format(BcdToBin(RadioData.ChanStruct(SP, 3)), "00")
                If Microsoft.VisualBasic.Left(s, 1) = 0 Then
                    rtbTxFreq.Text = rtbRxFreq.Text
                Else
                    RxTxFreq = CInt(RadioData.ChanStruct(SP, 2) * 256 + RadioData.ChanStruct(SP, 3))
                    rtbTxFreq.Text = Types.freqToStr(RxTxFreq)
                End If
            End If

            freqset = cmbRxFrqTable.SelectedIndex

            rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
            rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center

            ' QC and SC needs to be here because they depend on the model
            ' CTCSS Rx Code
            If (RadioData.ChanStruct(SP, 4) And &H80S) Then
                cmbRxScc.SelectedIndex = Types.DQCIndexFromCode(CShort(RadioData.ChanStruct(SP, 4) And &H1S) * 256 + RadioData.ChanStruct(SP, 5))
            Else
                cmbRxScc.SelectedIndex = BcdToBin(RadioData.ChanStruct(SP, 5))
                chkQCDecodePol.Enabled = False
            End If


            ' CTCSS Tx Code
            If (RadioData.ChanStruct(SP, 6) And &H80S) Then
                cmbTxScc.SelectedIndex = Types.DQCIndexFromCode(CShort(RadioData.ChanStruct(SP, 6) And &H1S) * 256 + RadioData.ChanStruct(SP, 7))
            Else
                cmbTxScc.SelectedIndex = BcdToBin(RadioData.ChanStruct(SP, 7))
                chkQCEncodePol.Enabled = False
            End If

            ' The routine disables controls on the DTMF items below, as the DTMF menu can handle the on/off function.
            rtbDTMF.Enabled = False
            rtbIDCode.Enabled = False

            ' ANI decoding matches the other two branches, with &H30 tested before &H20 for the
            ' same reason.
            If (RadioData.ChanStruct(SP, 6) And &H30S) = &H30S Then
                OptIDCodeEn.Checked = True
                OptANI_click(OptIDCodeEn, New EventArgs())
                s = ""
                For i = 0 To CShort(Types.RadioData.ANIList(SP).NumDigits - 1S)
                    s = s & Hex(Types.RadioData.ANIList(SP).ANIData(i))
                Next i
                rtbIDCode.Text = s
                rtbIDCode.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (RadioData.ChanStruct(SP, 6) And &H20S) = &H20S Then
                OptDTMFEn.Checked = True
                OptANI_click(OptDTMFEn, New EventArgs())
                s = ""
                For i = 0 To CShort(Types.RadioData.ANIList(SP).NumDigits - 1S)
                    s = s & Mid("0123456789*#ABCD", Types.RadioData.ANIList(SP).ANIData(i) + 1, 1)
                Next i
                rtbDTMF.Text = s
                rtbDTMF.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (RadioData.ChanStruct(SP, 6) And &H8S) = &H8S Then
                _OptANI_2.Checked = True
                OptANI_click(_OptANI_2, New EventArgs())
            Else
                _OptANI_2.Checked = True
                OptANI_click(_OptANI_2, New EventArgs())
            End If
        End If

        'Note: Tx Time-out timer setting is the same for both Analog and Digital modes
        rtbTXTimeOut.Text = CStr(Types.RadioData.UserPrefs.EETot)
        rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center

        ' Reached only when no runtime error occurred, though message boxes may have reported
        ' corrected values.
        Return True
EH:
        ' Reached only through On Error, so the form may be partly loaded when False is returned.
        Return False
    End Function
#End Region

End Class
