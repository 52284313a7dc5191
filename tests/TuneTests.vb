' Edit > Tune Radio against the radio stand-in, through frmMain's tuning handlers and TuningComm.
<Collection("main form")>
Public Class TuneTests
    Inherits RadioTestCase

    Public Sub New(fixture As MainForm)
        MyBase.New(fixture)
    End Sub

    ' Opens the tuning panel, selects step and option, moves the step's slider to value after Tune,
    ' then presses finish (Save or Cancel) and Exit; returns what box showed on opening.
    Private Function TuneStep(stepButton As Button, optionButton As RadioButton, tune As Button, slider As HScrollBar,
                              value As Integer, finish As Button, box As RichTextBox) As String
        Dim shown As String = Nothing
        Assert.Empty(main.Run(Sub()
                                  main.Form.mTuneRadio.PerformClick()
                                  shown = Trim(box.Text)
                                  stepButton.PerformClick()
                                  optionButton.Checked = True
                                  tune.PerformClick()
                                  main.Form.GetType().GetMethod("hsbAdjust_Scroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.Form, {slider, New ScrollEventArgs(ScrollEventType.ThumbPosition, value)})
                                  finish.PerformClick()
                                  main.Form.cmdExit.PerformClick()
                              End Sub))
        Return shown
    End Function

    Private Function TuneFrequency(value As Integer, finish As Func(Of Button)) As String
        With main.Form
            Return TuneStep(.cmdFreq, ._OptSelect_1, ._cmdTune_1, ._hsbAdjust_1, value, finish(), .rtbFreqAdj)
        End With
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
    Public Sub ToneVoiceDTMFAndPowerStepsSave()
        LastPW = ""
        Radio.Plug(main, "RQX-411")
        Dim reopened As New List(Of String)
        With main.Form
            For Each tuning In {(.cmdTone, ._OptSelect_4, ._cmdTune_3, ._hsbAdjust_3, ._cmdSave_3, .rtbQCDevWB),
                                (.cmdDev, ._OptSelect_10, ._cmdTune_4, ._hsbAdjust_4, ._cmdSave_4, .rtbVoiceWB),
                                (.cmdDTMF, ._OptSelect_30, ._cmdTune_7, ._hsbAdjust_7, ._cmdSave_7, .rtb2toneWBDev),
                                (.cmdPower, ._OptSelect_20, ._cmdTune_5, ._hsbAdjust_5, ._cmdSave_5, .rtbLowPwr),
                                (.cmdPower, ._OptSelect_21, ._cmdTune_5, ._hsbAdjust_5, ._cmdSave_5, .rtbHighPwr)}
                TuneStep(tuning.Item1, tuning.Item2, tuning.Item3, tuning.Item4, 77, tuning.Item5, tuning.Item6)
                Assert.Empty(main.Run(Sub()
                                          .mTuneRadio.PerformClick()
                                          reopened.Add(Trim(tuning.Item6.Text))
                                          .cmdExit.PerformClick()
                                      End Sub))
            Next
        End With
        Assert.Equal({"77", "77", "77", "77", "77"}, reopened)
    End Sub

    <Fact>
    Public Sub TuneRefusesAValueOutOfRangeAWrongPasswordAndAMissingRadio()
        LastPW = ""
        Radio.Plug(main, "RQX-411")
        Dim level As String = Nothing
        Dim messages = main.Run(Sub()
                                    main.Form.mTuneRadio.PerformClick()
                                    level = main.Form.rtbSidetoneLvl.Text
                                    main.Form.cmdDTMF.PerformClick()
                                    main.Form._OptSelect_32.Checked = True
                                    main.Form._cmdTune_7.PerformClick()
                                    main.Form.rtbSidetoneLvl.Text = "500"
                                    main.Form._cmdSave_7.PerformClick()
                                End Sub)
        Assert.Equal({"Out of Range!: The value for ""Sidetone Level"" must be between 0 and 100"}, messages)
        Assert.Equal(level, main.Form.rtbSidetoneLvl.Text)
        main.Run(Sub() main.Form.cmdExit.PerformClick())
        Radio.Plug(main, "RQX-411", "--password 4711")
        messages = main.Run(Sub() main.Form.mTuneRadio.PerformClick(),
                                Sub(f)
                                    Dim dialog = DirectCast(f, diaPassword)
                                    dialog.PasswordTextBox.Text = "0000"
                                    dialog.OK.PerformClick()
                                End Sub)
        Assert.Contains("Bad Password!: The Password is incorrect for this radio!", messages)
        Assert.False(main.Form.pnlTune.Visible)
        Radio.Hang()
        messages = main.Run(Sub() main.Form.mTuneRadio.PerformClick())
        Assert.Contains("No Radio!: Radio is not detected or is busy! Please wait" & vbCrLf & "before trying again.", messages)
        Assert.False(main.Form.pnlTune.Visible)
    End Sub

End Class
