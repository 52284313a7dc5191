' Validates the advanced options before they are accepted, and returns True only when it finds no
' conflict. In digital mode it compares the primary and secondary digital IDs by numeric value,
' against each other and against the unit ID on frmMain. In DTMF or Selcall mode it checks minimum
' lengths and looks for duplicates among the unit, group, all-call and remote codes. Each call
' reports at most one problem: the first one found builds a message and title, turns the offending
' boxes red, shows a message box and sets rtn to DialogResult.No. A collision that involves a
' hidden digital field raises no message; that field's text is overwritten instead.
Partial Friend Class frmAdvancedOpt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When a message is shown the function ends without reaching Return, so it yields the Boolean
    ''' default, False.
    ''' </summary>
    Private Function CheckForm() As Boolean
        ' msg serves as the error flag: an empty string means valid, and later checks test its
        ' length so they are skipped once an error has been recorded.
        Dim msg As String = ""
        Dim title As String = ""

        If DigitalMode Then
            ' Val reads leading digits, so "012" and "12" both give 12 and count as equal, and an
            ' empty box gives 0. Only the first matching branch of this ElseIf chain runs, so a
            ' secondary collision is not looked at when the primary one already matched.
            If Val(rtbDigitalPrimary.Text) = Val(frmMain.rtbDMRUnitID.Text) Then
                If Me.pnlDigitalPrimary.Visible Then
                    msg = "The " & Me.lblDigitalPrimary.Text & "of " & Me.rtbDigitalPrimary.Text & ", and the " & vbNewLine & frmMain.lblDMRUnitID.Text & "of  " & frmMain.rtbDMRUnitID.Text & ", cannot be the same."
                    title = "Same Code Error"
                    Me.rtbDigitalPrimary.ForeColor = Color.Red
                Else
                    ' The primary field is hidden here, so no message is raised and its text is
                    ' replaced with a model-specific value. If neither model flag is set, the text
                    ' is left unchanged and the collision passes with no error.
                    If NXDN_model Then
                        Me.rtbDigitalPrimary.Text = 65534
                    ElseIf DMR_model Then
                        Me.rtbDigitalPrimary.Text = 0
                    End If
                End If
            ElseIf Val(rtbDigitalSecondary.Text) = Val(frmMain.rtbDMRUnitID.Text) Then
                If Me.pnlDigitalSecondary.Visible Then
                    msg = "The " & Me.lblDigitalSecondary.Text & "of " & Me.rtbDigitalSecondary.Text & ", and the " & vbNewLine & frmMain.lblDMRUnitID.Text & "of " & frmMain.rtbDMRUnitID.Text & ", cannot be the same."
                    title = "Same Code Error"
                    Me.rtbDigitalSecondary.ForeColor = Color.Red
                Else
                    If NXDN_model Then
                        Me.rtbDigitalSecondary.Text = 65534
                    ElseIf DMR_model Then
                        Me.rtbDigitalSecondary.Text = 0
                    End If
                End If
            ElseIf Val(rtbDigitalPrimary.Text) = Val(rtbDigitalSecondary.Text) Then
                ' If both fields are visible, this is an error. If only one is visible, the hidden
                ' one is overwritten. If both are hidden, none of these branches matches and
                ' nothing changes.
                If Me.pnlDigitalPrimary.Visible And Me.pnlDigitalSecondary.Visible Then
                    msg = "The " & Me.lblDigitalPrimary.Text & "of " & Me.rtbDigitalPrimary.Text & ", and the " & vbNewLine & Me.lblDigitalSecondary.Text & "of " & Me.rtbDigitalSecondary.Text & ", cannot be the same."
                    title = "Same Code Error"
                    Me.rtbDigitalPrimary.ForeColor = Color.Red
                    Me.rtbDigitalSecondary.ForeColor = Color.Red
                ElseIf Me.pnlDigitalPrimary.Visible And Me.pnlDigitalSecondary.Visible = False Then
                    If NXDN_model Then
                        Me.rtbDigitalSecondary.Text = 65534
                    ElseIf DMR_model Then
                        Me.rtbDigitalSecondary.Text = 0
                    End If
                ElseIf Me.pnlDigitalPrimary.Visible = False And Me.pnlDigitalSecondary.Visible Then
                    If NXDN_model Then
                        Me.rtbDigitalPrimary.Text = 65534
                    ElseIf DMR_model Then
                        Me.rtbDigitalPrimary.Text = 0
                    End If
                End If
            End If

        ElseIf Me.rbDTMF.Checked Or Me.rbSelcall.Checked Then

            'Check console/local characters
            If Me.pnlPrimary.Visible Then
                ' Each code must be at least three characters long; an empty box has Len 0 and
                ' fails.
                If Len(Me.rtbPriUnit.Text) < 3 Then
                    msg = "The number of characters for " & Me.lblUnitCall.Text & " is less than the 3 required."
                    title = Me.lblUnitCall.Text & " Length Error"
                    Me.rtbPriUnit.ForeColor = Color.Red

                ElseIf Me.chkGroupCall.Checked And Len(Me.rtbGrpCall.Text) < 3 Then
                    msg = "The number of characters for " & Me.lblGrpCall.Text & " is less than the 3 required."
                    title = Me.lblGrpCall.Text & " Length Error"
                    Me.rtbGrpCall.ForeColor = Color.Red

                ElseIf Me.chkAllCall.Checked And Len(Me.rtbAllCall.Text) < 3 Then
                    msg = "The number of characters for " & Me.lblAllCall.Text & " is less than the 3 required."
                    title = Me.lblAllCall.Text & " Length Error"
                    Me.rtbAllCall.ForeColor = Color.Red

                ElseIf Me.chkGroupCall.Checked And Me.rtbPriUnit.Text = Me.rtbGrpCall.Text Then
                    msg = "The " & Me.lblUnitCall.Text & " and the " & Me.lblGrpCall.Text & " cannot be the same."
                    title = "Same Code Error"
                    Me.rtbPriUnit.ForeColor = Color.Red
                    Me.rtbGrpCall.ForeColor = Color.Red

                ElseIf Me.chkAllCall.Checked And Me.rtbPriUnit.Text = Me.rtbAllCall.Text Then
                    msg = "The " & Me.lblUnitCall.Text & " and the " & Me.lblAllCall.Text & " cannot be the same."
                    title = "Same Code Error"
                    Me.rtbPriUnit.ForeColor = Color.Red
                    Me.rtbAllCall.ForeColor = Color.Red

                ElseIf Me.chkAllCall.Checked And Me.chkGroupCall.Checked And Me.rtbGrpCall.Text = Me.rtbAllCall.Text Then
                    msg = "The " & Me.lblGrpCall.Text & " and the " & Me.lblAllCall.Text & " cannot be the same."
                    title = "Same Code Error"
                    Me.rtbGrpCall.ForeColor = Color.Red
                    Me.rtbAllCall.ForeColor = Color.Red
                End If
            End If 'End check console/local characters

            'Check remote characters
            If msg.Length = 0 AndAlso Me.pnlSecondary.Visible Then
                If Len(Me.rtbSecUnit.Text) < 3 Then
                    msg = "The number of characters for " & Me.lblflpSecondary.Text & " is less than the 3 required."
                    title = Me.lblflpSecondary.Text & " Length Error"
                    Me.rtbSecUnit.ForeColor = Color.Red

                ElseIf Me.pnlPrimary.Visible And Me.pnlSecondary.Visible Then
                    'Check if primary and secondary call code are the same
                    If Me.rtbPriUnit.Text = Me.rtbSecUnit.Text Then
                        msg = "The " & Me.lblflpPrimary.Text & ", " & Me.lblUnitCall.Text & " and the " & Me.lblflpSecondary.Text & " cannot be the same."
                        title = "Same Code Error"
                        Me.rtbPriUnit.ForeColor = Color.Red
                        Me.rtbSecUnit.ForeColor = Color.Red

                    ElseIf Me.chkGroupCall.Checked And Me.rtbGrpCall.Text = Me.rtbSecUnit.Text Then
                        msg = "The " & Me.lblflpPrimary.Text & ", " & Me.lblGrpCall.Text & " and the " & Me.lblflpSecondary.Text & " cannot be the same."
                        title = "Same Code Error"
                        Me.rtbGrpCall.ForeColor = Color.Red
                        Me.rtbSecUnit.ForeColor = Color.Red

                    ElseIf Me.chkAllCall.Checked And Me.rtbAllCall.Text = Me.rtbSecUnit.Text Then
                        msg = "The " & Me.lblflpPrimary.Text & ", " & Me.lblAllCall.Text & " and the " & Me.lblflpSecondary.Text & " cannot be the same."
                        title = "Same Code Error"
                        Me.rtbAllCall.ForeColor = Color.Red
                        Me.rtbSecUnit.ForeColor = Color.Red
                    End If
                End If
            End If 'End check remote characters
        End If

        ' Boxes coloured red above are not reset to their normal colour anywhere in this function.
        If msg.Length <> 0 Then
            MsgBox(msg, MsgBoxStyle.Exclamation, title)
            ' Records a No result in the form's rtn field. This branch has no Return statement, so
            ' the caller receives False.
            Me.rtn = DialogResult.No
        Else
            Return True
        End If

    End Function

End Class
