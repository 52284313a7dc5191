''' <summary>
''' Records one of six numbered voice messages into the radio over frmMain's serial port, either
''' live from the microphone or by playing a chosen .wav file. LoadForm reads the message name and
''' number from the calling control, picks the mode from frmMessages, and shows the dialog modally.
''' Both modes send a start command and let Timer1 poll the port. In microphone mode it waits for a
''' reply containing "0". In .wav mode any incoming byte marks the radio ready, after which the file
''' is played and "0" is sent. A completed recording ends in SetRecord, which flags the message and
''' refreshes frmMessages.
''' </summary>
Public Class diaRecMsg

    Dim finished As Boolean
    Dim MsgNumber As String
    Dim RecObject As New Object
    Dim RecBytes As Integer

    ''' <summary>
    ''' RecordMicStarted picks which branch Timer1_Tick takes; Rdy2Rec is set by that tick in .wav
    ''' mode and polled by the wait loop in cmdRecordWav_Click.
    ''' </summary>
    Dim RecordMicStarted As Boolean = False
    Dim Rdy2Rec As Boolean = False
    ''' <summary>
    ''' Counts consecutive ticks that found no bytes waiting; the .wav wait gives up once it passes
    ''' 400.
    ''' </summary>
    Dim RecordErrorTimer As Integer = 0

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Timer1.Enabled = False
        ' "0" is the same character sent after .wav playback to end a recording, so the radio is
        ' released before the warning is shown.
        If RecordMicStarted = True And Connected Then
            SendChar("0", 0, 1, Echo)
            MsgBox("Cancel was pressed without pushing the Program button on the board. No message was recorded.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "NO MESSAGE RECORDED!")
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaRecMsg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        ' An enabled timer means the radio is still waiting on a recording, so "0" releases it;
        ' disabling Timer1 also ends the wait loop in cmdRecordWav_Click.
        If Timer1.Enabled Then
            Timer1.Enabled = False
            SendChar("0", 0, 1, Echo)
        End If
    End Sub
    ''' <summary>
    ''' sender is late-bound: AccessibleName supplies the message name shown and
    ''' AccessibleDescription the message number used in every command and in SetRecord.
    ''' </summary>
    Sub LoadForm(ByVal sender As Object)
        pnlWav.BringToFront()
        RecObject = sender
        lblMsgRecord.Text = "Message to be recorded: " & sender.AccessibleName
        ' The length shown is only a label; nothing in this dialog enforces it.
        If sender.AccessibleName = "Greeting" Then
            lblMsgLength.Text = "Length of message (Max.): 12 sec."
        Else
            lblMsgLength.Text = "Length of message (Max.): 4 sec."
        End If
        MsgNumber = sender.AccessibleDescription

        If frmMessages.rbMic.Checked = True Then
            Me.Text = "Microphone Record"
            pnlMic.BringToFront()
            ' Microphone mode starts at once with the same steps as cmdRecordMic_Click; the
            ' buffers are discarded after the command so Timer1_Tick only sees bytes that arrive
            ' later.
            RecordMicStarted = True
            Echo = ""
            SendCommandToRadio("*601" & MsgNumber, 0, Echo, 6)
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            Timer1.Enabled = True
        Else
            Me.Text = ".wav Record"
            pnlWav.BringToFront()
        End If
        ' Blocks until the form closes, while the already enabled Timer1 keeps ticking.
        Me.ShowDialog()

    End Sub
    Private Sub cmdRecordMic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecordMic.Click
        RecordMicStarted = True
        Echo = ""
        SendCommandToRadio("*601" & MsgNumber, 0, Echo, 6)
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        Timer1.Enabled = True
    End Sub
    Private Sub cmdRecordWav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecordWav.Click

        SelectFile()
        ' SelectFile leaves Filename empty when the file dialog is cancelled.
        If Filename = "" Then
            Me.Close()
            Exit Sub
        End If
        ' Mic gain is raised for playback on these models and restored by ResetMicGain on each of
        ' the three exits below.
        If NXDN_model Then
            SetMicGain()
        End If

        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
        finished = False

        pnlRecording.BringToFront()
        pnlRecording.Refresh()


        ' Hidden so playback cannot be cancelled halfway.
        Cancel_Button.Visible = False
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        SendCommandToRadio("*600" & MsgNumber, 1, Echo, 6)
        ' Reset right before starting the timer so the 400-tick limit counts from this command.
        RecordErrorTimer = 0

        Timer1.Start()
        ' DoEvents keeps the form handling events, including Timer1 ticks and closing, while this
        ' handler waits for Rdy2Rec, more than 400 empty ticks, or Timer1 being disabled.
        Do
            Application.DoEvents()
        Loop While Not (Rdy2Rec Or RecordErrorTimer > 400 Or Not Timer1.Enabled)

        ' Timer1 stops without Rdy2Rec only when the form is closing, which already sent "0".
        If Not (Rdy2Rec Or RecordErrorTimer > 400) Then
            If NXDN_model Then
                ResetMicGain()
            End If
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If RecordErrorTimer > 400 Then
            Timer1.Stop()
            If NXDN_model Then
                ResetMicGain()
            End If
            MsgBox("Message Record Error! No message has been recorded. Please power down the radio and return to the main form. Click OK to continue.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Message Record Error!")
            Me.Close()
            Exit Sub
        End If
        Sleep(200)
        ' WaitToComplete blocks, so "0" is sent only after the whole file has played.
        My.Computer.Audio.Play(Filename, AudioPlayMode.WaitToComplete)
        SendChar("0", 0, 1, Echo)
        If NXDN_model Then
            ResetMicGain()
        End If

        SetRecord()
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub
    ''' <summary>
    ''' Latch-writes 10 to location 16 and a flag byte built from user preferences to location 1,
    ''' then selects eflash 1 and waits a second before sending "????".
    ''' </summary>
    Private Sub SetMicGain()
        Dim message As String
        Dim m As Byte
        '*02 is a latch write

        message = "*02" & formattedHexint(16, 4) & formattedHex(10, 2) & vbCrLf
        SendCommandToRadio(message, 2, Echo, 2)
        ' Each true preference sets one bit; for example, CALLTONELevel and TXBEEPENA alone give
        ' &H1 Or &H4 = 5.
        m = 0
        If RadioData.UserPrefs.CALLTONELevel = True Then
            m = m Or &H1
        End If
        If RadioData.UserPrefs.RXBEEPENA = True Then
            m = m Or &H2
        End If
        If RadioData.UserPrefs.TXBEEPENA = True Then
            m = m Or &H4
        End If
        If RadioData.UserPrefs.BUSYCHANTXINH = True Then
            m = m Or &H8
        End If
        If RadioData.UserPrefs.PTTPROGMDENA = True Then
            m = m Or &H10
        End If
        If RadioData.UserPrefs.PSEB = True Then
            m = m Or &H40
        End If
        message = "*02" & formattedHexint(1, 4) & formattedHex(m, 2) & vbCrLf
        SendCommandToRadio(message, 2, Echo, 2)

        'select eflash 1 by sending latchwrite command of 00 with no 2 digit parameter.
        message = "*00"
        SendCommandToRadio(message, 0, Echo, 2)

        Sleep(1000)
        message = "????"
        SendCommandToRadio(message, 2, Echo, 2)

    End Sub
    ''' <summary>
    ''' Undoes SetMicGain by writing the stored FixedMicGain and EFlag1 back to the same two
    ''' locations, with the same eflash select and one-second wait.
    ''' </summary>
    Private Sub ResetMicGain()
        Dim message As String

        message = "????"
        SendCommandToRadio(message, 2, Echo, 2)

        message = "*02" & formattedHexint(16, 4) & formattedHex(RadioData.UserPrefs.FixedMicGain, 2) & vbCrLf
        SendCommandToRadio(message, 2, Echo, 2)
        message = "*02" & formattedHexint(1, 4) & formattedHex(RadioData.UserPrefs.EFlag1, 2) & vbCrLf
        SendCommandToRadio(message, 2, Echo, 2)

        'select eflash 1 by sending latchwrite command of 00 with no 2 digit parameter.
        message = "*00"
        SendCommandToRadio(message, 0, Echo, 2)
        Sleep(1000)
        message = "????"
        SendCommandToRadio(message, 2, Echo, 2)
    End Sub
    Private Sub SelectFile()

        Dim FileSelect As New OpenFileDialog
        FileSelect.Filter = "Wav Audio Files (*.wav)|*.wav"
        FileSelect.FilterIndex = 2

        If WavFileLocation = "" Then
            FileSelect.InitialDirectory = Application.StartupPath
        Else
            FileSelect.InitialDirectory = WavFileLocation
        End If


        ' On cancel Filename is cleared and WavFileLocation keeps its previous value.
        If FileSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Keeps the folder without its trailing backslash: "C:\Audio\msg.wav" has length 16
            ' and "msg.wav" length 7, so the first 16 - 7 - 1 = 8 characters give "C:\Audio".
            WavFileLocation = Mid(FileSelect.FileName, 1, Len(FileSelect.FileName) - Len(FileSelect.SafeFileName) - 1)
            Filename = FileSelect.FileName
            cmdRecordMic.Enabled = True

        Else
            Filename = ""
        End If


    End Sub
    Private Sub SetRecord()
        ' Message n sets bit 2^(n-1) in both masks, for example "5" gives &H10, along with its
        ' named flags; any other value changes nothing, though the screen is still refreshed.
        Select Case MsgNumber
            Case "1"
                RadioData.MessageData.MessagesRecorded = RadioData.MessageData.MessagesRecorded Or &H1
                RadioData.MessageData.MessagesEnabled = RadioData.MessageData.MessagesEnabled Or &H1
                RadioData.MessageData.VoiceAlertMessageEnabled = True
                RadioData.MessageData.VoiceAlertMessageRecorded = True
            Case "2"
                RadioData.MessageData.MessagesRecorded = RadioData.MessageData.MessagesRecorded Or &H2
                RadioData.MessageData.MessagesEnabled = RadioData.MessageData.MessagesEnabled Or &H2
                RadioData.MessageData.GreetingMessageEnabled = True
                RadioData.MessageData.GreetingMessageRecorded = True
            Case "3"
                RadioData.MessageData.MessagesRecorded = RadioData.MessageData.MessagesRecorded Or &H4
                RadioData.MessageData.MessagesEnabled = RadioData.MessageData.MessagesEnabled Or &H4
                RadioData.MessageData.SensorOnMessageEnabled = True
                RadioData.MessageData.SensorOnMessageRecorded = True
            Case "4"
                RadioData.MessageData.MessagesRecorded = RadioData.MessageData.MessagesRecorded Or &H8
                RadioData.MessageData.MessagesEnabled = RadioData.MessageData.MessagesEnabled Or &H8
                RadioData.MessageData.SensorOffMessageEnabled = True
                RadioData.MessageData.SensorOffMessageRecorded = True
            Case "5"
                RadioData.MessageData.MessagesRecorded = RadioData.MessageData.MessagesRecorded Or &H10
                RadioData.MessageData.MessagesEnabled = RadioData.MessageData.MessagesEnabled Or &H10
                RadioData.MessageData.LowBatteryMessageEnabled = True
                RadioData.MessageData.LowBatteryMessageRecorded = True
            Case "6"
                RadioData.MessageData.MessagesRecorded = RadioData.MessageData.MessagesRecorded Or &H20
                RadioData.MessageData.MessagesEnabled = RadioData.MessageData.MessagesEnabled Or &H20
                RadioData.MessageData.PowerFailMessageEnabled = True
                RadioData.MessageData.PowerFailMessageRecorded = True
        End Select

        frmMessages.LoadMessages()
        frmMessages.Set_Screen()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Bytes are only counted here; in .wav mode they are left unread.
        RecBytes = frmMain.SerialPort1.BytesToRead
        If RecBytes >= 1 Then
            If RecordMicStarted = True Then
                RecordErrorTimer = 0
                ' ReDim takes an upper bound, so the array has RecBytes + 1 elements and the read
                ' fits.
                ReDim ByteBuffer2(RecBytes)
                frmMain.SerialPort1.Read(ByteBuffer2, 0, RecBytes)
                Echo = Chr(ByteBuffer2(0))
                For x As Integer = 1 To RecBytes - 1
                    Echo = Echo & Chr(ByteBuffer2(x))
                Next

                ' "0" is tested first, so a reply such as "10" counts as a finished recording.
                If InStr(Echo, "0") > 0 Then
                    Timer1.Enabled = False
                    SetRecord()
                    Me.Close()
                ElseIf InStr(Echo, "1") > 0 Then
                    'something is wrong clear buffers
                    frmMain.SerialPort1.DiscardInBuffer()
                    frmMain.SerialPort1.DiscardOutBuffer()
                End If
            Else
                ' In .wav mode any byte means the radio is ready; disabling the timer also lets
                ' the wait loop exit.
                Rdy2Rec = True
                Timer1.Enabled = False
            End If
        Else
            ' Also counts in microphone mode, though only the .wav wait checks it.
            RecordErrorTimer += 1
        End If
    End Sub
End Class
