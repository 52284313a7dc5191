' Edit > Voice Messages against the radio stand-in: a message recorded from the radio's
' microphone and played, saved as a .snd file, that file programmed into another message and
' saved again; a message recorded while the PC plays a .wav; and what records nothing.
<Collection("main form")>
Public Class VoiceTests
    Inherits RadioTestCase

    Public Sub New(fixture As MainForm)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub MicrophoneRecordPlaySndSaveAndSndProgram()
        Dim folder = Path.Combine(Path.GetTempPath(), "rqx-voice")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Dim alert = Path.Combine(folder, "alert.snd"), sensor = Path.Combine(folder, "sensor.snd")
        ReadRadio()
        ' What opens after the messages dialog, in order.
        Dim next_ As New Queue(Of Action(Of Form))({
            Sub(f) SaveMessage(f, "cmdVoiceAlrt"), MainForm.FileChoice(alert),
            MainForm.FileChoice(alert),
            Sub(f) SaveMessage(f, "cmdSenDetOn"), MainForm.FileChoice(sensor)})
        Dim recorded As Boolean
        Dim messages = main.Run(Sub() main.Form.mEditMessages.PerformClick(),
                                Sub(f)
                                    If TypeOf f Is diaRecMsg Then Return ' records until the radio ends it
                                    If Not TypeOf f Is frmMessages Then next_.Dequeue()(f) : Return
                                    Dim msgs = DirectCast(f, frmMessages)
                                    msgs.cmdVoiceAlrtRec.PerformClick()
                                    recorded = msgs.chkVoiceAlrtRec.Checked
                                    msgs.cmdVoiceAlrtPlay.PerformClick()
                                    msgs.cmdSndSave.PerformClick()
                                    msgs.rbSnd.PerformClick()
                                    msgs.cmdSenDetOnRec.PerformClick()
                                    msgs.cmdSndSave.PerformClick()
                                    msgs.cmdDone.PerformClick()
                                End Sub)
        Assert.Empty(messages)
        Assert.True(recorded)
        Assert.True(RadioData.MessageData.SensorOnMessageRecorded)
        Dim saved = File.ReadAllBytes(alert)
        Assert.True(saved.Length > 65536)
        Assert.Equal(saved.Skip(20), File.ReadAllBytes(sensor).Skip(20))
    End Sub

    ' An RQX-117M stand-in, read, with its greeting not yet recorded.
    Private Sub ReadRadio()
        LastPW = ""
        Radio.Plug(main, "RQX-117M")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        RadioData.MessageData.GreetingMessageRecorded = False
    End Sub

    ' A WAV file of three seconds of silence.
    Private Shared Function Wav() As String
        Dim file = Path.Combine(Path.GetTempPath(), "rqx-greeting.wav")
        Using w As New BinaryWriter(IO.File.Create(file))
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + 48000) : w.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(16000) : w.Write(CShort(2)) : w.Write(CShort(16))
            w.Write(Text.Encoding.ASCII.GetBytes("data")) : w.Write(48000) : w.Write(New Byte(47999) {})
        End Using
        Return file
    End Function

    <Fact>
    Public Sub WavRecordRunsForTheFilesLength()
        Dim sound = Wav()
        ReadRadio()
        Dim took As TimeSpan
        Dim messages = main.Run(Sub() main.Form.mEditMessages.PerformClick(),
                                Sub(f)
                                    If TypeOf f Is diaRecMsg Then
                                        Dim started = Date.Now
                                        DirectCast(f, diaRecMsg).cmdRecordWav.PerformClick()
                                        took = Date.Now - started
                                        Return
                                    End If
                                    If Not TypeOf f Is frmMessages Then MainForm.FileChoice(sound)(f) : Return
                                    Dim msgs = DirectCast(f, frmMessages)
                                    msgs.rbWave.PerformClick()
                                    msgs.cmdGreetingRec.PerformClick()
                                    msgs.cmdDone.PerformClick()
                                End Sub)
        Assert.Empty(messages)
        Assert.True(RadioData.MessageData.GreetingMessageRecorded)
        Assert.InRange(took.TotalSeconds, 2, 10) ' the radio records while the PC plays the file
    End Sub

    <Fact>
    Public Sub NotASoundFileACancelledChoiceARadioNeverReadyAndAClosedDialogRecordNothing()
        Dim sound = Wav()
        ReadRadio()
        Dim next_ As New Queue(Of Action(Of Form))({
            MainForm.FileChoice(sound),
            Sub(f) DirectCast(f, diaRecMsg).cmdRecordWav.PerformClick(), MainForm.FileChoice(Nothing),
            Sub(f)
                ' Closed from its title bar while it waits for the radio. Should the wait outlive
                ' the dialog, it is ended after 15 s as a record error.
                Radio.Hang()
                Dim dialog = DirectCast(f, diaRecMsg)
                Dim closer As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler closer.Tick, Sub()
                                            If closer.Interval = 15000 Then
                                                GetType(diaRecMsg).GetField("RecordErrorTimer", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(dialog, 401)
                                            ElseIf dialog.Timer1.Enabled Then
                                                Radio.Resume() ' the radio takes the stop the closing dialog sends
                                                dialog.Close()
                                                closer.Interval = 15000
                                            End If
                                        End Sub
                closer.Start()
                dialog.cmdRecordWav.PerformClick()
                closer.Dispose()
            End Sub, MainForm.FileChoice(sound),
            Sub(f)
                Radio.Hang()
                DirectCast(f, diaRecMsg).cmdRecordWav.PerformClick()
            End Sub, MainForm.FileChoice(sound)})
        Dim messages = main.Run(Sub() main.Form.mEditMessages.PerformClick(),
                                Sub(f)
                                    If Not TypeOf f Is frmMessages Then next_.Dequeue()(f) : Return
                                    Dim msgs = DirectCast(f, frmMessages)
                                    msgs.rbSnd.PerformClick()
                                    msgs.cmdGreetingRec.PerformClick()
                                    msgs.rbWave.PerformClick()
                                    msgs.cmdGreetingRec.PerformClick()
                                    msgs.cmdGreetingRec.PerformClick()
                                    msgs.cmdGreetingRec.PerformClick()
                                    msgs.cmdDone.PerformClick()
                                End Sub)
        Assert.Equal(3, messages.Count)
        Assert.Equal("Invalid Data File: This doesn't appear to be a valid audio data file...Please try again.", messages(0))
        Assert.StartsWith("NO MESSAGE PROGRAMMED!: ", messages(1))
        Assert.StartsWith("Message Record Error!: Message Record Error! No message has been recorded.", messages(2))
        Assert.False(RadioData.MessageData.GreetingMessageRecorded)
    End Sub

    ' In the .snd save dialog: reads the message of that button out of the radio, then OK.
    Private Shared Sub SaveMessage(f As Form, button As String)
        Dim dialog = DirectCast(f, diaDotSndSave)
        DirectCast(MainForm.AllControls(dialog).First(Function(c) c.Name = button), Button).PerformClick()
        dialog.OK_Button.PerformClick()
    End Sub
End Class
