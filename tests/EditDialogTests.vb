' Each Edit dialog opened from the main form's menu as a user opens it, edited and closed with
' its own button.
<Collection("main form")>
Public Class EditDialogTests
    Private ReadOnly main As MainForm

    Public Sub New(fixture As MainForm)
        main = fixture
        main.ChooseModel(6) ' RQX-411, UHF 450 to 470 MHz
    End Sub

    Private Shared Function Frequency(row As Integer, first As Integer) As String
        Return freqToStr(RadioData.ChanStruct(row, first) * 256 + RadioData.ChanStruct(row, first + 1))
    End Function

    <Fact>
    Public Sub RadioFrequencyKeepsAnEditedFrequencyAndRefusesOneOutOfRange()
        Dim messages = main.Run(Sub() main.Form.mEdit_Frequency.PerformClick(),
                                Sub(f)
                                    Dim chnl = DirectCast(f, frmConvChnl)
                                    chnl.rtbRxFreq.Text = "480"
                                    chnl.EnterFreqCR(chnl.rtbRxFreq)
                                    chnl.rtbRxFreq.Text = "463.5"
                                    chnl.EnterFreqCR(chnl.rtbRxFreq)
                                    chnl.rtbTxFreq.Text = "468.5"
                                    chnl.EnterFreqCR(chnl.rtbTxFreq)
                                    chnl.cmdDone.PerformClick()
                                End Sub)
        Assert.Equal("Warning!: Frequency entered is outside the radio's specified range of 450 to 470 MHz.", String.Join("|", messages))
        Assert.Equal("463.500000", Frequency(0, 0))
        Assert.Equal("468.500000", Frequency(0, 2))
    End Sub

    <Fact>
    Public Sub AdditionalOptionsKeepsAnEditedRelayTime()
        main.Run(Sub() main.Form.tsmAditionalOptions.PerformClick(),
                 Sub(f)
                     Dim opt = DirectCast(f, frmAdvancedOpt)
                     opt.rtbRelayCloseTime.Text = "9"
                     opt.cmdDone.PerformClick()
                 End Sub)
        Assert.Equal(9, RadioData.UserPrefs.GateRelayDuration)
    End Sub

    <Fact>
    Public Sub VoiceMessagesKeepsAnEditedRepeatCount()
        main.Run(Sub() main.Form.mEditMessages.PerformClick(),
                 Sub(f)
                     Dim msgs = DirectCast(f, frmMessages)
                     msgs.rtbRetrys.Text = "4"
                     msgs.cmdDone.PerformClick()
                 End Sub)
        Assert.Equal(4, RadioData.UserPrefs.Retries)
    End Sub

    ' Reset puts the defaults in the boxes only: closed without OK, the table keeps its tones.
    <Fact>
    Public Sub IDCodeFrequencyTableKeepsAnEditedToneAndAResetOnlyWithOK()
        main.Run(Sub() main.Form.tsmSelcall_Table.PerformClick(),
                 Sub(f)
                     Dim table = DirectCast(f, frmIDFreqTable)
                     table.rtbIDCode_0.Text = "1234.5"
                     table.cmdOK.PerformClick()
                 End Sub)
        Assert.Equal(1234.5F, RadioData.IDCodeTable.IDCODE(0))
        main.Run(Sub() main.Form.tsmSelcall_Table.PerformClick(),
                 Sub(f)
                     DirectCast(f, frmIDFreqTable).cmdReset.PerformClick()
                     f.Close()
                 End Sub)
        Assert.Equal(1234.5F, RadioData.IDCodeTable.IDCODE(0))
    End Sub

    <Fact>
    Public Sub FrequencyTableAndRadioIDShowRadioData()
        Dim rows As New List(Of String), model As String = Nothing, range As String = Nothing
        main.Run(Sub() main.Form.mFrequency_Table.PerformClick(),
                 Sub(f)
                     Dim grid = DirectCast(f, diaFreqTable).dgvFreqTable
                     ' Every column shows: the grid is as wide as its columns (about 130 and 60 px) and the row header.
                     Assert.InRange(grid.Width, grid.RowHeadersWidth + 180, 400)
                     rows = grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) $"{r.HeaderCell.Value} {r.Cells(0).Value} {r.Cells(1).Value}").ToList()
                     f.Close()
                 End Sub)
        main.Run(Sub() main.Form.mRadioID.PerformClick(),
                 Sub(f)
                     Dim id = DirectCast(f, frmReadOnlyHidden)
                     model = id.txtModel.Text
                     range = id.txtFreqRange.Text
                     id.OK.PerformClick()
                 End Sub)
        Assert.Equal(N_Table_Freqs, rows.Count)
        Assert.Contains("10  462.57500  White Dot Narrow", rows)
        Assert.Equal(RadioData.ReadOnlys.EERADMOD.ToString(), model)
        Assert.Equal("450.000000 - 470.000000", range)
    End Sub

    ' Table entry 113 ("121 Do Not Use") is refused and the channel keeps its frequency.
    <Fact>
    Public Sub RadioFrequencyTableListIsLabelledAndRefusesDoNotUse()
        Dim items As List(Of String) = Nothing, kept As String = Nothing, rx As String = Nothing
        Dim messages = main.Run(Sub() main.Form.mEdit_Frequency.PerformClick(),
                                Sub(f)
                                    Dim chnl = DirectCast(f, frmConvChnl)
                                    items = chnl.cmbRxFrqTable.Items.Cast(Of String)().ToList()
                                    chnl.cmbRxFrqTable.SelectedIndex = 0
                                    rx = chnl.rtbRxFreq.Text
                                    chnl.cmbRxFrqTable.SelectedIndex = 113
                                    kept = chnl.cmbRxFrqTable.SelectedIndex & " " & chnl.rtbRxFreq.Text
                                    chnl.cmdDone.PerformClick()
                                End Sub)
        Assert.Contains("10  462.57500  White Dot", items)
        Assert.StartsWith("121", items(113))
        Assert.Equal({"Table Number Error!: Selected Table Frequency is not valid."}, messages)
        Assert.Equal("0 " & rx, kept)
    End Sub
End Class
