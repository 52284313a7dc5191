' Checks keystrokes and committed values for the form's rich text boxes that hold tones,
' durations, call codes, digital IDs and timers, and switches the signalling panels when the DTMF,
' two-tone or Selcall option changes. The three text-box handlers work through form-level state.
' KeyDown saves MaxLength in MyLength and clamps it on Enter. KeyPress filters characters and, on
' Enter, restores MaxLength and calls rtb_Leave. rtb_Leave range-checks the text and either
' records it in OldValue or reverts to it. OldValue is one field shared by all these boxes. The
' checkbox and guard-mode handlers change visibility and enabling, then call SetScreen.
Partial Friend Class frmAdvancedOpt
    Inherits System.Windows.Forms.Form

    Private Sub rtb_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles rtbEncode1stTone.KeyDown, _
                                                                                                        rtbEncode2ndTone.KeyDown, _
                                                                                                        rtbEncodeAllCallTone.KeyDown, _
                                                                                                        rtbDecode1stTone.KeyDown, _
                                                                                                        rtbDecode2ndTone.KeyDown, _
                                                                                                        rtbEncodeAllCallDur.KeyDown, _
                                                                                                        rtbEncode2ndDur.KeyDown, _
                                                                                                        rtbEncode1stDur.KeyDown, _
                                                                                                        rtbDecode2ndDur.KeyDown, _
                                                                                                        rtbDecode1stDur.KeyDown, _
                                                                                                        rtbPriUnit.KeyDown, _
                                                                                                        rtbAllCall.KeyDown, _
                                                                                                        rtbGrpCall.KeyDown, _
                                                                                                        rtbSecUnit.KeyDown, _
                                                                                                        rtbDigitalSecondary.KeyDown, _
                                                                                                        rtbDigitalPrimary.KeyDown, _
                                                                                                        rtbListenInTime.KeyDown, _
                                                                                                        rtbRelayCloseTime.KeyDown
        ' Saves the box's limit before any change so rtb_KeyPress can restore it after Enter; this
        ' runs on every key-down, so MyLength holds the limit seen at the latest key-down.
        MyLength = sender.MaxLength
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            ' Clamping MaxLength to the current length stops the rich text box from inserting the
            ' Enter line break; rtb_KeyPress puts the saved limit back.
            sender.MaxLength = sender.TextLength
        End If
    End Sub

    Private Sub rtb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbDigitalPrimary.KeyPress, _
                                                                                                    rtbEncode1stTone.KeyPress, _
                                                                                                    rtbEncode2ndTone.KeyPress, _
                                                                                                    rtbEncodeAllCallTone.KeyPress, _
                                                                                                    rtbDecode1stTone.KeyPress, _
                                                                                                    rtbDecode2ndTone.KeyPress, _
                                                                                                    rtbEncodeAllCallDur.KeyPress, _
                                                                                                    rtbEncode2ndDur.KeyPress, _
                                                                                                    rtbEncode1stDur.KeyPress, _
                                                                                                    rtbDecode2ndDur.KeyPress, _
                                                                                                    rtbDecode1stDur.KeyPress, _
                                                                                                    rtbPriUnit.KeyPress, _
                                                                                                    rtbAllCall.KeyPress, _
                                                                                                    rtbGrpCall.KeyPress, _
                                                                                                    rtbSecUnit.KeyPress, _
                                                                                                    rtbDigitalSecondary.KeyPress, _
                                                                                                    rtbListenInTime.KeyPress, _
                                                                                                    rtbRelayCloseTime.KeyPress
' Backspace falls through unchanged so editing still works, Escape reverts, space clears the box
' and Enter commits; every other character goes through the per-box filter, where setting
' e.Handled discards it.
Select Case e.KeyChar
    Case ChrW(8)
    Case ChrW(27)
        ' Escape puts back the text held in OldValue, which these handlers set whenever a value is
        ' accepted on Enter or on leaving a box.
        sender.text = OldValue
    Case ChrW(32)
        ' Space does not enter a character; it empties the box so the user can start over.
        sender.text = ""
        e.KeyChar = ""
    Case ChrW(13)
        ' Enter is swallowed so no line break is typed; a box holding only a carriage return or
        ' line feed becomes 0 before validation.
        e.Handled = True
        If sender.text = Chr(13) Or sender.text = Chr(10) Then sender.text = "0"
        e.KeyChar = ""
        ' Undoes the clamp set in rtb_KeyDown before the validation below runs.
        sender.MaxLength = MyLength
        ' Runs the same validation as leaving the box, so Enter commits without moving focus; the
        ' text may be cleared, normalized or reverted there.
        Call rtb_Leave(sender, New System.EventArgs())
        ' Records whatever text survived validation, including a reverted or cleared value, as the
        ' new value Escape returns to.
        OldValue = sender.text
    Case Else
        ' Filters by control name, so renaming a box changes which rule applies; rtbRelayCloseTime
        ' and the tone and duration boxes fall to the decimal rule.
        Select Case sender.name
            Case "rtbPriUnit", "rtbSecUnit", "rtbGrpCall", "rtbAllCall"
                ' Lower-case letters are upper-cased before the check, so typing b in a code box
                ' enters B.
                e.KeyChar = UCase(e.KeyChar)
                ' DTMF codes also accept * and #, while two-tone and Selcall codes do not. For
                ' example, with Selcall selected, typing * in rtbSecUnit makes InStr return 0, so
                ' the key is discarded.
                If rbDTMF.Checked Then
                    If InStr("0123456789ABCD*#", e.KeyChar) = 0 Then e.Handled = True
                Else
                    If InStr("0123456789ABCD", e.KeyChar) = 0 Then e.Handled = True
                End If
            Case "rtbDigitalPrimary", "rtbDigitalSecondary", "rtbListenInTime"
                ' Digital IDs and the listen-in time take digits only, with no decimal point.
                If Not Char.IsDigit(e.KeyChar) Then
                    e.Handled = True
                End If
            Case Else
                ' Tones, durations and the relay close time accept digits and a decimal point.
                If InStr("0123456789.", e.KeyChar) = 0 Then e.Handled = True
        End Select
        ' Re-centers the text after each filtered character.
        sender.SelectionAlignment = HorizontalAlignment.Center
End Select
End Sub

    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDigitalPrimary.Leave, _
                                                                                            rtbEncode1stTone.Leave, _
                                                                                            rtbEncode2ndTone.Leave, _
                                                                                            rtbEncodeAllCallTone.Leave, _
                                                                                            rtbDecode1stTone.Leave, _
                                                                                            rtbDecode2ndTone.Leave, _
                                                                                            rtbEncodeAllCallDur.Leave, _
                                                                                            rtbEncode2ndDur.Leave, _
                                                                                            rtbEncode1stDur.Leave, _
                                                                                            rtbDecode2ndDur.Leave, _
                                                                                            rtbDecode1stDur.Leave, _
                                                                                            rtbPriUnit.Leave, _
                                                                                            rtbAllCall.Leave, _
                                                                                            rtbGrpCall.Leave, _
                                                                                            rtbSecUnit.Leave, _
                                                                                            rtbDigitalSecondary.Leave, _
                                                                                            rtbListenInTime.Leave, _
                                                                                            rtbRelayCloseTime.Leave
        Dim MyTemp As Integer
        ' Each group of boxes gets its own commit rule, and every branch ends with the text
        ' re-centered.
        Select Case sender.name
            Case "rtbDigitalPrimary", "rtbDigitalSecondary"
                ' Non-numeric text, such as pasted text, is blanked first so the Select below
                ' treats it as empty.
                If sender.text <> "" Then
                    If Not IsNumeric(sender.Text) Then sender.Text = ""
                End If
                Select Case sender.text
                    ' Zero, empty or a lone line feed all mean no ID and leave the box empty, with
                    ' no range check and no change to OldValue.
                    Case "0", "", ChrW(10)
                        sender.text = ""
                    Case Else
                        ' With DMR_model set, the typed number is kept as is, with no range check
                        ' and no OldValue update.
                        If DMR_model = True Then
                        Else
                            ' Range.CompareMinMaxRTB decides acceptance. On success the value is
                            ' rewritten through Integer arithmetic, which drops leading zeros:
                            ' 00123 gives 123 - 32768 = -32645, then -32645 + 32768 = 123, shown
                            ' as 123.
                            If Range.CompareMinMaxRTB(sender) Then
                                MyTemp = sender.Text - 32768
                                sender.Text = MyTemp + 32768
                                OldValue = sender.text
                            Else
                                ' A rejected value reverts to the text held in OldValue.
                                sender.text = OldValue
                            End If
                        End If
                End Select

            Case "rtbPriUnit", "rtbSecUnit", "rtbGrpCall", "rtbAllCall"
                ' Empty code boxes are allowed. A code of one or two characters only triggers a
                ' warning and is kept, not cleared; the message quotes the AccessibleName set for
                ' the current mode in DTMF2ToneSelcall_Click.
                If sender.TextLength <> 0 Then
                    If Len(sender.text) < 3 Then
                        MsgBox("The number of characters for " & (sender.accessiblename) & " is less than the 3 required.", , "DTMF Code Length Error")
                    End If
                End If
            Case Else
                ' Restores the limit saved at the last key-down when it is non-zero, so a clamp
                ' left by rtb_KeyDown is undone when focus leaves.
                If MyLength Then sender.maxlength = MyLength
                ' Only boxes with a non-empty Tag are range-checked; the others keep their text
                ' and leave OldValue alone.
                If sender.tag <> "" Then
                    If Range.CompareMinMaxRTB(sender) Then
                        OldValue = sender.text
                    Else
                        sender.text = OldValue
                    End If
                End If
        End Select
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub DTMF2ToneSelcall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDTMF.Click, rb2Tone.Click, rbSelcall.Click
        ' Hides all four code panels first, so afterwards only the pair for the checked option is
        ' shown, or none if no option is checked.
        Dim IDCodeinfo As String = ""
        pnlPriDTMF.Visible = False
        pnlPri2Tone.Visible = False
        pnlSecDTMF.Visible = False
        pnlSec2Tone.Visible = False
        ' Two-tone shows its own panels and turns off the no-de-emphasis decode option.
        If rb2Tone.Checked = True Then
            pnlPri2Tone.Visible = True
            pnlSec2Tone.Visible = True
            chkDecodeNoDeEmphisis.Enabled = False
            chkDecodeNoDeEmphisis.Checked = False
        ElseIf rbDTMF.Checked = True Then
            ' The code boxes are cleared each time this runs with DTMF checked, because DTMF and
            ' the other modes allow different characters and an existing code might hold
            ' characters the new mode rejects.
            rtbPriUnit.Clear()
            rtbGrpCall.Clear()
            rtbAllCall.Clear()
            rtbSecUnit.Clear()

            ' In DTMF mode the no-de-emphasis option is offered only when DTMFwoDeemphsys is set;
            ' otherwise it is also unchecked so no disabled setting stays on.
            If DTMFwoDeemphsys = True Then
                chkDecodeNoDeEmphisis.Enabled = True
            Else
                chkDecodeNoDeEmphisis.Enabled = False
                chkDecodeNoDeEmphisis.Checked = False
            End If

            ' Each label and code-box name joins the mode's AccessibleDescription prefix to the
            ' label's own AccessibleDescription. The AccessibleName built here is what rtb_Leave
            ' quotes in its length warning. The secondary box name uses the secondary group label
            ' text with a space instead.
            lblUnitCall.Text = rbDTMF.AccessibleDescription & lblUnitCall.AccessibleDescription
            rtbPriUnit.AccessibleName = rbDTMF.AccessibleDescription & lblUnitCall.AccessibleDescription
            lblGrpCall.Text = rbDTMF.AccessibleDescription & lblGrpCall.AccessibleDescription
            rtbGrpCall.AccessibleName = rbDTMF.AccessibleDescription & lblGrpCall.AccessibleDescription
            lblAllCall.Text = rbDTMF.AccessibleDescription & lblAllCall.AccessibleDescription
            rtbAllCall.AccessibleName = rbDTMF.AccessibleDescription & lblAllCall.AccessibleDescription
            lblSecUnit.Text = rbDTMF.AccessibleDescription & lblSecUnit.AccessibleDescription
            rtbSecUnit.AccessibleName = rbDTMF.AccessibleDescription & " " & lblflpSecondary.Text

            pnlPriDTMF.Visible = True
            pnlSecDTMF.Visible = True
            ' The tooltip states the 3 to 7 code rule; rtb_Leave warns when a code has fewer than
            ' 3 characters.
            IDCodeinfo = "When this field is filled in with DTMF codes (0-9,# ,* ,A ,B ,C ,D) the sequence of 3 to 7 codes" & vbCrLf & _
                         "will be decoded at the beginning of each transmission."
            ToolTip1.SetToolTip(rtbPriUnit, IDCodeinfo)
            ToolTip1.SetToolTip(rtbGrpCall, IDCodeinfo)
            ToolTip1.SetToolTip(rtbAllCall, IDCodeinfo)
            ToolTip1.SetToolTip(rtbSecUnit, IDCodeinfo)
        ElseIf rbSelcall.Checked = True Then
            rtbPriUnit.Clear()
            rtbGrpCall.Clear()
            rtbAllCall.Clear()
            rtbSecUnit.Clear()
            ' Selcall never allows the no-de-emphasis option and reuses the DTMF panels, with
            ' labels and names rebuilt from the Selcall prefix.
            chkDecodeNoDeEmphisis.Enabled = False
            chkDecodeNoDeEmphisis.Checked = False

            lblUnitCall.Text = rbSelcall.AccessibleDescription & lblUnitCall.AccessibleDescription
            rtbPriUnit.AccessibleName = rbSelcall.AccessibleDescription & lblUnitCall.AccessibleDescription
            lblGrpCall.Text = rbSelcall.AccessibleDescription & lblGrpCall.AccessibleDescription
            rtbGrpCall.AccessibleName = rbSelcall.AccessibleDescription & lblGrpCall.AccessibleDescription
            lblAllCall.Text = rbSelcall.AccessibleDescription & lblAllCall.AccessibleDescription
            rtbAllCall.AccessibleName = rbSelcall.AccessibleDescription & lblAllCall.AccessibleDescription
            lblSecUnit.Text = rbSelcall.AccessibleDescription & lblSecUnit.AccessibleDescription
            rtbSecUnit.AccessibleName = rbSelcall.AccessibleDescription & " " & lblflpSecondary.Text

            pnlPriDTMF.Visible = True
            pnlSecDTMF.Visible = True
            IDCodeinfo = "When this field is filled in with ID codes (0-9, A, B, C, D) the sequence of 3 to 7 codes will " & vbCrLf & _
                         "decoded at the beginning of each transmission."
            ToolTip1.SetToolTip(rtbPriUnit, IDCodeinfo)
            ToolTip1.SetToolTip(rtbGrpCall, IDCodeinfo)
            ToolTip1.SetToolTip(rtbAllCall, IDCodeinfo)
            ToolTip1.SetToolTip(rtbSecUnit, IDCodeinfo)
        End If
    End Sub

    Public Sub ChkListenIn_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ChkListenIn.Click
        ' The listen-in time box and its label are usable only while the box is checked; SetScreen
        ' is called after the change.
        If ChkListenIn.CheckState = CheckState.Checked Then
            rtbListenInTime.Enabled = True
            lblListenInTime.Enabled = True
        Else
            rtbListenInTime.Enabled = False
            lblListenInTime.Enabled = False
        End If
        Call SetScreen()
    End Sub

    Public Sub optGuardMode_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optGuardMode_2.Click, _
                                                                                                                  _optGuardMode_3.Click, _
                                                                                                                  _optGuardMode_4.Click, _
                                                                                                                  _optGuardMode_5.Click, _
                                                                                                                  _optGuardMode_6.Click, _
                                                                                                                  _optGuardMode_0.Click, _
                                                                                                                  rbSw_On_Called.Click
        Static optGuardMode_IsLoading As Boolean = False
        ' Any guard-mode option, or rbSw_On_Called, hides the digital/analog group, the decode
        ' label, and both the primary and secondary panels with their labels before SetScreen is
        ' called.
        flpDigital_Analog.Visible = False
        lblDecodeProg.Visible = False

        pnlPrimary.Visible = False
        lblflpPrimary.Visible = False
        pnlSecondary.Visible = False
        lblflpSecondary.Visible = False
        Call SetScreen()
    End Sub

End Class
