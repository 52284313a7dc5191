' Copies the conventional-channel form's control values into the shared Types.RadioData image,
' converting each one to the byte or integer encoding that field uses. Every write goes to slot
' SP, which is first set to 0. The order is frequencies, QC codes, flag bits in byte 8, squelch,
' ANI/ID digits and the timeout, then either NXDN or DMR digital fields chosen by the Globals
' model flags and tempDigitalMode. Later steps OR bits into bytes written earlier, so statements
' cannot be freely reordered.
Imports RQX_PCPS.Types
Imports RQX_PCPS.Globals
Partial Friend Class frmConvChnl
    Inherits System.Windows.Forms.Form

    Public Function CommitConvData() As Boolean
        ' Any runtime error, such as CByte on non-numeric or out-of-range text, jumps to bye.
        ' There the result is set to False and Resume Next continues after the failing statement,
        ' so the remaining fields are still written.
        On Error GoTo bye
        ' Stays True unless the error handler runs.
        CommitConvData = True

        SP = 0
        'Receive and transmit frequency

        If cmbRxFrqTable.SelectedIndex <> 0 Then

            If Globals.VHFmodel = True Then
                ' Index 0 of the combo means a custom frequency, so table lookups use
                ' SelectedIndex - 1. The entry is padded to four digits and split into two 2-digit
                ' halves, each passed through BinToBCD: 1234 gives 12 and 34, and 45 becomes
                ' "0045", giving 0 and 45.
                Types.RadioData.ChanStruct(SP, 0) = Types.BinToBCD(CByte(Strings.Left(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Types.RadioData.ChanStruct(SP, 1) = Types.BinToBCD(CByte(Strings.Right(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
            Else
                Types.RadioData.ChanStruct(SP, 0) = Types.BinToBCD(CByte(Strings.Left(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
                Types.RadioData.ChanStruct(SP, 1) = Types.BinToBCD(CByte(Strings.Right(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))

            End If

            ' A table frequency has no separate transmit entry, so bytes 2 and 3 copy the receive
            ' bytes.
            Types.RadioData.ChanStruct(SP, 2) = Types.RadioData.ChanStruct(SP, 0) 'same as Rx
            Types.RadioData.ChanStruct(SP, 3) = Types.RadioData.ChanStruct(SP, 1) ' tx freq
        Else
            ' A custom frequency is stored as a high byte and a low byte. For 4660, Fix(4660 /
            ' 256) = 18 goes in byte 0 and 4660 And 255 = 52 in byte 1. Bits above the low 16 are
            ' dropped.
            Types.RadioData.ChanStruct(SP, 0) = CByte(CLng(Fix(strToFreq((rtbRxFreq.Text)) / 256)) And 255)
            Types.RadioData.ChanStruct(SP, 1) = CByte(strToFreq((rtbRxFreq.Text)) And 255)
            Types.RadioData.ChanStruct(SP, 2) = CByte(CLng(Fix(strToFreq((rtbTxFreq.Text)) / 256)) And 255)
            Types.RadioData.ChanStruct(SP, 3) = CByte(strToFreq((rtbTxFreq.Text)) And 255)

        End If


        'Receive and transmit QC codes
        Dim tempQC As Integer 'Holds the converted QC Code for the Tx and Rx QC
        tempQC = cmbRxScc.SelectedIndex
        ' Indexes 0 to 51 store BinToBCD of the index in the low byte with the high byte 0. Higher
        ' indexes are mapped by DQCCodeFromIndex and split into two bytes: a returned 300 gives 1
        ' and 44.
        If tempQC > 51 Then
            tempQC = DQCCodeFromIndex(tempQC)
            Types.RadioData.ChanStruct(SP, 4) = CByte(CLng(Fix(tempQC / 256)) And 255)
            Types.RadioData.ChanStruct(SP, 5) = CByte(tempQC And 255)
        Else
            Types.RadioData.ChanStruct(SP, 4) = 0
            Types.RadioData.ChanStruct(SP, 5) = Types.BinToBCD(CByte(tempQC))
        End If

        ' Must follow the code bytes, or writing byte 4 would erase bit &H40.
        If chkQCDecodePol.CheckState = CheckState.Checked Then Types.RadioData.ChanStruct(SP, 4) = CByte(Types.RadioData.ChanStruct(SP, 4) Or &H40)

        '--
        tempQC = cmbTxScc.SelectedIndex
        If tempQC > 51 Then
            tempQC = DQCCodeFromIndex(tempQC)
            Types.RadioData.ChanStruct(SP, 6) = CByte(CLng(Fix(tempQC / 256)) And 255)
            Types.RadioData.ChanStruct(SP, 7) = CByte(tempQC And 255)
        Else
            Types.RadioData.ChanStruct(SP, 6) = 0
            Types.RadioData.ChanStruct(SP, 7) = Types.BinToBCD(CByte(tempQC))
        End If

        If chkQCEncodePol.CheckState = CheckState.Checked Then Types.RadioData.ChanStruct(SP, 6) = CByte(Types.RadioData.ChanStruct(SP, 6) Or &H40)

        'Miscellaneous Commit Items
        Types.RadioData.ChanStruct(SP, 8) = 0 'Clear the ByteData
        ' Byte 8 was just zeroed, so flags from an earlier commit do not carry over. Companding
        ' sets &H2.
        If chkTxCompanding.CheckState = CheckState.Checked Then Types.RadioData.ChanStruct(SP, 8) = CByte(Types.RadioData.ChanStruct(SP, 8) Or &H2)


        ' High power sets &H20.
        If optHiPwr.Checked = True Then Types.RadioData.ChanStruct(SP, 8) = CByte(Types.RadioData.ChanStruct(SP, 8) Or &H20)

        ' Bandwidth bits are written only for a custom frequency or an NXDN model: &HC0 digital
        ' narrow, &H80 wide, &H40 super narrow. If none is chosen, bits 6 and 7 stay zero. Both
        ' narrow modes also zero InbandSignal.
        If cmbRxFrqTable.SelectedIndex = 0 Or Globals.NXDN_model = True Then
            If rbDigitalNarrow.Checked = True Then
                Types.RadioData.ChanStruct(SP, 8) = CByte(Types.RadioData.ChanStruct(SP, 8) Or &HC0)
                Types.RadioData.UserPrefs.InbandSignal = 0
            ElseIf rbWideband.Checked = True Then
                Types.RadioData.ChanStruct(SP, 8) = CByte(Types.RadioData.ChanStruct(SP, 8) Or &H80)
            ElseIf rbSuperNarrow.Checked = True Then
                Types.RadioData.ChanStruct(SP, 8) = CByte(Types.RadioData.ChanStruct(SP, 8) Or &H40)
                Types.RadioData.UserPrefs.InbandSignal = 0
            End If

        End If

        ' The squelch index is stored as is.
        Types.RadioData.ChanStruct(SP, 9) = CByte(cmbSquelch.SelectedIndex)

        'IDcode write
        Dim i As Short
        ' The DTMF and ID-code options are handled alike. An empty box clears the digit count.
        ' Three or more characters set the flag and the digits. One or two characters show only a
        ' message and leave ANIList unchanged.
        If OptDTMFEn.Checked = True Then
            If rtbDTMF.Text = "" Then
                Types.RadioData.ANIList(SP).NumDigits = 0
            ElseIf Len(rtbDTMF.Text) >= 3 And Len(rtbDTMF.Text) <> 0 Then
                ' &H20 in byte 6 marks DTMF ANI.
                Types.RadioData.ChanStruct(SP, 6) = CByte(Types.RadioData.ChanStruct(SP, 6) Or &H20)
                Types.RadioData.ANIList(SP).NumDigits = CByte(Len(rtbDTMF.Text))
                For i = 1 To Len(rtbDTMF.Text)
                    ' Each digit is its position in "0123456789*#ABCD", so '*' gives 10 and 'D'
                    ' gives 15. A character not in the string gives -1, which CByte rejects, so
                    ' the error handler runs.
                    Types.RadioData.ANIList(SP).ANIData(i - 1) = CByte(InStr("0123456789*#ABCD", Mid(rtbDTMF.Text, i, 1)) - 1)
                Next
            Else
                MsgBox("Error saving form data...DTMF ANI String must have 3 to 7 characters.",
                       MsgBoxStyle.OkCancel, "Form System Error")
            End If
            ' IDCodeLen is zeroed and the other box is cleared, so only one ANI kind remains.
            Types.RadioData.IDCodeTable.IDCodeLen = CByte(0)
            rtbIDCode.Text = "" 'Clear the ID code text box
        ElseIf OptIDCodeEn.Checked = True Then
            If rtbIDCode.Text = "" Then
                Types.RadioData.ANIList(SP).NumDigits = 0
            ElseIf Len(rtbIDCode.Text) >= 3 And Len(rtbIDCode.Text) <> 0 Then
                ' &H30 marks an ID code, which covers the &H20 DTMF bit as well.
                Types.RadioData.ChanStruct(SP, 6) = CByte(Types.RadioData.ChanStruct(SP, 6) Or &H30)
                Types.RadioData.ANIList(SP).NumDigits = CByte(Len(rtbIDCode.Text))
                For i = 1 To Len(rtbIDCode.Text)
                    ' Each character is converted by hex2num.
                    Types.RadioData.ANIList(SP).ANIData(i - 1) = CByte(Types.hex2num(Mid(rtbIDCode.Text, i, 1)))
                Next i
            Else
                MsgBox("Error saving form data...Selcall ID Code must have 3 to 7 characters.",
                       MsgBoxStyle.OkCancel, "Form System Error")
            End If
            Types.RadioData.IDCodeTable.IDCodeLen = CByte(0)
            rtbDTMF.Text = "" 'Clear the DTMF text box
        Else
            ' With neither option chosen, both boxes and both lengths are cleared.
            Types.RadioData.ANIList(SP).NumDigits = 0
            Types.RadioData.IDCodeTable.IDCodeLen = CByte(0)
            rtbDTMF.Text = "" 'Clear the DTMF text box
            rtbIDCode.Text = "" 'Clear the ID code text box
        End If

        ' Text that is empty, non-numeric or over 255 fails in CByte, and the handler runs.
        Types.RadioData.UserPrefs.EETot = CByte(rtbTXTimeOut.Text)



        'Start digital channel data write
        If Globals.NXDN_model = True And tempDigitalMode = True Then

            ' The NXDN branch needs tempDigitalMode. The DMR branch below runs whenever DMR_model
            ' is set.
            Globals.DigitalMode = tempDigitalMode 'Needed for other functions
            ' Index 0 is stored as 0, and any other index is stored as 2.
            If cmbNXDN_PS_Mode.SelectedIndex = 0 Then
                Types.RadioData.NXDNPrefs.NXDN_CD_Mode = CByte(cmbNXDN_PS_Mode.SelectedIndex)
            Else : Types.RadioData.NXDNPrefs.NXDN_CD_Mode = 2
            End If
            Types.RadioData.NXDNPrefs.RXRAN(SP) = CLng(rtbRXRAN.Text)
            Types.RadioData.NXDNPrefs.TXRAN(SP) = CLng(rtbTXRAN.Text)

            Types.RadioData.PQCinfo(SP).GroupCall = CBool(IIf(chkGroupCall.CheckState <> 0, True, False))
            If chkGroupCall.Checked = True Then
                If rtbRXGroupVoice.Text = "" Then
                    ' &H8000 marks no group. Entered values are offset by 32768, so 32770 is
                    ' stored as 2.
                    Types.RadioData.NXDNPrefs.RXGroupVoice(SP) = &H8000
                Else
                    Types.RadioData.NXDNPrefs.RXGroupVoice(SP) = CLng(CDbl(rtbRXGroupVoice.Text) - 32768)
                End If
            Else
                Types.RadioData.NXDNPrefs.RXGroupVoice(SP) = &H8000
            End If

            ' Index 0 stores call type 1 with DestID &H8000. Index 1 stores 4, and an empty DestID
            ' only shows a message, leaving the old value. Index 2 stores 1 and converts DestID
            ' without an empty check, so empty text goes to the handler.
            Select Case cmbCallType.SelectedIndex
                Case 0
                    Types.RadioData.NXDNPrefs.CallType(SP) = &H1
                    Types.RadioData.NXDNPrefs.DestID(SP) = &H8000
                Case 1
                    Types.RadioData.NXDNPrefs.CallType(SP) = &H4
                    If rtbDestID.Text = "" Then
                        MsgBox("The Destination ID.", MsgBoxStyle.OkOnly, "Table Number Error!")
                    Else : Types.RadioData.NXDNPrefs.DestID(SP) = CInt(CDbl(rtbDestID.Text) - 32768)
                    End If
                Case 2
                    Types.RadioData.NXDNPrefs.CallType(SP) = &H1
                    Types.RadioData.NXDNPrefs.DestID(SP) = CInt(CDbl(rtbDestID.Text) - 32768)
            End Select

            ' This overwrites the RXRAN written at 136 when the SQ index is 0 or 2, so it must
            ' come after it.
            Types.RadioData.NXDNPrefs.SQType(SP) = CByte(cmbSQType.SelectedIndex)
            'Clear RAN numbers when channel SQ is set to CSQ or Selcall Only
            If cmbSQType.SelectedIndex = 0 Or cmbSQType.SelectedIndex = 2 Then Types.RadioData.NXDNPrefs.RXRAN(SP) = 0

            Types.RadioData.PQCinfo(SP).AllCall = CBool(IIf(chkAllCall.CheckState <> 0, True, False))
            Types.RadioData.PQCinfo(SP).RingTone = CBool(IIf(chkRingToneEnable.CheckState <> 0, True, False))
            Types.RadioData.PQCinfo(SP).Xpond = CBool(IIf(chkTranspond.CheckState <> 0, True, False))


        ElseIf Globals.DMR_model = True Then
            Globals.DigitalMode = tempDigitalMode 'Needed for other functions
            ' Unlike NXDN, DMR IDs are stored as unsigned values with no 32768 offset.
            Types.RadioData.DMRPrefs.DestID(SP) = CUInt(rtbDMR_DestID.Text)
            Types.RadioData.DMRPrefs.RXColorCode(SP) = CByte(cmbRX_ColorCode.SelectedIndex)
            Types.RadioData.DMRPrefs.TXColorCode(SP) = CByte(cmbTX_ColorCode.SelectedIndex)

            Types.RadioData.PQCinfo(SP).GroupCall = CBool(IIf(chkDMR_GroupCall.CheckState <> 0, True, False))
            If chkDMR_GroupCall.Checked = True Then
                If rtbDMR_RXGroupVoice.Text = "" Then
                    ' 0 marks no group for DMR.
                    Types.RadioData.DMRPrefs.RXGroupVoice(SP) = 0UI
                Else
                    Types.RadioData.DMRPrefs.RXGroupVoice(SP) = CUInt(rtbDMR_RXGroupVoice.Text)
                End If
            Else
                Types.RadioData.DMRPrefs.RXGroupVoice(SP) = 0UI
            End If

            ' Indexes 0 and 1 both store 0, and every other index stores 1.
            Select Case cmbDMR_CallType.SelectedIndex
                Case 0
                    Types.RadioData.DMRPrefs.CallType(SP) = &H0
                Case 1
                    Types.RadioData.DMRPrefs.CallType(SP) = &H0
                Case Else
                    Types.RadioData.DMRPrefs.CallType(SP) = &H1
            End Select

            Types.RadioData.DMRPrefs.SQType(SP) = CByte(cmbDMR_SQType.SelectedIndex)
            'Clear the RX color code when channel SQ is set to CSQ or Selcall Only
            If cmbDMR_SQType.SelectedIndex = 0 Or cmbDMR_SQType.SelectedIndex = 2 Then Types.RadioData.DMRPrefs.RXColorCode(SP) = &H0

            Types.RadioData.PQCinfo(SP).AllCall = CBool(IIf(chkDMR_AllCall.CheckState <> 0, True, False))
            Types.RadioData.PQCinfo(SP).RingTone = CBool(IIf(chkDMR_RingToneEnable.CheckState <> 0, True, False))
            Types.RadioData.PQCinfo(SP).Xpond = CBool(IIf(chkDMR_Transpond.CheckState <> 0, True, False))

            Types.RadioData.DMRPrefs.SlotSelection(SP) = CByte(cmbSlotSelection.SelectedIndex)

            Types.RadioData.DMRPrefs.RepeaterMode(SP) = CBool(IIf(chkRepeaterMode.CheckState <> 0, True, False))

            ' TDMA mode is written only when DMR_TDMA is set, otherwise the stored value is left
            ' unchanged.
            If Globals.DMR_TDMA = True Then Types.RadioData.DMRPrefs.TDMA_Mode(SP) = CByte(cmbTDMAMode.SelectedIndex)
            Types.RadioData.DMRPrefs.SlotSelection(SP) = CByte(cmbSlotSelection.SelectedIndex)

        End If


        ' This keeps the normal path from falling into the handler, which would set the result to
        ' False.
        Exit Function

bye:
        CommitConvData = False
        ' Resumes after the statement that failed.
        Resume Next
    End Function

End Class
