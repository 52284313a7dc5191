' Drives the interactive transmitter alignment screens of the main form. A Tune routine reads the
' checked option, stores the current text-box value in OldValue and a parameter code in NowTuning,
' puts the radio into the matching tuning mode, positions the frame's scroll bar and sends the
' starting value. Each scroll then updates the parameter's text box and sends the new position as
' a two-digit hex string. Cancel unkeys the transmitter when connected, writes OldValue back into
' the tuned box and returns the frame's buttons to idle. AlignActiveFrame selects the frame branch
' in Scroll and Cancel, and both rely on NowTuning and OldValue having been set by a Tune call
' first.
Imports System.IO.Ports
Imports System.Management

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared Cancel handler for the five alignment frames; the Case labels include the ampersand
    ''' accelerator, so an AlignActiveFrame value not listed matches no Case and only the shared
    ''' re-enabling at the end runs.
    ''' </summary>
    Public Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     cmdCancel_7.Click, _
     cmdCancel_4.Click, _
     cmdCancel_5.Click, _
     cmdCancel_3.Click, _
     cmdCancel_1.Click
        ' The transmitter is unkeyed before any screen restore, and only when Connected, so
        ' cancelling while offline just resets the controls.
        If Connected Then
            Call DeactivateRadioTx()
        End If


        Select Case AlignActiveFrame
            'FREQUENCY ROUTINES==========================================================
            Case "&Frequency"
                ' NowTuning tells which parameter the Tune routine captured; only that text box
                ' gets OldValue back, and the frame's other boxes keep what they show.
                If NowTuning = 1 Then

                    ' A zero OldValue leaves the box as the scroll bar last set it; otherwise the
                    ' value goes through CByte, which accepts 0 to 255, before Str formats it.
                    If OldValue <> 0 Then
                        rtbFreqAdj.Text = Str(Math.Abs(CByte(OldValue)))
                    End If

                    ' Alignment is set again after each Text assignment so the restored number
                    ' stays centred.
                    rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 2 Then
                    rtbDigFreqAdj.Text = Str(OldValue)
                    rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                End If

                ' Restores the idle state: the option is re-enabled so another parameter can be
                ' picked, Save and Cancel are disabled, Tune is enabled and focused, and the
                ' scroll bar is disabled so no further values reach the radio.
                _OptSelect_1.Enabled = True
                _cmdSave_1.Enabled = False
                cmdCancel_1.Enabled = False
                _cmdTune_1.Enabled = True
                _cmdTune_1.Focus()
                _hsbAdjust_1.Enabled = False
            Case "T&one"
                If NowTuning = 4 Then
                    rtbQCDevWB.Text = Str(OldValue)
                    rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 5 Then
                    rtbQCDevNB.Text = Str(OldValue)
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                End If

                _OptSelect_4.Enabled = True
                _OptSelect_5.Enabled = True
                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False
                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False
            Case "&Voice"
                If NowTuning = 10 Then
                    rtbVoiceWB.Text = Str(OldValue)
                    rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 11 Then
                    rtbVoiceQCWB.Text = Str(OldValue)
                    rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 12 Then
                    rtbVoiceNB.Text = Str(OldValue)
                    rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 13 Then
                    rtbVoiceQCNB.Text = Str(OldValue)
                    rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 14 Then
                    rtbDigitalDev.Text = Str(OldValue)
                    rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf NowTuning = 15 Then
                    rtbDigitalSuperDev.Text = Str(OldValue)
                    rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
                End If

                _OptSelect_10.Enabled = True
                _OptSelect_11.Enabled = True
                _OptSelect_12.Enabled = True
                _OptSelect_13.Enabled = True
                rbDigitalDev.Enabled = True
                rbDigitalSuperDev.Enabled = True
                _cmdSave_4.Enabled = False
                cmdCancel_4.Enabled = False
                _cmdTune_4.Enabled = True
                _cmdTune_4.Focus()
                _hsbAdjust_4.Enabled = False
            Case "&DTMF"
                If NowTuning = 30 Then
                    ' DTMF and power boxes are assigned OldValue directly rather than through Str,
                    ' so positive numbers get no leading space here.
                    rtb2toneWBDev.Text = OldValue
                    rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 31 Then
                    rtb2toneNBDev.Text = OldValue
                    rtb2toneNBDev.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 32 Then
                    rtbSidetoneLvl.Text = OldValue
                    rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 33 Then
                    rtb2ToneStartDly.Text = OldValue
                    rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 34 Then
                    rtbDTMFStartDly.Text = OldValue
                    rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 35 Then
                    rtbDTMFOnTime.Text = OldValue
                    rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 36 Then
                    rtbDTMFOffTime.Text = OldValue
                    rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center
                End If

                ' After a DTMF cancel the sidetone and timing boxes are left disabled whichever
                ' parameter was tuned.
                rtbSidetoneLvl.Enabled = False
                rtb2ToneStartDly.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False

                _OptSelect_30.Enabled = True
                _OptSelect_31.Enabled = True
                _OptSelect_32.Enabled = True
                _OptSelect_33.Enabled = True
                _OptSelect_34.Enabled = True
                _OptSelect_35.Enabled = True
                _OptSelect_36.Enabled = True
                _cmdSave_7.Enabled = False
                cmdCancel_7.Enabled = False
                _cmdTune_7.Enabled = True
                _cmdTune_7.Focus()
                _hsbAdjust_7.Enabled = False
            Case "&Power"
                If NowTuning = 20 Then
                    rtbLowPwr.Text = OldValue
                    rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                End If

                If NowTuning = 21 Then

                    rtbHighPwr.Text = OldValue
                    rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
                End If

                ' Options 22 and 23 are re-enabled as well, although only codes 20 and 21 restore
                ' a text box.
                _OptSelect_20.Enabled = True
                _OptSelect_21.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True
                _cmdSave_5.Enabled = False
                cmdCancel_5.Enabled = False
                _cmdTune_5.Enabled = True
                _cmdTune_5.Focus()
                _hsbAdjust_5.Enabled = False
        End Select

        ' Frame selection and Reset come back for every frame, including an AlignActiveFrame that
        ' matched no Case.
        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' One handler serves all five frame scroll bars; it mirrors the new position into the checked
    ''' parameter's text box and forwards it to the radio as a two-digit string built by
    ''' formattedHex.
    ''' </summary>
    Private Sub hsbAdjust_Scroll(ByVal sender As System.Object, _
                ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _
                _hsbAdjust_7.Scroll, _
                _hsbAdjust_5.Scroll, _
                _hsbAdjust_4.Scroll, _
                _hsbAdjust_3.Scroll, _
                _hsbAdjust_1.Scroll

        ' Static, so the toggle survives between calls and is shared by all five scroll bars: 0
        ' means the next event sends, 1 means it is skipped.
        Static I As Byte = 0
        Dim strToSend As String = ""

        ' InProcess is a form-wide guard; while it is True a scroll event is dropped entirely,
        ' text box update included, so a send in progress is not re-entered.
        If Not InProcess Then
            ' If AlignActiveFrame matches no Case, or the Frequency frame has neither option
            ' checked, strToSend stays empty and that empty string is what a sending turn passes
            ' to SendDatatoRadio.
            strToSend = ""
            InProcess = True
            Select Case AlignActiveFrame
                'FREQUENCY ROUTINES==========================================================
            Case "&Frequency"
                If _OptSelect_1.Checked Then
                    rtbFreqAdj.Text = Str(e.NewValue)
                    rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                    strToSend = formattedHex(e.NewValue, 2)
                ElseIf rbDigFreqAdj.Checked Then
                    rtbDigFreqAdj.Text = Str(e.NewValue)
                    rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                    ' Digital offsets run from -128 to 136 and go out as one unsigned byte:
                    ' negatives take their two's-complement value, so -5 becomes 256 - 5 = 251.
                    If e.NewValue >= 0 Then
                        strToSend = formattedHex(e.NewValue, 2)
                    Else
                        strToSend = formattedHex(256 + e.NewValue, 2)
                    End If
                End If

                'TWO TONE ROUTINES==========================================================
            Case "T&one"
                ' The text box follows the checked option, but the value is sent below whether or
                ' not either option is checked.
                If _OptSelect_4.Checked Then
                    rtbQCDevWB.Text = Str(e.NewValue)
                    rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_5.Checked Then
                    rtbQCDevNB.Text = Str(e.NewValue)
                    rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
                End If
                strToSend = formattedHex(e.NewValue, 2)

                'VOICE ROUTINES============================================================
            Case "&Voice"
                'Note msg to be sent is abs(devfm msg - 0x45)
                'Gets confused if the message is negative
                If _OptSelect_10.Checked Then
                    rtbVoiceWB.Text = Str(e.NewValue)
                    rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
                 ElseIf _OptSelect_11.Checked Then
                    rtbVoiceQCWB.Text = Str(e.NewValue)
                    rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_12.Checked Then
                    rtbVoiceNB.Text = Str(e.NewValue)
                    rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_13.Checked Then
                    rtbVoiceQCNB.Text = Str(e.NewValue)
                    rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
                 ElseIf rbDigitalDev.Checked() Then
                    rtbDigitalDev.Text = Str(e.NewValue)
                    rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf rbDigitalSuperDev.Checked() Then
                    rtbDigitalSuperDev.Text = Str(e.NewValue)
                    rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
                End If

                ' The send format is picked by NowTuning, fixed at tune time, not by which option
                ' is checked now. Digital deviation folds the position around 69 (&H45): position
                ' 39 sends 30, and position 78 sends 9.
                If NowTuning = 14 Or NowTuning = 15 Then
                    strToSend = formattedHex(Math.Abs(e.NewValue - CInt(&H45)), 2)
                Else
                    strToSend = formattedHex(e.NewValue, 2)
                End If

                'DTMF ROUTINES==========================================================
            Case "&DTMF"
                If _OptSelect_30.Checked Then
                    rtb2toneWBDev.Text = Str(e.NewValue)
                    rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_31.Checked Then
                    rtb2toneNBDev.Text = Str(e.NewValue)
                    rtb2toneNBDev.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_32.Checked Then
                    rtbSidetoneLvl.Text = Str(e.NewValue)
                    rtbSidetoneLvl.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_33.Checked Then
                    rtb2ToneStartDly.Text = Str(e.NewValue)
                    rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_34.Checked Then
                ElseIf _OptSelect_35.Checked Then
                ElseIf _OptSelect_36.Checked Then
                End If
                ' Sent for every DTMF option, including 34 to 36, which update no text box above.
                strToSend = formattedHex(e.NewValue, 2)

                'POWER ADJUSTMENT=========================================================
            Case "&Power"
                If _OptSelect_20.Checked Then
                    rtbLowPwr.Text = Str(e.NewValue)
                    rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
                ElseIf _OptSelect_21.Checked Then
                    rtbHighPwr.Text = Str(e.NewValue)
                    rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
                End If

                strToSend = formattedHex(e.NewValue, 2)
            End Select


            'Send every second byte

            If I = 0 Then
                I += 1
                ' Send 2 byte value (ucs1 [, ucs2]) to be set to radio
                SendDatatoRadio(strToSend)
            Else
                I = 0
            End If

            ' Cleared only after the send returns, so scroll events raised during the send are
            ' ignored.
            InProcess = False

            Me.Cursor = Cursors.Default
        End If
    End Sub

    '**  Name: Private Sub TuneFreq()
    '**
    '** Purpose: Initialize and perform the TRANSMITTER FREQUENCY ADJUST
    '**
    '** Input Parameters: None
    '**
    '** Return Value: None
    '**
    Private Sub TuneFreq()
        ' *16 is the command for option 1; the digital option swaps in *66 below.
        Dim strToSend As String = "*16"

        ' The range is set per mode before the bar is positioned below: 0 to 264 for option 1,
        ' -128 to 136 for digital. OldValue keeps the box text, read with Val, for Cancel.
        If _OptSelect_1.Checked Then
            _hsbAdjust_1.Maximum = 264
            _hsbAdjust_1.Minimum = 0
            NowTuning = 1
            OldValue = Val(rtbFreqAdj.Text)
        ElseIf rbDigFreqAdj.Checked Then
            ' Without a digital board nothing is sent and the transmitter is never keyed; the
            ' selection controls are restored here because Cancel was never enabled.
            If Not DigitalBoard Then
                MsgBox("The digital board is either not present or" _
                    & vbCrLf & "not working! Digital tuning is not possible!", MsgBoxStyle.Critical, _
                        "Bad or Missing Digital Board!")
                flpSelect.Enabled = True
                lblSelect.Enabled = True
                cmdReset.Enabled = True
                cmdReset.BringToFront()
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                ' DMR and other models get the same digital range.
                If DMR_model Then
                    _hsbAdjust_1.Maximum = 136
                    _hsbAdjust_1.Minimum = -128
                Else
                _hsbAdjust_1.Maximum = 136
                _hsbAdjust_1.Minimum = -128
                End If
                NowTuning = 2
                OldValue = Val(rtbDigFreqAdj.Text)
                strToSend = "*66"
            End If
        End If

        ' Order matters: init, then key the transmitter (skipped on DMR models), then the tuning
        ' command, all before any data value. If neither option was checked, NowTuning, OldValue
        ' and the range stay from the previous tuning and *16 is sent.
        Call SendInitRadio(11)
        If Not DMR_model Then ActivateRadioTx()
        Call SendCommandToRadio(strToSend, 6, Echo, 2)

        ' Save and Cancel become available only once the command is out, and Tune is disabled so
        ' the routine cannot restart mid-tune.
        _cmdSave_1.Enabled = True
        cmdCancel_1.Enabled = True
        _cmdTune_1.Enabled = False

        ' An OldValue inside the range is reused; otherwise the bar is centred: (264 - 0) / 2 + 0
        ' = 132 for option 1, (136 - (-128)) / 2 + (-128) = 4 for digital.
        If (_hsbAdjust_1.Minimum <= OldValue) And _
                (_hsbAdjust_1.Maximum >= OldValue) Then
            If NowTuning = 1 Then
                _hsbAdjust_1.Value = OldValue
                strToSend = formattedHex(_hsbAdjust_1.Value, 2)
            ElseIf NowTuning = 2 Then
                ' Same two's-complement mapping as the Scroll handler, so an OldValue of -10 is
                ' sent as 246.
                If OldValue >= 0 Then
                    _hsbAdjust_1.Value = OldValue
                    strToSend = formattedHex(_hsbAdjust_1.Value, 2)
                Else
                    _hsbAdjust_1.Value = OldValue
                    strToSend = formattedHex(256 + _hsbAdjust_1.Value, 2)
                End If
            End If
        Else
            _hsbAdjust_1.Value = (_hsbAdjust_1.Maximum - _hsbAdjust_1.Minimum) / 2 + _hsbAdjust_1.Minimum
            If NowTuning = 1 Then
                rtbFreqAdj.Text = Str(_hsbAdjust_1.Value)
                rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
                strToSend = formattedHex(_hsbAdjust_1.Value, 2)
            ElseIf NowTuning = 2 Then
                ' The digital centre, 4, is non-negative, so it is sent unchanged.
                strToSend = formattedHex(If(_hsbAdjust_1.Value >= 0, _hsbAdjust_1.Value, 256 + _hsbAdjust_1.Value), 2)
            End If
        End If

        'Send value to be set to radio
        SendDatatoRadio(strToSend)
        ' Setting Value in code does not raise Scroll, so the starting position had to be sent
        ' explicitly; the bar is enabled only afterwards so no user scroll can precede it.
        _hsbAdjust_1.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts two-tone deviation tuning for option 4 or 5; unlike the frequency and voice routines
    ''' it sets no scroll range and sends no starting value after the *14 command, so the first
    ''' value reaches the radio on the first sending scroll.
    ''' </summary>
    Private Sub TuneTone()

        ' *14 command is for 2 tone... first part of command is not relevant to our radio tuning
        ' bottom line: mix of commands confuse port... set them up differently
        _OptSelect_4.Enabled = False
        ' Both options are disabled and only the checked one re-enabled, so the parameter cannot
        ' be switched while tuning; if neither is checked, both stay disabled and NowTuning keeps
        ' its earlier code.
        _OptSelect_5.Enabled = False
        If _OptSelect_4.Checked Then
            _OptSelect_4.Enabled = True
            NowTuning = 4
            OldValue = Val(rtbQCDevWB.Text)
        ElseIf _OptSelect_5.Checked Then
            _OptSelect_5.Enabled = True
            NowTuning = 5
            OldValue = Val(rtbQCDevNB.Text)
        End If

        ' The radio is pinged before anything is sent; on failure the selection controls are
        ' restored and the routine exits with the tuning buttons unchanged and the transmitter
        ' unkeyed.
        If Not PingRadio() Then
            Beep()
            MsgBox("Radio is not detected!", _
                                                                          MsgBoxStyle.Critical, "No Radio!")
            Me.BringToFront()
            Me.Cursor = Cursors.Default
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Call SendInitRadio(11)
        Call ActivateRadioTx()
        ' only set up here, def want this one to be exit 1 (and a hardcoded loop exit count sure is not)
        Dim Cmd = "*14"
        ' The last argument is 1 here, where the frequency and voice tuning commands pass 2.
        Call SendCommandToRadio(Cmd, 6, Echo, 1)

        _cmdSave_3.Enabled = True
        cmdCancel_3.Enabled = True
        _cmdTune_3.Enabled = False

        ' In range, OldValue is kept; otherwise the bar is centred within whatever range it
        ' currently has and the checked box is rewritten to match.
        If ((_hsbAdjust_3.Minimum <= OldValue) And (_hsbAdjust_3.Maximum >= OldValue)) Then
            _hsbAdjust_3.Value = OldValue
            _hsbAdjust_3.Value = OldValue   ' Probably needed to update twice to get screen right
        Else
            _hsbAdjust_3.Value = (_hsbAdjust_3.Maximum - _hsbAdjust_3.Minimum) / 2 + _hsbAdjust_3.Minimum
            If NowTuning = 4 Then
                rtbQCDevWB.Text = Str(_hsbAdjust_3.Value)
                rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf NowTuning = 5 Then
                rtbQCDevNB.Text = Str(_hsbAdjust_3.Value)
                rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If
        _hsbAdjust_3.Enabled = True
    End Sub

    '**  Name: Private Sub TuneVoice()
    '**
    '** Purpose: Initialize and perform the TRANSMITTER VOICE DEVIATION adjust
    '**
    '** Input Parameters: None
    '**
    '** Return Value: None
    '**
    Private Sub TuneVoice()
        'Disable all option buttons
        _OptSelect_10.Enabled = False
        ' As in TuneTone, all six options are disabled and only the checked one is re-enabled
        ' below, locking the parameter for the tuning session.
        _OptSelect_11.Enabled = False
        _OptSelect_12.Enabled = False
        _OptSelect_13.Enabled = False
        rbDigitalDev.Enabled = False
        rbDigitalSuperDev.Enabled = False

        'Initialize 
        _hsbAdjust_4.Maximum = 264
        ' The range is reset to 0 to 264 on every start so the 0 to 78 limit of a previous digital
        ' tuning does not carry over to the analog options.
        _hsbAdjust_4.Minimum = 0

        'Determine which option is checked
        'Re-enable and store the value in OldValue (in case of a "Cancel")
        'Set the appropriate tuning index
        If _OptSelect_10.Checked Then
            _OptSelect_10.Enabled = True
            NowTuning = 10
            OldValue = Val(rtbVoiceWB.Text)
        ElseIf _OptSelect_11.Checked Then
            _OptSelect_11.Enabled = True
            NowTuning = 11
            OldValue = Val(rtbVoiceQCWB.Text)
        ElseIf _OptSelect_12.Checked Then
            _OptSelect_12.Enabled = True
            NowTuning = 12
            OldValue = Val(rtbVoiceNB.Text)
        ElseIf _OptSelect_13.Checked Then
            _OptSelect_13.Enabled = True
            NowTuning = 13
            OldValue = Val(rtbVoiceQCNB.Text)

        ElseIf rbDigitalDev.Checked Then
            ' Digital deviation uses 0 to 78, so its fallback centre is (78 - 0) / 2 = 39.
            _hsbAdjust_4.Maximum = 78
            _hsbAdjust_4.Minimum = 0
            rbDigitalDev.Enabled = True
            NowTuning = 14
            OldValue = Val(rtbDigitalDev.Text)
        ElseIf rbDigitalSuperDev.Checked Then
            _hsbAdjust_4.Maximum = 78
            _hsbAdjust_4.Minimum = 0
            rbDigitalSuperDev.Enabled = True
            NowTuning = 15
            OldValue = Val(rtbDigitalSuperDev.Text)
        End If

        Dim Cmd = "*13"

        If Not PingRadio() Then
            Beep()
            MsgBox("Radio is not detected!", _
                                                                          MsgBoxStyle.Critical, "No Radio!")
            Me.BringToFront()
            Me.Cursor = Cursors.Default
            flpSelect.Enabled = True
            lblSelect.Enabled = True
            cmdReset.Enabled = True
            cmdReset.BringToFront()

            Exit Sub
        End If

        Call SendInitRadio(11)
        Call ActivateRadioTx()
        ' Digital deviation needs *53 sent first, ahead of the shared *13 command.
        If (NowTuning = 14) Or (NowTuning = 15) Then
            Cmd = "*53"
            Call SendCommandToRadio(Cmd, 6, Echo, 1)
        End If
        ' Cmd is set again because the digital branch overwrote it with *53.
        Cmd = "*13"
        Call SendCommandToRadio(Cmd, 6, Echo, 2)


        _cmdSave_4.Enabled = True
        cmdCancel_4.Enabled = True
        _cmdTune_4.Enabled = False

        'Set current attached value and cursor (scrollbar) to the equivalent value of the stored radio value
        If (_hsbAdjust_4.Minimum <= OldValue) And (_hsbAdjust_4.Maximum >= OldValue) Then
            _hsbAdjust_4.Value = OldValue
        Else
            ' The fallback centre is 132 for the analog options and 39 for the digital ones; the
            ' checked box is then rewritten to show it.
            _hsbAdjust_4.Value = (_hsbAdjust_4.Maximum - _hsbAdjust_4.Minimum) / 2 + _hsbAdjust_4.Minimum
            If (_OptSelect_10.Checked) Then
                rtbVoiceWB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_11.Checked Then
                rtbVoiceQCWB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_12.Checked Then
                rtbVoiceNB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf _OptSelect_13.Checked Then
                rtbVoiceQCNB.Text = Str(_hsbAdjust_4.Value)
                rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (rbDigitalDev.Checked) Then
                rtbDigitalDev.Text = Str(_hsbAdjust_4.Value)
                rtbDigitalDev.SelectionAlignment = HorizontalAlignment.Center
            ElseIf (rbDigitalSuperDev.Checked) Then
                rtbDigitalSuperDev.Text = Str(_hsbAdjust_4.Value)
                rtbDigitalSuperDev.SelectionAlignment = HorizontalAlignment.Center
            End If
        End If

        If (NowTuning = 14) Or (NowTuning = 15) Then
            ' Same fold around 69 as the Scroll handler; CInt parses the string "&H45" as 69, so
            ' the centre position 39 sends |39 - 69| = 30.
            Cmd = formattedHex(Math.Abs(_hsbAdjust_4.Value - CInt("&H45")), 2)
            Call SendDatatoRadio(Cmd)
        Else
            Cmd = formattedHex(_hsbAdjust_4.Value, 2)
            Call SendDatatoRadio(Cmd)
        End If

        ' Enabled only after the starting value is sent, as in TuneFreq, so scroll values always
        ' follow the *13 command.
        _hsbAdjust_4.Enabled = True
    End Sub

End Class
