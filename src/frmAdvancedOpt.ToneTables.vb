' Fills and enables the two-tone encode and decode fields of the advanced options form from the
' working copy Temp_RadioData, and commits it when Done is pressed. Stored tones are divisors,
' shown as 3000000 divided by the value and rounded to one decimal. Stored durations count 1/32
' steps, shown divided by 32 and rounded to two decimals, or as 8 once they pass 7.96. In both
' combo boxes, entry 0 edits the radio's own values and later entries show a preset from
' TwoToneTable with the panel locked. All Call and Group Call share one duration box, so each
' handler checks the other box before clearing it.
#Region "Imports"
#End Region


#Region ""
Partial Friend Class frmAdvancedOpt
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public WithEvents _optGuardMode_5 As System.Windows.Forms.RadioButton
	Public WithEvents _optGuardMode_6 As System.Windows.Forms.RadioButton
	Public WithEvents lblUOMRelayCloseTime As System.Windows.Forms.Label
	Public WithEvents _optGuardMode_0 As System.Windows.Forms.RadioButton
	''' <summary>
	''' When checked, cmbIDCode2 disables and clears the transpond turn-off option for table
	''' entries.
	''' </summary>
	Public WithEvents ChkListenIn As System.Windows.Forms.CheckBox
	Public WithEvents lblListenInTime As System.Windows.Forms.Label
	Public WithEvents chkPQC As System.Windows.Forms.CheckBox
	Public WithEvents chkDigPriRingToneEnable As System.Windows.Forms.CheckBox
	Public WithEvents chkDigPriTranspond As System.Windows.Forms.CheckBox
	Public WithEvents chkDigSecRingToneEnable As System.Windows.Forms.CheckBox
	Public WithEvents chkDigSecTranspond As System.Windows.Forms.CheckBox
	Public WithEvents chkDecodeNoDeEmphisis As System.Windows.Forms.CheckBox
#End Region 

	Private Sub chkAllCall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAllCall.Click
		' Any non-zero CheckState, Indeterminate included, counts as on.
		If chkAllCall.CheckState Then
			_Label3_2.Enabled = True
			rtbEncodeAllCallTone.Enabled = True
			_Label8_2.Enabled = True
			_Label8_10.Enabled = True
			rtbEncodeAllCallDur.Enabled = True
			_Label8_5.Enabled = True
			rtbAllCall.Enabled = True
			' A zero stored tone is skipped so the division cannot fail, and the box keeps its
			' previous text.
			If Temp_RadioData.PQCinfo(SP).ToneAll Then
				rtbEncodeAllCallTone.Text = System.Math.Round(3000000 / Temp_RadioData.PQCinfo(SP).ToneAll, 1)
				Range.CompareMinMax2(rtbEncodeAllCallTone)
			End If
			' Example: a DurationAll of 64 shows 2, while 255 gives 7.97, which exceeds 7.96 and
			' is shown as 8.
			temp = Temp_RadioData.PQCinfo(SP).DurationAll / 32
			If temp > "7.96" Then
				rtbEncodeAllCallDur.Text = "8"
			Else
				rtbEncodeAllCallDur.Text = System.Math.Round(Temp_RadioData.PQCinfo(SP).DurationAll / 32, 2)
				Range.CompareMinMax2(rtbEncodeAllCallDur)
			End If
		Else
			rtbAllCall.Enabled = False
			_Label3_2.Enabled = False
			rtbEncodeAllCallTone.Enabled = False
			_Label8_2.Enabled = False
			rtbAllCall.Enabled = False
			' The duration box also serves Group Call, so it stays enabled and is refilled from
			' DurationAll while Group Call is checked.
			If chkGroupCall.CheckState <> 1 Then
				_Label8_10.Enabled = False
				rtbEncodeAllCallDur.Enabled = False
				rtbEncodeAllCallDur.Text = ""
				_Label8_5.Enabled = False
			Else
				_Label8_10.Enabled = True
				rtbEncodeAllCallDur.Enabled = True
				rtbEncodeAllCallDur.Text = System.Math.Round(Temp_RadioData.PQCinfo(SP).DurationAll / 32, 2)
				_Label8_5.Enabled = True
			End If
			rtbEncodeAllCallTone.Text = ""
		End If
		' Alignment 2 centres the text, and it is reapplied after every rewrite of the boxes.
		rtbEncodeAllCallTone.SelectionAlignment = 2
		rtbEncodeAllCallDur.SelectionAlignment = 2
	End Sub

	Private Sub chkGroupCall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkGroupCall.Click
		If chkGroupCall.CheckState Then
			rtbEncodeAllCallDur.Enabled = True
			rtbGrpCall.Enabled = True
			' The shared duration comes from DurationAll, the same field the All Call handler
			' shows.
			temp = Temp_RadioData.PQCinfo(SP).DurationAll / 32
			If temp > "7.96" Then
				rtbEncodeAllCallDur.Text = "8"
			Else
				rtbEncodeAllCallDur.Text = System.Math.Round(Temp_RadioData.PQCinfo(SP).DurationAll / 32, 2)
				Range.CompareMinMax2(rtbEncodeAllCallDur)
			End If
			_Label8_10.Enabled = True
			_Label8_5.Enabled = True
		Else
			rtbGrpCall.Enabled = False
			' The shared duration is cleared only when All Call is off too, so it is not lost from
			' under that option.
			If chkAllCall.CheckState = 0 Then
				rtbEncodeAllCallDur.Enabled = False
				rtbEncodeAllCallDur.Text = ""
				_Label8_10.Enabled = False
				_Label8_5.Enabled = False
			End If
		End If
		rtbEncodeAllCallDur.SelectionAlignment = 2
	End Sub

	''	  decode 2 tone criteria for Channel 1
	Private Sub cmbIDCode2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbIDCode2.SelectedIndexChanged
		' Decoding always reads PQCinfo(0), the first channel, while the encode side uses the
		' channel index SP.
		Dim Index As Short = cmbIDCode2.SelectedIndex
		If Index = 0 Then 'ID Code
			' Each stored tone is converted only if non-zero, which avoids division by zero.
			If Temp_RadioData.PQCinfo(0).Sec_Tone1 Then
				rtbDecode1stTone.Text = System.Math.Round(3000000 / Temp_RadioData.PQCinfo(0).Sec_Tone1, 1)
				Range.CompareMinMax2(rtbDecode1stTone)
			End If
			If Temp_RadioData.PQCinfo(0).Sec_Tone2 Then
				rtbDecode2ndTone.Text = System.Math.Round(3000000 / Temp_RadioData.PQCinfo(0).Sec_Tone2, 1)
				Range.CompareMinMax2(rtbDecode2ndTone)
			End If
			 temp = Temp_RadioData.PQCinfo(0).Sec_Duration1 / 32
			If temp > "7.96" Then
				rtbDecode1stDur.Text = "8"
			Else
				rtbDecode1stDur.Text = System.Math.Round(Temp_RadioData.PQCinfo(0).Sec_Duration1 / 32, 2)
				Range.CompareMinMax2(rtbDecode1stDur)
			End If

			temp = Temp_RadioData.PQCinfo(0).Sec_Duration2 / 32
			If temp > "7.96" Then
				rtbDecode2ndDur.Text = "8"
			Else
				rtbDecode2ndDur.Text = System.Math.Round(Temp_RadioData.PQCinfo(0).Sec_Duration2 / 32, 2)
				Range.CompareMinMax2(rtbDecode2ndDur)
			End If
			pnlSecondaryTones.Enabled = True
		Else
			' Table entries hold tones already in display units, so they are only rounded; Index -
			' 1 skips the ID Code entry at position 0.
			rtbDecode1stTone.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Tone1, 1)
			rtbDecode2ndTone.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Tone2, 1)
			rtbDecode1stDur.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Duration1 / 32, 2)
			rtbDecode2ndDur.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Duration2 / 32, 2)
			pnlSecondaryTones.Enabled = False
			' The ring tone, transpond and subtone checkboxes are reloaded from PQCinfo(0) only
			' when a table entry is chosen.
			ChkRingToneEn.CheckState = IIf((Temp_RadioData.PQCinfo(0).RingToneEn), 1, 0)
			' Listen-in and transpond turn-off exclude each other, so the turn-off box is forced
			' off and locked while listen-in is checked.
			If ChkListenIn.Checked Then
				ChkTranspondTurnOff.Enabled = False
				ChkTranspondTurnOff.CheckState = 0
			Else
				ChkTranspondTurnOff.Enabled = True
				ChkTranspondTurnOff.CheckState = IIf((Temp_RadioData.PQCinfo(0).TranspondTurnOff), 1, 0)
			End If

			ChkDecod_w_SubtoneTurnOff.CheckState = IIf((Temp_RadioData.PQCinfo(0).Decod_w_SubtoneTurnOff), 1, 0)
		End If
		rtbDecode1stTone.SelectionAlignment = 2 'to center the tone texts
		rtbDecode2ndTone.SelectionAlignment = 2
		rtbDecode1stDur.SelectionAlignment = 2
		rtbDecode2ndDur.SelectionAlignment = 2
	End Sub

	Private Sub cmbTwoToneTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTwoToneTable.SelectedIndexChanged
		Dim Index As Short = cmbTwoToneTable.SelectedIndex
		If Index = 0 Then 'ID Code
			' Example: a stored Tone1 of 2500 shows 1200 in the first encode box.
			If Temp_RadioData.PQCinfo(SP).Tone1 Then
				rtbEncode1stTone.Text = System.Math.Round(3000000 / Temp_RadioData.PQCinfo(SP).Tone1, 1)
				Range.CompareMinMax2(rtbEncode1stTone)
			End If
			If Temp_RadioData.PQCinfo(SP).Tone2 Then
				rtbEncode2ndTone.Text = System.Math.Round(3000000 / Temp_RadioData.PQCinfo(SP).Tone2, 1)
				Range.CompareMinMax2(rtbEncode2ndTone)
			End If

			temp = Temp_RadioData.PQCinfo(SP).Duration1 / 32
			If temp > "7.96" Then
				rtbEncode1stDur.Text = "8"
			Else
				rtbEncode1stDur.Text = System.Math.Round(Temp_RadioData.PQCinfo(SP).Duration1 / 32, 2)
				Range.CompareMinMax2(rtbEncode1stDur)
			End If

			temp = Temp_RadioData.PQCinfo(SP).Duration2 / 32
			If temp > "7.96" Then
				rtbEncode2ndDur.Text = "8"
			Else
				rtbEncode2ndDur.Text = System.Math.Round(Temp_RadioData.PQCinfo(SP).Duration2 / 32, 2)
				Range.CompareMinMax2(rtbEncode2ndDur)
			End If
			pnlPrimaryTones.Enabled = True
		Else
			' The preset values are shown read-only because the primary panel is disabled on this
			' branch.
			rtbEncode1stTone.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Tone1, 1)
			rtbEncode2ndTone.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Tone2, 1)
			rtbEncode1stDur.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Duration1 / 32, 2)
			rtbEncode2ndDur.Text = System.Math.Round(Temp_RadioData.TwoToneTable(Index - 1).Duration2 / 32, 2)
			pnlPrimaryTones.Enabled = False
		End If
		rtbEncode1stTone.SelectionAlignment = 2
		rtbEncode2ndTone.SelectionAlignment = 2
		' The All Call boxes are centred here as well, since they are shown next to the encode
		' tones.
		rtbEncodeAllCallTone.SelectionAlignment = 2
		rtbEncode1stDur.SelectionAlignment = 2
		rtbEncode2ndDur.SelectionAlignment = 2
		rtbEncodeAllCallDur.SelectionAlignment = 2
	End Sub

	Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
		' Only a successful commit copies the edited working data into RadioData before closing.
		If CommitPQCFormData() Then
			RadioData = Temp_RadioData
			Me.Close()
		Else
			' After a failed commit, Abort closes without keeping the edits, Ignore keeps them
			' anyway, and any other value leaves the form open.
			Select Case rtn
				Case DialogResult.Abort
					Me.Close()
				Case DialogResult.Ignore
					RadioData = Temp_RadioData
					Me.Close()
			End Select
		End If
	End Sub
End Class
#End Region
