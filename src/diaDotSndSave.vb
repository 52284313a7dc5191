''' <summary>
''' Lets the user pick an audio slot button and a file name, then reads that audio from the radio
''' and saves it to the file while a status panel and progress bar show activity. Every slot button
''' shares one click handler, which takes the command suffix from the button's AccessibleDescription
''' and picks a matching Offset and y to send with it. UpdateAudioStatusBarText and SetStatusBar
''' show the panel before the send, and ResetStatusBar hides it after the file is saved. The
''' _diaDotSndSave flag is raised only around the send and the save.
''' </summary>
Public Class diaDotSndSave
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdVoiceAlrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSenDetOn.Click, cmdSenDetOff.Click, cmdVoiceAlrt.Click, cmdPowerFail.Click, cmdLowBatt.Click, cmdGreetingPlay.Click, cmdAll.Click
        Dim Offset As Long
        Dim cmd As String
        Dim y As Integer

        Audio_File_Name = SaveAudioFileName()

        ' An empty name from SaveAudioFileName skips the whole transfer, so the cursor and status
        ' panel are left untouched.
        If Audio_File_Name <> "" Then
            Me.Cursor = Cursors.WaitCursor

            UpdateAudioStatusBarText("Reading Radio", "Reading Audio Data from Radio...")

            SetStatusBar()

            Me.Refresh()

            cmd = "*97" & sender.AccessibleDescription
            ' For a button whose AccessibleDescription is "2", the command sent is "*972" with
            ' Offset &H30005 and y 30. A description outside "0" to "6" leaves Offset and y at
            ' their default of 0.
            Select Case sender.AccessibleDescription
                Case "0" 'All
                    Offset = &H80005
                    y = 75
                Case "1" 'Voice Alert
                    Offset = &H10005
                    y = 10
                Case "2" 'Greeting
                    Offset = &H30005
                    y = 30
                Case "3" 'Sensor Detect On
                    Offset = &H10005
                    y = 10
                Case "4" 'Sensor Detect Off
                    Offset = &H10005
                    y = 10
                Case "5" 'Low Battery
                    Offset = &H10005
                    y = 10
                Case "6" 'Power Fail
                    Offset = &H10005
                    y = 10
            End Select

            ' The flag is set before the send and cleared only after SaveAudioFile, so both calls
            ' run while it is True.
            _diaDotSndSave = True
            SendAudioCommandToRadio("*97" & sender.AccessibleDescription, Offset, Echo, y)

            SaveAudioFile()

            ResetStatusBar()

            _diaDotSndSave = False
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Public Sub UpdateAudioStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)
        pnlStatus2.Visible = True
        pnlStatus2.BringToFront()
        LabelStatus2.Text = inTxt2
        LabelStatus.Text = inTxt
        Me.Refresh()
    End Sub

    Public Sub SetStatusBar()
        ProgressBar1.Visible = True
        ProgressBar1.Value = 0
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Unlike HideStatusBar, this also restores the progress maximum to 100 and does not repaint
    ''' the form.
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
    ''' F1 clicks a main-form menu item chosen by model flag, checked in the order MURS, NXDN, DMR.
    ''' With none of them set it falls back to the same Q-series item as MURS. Alt+F4 closes the
    ''' dialog.
    ''' </summary>
    Private Sub diaDotSndSave_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F1 Then
            If MURS Then
                My.Forms.frmMain.tsmQ_Series.PerformClick()
            ElseIf NXDN_model Then
                My.Forms.frmMain.tsmNXDN_Series.PerformClick()
            ElseIf DMR_model Then
                My.Forms.frmMain.tsmDMR_Series.PerformClick()
            Else
                My.Forms.frmMain.tsmQ_Series.PerformClick()
            End If
        ElseIf e.Alt And e.KeyValue = Keys.F4 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens with the status panel and progress bar hidden until a transfer starts.
    ''' </summary>
    Private Sub diaDotSndSave_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HideStatusBar()
    End Sub
End Class
