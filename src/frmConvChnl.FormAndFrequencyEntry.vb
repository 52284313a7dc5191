' Runs the conventional-channel editing form: on load it attaches a tooltip to every channel field
' and then calls EditConvChnlData, and the Done button either commits the entered data or lets the
' user discard it. The rich-text entry boxes share focus and key handlers through the form-level
' OldValue and MyLength values. On focus, rtb_Enter saves the current text and maximum length.
' Keystrokes for a frequency box go through EnterFreq, which filters characters and, on Enter,
' calls EnterFreqCR to normalise the value, check it against the channel step and range, and
' either keep it or put back OldValue.
Imports System.Math

Partial Friend Class frmConvChnl
	Inherits System.Windows.Forms.Form

	Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click

		msgtitle = "Form System Error"

		' If validation fails, the box shows msgtext as it stands, so any reason for the failure
		' reaches the user only through that value. OK keeps the form open for further edits, and
		' Cancel closes it without committing anything.
		If Not CheckConvData() Then
			Dim result As Short = MsgBox(msgtext & " Press ""OK"" to return to editing, or ""Cancel"" to exit discarding any changes.", MsgBoxStyle.OkCancel, msgtitle)
			If result = MsgBoxResult.Cancel Then
				Me.Close()
				Exit Sub
			Else
				Exit Sub
			End If
		Else
			' The data is committed before Close disposes the form, while the controls still hold the entered
			' values.
			Call CommitConvData()
			Me.Close()
		End If

	End Sub

	Private Sub cmdPQC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

		' The options dialog is modal, so this line waits until that dialog closes, and then focus
		' is handed back to the channel form.
		frmAdvancedOpt.ShowDialog()
		Me.Activate()

	End Sub


	Private Sub frmConvChnl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Disposing here releases the form's controls as soon as it closes. A later use of this
		' form therefore gets a new instance rather than stale control values.
		Me.Dispose()
	End Sub


	Private Sub frmConvChnl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim tips As String

		' Each box, combo or option control gets its help text here. Where the text is shared,
		' such as the ring-tone, transpond, group-call and all-call texts, it is assigned to both
		' the analog control and its DMR twin.
		tips = "TX RAN (Radio Access Number)- The Channel can be programmed for a unique TX RAN code that will be used" & vbCrLf & "to mute unwanted communications, and provide the user smoother communications, (0 to 63)." &
			vbCrLf & "Other manufacturers refer to RAN codes differently e.g." & vbCrLf & """0"" is same as ""None"" or ""1"" is same as ""01""."
		ToolTip1.SetToolTip(rtbTXRAN, tips)

		tips = "The Channel can be programmed for a unique Call Type that will let the radio make" & vbCrLf & "an individual call or group call."
		ToolTip1.SetToolTip(cmbCallType, tips)

		tips = "The Channel can be programmed for a unique Destination ID that will let the radio make" & vbCrLf & "a call to a specified destination. It can be left blank, be set from 1-65,519, or set to" & vbCrLf & "65,535 for All Call."
		ToolTip1.SetToolTip(rtbDestID, tips)

		tips = "RX RAN (Radio Access Number)- The Channel can be programmed for a unique RX RAN code that will be used" & vbCrLf & "to mute unwanted communications, and provide the user smoother communications, (0 to 63, 0 is any RAN)." &
			vbCrLf & "Other manufacturers refer to RAN codes differently e.g." & vbCrLf & """0"" is same as ""None"" or ""1"" is same as ""01""."
		ToolTip1.SetToolTip(rtbRXRAN, tips)

		tips = "The Channel can be programmed for a unique RX Group that will let the radio receive" & vbCrLf & "Group calls. It can be set from 1-65,519."
		ToolTip1.SetToolTip(rtbRXGroupVoice, tips)

		tips = "Squelch Type:" & vbCrLf & "OFF- receives all on channel communication." & vbCrLf & "RAN- receives only communications with defined RX RAN code." & vbCrLf & "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (65535) if enabled (RX RAN set to 0)." &
			vbCrLf & "RAN & ID - receives only communications with both defined RX RAN code and valid Unit ID code."

		ToolTip1.SetToolTip(cmbSQType, tips)

		tips = "When this field is filled in with DTMF codes (0-9,#,*,A,B,C,D) the sequence of 3 to 7 codes" & vbCrLf & "will be sent at the beginning of each transmission i.e. when the PTT button is pressed."
		ToolTip1.SetToolTip(rtbDTMF, tips)

		tips = "When this field is filled in with ID codes (0-9,A,B,C,D) the sequence of 3 to 7 codes will " & vbCrLf & "be sent at the beginning of each transmission i.e. when the PTT button is pressed."
		ToolTip1.SetToolTip(rtbIDCode, tips)

		tips = "Select a number between -2 and 5 to adjust the receiver carrier squelch setting. A number" & vbCrLf & "-2 will set the squelch sensitivity to allow a weak, distant signal to be  " & "received. A number" & vbCrLf & "5 will set the squelch sensitivity to block out all but strong, near range signals."
		ToolTip1.SetToolTip(cmbSquelch, tips)

		tips = "Selects frequency and bandwidth from a list."
		ToolTip1.SetToolTip(cmbRxFrqTable, tips)

		tips = "Selects subaudible tone/code from list. If a tone/code is selected the received" & vbCrLf & "signal must have the proper subaudible tone/code to be heard. None means no" & vbCrLf & "subaudible tone/code is required for the signal to be heard."
		ToolTip1.SetToolTip(cmbRxScc, tips)

		tips = "Selects subaudible tone/code from list. This is required if a receiver is set for" & vbCrLf & "tone/code decoding. Then receivers setup to receive the selected subaudible tone" & vbCrLf & "will be able to receive the signal."
		ToolTip1.SetToolTip(cmbTxScc, tips)

		tips = "Inverts polarity of digital signaling for use with other radios which require it."
		ToolTip1.SetToolTip(chkQCDecodePol, tips)

		tips = "Optimizes the unit for wideband (25 kHz Bandwidth, +/-5 kHz deviation operation.)"
		ToolTip1.SetToolTip(rbWideband, tips)

		tips = "Optimizes the unit for narrowband (12.5 kHz Bandwidth, +/-2.5 kHz deviation)" & vbCrLf & "operation. If the station license calls for narrowband operation, this option" & vbCrLf & "must be selected to meet FCC regulations."
		ToolTip1.SetToolTip(rbNarrow, tips)

		tips = "Digital Narrowband- implements 12.5 kHz NXDN waveform."
		ToolTip1.SetToolTip(rbDigitalNarrow, tips)

		tips = "Digital Super Narrowband- implements 6.25 kHz NXDN waveform."
		ToolTip1.SetToolTip(rbSuperNarrow, tips)

		tips = "A noise reduction feature used in radio systems. Before selecting this box make" & vbCrLf & "sure the radio(s) that will be talking to the RQX callbox are also using the" & vbCrLf & "companding feature. Distorted and/or noisy audio will result if one radio" & vbCrLf & "has companding and the other radio does not."
		ToolTip1.SetToolTip(chkTxCompanding, tips)

		tips = "The unit can be programmed for either high (2-watt)(UHF only) or low (1-watt) power" & vbCrLf & "operation. High power will allow slightly greater range, but will reduce battery life."
		ToolTip1.SetToolTip(optHiPwr, tips)
		ToolTip1.SetToolTip(optLoPwr, tips)

		tips = "1 - 255 seconds"
		ToolTip1.SetToolTip(rtbTXTimeOut, tips)

		tips = "Enables the encoding of DTMF tones."
		ToolTip1.SetToolTip(OptDTMFEn, tips)

		tips = "Enables the encoding of SelCall tones."
		ToolTip1.SetToolTip(OptIDCodeEn, tips)

		tips = "A telephone type ring sound will be emitted by the speaker when the programmed" & vbCrLf & "code is received."
		ToolTip1.SetToolTip(chkRingToneEnable, tips)
		ToolTip1.SetToolTip(chkDMR_RingToneEnable, tips)

		tips = "The unit transmits an acknowledgement tone back to the originating unit when the" & vbCrLf & "programmed code is received. This allows the radio transmitting the code to know" & vbCrLf & "that the code was successfully received."
		ToolTip1.SetToolTip(chkTranspond, tips)
		ToolTip1.SetToolTip(chkDMR_Transpond, tips)

		tips = "Checking this box will enable Group Call decode with the Group Call Code."
		ToolTip1.SetToolTip(chkGroupCall, tips)
		ToolTip1.SetToolTip(chkDMR_GroupCall, tips)

		tips = "Checking this box will enable All Call decode."
		ToolTip1.SetToolTip(chkAllCall, tips)
		ToolTip1.SetToolTip(chkDMR_AllCall, tips)

		tips = "Receiver power save mode:" & vbCrLf & "ON with SYNC- maintains minimum current until SYNC word is detected" & vbCrLf & "ALWAYS ON- Keeps NXDN processing board ON enabling rapid voice reception"
		ToolTip1.SetToolTip(cmbNXDN_PS_Mode, tips)

		tips = "The Channel can be programmed for a unique RX Group that will let the radio receive" & vbCrLf & "Group calls. It can be set from 1-16,776,415."
		ToolTip1.SetToolTip(rtbDMR_RXGroupVoice, tips)

		tips = "The Channel can be programmed for a unique Destination ID that will let the radio make" & vbCrLf & "a call to a specified destination. It can be left blank, be set from 1-16,776,415, or set to" & vbCrLf & "16,777,215 for All Call."
		ToolTip1.SetToolTip(rtbDMR_DestID, tips)

		tips = "The Channel can be programmed for a unique Call Type that will let the radio make" & vbCrLf & "an individual call or group call."
		ToolTip1.SetToolTip(cmbDMR_CallType, tips)

		tips = "RX Color Code- The Channel can be programmed for a unique RX Color Code that will be used" & vbCrLf & "to mute unwanted communications, and provide the user smoother communications."
		ToolTip1.SetToolTip(cmbRX_ColorCode, tips)

		tips = "TX Color Code- The Channel can be programmed for a unique TX Color Code that will be used" & vbCrLf & "to mute unwanted communications, and provide the user smoother communications."
		ToolTip1.SetToolTip(cmbTX_ColorCode, tips)

		tips = "Squelch Type:" & vbCrLf & "OFF- receives all on channel communication." & vbCrLf & "Color Code- receives only communications with defined RX Color code." & vbCrLf & "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (16,777,215)." &
				vbCrLf & "Color Code & ID - receives only communications with both defined RX Color code and valid Unit ID code."
		ToolTip1.SetToolTip(cmbDMR_SQType, tips)

		tips = "In Repeater mode both the assigned frequency and the assigned time slot must be specified in" & vbCrLf & "order to completely describe a digital repeater channel.  Radios or Groups that need to talk" & vbCrLf & "together must be assigned to the same frequency and time slot.."
		ToolTip1.SetToolTip(cmbSlotSelection, tips)

		tips = "Checking this box will enable the Repeater Mode on this channel."
		ToolTip1.SetToolTip(chkRepeaterMode, tips)

		' The tooltips are all in place before the channel data is loaded into the controls by
		' this call.
		EditConvChnlData(0, False)

	End Sub

	''' <summary>
	''' Commits a typed frequency when Enter is pressed. The text must be numeric, and any "-"
	''' placeholders count as zeros. The value in Hz must fall on the model's channel step, and it
	''' must pass FreqRangeCheck. Only a value that passes every check becomes the new OldValue; any
	''' failure puts the previous accepted text back.
	''' </summary>
	Public Sub EnterFreqCR(ByRef sender As RichTextBox)
		Dim ascval As Double, testc, rawfreqstring As String
		Dim I As Integer
		Dim testval As Double, invalue As Double
		Dim remainder10ths As Long, remainder12ths As Long
		Dim div6ths As Long, div10ths As Long

		rawfreqstring = ""

		' rtb_KeyDown shrank MaxLength to stop the Return key adding a line break, so the length
		' saved on focus is restored here.
		sender.MaxLength = MyLength

		For I = 1 To Len(sender.Text)
			testc = Mid(sender.Text, I, 1)
			If testc = "-" Then
				rawfreqstring = rawfreqstring & "0"
			Else
				rawfreqstring = rawfreqstring & testc
			End If
		Next I

		If IsNumeric(rawfreqstring) Then
			' A comma is treated as the decimal point after a three-digit MHz part, so "462,5625"
			' is rebuilt as "462.5625". Only the text from the fifth character onward is kept
			' after the new point.
			If (InStr(rawfreqstring, ",")) > 0 Then rawfreqstring = Mid(rawfreqstring, 1, 3) & "." & Mid(rawfreqstring, 5)

			If VHFmodel Then
				invalue = Val(rawfreqstring) * 1000000.0#

				' Each quotient is the nearest whole number of steps, found by adding half a step
				' before the integer division. The remainder is then the distance in Hz from that
				' multiple. On VHF the steps are 2500 Hz and 3125 Hz. For example, 151.820000 MHz
				' is 151820000 Hz, which is exactly 60728 × 2500, so the remainder is 0 and the
				' value is accepted.
				div6ths = (invalue + 1562.5) \ 3125
				div10ths = (invalue + 1250.0) \ 2500
				remainder10ths = Abs(invalue - (div10ths * 2500))
				remainder12ths = Abs(invalue - (div6ths * 3125))

				If remainder10ths = 0 Then
					sender.Text = Format(Val(rawfreqstring), "###.000000")
				ElseIf remainder12ths = 0 Then
					If Narr_3125_Model Then
						sender.Text = Format(Val(rawfreqstring), "###.000000")
					Else
						MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
						sender.Text = OldValue
						sender.SelectionAlignment = HorizontalAlignment.Center
						Exit Sub
					End If
				Else
					MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
					sender.Text = OldValue
					sender.SelectionAlignment = HorizontalAlignment.Center
					Exit Sub
				End If

			Else
				invalue = Val(rawfreqstring) * 1000000.0#

				' UHF uses a 6250 Hz grid instead of 2500 Hz. For example, 462.5625 MHz is
				' 462562500 Hz, which is exactly 74010 × 6250, so the remainder is 0 and the value
				' is accepted. The 3.125 kHz fallback works the same way as on VHF.
				div6ths = (invalue + 1562.5) \ 3125
				div10ths = (invalue + 3125.0) \ 6250
				remainder10ths = Abs(invalue - (div10ths * 6250))
				remainder12ths = Abs(invalue - (div6ths * 3125))

				If remainder10ths = 0 Then
					sender.Text = Format(Val(rawfreqstring), "###.000000")
				ElseIf remainder12ths = 0 Then
					If Narr_3125_Model Then
						sender.Text = Format(Val(rawfreqstring), "###.000000")
					Else
						MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
						sender.Text = OldValue
						sender.SelectionAlignment = HorizontalAlignment.Center
						Exit Sub
					End If
				Else
					MsgBox("The frequency entered, " & sender.Text & ", is not a valid frequency.", MsgBoxStyle.Exclamation, "Invalid Frequency")
					sender.Text = OldValue
					sender.SelectionAlignment = HorizontalAlignment.Center
					Exit Sub
				End If
			End If

			' A value that fails the range check leaves OldValue unchanged, so the next rejected
			' entry still reverts to the last value that was fully accepted.
			If Not FreqRangeCheck(sender) Then GoTo dieout

			OldValue = sender.Text

		Else
			sender.Text = OldValue
			GoTo dieout
		End If

' Every exit path that replaces the text passes through here or centres the text itself, so the
' box stays centred after its text changes.
dieout:
		sender.SelectionAlignment = HorizontalAlignment.Center
		Exit Sub
	End Sub

	''' <summary>
	''' Caret position used only inside EnterFreq; it is kept at form level between keystrokes.
	''' </summary>
	Dim cp As Short
	''' <summary>
	''' Filters keystrokes for a frequency box. Backspace passes through unchanged. Enter is
	''' cancelled by setting Chr(0) and commits the value through EnterFreqCR. A second decimal
	''' point is dropped. Any other key first gets the decimal point inserted for it when the caret
	''' is after the third MHz digit, and is then rejected unless it is a digit.
	''' </summary>
	Public Sub EnterFreq(ByRef e As System.Windows.Forms.KeyPressEventArgs, ByRef sender As System.Windows.Forms.RichTextBox)
		Const keyback As Short = System.Windows.Forms.Keys.Back
		Const keyret As Short = System.Windows.Forms.Keys.Enter
		Select Case e.KeyChar
			Case Chr(keyback)
			Case Chr(keyret)
				e.KeyChar = Chr(0)
				Call EnterFreqCR(sender)
			Case "."
				If InStr(1, sender.Text, ".", CompareMethod.Text) Then
					e.KeyChar = Chr(0)
				End If
			Case Else
				cp = sender.SelectionStart
				' For example, typing "4625" into an empty box gives "462" and then, at caret 3, a
				' "." is inserted before the 5 lands, so the box reads "462.5". The caret moves
				' past the new point, and any selection is shortened by one so it still covers the
				' same characters.
				If cp = 3 And InStr(1, sender.Text, ".", CompareMethod.Text) = 0 Then
					sender.Text = Strings.Left(sender.Text, cp) & "." & Strings.Right(sender.Text, Len(sender.Text) - cp)
					sender.SelectionAlignment = HorizontalAlignment.Center
					cp = 4
					sender.SelectionStart = cp
					If sender.SelectionLength > 0 Then sender.SelectionLength -= 1
				End If
				If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
		End Select
	End Sub


	''' <summary>
	''' Runs on focus for every entry box. It saves the maximum length and the text so the frequency
	''' commit can restore both: MyLength is restored after the Return clamp, and OldValue is put
	''' back when an entry is rejected.
	''' </summary>
	Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles rtbTxFreq.Enter, rtbRxFreq.Enter, rtbDestID.Enter, rtbTXRAN.Enter, rtbRXGroupVoice.Enter,
	    rtbRXRAN.Enter, rtbDTMF.Enter, rtbIDCode.Enter, rtbTXTimeOut.Enter, rtbRepeaterAddress.Enter,
	    rtbDMR_DestID.Enter

		MyLength = sender.MaxLength
		OldValue = sender.Text
		sender.SelectionAlignment = HorizontalAlignment.Center

	End Sub

	''' <summary>
	''' On Return, MaxLength is clamped to the current text length so the RichTextBox cannot take
	''' the line break. For the frequency boxes, EnterFreqCR later restores the length from
	''' MyLength. Because MyLength is also refreshed on every key press, it holds whatever MaxLength
	''' is at that moment.
	''' </summary>
	Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
 Handles rtbTxFreq.KeyDown, rtbDestID.KeyDown, rtbTXRAN.KeyDown, rtbRXGroupVoice.KeyDown,
	    rtbRXRAN.KeyDown, rtbDTMF.KeyDown, rtbIDCode.KeyDown, rtbTXTimeOut.KeyDown, rtbRepeaterAddress.KeyDown,
	    rtbRxFreq.KeyDown, rtbDMR_DestID.KeyDown

		MyLength = sender.MaxLength
		If e.KeyCode = Keys.Return Then
			sender.MaxLength = sender.TextLength
		End If

	End Sub

End Class
