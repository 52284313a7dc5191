' Adjusts the advanced options form so that only the controls that matter for the current
' selections are shown or enabled, and sets the captions of the primary and secondary code panels.
' SetScreen reads the switch option flag, the guard mode radio buttons, the listen-in and PQC
' check boxes, DigitalMode and one byte of RadioData.ChanStruct. From these it sets the
' visibility, the enabled state and sometimes the checked state of dependent controls, and writes
' nothing outside the form's controls. chkPQC_Click clears the call-related boxes when PQC is
' turned off and then calls SetScreen, so SetScreen must run after any change to the inputs it
' reads.
Partial Friend Class frmAdvancedOpt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The guard mode branches below are exclusive and the first checked mode wins. If none of the
    ''' listed radio buttons is checked, only the switch panel and relay time steps run, and every
    ''' other control keeps its previous state.
    ''' </summary>
    Private Sub SetScreen()

        ' The switch option panel and its label follow SevenSerEn alone, whatever the guard mode.
        If SevenSerEn = True Then
            pnlSwOpt.Visible = True
            lblSwOpt.Visible = True
        Else
            pnlSwOpt.Visible = False
            lblSwOpt.Visible = False
        End If

        ' This only enables the relay close time box; the branches below decide separately whether
        ' it is visible, so it can be enabled while hidden.
        If _optGuardMode_4.Checked = True Then
            rtbRelayCloseTime.Enabled = True
        Else
            rtbRelayCloseTime.Enabled = False
        End If

        ' Modes 0 and 2 and rbSw_On_Called share one layout, in which the listen-in and PQC check
        ' boxes decide which code panels appear.
        If _optGuardMode_0.Checked = True Or rbSw_On_Called.Checked = True Or _optGuardMode_2.Checked = True Then
            pnlListenIn.Visible = True
            ' The listen-in time and its label are enabled only while listen-in is checked. The
            ' panel itself stays visible so the box can still be ticked.
            If ChkListenIn.CheckState = CheckState.Checked Then
                rtbListenInTime.Enabled = True
                lblListenInTime.Enabled = True
            Else
                rtbListenInTime.Enabled = False
                lblListenInTime.Enabled = False
            End If

            chkGroupCall.Enabled = True
            chkMonTrip.Enabled = True
            chkAllCall.Enabled = True

            ' The test is true whenever bit &H40 of byte 8 is set, since &HC0 includes that bit. A
            ' value of &H40 or &HC0 hides the PQC panel, while &H80 alone falls through to the
            ' DigitalMode check.
            If (RadioData.ChanStruct(SP, 8) And &HC0) = &HC0 Or (RadioData.ChanStruct(SP, 8) And &H40) = &H40 Then
                pnlPQC.Visible = False
            Else
                If DigitalMode Then
                    pnlPQC.Visible = False
                Else
                    pnlPQC.Visible = True
                End If
            End If

            ' The four combinations of listen-in and PQC are handled one by one, and each sets the
            ' same controls, so the layout here depends only on these two boxes. Captions are
            ' rewritten even on hidden panels, so they are already correct when a panel is later
            ' shown.
            If ChkListenIn.Checked And chkPQC.Checked Then
                flpDigital_Analog.Visible = True
                lblDecodeProg.Visible = True
                pnlPrimary.Visible = True
                lblflpPrimary.Visible = True
                lblflpPrimary.Text = "Paging Quiet Call Decode"
                pnlDigitalPrimary.Visible = True
                lblDigitalPrimary.Text = "Paging Quiet Call Decode (Individual ID code)"
                pnlSecondary.Visible = True
                lblflpSecondary.Visible = True
                lblflpSecondary.Text = "Listen In Code"
                pnlDigitalSecondary.Visible = True
                lblDigitalSecondary.Text = "Listen In Code (Individual ID code)"
                ' With listen-in active, the transpond boxes are disabled and also cleared. A
                ' disabled box cannot be unticked by the user and would otherwise keep its old
                ' value.
                ChkTranspondTurnOff.Enabled = False
                ChkTranspondTurnOff.Checked = False
                chkDigSecTranspond.Enabled = False
                chkDigSecTranspond.Checked = False
                ' With both features on, guard modes 3 to 6 and the relay close time are hidden,
                ' so none of those modes can be picked.
                _optGuardMode_3.Visible = False
                _optGuardMode_4.Visible = False
                rtbRelayCloseTime.Visible = False
                lblUOMRelayCloseTime.Visible = False
                _optGuardMode_5.Visible = False
                _optGuardMode_6.Visible = False
            ElseIf ChkListenIn.Checked And Not chkPQC.Checked Then
                flpDigital_Analog.Visible = True
                lblDecodeProg.Visible = True
                pnlPrimary.Visible = False
                lblflpPrimary.Visible = False
                lblflpPrimary.Text = "Paging Quiet Call Decode"
                pnlDigitalPrimary.Visible = False
                lblDigitalPrimary.Text = "Paging Quiet Call Decode (Individual ID code)"
                pnlSecondary.Visible = True
                lblflpSecondary.Visible = True
                lblflpSecondary.Text = "Listen In Code"
                pnlDigitalSecondary.Visible = True
                lblDigitalSecondary.Text = "Listen In Code (Individual ID code)"
                ChkTranspondTurnOff.Enabled = False
                ChkTranspondTurnOff.Checked = False
                chkDigSecTranspond.Enabled = False
                chkDigSecTranspond.Checked = False
                _optGuardMode_3.Visible = False
                ' Listen-in without PQC still offers modes 4 and 5 with the relay close time, but
                ' hides modes 3 and 6.
                _optGuardMode_4.Visible = True
                rtbRelayCloseTime.Visible = True
                lblUOMRelayCloseTime.Visible = True
                _optGuardMode_5.Visible = True
                _optGuardMode_6.Visible = False

            ElseIf Not ChkListenIn.Checked And chkPQC.Checked Then
                flpDigital_Analog.Visible = True
                lblDecodeProg.Visible = True
                pnlPrimary.Visible = True
                lblflpPrimary.Visible = True
                lblflpPrimary.Text = "Paging Quiet Call Decode"
                pnlDigitalPrimary.Visible = True
                lblDigitalPrimary.Text = "Paging Quiet Call Decode (Individual ID code)"
                pnlSecondary.Visible = False
                lblflpSecondary.Visible = False
                lblflpSecondary.Text = "Listen In Code"
                pnlDigitalSecondary.Visible = False
                lblDigitalSecondary.Text = "Listen In Code (Individual ID code)"
                ' The transpond boxes are enabled again here, but their checked state is left as
                ' it was.
                ChkTranspondTurnOff.Enabled = True
                chkDigSecTranspond.Enabled = True
                _optGuardMode_3.Visible = True
                _optGuardMode_4.Visible = False
                rtbRelayCloseTime.Visible = False
                lblUOMRelayCloseTime.Visible = False
                _optGuardMode_5.Visible = False
                _optGuardMode_6.Visible = False

            ElseIf Not ChkListenIn.Checked And Not chkPQC.Checked Then
                ' With neither feature checked, the whole decode area is hidden and guard modes 3
                ' to 6 are all offered.
                flpDigital_Analog.Visible = False
                lblDecodeProg.Visible = False
                pnlPrimary.Visible = False
                lblflpPrimary.Visible = False
                lblflpPrimary.Text = "Paging Quiet Call Decode"
                pnlDigitalPrimary.Visible = False
                lblDigitalPrimary.Text = "Paging Quiet Call Decode (Individual ID code)"
                pnlSecondary.Visible = False
                lblflpSecondary.Visible = False
                lblflpSecondary.Text = "Listen In Code"
                pnlDigitalSecondary.Visible = False
                lblDigitalSecondary.Text = "Listen In Code (Individual ID code)"

                ChkTranspondTurnOff.Enabled = True
                chkDigSecTranspond.Enabled = True
                _optGuardMode_3.Visible = True
                _optGuardMode_4.Visible = True
                rtbRelayCloseTime.Visible = True
                lblUOMRelayCloseTime.Visible = True
                _optGuardMode_5.Visible = True
                _optGuardMode_6.Visible = True
            End If

        ElseIf _optGuardMode_3.Checked = True Then
            ' In mode 3 the listen-in panel is hidden and the secondary code panel is always
            ' shown, captioned as the off code. The PQC box then decides the primary panel and
            ' which other modes are shown. The visibility of mode 3 itself is not changed here.
            pnlListenIn.Visible = False
            chkGroupCall.Enabled = True
            chkMonTrip.Enabled = True
            chkAllCall.Enabled = True

            ' This is the same bit test as in the first branch: bit &H40 set, or DigitalMode true,
            ' hides the PQC panel.
            If (RadioData.ChanStruct(SP, 8) And &HC0) = &HC0 Or (RadioData.ChanStruct(SP, 8) And &H40) = &H40 Then
                pnlPQC.Visible = False
            Else
                If DigitalMode Then
                    pnlPQC.Visible = False
                Else
                    pnlPQC.Visible = True
                End If
            End If
            flpDigital_Analog.Visible = True
            lblDecodeProg.Visible = True
            pnlSecondary.Visible = True
            lblflpSecondary.Visible = True
            lblflpSecondary.Text = "GateGuard Off Code"
            pnlDigitalSecondary.Visible = True
            lblDigitalSecondary.Text = "GateGuard Off Code (Individual ID code)"
            ChkTranspondTurnOff.Enabled = True
            chkDigSecTranspond.Enabled = True
            ' With PQC checked, the primary panel carries the paging quiet call decode and modes 4
            ' to 6 are hidden. Otherwise the primary panel is hidden and those modes appear.
            If chkPQC.Checked Then
                _optGuardMode_4.Visible = False
                rtbRelayCloseTime.Visible = False
                lblUOMRelayCloseTime.Visible = False
                _optGuardMode_5.Visible = False
                _optGuardMode_6.Visible = False
                pnlPrimary.Visible = True
                lblflpPrimary.Visible = True
                lblflpPrimary.Text = "Paging Quiet Call Decode"
                pnlDigitalPrimary.Visible = True
                lblDigitalPrimary.Text = "Paging Quiet Call Decode (Individual ID code)"
            Else
                _optGuardMode_4.Visible = True
                rtbRelayCloseTime.Visible = True
                lblUOMRelayCloseTime.Visible = True
                _optGuardMode_5.Visible = True
                _optGuardMode_6.Visible = True
                pnlPrimary.Visible = False
                lblflpPrimary.Visible = False
                pnlDigitalPrimary.Visible = False
            End If

        ElseIf _optGuardMode_4.Checked = True Or _optGuardMode_5.Checked = True Then
            ' Modes 4 and 5 always hide the PQC panel and show the primary panel for the guard
            ' code. The group, monitor and all call boxes are disabled and cleared, so no hidden
            ' selection survives.
            pnlListenIn.Visible = True
            pnlPQC.Visible = False
            flpDigital_Analog.Visible = True
            lblDecodeProg.Visible = True
            pnlPrimary.Visible = True
            lblflpPrimary.Visible = True
            lblflpPrimary.Text = "GateGuard Code"
            pnlDigitalPrimary.Visible = True
            lblDigitalPrimary.Text = "GateGuard Code (Individual ID code)"
            chkGroupCall.Enabled = False
            chkGroupCall.Checked = False
            chkMonTrip.Enabled = False
            chkMonTrip.Checked = False
            chkAllCall.Enabled = False
            chkAllCall.Checked = False

            ' Listen-in decides the secondary panel. When it is checked, the panel holds the
            ' listen-in code, modes 3 and 6 are hidden, and the transpond boxes are disabled and
            ' cleared as in the first branch.
            If ChkListenIn.Checked Then
                _optGuardMode_3.Visible = False
                _optGuardMode_6.Visible = False
                pnlSecondary.Visible = True
                lblflpSecondary.Visible = True
                lblflpSecondary.Text = "Listen In Code"
                pnlDigitalSecondary.Visible = True
                lblDigitalSecondary.Text = "Listen In Code (Individual ID code)"
                ChkTranspondTurnOff.Enabled = False
                ChkTranspondTurnOff.Checked = False
                chkDigSecTranspond.Enabled = False
                chkDigSecTranspond.Checked = False
            Else
                ' The secondary captions are not reset here, because every branch that shows that
                ' panel writes its own caption.
                _optGuardMode_3.Visible = True
                _optGuardMode_6.Visible = True
                pnlSecondary.Visible = False
                lblflpSecondary.Visible = False
                pnlDigitalSecondary.Visible = False
            End If
        ElseIf _optGuardMode_6.Checked = True Then
            ' Mode 6 hides both the listen-in and PQC panels and uses both code panels: primary
            ' for the on code and secondary for the off code, with the transpond boxes enabled.
            pnlListenIn.Visible = False
            pnlPQC.Visible = False
            chkGroupCall.Enabled = False
            chkGroupCall.Checked = False
            chkMonTrip.Enabled = False
            chkMonTrip.Checked = False
            chkAllCall.Enabled = False
            chkAllCall.Checked = False
            flpDigital_Analog.Visible = True
            lblDecodeProg.Visible = True
            pnlPrimary.Visible = True
            lblflpPrimary.Visible = True
            lblflpPrimary.Text = "GateGuard On Code"
            pnlDigitalPrimary.Visible = True
            lblDigitalPrimary.Text = "GateGuard On Code (Individual ID code)"
            pnlSecondary.Visible = True
            lblflpSecondary.Visible = True
            lblflpSecondary.Text = "GateGuard Off Code"
            pnlDigitalSecondary.Visible = True
            lblDigitalSecondary.Text = "GateGuard Off Code (Individual ID code)"
            ChkTranspondTurnOff.Enabled = True
            chkDigSecTranspond.Enabled = True
        End If

    End Sub

    Private Sub chkPQC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPQC.Click
        ' By the time Click is raised, the box already shows its new state, so this test reads the
        ' value the user just chose.
        If Not chkPQC.Checked Then
            ' Turning PQC off clears the all call, group call and monitor trip boxes. Setting
            ' CheckState in code does not raise Click, so the group and all call handlers are
            ' called directly; the monitor trip handler is not called.
            chkAllCall.CheckState = CheckState.Unchecked
            chkGroupCall.CheckState = CheckState.Unchecked
            chkMonTrip.CheckState = CheckState.Unchecked
            Call chkGroupCall_Click(chkGroupCall, New System.EventArgs())
            Call chkAllCall_Click(chkAllCall, New System.EventArgs())
        End If
        ' SetScreen runs last so that it sees the cleared boxes and the new PQC state.
        Call SetScreen()
    End Sub

End Class
