' Copies the advanced-options form into Temp_RadioData, with per-slot data stored at index SP, and
' returns True only if every step finishes. CheckForm must pass first. Then come the gate relay
' and listen-in settings, the guard-mode bits and the paging flag. After that exactly one branch
' runs: digital IDs and flags, analog in-band signalling (2-tone, DTMF or Selcall), or clearing
' InbandSignal. Values written before an early False return stay in Temp_RadioData, and msgtext,
' msgtitle and rtn are left set so code outside this method can read them.
Option Strict Off
Option Explicit On
Partial Friend Class frmAdvancedOpt
	Inherits System.Windows.Forms.Form
	Function CommitPQCFormData() As Boolean
		' succeed stays False until the last step, so every early Return reports failure.
		Dim succeed As Boolean = False
		' These defaults are kept only if no DTMF or Selcall prompt replaces them later in the
		' method.
		msgtext = "Error saving form data.."
		msgtitle = "Form System Error"
		' A failed CheckForm returns before anything is written to Temp_RadioData.
		If Not CheckForm Then
			Return succeed
		End If
		' Option Strict Off lets the text convert implicitly to whatever type GateRelayDuration
		' has.
		Temp_RadioData.UserPrefs.GateRelayDuration = rtbRelayCloseTime.Text
		If ChkListenIn.CheckState = System.Windows.Forms.CheckState.Checked Then
			Temp_RadioData.UserPrefs.ListenIn = True
		Else
			Temp_RadioData.UserPrefs.ListenIn = False
		End If
		' Only the exact text "0" is replaced, so a zero listen-in time is stored as 5 and the box
		' shows 5 centred; text such as "00" is stored as typed.
		If rtbListenInTime.Text = "0" Then
			rtbListenInTime.Text = 5
			rtbListenInTime.SelectionAlignment = HorizontalAlignment.Center
		End If
		Temp_RadioData.UserPrefs.ListenInTime = rtbListenInTime.Text
		' Each guard-mode option sets smode0, smode1 and smode2 as bits 0, 1 and 2 of SMODE. For
		' example, _optGuardMode_4 sets bits 1,0,1, giving 1 + 4 = 5. No option here produces
		' SMODE 1.
		If _optGuardMode_0.Checked = True Then
			Temp_RadioData.UserPrefs.smode0 = False
			Temp_RadioData.UserPrefs.smode1 = False
			Temp_RadioData.UserPrefs.smode2 = False
			Temp_RadioData.UserPrefs.SMODE = 0
		ElseIf rbSw_On_Called.Checked = True Then
			Temp_RadioData.UserPrefs.smode0 = False
			Temp_RadioData.UserPrefs.smode1 = True
			Temp_RadioData.UserPrefs.smode2 = False
			Temp_RadioData.UserPrefs.SMODE = 2
		ElseIf _optGuardMode_2.Checked = True Then
			Temp_RadioData.UserPrefs.smode0 = True
			Temp_RadioData.UserPrefs.smode1 = True
			Temp_RadioData.UserPrefs.smode2 = False
			Temp_RadioData.UserPrefs.SMODE = 3
		ElseIf _optGuardMode_3.Checked = True Then
			Temp_RadioData.UserPrefs.smode0 = False
			Temp_RadioData.UserPrefs.smode1 = False
			Temp_RadioData.UserPrefs.smode2 = True
			Temp_RadioData.UserPrefs.SMODE = 4
		ElseIf _optGuardMode_4.Checked = True Then
			Temp_RadioData.UserPrefs.smode0 = True
			Temp_RadioData.UserPrefs.smode1 = False
			Temp_RadioData.UserPrefs.smode2 = True
			Temp_RadioData.UserPrefs.SMODE = 5
		ElseIf _optGuardMode_5.Checked = True Then
			Temp_RadioData.UserPrefs.smode0 = False
			Temp_RadioData.UserPrefs.smode1 = True
			Temp_RadioData.UserPrefs.smode2 = True
			Temp_RadioData.UserPrefs.SMODE = 6
		ElseIf _optGuardMode_6.Checked = True Then
			Temp_RadioData.UserPrefs.smode0 = True
			Temp_RadioData.UserPrefs.smode1 = True
			Temp_RadioData.UserPrefs.smode2 = True
			Temp_RadioData.UserPrefs.SMODE = 7
		Else
			' With no guard option checked, the three bits are cleared but SMODE keeps its
			' previous value, which still feeds the SMODE > 3 test below.
			Temp_RadioData.UserPrefs.smode0 = False
			Temp_RadioData.UserPrefs.smode1 = False
			Temp_RadioData.UserPrefs.smode2 = False
		End If
		'PQC commit enable,disable
		Temp_RadioData.UserPrefs.Paging = IIf(chkPQC.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
		' Digital mode takes priority. When it is set, the analog signalling settings and
		' InbandSignal are not written in this call.
		If DigitalMode Then
			'conditionally remove focus from text boxes
			If rtbDigitalPrimary.Focused Then
				' rtb_Leave is called on a box that still has focus before its text is read.
				rtb_Leave(rtbDigitalPrimary, New System.EventArgs())
			End If
			If rtbDigitalSecondary.Focused Then
				rtb_Leave(rtbDigitalSecondary, New System.EventArgs())
			End If
			'write digital info from form to Temp_RadioData
			If DMR_model Then
				' For DMR, a blank ID is stored as 0 and any other text is stored as entered,
				' converted implicitly.
				If rtbDigitalPrimary.Text = "" Then
					Temp_RadioData.DMRPrefs.DigitalPrimary(SP) = 0
				Else
					Temp_RadioData.DMRPrefs.DigitalPrimary(SP) = rtbDigitalPrimary.Text
				End If
				If rtbDigitalSecondary.Text = "" Then
					Temp_RadioData.DMRPrefs.DigitalSecondary(SP) = 0
				Else
					Temp_RadioData.DMRPrefs.DigitalSecondary(SP) = rtbDigitalSecondary.Text
				End If
			Else
				' For NXDN, the stored value is the entered number minus 32768, so 100 stores
				' -32668 and 32768 stores 0. A blank ID stores -32768, the same as entering 0.
				If rtbDigitalPrimary.Text = "" Then
					Temp_RadioData.NXDNPrefs.DigitalPrimary(SP) = -32768
				Else
					Temp_RadioData.NXDNPrefs.DigitalPrimary(SP) = rtbDigitalPrimary.Text - 32768
				End If
				If rtbDigitalSecondary.Text = "" Then
					Temp_RadioData.NXDNPrefs.DigitalSecondary(SP) = -32768
				Else
					Temp_RadioData.NXDNPrefs.DigitalSecondary(SP) = rtbDigitalSecondary.Text - 32768
				End If
			End If

			' Flags on a hidden panel are forced False, so they never carry earlier True values
			' into the saved data.
			If pnlDigitalPrimary.Visible Then
				Temp_RadioData.PQCinfo(SP).NXDN_RingTone = IIf(chkDigPriRingToneEnable.CheckState <> 0, True, False)
				Temp_RadioData.PQCinfo(SP).NXDN_Xpond = IIf(chkDigPriTranspond.CheckState <> 0, True, False)
			Else
				Temp_RadioData.PQCinfo(SP).NXDN_RingTone = False
				Temp_RadioData.PQCinfo(SP).NXDN_Xpond = False
			End If
			' The secondary digital flags share RingToneEn and TranspondTurnOff with the analog
			' secondary settings written in the branches below.
			If pnlDigitalSecondary.Visible Then
				Temp_RadioData.PQCinfo(SP).RingToneEn = IIf(chkDigSecRingToneEnable.CheckState <> 0, True, False)
				Temp_RadioData.PQCinfo(SP).TranspondTurnOff = IIf(chkDigSecTranspond.CheckState <> 0, True, False)
			Else
				Temp_RadioData.PQCinfo(SP).RingToneEn = False
				Temp_RadioData.PQCinfo(SP).TranspondTurnOff = False
			End If
		ElseIf Temp_RadioData.UserPrefs.SMODE > 3 Or Temp_RadioData.UserPrefs.ListenIn Or Temp_RadioData.UserPrefs.Paging Then
			'below is to be bypassed when digital is supported
			If rb2Tone.Checked = True Then
				'2-tone
				Temp_RadioData.UserPrefs.InbandSignal = 16
				'conditionally remove focus from text boxes
				If rtbEncode1stTone.Focused Then
					' Each focused encode or decode box goes through rtb_Leave before the tone and
					' duration texts below are read.
					rtb_Leave(rtbEncode1stTone, New System.EventArgs())
				End If
				If rtbEncode1stDur.Focused Then
					rtb_Leave(rtbEncode1stDur, New System.EventArgs())
				End If
				If rtbEncode2ndTone.Focused Then
					rtb_Leave(rtbEncode2ndTone, New System.EventArgs())
				End If
				If rtbEncode2ndDur.Focused Then
					rtb_Leave(rtbEncode2ndDur, New System.EventArgs())
				End If
				If rtbEncodeAllCallTone.Focused Then
					rtb_Leave(rtbEncodeAllCallTone, New System.EventArgs())
				End If
				If rtbEncodeAllCallDur.Focused Then
					rtb_Leave(rtbEncodeAllCallDur, New System.EventArgs())
				End If
				If rtbDecode1stTone.Focused Then
					rtb_Leave(rtbDecode1stTone, New System.EventArgs())
				End If
				If rtbDecode1stDur.Focused Then
					rtb_Leave(rtbDecode1stDur, New System.EventArgs())
				End If
				If rtbDecode2ndTone.Focused Then
					rtb_Leave(rtbDecode2ndTone, New System.EventArgs())
				End If
				If rtbDecode2ndDur.Focused Then
					rtb_Leave(rtbDecode2ndDur, New System.EventArgs())
				End If
				'write 2-tone info from form to Temp_RadioData
				If Val(rtbEncodeAllCallTone.Text) <> 0 Then
					' The tone is stored as 3000000 divided by the entered value. For example,
					' 1000 stores 3000 and 1500 stores 2000. The test passes only for a nonzero
					' value, so blank text is skipped too.
					Temp_RadioData.PQCinfo(SP).ToneAll = 3000000 / rtbEncodeAllCallTone.Text
				End If
				' A blank duration leaves the stored value unchanged. Otherwise seconds are
				' multiplied by 32 and capped at 7.96: 2.5 stores 80, and 9 stores 7.96 × 32 =
				' 254.72 before conversion to the field's type. CDbl raises an exception on
				' non-numeric text, and nothing in this method catches it.
				If rtbEncodeAllCallDur.Text <> "" Then
					If CDbl(rtbEncodeAllCallDur.Text) > 7.96 Then
						Temp_RadioData.PQCinfo(SP).DurationAll = "7.96" * CSng(32)
					Else
						Temp_RadioData.PQCinfo(SP).DurationAll = rtbEncodeAllCallDur.Text * CDbl(32) 'calculation borrowed from frmRadioInfo
					End If
				End If
				' Like the All Call tone, this tone is only written when Val is nonzero. A blank
				' or zero entry leaves the previous Tone1 in place.
				If Val(rtbEncode1stTone.Text) <> 0 Then
					' As with All Call, 3000000 / 1000 stores 3000.
					Temp_RadioData.PQCinfo(SP).Tone1 = 3000000 / rtbEncode1stTone.Text
				End If
				' Same blank-skip and 7.96-second cap as the All Call duration.
				If rtbEncode1stDur.Text <> "" Then
					If CDbl(rtbEncode1stDur.Text) > 7.96 Then
						Temp_RadioData.PQCinfo(SP).Duration1 = "7.96" * CSng(32)
					Else
						Temp_RadioData.PQCinfo(SP).Duration1 = rtbEncode1stDur.Text * CDbl(32) 'calculation borrowed from frmRadioInfo
					End If
				End If
				' A zero or blank second tone keeps the previous Tone2.
				If Val(rtbEncode2ndTone.Text) <> 0 Then
					Temp_RadioData.PQCinfo(SP).Tone2 = 3000000 / rtbEncode2ndTone.Text
				End If
				' Same blank-skip and 7.96-second cap, applied to the second encode duration.
				If rtbEncode2ndDur.Text <> "" Then
					If CDbl(rtbEncode2ndDur.Text) > 7.96 Then
						Temp_RadioData.PQCinfo(SP).Duration2 = "7.96" * CSng(32)
					Else
						Temp_RadioData.PQCinfo(SP).Duration2 = rtbEncode2ndDur.Text * CDbl(32) 'calculation borrowed from frmRadioInfo
					End If
				End If
				' In 2-tone mode, GroupCall and AllCall come straight from their check boxes. The
				' DTMF and Selcall branches set them only when a code is also entered.
				Temp_RadioData.PQCinfo(SP).GroupCall = IIf(chkGroupCall.CheckState <> 0, True, False)
				'Option Monitor Trip.  Since this is 2-Tone & frequently used in Sw Start Data, it is included in Paging Group
				Temp_RadioData.PQCinfo(SP).MonTrip = IIf(chkMonTrip.CheckState <> 0, True, False)
				Temp_RadioData.PQCinfo(SP).AllCall = IIf(chkAllCall.CheckState <> 0, True, False)
				Temp_RadioData.PQCinfo(SP).RingTone = IIf(chkRingToneEnable.CheckState <> 0, True, False)
				Temp_RadioData.PQCinfo(SP).Xpond = IIf(chkTranspond.CheckState <> 0, True, False)
				' Passing CheckState straight to IIf converts it to Boolean. Unchecked (0) gives
				' False, while Checked and Indeterminate give True, matching the <> 0 tests above.
				Temp_RadioData.PQCinfo(SP).Decod_w_Subtone = IIf(ChkDecod_w_Subtone.CheckState, True, False)
				' SelectedIndex is -1 when nothing is selected. Assigning -1 to a Byte overflows
				' and raises the exception this block catches.
				Try
					Dim i As Byte = cmbTwoToneTable.SelectedIndex
				Catch ex As Exception
					' The handler warns, sets rtn to None, selects index 1 and returns False. The
					' user then has to commit again to save.
					MsgBox(lblflpPrimary.Text & " 2-tone table not selected. Table is being set to 1.", MsgBoxStyle.Exclamation, lblflpPrimary.Text & "Error")
					succeed = False
					rtn = DialogResult.None
					cmbTwoToneTable.SelectedIndex = 1
					Return succeed
				End Try
				' This is reached only when the index fits a Byte, so 0 to 255.
				Temp_RadioData.PQCinfo(SP).DecodeTableNumber = cmbTwoToneTable.SelectedIndex
				' Same Byte-overflow check, applied to the secondary table list.
				Try
					Dim i As Byte = cmbIDCode2.SelectedIndex
				Catch ex As Exception
					' As for the primary table, the handler selects index 1 and returns False.
					MsgBox(lblflpSecondary.Text & " 2-tone table not selected. Table is being set to 1.", MsgBoxStyle.Exclamation, lblflpSecondary.Text & "Error")
					succeed = False
					rtn = DialogResult.None
					cmbIDCode2.SelectedIndex = 1
					Return succeed
				End Try
				' The secondary tones and durations are written only when table index 0 is
				' selected. For any other index they keep their earlier values, while
				' Sec_DecodeTableNumber below still records the chosen index.
				If cmbIDCode2.SelectedIndex = 0 Then
					If Val(rtbDecode1stTone.Text) <> 0 Then
						' Uses the same 3000000 / value conversion, skipped when Val gives 0.
						Temp_RadioData.PQCinfo(SP).Sec_Tone1 = 3000000 / rtbDecode1stTone.Text
					End If
					If rtbDecode1stDur.Text <> "" Then
						If CDbl(rtbDecode1stDur.Text) > 7.96 Then
							Temp_RadioData.PQCinfo(SP).Sec_Duration1 = "7.96" * CSng(32)
						Else
							Temp_RadioData.PQCinfo(SP).Sec_Duration1 = rtbDecode1stDur.Text * CDbl(32) 'calculation borrowed from frmRadioInfo
						End If
					End If
					If Val(rtbDecode2ndTone.Text) <> 0 Then
						Temp_RadioData.PQCinfo(SP).Sec_Tone2 = 3000000 / rtbDecode2ndTone.Text
					End If
					If rtbDecode2ndDur.Text <> "" Then
						If CDbl(rtbDecode2ndDur.Text) > 7.96 Then
							Temp_RadioData.PQCinfo(SP).Sec_Duration2 = "7.96" * CSng(32)
						Else
							Temp_RadioData.PQCinfo(SP).Sec_Duration2 = rtbDecode2ndDur.Text * CDbl(32) 'calculation borrowed from frmRadioInfo
						End If
					End If
				End If
				' The secondary flags are written whatever table index is selected.
				Temp_RadioData.PQCinfo(SP).RingToneEn = IIf(ChkRingToneEn.CheckState, True, False)
				Temp_RadioData.PQCinfo(SP).TranspondTurnOff = IIf(ChkTranspondTurnOff.CheckState, True, False)
				Temp_RadioData.PQCinfo(SP).Decod_w_SubtoneTurnOff = IIf(ChkDecod_w_SubtoneTurnOff.CheckState, True, False)
				Temp_RadioData.PQCinfo(SP).Sec_DecodeTableNumber = cmbIDCode2.SelectedIndex
			ElseIf rbDTMF.Checked = True Then
				'DTMF
				'conditionally remove focus from text boxes
				If rtbPriUnit.Focused Then
					' Each focused code box goes through rtb_Leave before its text is read.
					rtb_Leave(rtbPriUnit, New System.EventArgs())
				End If
				If rtbGrpCall.Focused Then
					rtb_Leave(rtbGrpCall, New System.EventArgs())
				End If
				If rtbAllCall.Focused Then
					rtb_Leave(rtbAllCall, New System.EventArgs())
				End If
				If rtbSecUnit.Focused Then
					rtb_Leave(rtbSecUnit, New System.EventArgs())
				End If
				'write DTMF info from form to Temp_RadioData
				'Store DTMF Primary Track Under PQC.
				'Option to Decode w/Subtone is in the PQC section on SDM10/15/30
				Temp_RadioData.PQCinfo(SP).MonTrip = IIf(chkMonTrip.CheckState, True, False)
				Temp_RadioData.PQCinfo(SP).RingTone = IIf(chkRingToneEnable.CheckState, True, False)
				Temp_RadioData.PQCinfo(SP).Xpond = IIf(chkTranspond.CheckState, True, False)
				Temp_RadioData.PQCinfo(SP).Decod_w_Subtone = IIf(ChkDecod_w_Subtone.CheckState, True, False)
				Temp_RadioData.PQCinfo(SP).DecodeNoDeEmphsis = IIf(chkDecodeNoDeEmphisis.CheckState, True, False)
				' Codes are read only from a visible panel. A hidden panel leaves its ANIList
				' digits untouched.
				If flpPrimary.Visible Then
					If rtbPriUnit.Text = "" Then
						msgtext = "DTMF Unit code was left blank. "
						msgtitle = "DTMF Form Error"
						rtn = MessageBox.Show(msgtext & _
								"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
								"return to editing, or ""Ignore"" to continue " & _
								"and save the changes.", _
								msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
						' This condition is true for every result except Ignore, so Abort and
						' Retry both return False. Only Ignore goes on to save a zero-digit code.
						If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
							Return succeed
						End If
						'proceed as usual
						Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
					Else
						' The digit count is the text length, and each character becomes its
						' zero-based position in "0123456789ABCD*#". For example, "12*" gives 1,
						' 2, 14, and a character not in that string gives -1. Array slots past the
						' new length are not cleared.
						Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
						Dim i As Integer
						For i = 0 To Len(rtbPriUnit.Text) - 1
							Temp_RadioData.ANIList(SP).DTMFData(i) = InStr("0123456789ABCD*#", Mid(rtbPriUnit.Text, i + 1, 1)) - 1
						Next i
					End If
					' When Group Call is checked, a code is required. Ignore stores zero digits
					' and leaves GroupCall at its previous value, because GroupCall is set True
					' only once a code is entered.
					If chkGroupCall.Checked Then
						If rtbGrpCall.Text = "" Then
							msgtext = "DTMF Group Call code must be entered when Group Call is checked. "
							msgtitle = "DTMF Form Error"
							rtn = MessageBox.Show(msgtext & _
									"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
									"return to editing, or ""Ignore"" to continue " & _
									"and save the changes.", _
									msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
							If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
								Return succeed
							End If
							'proceed as usual
							Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
						Else
							Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
							Dim i As Integer
							For i = 0 To Len(rtbGrpCall.Text) - 1
								Temp_RadioData.ANIList(SP).DTMF_Group_Data(i) = InStr("0123456789ABCD*#", Mid(rtbGrpCall.Text, i + 1, 1)) - 1
							Next i
							Temp_RadioData.PQCinfo(SP).GroupCall = True
						End If
					Else
						' Unchecking Group Call clears the flag and the digit count but leaves the
						' old digits in the array.
						Temp_RadioData.PQCinfo(SP).GroupCall = False
						Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = 0
					End If
					' Same rules as Group Call, applied to the All Call code and flag.
					If chkAllCall.Checked Then
						If rtbAllCall.Text = "" Then
							msgtext = "DTMF All Call code must be entered when All Call is checked. "
							msgtitle = "DTMF Form Error"
							rtn = MessageBox.Show(msgtext & _
									"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
									"return to editing, or ""Ignore"" to continue " & _
									"and save the changes.", _
									msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
							If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
								Return succeed
							End If
							'proceed as usual
							Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
						Else
							Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
							Dim i As Integer
							For i = 0 To Len(rtbAllCall.Text) - 1
								Temp_RadioData.ANIList(SP).DTMF_All_Data(i) = InStr("0123456789ABCD*#", Mid(rtbAllCall.Text, i + 1, 1)) - 1
							Next i
							Temp_RadioData.PQCinfo(SP).AllCall = True
						End If
					Else
						' Unchecking All Call clears the flag and the digit count; the old digits
						' stay in the array.
						Temp_RadioData.PQCinfo(SP).AllCall = False
						Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = 0
					End If
				End If
				' These three flags are stored before the blank-code prompt, so they stay written
				' even if the user then chooses Abort or Retry.
				If flpSecondary.Visible Then
					Temp_RadioData.PQCinfo(SP).RingToneEn = IIf(ChkRingToneEn.CheckState, True, False)
					Temp_RadioData.PQCinfo(SP).Decod_w_SubtoneTurnOff = IIf(ChkDecod_w_SubtoneTurnOff.CheckState, True, False)
					Temp_RadioData.PQCinfo(SP).TranspondTurnOff = IIf(ChkTranspondTurnOff.CheckState, True, False)
					If rtbSecUnit.Text = "" Then
						msgtext = "DTMF " & lblflpSecondary.Text & " must be entered. "
						msgtitle = "DTMF Form Error"
						rtn = MessageBox.Show(msgtext & _
								"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
								"return to editing, or ""Ignore"" to continue " & _
								"and save the changes.", _
								msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
						If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
							Return succeed
						End If
						'proceed as usual
						Temp_RadioData.ANIList(SP).DTMF_Sec_NumDigits = Len(rtbSecUnit.Text)
					Else
						' Uses the same character-to-index mapping as the primary unit code.
						Temp_RadioData.ANIList(SP).DTMF_Sec_NumDigits = Len(rtbSecUnit.Text)
						Dim i As Integer
						For i = 0 To Len(rtbSecUnit.Text) - 1
							Temp_RadioData.ANIList(SP).DTMF_Sec_Data(i) = InStr("0123456789ABCD*#", Mid(rtbSecUnit.Text, i + 1, 1)) - 1
						Next i
					End If
				End If
				' 32 marks DTMF, alongside 16 for 2-tone and 48 for Selcall.
				Temp_RadioData.UserPrefs.InbandSignal = 32
			ElseIf rbSelcall.Checked = True Then
				'Selcall
				'conditionally remove focus from text boxes
				If rtbPriUnit.Focused Then
					' Each focused code box goes through rtb_Leave before its text is read.
					rtb_Leave(rtbPriUnit, New System.EventArgs())
				End If
				If rtbGrpCall.Focused Then
					rtb_Leave(rtbGrpCall, New System.EventArgs())
				End If
				If rtbAllCall.Focused Then
					rtb_Leave(rtbAllCall, New System.EventArgs())
				End If
				If rtbSecUnit.Focused Then
					rtb_Leave(rtbSecUnit, New System.EventArgs())
				End If
				'write Selcall info from form to Temp_RadioData
				If flpPrimary.Visible Then
					'store Selcall Primary Track Under PQC.
					Temp_RadioData.PQCinfo(SP).MonTrip = IIf(chkMonTrip.CheckState, True, False)
					' In the Selcall branch, these primary flags are stored only when the primary
					' panel is visible.
					Temp_RadioData.PQCinfo(SP).RingTone = IIf(chkRingToneEnable.CheckState, True, False)
					Temp_RadioData.PQCinfo(SP).Xpond = IIf(chkTranspond.CheckState, True, False)
					Temp_RadioData.PQCinfo(SP).Decod_w_Subtone = IIf(ChkDecod_w_Subtone.CheckState, True, False)
					If rtbPriUnit.Text = "" Then
						msgtext = "Selcall Unit code must be entered. "
						msgtitle = "Selcall Form Error"
						rtn = MessageBox.Show(msgtext & _
								"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
								"return to editing, or ""Ignore"" to continue " & _
								"and save the changes.", _
								msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
						' As in DTMF, every result except Ignore returns False.
						If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
							Return succeed
						End If
						'proceed as usual
						Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
					Else
						' Selcall digits come from hex2num, one character at a time. The loop is
						' 1-based for Mid, and i - 1 keeps the array 0-based.
						Temp_RadioData.ANIList(SP).DTMF_NumDigits = Len(rtbPriUnit.Text)
						Dim i As Integer
						For i = 1 To Len(rtbPriUnit.Text)
							Temp_RadioData.ANIList(SP).DTMFData(i - 1) = hex2num(Mid(rtbPriUnit.Text, i, 1))
						Next i
					End If
					' The same Group Call rules as in DTMF, with digits converted by hex2num.
					If chkGroupCall.Checked Then
						If rtbGrpCall.Text = "" Then
							msgtext = "Selcall Group Call code must be entered when Group Call is checked. "
							msgtitle = "Selcall Form Error"
							rtn = MessageBox.Show(msgtext & _
									"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
									"return to editing, or ""Ignore"" to continue " & _
									"and save the changes.", _
									msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
							If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
								Return succeed
							End If
							'proceed as usual
							Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
						Else
							Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = Len(rtbGrpCall.Text)
							Dim i As Integer
							For i = 1 To Len(rtbGrpCall.Text)
								Temp_RadioData.ANIList(SP).DTMF_Group_Data(i - 1) = hex2num(Mid(rtbGrpCall.Text, i, 1))
							Next i
							Temp_RadioData.PQCinfo(SP).GroupCall = True
						End If
					Else
						' Unchecking Group Call clears the flag and the digit count.
						Temp_RadioData.PQCinfo(SP).GroupCall = False
						Temp_RadioData.ANIList(SP).DTMF_Group_NumDigits = 0
					End If
					' The same All Call rules as in DTMF, with digits converted by hex2num.
					If chkAllCall.Checked Then
						If rtbAllCall.Text = "" Then
							msgtext = "Selcall All Call code must be entered when All Call is checked. "
							msgtitle = "Selcall Form Error"
							rtn = MessageBox.Show(msgtext & _
									"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
									"return to editing, or ""Ignore"" to continue " & _
									"and save the changes.", _
									msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
							If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
								Return succeed
							End If
							'proceed as usual
							Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
						Else
							Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = Len(rtbAllCall.Text)
							Dim i As Integer
							For i = 1 To Len(rtbAllCall.Text)
								Temp_RadioData.ANIList(SP).DTMF_All_Data(i - 1) = hex2num(Mid(rtbAllCall.Text, i, 1))
							Next i
							Temp_RadioData.PQCinfo(SP).AllCall = True
						End If
					Else
						Temp_RadioData.PQCinfo(SP).AllCall = False
						Temp_RadioData.ANIList(SP).DTMF_All_NumDigits = 0
					End If
				End If
				' The secondary flags are again stored before the blank-code check.
				If flpSecondary.Visible Then
					Temp_RadioData.PQCinfo(SP).RingToneEn = IIf(ChkRingToneEn.CheckState, True, False)
					Temp_RadioData.PQCinfo(SP).Decod_w_SubtoneTurnOff = IIf(ChkDecod_w_SubtoneTurnOff.CheckState, True, False)
					Temp_RadioData.PQCinfo(SP).TranspondTurnOff = IIf(ChkTranspondTurnOff.CheckState, True, False)
					If rtbSecUnit.Text = "" Then
						msgtext = "Selcall " & lblflpSecondary.Text & " must be entered. "
						msgtitle = "Selcall Form Error"
						rtn = MessageBox.Show(msgtext & _
								"Select ""Abort"" to exit without saving changes, ""Retry"" to " & _
								"return to editing, or ""Ignore"" to continue " & _
								"and save the changes.", _
								msgtitle, MessageBoxButtons.AbortRetryIgnore, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
						If (rtn = DialogResult.Retry) OrElse (rtn <> DialogResult.Ignore) Then
							Return succeed
						End If
						'proceed as usual
						Temp_RadioData.ANIList(SP).DTMF_Sec_NumDigits = Len(rtbSecUnit.Text)
					Else
						' Uses the same hex2num conversion as the primary unit code.
						Temp_RadioData.ANIList(SP).DTMF_Sec_NumDigits = Len(rtbSecUnit.Text)
						Dim i As Integer
						For i = 1 To Len(rtbSecUnit.Text)
							Temp_RadioData.ANIList(SP).DTMF_Sec_Data(i - 1) = hex2num(Mid(rtbSecUnit.Text, i, 1))
						Next i
					End If
				End If
				' 48 marks Selcall signalling.
				Temp_RadioData.UserPrefs.InbandSignal = 48
			End If
		Else
			' With no digital mode, no SMODE above 3, no listen-in and no paging, in-band
			' signalling is switched off. The analog settings keep their earlier values.
			Temp_RadioData.UserPrefs.InbandSignal = 0
		End If
		' This is reached only when no check returned early.
		succeed = True
		Return succeed
	End Function
End Class
