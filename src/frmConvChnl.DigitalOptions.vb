' These handlers for the channel form's digital options keep its controls consistent with one
' another: a chosen channel mode, signalling type, call type or repeater/TDMA setting enables,
' clears or reloads the controls that depend on it. Values are reloaded from RadioData preference
' arrays indexed by the shared SP, which most handlers reset to 0 before reading.
' SetDigAnalogVisible also changes power-save controls on frmMain, so this form and the main form
' share state. The signalling handlers call the group-call click handlers directly so the group
' voice box follows the checkbox they have just cleared.
Imports RQX_PCPS.Types

Partial Friend Class frmConvChnl
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the panel set by the sender's Name, read late-bound. Any name other than the four
    ''' radio buttons tested below changes nothing.
    ''' </summary>
    Private Sub SetDigAnalogVisible(ByVal sender As System.Object)
        Dim senderName As Object

        senderName = sender.name

        If senderName = "rbDigitalNarrow" OrElse senderName = "rbSuperNarrow" Then
            pnlRXAnalog.Visible = False
            pnlTXAnalog.Visible = False
            ' DMR_model chooses which pair of digital panels appears. Exactly one of the digital
            ' or DMR pairs is visible after this block.
            If DMR_model = True Then
                pnlRXDigital.Visible = False
                pnlTXDigital.Visible = False
                pnlRX_DMR.Visible = True
                pnlTX_DMR.Visible = True
            Else
                pnlRXDigital.Visible = True
                pnlTXDigital.Visible = True
                pnlRX_DMR.Visible = False
                pnlTX_DMR.Visible = False
            End If
            chkTxCompanding.Enabled = False
            chkTxCompanding.Checked = False

            ' Digital mode forces power save off and locks it and the battery sleep panel on
            ' frmMain.
            tempDigitalMode = True
            frmMain.chkPowerSave.Enabled = False
            frmMain.chkPowerSave.CheckState = CheckState.Unchecked
            frmMain.pnlBatSlpTme.Enabled = False
        ElseIf senderName = "rbNarrow" OrElse senderName = "rbWideband" Then
            pnlRXAnalog.Visible = True
            pnlTXAnalog.Visible = True
            pnlRXDigital.Visible = False
            pnlTXDigital.Visible = False
            pnlRX_DMR.Visible = False
            pnlTX_DMR.Visible = False
            chkTxCompanding.Enabled = True
            ' Companding is restored from bit &H2 of byte 8 of the channel record at SP. For
            ' example, a byte value of &H06 gives Checked and &H04 gives Unchecked.
            chkTxCompanding.CheckState = CType(IIf((RadioData.ChanStruct(SP, 8) And &H2) <> &H0, 1, 0), CheckState)

            tempDigitalMode = False
            ' Power save is first restored from the user preference. Auto turn-off then overrides
            ' it, so when auto turn-off is checked, power save ends unchecked and disabled
            ' whatever PSEB holds.
            frmMain.chkPowerSave.CheckState = CType(IIf(RadioData.UserPrefs.PSEB, 1, 0), CheckState)
            If frmMain.chkAutoTurnOff.CheckState = CheckState.Checked Then
                frmMain.chkPowerSave.Enabled = False
                frmMain.chkPowerSave.CheckState = CheckState.Unchecked
                frmMain.pnlBatSlpTme.Enabled = False
            Else
                frmMain.chkPowerSave.Enabled = True
                frmMain.chkPowerSave.CheckState = CType(IIf(RadioData.UserPrefs.PSEB, 1, 0), CheckState)
                If frmMain.chkPowerSave.CheckState = CheckState.Checked Then
                    frmMain.pnlBatSlpTme.Enabled = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Index 0 disables both the RAN and the call checkboxes. Index 1 enables only the RAN, index 2
    ''' enables only the call checkboxes, and any higher index enables both.
    ''' </summary>
    Private Sub cmbSQType_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSQType.Leave, cmbSQType.SelectedIndexChanged
        SP = 0
        'THIS SUBROUTINES DELECARES WHAT IS ENABLE AND DISABLED WITH RESPECT TO THE SIGNALLING TYPE CHOOSEN IN THE SIGNALLING TYPE DRIP MENU
        If (cmbSQType.SelectedIndex = 0) Or (cmbSQType.SelectedIndex = 2) Then
            ' A disabled RAN is shown as 0 rather than left with its last value.
            rtbRXRAN.Text = 0
            rtbRXRAN.Enabled = False
        Else
            rtbRXRAN.Enabled = True
            rtbRXRAN.Text = RadioData.NXDNPrefs.RXRAN(SP)
        End If
        rtbRXRAN.SelectionAlignment = HorizontalAlignment.Center
        'THIS SUBROUTINE DECLARES IF THE NXDN ANALOG CHECKBOXES ARE AVAILABLE
        If (cmbSQType.SelectedIndex = 0) Or (cmbSQType.SelectedIndex = 1) Then
            chkAllCall.CheckState = CheckState.Unchecked
            chkGroupCall.CheckState = CheckState.Unchecked
            chkRingToneEnable.CheckState = CheckState.Unchecked
            chkTranspond.CheckState = CheckState.Unchecked
            chkAllCall.Enabled = False
            chkGroupCall.Enabled = False
            chkRingToneEnable.Enabled = False
            chkTranspond.Enabled = False
            ' Called directly because setting CheckState does not raise Click; with the box now
            ' unchecked, this clears and disables the group voice field.
            chkGroupCall_Click(chkGroupCall, New System.EventArgs())
        Else
            chkAllCall.Enabled = True
            chkGroupCall.Enabled = True
            chkRingToneEnable.Enabled = True
            chkTranspond.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Follows the same index pattern as the NXDN handler, using the colour code combo instead of
    ''' the RAN field. Disabled colour code selects item 0, and the enabled case selects the stored
    ''' colour code as the index.
    ''' </summary>
    Private Sub cmbDMR_SQType_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDMR_SQType.Leave, cmbDMR_SQType.SelectedIndexChanged
        SP = 0
        'THIS SUBROUTINES DELECARES WHAT IS ENABLE AND DISABLED WITH RESPECT TO THE SIGNALLING TYPE CHOOSEN IN THE SIGNALLING TYPE DRIP MENU
        If (cmbDMR_SQType.SelectedIndex = 0) Or (cmbDMR_SQType.SelectedIndex = 2) Then
            cmbRX_ColorCode.SelectedIndex = 0
            cmbRX_ColorCode.Enabled = False
        Else
            cmbRX_ColorCode.SelectedIndex = RadioData.DMRPrefs.RXColorCode(SP)
            cmbRX_ColorCode.Enabled = True
        End If
        rtbRXRAN.SelectionAlignment = HorizontalAlignment.Center
        'THIS SUBROUTINE DECLARES IF THE DMR ANALOG CHECKBOXES ARE AVAILABLE
        If (cmbDMR_SQType.SelectedIndex = 0) Or (cmbDMR_SQType.SelectedIndex = 1) Then
            chkDMR_AllCall.CheckState = CheckState.Unchecked
            chkDMR_GroupCall.CheckState = CheckState.Unchecked
            chkDMR_AllCall.Enabled = False
            chkDMR_GroupCall.Enabled = False
            ' Runs the DMR group-call handler so the DMR group voice field is cleared and disabled
            ' along with its now unchecked box.
            chkDMR_GroupCall_Click(chkGroupCall, New System.EventArgs())
        Else
            chkDMR_AllCall.Enabled = True
            chkDMR_GroupCall.Enabled = True
            chkDMR_RingToneEnable.Enabled = True
            chkDMR_Transpond.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Index 0 clears and disables the destination ID. Indexes 1 and 2 enable it and fill it only
    ''' when it is blank or "0", so a value the user typed is kept.
    ''' </summary>
    Private Sub cmbCallType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCallType.SelectedIndexChanged
        SP = 0

        If cmbCallType.SelectedIndex = 0 Then
            rtbDestID.Enabled = False
            rtbDestID.Text = ""
        ElseIf cmbCallType.SelectedIndex = 1 Then
            rtbDestID.Enabled = True
            If (rtbDestID.Text = "") Or (rtbDestID.Text = "0") Then
                ' The stored ID is shown offset by 32768; for example, a stored 100 displays as
                ' "32868". A result of "0" is replaced by "1".
                rtbDestID.Text = RadioData.NXDNPrefs.DestID(SP) + 32768
                If rtbDestID.Text = "0" Then
                    rtbDestID.Text = "1"
                End If
            End If
        ElseIf cmbCallType.SelectedIndex = 2 Then
            rtbDestID.Enabled = True
            If (rtbDestID.Text = "") Or (rtbDestID.Text = "0") Then
                rtbDestID.Text = RadioData.NXDNPrefs.DestID(SP) + 32768
                If rtbDestID.Text = "0" Then
                    rtbDestID.Text = "1"
                End If
            End If
        End If

        rtbDestID.SelectionAlignment = HorizontalAlignment.Center

        ' Index 0 always leaves the text empty, so in practice the warning appears only for index
        ' 1 with the text "65535". The setting is not changed.
        If (cmbCallType.SelectedIndex <> 2) And (rtbDestID.Text = "65535") Then
            MsgBox("This setting is NOT recommended. Some radio manufactures do not " _
                   + "support an All Call (65535) with a Call Type of individual. " _
                   + "It is highly recommended to change the Call Type to Group or " _
                   + "change the Destination ID away from All Call (65535).", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' On leaving the combo, only the enabled state is reapplied. Index 0 clears the field again,
    ''' and indexes 1 and 2 keep the text as it is.
    ''' </summary>
    Private Sub cmbCallType_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCallType.Leave
        If cmbCallType.SelectedIndex = 0 Then
            rtbDestID.Text = ""
            rtbDestID.Enabled = False
        ElseIf cmbCallType.SelectedIndex = 1 Then
            rtbDestID.Enabled = True
        ElseIf cmbCallType.SelectedIndex = 2 Then
            rtbDestID.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Works like the NXDN version but without an offset. Index 0 fills the field with 16777215 and
    ''' disables it instead of blanking it.
    ''' </summary>
    Private Sub cmbDMR_CallType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDMR_CallType.SelectedIndexChanged
        SP = 0

        If cmbDMR_CallType.SelectedIndex = 0 Then
            rtbDMR_DestID.Enabled = False
            rtbDMR_DestID.Text = "16777215"
        ElseIf cmbDMR_CallType.SelectedIndex = 1 Then
            rtbDMR_DestID.Enabled = True
            If (rtbDMR_DestID.Text = "") Or (rtbDMR_DestID.Text = "0") Then
                rtbDMR_DestID.Text = RadioData.DMRPrefs.DestID(SP)
                If rtbDMR_DestID.Text = "0" Then
                    rtbDMR_DestID.Text = "1"
                End If
            End If
        ElseIf cmbDMR_CallType.SelectedIndex = 2 Then
            rtbDMR_DestID.Enabled = True
            If rtbDMR_DestID.Text = "" Or (rtbDMR_DestID.Text = "0") Then
                rtbDMR_DestID.Text = RadioData.DMRPrefs.DestID(SP)
                If rtbDMR_DestID.Text = "0" Then
                    rtbDMR_DestID.Text = "1"
                End If
            End If
        End If

        rtbDMR_DestID.SelectionAlignment = HorizontalAlignment.Center

        ' Warns only when index 2 is combined with the value 16777215. Index 0 also sets that
        ' value, but no warning appears there.
        If (cmbDMR_CallType.SelectedIndex = 2) And (rtbDMR_DestID.Text = "16777215") Then
            MsgBox("This setting is NOT recommended. Some radio manufactures do not " _
                   + "support an All Call (16777215) with a Call Type of individual. " _
                   + "It is highly recommended to change the Call Type to Group or " _
                   + "change the Destination ID away from All Call (16777215).", MsgBoxStyle.OkOnly)
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the receive frequency list and keeps the previous selection index. Item 0 is "none"
    ''' and item i shows table slot i-1, so with N_Table_Freqs = 3 the items are none, slot 0, slot
    ''' 1 and slot 2.
    ''' </summary>
    Private Sub SetFrequencyTable()
        Dim selectedIndexNum As Integer, tempIter As Integer

        selectedIndexNum = cmbRxFrqTable.SelectedIndex
        cmbRxFrqTable.Items.Clear()
        cmbRxFrqTable.Items.Add("none")

        For tempIter = 1 To N_Table_Freqs
            ' Entry 113 gets fixed text instead of a formatted table frequency.
            If tempIter = 113 Then
                cmbRxFrqTable.Items.Add("121 Do Not Use")
            Else
                ' The bandwidth flag is converted to a Byte and passed with the frequency to
                ' frmMain.dot_star_tag, which builds the displayed text.
                cmbRxFrqTable.Items.Add(frmMain.dot_star_tag(RadioData.FreqTable(tempIter - 1), CType(RadioData.BWTable(tempIter - 1) = True, Byte)))
            End If
        Next

        ' Removes any items above index N_Table_Freqs so the list holds N_Table_Freqs + 1 items.
        tempIter = cmbRxFrqTable.Items.Count - 1
        If tempIter > N_Table_Freqs Then
            While tempIter > N_Table_Freqs
                cmbRxFrqTable.Items.RemoveAt(tempIter)
                tempIter = tempIter - 1
            End While
        End If

        ' The old index is restored by position, so it picks whatever entry now sits in that slot.
        cmbRxFrqTable.SelectedIndex = selectedIndexNum
    End Sub

    ''' <summary>
    ''' Uses the current SP without resetting it. The stored value is shown offset by 32768, the
    ''' same way as the NXDN destination ID, and a displayed "0" is blanked.
    ''' </summary>
    Private Sub chkGroupCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkGroupCall.Click
        If chkGroupCall.Checked = True Then
            rtbRXGroupVoice.Enabled = True
            rtbRXGroupVoice.Text = RadioData.NXDNPrefs.RXGroupVoice(SP) + 32768

            If rtbRXGroupVoice.Text = "0" Then
                rtbRXGroupVoice.Text = ""
            End If
            rtbRXGroupVoice.SelectionAlignment = HorizontalAlignment.Center
        Else
            rtbRXGroupVoice.Enabled = False
            rtbRXGroupVoice.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' DMR counterpart of the handler above, with no offset: the stored value is shown as is, and
    ''' "0" becomes blank.
    ''' </summary>
    Private Sub chkDMR_GroupCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDMR_GroupCall.Click
        If chkDMR_GroupCall.Checked = True Then
            rtbDMR_RXGroupVoice.Enabled = True
            rtbDMR_RXGroupVoice.Text = RadioData.DMRPrefs.RXGroupVoice(SP)

            If rtbDMR_RXGroupVoice.Text = "0" Then
                rtbDMR_RXGroupVoice.Text = ""
            End If
            rtbDMR_RXGroupVoice.SelectionAlignment = HorizontalAlignment.Center
        Else
            rtbDMR_RXGroupVoice.Enabled = False
            rtbDMR_RXGroupVoice.Text = ""
        End If
    End Sub

    Private Sub chkRepeaterMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRepeaterMode.Click
        'THIS SUBROUTINE DECLARES IF THE RADIO NEEDS TO BE CONFIGURED FOR REPEATER MODE
        If chkRepeaterMode.CheckState <> CheckState.Unchecked Then
            lblRepeaterAddress.Enabled = True
            pnlTDMAMode.Enabled = False
        Else
            lblRepeaterAddress.Enabled = False
            ' Leaving repeater mode unlocks the TDMA panel only when DMR_TDMA is set.
            If DMR_TDMA = True Then
                pnlTDMAMode.Enabled = True
            Else
                pnlTDMAMode.Enabled = False
            End If
        End If
    End Sub

    Private Sub cmbTDMAMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTDMAMode.SelectedIndexChanged
        ' Any TDMA mode above index 0 locks the repeater panel. Together with the repeater
        ' handler, this keeps the two settings from being edited at the same time.
        If cmbTDMAMode.SelectedIndex > 0 Then
            pnlRepeater.Enabled = False
        Else
            pnlRepeater.Enabled = True
        End If
    End Sub
End Class
