' Copies the main settings form into the RadioData structure and manages typing in its numeric and
' text boxes. CommitMainFormData first replays each field's leave handler, then converts check
' boxes, radio buttons and text into the byte, flag and ID encodings stored in UserPrefs,
' NXDNPrefs or DMRPrefs, choosing by model flags and fwrev. The Enter, KeyDown and KeyPress
' handlers share the form-level MyLength and OldValue: Enter records a box's limit and text,
' KeyDown shrinks MaxLength when Enter is pressed, and KeyPress restores it, filters characters,
' reverts on Escape and commits on Enter. Keys typed into the terminal box go to the serial port,
' not to the box itself.
Imports System.IO.Ports
Imports System.Timers
Imports System.Math
Imports System.Configuration

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the leave handlers before reading any text so their processing of each box has happened
    ''' first. Every conversion below throws if its text does not convert or does not fit the target
    ''' type, so the function either returns True or raises; it never returns False.
    ''' </summary>
    Function CommitMainFormData() As Boolean
        Dim i As Byte = 0
        rtbCustID_Leave(rtbCustID, New System.EventArgs())
        ' OldValue is cleared after each handler call, so the next handler never sees the text
        ' saved for a different box.
        OldValue = ""
        rtb_Leave(rtbBattSvrSleepTm, New System.ComponentModel.CancelEventArgs())
        OldValue = ""
        rtb_Leave(rtbResetTime, New System.ComponentModel.CancelEventArgs())
        OldValue = ""
        rtb_Leave(rtbSpkrVol, New System.ComponentModel.CancelEventArgs())
        OldValue = ""
        rtb_Leave(rtbBeepVol, New System.ComponentModel.CancelEventArgs())
        OldValue = ""
        rtb_Leave(rtbCALLTONEDuration, New System.ComponentModel.CancelEventArgs(False))
        ' Only CheckState.Checked gives True; Unchecked and Indeterminate both store False. The
        ' same pattern is used for each check box below.
        RadioData.UserPrefs.RXBEEPENA = CBool(IIf(chkRxRogerBeep.CheckState = CheckState.Checked, True, False))
        RadioData.UserPrefs.TXBEEPENA = CBool(IIf(chkTXBeepEnable.CheckState = CheckState.Checked, True, False))
        RadioData.UserPrefs.EXT12V = CBool(IIf(chkExtPwr.CheckState = CheckState.Checked, True, False))
        RadioData.UserPrefs.AUTOTURNOFF = CBool(IIf(chkAutoTurnOff.CheckState = CheckState.Checked, True, False))
        ' Call tone is on whenever the Disable button is not checked, and the level flag is True
        ' only for High, so Low stores False.
        RadioData.UserPrefs.CALLTONE = CBool(IIf(rbSendCallToneDis.Checked = True, False, True))
        RadioData.UserPrefs.CALLTONELevel = CBool(IIf(rbSendCallToneHigh.Checked = True, True, False))
        ' Duration is stored in sixteenths of a second. Anything from 7.96 up is pinned to 128 (8
        ' s); otherwise 0.5 gives 8 and 2.5 gives 40. The text must still parse for CSng, since
        ' Val and CSng are applied to the same string.
        If Val(rtbCALLTONEDuration.Text) >= Val("7.96") Then
            RadioData.UserPrefs.CALLTONEDuration = 128
        Else
            RadioData.UserPrefs.CALLTONEDuration = CByte(CSng(rtbCALLTONEDuration.Text) * 16)
        End If
        RadioData.UserPrefs.BUSYCHANTXINH = CBool(IIf(chkTxInhibit.CheckState = CheckState.Checked, True, False))
        RadioData.UserPrefs.PTTPROGMDENA = CBool(IIf(chkPTTProg.CheckState = CheckState.Checked, True, False))
        RadioData.UserPrefs.PSEB = CBool(IIf(chkPowerSave.CheckState = CheckState.Checked, True, False))
        ' NXDN and DMR models store both the fixed gain byte and the AGC choice; other models
        ' store only whether High is selected, in the AGC flag.
        If NXDN_model = True Then
            RadioData.UserPrefs.FixedMicGain = CByte(rtbMicGainFixed.Text)
            RadioData.UserPrefs.AGCMicGain = rbMicGainAGC.Checked
        ElseIf DMR_model = True Then
            RadioData.UserPrefs.FixedMicGain = CByte(rtbMicGainFixed.Text)
            RadioData.UserPrefs.AGCMicGain = rbMicGainAGC.Checked
        Else
            RadioData.UserPrefs.AGCMicGain = rbMicGainHigh.Checked
        End If
        ' Converts a 0 to 100 percent entry into potentiometer steps, so 0 maps to 0 and 100 maps
        ' to PotSteps; Math.Round rounds halves to even. The result must fit a Byte.
        i = CByte(Round(CShort(rtbSpkrVol.Text) * PotSteps / 100))
        RadioData.UserPrefs.ProgVol = i
        i = CByte(Round(CShort(rtbBeepVol.Text) * PotSteps / 100))
        RadioData.UserPrefs.BeepVol = i
        ' Sleep time is stored in 1/32 second units. Above 7.96 it is pinned: 7.96 × 32 = 254.72,
        ' which CByte rounds to 255. Otherwise 0.5 gives 16 and 2 gives 64.
        If Val(rtbBattSvrSleepTm.Text) > Val("7.96") Then
            RadioData.UserPrefs.PWRSTRBOFFTIM = CByte(CSng("7.96") * 32)
        Else
            RadioData.UserPrefs.PWRSTRBOFFTIM = CByte(CSng(rtbBattSvrSleepTm.Text) * 32)
        End If

        ' Reset time is stored as whole seconds; CByte rounds any fraction and throws above 255.
        RadioData.UserPrefs.RQX_ResetTime = CByte(rtbResetTime.Text)
        ' Stores the raw delay first. This conversion runs for every firmware, so the text must
        ' always convert to a Byte even when the line below overwrites it.
        RadioData.UserPrefs.RepeaterDelTime = CByte(rtbRepDlyTime.Text)
        ' From firmware 20.04 on, the delay is re-encoded in 1/32 second units with the same 7.96
        ' clamp as sleep time, so 1 becomes 32 instead of 1.
        If fwrev >= 20.04 Then
            If Val(rtbRepDlyTime.Text) > Val("7.96") Then
                RadioData.UserPrefs.RepeaterDelTime = CByte(CSng("7.96") * 32)
            Else
                RadioData.UserPrefs.RepeaterDelTime = CByte(CSng(rtbRepDlyTime.Text) * 32)
            End If
        End If

        If NXDN_model = True Then
            ' The NXDN unit ID is stored offset by 32768: 1 becomes -32767 and 65519 becomes
            ' 32751.
            RadioData.NXDNPrefs.SUID = CInt(CDbl(rtbGenUnitID.Text) - 32768)
        ElseIf DMR_model = True Then
            RadioData.DMRPrefs.SUID = CUInt(rtbDMRUnitID.Text)
            ' Hang time is entered in seconds and stored in milliseconds: 3 becomes 3000.
            RadioData.DMRPrefs.HangTime = CInt(CDbl(rtbHangTime.Text) * 1000)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Attaches help text to the settings controls. Controls in one group share a single string.
    ''' </summary>
    Private Sub LoadToolTips()
        Dim myTip As String

        myTip = "Sets the type of radio data to edit, before reading a radio."
        ToolTip1.SetToolTip(cmbType, myTip)

        myTip = "Allows customer name, ID number or unit ID number to be stored in radio memory."
        ToolTip1.SetToolTip(rtbCustID, myTip)

        myTip = "Set this option if the Callbox will be installed to operate on an external +12 VDC supply" & vbNewLine &
                "connected to the +12 VDC Input terminals. Should there be an interruption in the external" & vbNewLine &
                "supply the Callbox will automatically operate from the internal batteries and send a" & vbNewLine &
                """power fail"" alert tone at the end of each transmission to notify the users that" & vbNewLine &
                "external power is unavailable."
        ToolTip1.SetToolTip(chkExtPwr, myTip)

        myTip = "If selected, the unit will turn itself completely OFF after the unit has had ""no activity""" & vbNewLine &
                "during the programmed Reset Time. Pressing the ON/PTT button will turn the unit back on." & vbNewLine &
                "To conserve battery life this is the factory default setting. No activity = no transmissions" & vbNewLine &
                "made and no calls received."
        ToolTip1.SetToolTip(chkAutoTurnOff, myTip)

        myTip = "A Distinct Call Tone is transmitted by the Callbox at the beginning of each conversation." & vbNewLine &
                "Once the call has been answered, the Call Tone is NOT transmitted again until the Reset Time" & vbNewLine &
                "has expired. The Call Tone helps to differentiate a call coming from an OutPost callbox vs." & vbNewLine &
                "other radios on the system. The Call Tone is also heard on the callbox speaker."
        ' All three call tone buttons show the same text, whichever is hovered.
        ToolTip1.SetToolTip(rbSendCallToneDis, myTip)
        ToolTip1.SetToolTip(rbSendCallToneHigh, myTip)
        ToolTip1.SetToolTip(rbSendCallToneLow, myTip)

        myTip = "The Call Tone Duration specifies how long the Call Tone will be heard. The duration" & vbNewLine &
                "can be programmed from 0.5 to 8 seconds."
        ToolTip1.SetToolTip(rtbCALLTONEDuration, myTip)

        myTip = "Prevents transmission if there is already activity on the channel. If transmission is prevented," & vbNewLine &
                "a low-pitched busy signal will be heard in the speaker when the ON/PTT button is depressed."
        ToolTip1.SetToolTip(chkTxInhibit, myTip)

        myTip = "Allows field programming as described in the manual. If not selected, programming must be done" & vbNewLine &
                "via the programmer."
        ToolTip1.SetToolTip(chkPTTProg, myTip)

        myTip = "Can be selected when Automatic Turn-Off is not enabled. In this mode, after the Reset Time has" & vbNewLine &
                "passed, the unit does not turn off completely, but rather, checks the channel at regular" & vbNewLine &
                "intervals for activity. The time between these checks (see Battery Saver ""Sleep"" Time) can" & vbNewLine &
                "be programmed between 0.5 and 8 seconds. Longer times result in greater battery life, but may" & vbNewLine &
                "result in lost messages."
        ToolTip1.SetToolTip(chkPowerSave, myTip)

        myTip = "When Battery Saver Enable is selected, this sets the length of time the Callbox is ASLEEP before" & vbNewLine &
                "checking for activity on the channel. The time between these checks can be programmed from" & vbNewLine &
                ".5 to 8 seconds. Longer times result in greater battery life, but may result in lost messages."
        ToolTip1.SetToolTip(rtbBattSvrSleepTm, myTip)

        myTip = "Repeater Delay Time- wait time before callbox listens for signals after transmitting. Must be greater" & vbNewLine &
                "than repeater hang time. For use in deciding if voice messages have been acknowledged (0 to 8)."
        ToolTip1.SetToolTip(rtbRepDlyTime, myTip)

        myTip = "The Reset Time is the period of ""no activity"" that is allowed before the Callbox turns itself" & vbNewLine &
                "completely OFF (Automatic Turn-Off selected) or begins Battery Saver mode (Battery Saver Enable" & vbNewLine &
                "selected).  No activity = no transmissions made, no calls received. The Reset Time can be" & vbNewLine &
                "programmed from 5 to 255 seconds."
        ToolTip1.SetToolTip(rtbResetTime, myTip)

        myTip = "Sets the beep audio level at the speaker. Can be set from 2 to 100%."
        ToolTip1.SetToolTip(rtbBeepVol, myTip)

        myTip = "Transmit Beep Enable- causes a beep some time after PTT is pressed signaling that the unit is ready" & vbNewLine &
        "for voice. This is useful when prerecorded ""Voice Alert"" messages are sent out before the" & vbNewLine &
        "speaker’s voice is transmitted."
        ToolTip1.SetToolTip(chkTXBeepEnable, myTip)

        myTip = "Causes the unit to emit a beep at the end of every received transmission. Useful in a high" & vbNewLine &
        "ambient noise environment to allow the user to know that a received message has ended."
        ToolTip1.SetToolTip(chkRxRogerBeep, myTip)

        myTip = "Sets the microphone gain to normal or high modes."
        ' The same text covers both the normal and high gain buttons.
        ToolTip1.SetToolTip(rbMicGainNom, myTip)
        ToolTip1.SetToolTip(rbMicGainHigh, myTip)

        myTip = "Sets the microphone gain to a fixed value."
        ToolTip1.SetToolTip(rbMicGainFixed, myTip)

        myTip = "Sets the value for the fixed microphone gain. Can be set from 0 to 255."
        ToolTip1.SetToolTip(rtbMicGainFixed, myTip)

        myTip = "Sets the microphone gain to automatic (AGC)."
        ToolTip1.SetToolTip(rbMicGainAGC, myTip)

        myTip = "Unit ID (this unit)- can be used to identify the Callbox in an NXDN System, and" & vbNewLine &
        "also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine &
        "It can be set from 1 to 65,519."
        ToolTip1.SetToolTip(rtbGenUnitID, myTip)

        myTip = "Unit ID (this unit)- can be used to identify the Callbox in an DMR System, and" & vbNewLine &
        "also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine &
        "It is also known as ""Radio ID"". It can be set from 1 to 16,776,415."
        ToolTip1.SetToolTip(rtbDMRUnitID, myTip)

        myTip = "This option allows users to set the duration the radio stays at in call status after" & vbNewLine &
        "a group call transmission. It can be set from 0 to 30 seconds."
        ToolTip1.SetToolTip(rtbHangTime, myTip)

    End Sub

    Private Sub rtbTerminal_PreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles rtbTerminal.PreviewKeyDown

    End Sub

    ''' <summary>
    ''' Sends each typed key, upper-cased, to the radio over SerialPort1, opening the port first if
    ''' needed. Tab is consumed without being sent.
    ''' </summary>
    Private Sub rtbTerminal_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTerminal.KeyPress
        If e.KeyChar = vbTab Then
            e.Handled = True
        Else
            If Connected Then
                If Not SerialPort1.IsOpen Then SetSerialPort()
                Try
                    SerialPort1.Write(UCase(e.KeyChar))
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    mradioTerminal.Checked = False
                    mradioRead.Enabled = True
                    mradioTerminal.Enabled = True
                    _menuFile_0.Enabled = True
                    _menuEdit_0.Enabled = True
                    rtbTerminal.Visible = False
                    Me.Cursor = Windows.Forms.Cursors.Default
                Finally
                End Try
            Else
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            End If
        End If
        ' Runs for every key, including Tab, so the box never inserts the typed character itself.
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Saves the box's length limit and its current text, so KeyPress can restore the limit and
    ''' Escape can restore the text.
    ''' </summary>
    Private Sub rtbCustID_Enter(sender As Object, e As System.EventArgs) Handles rtbCustID.Enter
        MyLength = sender.MaxLength
        OldValue = sender.Text
    End Sub


    ''' <summary>
    ''' Shared by the numeric boxes. It does the same as the customer ID handler and also centers
    ''' the text.
    ''' </summary>
    Private Sub rtb_Enter(sender As Object, e As System.EventArgs) Handles rtbBattSvrSleepTm.Enter,
                rtbResetTime.Enter,
                rtbRepDlyTime.Enter,
                rtbSpkrVol.Enter,
                rtbBeepVol.Enter,
                rtbCALLTONEDuration.Enter,
                rtbGenUnitID.Enter,
                rtbDTMFOffTime.Enter,
                rtbDTMFOnTime.Enter,
                rtbDTMFStartDly.Enter,
                rtbMicGainFixed.Enter,
                rtbDMRUnitID.Enter,
                rtbHangTime.Enter
        MyLength = sender.MaxLength
        OldValue = sender.Text
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' When Enter is pressed, shrinking MaxLength to the current length leaves no room for the
    ''' carriage return. KeyPress later puts back the limit saved in MyLength.
    ''' </summary>
    Private Sub rtb_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rtbCustID.KeyDown,
        rtbBattSvrSleepTm.KeyDown,
        rtbResetTime.KeyDown,
        rtbRepDlyTime.KeyDown,
        rtbSpkrVol.KeyDown,
        rtbBeepVol.KeyDown,
        rtbCALLTONEDuration.KeyDown,
        rtbGenUnitID.KeyDown,
        rtbDTMFOffTime.KeyDown,
        rtbDTMFOnTime.KeyDown,
        rtbDTMFStartDly.KeyDown,
        rtbMicGainFixed.KeyDown,
        rtbDMRUnitID.KeyDown,
        rtbHangTime.KeyDown
        ' Runs on every key so MyLength holds the real limit before an Enter shrinks it.
        MyLength = sender.MaxLength

        If e.KeyCode = Keys.Enter Then
            sender.MaxLength = sender.TextLength
        End If
    End Sub

    ''' <summary>
    ''' Chooses the input rules by the sending control's name. Backspace always passes, Escape puts
    ''' back the text saved on entry, and Enter is consumed and commits the value.
    ''' </summary>
    Private Sub rtb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCustID.KeyPress,
        rtbBattSvrSleepTm.KeyPress,
        rtbResetTime.KeyPress,
        rtbRepDlyTime.KeyPress,
        rtbSpkrVol.KeyPress,
        rtbBeepVol.KeyPress,
        rtbCALLTONEDuration.KeyPress,
        rtbGenUnitID.KeyPress,
        rtbDTMFOffTime.KeyPress,
        rtbDTMFOnTime.KeyPress,
        rtbDTMFStartDly.KeyPress,
        rtbMicGainFixed.KeyPress,
        rtbDMRUnitID.KeyPress,
        rtbHangTime.KeyPress

        Select Case sender.name
            ' For the customer ID box only Enter is handled: it is swallowed and the length limit
            ' restored, and every other character is typed normally.
            Case "rtbCustID"

                Select Case e.KeyChar
                    Case vbCr
                        e.Handled = True
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength
                End Select
            ' These time boxes take decimal entries, so digits and the period are allowed.
            Case "rtbBattSvrSleepTm", "rtbRepDlyTime", "rtbCALLTONEDuration"
                Select Case e.KeyChar
                    Case Chr(8) 'Backspace
                    Case Chr(27) 'Escape
                        sender.text = OldValue
                    Case vbCr
                        e.Handled = True
                        ' A box holding only a line break is treated as empty and set to "0"
                        ' before it is committed.
                        If (sender.text = Chr(13)) Or (sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength
                        ' Committing on Enter reuses the leave handler, then records the result as
                        ' the new OldValue, so a later Escape returns to this committed value.
                        rtb_Leave(sender, New System.EventArgs)
                        OldValue = sender.text
                    Case Else
                        If InStr("0123456789.", e.KeyChar) = 0 Then e.Handled = True
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            ' The NXDN unit ID box accepts digits only.
            Case "rtbGenUnitID"
                Select Case e.KeyChar
                    Case Chr(8) 'Backspace
                    Case Chr(27) 'Escape
                        sender.text = OldValue
                    Case vbCr
                        e.Handled = True
                        If (sender.text = Chr(13)) Or (sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New System.EventArgs)
                        OldValue = sender.text
                    Case Else
                        If (Char.IsDigit(e.KeyChar) = False) Then
                            e.Handled = True
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            ' The DTMF timing boxes are not passed to the leave handler. Range.CompareMinMaxRTB
            ' decides: if it returns True the value is kept and _cmdSave_7 is clicked; otherwise
            ' the saved text is put back.
            Case "rtbDTMFStartDly", "rtbDTMFOnTime", "rtbDTMFOffTime"
                Select Case e.KeyChar
                    Case Chr(8) 'Backspace
                    Case Chr(27) 'Escape
                        sender.text = OldValue
                    Case vbCr
                        e.Handled = True
                        If (sender.text = Chr(13)) Or (sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength
                        If Range.CompareMinMaxRTB(sender) Then
                            OldValue = sender.text
                            _cmdSave_7.PerformClick()
                        Else
                            sender.text = OldValue
                        End If
                    Case Else
                        If (Char.IsDigit(e.KeyChar) = False) Then
                            e.Handled = True
                        End If
                End Select
                sender.SelectionAlignment = HorizontalAlignment.Center
            ' Covers every other box in the Handles list, including speaker and beep volume, reset
            ' time, fixed mic gain, DMR unit ID and hang time. Only digits can be typed into these
            ' boxes.
            Case Else
                Select Case e.KeyChar
                    Case Chr(8) 'Backspace
                    Case Chr(27) 'Escape
                        sender.text = OldValue
                    Case vbCr
                        e.Handled = True
                        If (sender.text = Chr(13)) Or (sender.text = Chr(10)) Then sender.text = "0"
                        e.KeyChar = Chr(0)
                        sender.MaxLength = MyLength
                        rtb_Leave(sender, New System.EventArgs)
                        OldValue = sender.text
                    Case Else
                        If (Char.IsDigit(e.KeyChar) = False) Then
                            e.Handled = True
                        End If
                End Select
                ' Re-centers the text after each key in these boxes.
                sender.SelectionAlignment = HorizontalAlignment.Center
        End Select

    End Sub

End Class
