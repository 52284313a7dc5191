' Defines the shared data model and conversion helpers for the radio configuration: the structure
' types for the radio image, the global RadioData and currAlignmentData instances, and functions
' that turn stored codes into display text and back. strToFreq and freqToStr both branch on the
' VHFmodel and Narr_3125_Model flags, so a frequency must be decoded with the same flag values it
' was encoded with. The table-frequency and DQC lookups return a list position, and when nothing
' matches they show a message box and fall back to 0. Structures that hold arrays need Initialize
' called before indexing, because their arrays start as Nothing. With Option Strict off, IIf
' results and Object returns are converted implicitly.
Option Strict OFF
Option Explicit OFF


Module Types

    '-----------------------------------------------
    '
    '        Define push button menu items
    '
    Public Const Not_Defined As Short = 0
    ''' <summary>
    ''' Consecutive codes 0 to 7 for the push-button menu choices, with 0 meaning no function has
    ''' been chosen.
    ''' </summary>
    Public Const No_Switch As Short = 1
    Public Const Switch_On_When_Active As Short = 2
    Public Const GateGuard_Momentary As Short = 3
    Public Const GateGuard_Toggle As Short = 4
    Public Const GateGuard_On_Off As Short = 5
    Public Const Switch_On_When_Called As Short = 6
    Public Const Switch_On_When_Active_W_Turnoff As Short = 7

    '------------------------------------------------
    'Define data 'types' and global variables 

    Public Structure t_ANIEntry
        Dim NumDigits As Byte
        ''' <summary>
        ''' VBFixedArray only sets sizes for VB file I/O, so these arrays stay Nothing until
        ''' Initialize runs.
        ''' </summary>
        <VBFixedArray(9)> Dim ANIData() As Byte
        Dim DTMF_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMFData() As Byte
        Dim DTMF_All_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_All_Data() As Byte
        Dim DTMF_Group_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_Group_Data() As Byte
        Dim DTMF_Sec_NumDigits As Byte
        <VBFixedArray(7)> Dim DTMF_Sec_Data() As Byte

        ''' <summary>
        ''' Allocates 10 bytes for ANIData and 8 for each DTMF array, since a bound of 9 or 7 gives
        ''' indices from 0. Each call replaces the arrays, so it also clears any data they held.
        ''' </summary>
        Public Sub Initialize()
            ReDim ANIData(9)
            ReDim DTMFData(7)
            ReDim DTMF_All_Data(7)
            ReDim DTMF_Group_Data(7)
            ReDim DTMF_Sec_Data(7)
        End Sub
    End Structure

    Public Structure t_Alignments
        ''' <summary>
        ''' Holds 28 one-byte settings, and has no arrays, so a fresh instance can be used without
        ''' initialization.
        ''' </summary>
        Dim FREF1 As Byte
        Dim FREF2 As Byte
        Dim WVDEV As Byte
        Dim WVQCDEV As Byte
        Dim NVDEV As Byte
        Dim NVQCDEV As Byte
        Dim DigN_DEV As Byte
        Dim DigSN_DEV As Byte
        Dim WQCDEV As Byte
        Dim NQCDEV As Byte
        Dim WDTMFDEV As Byte
        Dim NDTMFDEV As Byte
        Dim MODBAL As Byte
        Dim EEBALSLP As Byte
        Dim PWRL As Byte
        Dim PWRLSLP As Byte
        Dim PWRH As Byte
        Dim PWRH_XT As Byte
        Dim PWRHSLP As Byte
        Dim WSQSET As Byte
        Dim NSQSET As Byte
        Dim SQHYST As Byte
        Dim BATLOW As Byte
        Dim PSOFF As Byte
        Dim WVDEVSLP As Byte
        Dim NVDEVSLP As Byte
        Dim WQCDEVSLP As Byte
        Dim NQCDEVSLP As Byte
    End Structure

    ''' <summary>
    ''' Shared radio image. RadioData.Initialize must run before its arrays are used; ChkTableFreq
    ''' reads ChanStruct from here.
    ''' </summary>
    Public RadioData As t_Radio
    Public currAlignmentData As t_Alignments

    ''' <summary>
    ''' Encodes a MHz string as a channel word: (MHz × steps per MHz) minus an offset. On Narr_3125
    ''' models, frequencies that fit only the 3.125 kHz grid get a different offset and have bit 15
    ''' (32768) set.
    ''' </summary>
    Public Function strToFreq(ByRef inFreq As String) As Integer
        Dim e As Double
        Dim i, k, l, m As Long
        Dim n As Integer
        ' Blank or non-numeric text gives 0, which freqToStr shows as an empty string.
        If Val(inFreq) = 0 Then
            n = 0
        ElseIf Narr_3125_Model Then
            If VHFmodel Then
                e = Val(inFreq) * 1000000.0
                ' Adding half a step before the integer division rounds to the nearest grid point.
                ' A zero distance (l or m) means the frequency lies exactly on that grid.
                i = CLng(e + 1562.5) \ 3125
                k = CLng(e + 1250) \ 2500
                l = CLng(Math.Abs(e - i * 3125))
                m = CLng(Math.Abs(e - k * 2500))
                ' The 2.5 kHz grid is tested first, so a frequency on both grids (every 12.5 kHz)
                ' takes the unflagged form. A frequency on neither grid leaves n at 0.
                If m = 0 Then
                    ' Example: 150.0 MHz gives 150 × 400 − 47616 = 12384.
                    n = CInt(CDbl(inFreq) * 400) - 47616
                ElseIf l = 0 Then
                    ' Example: 150.003125 MHz is not on the 2.5 kHz grid, so it gives 48001 −
                    ' 30000 = 18001, and Or 32768 makes 50769.
                    n = (CInt(CDbl(inFreq) * 320) - 30000) Or 32768
                End If
            Else
                e = Val(inFreq) * 1000000.0
                i = CLng(e + 1562.5) \ 3125
                ' On UHF the wide grid is 6.25 kHz. Every multiple of 6250 is also a multiple of
                ' 3125, so those values take the unflagged 160-steps-per-MHz branch.
                k = CLng(e + 3125) \ 6250
                l = CLng(Math.Abs(e - i * 3125))
                m = CLng(Math.Abs(e - k * 6250))
                If m = 0 Then
                    ' Example: 450.0 MHz gives 450 × 160 − 47616 = 24384.
                    n = CInt(CDbl(inFreq) * 160) - 47616
                ElseIf l = 0 Then
                    ' Example: 450.003125 MHz gives 144001 − 125000 = 19001, flagged with bit 15.
                    n = (CInt(CDbl(inFreq) * 320) - 125000) Or 32768
                End If
            End If
        ElseIf VHFmodel Then
            ' Models without the narrow grid always use the plain formula, 2.5 kHz steps on VHF
            ' and 6.25 kHz on UHF.
            n = CInt(CDbl(inFreq) * 400) - 47616
        Else
            n = CInt(CDbl(inFreq) * 160) - 47616
        End If
        strToFreq = n
    End Function

    ''' <summary>
    ''' Reverses strToFreq: it strips bit 15 when present, adds back the matching offset, and
    ''' multiplies by the step size in MHz. Zero and negative values give an empty string.
    ''' </summary>
    Public Function freqToStr(ByRef inFreq As Integer) As String
        Dim freqVal, mhz As Double
        Dim isNarrow As Boolean = False
        If inFreq <= 0 Then
            freqToStr = ""
        Else
            If Narr_3125_Model Then
                ' Bit 15 chooses the narrow-grid offset and step. It is only examined on Narr_3125
                ' models.
                isNarrow = IIf((inFreq And 32768) <> 0, True, False)
                If isNarrow Then
                    freqVal = inFreq And 32767
                Else
                    freqVal = inFreq
                End If
                If VHFmodel Then
                    If isNarrow Then
                        ' Example: 50769 has bit 15 set, so freqVal is 18001, and (18001 + 30000)
                        ' × 0.003125 = 150.003125.
                        mhz = (freqVal + 30000) * 0.003125
                    Else
                        mhz = (freqVal + 47616) * 0.0025
                    End If
                ElseIf isNarrow Then
                    mhz = (freqVal + 125000) * 0.003125
                Else
                    mhz = (freqVal + 47616) * 0.00625
                End If
            ElseIf VHFmodel Then
                mhz = (inFreq + 47616) * 0.0025
            Else
                mhz = (inFreq + 47616) * 0.00625
            End If
            ' Shows six decimal places, which is enough for 3.125 kHz steps.
            freqToStr = FormatNumber(mhz, 6)
        End If
    End Function

    ''' <summary>
    ''' Maps a DQC code to its position in the frmConvChnl receive-code combo. It matches the low 9
    ''' bits against the last three characters of each item read as octal, and the first match wins.
    ''' </summary>
    Public Function DQCIndexFromCode(ByVal code As Integer) As Short
        ' Nine bits is the range that three octal digits can hold, 0 to 511.
        code = code And 511
        Dim firstIndex As Integer = 52
        ' Only items from index 52 onward are compared. Earlier entries can never be returned.
        For i As Short = firstIndex To My.Forms.frmConvChnl.cmbRxScc.Items.Count - 1
            ' Example: a code of 35 is octal 043, so it matches an item whose text ends in "043".
            If CDbl("&O" & Right(CStr(My.Forms.frmConvChnl.cmbRxScc.Items(i)), 3)) = code Then
                DQCIndexFromCode = i
                Exit Function
            End If
        Next
        ' When no item matches, the user is told and index 0 is returned.
        MsgBox("DQC code not found in standard list.  Will be set to 'None'!", MsgBoxStyle.OkOnly)
        DQCIndexFromCode = 0
    End Function

    ''' <summary>
    ''' Example: 0x25 (37) gives 2 × 10 + 5 = 25.
    ''' </summary>
    Public Function BcdToBin(ByVal x As Byte) As Byte
        BcdToBin = CByte((x \ 16) * 10 + x Mod 16)
    End Function

    ''' <summary>
    ''' Expects 0 to 99. Example: 25 gives 2 × 16 + 5 = 37 (0x25). Larger inputs produce values
    ''' above 255, which CByte rejects with an overflow exception.
    ''' </summary>
    Public Function BinToBcd(ByVal x As Byte) As Byte
        BinToBcd = CByte((x \ 10) * 16 + x Mod 10)
    End Function

    ''' <summary>
    ''' Finds the position of a table number in the VHF or UHF frequency table, chosen by VHFmodel,
    ''' using a linear search.
    ''' </summary>
    Public Function TableFreqStr(ByVal Index As Integer) As Integer
        Dim i As Integer
        If VHFmodel Then
            For i = 0 To VHF_Freq_Table.Count - 1
                If Val(Index) = VHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            ' When the loop finishes without Exit For, i equals Count, which is how a missing
            ' value is detected. An empty table also ends up here and returns 0.
            If i > VHF_Freq_Table.Count - 1 Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        Else
            For i = 0 To UHF_Freq_Table.Count - 1
                If Val(Index) = UHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > UHF_Freq_Table.Count - 1 Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        End If
        TableFreqStr = i
    End Function

    ''' <summary>
    ''' Str always writes a period as the decimal separator. FormatNumber then shows five decimal
    ''' places on both model types.
    ''' </summary>
    Public Function FormatFreq(ByVal freq As Single) As String
        If VHFmodel Then
            FormatFreq = FormatNumber(Str(freq), 5)
        Else
            FormatFreq = FormatNumber(Str(freq), 5)
        End If
    End Function

    ''' <summary>
    ''' Reads the string as base 16 using only the digits 0-9 and A-D. Example: "1A" gives 1 × 16 +
    ''' 10 = 26. A character not in that list adds −1 at its position.
    ''' </summary>
    Public Function str2num(ByVal hexn As String) As Integer
        Dim digits As String
        Dim i As Integer
        Dim total As Integer = 0
        digits = "0123456789ABCD"
        For i = 1 To Len(hexn)
            total = total * 16 + (InStr(digits, Mid(hexn, i, 1)) - 1)
        Next
        str2num = total
    End Function

    ''' <summary>
    ''' Uppercase hexadecimal to Integer, returned boxed as Object. Example: "FF" gives 255.
    ''' Lowercase letters count as −1.
    ''' </summary>
    Public Function hex2num(ByVal hexn As String) As Object
        Dim i As Integer
        Dim total As Integer = 0
        For i = 1 To Len(hexn)
            total = total * 16 + (InStr("0123456789ABCDEF", Mid(hexn, i, 1)) - 1)
        Next
        hex2num = total
    End Function

    Public Function BoolWideNarrow(ByRef var As Boolean) As String
        BoolWideNarrow = IIf(var, "Narrow", "Wide")
    End Function

    ''' <summary>
    ''' Builds a four-digit table number from the two BCD bytes in columns 0 and 1 of a channel row,
    ''' then returns its position in the frequency table for the current model, or 0 with a warning.
    ''' </summary>
    Public Function ChkTableFreq(ByVal Index As Integer) As Integer
        Dim i As Integer
        Dim tableCode As String = ""
        ' Example: bytes 0x12 and 0x34 become "12" & "34", and Val turns "1234" into 1234 for the
        ' search.
        tableCode = Format(BcdToBin(RadioData.ChanStruct(Index, 0)), "00") & Format(BcdToBin(RadioData.ChanStruct(Index, 1)), "00")
        If VHFmodel Then
            For i = 0 To VHF_Freq_Table.Count - 1
                If Val(tableCode) = VHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > VHF_Freq_Table.Count - 1 Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        Else
            For i = 0 To UHF_Freq_Table.Count - 1
                If Val(tableCode) = UHF_Freq_Table(i) Then
                    Exit For
                End If
            Next
            If i > UHF_Freq_Table.Count - 1 Then
                MsgBox("Programmed Table Frequency is out of range. Table frequency is being changed.", MsgBoxStyle.OkOnly, "Table Number Error!")
                i = 0
            End If
        End If
        ChkTableFreq = i
    End Function

    Public Structure t_ConvChnl
        Dim TxEnableBeep As Boolean
        Dim RxRogerBeep As Boolean
        Dim BusyChanTXInhibit As Boolean
        Dim MonitorLO As Boolean
        Dim NarrowMode As String
        Dim TXPwr As Boolean
        Dim TXCompanding As Boolean
        Dim QCEncodePol As Boolean
        Dim QCDecodePol As Boolean
        Dim TwoTone As Boolean
        Dim TwoToneEnc As Boolean
        Dim SqTight As Byte
        Dim RxFreq As Integer
        Dim TxFreq As Integer
        Dim RxSCC As String
        Dim TxSCC As String
        Dim TableFreq As Integer
        Dim EncodeANI As String
        Dim CallType As String
        Dim SQType As String
        Dim RXRAN As String
        Dim TXRAN As String
        Dim DestID As String 'NXDN Specific
        Dim RXGroupVoice As String
        Dim DigitalPrimary As String
        Dim DigitalSecondary As String
        Dim RXColorCode As Byte
        Dim TXColorCode As Byte
        Dim RepeaterAddress As String
        Dim SlotSelection As String
        Dim RepeaterMode As String
        Dim TDMA_Mode As String
    End Structure

    ''' <summary>
    ''' Every array here is given 11 elements (0 to 10) by t_Radio.Initialize. HangTime and SUID are
    ''' single values.
    ''' </summary>
    Public Structure t_DMRPrefs
        Dim DMR_Mode() As Byte
        Dim RepeaterMode() As Boolean
        Dim SlotSelection() As Byte
        Dim TDMA_Mode() As Byte
        Dim RepeaterAddress() As UInteger
        Dim HangTime As Integer '07
        Dim SUID As UInteger '08-09
        Dim CallType() As Byte '0A
        Dim SQType() As Byte '0E
        Dim RXColorCode() As Byte '12
        Dim TXColorCode() As Byte '16
        Dim RXGroupVoice() As UInteger '1A
        Dim DigitalPrimary() As UInteger '1E
        Dim DigitalSecondary() As UInteger '22
        Dim DestID() As UInteger '23
    End Structure

    Public Structure t_Hidden

        Dim FINGER As String
        Dim EEDLFW As Integer
        Dim Password As String
    End Structure

    Public Structure t_IDSignal

        ''' <summary>
        ''' Sixteen Single entries once Initialize runs.
        ''' </summary>
        <VBFixedArray(15)> Dim IDCODE() As Single  'single = 4 bytes
        Dim IDDelay As Single  '4 bytes
        Dim IDDuration As Single  '4 bytes
        Dim IDCodeLen As Short  '2 bytes

        'used only as a buffer for writing to radio
        <VBFixedArray(7)> Dim IDCodeData() As Byte
        ''' <summary>
        ''' Must run before IDCODE or IDCodeData is indexed. t_Radio.Initialize calls it for both ID
        ''' tables.
        ''' </summary>
        Public Sub Initialize()
            ReDim IDCODE(15)
            ReDim IDCodeData(7)
        End Sub
    End Structure

    Public Structure t_MessageData
        Dim MessagesRecorded As Byte
        Dim VoiceAlertMessageRecorded As Boolean
        Dim GreetingMessageRecorded As Boolean
        Dim SensorOnMessageRecorded As Boolean
        Dim SensorOffMessageRecorded As Boolean
        Dim PowerFailMessageRecorded As Boolean
        Dim LowBatteryMessageRecorded As Boolean
        Dim MessagesEnabled As Byte
        Dim VoiceAlertMessageEnabled As Boolean
        Dim GreetingMessageEnabled As Boolean
        Dim SensorOnMessageEnabled As Boolean
        Dim SensorOffMessageEnabled As Boolean
        Dim PowerFailMessageEnabled As Boolean
        Dim LowBatteryMessageEnabled As Boolean
    End Structure

    ''' <summary>
    ''' The array members get 11 elements from t_Radio.Initialize. The flag bytes and SUID are
    ''' single values.
    ''' </summary>
    Public Structure t_NXDNPrefs
        Dim NXDN_Flag0 As Byte
        Dim NXDN_CD_Mode As Byte 'added as of version 0.8.06
        Dim CallType() As Byte
        Dim SQType() As Byte
        Dim SUID As Integer
        Dim RXRAN() As Long
        Dim TXRAN() As Long
        Dim RXGroupVoice() As Long
        Dim DigitalPrimary() As Long
        Dim DigitalSecondary() As Long
        Dim DestID() As Integer

    End Structure

    Public Structure t_PQCinfo

        Dim Xpond As Boolean 'Transpond Enable
        Dim AllCall As Boolean 'ANI = All Call Enable 
        Dim GroupCall As Boolean 'Group Call Enable
        Dim RingTone As Boolean 'Ring Tone Enable
        Dim RingToneEn As Boolean
        Dim NXDN_RingTone As Boolean 'Ring Tone Enable
        Dim NXDN_Xpond As Boolean 'Transpond Enable
        Dim TranspondTurnOff As Boolean 'Ring Tone_ QC_XpndTurnOff
        Dim Decod_w_Subtone As Boolean 'Decode with Subtone_XPndWqs
        Dim Decod_w_SubtoneTurnOff As Boolean 'Decode with Subtone and Turn Off 
        Dim DecodeNoDeEmphsis As Boolean 'De-Emphsis bypass
        Dim AutoReset As Boolean 'Auto Reset TXB_Flag1/7
        Dim MonTrip As Boolean 'Mon Trip_ PQCv_MonTrp. Start Monitor
        Dim MuteEnab As Boolean 'Mute Enable
        Dim GateGuard As Boolean 'Gate Guard
        Dim GateMethod As Byte 'Gate Method 

        Dim Tone1 As Single 'Tone followed by duration
        Dim Duration1 As Byte
        Dim Tone2 As Single
        Dim Duration2 As Byte
        Dim ToneAll As Integer
        Dim Sec_Tone1 As Single 'Tone followed by duration
        Dim Sec_Duration1 As Byte
        Dim Sec_Tone2 As Single
        Dim Sec_Duration2 As Byte
        Dim DurationAll As Byte

        Dim TX_Tone1 As Integer 'Tone followed by duration
        Dim TX_Duration1 As Byte
        Dim TX_Tone2 As Integer
        Dim TX_Duration2 As Byte

        Dim DecodeTableNumber As Byte
        Dim Sec_DecodeTableNumber As Byte


    End Structure

    ''' <summary>
    ''' Whole radio image, with per-entry tables indexed 0 to 10 to match the rows of ChanStruct.
    ''' </summary>
    Public Structure t_Radio
        Dim UserPrefs As t_UserPrefs
        Dim ReadOnlys As t_ReadOnlys
        Dim Hidden As t_Hidden

        ''' <summary>
        ''' Initialize does not allocate FreqTable or BWTable, so they must be assigned before they
        ''' are indexed.
        ''' </summary>
        <VBFixedArray(122)> Dim FreqTable() As Double 
        <VBFixedArray(122)> Dim BWTable() As Boolean 

        <VBFixedArray(8)> Dim TwoToneTable() As t_TwoToneSignal  
        Dim IDCodeTable As t_IDSignal
        Dim IDCodeTableDef As t_IDSignal
        ''' <summary>
        ''' Eleven rows of 17 bytes. ChkTableFreq reads columns 0 and 1 of a row as a BCD table
        ''' number.
        ''' </summary>
        <VBFixedArray(10, 16)> Dim ChanStruct(,) As Byte
        <VBFixedArray(10)> Dim ANIList() As t_ANIEntry
        <VBFixedArray(10)> Dim PQCinfo() As t_PQCinfo

        <VBFixedArray(10)> Dim EncodeTableNumber() As Byte


        Dim MessageData As t_MessageData

        'NXDN
        Dim NXDNPrefs As t_NXDNPrefs


        Dim DMRPrefs As t_DMRPrefs

        ''' <summary>
        ''' Allocates every array in the image, including the nested NXDN and DMR arrays, with
        ''' indices 0 to 10 (0 to 8 for TwoToneTable). ReDim discards old contents, so calling it
        ''' again zeroes the whole image.
        ''' </summary>
        Public Sub Initialize()
            ReDim TwoToneTable(8)
            IDCodeTable.Initialize()
            IDCodeTableDef.Initialize()
            ReDim ChanStruct(10, 16)
            ReDim ANIList(10)
            ' A fresh ANIList holds structures whose own arrays are still Nothing, so each entry
            ' needs its own Initialize.
            For i As Integer = 0 To 10
                ANIList(i).Initialize()
            Next
            ReDim PQCinfo(10)
            ReDim EncodeTableNumber(10)

            'NXDN
            ReDim NXDNPrefs.CallType(10)
            ReDim NXDNPrefs.SQType(10)
            ReDim NXDNPrefs.RXRAN(10)
            ReDim NXDNPrefs.TXRAN(10)
            ReDim NXDNPrefs.RXGroupVoice(10)
            ReDim NXDNPrefs.DigitalPrimary(10)
            ReDim NXDNPrefs.DigitalSecondary(10)
            ReDim NXDNPrefs.DestID(10)

            'DMR
            ReDim DMRPrefs.CallType(10)
            ReDim DMRPrefs.SQType(10)
            ReDim DMRPrefs.RXColorCode(10)
            ReDim DMRPrefs.TXColorCode(10)
            ReDim DMRPrefs.RXGroupVoice(10)
            ReDim DMRPrefs.DigitalPrimary(10)
            ReDim DMRPrefs.DigitalSecondary(10)
            ReDim DMRPrefs.DMR_Mode(10)
            ReDim DMRPrefs.SlotSelection(10)
            ReDim DMRPrefs.TDMA_Mode(10)
            ReDim DMRPrefs.RepeaterMode(10)
            ReDim DMRPrefs.RepeaterAddress(10)
            ReDim DMRPrefs.DestID(10)
        End Sub
    End Structure

    Public Structure t_ReadOnlys

        Dim ALGNFREQ As Integer

        Dim ALGNFREQHIGH As Integer
        Dim RMODEL As Integer
        Dim FCC_ID As String
        Dim SERIALN As String
        Dim EEDOMYR As Byte
        Dim EEDOMWK As Byte

        Dim EERADMOD As Byte
        Dim RADFRQL As Integer
        Dim RADFRQH As Integer

    End Structure

    ''' <summary>
    ''' Each TwoToneTable element pairs two tones with their durations. MonTrip, Xpond, RingTone and
    ''' Decod_w_Subtone are per-entry flags, and EncodeFlags packs encode settings into one byte.
    ''' </summary>
    Public Structure t_TwoToneSignal

        Dim MonTrip As Boolean 'Mon Trip_ PQCv_MonTrp. Start Monitor
        Dim Xpond As Boolean
        Dim RingTone As Boolean
        Dim Decod_w_Subtone As Boolean 'Decode with Subtone_XPndWqs
        Dim Tone1 As Single
        Dim Duration1 As Byte
        Dim Tone2 As Single
        Dim Duration2 As Byte
        Dim EncodeFlags As Byte   'Encode Flags (nibbles for each tone W/Deviation, and flags (CT flag in TTSignal structure is used as Decode Flag)

    End Structure

    Public Structure t_UserPrefs

        Dim BeepVol As Byte
        Dim EETot As Byte
        Dim WXCHAN As Byte
        Dim Zbutton As Byte 'T/A Duress combined PQC State (TT enc,ENC,State)
        Dim DtmfDel As Byte 'DTMF Delay
        Dim DtmfOn As Byte 'DTMF On Time
        Dim DtmfOff As Byte 'DTMF Off Time
        Dim DTMFstl As Byte 'DTMF Stutter Level “D6db, D0db, U6db, U12db 
        Dim TwoToneDel As Byte 'Time from 0 to 1275ms with 5ms period

        '-- combine all flags into one byte for compatability with other modules

        Dim EFlag0 As Byte
        Dim EFlag1 As Byte
        Dim EFlag2 As Byte
        Dim EFlag3 As Byte
        Dim EFlag4 As Byte
        'Bit 2 - Mode 2 
        'Bit 1 - Mode 1 
        'Bit 0 - Mode 0 

        Dim ListenIn As Boolean     'V2                'Listen in Silence feature = 1
        Dim Paging As Boolean       'V2                'Paging Found in memory = 1

        ''' <summary>
        ''' Separate Boolean copies of the three mode bits that SMODE also holds in bits 4 to 2.
        ''' </summary>
        Dim smode2 As Boolean
        Dim smode1 As Boolean
        Dim smode0 As Boolean

        'Bits 4,3,2 SMODE2,1,0  0=SMODEDIS  1=SMODEPRI  2=SMDEMH  3=SMODMT  4=SMODCS, SMODEDUR
        Dim SMODE As Byte

        '---------------------------------

        'EEVOLUP 0
        Dim TXBEEPENA As Boolean    'TX Tone Alert Enable = 1
        Dim RXBEEPENA As Boolean   'RX Tone Alert Enable = 1
        Dim EXT12V As Boolean      'External Power Source = 1 (Field Programmed weaker radio)
        Dim AUTOTURNOFF As Boolean 'V2.07        'Auto Turn Off Option = 1
        'EEVOLUP 4
        Dim CALLTONE As Boolean    'V2.07            'Call Tone Enable = 1
        Dim CALLTONELevel As Boolean    'V2.07            'Call Tone Enable = 1
        Dim FixedMicGain As Byte   'V2.07              'AGC Level 1-10
        Dim CALLTONEDuration As Byte
        Dim BUSYCHANTXINH As Boolean    'V2.07          'Busy Chan TX Inhibit = 1
        Dim PTTPROGMDENA As Boolean    'V2.07          'PTT Programming Enable = 1

        'PRWSTRB
        Dim AGCMicGain As Boolean    'V2.07              '0=AGC/Fixed Gain         '1=AGC/Fixed Gain
        Dim PSEB As Boolean    'V2.07                    '0=PwrSaver 750ms         '1=PwrSaver Beep
        Dim PWRSTRBOFFTIM As Byte   'V2.07              'PwrStrb Offtime 0=10min 1-20min...12=120min

        'Merged with EEPROM User Preference Data ******
        Dim ProgVol As Byte 'Programming Volume 
        Dim ChnlLim As Byte 'Limit number of channels (ver 0.4.4 - 2/18/03): if value in eeprom is blank then Chnl_lim is set = MAX_CHNL
        Dim EECust As String
        Dim RQX_ResetTime As Byte


        Dim Retries As Byte
        Dim ListenInTime As Byte
        Dim RepeaterDelTime As Byte
        Dim GateRelayDuration As Byte
        Dim InbandSignal As Byte

    End Structure

    ' UserPrefs.InbandSignal values (bits 4 and 5 of the options byte); 48 is selcall.
    Public Enum InbandType As Byte
        ''' <summary>
        ''' Each value is a single bit of InbandSignal, so InbandSignal holds both bits (48) when
        ''' both are set.
        ''' </summary>
        tTwoTone = 16
        tDTMF = 32
    End Enum

End Module
