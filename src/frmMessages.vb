''' <summary>
''' Shows six voice messages (voice alert, greeting, sensor on, sensor off, low battery and power
''' fail), each with a recorded box, an enable box and record and play buttons, along with a retry
''' count. On load, LoadMessages copies the flags in RadioData.MessageData into the checkboxes.
''' Set_Screen then works out which controls can be used from those boxes and the Connected state.
''' Clicking an enable box writes all six enabled flags back to RadioData and sends them as one
''' packed byte through ProgEnMsgFlags, and a successful sound-file recording also sends the
''' recorded byte through ProgRecMsgFlags. The retry box keeps its last accepted text in the shared
''' OldValue so Escape or a rejected value can restore it, and Done commits the count into
''' RadioData.UserPrefs before closing.
''' </summary>
Public Class frmMessages

    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        ' A failed commit only shows a warning; the form closes either way, so any retry value
        ' that did not save is lost.
        If Not CommitMessageFormData() Then
            MsgBox("Error saving form data...", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Form System Error")
        End If
        ' Closing raises FormClosed, and that handler disposes the form.
        Me.Close()
    End Sub


    Private Sub frmMessages_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frmMessages_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 opens help through a menu item on frmMain: the NXDN series item for an NXDN model,
        ' otherwise the Q series item, including when MURS is set.
        If e.KeyValue = Keys.F1 Then
            If Globals.MURS Then
                frmMain.tsmQ_Series.PerformClick()
            ElseIf Globals.NXDN_model Then
                frmMain.tsmNXDN_Series.PerformClick()
            Else
                frmMain.tsmQ_Series.PerformClick()
            End If
        ElseIf (e.Alt = True) And (e.KeyValue = Keys.F4) Then
            Me.Close()
        ElseIf e.KeyValue = System.Windows.Forms.Keys.Tab Then
            If chkVoiceAlrtEn.Focused() = True Then
                _Check_Click(chkVoiceAlrtEn, New System.EventArgs())
            ElseIf chkGreetingEn.Focused() = True Then
                _Check_Click(chkGreetingEn, New System.EventArgs())
            ElseIf chkSenDetOnEn.Focused() = True Then
                _Check_Click(chkSenDetOnEn, New System.EventArgs())
            ElseIf chkSenDetOffEn.Focused() = True Then
                _Check_Click(chkSenDetOffEn, New System.EventArgs())
            ElseIf chkLowBattEn.Focused() = True Then
                _Check_Click(chkLowBattEn, New System.EventArgs())
            ElseIf chkPowerFailEn.Focused() = True Then
                _Check_Click(chkPowerFailEn, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub frmMessages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order matters: the status panel is hidden first, Mic mode is chosen so
        ' ModeSelect_Click disables the record-all controls, and then LoadMessageData fills and
        ' shows the form.
        HideStatusBar()
        rbMic.Checked = True
        ModeSelect_Click(New Object, New System.EventArgs)
        LoadMessageData()
    End Sub

    ''' <summary>
    ''' Fills every control from RadioData, then runs mode selection again and shows the form, so it
    ''' can be called again to refresh a form that is already open.
    ''' </summary>
    Public Sub LoadMessageData()
        Dim rtbRetrys_ToolText As String
        rtbRetrys_ToolText = "Input the number of times the message will repeat.(0-5 times)"
        ToolTip1.SetToolTip(rtbRetrys, rtbRetrys_ToolText)

        LoadMessageFormData()

        ' This runs after Set_Screen has tied cmdSndSave to the connection, so in sound-file mode
        ' the save button is forced back on.
        ModeSelect_Click(rbMic, New System.EventArgs)

        lblModel.Text = "Model:  " & ModelDescription
        lblCustID.Text = "Customer ID:  " & RTrim(RadioData.UserPrefs.EECust)

        ' The recording-mode choices are shown only when DigitalAudioEn is set.
        flpRecMode.Visible = DigitalAudioEn
        lblRecMode.Visible = DigitalAudioEn
        Me.Show()
    End Sub

    ''' <summary>
    ''' Returns True when the retry text was stored; if the assignment to Retries raises an error,
    ''' On Error sends control to FormError and the result is False.
    ''' </summary>
    Public Function CommitMessageFormData() As Boolean
        'All data validation should be done before we reach this point!
        On Error GoTo FormError

        RadioData.UserPrefs.Retries = rtbRetrys.Text
        CommitMessageFormData = True
        Exit Function

FormError:
        CommitMessageFormData = False
    End Function

    ''' <summary>
    ''' Returns False if anything raises an error, but its only caller ignores the result, so a
    ''' failed load just leaves the later controls unfilled.
    ''' </summary>
    Private Function LoadMessageFormData() As Boolean
        On Error GoTo FormReadError
        Dim StrTemp As String

        LoadMessages()
        ' Set_Screen reads the recorded checkboxes, so it has to run after LoadMessages has set
        ' them.
        Set_Screen()

        StrTemp = CStr(RadioData.UserPrefs.Retries)
        rtbRetrys.Text = StrTemp

        rtbRetrys.SelectionAlignment = HorizontalAlignment.Center

        LoadMessageFormData = True
        Exit Function

FormReadError:
        LoadMessageFormData = False
    End Function

    ''' <summary>
    ''' Copies the twelve Boolean flags into checkbox states, where 1 means Checked and 0 means
    ''' Unchecked. Only the display changes here; nothing is sent.
    ''' </summary>
    Public Sub LoadMessages()
        chkVoiceAlrtRec.CheckState = IIf(RadioData.MessageData.VoiceAlertMessageRecorded = True, 1, 0)
        chkGreetingRec.CheckState = IIf(RadioData.MessageData.GreetingMessageRecorded = True, 1, 0)
        chkSenDetOnRec.CheckState = IIf(RadioData.MessageData.SensorOnMessageRecorded = True, 1, 0)
        chkSenDetOffRec.CheckState = IIf(RadioData.MessageData.SensorOffMessageRecorded = True, 1, 0)
        chkLowBattRec.CheckState = IIf(RadioData.MessageData.LowBatteryMessageRecorded = True, 1, 0)
        chkPowerFailRec.CheckState = IIf(RadioData.MessageData.PowerFailMessageRecorded = True, 1, 0)

        chkVoiceAlrtEn.CheckState = IIf(RadioData.MessageData.VoiceAlertMessageEnabled = True, 1, 0)
        chkGreetingEn.CheckState = IIf(RadioData.MessageData.GreetingMessageEnabled = True, 1, 0)
        chkSenDetOnEn.CheckState = IIf(RadioData.MessageData.SensorOnMessageEnabled = True, 1, 0)
        chkSenDetOffEn.CheckState = IIf(RadioData.MessageData.SensorOffMessageEnabled = True, 1, 0)
        chkLowBattEn.CheckState = IIf(RadioData.MessageData.LowBatteryMessageEnabled = True, 1, 0)
        chkPowerFailEn.CheckState = IIf(RadioData.MessageData.PowerFailMessageEnabled = True, 1, 0)
    End Sub

    ''' <summary>
    ''' Works out which controls can be used. The enable checkbox depends only on whether its
    ''' message is recorded. Record buttons follow the connection alone. Play buttons need both a
    ''' recording and a connection. For example, a recorded message with no connection leaves its
    ''' enable box usable but its record and play buttons disabled.
    ''' </summary>
    Public Sub Set_Screen()
        Dim enable As Boolean

        If Connected = False Then
            enable = False
        Else
            enable = True
        End If

        cmdSndSave.Enabled = enable

        ' CheckState is tested as a number, so any state other than Unchecked (0) counts as
        ' recorded.
        If chkVoiceAlrtRec.CheckState Then
            chkVoiceAlrtEn.Enabled = True
            cmdVoiceAlrtRec.Enabled = enable
            cmdVoiceAlrtPlay.Enabled = enable
        Else
            chkVoiceAlrtEn.Enabled = False
            cmdVoiceAlrtRec.Enabled = enable
            cmdVoiceAlrtPlay.Enabled = False
        End If
        If chkGreetingRec.CheckState Then
            chkGreetingEn.Enabled = True
            cmdGreetingRec.Enabled = enable
            cmdGreetingPlay.Enabled = enable
        Else
            chkGreetingEn.Enabled = False
            cmdGreetingRec.Enabled = enable
            cmdGreetingPlay.Enabled = False
        End If
        If chkSenDetOnRec.CheckState Then
            chkSenDetOnEn.Enabled = True
            cmdSenDetOnRec.Enabled = enable
            cmdSenDetOnPlay.Enabled = enable
        Else
            chkSenDetOnEn.Enabled = False
            cmdSenDetOnRec.Enabled = enable
            cmdSenDetOnPlay.Enabled = False
        End If
        If chkSenDetOffRec.CheckState Then
            chkSenDetOffEn.Enabled = True
            cmdSenDetOffRec.Enabled = enable
            cmdSenDetOffPlay.Enabled = enable
        Else
            chkSenDetOffEn.Enabled = False
            cmdSenDetOffRec.Enabled = enable
            cmdSenDetOffPlay.Enabled = False
        End If
        If chkLowBattRec.CheckState Then
            chkLowBattEn.Enabled = True
            cmdLowBattRec.Enabled = enable
            cmdLowBattPlay.Enabled = enable
        Else
            chkLowBattEn.Enabled = False
            cmdLowBattRec.Enabled = enable
            cmdLowBattPlay.Enabled = False
        End If
        If chkPowerFailRec.CheckState Then
            chkPowerFailEn.Enabled = True
            cmdPowerFailRec.Enabled = enable
            cmdPowerFailPlay.Enabled = enable
        Else
            chkPowerFailEn.Enabled = False
            cmdPowerFailRec.Enabled = enable
            cmdPowerFailPlay.Enabled = False
        End If
    End Sub

    ' HIGHLIGHTS TEXT WHEN ENTER CONTROL
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRetrys.Enter
        ' Saves the text on entry so Escape or a value that fails the range check can put it back.
        OldValue = CStr(sender.Text)
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbRetrys.KeyDown
        ' The normal limit is saved in the shared MyLength. On Enter the limit is lowered to the
        ' current length, so the Enter character cannot be added to the text before KeyPress
        ' handles it.
        MyLength = sender.MaxLength
        If e.KeyCode = Keys.Enter Then
            sender.MaxLength = sender.TextLength
        End If

    End Sub

    ' ACCEPTS ONLY NUMERIC KEY STROKES
    Private Sub rtb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRetrys.KeyPress
        ' Backspace passes through, Escape restores OldValue, Enter commits, and any other key
        ' that is not a digit is swallowed by setting Handled.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If (KeyAscii = 8) Then
            'allow backspace
        ElseIf (KeyAscii = 27) Then
            'escape key restores
            'the old value
            sender.text = OldValue
        ElseIf (KeyAscii = 13) Then
            ' Enter goes through the same range check as leaving the field, without moving focus;
            ' afterwards the limit saved in MyLength is restored.
            e.Handled = True

            'always move data on enter.
            If sender.text = Chr(13) Or sender.text = Chr(10) Then
                ' A field that holds only a line break becomes "0" so that the range check sees a
                ' number.
                sender.text = "0"
            End If
            'turn off the enter character before leaving the field.
            e.KeyChar = Chr(0)

            'setup lost focus maxlength fit and set it.
            sender.MaxLength = MyLength

            'exit if passes min/max range test
            rtb_Leave(sender, New System.EventArgs())
            'if in range push the current value into the past value because it has passed to here correctly.
            'It esentially becomes the new oldvalue
            OldValue = sender.text
        ElseIf (Char.IsDigit(e.KeyChar) = False) Then
            ' Handled stops the key from reaching the box, so letters and punctuation never
            ' appear; pasted text is not filtered here.
            e.Handled = True
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRetrys.Leave
        ' A MyLength of zero means no key has been pressed yet, so the current MaxLength is kept.
        If MyLength Then
            sender.MaxLength = MyLength
        End If

        ' CompareMinMaxRTB decides whether the text is accepted; accepted text becomes the new
        ' OldValue, and rejected text is replaced by OldValue.
        If CompareMinMaxRTB(sender) Then
            OldValue = sender.text
        Else
            sender.text = OldValue
        End If

        'this fixes the problem of re entering a cleared textbox and extra zeros popping up
        'duplicating the oldvalue and forcing focus back to the textbox fixes the problem easily
        If (sender.Text = "") And (OldValue <> "") Then
            sender.Text = OldValue
            sender.focus()
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Shared by all six enable checkboxes. Every enabled flag is rebuilt from the boxes, not just
    ''' the one clicked, so RadioData always matches the screen before the packed byte is sent.
    ''' </summary>
    Private Sub _Check_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVoiceAlrtEn.Click, chkGreetingEn.Click, chkSenDetOnEn.Click, chkSenDetOffEn.Click, chkLowBattEn.Click, chkPowerFailEn.Click
        DisplayDescription(sender)
        'set up the general bit flags. transmit enable
        RadioData.MessageData.VoiceAlertMessageEnabled = IIf(chkVoiceAlrtEn.Checked = True, True, False)
        RadioData.MessageData.GreetingMessageEnabled = IIf(chkGreetingEn.Checked = True, True, False)
        RadioData.MessageData.SensorOnMessageEnabled = IIf(chkSenDetOnEn.Checked = True, True, False)
        RadioData.MessageData.SensorOffMessageEnabled = IIf(chkSenDetOffEn.Checked = True, True, False)
        RadioData.MessageData.LowBatteryMessageEnabled = IIf(chkLowBattEn.Checked = True, True, False)
        RadioData.MessageData.PowerFailMessageEnabled = IIf(chkPowerFailEn.Checked = True, True, False)
        ' Set_Screen runs before the flags are sent, so the screen is updated even if sending
        ' stalls.
        Set_Screen()
        ProgEnMsgFlags()
    End Sub

    ''' <summary>
    ''' Shows the matching description when an enable box gets focus or the pointer hovers over any
    ''' message control, the save button or the record-all controls.
    ''' </summary>
    Private Sub Check2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVoiceAlrtEn.Enter, chkGreetingEn.Enter, chkSenDetOnEn.Enter, chkSenDetOffEn.Enter, chkLowBattEn.Enter, chkPowerFailEn.Enter, chkVoiceAlrtEn.MouseHover, chkGreetingEn.MouseHover, chkSenDetOnEn.MouseHover, chkSenDetOffEn.MouseHover, chkLowBattEn.MouseHover, chkPowerFailEn.MouseHover, cmdVoiceAlrtRec.MouseHover, cmdSenDetOnRec.MouseHover, cmdGreetingRec.MouseHover, cmdSenDetOffRec.MouseHover, cmdLowBattRec.MouseHover, cmdPowerFailRec.MouseHover, cmdVoiceAlrtPlay.MouseHover, cmdSenDetOnPlay.MouseHover, cmdGreetingPlay.MouseHover, cmdSenDetOffPlay.MouseHover, cmdLowBattPlay.MouseHover, cmdPowerFailPlay.MouseHover, cmdSndSave.MouseHover, lblAll.MouseHover, cmdRecAll.MouseHover
        DisplayDescription(sender)
    End Sub

    ''' <summary>
    ''' Hides all seven descriptions and then shows the one that matches the sender's
    ''' AccessibleName, which can be either a caption-like name or an enable checkbox's own name. A
    ''' name that matches nothing leaves all seven hidden.
    ''' </summary>
    Public Sub DisplayDescription(ByVal sender As Object)
        _txtDescription_0.Visible = False
        _txtDescription_1.Visible = False
        _txtDescription_2.Visible = False
        _txtDescription_3.Visible = False
        _txtDescription_4.Visible = False
        _txtDescription_5.Visible = False
        _txtDescription_6.Visible = False
        Select Case sender.AccessibleName
            Case "Voice Alert", "chkVoiceAlrtEn"
                _txtDescription_0.Visible = True
            Case "Greeting", "chkGreetingEn"
                _txtDescription_1.Visible = True
            Case "Sensor Detect On", "chkSenDetOnEn"
                _txtDescription_2.Visible = True
            Case "Sensor Detect Off", "chkSenDetOffEn"
                _txtDescription_3.Visible = True
            Case "Low Battery", "chkLowBattEn"
                _txtDescription_4.Visible = True
            Case "Power Fail", "chkPowerFailEn"
                _txtDescription_5.Visible = True
            Case "All"
                _txtDescription_6.Visible = True
        End Select
    End Sub

    Private Sub cmd_Record_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVoiceAlrtRec.Click, cmdSenDetOnRec.Click, cmdGreetingRec.Click, cmdSenDetOffRec.Click, cmdLowBattRec.Click, cmdPowerFailRec.Click, cmdRecAll.Click
        ' These are not local variables, so the failure box below shows whatever they hold when it
        ' appears; they are set here as the default text.
        msgtext = "No message was programmed."
        msgtitle = "NO MESSAGE PROGRAMMED!"
        ' The reset-style command is sent first, with the same arguments the play handler uses,
        ' before either recording path starts.
        Call SendCommandToRadio("????", 0, Echo, 6)

        ' WAVE OR MIC RECORD METHOD
        If rbSnd.Checked = True Then
            'open file dialog
            If ProgramAudio(sender, GetAudioFileName()) Then
                SetRecord(sender)
                'close status bar here
                ResetStatusBar()
            Else
                MsgBox(msgtext, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, msgtitle)

            End If
        Else

            'just load this directly. diarecmsg should maintain its own timers and record data.
            Call diaRecMsg.LoadForm(sender)
            Call diaRecMsg.Dispose()

        End If
    End Sub

    Private Sub cmdPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSenDetOffPlay.Click, cmdSenDetOnPlay.Click, cmdGreetingPlay.Click, cmdVoiceAlrtPlay.Click, cmdLowBattPlay.Click, cmdPowerFailPlay.Click
        Dim msg As String
        msg = "????"
        Call SendCommandToRadio(msg, 0, Echo, 6)
        ' The play command is "*61" followed by the button's AccessibleDescription, so each play
        ' button's description must hold its message's identifier.
        msg = "*61" & sender.AccessibleDescription
        Call SendCommandToRadio(msg, 0, Echo, 6)
    End Sub


    Private Sub ModeSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMic.Click, rbSnd.Click, rbWave.Click
        ' Only sound-file mode offers record-all, the save button and the "All" description.
        ' Switching away turns off record-all but leaves cmdSndSave as it was.
        If rbSnd.Checked = True Then
            cmdRecAll.Enabled = True
            cmdSndSave.Enabled = True
            lblAll.Enabled = True
            _txtDescription_6.Visible = True
            _txtDescription_6.SendToBack()
            ' Every description is hidden again, and the one matching the voice alert record
            ' button's name is left showing.
            DisplayDescription(cmdVoiceAlrtRec)
        Else
            cmdRecAll.Enabled = False
            lblAll.Enabled = False
            _txtDescription_6.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Public so progress can be reported from outside the form; the panel is brought to the front
    ''' and the form repainted at once so the text shows during long operations.
    ''' </summary>
    Public Sub UpdateAudioStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)

        pnlStatus2.Visible = True
        pnlStatus2.BringToFront()
        LabelStatus2.Text = inTxt2
        LabelStatus.Text = inTxt
        Me.Refresh()

    End Sub
    ''' <summary>
    ''' Shows the progress bar starting from zero.
    ''' </summary>
    Public Sub SetStatusBar()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Unlike HideStatusBar, this also restores the bar's Maximum to 100 but does not repaint the
    ''' form.
    ''' </summary>
    Public Sub ResetStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 100
    End Sub
    Public Sub HideStatusBar()
        pnlStatus2.Visible = False
        ProgressBar1.Visible = False
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' AccessibleDescription chooses the action. "1" to "6" mark that single message as both
    ''' recorded and enabled. "0" reloads all twelve flags from the packed MessagesRecorded and
    ''' MessagesEnabled bytes. After that, both bytes are sent, the checkboxes are reloaded and the
    ''' screen is recomputed.
    ''' </summary>
    Private Sub SetRecord(ByVal sender As Object)
        Select Case sender.AccessibleDescription
            Case "0"
                'Set bit flags. 
                RadioData.MessageData.VoiceAlertMessageRecorded = IIf((RadioData.MessageData.MessagesRecorded And 1) <> 0, True, False)
                RadioData.MessageData.GreetingMessageRecorded = IIf((RadioData.MessageData.MessagesRecorded And 2) <> 0, True, False)
                RadioData.MessageData.SensorOnMessageRecorded = IIf((RadioData.MessageData.MessagesRecorded And 4) <> 0, True, False)
                RadioData.MessageData.SensorOffMessageRecorded = IIf((RadioData.MessageData.MessagesRecorded And 8) <> 0, True, False)
                RadioData.MessageData.LowBatteryMessageRecorded = IIf((RadioData.MessageData.MessagesRecorded And 16) <> 0, True, False)
                RadioData.MessageData.PowerFailMessageRecorded = IIf((RadioData.MessageData.MessagesRecorded And 32) <> 0, True, False)

                RadioData.MessageData.VoiceAlertMessageEnabled = IIf((RadioData.MessageData.MessagesEnabled And 1) <> 0, True, False)
                RadioData.MessageData.GreetingMessageEnabled = IIf((RadioData.MessageData.MessagesEnabled And 2) <> 0, True, False)
                RadioData.MessageData.SensorOnMessageEnabled = IIf((RadioData.MessageData.MessagesEnabled And 4) <> 0, True, False)
                RadioData.MessageData.SensorOffMessageEnabled = IIf((RadioData.MessageData.MessagesEnabled And 8) <> 0, True, False)
                RadioData.MessageData.LowBatteryMessageEnabled = IIf((RadioData.MessageData.MessagesEnabled And 16) <> 0, True, False)
                RadioData.MessageData.PowerFailMessageEnabled = IIf((RadioData.MessageData.MessagesEnabled And 32) <> 0, True, False)
            Case "1"
                'Set bit flags Voice Alert Message. 
                RadioData.MessageData.VoiceAlertMessageEnabled = True
                RadioData.MessageData.VoiceAlertMessageRecorded = True
            Case "2"
                'Set bit flags Greeting Message. 
                RadioData.MessageData.GreetingMessageEnabled = True
                RadioData.MessageData.GreetingMessageRecorded = True
            Case "3"
                'Set bit flags Sensor On Message. 
                RadioData.MessageData.SensorOnMessageEnabled = True
                RadioData.MessageData.SensorOnMessageRecorded = True
            Case "4"
                'Set bit flags Sensor Off Message. 
                RadioData.MessageData.SensorOffMessageEnabled = True
                RadioData.MessageData.SensorOffMessageRecorded = True
            Case "5"
                'Set bit flags Low Battery Message. 
                RadioData.MessageData.LowBatteryMessageEnabled = True
                RadioData.MessageData.LowBatteryMessageRecorded = True
            Case "6"
                'Set bit flags Power Fail Message. 
                RadioData.MessageData.PowerFailMessageEnabled = True
                RadioData.MessageData.PowerFailMessageRecorded = True
        End Select

        ' Both flag bytes are sent before LoadMessages and Set_Screen, so the radio is written
        ' before the display catches up.
        Call ProgRecMsgFlags()
        Call ProgEnMsgFlags()
        Call LoadMessages()
        Call Set_Screen()
    End Sub

    ''' <summary>
    ''' Packs the six recorded flags into one byte using the same bit order SetRecord reads, and
    ''' sends it for address &amp;HD0.
    ''' </summary>
    Public Sub ProgRecMsgFlags()
        Dim msg As String
        Dim MessageFlags As Byte

        MessageFlags = 0

        If RadioData.MessageData.VoiceAlertMessageRecorded Then
            ' Bits are ORed in one at a time; with voice alert and low battery recorded, the byte
            ' is &H1 Or &H10 = &H11.
            MessageFlags = MessageFlags Or &H1
        End If
        If RadioData.MessageData.GreetingMessageRecorded Then
            MessageFlags = MessageFlags Or &H2
        End If
        If RadioData.MessageData.SensorOnMessageRecorded Then
            MessageFlags = MessageFlags Or &H4
        End If
        If RadioData.MessageData.SensorOffMessageRecorded Then
            MessageFlags = MessageFlags Or &H8
        End If
        If RadioData.MessageData.LowBatteryMessageRecorded Then
            MessageFlags = MessageFlags Or &H10
        End If
        If RadioData.MessageData.PowerFailMessageRecorded Then
            MessageFlags = MessageFlags Or &H20
        End If
        ' The address is formatted to four hex digits and the flag byte to two, then CR LF is
        ' added.
        msg = "??????*02" & formattedHexint(&HD0, 4) & formattedHex(MessageFlags, 2) & vbCrLf    ' write the eeprom address with the value
        Call SendCommandToRadio(msg, 2, "1", 6)
    End Sub
    ''' <summary>
    ''' Works like ProgRecMsgFlags but packs the enabled flags and writes to address &amp;HD1. For
    ''' example, greeting and power fail enabled give &amp;H2 Or &amp;H20 = &amp;H22.
    ''' </summary>
    Public Sub ProgEnMsgFlags()
        Dim msg As String
        Dim MessageFlags As Byte

        MessageFlags = 0

        If RadioData.MessageData.VoiceAlertMessageEnabled Then
            MessageFlags = MessageFlags Or &H1
        End If
        If RadioData.MessageData.GreetingMessageEnabled Then
            MessageFlags = MessageFlags Or &H2
        End If
        If RadioData.MessageData.SensorOnMessageEnabled Then
            MessageFlags = MessageFlags Or &H4
        End If
        If RadioData.MessageData.SensorOffMessageEnabled Then
            MessageFlags = MessageFlags Or &H8
        End If
        If RadioData.MessageData.LowBatteryMessageEnabled Then
            MessageFlags = MessageFlags Or &H10
        End If
        If RadioData.MessageData.PowerFailMessageEnabled Then
            MessageFlags = MessageFlags Or &H20
        End If

        msg = "??????*02" & formattedHexint(&HD1, 4) & formattedHex(MessageFlags, 2) & vbCrLf    ' write the eeprom address with the value
        Call SendCommandToRadio(msg, 2, "1", 6)
    End Sub

    Private Sub cmdSndSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSndSave.Click
        ' Opens the save dialog modally; this form waits until it closes.
        diaDotSndSave.ShowDialog()

    End Sub


End Class
