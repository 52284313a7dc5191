Module TuningComm
    Const END_ALIGNMENT_DATA As Int32 = 1664
    Public DefaultAlignments As Types.t_Alignments

    Public Sub ActivateRadioTx()
        'Turns on the radio's transmitter.
        Dim TuningMode As Integer

        Dim stCmdStr As String
        Dim stCS As Integer

        TuningMode = Globals.NowTuning

        Select Case TuningMode
            Case 1, 2, 4, 5, 20, 21, 30, 31
                stCmdStr = "????*912"
                stCS = 3
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'access whatever mode
            Case Else
                stCmdStr = "????*911"
                stCS = 3
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'this if not one of the tuning modes above
        End Select

        Comm.Sleep(50)
        ' TXing becomes True after the pause whatever the radio echoed, so DeactivateRadioTx will
        ' then send "*910".
        Globals.TXing = True
    End Sub

    Public Sub DeactivateRadioTx()
        'Turns off the transmitter.
        Dim stCmdStr As String
        Dim stCS As Integer

        stCmdStr = vbCr
        stCS = 2
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'access whatever mode
        ' The CR above is always sent, but "*910" only follows while TXing is set.
        If Globals.TXing Then
            stCmdStr = "*910"
            stCS = 3
            SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'deactivate back to sleep mode
            Globals.TXing = False
        End If
    End Sub

    Public Sub SendInitRadio(ByRef chnl As Byte)
        'Sends the Initialize radio command to the radio.
        Dim strPltfrmCode As String
        Dim iniString As String
        Dim Align_Freq As String
        Dim iAlign_Freq As Integer

        Dim stCmdStr As String
        Dim stCS As Integer
        strPltfrmCode = "00"

        Dim BandwidthVal As Integer

        ' When checked, rtbFreq must hold a plain number, because CDbl throws on other text. CInt
        ' rounds halves to even.
        If (frmMain.chkSetFreq.Checked) Then
            If (VHFmodel) Then
                BandwidthVal = 2500
            Else
                BandwidthVal = 6250
            End If

            'Make alignment frequency equal to the (Cell(i,1)*1e6/6250Hz)-47616
            iAlign_Freq = CInt(CInt(CDbl(frmMain.rtbFreq.Text) * 1000000) / 6250 - 47616)
            ' Any chnl other than 11 or 12 sends nothing.
            If chnl = 11 Then
                ' For 450 MHz: 450e6/6250 = 72000, minus 47616 = 24384, sent as "5F40". Below
                ' 297.6 MHz the value goes negative, and Hex then returns eight digits.
                Align_Freq = formattedHexint(iAlign_Freq, 4)
                If DMR_model Then
                    strPltfrmCode = "C0"
                Else
                    ' And binds tighter than Or, so the radio-button check limits only modes 20
                    ' and 21. Modes 2 and 15 take "40" whatever it shows.
                    If (NowTuning = 2) Or (NowTuning = 15) Or ((NowTuning = 20) Or (NowTuning = 21)) And (frmMain.rbNXDN_DMR_TX.Checked) Then strPltfrmCode = "40"
                    If NowTuning = 14 Then
                        strPltfrmCode = "C0"
                    End If
                    ' This runs after the "40" and "C0" checks, so modes 4, 10 and 11 always end
                    ' up with "80" here.
                    If (NowTuning = 4) Or (NowTuning = 10) Or (NowTuning = 11) Then strPltfrmCode = "80"
                End If

                ' Modes 4, 5, 11 and 13 send 01 in the byte before the platform code. All other
                ' modes send 00.
                Select Case NowTuning
                    Case 4, 5, 11, 13
                        iniString = "????*020084" & Align_Freq & Align_Freq & "00000001" & strPltfrmCode & "02" & vbCr
                    Case 2
                        iniString = "????*020084" & Align_Freq & Align_Freq & "00000000" & strPltfrmCode & "02" & vbCr
                    Case Else
                        iniString = "????*020084" & Align_Freq & Align_Freq & "00000000" & strPltfrmCode & "02" & vbCr
                End Select

                stCmdStr = iniString
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

                stCmdStr = "*770B"
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
            ElseIf chnl = 12 Then
                Align_Freq = formattedHexint(iAlign_Freq, 4)
                iniString = "????*02008E" & Align_Freq & Align_Freq & "000000000002" & vbCr
                stCmdStr = iniString
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

                stCmdStr = "*770C"
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
            End If
        Else
            If chnl = 11 Then
                ' Without the checkbox, channel 11 uses the stored ALGNFREQ and channel 12 uses
                ' ALGNFREQHIGH, both taken from the last parsed record.
                Align_Freq = formattedHexint(RadioData.ReadOnlys.ALGNFREQ, 4)
                If DMR_model Then
                    strPltfrmCode = "C0"
                Else
                    If (NowTuning = 2) Or (NowTuning = 15) Or ((NowTuning = 20) Or (NowTuning = 21)) And (frmMain.rbNXDN_DMR_TX.Checked) Then strPltfrmCode = "40"
                    If NowTuning = 14 Then
                        strPltfrmCode = "C0"
                    End If
                    If (NowTuning = 4) Or (NowTuning = 10) Or (NowTuning = 11) Then strPltfrmCode = "80"
                End If

                Select Case NowTuning
                    Case 4, 5, 11, 13
                        iniString = "????*020084" & Align_Freq & Align_Freq & "00000001" & strPltfrmCode & "02" & vbCr
                    Case 2
                        iniString = "????*020084" & Align_Freq & Align_Freq & "00000000" & strPltfrmCode & "02" & vbCr
                    Case Else
                        iniString = "????*020084" & Align_Freq & Align_Freq & "00000000" & strPltfrmCode & "02" & vbCr
                End Select

                stCmdStr = iniString
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

                stCmdStr = "*770B"
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
            ElseIf chnl = 12 Then
                Align_Freq = formattedHexint(RadioData.ReadOnlys.ALGNFREQHIGH, 4)
                iniString = "????*02008E" & Align_Freq & Align_Freq & "000000000002" & vbCr
                stCmdStr = iniString
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
                stCmdStr = "*770C"
                stCS = 4
                SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Only the final character is checked against NumEcho echo bytes and waittime. Every earlier
    ''' character expects two echo bytes with a wait of 1, then a 15 ms pause. A one-character
    ''' command skips the loop.
    ''' </summary>
    Public Sub SendCommandToRadio(ByRef cmdstr As String, ByRef NumEcho As Int32, ByRef Echo As String, Optional ByVal waittime As Integer = 6)
        'Sends a command to the radio according to the string passed to it.
        Dim charIndex As Short

        For charIndex = 1 To Len(cmdstr) - 1
            Comm.SendChar(Mid(cmdstr, charIndex, 1), 2, 1, Echo)
            Comm.Sleep(15)
        Next
        Comm.SendChar(Microsoft.VisualBasic.Right(cmdstr, 1), NumEcho, waittime, Echo)
        Comm.Sleep(15)

    End Sub

    Public Sub SendAudioCommandToRadio(ByRef cmdstr As String, ByRef NumEcho As Int32, ByRef Echo As String, Optional ByVal waittime As Integer = 6)
        Dim charIndex As Short

        For charIndex = 1 To Len(cmdstr) - 1
            Comm.SendChar(Mid(cmdstr, charIndex, 1), 2, 1, Echo)
            Comm.Sleep(15)
        Next
        ' Same framing as SendCommandToRadio, except the last character goes through
        ' SendCharAudio.
        Comm.SendCharAudio(Microsoft.VisualBasic.Right(cmdstr, 1), NumEcho, waittime, Echo)
        Comm.Sleep(15)

    End Sub

    Public Sub SendDatatoRadio(ByRef cmdstr As String)

        ' Only the first and last characters go out, each followed by a 35 ms pause, and the last
        ' expects six echo bytes. A one-character string sends that character twice.
        Comm.SendChar(Microsoft.VisualBasic.Left(cmdstr, 1), 2, 1, Comm.Echo)
        Comm.Sleep(35)
        Comm.SendChar(Microsoft.VisualBasic.Right(cmdstr, 1), 6, 1, Comm.Echo)
        Comm.Sleep(35)
    End Sub

    Public Function ReadAlignmentData() As Boolean
        'Reads in the entire Alignment Record through the serial port.
        If Not Comm.ListenForAllData() Then Return False    'list if reply is good

        currAlignmentData = ParseAlignmentInBuf(inbuf)  'Parse the alignment in the inbuf and put it into an arut alignment
        Return True
    End Function

    ''' <summary>
    ''' The highest index read is 922, so inbuf needs at least 923 bytes. Besides the returned
    ''' record, this writes the DTMF timings, EECust and both alignment frequencies straight into
    ''' RadioData.
    ''' </summary>
    Public Function ParseAlignmentInBuf(ByRef inbuf() As Byte) As Types.t_Alignments
        Dim tempAlign As Types.t_Alignments

        ' Any nonzero byte 31 marks a digital board.
        DigitalBoard = IIf(inbuf(31) <> 0, True, False)

        With tempAlign
            'Buff<15..12>	WORD	Fref     (16.00 ppm)      ? Read from EEPROM
            .FREF1 = inbuf(832) : .FREF2 = inbuf(833)
            'Buff<53>       BYTE    TX Power High XT
            'Buff<54>       BYTE    TX Power High
            'Buff<55>       BYTE    TX Power Low
            .PWRH_XT = inbuf(835)
            .PWRH = inbuf(836)
            .PWRL = inbuf(837)

            'Buff<26>	BYTE	Deviation.Narrow.DTMF/2Tone ? Read from EEPROM
            'Buff<27>	BYTE	Deviation.Narrow.Quick Call ? Read from EEPROM
            '
            'Buff<29>	BYTE	Deviation.Narrow.Voice ? Read from EEPROM
            'Buff<30>	BYTE	Deviation.Narrow.Voice Quick Call ? Read from EEPROM
            '
            'Buff<39>	BYTE	Deviation.Wide.DTMF/2Tone ? Read from EEPROM
            'Buff<40>	BYTE	Deviation.Wide.Quick Call ? Read from EEPROM
            '
            'Buff<42>	BYTE	Deviation.Wide.Voice ? Read from EEPROM
            'Buff<43>	BYTE	Deviation.Wide.Voice Quick Call ? Read from EEPROM


            .NDTMFDEV = inbuf(842)
            .NQCDEV = inbuf(843)
            .NVDEV = inbuf(845)
            .NVQCDEV = inbuf(846)
            .WDTMFDEV = inbuf(855)
            .WQCDEV = inbuf(856)
            .WVDEV = inbuf(857)
            .WVQCDEV = inbuf(858)

            .DigSN_DEV = inbuf(844)
            .DigN_DEV = inbuf(847)

            'Buff<115>	STRING[01]	DTMF Delay Miliseconds/10
            'Buff<116>	STRING[01]	DTMF On Miliseconds/10
            'Buff<117>	STRING[01]	DTMF Off Miliseconds/10
            RadioData.UserPrefs.DtmfDel = inbuf(861)
            RadioData.UserPrefs.DtmfOn = inbuf(862)
            RadioData.UserPrefs.DtmfOff = inbuf(863)

            RadioData.UserPrefs.EECust = ""
            ' Bytes 152 to 186 (35 bytes) become EECust. Zero bytes are skipped rather than ending
            ' the text, so characters after a zero still join.
            For i As Short = 152 To 186
                If inbuf(i) <> 0 Then
                    RadioData.UserPrefs.EECust &= Chr(inbuf(i))
                End If
            Next

            ' This is a big-endian word: bytes &H5F and &H40 give 95*256+64 = 24384. The Integer
            ' 256 widens the product, so it cannot overflow a Byte.
            RadioData.ReadOnlys.ALGNFREQ = inbuf(921) * 256 + inbuf(922)
            RadioData.ReadOnlys.ALGNFREQHIGH = inbuf(144) * 256 + inbuf(145)
        End With


        Return tempAlign
    End Function

    ''' <summary>
    ''' The factory values lie 32 bytes past the working ones read in ParseAlignmentInBuf (832→864,
    ''' 842→874, 861→893). inbuf must still hold the last record read. Only memory changes, nothing
    ''' is sent, and True is always returned.
    ''' </summary>
    Public Function RestoreAlignmentsToDefaults() As Boolean
        'This functions restores alignments back to default.
        'Deviation, Tx power, frequency reference and DTMF timing

        'Buff<13..12>	WORD	Fref     (16.00 ppm)      ï¿½ Read from EEPROM
        'Buff<14..13>	WORD	Fref     (16.00 ppm)      ï¿½ Read from EEPROM
        currAlignmentData.FREF1 = inbuf(864)
        currAlignmentData.FREF2 = inbuf(865)

        currAlignmentData.PWRH_XT = inbuf(867)  'Buff<53>       BYTE    TX Power High XT
        currAlignmentData.PWRH = inbuf(868)     'Buff<54>       BYTE    TX Power High
        currAlignmentData.PWRL = inbuf(869)     'Buff<55>       BYTE    TX Power Low

        'Buff<25>	BYTE	Deviation.Narrow.DTMF/2Tone ? Read from EEPROM
        'Buff<26>	BYTE	Deviation.Narrow.Quick Call ? Read from EEPROM
        'Buff<27>	BYTE	Deviation.Narrow.Dig/Scramble ? Read from EEPROM
        currAlignmentData.NDTMFDEV = inbuf(874)
        currAlignmentData.NQCDEV = inbuf(875)
        currAlignmentData.DigSN_DEV = inbuf(876)

        'Buff<28>	BYTE	Deviation.Narrow.Voice ? Read from EEPROM
        'Buff<29>	BYTE	Deviation.Narrow.Voice Quick Call ? Read from EEPROM
        'Buff<30>	BYTE	Deviation.Narrow.Dig/Unscramble ? Read from EEPROM
        currAlignmentData.NVDEV = inbuf(877)
        currAlignmentData.NVQCDEV = inbuf(878)
        currAlignmentData.DigN_DEV = inbuf(879)

        'Buff<38>	BYTE	Deviation.Wide.DTMF/2Tone ? Read from EEPROM
        'Buff<39>	BYTE	Deviation.Wide.Quick Call ? Read from EEPROM
        '
        'Buff<41>	BYTE	Deviation.Wide.Voice ? Read from EEPROM
        'Buff<42>	BYTE	Deviation.Wide.Voice Quick Call ? Read from EEPROM
        currAlignmentData.WDTMFDEV = inbuf(887)
        currAlignmentData.WQCDEV = inbuf(888)
        currAlignmentData.WVDEV = inbuf(889)
        currAlignmentData.WVQCDEV = inbuf(890)

        'Buff<126>	STRING[01]	DTMF Delay Miliseconds/10
        'Buff<127>	STRING[01]	DTMF On Miliseconds/10
        'Buff<128>	STRING[01]	DTMF Off Miliseconds/10
        RadioData.UserPrefs.DtmfDel = inbuf(893)
        RadioData.UserPrefs.DtmfOn = inbuf(894)
        RadioData.UserPrefs.DtmfOff = inbuf(895)


        Return True
    End Function

    Public Sub ResetToDefaultData()
        'Resets data to what is currently in default data structure
        currAlignmentData = DefaultAlignments
    End Sub

    Public Function formattedHex(ByVal dataIn As Byte, Optional ByVal length As Byte = 2) As String
        'Makes a string out of a byte in Hex with a leading zero if the length is not long enough
        Dim temp As String

        temp = Hex(dataIn)
        Do While Len(temp) < length
            temp = "0" & temp
        Loop
        formattedHex = temp
    End Function

    ''' <summary>
    ''' This pads but never truncates. A value needing more digits than length comes back longer,
    ''' and a negative Int32 gives eight digits.
    ''' </summary>
    Public Function formattedHexint(ByVal dataIn As Int32, Optional ByVal length As Byte = 2) As String
        'Makes a string out of an integer in Hex with a leading zero if the length is not long enough
        Dim temp As String

        temp = Hex(dataIn)
        Do While Len(temp) < length
            temp = "0" & temp
        Loop
        formattedHexint = temp
    End Function

    Public Sub ProgramDeviationData()
        'Reads the data in from the user interface, and sends it into the radio, primarily
        'to the radio's internal string for storing the data.
        Dim sendstring As String
        Dim stCmdStr As String
        Dim stCS As Integer

        stCmdStr = "????"
        stCS = 2
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'Wake up Security

        ' Each write is "*02", a four-digit hex address (843 gives "034B"), the data bytes as two
        ' hex digits each, then CR. The CR is the last character, so it is the one whose echo
        ' count stCS checks.
        sendstring = "*02" & formattedHexint(843, 4) & formattedHex(currAlignmentData.NQCDEV) & vbCr   'FE_Para_841_Tx_Dev_Narrow_Quick_call
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

        ' One write fills consecutive addresses: these three bytes land at 856, 857 and 858, the
        ' same offsets ParseAlignmentInBuf reads. Reordering them would swap the values in the
        ' radio.
        sendstring = "*02" & formattedHexint(856, 4) & formattedHex(currAlignmentData.WQCDEV) & formattedHex(currAlignmentData.WVDEV) & formattedHex(currAlignmentData.WVQCDEV) & vbCr 'FE_Para_855_Tx_Dev_Wide_DTMF & FE_Para_856_Tx_Dev_Wide_Quick_Call & FE_Para_857_Tx_Dev_Wide_Voice & FE_Para_858_Tx_Dev_Wide_Voice_Quick_Call
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

        sendstring = "*02" & formattedHexint(845, 4) & formattedHex(currAlignmentData.NVDEV) & formattedHex(currAlignmentData.NVQCDEV) & vbCr     'FE_Para_844_Tx_Dev_Narrow_DTMF & FE_Para_845_Tx_Dev_Narrow_Voice & FE_Para_846_Tx_Dev_Narrow_Voice_Quick_Call
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

        'Can't be programming digital deviation unless it is a NXDN radio. That data has to be set.
        If NXDN_model Then
            sendstring = "*02" & formattedHexint(844, 4) & formattedHex(currAlignmentData.DigSN_DEV) & vbCr
            stCmdStr = sendstring
            stCS = 4
            SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

            sendstring = "*02" & formattedHexint(847, 4) & formattedHex(currAlignmentData.DigN_DEV) & vbCr
            stCmdStr = sendstring
            stCS = 4
            SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
        ElseIf DMR_model Then
            sendstring = "*02" & formattedHexint(847, 4) & formattedHex(currAlignmentData.DigN_DEV) & vbCr
            stCmdStr = sendstring
            stCS = 4
            SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
        End If
    End Sub

    Public Sub ProgramFrequencyData()
        'Reads the data in from the user interface, and sends it into the radio, primarily
        'to the radio's internal string for storing the data.
        Dim sendstring As String
        Dim stCmdStr As String
        Dim stCS As Integer

        sendstring = "*02" & formattedHexint(832, 4) & formattedHex(currAlignmentData.FREF1) & vbCr         'FE_Para_829_Fref1_Fref_Course
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

        sendstring = "*02" & formattedHexint(833, 4) & formattedHex(currAlignmentData.FREF2) & vbCr        'FE_Para_830_Fref2_Fref_Fine
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
    End Sub

    Public Sub ProgramPowerData()
        'Reads the data in from the user interface, and sends it into the radio, primarily
        'to the radio's internal string for storing the data.
        Dim sendstring As String = ""
        Dim stCmdStr As String
        Dim stCS As Integer

        stCmdStr = "????"
        stCS = 2
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'Wake up Security

        ' The bytes go to 835, 836 and 837 in the order PWRH_XT, PWRH, PWRL, matching the parse
        ' offsets.
        sendstring = "*02" & formattedHexint(835, 4) & formattedHex(currAlignmentData.PWRH_XT) & formattedHex(currAlignmentData.PWRH) & formattedHex(currAlignmentData.PWRL) & vbCr
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

    End Sub

    Public Sub ProgramModBalData()
        Dim sendstring As String
        Dim stCmdStr As String
        Dim stCS As Integer

        stCmdStr = "????"
        stCS = 2
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'Wake up Security

        ' Address 0016 is written as literal hex. MODBAL goes there and EEBALSLP to the next byte.
        sendstring = "*02" & "0016" & formattedHex(currAlignmentData.MODBAL) & formattedHex(currAlignmentData.EEBALSLP) & vbCr
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)
    End Sub

    Public Sub ProgramMiscData()
        Dim sendstring As String
        Dim stCmdStr As String
        Dim stCS As Integer

        stCmdStr = "????"
        stCS = 2
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo) 'Wake up Security

        sendstring = "*02" & formattedHexint(842, 4) & formattedHex(currAlignmentData.NDTMFDEV) & vbCr   'FE_Para_841_Tx_Dev_Narrow_DTMF
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

        sendstring = "*02" & formattedHexint(855, 4) & formattedHex(currAlignmentData.WDTMFDEV) & vbCr    'FE_Para_854_Tx_Dev_Wide_Quick_call
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

        ' The delay, on and off times land at 861, 862 and 863, the same bytes read back into
        ' UserPrefs.
        sendstring = "*02" & formattedHexint(861, 4) & formattedHex(RadioData.UserPrefs.DtmfDel) & formattedHex(RadioData.UserPrefs.DtmfOn) & formattedHex(RadioData.UserPrefs.DtmfOff) & vbCr
        stCmdStr = sendstring
        stCS = 4
        SendCommandToRadio(stCmdStr, stCS, Comm.Echo)

    End Sub

End Module
