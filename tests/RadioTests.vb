' Radio jobs through the program's own Comm code against the radio stand-in.
<Collection("main form")>
Public Class RadioTests
    Inherits RadioTestCase

    Public Sub New(fixture As MainForm)
        MyBase.New(fixture)
    End Sub

    <Fact>
    Public Sub CableDetectionReadAndProgram()
        Radio.Plug(main, "RQX-417")
        Assert.True(main.Form.mradioRead.Enabled)
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.Equal("RQX-417", ModelName)
        Assert.StartsWith("RQX-417 ", CStr(main.Form.cmbType.SelectedItem))
        Assert.Equal("30", main.Form.rtbResetTime.Text)
        Assert.Equal("", main.Form.rtbCustID.Text)
        main.Run(Sub() main.Form.rtbCustID.Text = "LOBBY")
        Assert.Equal({"Radio Programming: Radio Programming Complete."}, main.Run(Sub() main.Form.mradioProgram.PerformClick()))
        main.Run(Sub() main.Form.rtbCustID.Text = "")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.Equal("LOBBY", main.Form.rtbCustID.Text)
    End Sub

    <Fact>
    Public Sub ProgrammingDataOfAnotherModelIsRefused()
        Radio.Plug(main, "RQX-417")
        Dim settings = Path.Combine(Application.StartupPath, "RQX-411_default.rdf")
        Assert.Empty(main.Run(Sub() main.Form.mfileOpen.PerformClick(), MainForm.FileChoice(settings)))
        Assert.Equal({"Radio Programming Error!: Warning! RQX-411 cannot be programmed into RQX-417"}, main.Run(Sub() main.Form.mradioProgram.PerformClick()))
    End Sub

    <Fact>
    Public Sub ARadioThatDoesNotAnswerIsNotCommunicatingAndAPulledOneIsDisConnected()
        Radio.Plug(main, "RQX-411")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Radio.Hang()
        Dim messages = main.Run(Sub() main.Form.mradioRead.PerformClick())
        Assert.Single(messages)
        Assert.Contains("Radio is not communicating.", messages(0))
        Radio.Stop()
        Radio.Until(Function() main.Form.lblComStatus.Text = "Dis-Connected", 50)
        Assert.Equal("Dis-Connected", main.Form.lblComStatus.Text)
        Assert.False(main.Form._menuRadio_0.Enabled)
        ' Waiting for a cable, the program looks for it without keeping a processor busy.
        Dim used = Process.GetCurrentProcess().TotalProcessorTime
        Threading.Thread.Sleep(2000)
        Assert.InRange((Process.GetCurrentProcess().TotalProcessorTime - used).TotalSeconds, 0, 1)
        Radio.Plug(main, "RQX-411")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
    End Sub

    ' A VHF DMR radio sold outside Canada gets the full VHF frequency table and, read after a
    ' MURS radio hid it, its series help again.
    <Fact>
    Public Sub AVHFDMRRadioReadAfterAMURSOneGetsItsFrequencyTableAndHelp()
        Radio.Plug(main, "RQX-111M")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.False(main.Form.tsmDMR_Series.Available)
        Radio.Plug(main, "RQX-117DMR")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.Equal("RQX-117DMR", ModelName)
        Assert.Equal(151.625, RadioData.FreqTable(0))
        Assert.True(main.Form.tsmDMR_Series.Available)
        Assert.True(main.Form.tsmDMR_Firmware.Available)
    End Sub

    <Fact>
    Public Sub ARadioWithAPasswordAsksForItAndRefusesAWrongOne()
        LastPW = ""
        Radio.Plug(main, "RQX-417", "--password 4711")
        main.Run(Sub() main.Form.rtbCustID.Text = "BEFORE")
        Assert.Equal({"Bad Password!: The Password is incorrect for this radio!"}, main.Run(Sub() main.Form.mradioRead.PerformClick(), Ask("0000")))
        Assert.Equal("BEFORE", main.Form.rtbCustID.Text)
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick(), Ask("4711")))
        Assert.Equal("", main.Form.rtbCustID.Text)
        Assert.Equal("4711", RadioData.Hidden.Password)
    End Sub

    ' Answers the password dialog with typed.
    Private Shared Function Ask(typed As String) As Action(Of Form)
        Return Sub(f)
                   Dim dialog = DirectCast(f, diaPassword)
                   dialog.PasswordTextBox.Text = typed
                   dialog.OK.PerformClick()
               End Sub
    End Function

    ' Ctrl+T, Ctrl+U and Ctrl+N typed (X key events) into the Model list, where the program starts.
    <Fact>
    Public Sub CtrlTTunesAndCtrlUAndCtrlNAskForFirmware()
        Radio.Plug(main, "RQX-417NX")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Dim type = Sub(keys As String)
                       Process.Start("xdotool", keys).WaitForExit()
                       For i = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(50) : Next
                   End Sub
        Dim press = Sub(keys As String)
                        type("windowfocus --sync " & main.Form.Handle.ToString())
                        main.Form.pnlType.Enabled = True
                        main.Form.cmbType.Focus()
                        type("key " & keys)
                    End Sub
        Dim tuning As Boolean
        Assert.Empty(main.Run(Sub()
                                  press("ctrl+t")
                                  tuning = main.Form.pnlTune.Visible
                                  main.Form.cmdExit.PerformClick()
                              End Sub))
        Assert.True(tuning)
        Dim choices As New List(Of String)
        For Each keys In {"ctrl+u", "ctrl+n"}
            main.Run(Sub() press(keys), Sub(f)
                                            choices.AddRange(MainForm.AllControls(f).Select(Function(c) c.Text).Where(Function(t) t.Contains("(*.")))
                                            f.DialogResult = DialogResult.Cancel
                                        End Sub)
        Next
        Assert.Equal({"Radio Data Files (*.srec)", "Radio Data Files (*.hex)"}, choices)
    End Sub
End Class
