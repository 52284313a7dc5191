Imports System.Reflection

' Edit > Tune Radio against the radio stand-in, through frmMain's tuning handlers and TuningComm.
<Collection("main form")>
Public Class TuneTests
    Implements IDisposable
    Private ReadOnly main As MainForm

    Public Sub New(fixture As MainForm)
        main = fixture
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Radio.Stop()
    End Sub

    ' Opens the tuning panel, moves the frequency slider to value after Tune, then presses
    ' finish (Save or Cancel) and Exit; returns what the panel showed on opening.
    Private Function TuneFrequency(value As Integer, finish As Func(Of Button)) As String
        Dim shown As String = Nothing
        Assert.Empty(main.Run(Sub()
                                  main.Form.mTuneRadio.PerformClick()
                                  shown = Trim(main.Form.rtbFreqAdj.Text)
                                  main.Form.cmdFreq.PerformClick()
                                  main.Form._cmdTune_1.PerformClick()
                                  main.Form.GetType().GetMethod("hsbAdjust_Scroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.Form, {main.Form._hsbAdjust_1, New ScrollEventArgs(ScrollEventType.ThumbPosition, value)})
                                  finish().PerformClick()
                                  main.Form.cmdExit.PerformClick()
                              End Sub))
        Return shown
    End Function

    <Fact>
    Public Sub TuneSaveCancelResetAndExit()
        LastPW = ""
        Radio.Plug(main, "RQX-411")
        Dim factory = TuneFrequency(140, Function() main.Form._cmdSave_1)
        Assert.True(main.Form.pnlMain.Visible)
        Assert.False(main.Form.mTuneRadio.Checked)
        Assert.Equal("140", TuneFrequency(150, Function() main.Form.cmdCancel_1))
        Assert.Equal("140", TuneFrequency(140, Function() main.Form.cmdCancel_1))
        Dim messages = main.Run(Sub()
                                    main.Form.mTuneRadio.PerformClick()
                                    main.Form.cmdReset.PerformClick()
                                    main.Form.cmdExit.PerformClick()
                                End Sub)
        Assert.Equal({"Reset to Factory Alignment: Are you sure you want to reset all radio alignment values to the factory settings?"}, messages)
        Assert.Equal(factory, TuneFrequency(140, Function() main.Form.cmdCancel_1))
    End Sub

    <Fact>
    Public Sub TuneRefusesAWrongPasswordAndAMissingRadio()
        LastPW = ""
        Radio.Plug(main, "RQX-411", "--password 4711")
        Dim messages = main.Run(Sub() main.Form.mTuneRadio.PerformClick(),
                                Sub(f)
                                    Dim dialog = DirectCast(f, diaPassword)
                                    dialog.PasswordTextBox.Text = "0000"
                                    dialog.OK.PerformClick()
                                End Sub)
        Assert.Contains("Bad Password!: The Password is incorrect for this radio!", messages)
        Assert.False(main.Form.pnlTune.Visible)
        Radio.Stop()
        messages = main.Run(Sub() main.Form.mTuneRadio.PerformClick())
        Assert.Contains("No Radio!: Radio is not detected or is busy! Please wait" & vbCrLf & "before trying again.", messages)
        Assert.False(main.Form.pnlTune.Visible)
    End Sub

End Class
