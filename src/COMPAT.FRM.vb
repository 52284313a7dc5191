' Form for editing one conventional radio channel. EditConvChnlData fills the controls from
' RadioData for the chosen system and shows the form; CheckConvData later reads the controls back
' into packed bytes in Temp_RadioData. The shared loading flag is raised while code fills
' controls, so the Rx/Tx code handlers do not copy or reset values as if the user had changed
' them. freqset holds the frequency-table index from the last Enter or Leave and is restored when
' index 113 is picked. Index 0 of cmbRxFrqTable means manual frequency entry, and any other index
' n selects FreqTable entry n-1 with Tx equal to Rx.
Partial Friend Class frmConvChnl
	Inherits System.Windows.Forms.Form

	Friend WithEvents cmbSlotSelection As System.Windows.Forms.ComboBox
	Friend WithEvents rtbRepeaterAddress As System.Windows.Forms.RichTextBox
	Friend WithEvents lblRepeaterAddress As System.Windows.Forms.Label
	Friend WithEvents pnlTDMAMode As System.Windows.Forms.Panel
	Friend WithEvents cmbTDMAMode As System.Windows.Forms.ComboBox
	Friend WithEvents lblTDMAMode As System.Windows.Forms.Label
	Friend WithEvents pnlRepeater As System.Windows.Forms.Panel

	''' <summary>
	''' Default_Renamed is ByRef. If both Rx frequency bytes of the channel are zero, it is forced
	''' True even when the caller passed False, so the caller learns that defaults were applied
	''' instead of LoadConvData.
	''' </summary>
	Public Sub EditConvChnlData(ByRef WhichSystem As Short, ByRef Default_Renamed As Boolean)
		Dim anumax As Short
		Dim i As Short

		frmMain.pnlStatus.Visible = False
		SP = WhichSystem
		Text = " Radio Frequency "

		lblModel.Text = "Model:  " & ModelDescription
		lblCustID.Text = "Customer ID:  " & RadioData.UserPrefs.EECust

		' NXDN and DMR models get 16 squelch entries and others get 8. DMR labels run from -10 to
		' 5, and the others start at -2 (up to 13 or 5). The list index is what gets stored, not
		' the label.
		If NXDN_model Or DMR_model Then
			anumax = 16
		Else
			anumax = 8
		End If
		cmbSquelch.Items.Clear()
		For i = 0 To (anumax - 1)
			If DMR_model Then
				cmbSquelch.Items.Add(CStr(i - 10))
			Else
				cmbSquelch.Items.Add(CStr(i - 2))
			End If
		Next i
		If RadioData.ChanStruct(SP, 0) = 0 And RadioData.ChanStruct(SP, 1) = 0 Then Default_Renamed = True
		rbNarrow.Checked = True
		SetFrequencyTable()
		Show()
		If Not Default_Renamed Then
			loading = True
			LoadConvData()
			loading = False
		Else
			' Defaults are manual frequency entry, code index 44 on both lists, and squelch index
			' 2, which reads 0 on non-DMR models and -8 on DMR.
			cmbRxFrqTable.SelectedIndex = 0
			cmbRxScc.SelectedIndex = 44
			cmbTxScc.SelectedIndex = 44
			cmbSquelch.SelectedIndex = 2
		End If
		' loading is raised around the focus change so that any loading-aware handler fired by it
		' treats the change as a load.
		loading = True
		cmdDone.Focus()
		loading = False
	End Sub

	''' <summary>
	''' Shared by the three ANI option buttons. Late binding reads Checked and name from the sender,
	''' and only the button being checked acts. DTMF and Selcall ID each enable only their own text
	''' box and select its text; _OptANI_2 disables both boxes.
	''' </summary>
	Private Sub OptANI_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _OptANI_2.Click, OptIDCodeEn.Click, OptDTMFEn.Click
		If eventSender.Checked Then
			Select Case eventSender.name
				Case "OptDTMFEn"
					rtbIDCode.Enabled = False
					rtbDTMF.Enabled = True
					rtbDTMF.Focus()
					rtbDTMF.SelectionAlignment = HorizontalAlignment.Center
					rtbDTMF.SelectAll()
				Case "OptIDCodeEn"
					rtbIDCode.Enabled = True
					rtbDTMF.Enabled = False
					rtbIDCode.Focus()
					rtbIDCode.SelectionAlignment = HorizontalAlignment.Center
					rtbIDCode.SelectAll()
				Case "_OptANI_2"
					rtbIDCode.Enabled = False
					rtbDTMF.Enabled = False
			End Select
		End If
	End Sub

	''' <summary>
	''' freqset keeps the last accepted table index so the change handler can restore it after an
	''' invalid pick.
	''' </summary>
	Private Sub cmbRxFrqTable_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRxFrqTable.Enter
		freqset = cmbRxFrqTable.SelectedIndex
	End Sub
	Private Sub cmbRxFrqTable_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRxFrqTable.Leave
		freqset = cmbRxFrqTable.SelectedIndex
	End Sub
	''' <summary>
	''' Despite its name, this handles SelectedIndexChanged. Assigning SelectedIndex inside it
	''' re-enters it with the restored index.
	''' </summary>
	Private Sub cmbRxFrqTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRxFrqTable.SelectedIndexChanged
		If NXDN_model Then
			If cmbRxFrqTable.SelectedIndex <> 0 Then
				' Index 113 is refused and the previous index is restored. Otherwise entry n loads
				' FreqTable(n-1); for example, index 1 loads FreqTable(0).
				If cmbRxFrqTable.SelectedIndex = 113 Then
					MsgBox("Selected Table Frequency is not valid.", MsgBoxStyle.OkOnly, "Table Number Error!")
					cmbRxFrqTable.SelectedIndex = freqset
				Else
					rtbRxFreq.Text = FormatFreq(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1))
				End If
				rtbTxFreq.Text = rtbRxFreq.Text
				rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
				rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center
			End If
		ElseIf DMR_model Then
			If cmbRxFrqTable.SelectedIndex <> 0 Then
				If cmbRxFrqTable.SelectedIndex = 113 Then
					MsgBox("Selected Table Frequency is not valid.", MsgBoxStyle.OkOnly, "Table Number Error!")
					cmbRxFrqTable.SelectedIndex = freqset
				Else
					rtbRxFreq.Text = FormatFreq(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1))
				End If
				rtbTxFreq.Text = rtbRxFreq.Text
				rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
				rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center

				' Choosing a table channel turns the DMR repeater settings off.
				pnlDMR.Enabled = False
				chkRepeaterMode.CheckState = Windows.Forms.CheckState.Unchecked
				lblRepeaterAddress.Enabled = False
			Else
				' In manual mode the DMR panel is enabled only for split Rx/Tx frequencies, and
				' the repeater address label follows the repeater checkbox.
				If Val(rtbTxFreq.Text) <> Val(rtbRxFreq.Text) Then
					pnlDMR.Enabled = True
					If chkRepeaterMode.CheckState Then
						lblRepeaterAddress.Enabled = True
					Else
						lblRepeaterAddress.Enabled = False
					End If
				End If
			End If
		Else
			If cmbRxFrqTable.SelectedIndex <> 0 Then
				' Analog table channels allow no QC polarity inversion. Their bandwidth comes from
				' BWTable (True gives narrow) rather than from the user.
				chkQCEncodePol.CheckState = Windows.Forms.CheckState.Unchecked
				chkQCEncodePol.Enabled = False
				chkQCDecodePol.CheckState = Windows.Forms.CheckState.Unchecked
				chkQCDecodePol.Enabled = False
				If cmbRxFrqTable.SelectedIndex = 113 Then
					MsgBox("Selected Table Frequency is not valid.", MsgBoxStyle.OkOnly, "Table Number Error!")
					cmbRxFrqTable.SelectedIndex = freqset
					' Exit Sub skips the trailing alignment; the re-entered call for the restored
					' index performs it instead.
					Exit Sub
				Else
					rtbRxFreq.Text = FormatFreq(RadioData.FreqTable(cmbRxFrqTable.SelectedIndex - 1))
				End If
				rtbTxFreq.Text = rtbRxFreq.Text
				rbNarrow.Enabled = False
				rbWideband.Enabled = False
				' Tx code is copied from Rx, so cmbTxScc's handler leaves the table index alone
				' because the two codes now match.
				cmbTxScc.SelectedIndex = cmbRxScc.SelectedIndex
				If RadioData.BWTable(cmbRxFrqTable.SelectedIndex - 1) Then
					rbNarrow.Checked = True
				Else
					rbWideband.Checked = True
				End If
			Else
				' In manual mode, WidebandEn unlocks wide and narrow, MURS sends the list back to
				' freqset, and otherwise only narrow is allowed.
				If WidebandEn = True Then
					rbWideband.Enabled = True
					rbNarrow.Enabled = True
					rbDigitalNarrow.Enabled = False
					rbSuperNarrow.Enabled = False
				ElseIf MURS = True Then
					cmbRxFrqTable.SelectedIndex = freqset
				Else
					rbDigitalNarrow.Enabled = False
					rbSuperNarrow.Enabled = False
					rbNarrow.Enabled = False
					rbNarrow.Checked = True
				End If

				' Indexes above 51 are DQC codes, and only these allow polarity inversion.
				If cmbRxScc.SelectedIndex > 51 Then
					chkQCDecodePol.Enabled = True
				Else
					chkQCDecodePol.Enabled = False
				End If
				If cmbTxScc.SelectedIndex > 51 Then
					chkQCEncodePol.Enabled = True
				Else
					chkQCEncodePol.Enabled = False
				End If
			End If
		End If
		rtbRxFreq.SelectionAlignment = HorizontalAlignment.Center
		rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center
	End Sub

	Private Sub cmbRxScc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbRxScc.SelectedIndexChanged
		' Tx follows Rx only on user changes; during loading both lists are set independently.
		If Not loading Then cmbTxScc.SelectedIndex = cmbRxScc.SelectedIndex
		' Polarity is offered only for a DQC code on a manual frequency. Label12 is shown for
		' non-DQC codes and left unchanged for a DQC code on a table channel.
		If cmbRxScc.SelectedIndex > 51 Then
			If cmbRxFrqTable.SelectedIndex <> 0 Then
				chkQCDecodePol.CheckState = Windows.Forms.CheckState.Unchecked
				chkQCDecodePol.Enabled = False
			Else
				chkQCDecodePol.Enabled = True
				Label12.Visible = False
			End If
		Else
			chkQCDecodePol.CheckState = Windows.Forms.CheckState.Unchecked
			chkQCDecodePol.Enabled = False
			Label12.Visible = True
		End If
	End Sub
	Private Sub cmbTxScc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTxScc.SelectedIndexChanged
		' A Tx code that differs from Rx cannot stay on a table channel, so the list drops to
		' manual entry. That assignment re-runs cmbRxFrqTable's handler for index 0.
		If Not loading And cmbRxFrqTable.SelectedIndex <> 0 And cmbTxScc.SelectedIndex <> cmbRxScc.SelectedIndex Then
			cmbRxFrqTable.SelectedIndex = 0
		End If

		If cmbTxScc.SelectedIndex > 51 Then
			If cmbRxFrqTable.SelectedIndex <> 0 Then
				chkQCEncodePol.CheckState = Windows.Forms.CheckState.Unchecked
				chkQCEncodePol.Enabled = False
			Else
				chkQCEncodePol.Enabled = True
				Label13.Visible = False
			End If
		Else
			chkQCEncodePol.CheckState = Windows.Forms.CheckState.Unchecked
			chkQCEncodePol.Enabled = False
			Label13.Visible = True
		End If
	End Sub
	''' <summary>
	''' Returns True only when every check passes. A validation failure sets msgtext, focuses the
	''' offending box and exits with False. All bytes go to row SP of Temp_RadioData, and SP is
	''' reset to 0 here.
	''' </summary>
	Public Function CheckConvData() As Boolean
		Dim b As Short
		Dim c As Integer

		' Initialize structure
		Temp_RadioData.Initialize()

		On Error GoTo Err_Renamed
		CheckConvData = False
		SP = 0
		' Reset
		msgtext = "Error saving form data..."
		' A simplex manual frequency with no polarity inversion is looked up in the frequency
		' table so it is saved as a table channel. CAN models skip this lookup unless wideband is
		' chosen.
		If cmbRxFrqTable.SelectedIndex = 0 Then
			If rtbRxFreq.Text = rtbTxFreq.Text Then
				If Not chkQCDecodePol.Checked And Not chkQCEncodePol.Checked Then
					If Not rbWideband.Checked Then
						If CAN = True Then
							GoTo LookupTableSet
						End If
					End If
					' on single channel, look for freq in freq table and set rx table to match
					If VHFmodel Then
						For b = 0 To VHF_Freq_Table.Count - 1
							If Val(rtbTxFreq.Text) = RadioData.FreqTable(b) Then
								Exit For
							End If
						Next b
					Else
						For b = 0 To UHF_Freq_Table.Count - 1
							If Val(rtbTxFreq.Text) = RadioData.FreqTable(b) Then
								Exit For
							End If
						Next b
					End If
					' After a match, b is the table position, so b+1 is its list index; if nothing
					' matches, b ends at Count. Setting the index runs cmbRxFrqTable's handler,
					' which reloads the frequency text and bandwidth from the table.
					cmbRxFrqTable.SelectedIndex = b + 1
				End If
			End If
		End If
LookupTableSet:
		If cmbRxFrqTable.SelectedIndex <> 0 Then
			If VHFmodel Then
				' The 4-digit table value is split into two digit pairs, each passed through
				' BinToBcd; for example, 1234 gives 12 for byte 0 and 34 for byte 1. Tx bytes 2
				' and 3 copy these.
				Temp_RadioData.ChanStruct(SP, 0) = BinToBcd(CByte(Strings.Left(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
				Temp_RadioData.ChanStruct(SP, 1) = BinToBcd(CByte(Strings.Right(Format(VHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
			Else
				Temp_RadioData.ChanStruct(SP, 0) = BinToBcd(CByte(Strings.Left(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
				Temp_RadioData.ChanStruct(SP, 1) = BinToBcd(CByte(Strings.Right(Format(UHF_Freq_Table(cmbRxFrqTable.SelectedIndex - 1), "0000"), 2)))
			End If

			Temp_RadioData.ChanStruct(SP, 2) = Temp_RadioData.ChanStruct(SP, 0)
			Temp_RadioData.ChanStruct(SP, 3) = Temp_RadioData.ChanStruct(SP, 1)
		Else
			' Manual frequencies are stored as the high and low bytes of strToFreq. For example,
			' 4660 (&H1234) gives 4660/256 = 18.2, truncated to &H12, and 4660 And &HFF gives
			' &H34.
			Temp_RadioData.ChanStruct(SP, 0) = (Fix(strToFreq((rtbRxFreq.Text)) / 256#) And &HFF)
			Temp_RadioData.ChanStruct(SP, 1) = (strToFreq((rtbRxFreq.Text)) And &HFF)
			Temp_RadioData.ChanStruct(SP, 2) = (Fix(strToFreq((rtbTxFreq.Text)) / 256#) And &HFF)
			Temp_RadioData.ChanStruct(SP, 3) = (strToFreq((rtbTxFreq.Text)) And &HFF)
		End If
		' For the Rx code, DQC indexes store DQCCodeFromIndex's value as two bytes. Other indexes
		' store 0 in byte 4 and the index through BinToBcd in byte 5. Bit &H40 of byte 4 marks
		' inverted decode polarity.
		c = cmbRxScc.SelectedIndex
		If c > 51 Then
			c = DQCCodeFromIndex(CShort(c))
			Temp_RadioData.ChanStruct(SP, 4) = (Fix(c / 256#) And &HFF)
			Temp_RadioData.ChanStruct(SP, 5) = (c And &HFF)
		Else
			Temp_RadioData.ChanStruct(SP, 4) = 0
			Temp_RadioData.ChanStruct(SP, 5) = BinToBcd(CByte(c))
		End If
		If chkQCDecodePol.CheckState = Windows.Forms.CheckState.Checked Then Temp_RadioData.ChanStruct(SP, 4) = Temp_RadioData.ChanStruct(SP, 4) Or &H40

		' The Tx code uses bytes 6 and 7 the same way. Byte 6 later also receives the ANI flags
		' &H20 or &H30.
		c = cmbTxScc.SelectedIndex
		If c > 51 Then
			c = DQCCodeFromIndex(CShort(c))
			Temp_RadioData.ChanStruct(SP, 6) = (Fix(c / 256#) And &HFF)
			Temp_RadioData.ChanStruct(SP, 7) = (c And &HFF)
		Else
			Temp_RadioData.ChanStruct(SP, 6) = 0
			Temp_RadioData.ChanStruct(SP, 7) = BinToBcd(CByte(c))
		End If
		If chkQCEncodePol.CheckState = Windows.Forms.CheckState.Checked Then Temp_RadioData.ChanStruct(SP, 6) = Temp_RadioData.ChanStruct(SP, 6) Or &H40

		' Byte 8 is a flag byte: &H02 is Tx companding, &H20 is high power, and the top two bits
		' hold the bandwidth.
		Temp_RadioData.ChanStruct(SP, 8) = 0
		If chkTxCompanding.CheckState = Windows.Forms.CheckState.Checked Then Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H2

		If optHiPwr.Checked Then Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H20

		' Bandwidth bits are written only for manual frequencies or NXDN models: &HC0 for digital
		' narrow, &H80 for wideband, &H40 for super narrow and none for narrow. Digital narrow and
		' super narrow also clear InbandSignal.
		If cmbRxFrqTable.SelectedIndex = 0 Or NXDN_model Then
			If rbDigitalNarrow.Checked Then
				Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &HC0
				Temp_RadioData.UserPrefs.InbandSignal = 0
			ElseIf rbWideband.Checked Then
				Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H80
			ElseIf rbSuperNarrow.Checked Then
				Temp_RadioData.ChanStruct(SP, 8) = Temp_RadioData.ChanStruct(SP, 8) Or &H40
				Temp_RadioData.UserPrefs.InbandSignal = 0
			End If
		End If
		' Squelch is saved as the list index; for example, index 2 is saved for a label of 0 on
		' non-DMR models.
		Temp_RadioData.ChanStruct(SP, 9) = CByte(cmbSquelch.SelectedIndex)

		' Only the selected ANI kind is kept: the other text box is cleared, and IDCodeLen is
		' zeroed in every branch. An empty box saves no digits without error, while 1 or 2
		' characters fail validation.
		If OptDTMFEn.Checked Then
			If rtbDTMF.Text = "" Then
				Temp_RadioData.ANIList(SP).NumDigits = 0
			ElseIf Len(rtbDTMF.Text) >= 3 And Len(rtbDTMF.Text) <> 0 Then
				Temp_RadioData.ChanStruct(SP, 6) = Temp_RadioData.ChanStruct(SP, 6) Or &H20
				Temp_RadioData.ANIList(SP).NumDigits = CByte(Len(rtbDTMF.Text))
				For b = 0 To Len(rtbDTMF.Text) - 1
					' Each DTMF character becomes its zero-based position in the key string: '5'
					' gives 5, '*' gives 10, '#' gives 11 and 'D' gives 15. A character not in the
					' string makes InStr return 0, and CByte(-1) then raises an error.
					Temp_RadioData.ANIList(SP).ANIData(b) = CByte(InStr("0123456789*#ABCD", Mid(rtbDTMF.Text, b + 1, 1)) - 1)
				Next b
			Else
				msgtext = "Error saving form data...DTMF ANI String must have 3 to 7 characters."
				rtbDTMF.Focus()
				Exit Function
			End If
			Temp_RadioData.IDCodeTable.IDCodeLen = 0
			rtbIDCode.Text = ""
		ElseIf OptIDCodeEn.Checked Then
			If rtbIDCode.Text = "" Then
				Temp_RadioData.ANIList(SP).NumDigits = 0
			ElseIf Len(rtbIDCode.Text) >= 3 And Len(rtbIDCode.Text) <> 0 Then
				' &H30 marks a Selcall ID and &H20 alone marks DTMF; both are ORed into the Tx
				' code's high byte.
				Temp_RadioData.ChanStruct(SP, 6) = Temp_RadioData.ChanStruct(SP, 6) Or &H30
				Temp_RadioData.ANIList(SP).NumDigits = CByte(Len(rtbIDCode.Text))
				For b = 1 To Len(rtbIDCode.Text)
					Temp_RadioData.ANIList(SP).ANIData(b - 1) = CByte(hex2num(Mid(rtbIDCode.Text, b, 1)))
				Next b
			Else
				msgtext = "Error saving form data...Selcall ID Code must have 3 to 7 characters."
				rtbIDCode.Focus()
				Exit Function
			End If
			Temp_RadioData.IDCodeTable.IDCodeLen = 0
			rtbDTMF.Text = ""
		Else
			Temp_RadioData.ANIList(SP).NumDigits = 0
			Temp_RadioData.IDCodeTable.IDCodeLen = 0
			rtbDTMF.Text = ""
			rtbIDCode.Text = ""
		End If
		' Non-numeric text, or a value that rounds outside 0 to 255, raises an error in CByte.
		Temp_RadioData.UserPrefs.EETot = CByte(rtbTXTimeOut.Text)

		' DigitalMode takes the working value tempDigitalMode whether or not the NXDN block below
		' runs.
		DigitalMode = tempDigitalMode

		If NXDN_model And tempDigitalMode = True Then
			DigitalMode = tempDigitalMode
			' CD mode is 0 for list index 0 and 2 for any other index.
			If cmbNXDN_PS_Mode.SelectedIndex = 0 Then
				Temp_RadioData.NXDNPrefs.NXDN_CD_Mode = cmbNXDN_PS_Mode.SelectedIndex
			Else
				Temp_RadioData.NXDNPrefs.NXDN_CD_Mode = &H2S
			End If

			Temp_RadioData.NXDNPrefs.RXRAN(SP) = CLng(rtbRXRAN.Text)
			Temp_RadioData.NXDNPrefs.TXRAN(SP) = CLng(rtbTXRAN.Text)

			Temp_RadioData.PQCinfo(SP).GroupCall = IIf(chkGroupCall.CheckState, True, False)
			If chkGroupCall.Checked Then
				If rtbRXGroupVoice.Text = "" Then
					msgtext = "The RX Group Call cannot be left blank."
					rtbRXGroupVoice.Focus()
					Exit Function
				Else
					' Group and destination IDs are stored offset by -32768. An entered 1 becomes
					' -32767, and an unchecked group call stores -32768, the same as an entered 0.
					Temp_RadioData.NXDNPrefs.RXGroupVoice(SP) = CLng(CDbl(rtbRXGroupVoice.Text) - 32768)
				End If
			Else
				Temp_RadioData.NXDNPrefs.RXGroupVoice(SP) = -32768
			End If

			' Index 0 gives call type 1 with destination -32768. Index 1 gives type 4 with the
			' entered ID. Index 2 gives type 1 and leaves DestID unwritten.
			If cmbCallType.SelectedIndex = 0 Then
				Temp_RadioData.NXDNPrefs.CallType(SP) = 1
				Temp_RadioData.NXDNPrefs.DestID(SP) = -32768
			ElseIf cmbCallType.SelectedIndex = 1 Then
				Temp_RadioData.NXDNPrefs.CallType(SP) = 4
				If rtbDestID.Text = "" Then
					msgtext = "The Destination ID cannot be left blank."
					rtbDestID.Focus()
					Exit Function
				Else
					Temp_RadioData.NXDNPrefs.DestID(SP) = CInt(CDbl(rtbDestID.Text) - 32768)
				End If
			ElseIf cmbCallType.SelectedIndex = 2 Then
				Temp_RadioData.NXDNPrefs.CallType(SP) = 1
			End If
			Temp_RadioData.NXDNPrefs.SQType(SP) = cmbSQType.SelectedIndex
			' Squelch types 0 and 2 overwrite the RAN saved above with 0, so this step must stay
			' after the RXRAN assignment.
			If cmbSQType.SelectedIndex = 0 Or cmbSQType.SelectedIndex = 2 Then
				Temp_RadioData.NXDNPrefs.RXRAN(SP) = 0
			End If

			' IIf on CheckState treats any non-zero state, including Indeterminate, as True.
			Temp_RadioData.PQCinfo(SP).AllCall = IIf(chkAllCall.CheckState, True, False)
			Temp_RadioData.PQCinfo(SP).RingTone = IIf(chkRingToneEnable.CheckState, True, False)
			Temp_RadioData.PQCinfo(SP).Xpond = IIf(chkTranspond.CheckState, True, False)
		End If
		Return True

' Any runtime error, such as CByte or CLng on bad text, lands here. Resume Next continues at the
' statement after the one that failed, so the remaining fields are still processed.
Err_Renamed:
		CheckConvData = False
		Resume Next
	End Function
End Class
