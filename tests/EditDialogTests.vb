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

    <Fact>
    Public Sub IDCodeFrequencyTableKeepsAnEditedTone()
        main.Run(Sub() main.Form.tsmSelcall_Table.PerformClick(),
                 Sub(f)
                     Dim table = DirectCast(f, frmIDFreqTable)
                     table.rtbIDCode_0.Text = "1234.5"
                     table.cmdOK.PerformClick()
                 End Sub)
        Assert.Equal(1234.5F, RadioData.IDCodeTable.IDCODE(0))
    End Sub

    <Fact>
    Public Sub FrequencyTableAndRadioIDShowRadioData()
        Dim rows As Integer, model As String = Nothing, range As String = Nothing
        main.Run(Sub() main.Form.mFrequency_Table.PerformClick(),
                 Sub(f)
                     rows = DirectCast(f, diaFreqTable).dgvFreqTable.RowCount
                     f.Close()
                 End Sub)
        main.Run(Sub() main.Form.mRadioID.PerformClick(),
                 Sub(f)
                     Dim id = DirectCast(f, frmReadOnlyHidden)
                     model = id.txtModel.Text
                     range = id.txtFreqRange.Text
                     id.OK.PerformClick()
                 End Sub)
        Assert.Equal(N_Table_Freqs, rows)
        Assert.Equal(RadioData.ReadOnlys.EERADMOD.ToString(), model)
        Assert.Equal("450.000000 - 470.000000", range)
    End Sub
End Class
