' Filters and commits keystrokes for the channel form's text boxes through one KeyPress handler
' that picks its rules from the sending control's Name. The code, ID and numeric fields share one
' pattern. Backspace passes through, and Escape restores the form-level OldValue. Enter swallows
' the key, restores MaxLength from MyLength and calls rtb_Leave to commit, and any other key is
' checked against a per-field character set. The two frequency boxes instead pass the key to
' EnterFreq, then enable or disable the DMR panel depending on whether the receive and transmit
' frequencies differ.
Imports System.Math
Imports System.Convert
Imports System.Runtime.InteropServices

Partial Class frmConvChnl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wired to eleven boxes; a box without its own Case falls to the final digits-only branch,
    ''' which is how the RAN, time-out and DMR destination fields are filtered.
    ''' </summary>
    Private Sub rtb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTxFreq.KeyPress, rtbRxFreq.KeyPress, rtbDestID.KeyPress, rtbTXRAN.KeyPress, rtbRXGroupVoice.KeyPress, rtbRXRAN.KeyPress, rtbDTMF.KeyPress, rtbIDCode.KeyPress, rtbTXTimeOut.KeyPress, rtbDMR_DestID.KeyPress, rtbRepeaterAddress.KeyPress
        Dim KeyCode As Short
        Dim KeyAscii As Short
        ' Holding sender as Object makes .name, .text, .MaxLength and .SelectionAlignment
        ' late-bound, so every wired box must expose those members at run time.
        Dim obj As Object = sender

        Select Case obj.name
            Case "rtbDTMF"
                Select Case e.KeyChar
                    ' The empty Case lets Backspace through; without it the Case Else filter would
                    ' reject character 8 as not in the allowed set.
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        ' Escape undoes edits by restoring OldValue, a single form-level value
                        ' rather than one per box.
                        sender.text = OldValue
                    Case Chr(Keys.Return)
                        e.Handled = True

                        ' Reset back to 0 if necessary
                        If sender.text = vbCr Or _
                                sender.text = vbLf Then
                            sender.text = "0"
                        End If

                        ' Clearing KeyChar as well as setting Handled keeps the rich text box from
                        ' inserting a new line.
                        e.KeyChar = vbNullChar

                        sender.MaxLength = MyLength
                        ' Commits through rtb_Leave without moving focus; of all the branches,
                        ' only this DTMF one then records the committed text as the new OldValue.
                        rtb_Leave(sender, New EventArgs())
                        OldValue = sender.text


                    Case Else
                        ' Uppercasing first lets lowercase letters pass; InStr returns 0 when the
                        ' character is absent, so 'b' is stored as 'B' while 'e' becomes 'E' and
                        ' is rejected.
                        e.KeyChar = UCase(e.KeyChar)
                        If InStr("0123456789*#ABCD", e.KeyChar) = 0 Then
                            e.Handled = True
                        End If


                End Select
                ' Centred alignment is reapplied to the current selection after every key,
                ' including rejected ones.
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbIDCode"

                Select Case e.KeyChar
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue
                    ' Space clears the whole field, and the null KeyChar keeps the space itself
                    ' from being typed.
                    Case Chr(Keys.Space)
                        sender.text = ""
                        e.KeyChar = vbNullChar
                    Case Chr(Keys.Return)
                        e.Handled = True
                        ' Reset back to 0 if necessary
                        If sender.text = vbCr Or _
                                sender.text = vbLf Then
                            sender.text = "0"
                        End If

                        e.KeyChar = vbNullChar

                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New EventArgs())
                    Case Else
                        e.KeyChar = UCase(e.KeyChar)
                        ' Same set as the DTMF field but without * and #.
                        If InStr("0123456789ABCD", e.KeyChar) = 0 Then
                            e.Handled = True
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbRXGroupVoice"

                Select Case e.KeyChar
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue
                    Case Chr(Keys.Space)
                        sender.text = ""
                        e.KeyChar = vbNullChar
                    Case Chr(Keys.Return)
                        e.Handled = True


                        ' Reset back to 0 if necessary
                        If sender.text = vbCr Or _
                                sender.text = vbLf Then
                            sender.text = "0"
                        End If

                        e.KeyChar = vbNullChar

                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New EventArgs())

                    Case Else
                        ' Only characters for which Char.IsDigit is true are accepted; that test
                        ' also accepts non-ASCII decimal digits.
                        If Not (Char.IsDigit(e.KeyChar)) Then
                            e.Handled = True
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbDestID"
                Select Case e.KeyChar
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue
                    Case Chr(Keys.Space)
                        sender.text = ""
                        e.KeyChar = vbNullChar
                    Case Chr(Keys.Return)
                        e.Handled = True
                        ' Reset back to 0 if necessary
                        If sender.text = vbCr Or _
                                sender.text = vbLf Then
                            sender.text = "0"
                        End If

                        e.KeyChar = vbNullChar

                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New EventArgs())
                    Case Else
                        If Not (Char.IsDigit(e.KeyChar)) Then
                            e.Handled = True
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbRepeaterAddress"
                Select Case e.KeyChar
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue

                    Case Chr(Keys.Return)
                        e.Handled = True

                        ' Unlike the other fields, a bare line break here is reset to an empty
                        ' string rather than 0, leaving the address blank.
                        If sender.text = vbCr Or _
                                sender.text = vbLf Then
                            sender.text = ""
                        End If

                        e.KeyChar = vbNullChar

                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New EventArgs())
                    Case Else
                        If Not (Char.IsDigit(e.KeyChar)) Then
                            e.Handled = True
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbRxFreq"
                ' The key is saved before EnterFreq runs and written back afterwards, so EnterFreq
                ' can block a key through Handled, but any replacement it makes to KeyChar is
                ' overwritten.
                KeyCode = Asc(e.KeyChar)
                ' Typing a frequency by hand moves the frequency table selector back to its first
                ' entry.
                If cmbRxFrqTable.SelectedIndex <> 0 Then                                          'change Rx/Tx Freq
                    cmbRxFrqTable.SelectedIndex = 0
                End If
                EnterFreq(e, sender)
                ' Not applies to the whole comparison, so the panel opens only on a DMR model
                ' whose Rx and Tx values differ, e.g. 145.5 and 150.5; equal values disable it and
                ' clear repeater mode. KeyPress fires before the key is inserted, so the check
                ' uses the text as it was before this key.
                If DMR_model And Not Val(rtbRxFreq.Text) = Val(rtbTxFreq.Text) Then
                    pnlDMR.Enabled = True                                           'repeater mode required if different freq.
                Else
                    pnlDMR.Enabled = False
                    chkRepeaterMode.CheckState = CheckState.Unchecked
                End If
                ' Enter becomes character 0, which is then marked handled so nothing is inserted.
                If KeyCode = 13 Then
                    KeyCode = 0
                End If
                e.KeyChar = Chr(KeyCode)
                If KeyCode = 0 Then
                    e.Handled = True
                End If
            Case "rtbTxFreq"
                KeyAscii = Asc(e.KeyChar)
                ' '=' copies the receive frequency into the transmit box before EnterFreq sees the
                ' key.
                If e.KeyChar = "=" Then
                    rtbTxFreq.Text = rtbRxFreq.Text
                End If

                If e.KeyChar = "+" Then
                    ' '+' applies a fixed 5.0 offset: Rx text '145.5' gives Val 145.5, adding 5.0
                    ' gives 150.5, and Str writes ' 150.5' with a leading space in the sign
                    ' position.
                    rtbTxFreq.Text = Str(Val(rtbRxFreq.Text) + 5.0)
                End If

                rtbTxFreq.SelectionAlignment = HorizontalAlignment.Center
                If cmbRxFrqTable.SelectedIndex <> 0 Then                                          'change Rx/Tx Freq
                    cmbRxFrqTable.SelectedIndex = 0
                End If
                EnterFreq(e, sender)
                If DMR_model And Not Val(rtbRxFreq.Text) = Val(rtbTxFreq.Text) Then
                    pnlDMR.Enabled = True                                           'repeater mode required if different freq.
                Else
                    pnlDMR.Enabled = False
                    chkRepeaterMode.CheckState = CheckState.Unchecked
                End If
                If KeyAscii = 13 Then
                    KeyAscii = 0                                                'remove extra beep with enter key
                End If
                e.KeyChar = Chr(KeyAscii)
                If KeyAscii = 0 Then
                    e.Handled = True
                End If
            ' Fallback for rtbTXRAN, rtbRXRAN, rtbTXTimeOut and rtbDMR_DestID, which accept digits
            ' only and have no Space-to-clear shortcut.
            Case Else
                Select Case e.KeyChar
                    Case Chr(Keys.Back)
                    Case Chr(Keys.Escape)
                        sender.text = OldValue
                    Case Chr(Keys.Return)
                        e.Handled = True
                        ' Reset back to 0 if necessary
                        If sender.text = vbCr Or _
                                sender.text = vbLf Then
                            sender.text = "0"
                        End If

                        e.KeyChar = vbNullChar

                        ' Every commit branch restores MaxLength from the form-level MyLength
                        ' before calling rtb_Leave.
                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New EventArgs())
                    Case Else
                        If Not (Char.IsDigit(e.KeyChar)) Then
                            e.Handled = True
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
        End Select

    End Sub

End Class
