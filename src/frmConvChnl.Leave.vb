' Validates and normalizes the channel form's rich-text fields when they lose focus, and handles
' help keys and bandwidth radio-button clicks. One shared Leave handler branches on the control's
' name and checks each value with Range.CompareMinMaxRTB. It relies on the form-level OldValue,
' which holds the last accepted value and is what a rejected entry is reverted to. The loading
' flag suppresses all of this while the form is being filled.
Partial Class frmConvChnl
    Inherits System.Windows.Forms.Form

    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDestID.Leave, rtbDTMF.Leave, rtbIDCode.Leave, rtbRepeaterAddress.Leave, rtbRXGroupVoice.Leave, rtbRxFreq.Leave, rtbTXRAN.Leave, rtbRXRAN.Leave, rtbTxFreq.Leave, rtbTXTimeOut.Leave, rtbDMR_DestID.Leave
        ' Programmatic text changes made while the form is loading must not be validated or
        ' reverted against OldValue.
        If loading Then Exit Sub

        ' A MyLength of zero means no limit is applied, so MaxLength is left as it was.
        If MyLength <> 0 Then
            sender.MaxLength = MyLength
        End If

        ' sender is late-bound Object, so Text, name, focus and similar members are resolved at
        ' run time by name.
        Select Case sender.name

            Case "rtbIDCode"
                ' Only one- or two-character entries are rejected; an empty field is allowed. The
                ' MsgBox result is not read, so OK and Cancel both revert to OldValue and return
                ' focus.
                If Len(sender.Text) < 3 And Len(sender.Text) <> 0 Then
                    sender.ForeColor = Color.Red
                    MsgBox("Error saving form data...ID Code must have 3 characters.", MsgBoxStyle.OkCancel,
                           "Form System Error")
                    sender.ForeColor = Color.Black
                    sender.BackColor = Color.White
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbDestID"
                ' The all-call value 65535 skips the numeric and range checks and only raises a
                ' warning.
                If Not (sender.text = "65535") Then
                    If Not (sender.text = "") Then
                        If Not IsNumeric(sender.Text) Then sender.Text = ""
                    End If
                    Select Case sender.text

                        ' Zero, empty or a bare line feed clears the field rather than storing a
                        ' destination.
                        Case "0", "", vbLf
                            sender.text = ""
                        Case Else
                            If Range.CompareMinMaxRTB(sender) Then
                                ' Subtracting and re-adding 32768 round-trips the text through
                                ' Integer, which normalizes it. For example, "00123" becomes
                                ' -32645, then 123, and is stored as "123".
                                Dim i As Integer = sender.Text - 32768
                                sender.Text = i + 32768
                                OldValue = sender.text
                            Else
                                sender.text = OldValue
                            End If
                            If sender.Text = "" And Not (OldValue = "") Then
                                sender.Text = OldValue
                                sender.focus()
                            End If
                    End Select
                Else
                    ' Only call-type index 2 avoids the warning; any other selection with 65535
                    ' shows it.
                    If cmbCallType.SelectedIndex <> 2 Then MsgBox(
                                                                  "This setting is NOT recommended. Some radio manufactures do not support an All Call (65535) with a Call Type of individual. It is highly recommended to change the Call Type to Group or change the Destination ID away from All Call (65535).",
                                                                  MsgBoxStyle.OkOnly)
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbDMR_DestID"
                ' The DMR all-call value 16777215 likewise bypasses validation.
                If Not (sender.text = "16777215") Then
                    If Not (sender.text = "") Then
                        If Not IsNumeric(sender.Text) Then sender.Text = ""
                    End If
                    Select Case sender.text
                        Case "0", "", vbLf
                            sender.text = ""
                        Case Else
                            ' When the range check passes, the typed text is kept as entered and
                            ' OldValue is not updated here.
                            If Range.CompareMinMaxRTB(sender) Then

                            Else
                                sender.text = OldValue
                            End If
                            If sender.Text = "" And Not (OldValue = "") Then
                                sender.Text = OldValue
                                sender.focus()
                            End If
                    End Select
                Else
                    ' Unlike the 65535 case, this warning appears only when call-type index 2 is
                    ' selected.
                    If (cmbDMR_CallType.SelectedIndex = 2) And rtbDMR_DestID.Text = "16777215" Then MsgBox(
                                                                                                           "This setting is NOT recommended. Some radio manufactures do not support an All Call (16777215) with a Call Type of individual. It is highly recommended to change the Call Type to Group or change the Destination ID away from All Call (16777215).",
                                                                                                           MsgBoxStyle.OkOnly)
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center


            Case "rtbRXGroupVoice"
                If Not (sender.text = "") Then
                    If Not IsNumeric(sender.Text) Then sender.Text = ""
                End If
                ' Only a bare line feed is cleared here, so "0" and empty text go on to the range
                ' check.
                Select Case sender.text
                    Case vbLf
                        sender.text = ""
                    Case Else
                        If Range.CompareMinMaxRTB(sender) Then
                            Dim i As Integer = sender.Text - 32768
                            sender.Text = i + 32768
                            OldValue = sender.text
                        Else
                            sender.text = OldValue
                        End If
                        If sender.Text = "" And Not (OldValue = "") Then
                            sender.Text = OldValue
                            sender.focus()
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center

            Case "rtbRxFreq", "rtbTxFreq"
                ' A typed frequency resets the frequency-table selection to its first entry before
                ' EnterFreqCR processes the text.
                If cmbRxFrqTable.SelectedIndex <> 0 Then cmbRxFrqTable.SelectedIndex = 0
                ' The wideband and narrow buttons are enabled only under WidebandEn, and the
                ' digital-narrow and super-narrow buttons only for NXDN_model.
                If WidebandEn Then
                    rbWideband.Enabled = True
                    rbNarrow.Enabled = True
                    If NXDN_model Then
                        rbDigitalNarrow.Enabled = True
                        rbSuperNarrow.Enabled = True
                    Else
                        rbDigitalNarrow.Enabled = False
                        rbSuperNarrow.Enabled = False
                    End If
                End If
                EnterFreqCR(sender)

            Case "rtbRepeaterAddress"
                ' Val returns 0 for empty or non-numeric text, so such input clears the field and
                ' also clears OldValue.
                If Val(sender.text) = 0 Then
                    sender.text = ""
                    OldValue = sender.text
                Else
                    If Range.CompareMinMaxRTB(sender) Then
                        sender.text = sender.Text
                        OldValue = sender.text
                    Else

                        sender.text = OldValue
                    End If
                    If sender.Text = "" And Not (OldValue = "") Then
                        sender.Text = OldValue
                        sender.focus()
                    End If
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center

            Case "rtbDTMF"
                If Len(sender.Text) < 3 And Len(sender.Text) <> 0 Then
                    sender.ForeColor = Color.Red
                    MsgBox("Error saving form data...DTMF ANI Code must have 3 characters.", MsgBoxStyle.OkCancel,
                           "Form System Error")
                    sender.ForeColor = Color.Black
                    sender.BackColor = Color.White
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center

            Case Else
                ' This branch covers the RAN and timeout fields. CByte normalizes text such as
                ' "007" to "7" and needs the value within 0 to 255, or it raises an overflow.
                If Range.CompareMinMaxRTB(sender) Then
                    sender.text = CByte(sender.Text)
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And Not (OldValue = "") Then
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
        End Select
    End Sub

    ''' <summary>
    ''' Takes the last three characters of the cmbRxScc item at Index and reads them as octal
    ''' through the "&amp;O" prefix, then offsets the result by 32768. For example, an item ending
    ''' "023" gives &amp;O023 = 19, which returns 32787. Index is passed ByRef but is not changed.
    ''' </summary>
    Private Function DQCCodeFromIndex(ByRef Index As Short) As Integer
        Dim K As String
        K = "&O" & Trim(Microsoft.VisualBasic.Right(cmbRxScc.Items(Index), 3))
        Return 32768 + CInt(K)
    End Function

    Private Sub frmConvChnl_KeyDown(Sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F1 opens help by clicking a frmMain menu item. MURS is checked before NXDN_model, and
        ' the Q-series item is used otherwise.
        If e.KeyValue = Keys.F1 Then
            If MURS Then
                frmMain.tsmQ_Series.PerformClick()
            ElseIf NXDN_model Then
                frmMain.tsmNXDN_Series.PerformClick()
            Else : frmMain.tsmQ_Series.PerformClick()
            End If
        ElseIf e.Alt And e.KeyValue = Keys.F4 Then
            Me.Close()
        End If
    End Sub

    Private Sub rbNarrow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNarrow.Click
        ' A Click can arrive without the button ending up checked, so only the checked button
        ' updates the digital/analog visibility.
        If sender.checked Then SetDigAnalogVisible(sender)
    End Sub
    Private Sub rbBandwidth_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rbWideband.Click, rbSuperNarrow.Click, rbDigitalNarrow.Click
        If sender.checked Then SetDigAnalogVisible(sender)
    End Sub

End Class
