Imports System.IO.Ports
Imports System.Text

Module Comm
    Public Echo As String 'standard echo returned for all commands.
    Public Echo2 As String
    Public outBufCtr As Integer

    Sub Sleep(ByVal dwMilliseconds As Integer)
        System.Threading.Thread.Sleep(dwMilliseconds)
    End Sub

    Public inbuf(65536) As Byte
    Public outBuf(65536) As Byte

#Region "Radio"
    Function readCurrRadioData() As Boolean
        Dim checksum As Integer
        Dim I As Integer
        Dim chksum As Short
        readCurrRadioData = False
        'Read data from users current radio and sets the radinfos array.
        If Not ListenForAllData() Then  'This call reads the radio and returns the checksum
            Exit Function
        End If
        'Now the data is in the inbuf and and the checksum.
        InBuftoRadioData(RadioData, inbuf)
        readCurrRadioData = True
    End Function
    Function RecallRadioData() As Boolean
        Dim checksum As Integer
        Dim I As Integer
        Dim chksum As Short
        RecallRadioData = False
        'Read data from users current radio and sets the radinfos array.
        If Not readRadioData() Then  'This call reads the radio and returns the checksum
            Exit Function
        End If
        'Now the data is in the inbuf and and the checksum.
        InBuftoRadioData(RadioData, inbuf)
        RecallRadioData = True
    End Function
#End Region

#Region "Password Checking"
    Function CheckPassword() As Boolean
        PWPPassed = False
        'Return value
        CheckPassword = False

        'Open radio and get the password
        'Determine if is has changed and if it hasnt, then proceed to read all the radio data.
        'Get the radio data and set the radinfos array 

        If Not ListenForPSWD() Then
            Beep()
            MsgBox("Radio is not detected!", vbCritical, "No Radio!")
            Exit Function
        End If

        If RadioData.Hidden.Password = "" Or RadioData.Hidden.Password = LastPW Or LastPW = "<MASTER_PASSWORD>" Then
            'No password is set or we need to set the passwords for read and write
            'The diaPassword Dialog handles all password functions
            ' A successful setting of a password does not need an entry by a user, it is set
            ' as the password in the radio.
            CheckPassword = True
            Exit Function
        End If

        diaPassword.ShowDialog()
        CheckPassword = PWPPassed
        diaPassword.Dispose()

    End Function
#End Region
#Region "Ping and Find Radio"
    Function PingRadio() As Boolean
        'Return value
        PingRadio = False

        'Checks for a radio to ascertain it is there and active
        Dim GoodInReply As Short = 0
        Dim BadInReply As Short = 0
        Dim PrimaryStartTimer As Single

        PingRadio = False
        InBoot = False
        PrimaryStartTimer = DateAndTime.Timer
        Do
            If Not SendChar("?", 2) Then
                If (frmMain.lblComStatus.Text = "Dis-Connected") Then
                    PingRadio = False
                    Exit Function
                End If
                MsgBox("Try unplugging and plugging back in the USB cable")
                PrimaryStartTimer = DateAndTime.Timer
                BadInReply = BadInReply + 1
            End If
            Sleep(15)
            If (Echo = "??") Then ' --> Radio answered <---
                GoodInReply += 1
                Sleep(50)
                Continue Do
            End If

            If (Echo = "!!") Then ' --> Bad Firmware Response <---
                If MsgBox _
                ("Firmware in the radio is corrupt. A re-flash of the radio is needed. " &
                 "Please contact Customer Service for assistance. Do you wish tore-flash " &
                 "the radio at this time?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Bad Firmware!") = MsgBoxResult.Yes Then
                    InBoot = True
                    EnterUpgradeFirmware()
                End If
                Exit Function
            End If
            GoodInReply = 0
            BadInReply = 0
            ' Added time out to prevent locked up in loop.
        Loop Until (BadInReply = 4 Or GoodInReply = 4 Or DateAndTime.Timer >= PrimaryStartTimer + 4)

        If GoodInReply = 4 Then ' We are outta here 
            SendChar(" ", 2)
            Sleep(15)
            PingRadio = True
            Exit Function
        Else
            PingRadio = False
            Exit Function
        End If

    End Function

#End Region
#Region "Special function to extract ID and freqency from the radio"
    'Combined  listen for DE and  listen for font for speed
    Function ListenForModel(ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Short) As Boolean
        Dim MemMapNumber As Short 'Memory map number reported by the radio
        Dim ModelNum As Short
        Dim revstr, tempfreq As String
        Dim MurSModel As Boolean = False
        RadioType0B = False
        RadioType0C = False
        ListenForModel = False
        mem_map_id = 0

        UpdateStatusBarText("Pinging Radio", "Retrieving Model Information and Firmware Rev...")
        HideStatusBar()
        If Not PingRadio() Then
            ResetStatusBar()
            Beep()
            Exit Function
        End If


        SendCommandToRadio("*07", 8, Echo, 6) 'Get Model Number X100
        MemMapNumber = str2num(Mid(Echo, 3, 2))  'Memory Map Number  2 digits - only first 8 bits
        If MemMapNumber = 11 Then
            MemMapNumber = 195
            RadioType0B = True
            KL25Processor = True
            CY8C6Processor = False
        ElseIf MemMapNumber = 12 Then
            MemMapNumber = 195
            RadioType0C = True
            KL25Processor = True
            CY8C6Processor = False
        Else
            KL25Processor = False
            CY8C6Processor = True
            Start_of_App = &H10000
        End If
        RType = Val(Hex(MemMapNumber And &H7F)) ' Radio Type = First 7 bits of the memory Map Number
        ModelNum = Val("&H" & Mid(Echo, 5, 2))   ' This is the real model number of the radio.  ' Last 8 Bits  2 digits represent real model number.
        ModelNumber = ModelNum

        SendCommandToRadio("*06", 6, Echo, 6)  '6 on second reset
        revstr = Mid(Echo, 3, 2)  'Firmware revision many digits
        If Len(revstr) = 1 Then
            Rev = RType + Single.Parse(revstr) / 10
        Else : Rev = RType + Single.Parse(revstr) / 100
        End If

        Rev = Val(RType & "." & Mid(Echo, 3, 2)) ' Radio Revision  = RType + firmware revision
        'Here we need to find out if we have an MURS programmer and we have the MURS identified model for a MURS device.
        If MURS_Programmer Then
            Select Case ModelNum
                Case 16, 20, 26, 28, 30   ' -------> To add a new model, add its number to the Case list above. <--------
                    MurSModel = True
                Case Else
            End Select
            If Not MurSModel Then
                Beep()
                msgtext = "Radio is not a MURS Model! This programmer is for MURS models only!"
                msgtitle = "Radio Not MURS Model!"
                ListenForModel = False
                Exit Function
            End If
        End If
        If SearchBy_Radio_Info(Rev, RType, ModelNum) Then
            mem_map_id = RadioList(SearchResult).MemMapId
            Name = RTrim(RadioList(SearchResult).Name) 'Need to update and make sure all radios MUST be accounted for in the current release.
        Else
            Name = "Unrecognized"
        End If


        ListenForModel = True
    End Function


    Function ListenForPSWD() As Boolean
        Dim resp As String = ""
        Dim tmp As Byte
        ListenForPSWD = False 'return indicating failure

        'The password is stored in APP areas 187-189,190-192, 193-195. It is stored one byte at a time
        ' inorder to avoid the string problems that are caused by things like \0x00
        tmp = 0
        SendCommandToRadio("????" + "*0300" + formattedHex(187, 2), 9, Echo, 6)
        tmp = Val("&H" + Mid(Echo, 4, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)
        tmp = Val("&H" + Mid(Echo, 6, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)

        SendCommandToRadio("*0300" + formattedHex(189, 2), 9, Echo, 6)
        tmp = Val("&H" + Mid(Echo, 4, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)
        tmp = Val("&H" + Mid(Echo, 6, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)

        SendCommandToRadio("*0300" + formattedHex(191, 2), 9, Echo, 6)
        tmp = Val("&H" + Mid(Echo, 4, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)
        tmp = Val("&H" + Mid(Echo, 6, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)

        SendCommandToRadio("*0300" + formattedHex(193, 2), 9, Echo, 6)
        tmp = Val("&H" + Mid(Echo, 4, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)
        tmp = Val("&H" + Mid(Echo, 6, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)

        SendCommandToRadio("*0300" + formattedHex(195, 2), 9, Echo, 6)
        tmp = Val("&H" + Mid(Echo, 4, 2))
        If tmp <> &H0 And tmp <> &HFF Then resp = resp & Chr(tmp)

        RadioData.Hidden.Password = Trim(resp)
        ListenForPSWD = True
    End Function

    Function ListenForAllData() As Boolean  ' Reads the entire radio and copies it to the inbuf.
        Dim checksum As Integer
        Dim I As Integer
        Dim chksum As Short
        Dim ReadAttempts As Short = 0

        ListenForAllData = False

        UpdateStatusBarText("Reading Radio", "Reading Data from Radio...")

        SendCommandToRadio("*08", EepromBytes + 5, Echo, 6)
        ReadAttempts = ReadAttempts + 1
        Echo2 = ""
        If Len(Echo) < 1029 Then
            ListenForAllData = False
            MsgBox("Listen for all Radio Data Lemgth Failed. " & Len(Echo).ToString, MsgBoxStyle.Critical, "Read Failed")
            Exit Function
        End If

        For I = 0 To EepromBytes - 1
            inbuf(I) = Asc(Mid(Echo, I + 3, 1))
            Echo2 = Echo2 & Asc(Mid(Echo, I + 3, 1))
            checksum = checksum + inbuf(I)
        Next I

        chksum = Asc(Mid(Echo, EepromBytes + 3, 1))
        If checksum Mod 256 = chksum Then
            ListenForAllData = True
        Else
            MsgBox("Listen for all Radio Data Failed Checksum. " & vbCrLf &
                  "RcvdChecksum " & chksum.ToString & vbCrLf & "checksum Mod 256 " & (checksum Mod 256).ToString, MsgBoxStyle.Critical, "Read Failed")
        End If
    End Function
#End Region

#Region "Get Firmware version of the NXDN and DMR Daughter Boards"
    Friend Sub Get_NXDN_fwrev()
        Dim status As Byte
        Dim temp As String

        temp = "*03" & formattedHexint(31, 4)
        SendCommandToRadio(temp, 7, Echo, 6)
        temp = Mid(Echo, 4, 2)
        status = hex2decimal(temp)
        If status = 0 Then
            MsgBox("NXDN board is not present.", MsgBoxStyle.OkOnly, "NXDN Board Error!")
            Exit Sub
        ElseIf status = 1 Then
            MsgBox("NXDN board in flash programming mode. Starting flash programming.", MsgBoxStyle.OkOnly, "NXDN Board Error!")
            UpgradeDsPIC33F()
        End If

        SendCommandToRadio("*67", 6, Echo, 6)
        Try
            NXDN_DMR_fwrev = Mid(Echo, 3, 2)
        Catch ex As Exception
            MsgBox("NXDN board did not respond. Please cycle the power and try again.", MsgBoxStyle.OkOnly, "NXDN Board Error!")
        End Try
    End Sub
    Friend Sub Get_DMR_fwrev()
        Dim status As Byte
        Dim temp As String

        temp = "*03" & formattedHexint(31, 4)
        SendCommandToRadio(temp, 8, Echo, 6)
        temp = Mid(Echo, 4, 2)
        status = hex2decimal(temp)
        If status = 0 Then
            MsgBox("DMR board is not present.", MsgBoxStyle.OkOnly, "DMR Board Error!")
            Exit Sub
        ElseIf status = 1 Then
            MsgBox("DMR board in flash programming mode. Starting flash programming.", MsgBoxStyle.OkOnly, "DMR Board Error!")
            UpgradeDsPIC33F()
        End If

        SendCommandToRadio("*67", 6, Echo, 6)
        Try
            NXDN_DMR_fwrev = Mid(Echo, 3, 2)
        Catch ex As Exception
            MsgBox("DMR board did not respond. Please cycle the power and try again.", MsgBoxStyle.OkOnly, "DMR Board Error!")
            NXDN_DMR_fwrev = 0
        End Try
    End Sub
#End Region

#Region "Programming Routines"
    Function ProgramAudio(ByVal sender As Object, AudioFilename As String) As Boolean
        Dim I As Integer
        Dim percent2 As Integer = 0
        ProgramAudio = True
        Dim line As String = ""
        Dim line2 As String = ""
        Dim NewData As String
        Dim AudioMessageType As Object

        If Not AudioFilename = "" Then
            AudioBuffer = Nothing
            GetAudioFile(AudioFilename)
        Else
            ProgramAudio = False
            FileClose(1)
            Exit Function
        End If
        ' GetAudioFile leaves no audio when the file is not a sound file.
        If AudioBuffer Is Nothing Then ProgramAudio = False : Exit Function

        'Let's check and make sure audio filne is the correct length
        AudioMessageType = sender.AccessibleName
        If AudioMessageType = "Voice Alert" OrElse AudioMessageType = "Sensor Detect On" _
      OrElse AudioMessageType = "Sensor Detect Off" OrElse AudioMessageType = "Low Battery" _
      OrElse AudioMessageType = "Power Fail" Then
            If AudioBuffer.Length <> 65543 Then
                msgtext = "That message cannot be programmed into your selected message location."
                msgtitle = "MESSAGE INCORRECT LENGTH!"
                ProgramAudio = False
                Exit Function
            End If
        ElseIf AudioMessageType = "Greeting" Then
            If AudioBuffer.Length <> 196615 Then
                msgtext = "That message cannot be programmed into your selected message location."
                msgtitle = "MESSAGE INCORRECT LENGTH!"
                ProgramAudio = False
                Exit Function
            End If
        ElseIf AudioMessageType = "All" Then
            If AudioBuffer.Length <> 524295 Then
                msgtext = "That message cannot be programmed into your selected message location."
                msgtitle = "MESSAGE INCORRECT LENGTH!"
                ProgramAudio = False
                Exit Function
            End If

        End If

        UpdateMessageStatusBarText("Programming Radio", "Sending Audio Data to Radio...")


        SetMessageStatusBar()
        NewData = "*96" & sender.AccessibleDescription
        SendCommandToRadio(NewData, 1, Echo, 6)

        ' Added file print write so possible error can be checked.
        Dim OutputFileName As String = AppPath & "\image.txt"
        Try
            FileOpen(1, OutputFileName, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not access " & OutputFileName & " " & ex.Message)
            FileClose(1)
        End Try

        I = 0
        line = Chr(AudioBuffer(I + 2))
        line2 = AudioBuffer(I + 2) & " "
        Do
            I = I + 1
            If I Mod 16 = 0 Then
                ProgramAudio(line, 1, 2, Echo)

                ' Put each byte in the file so validity can be checked.
                Print(1, ((I).ToString & "  " & line & "  " & line2 & vbCrLf))

                percent2 = Int((I / AudioBuffer.Length) * 100)
                If (percent2 > 100) Then
                    percent2 = 100
                End If
                frmMessages.ProgressBar1.Value = percent2
                frmMessages.ProgressBar1.Refresh()

                line = Chr(AudioBuffer(I + 2))
                line2 = AudioBuffer(I + 2) & " "
            Else
                line = line & Chr(AudioBuffer(I + 2))
                line2 = line2 & AudioBuffer(I + 2) & " "
            End If

        Loop While I < AudioBuffer.Length - 3

        FileClose(1)

    End Function

    Function ProgramRadio(ByRef crd As t_Radio, ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Short) As Boolean
        Dim tmp As String
        ProgramRadio = False
        Dim loopctr As Short

        UpdateStatusBarText("Programming Radio", "Sending Current Data to Radio...")

        SetStatusBar()
        crd.Hidden.FINGER = CurrFingerCode

        If Not RadioDataToOutbuf(crd, RType, Name, Rev, mem_map_id) Then ' Fills Outbuf 
            Beep()
            ProgramRadio = False
            Exit Function
        End If  ' Converts Radiodata to Outbuf  

        SendCommandToRadio("*020000", 2, Echo, 6)

        outBufCtr = 0
        loopctr = 1024
        Do
            If OKtoWriteHere(outBufCtr, RType, Name, Rev, mem_map_id) Then
                If outBufCtr Mod 256 = 0 Then
                    tmp = Right("000" & Hex(outBufCtr), 4)
                    SendChar(vbCrLf, 4)
                    Sleep(15)
                    SendCommandToRadio("*02" + tmp, 2, Echo, 6)
                End If
                SendChar(Left(formattedHex(outBuf(outBufCtr), 2), 1), 2)
                Sleep(15)
                SendChar(Right(Hex(outBuf(outBufCtr)), 1), 2)
                Sleep(15)
                Application.DoEvents()
                outBufCtr = outBufCtr + 1
            Else
                SendChar(vbCrLf, 4)                                     'Flag this as a definite "do not rewrite"!
                Sleep(15)
                Do Until OKtoWriteHere(outBufCtr, RType, Name, Rev, mem_map_id)
                    outBufCtr = outBufCtr + 1
                Loop
                If outBufCtr >= loopctr Then Exit Do

                tmp = Right("000" & Hex(outBufCtr), 4)
                SendCommandToRadio("*02" + tmp, 2, Echo, 6)

            End If


            frmMain.ProgressBar1.Value = Int((outBufCtr / loopctr) * 100)

        Loop Until outBufCtr >= loopctr


        SendChar(vbCr, 2)
        Sleep(45)

        'Exit the Programming Mode
        SendCommandToRadio("*00", 10, Echo, 6)

        ResetStatusBar()
        ProgramRadio = True

    End Function


    Private Function OKtoWriteHere(ByRef addr As Short, ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Short) As Boolean
        OKtoWriteHere = True 'Always write the location unless the cases below say NO!
        Select Case mem_map_id
            Case 45  'LP > 195 kl25
                Select Case addr
                    Case 2 To 7, 16, 18 To 31, 42 To 151, 201 To 207, _
                         208 To 209, 211 To 460, 486 To 710, _
                         728 To 799, 832 To 959, 1023
                        OKtoWriteHere = False
                    Case Else 'nothing
                End Select

            Case 46  'LP > 195 cy8c6
                Select Case addr
                    Case 2 To 7, 18 To 31, 42 To 151, 201 To 207, _
                         208 To 209, 211 To 317, 332 To 460, 486 To 710, _
                         728 To 799, 832 To 959, 1023
                        OKtoWriteHere = False
                    Case Else 'nothing
                End Select

            Case 47  'RF051  cy8c6
                Select Case addr
                    Case 2 To 7, 18 To 31, 42 To 151, 201 To 207, _
                         208 To 209, 211 To 310, 332 To 335, 339 To 460, 486 To 710, _
                         728 To 799, 832 To 959, 960 To 1022, 1023
                        OKtoWriteHere = False
                    Case Else 'nothing
                End Select
                'Some radios may not have this feature.  Explicitly return 'false' in these cases.
            Case Else
                OKtoWriteHere = False
        End Select
    End Function
#End Region

#Region "Serial Port Setup"
    Public Function SetSerialPort() As Boolean
        Dim RetryCount As Short = 0
        SetSerialPort = True

        If frmMain.SerialPort1.IsOpen Then
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            Application.DoEvents()
TRYAGAIN:
            Try
                frmMain.SerialPort1.Close()
            Catch ex As Exception
                MsgBox("Serial Port Error", MsgBoxStyle.Exclamation, "TRYAGAIN Serial Port Error")
                SetSerialPort = False
            Finally
                Application.DoEvents()
            End Try
        End If

        frmMain.SerialPort1.PortName = "COM" & CStr(CurrComPort)
        frmMain.SerialPort1.BaudRate = 2400
        frmMain.SerialPort1.DtrEnable = True
        frmMain.SerialPort1.Parity = Parity.None
        frmMain.SerialPort1.DataBits = 8
        frmMain.SerialPort1.WriteTimeout = 3000
        frmMain.SerialPort1.StopBits = StopBits.One
        frmMain.SerialPort1.Handshake = Handshake.None
        frmMain.SerialPort1.Encoding = Encoding.GetEncoding(1252)

        Try
            frmMain.SerialPort1.Open()
        Catch ex As Exception
            RetryCount += 1
            If RetryCount >= 2 Then
                SetSerialPort = False
            Else
                MsgBox("Comport Error! Try cycling the power on the radio.", MsgBoxStyle.Critical, "Comport Error!")
                GoTo TRYAGAIN
            End If
        End Try
    End Function
#End Region

#Region "Radio data conversion"
    Public Function InBuftoRadioData(ByRef crd As t_Radio, ByRef inbuf() As Byte) As Boolean
        Dim TempFreq As Single
        Dim J As Short
        Dim I As Integer
        InBuftoRadioData = False

        crd.UserPrefs.EFlag0 = inbuf(0)
        Select Case crd.UserPrefs.EFlag0 And &H1F
            Case 1, 9, 13, 14, 15, 17, 20, 23, 25, 28, 29, 30, 31
                MsgBox("Callbox mode error! Switch options, Listen In and Paging Decode are being set to their default.", MsgBoxStyle.OkOnly, "Callbox mode error")
                crd.UserPrefs.smode0 = False
                crd.UserPrefs.smode1 = False
                crd.UserPrefs.smode2 = False
                crd.UserPrefs.Paging = False
                crd.UserPrefs.ListenIn = False
                crd.UserPrefs.SMODE = crd.UserPrefs.EFlag0 And 0
                PQCDecodeEn = False
            Case Else
                crd.UserPrefs.smode0 = IIf((crd.UserPrefs.EFlag0 And 1) <> 0, True, False)
                crd.UserPrefs.smode1 = IIf((crd.UserPrefs.EFlag0 And 2) <> 0, True, False)
                crd.UserPrefs.smode2 = IIf((crd.UserPrefs.EFlag0 And 4) <> 0, True, False)
                crd.UserPrefs.Paging = IIf((crd.UserPrefs.EFlag0 And 8) <> 0, True, False)
                crd.UserPrefs.ListenIn = IIf((crd.UserPrefs.EFlag0 And 16) <> 0, True, False)
                crd.UserPrefs.SMODE = crd.UserPrefs.EFlag0 And 7
                PQCDecodeEn = IIf(RadioData.UserPrefs.Paging And Not (RadioData.UserPrefs.SMODE = 4), True, False)
        End Select
        crd.UserPrefs.EXT12V = IIf((crd.UserPrefs.EFlag0 And 32) <> 0, True, False)
        crd.UserPrefs.AUTOTURNOFF = IIf((crd.UserPrefs.EFlag0 And 64) <> 0, True, False)
        crd.UserPrefs.CALLTONE = IIf((crd.UserPrefs.EFlag0 And 128) <> 0, True, False)

        crd.UserPrefs.EFlag1 = inbuf(1)
        crd.UserPrefs.CALLTONELevel = IIf((crd.UserPrefs.EFlag1 And 1) <> 0, True, False)
        crd.UserPrefs.RXBEEPENA = IIf((crd.UserPrefs.EFlag1 And 2) <> 0, True, False)
        crd.UserPrefs.TXBEEPENA = IIf((crd.UserPrefs.EFlag1 And 4) <> 0, True, False)
        crd.UserPrefs.BUSYCHANTXINH = IIf((crd.UserPrefs.EFlag1 And 8) <> 0, True, False)
        crd.UserPrefs.PTTPROGMDENA = IIf((crd.UserPrefs.EFlag1 And 16) <> 0, True, False)
        crd.UserPrefs.AGCMicGain = IIf((crd.UserPrefs.EFlag1 And 32) <> 0, True, False)
        crd.UserPrefs.PSEB = IIf((crd.UserPrefs.EFlag1 And 64) <> 0, True, False)

        crd.UserPrefs.PWRSTRBOFFTIM = inbuf(8)
        crd.UserPrefs.RQX_ResetTime = inbuf(9)
        crd.UserPrefs.GateRelayDuration = inbuf(10)
        crd.UserPrefs.EETot = inbuf(11)
        crd.UserPrefs.RepeaterDelTime = inbuf(12)
        crd.UserPrefs.ListenInTime = inbuf(13)
        crd.UserPrefs.ProgVol = inbuf(14)
        crd.UserPrefs.BeepVol = inbuf(15)
        crd.UserPrefs.FixedMicGain = inbuf(16)
        crd.UserPrefs.CALLTONEDuration = inbuf(17)
        crd.UserPrefs.EFlag4 = inbuf(31)
        DigitalBoard = IIf(crd.UserPrefs.EFlag4 <> 0, True, False)

        Dim BadTable As Boolean = False
        If DMR_model Then
            crd.UserPrefs.InbandSignal = 255
        Else
            crd.UserPrefs.InbandSignal = inbuf(36) And &H30
        End If

        crd.UserPrefs.EECust = ""
        For I = 152 To 186
            If inbuf(I) <> 0 Then
                crd.UserPrefs.EECust = crd.UserPrefs.EECust & Chr(inbuf(I))
            End If
        Next

        crd.ReadOnlys.EERADMOD = inbuf(896)
        crd.ReadOnlys.ALGNFREQ = inbuf(921) * 256 + inbuf(922)
        crd.ReadOnlys.FCC_ID = formattedHex(inbuf(900), 2)
        For I = 901 To 907
            crd.ReadOnlys.FCC_ID = crd.ReadOnlys.FCC_ID & Chr(inbuf(I))
        Next
        crd.ReadOnlys.SERIALN = ""
        For I = 907 To 916
            crd.ReadOnlys.SERIALN = crd.ReadOnlys.SERIALN & Chr(inbuf(I))
        Next
        crd.ReadOnlys.RADFRQL = inbuf(917) * 256 + inbuf(918)
        crd.ReadOnlys.RADFRQH = inbuf(919) * 256 + inbuf(920)

        crd.Hidden.FINGER = ""
        For I = 0 To 2
            If Chr(inbuf(196 + I)) <> " " Then
                crd.Hidden.FINGER = crd.Hidden.FINGER & Chr(inbuf(196 + I))
            End If
        Next
        crd.Hidden.EEDLFW = inbuf(199) * 256 + inbuf(200)
        crd.ReadOnlys.EEDOMYR = inbuf(923)
        crd.ReadOnlys.EEDOMWK = inbuf(924)

        Dim Index, Addr, Base As Short
        Dim Pswd As String = ""
        For I = 187 To 195
            If inbuf(I) <> 0 And inbuf(I) <> 255 Then
                Pswd = Pswd & Chr(inbuf(I))
            End If
        Next
        crd.Hidden.Password = Trim(Pswd)

        Base = 32
        For J = 0 To 9
            Addr = J * 10 + Base
            For I = 0 To 9
                crd.ChanStruct(J, I) = inbuf(Addr + I)
            Next
        Next
        If (crd.ChanStruct(0, 8) And &HC0) = &HC0 Or (crd.ChanStruct(0, 8) And &H40) = &H40 Then
            DigitalMode = True
        Else
            DigitalMode = False
        End If

        crd.UserPrefs.DtmfDel = inbuf(861)
        crd.UserPrefs.DtmfOn = inbuf(862)
        crd.UserPrefs.DtmfOff = inbuf(863)

        If crd.UserPrefs.InbandSignal = 32 Or crd.UserPrefs.InbandSignal = 48 Then
            Base = 461
            For J = 0 To 0
                Addr = J * 25 + Base
                crd.ANIList(J).DTMF_NumDigits = inbuf(Addr)
                For Index = 0 To 6
                    crd.ANIList(J).DTMFData(Index) = inbuf(Addr + Index + 1)
                Next
                crd.PQCinfo(J).AllCall = (inbuf(Addr + 8) And 128) <> 0
                crd.PQCinfo(J).GroupCall = (inbuf(Addr + 8) And 32) <> 0
                crd.PQCinfo(J).MonTrip = (inbuf(Addr + 8) And 16) <> 0
                crd.PQCinfo(J).DecodeNoDeEmphsis = (inbuf(Addr + 8) And 8) <> 0
                crd.PQCinfo(J).Xpond = (inbuf(Addr + 8) And 4) <> 0
                crd.PQCinfo(J).Decod_w_Subtone = (inbuf(Addr + 8) And 2) <> 0
                crd.PQCinfo(J).RingTone = (inbuf(Addr + 8) And 1) <> 0
                crd.ANIList(J).DTMF_All_NumDigits = inbuf(Addr + 9)
                For Index = 0 To 6
                    crd.ANIList(J).DTMF_All_Data(Index) = inbuf(Addr + Index + 10)
                Next
                crd.ANIList(J).DTMF_Group_NumDigits = inbuf(Addr + 17)
                For Index = 0 To 6
                    crd.ANIList(J).DTMF_Group_Data(Index) = inbuf(Addr + Index + 18)
                Next
                crd.PQCinfo(J).Tone1 = 7317
                crd.PQCinfo(J).Duration1 = 32
                crd.PQCinfo(J).Tone2 = 4243
                crd.PQCinfo(J).Duration2 = 32
                crd.PQCinfo(J).ToneAll = 6326
                crd.PQCinfo(J).DurationAll = 64
            Next
            Base = 711
            For J = 0 To 0
                Addr = J * 9 + Base
                crd.ANIList(J).DTMF_Sec_NumDigits = inbuf(Addr)
                For Index = 0 To 6
                    crd.ANIList(J).DTMF_Sec_Data(Index) = inbuf(Addr + Index + 1)
                Next
                crd.PQCinfo(J).RingToneEn = (inbuf(Addr + 8) And 1) <> 0
                crd.PQCinfo(J).Decod_w_SubtoneTurnOff = (inbuf(Addr + 8) And 2) <> 0
                crd.PQCinfo(J).TranspondTurnOff = (inbuf(Addr + 8) And 4) <> 0
                crd.PQCinfo(J).Sec_Tone1 = 7317
                crd.PQCinfo(J).Sec_Duration1 = 32
                crd.PQCinfo(J).Sec_Tone2 = 4243
                crd.PQCinfo(J).Sec_Duration2 = 32
            Next
        ElseIf crd.UserPrefs.InbandSignal = 16 Then
            Base = 461
            For J = 0 To 0
                Addr = J * 10 + Base
                Index = inbuf(Addr + 1)
                If Index <> 0 And Index <= 9 Then
                    crd.PQCinfo(J).DecodeTableNumber = Index
                Else
                    crd.PQCinfo(J).DecodeTableNumber = 0
                End If
                crd.PQCinfo(J).AllCall = (inbuf(Addr + 8) And 128) <> 0
                crd.PQCinfo(J).GroupCall = (inbuf(Addr + 8) And 32) <> 0
                crd.PQCinfo(J).MonTrip = (inbuf(Addr + 8) And 16) <> 0
                crd.PQCinfo(J).Xpond = (inbuf(Addr + 8) And 4) <> 0
                crd.PQCinfo(J).Decod_w_Subtone = (inbuf(Addr + 8) And 2) <> 0
                crd.PQCinfo(J).RingTone = (inbuf(Addr + 8) And 1) <> 0
                crd.PQCinfo(J).Tone1 = inbuf(Addr + 2) * 256 + inbuf(Addr + 3)
                crd.PQCinfo(J).Duration1 = inbuf(Addr + 4)
                crd.PQCinfo(J).Tone2 = inbuf(Addr + 5) * 256 + inbuf(Addr + 6)
                crd.PQCinfo(J).Duration2 = inbuf(Addr + 7)
                crd.PQCinfo(J).ToneAll = inbuf(Addr + 9) * 256 + inbuf(Addr + 10)
                crd.PQCinfo(J).DurationAll = inbuf(Addr + 11)
            Next
            Base = 711
            For J = 0 To 0
                Addr = J * 9 + Base
                Index = inbuf(Addr + 1)
                If Index <> 0 And Index <= 9 Then
                    crd.PQCinfo(J).Sec_DecodeTableNumber = Index
                Else
                    crd.PQCinfo(J).Sec_DecodeTableNumber = 0
                End If
                crd.PQCinfo(J).RingToneEn = (inbuf(Addr + 8) And 1) <> 0
                crd.PQCinfo(J).Decod_w_SubtoneTurnOff = (inbuf(Addr + 8) And 2) <> 0
                crd.PQCinfo(J).TranspondTurnOff = (inbuf(Addr + 8) And 4) <> 0
                crd.PQCinfo(J).Sec_Tone1 = inbuf(Addr + 2) * 256 + inbuf(Addr + 3)
                crd.PQCinfo(J).Sec_Duration1 = inbuf(Addr + 4)
                crd.PQCinfo(J).Sec_Tone2 = inbuf(Addr + 5) * 256 + inbuf(Addr + 6)
                crd.PQCinfo(J).Sec_Duration2 = inbuf(Addr + 7)
            Next
        Else
            Base = 461
            For J = 0 To 0
                Addr = J * 10 + Base
                Index = inbuf(Addr + 1)
                If Index <> 0 And Index <= 9 Then
                    crd.PQCinfo(J).DecodeTableNumber = Index
                Else
                    crd.PQCinfo(J).DecodeTableNumber = 0
                End If
                crd.PQCinfo(J).AllCall = (inbuf(Addr + 8) And 128) <> 0
                crd.PQCinfo(J).GroupCall = (inbuf(Addr + 8) And 32) <> 0
                crd.PQCinfo(J).MonTrip = (inbuf(Addr + 8) And 16) <> 0
                crd.PQCinfo(J).Xpond = (inbuf(Addr + 8) And 4) <> 0
                crd.PQCinfo(J).Decod_w_Subtone = (inbuf(Addr + 8) And 2) <> 0
                crd.PQCinfo(J).RingTone = (inbuf(Addr + 8) And 1) <> 0
                crd.PQCinfo(J).Tone1 = inbuf(Addr + 2) * 256 + inbuf(Addr + 3)
                crd.PQCinfo(J).Duration1 = inbuf(Addr + 4)
                crd.PQCinfo(J).Tone2 = inbuf(Addr + 5) * 256 + inbuf(Addr + 6)
                crd.PQCinfo(J).Duration2 = inbuf(Addr + 7)
                crd.PQCinfo(J).ToneAll = inbuf(Addr + 9) * 256 + inbuf(Addr + 10)
                crd.PQCinfo(J).DurationAll = inbuf(Addr + 11)
            Next
            Base = 711
            For J = 0 To 0
                Addr = J * 9 + Base
                Index = inbuf(Addr + 1)
                If Index <> 0 And Index <= 9 Then
                    crd.PQCinfo(J).Sec_DecodeTableNumber = Index
                Else
                    crd.PQCinfo(J).Sec_DecodeTableNumber = 0
                End If
                crd.PQCinfo(J).RingToneEn = (inbuf(Addr + 8) And 1) <> 0
                crd.PQCinfo(J).Decod_w_SubtoneTurnOff = (inbuf(Addr + 8) And 2) <> 0
                crd.PQCinfo(J).TranspondTurnOff = (inbuf(Addr + 8) And 4) <> 0
                crd.PQCinfo(J).NXDN_RingTone = (inbuf(Addr + 8) And 8) <> 0
                crd.PQCinfo(J).NXDN_Xpond = (inbuf(Addr + 8) And 16) <> 0
                crd.PQCinfo(J).Sec_Tone1 = inbuf(Addr + 2) * 256 + inbuf(Addr + 3)
                crd.PQCinfo(J).Sec_Duration1 = inbuf(Addr + 4)
                crd.PQCinfo(J).Sec_Tone2 = inbuf(Addr + 5) * 256 + inbuf(Addr + 6)
                crd.PQCinfo(J).Sec_Duration2 = inbuf(Addr + 7)
            Next
        End If

        If Not DMR_model Then
            Base = 960
            BadTable = False
            For J = 0 To 8
                Addr = J * 7 + Base
                crd.TwoToneTable(J).RingTone = IIf((inbuf(Addr) And 1) = 1, True, False)
                crd.TwoToneTable(J).MonTrip = IIf((inbuf(Addr) And 16) = 16, True, False)
                crd.TwoToneTable(J).Xpond = IIf((inbuf(Addr) And 4) = 4, True, False)
                Dim Tone1Count As Integer = inbuf(Addr + 1) * 256 + inbuf(Addr + 2)
                If Tone1Count <> 0 Then
                    TempFreq = 3000000 / Tone1Count
                End If
                If TempFreq < 300 Or TempFreq > 1500 Then
                    BadTable = True
                End If
                crd.TwoToneTable(J).Tone1 = TempFreq
                Dim Tone2Count As Integer = inbuf(Addr + 4) * 256 + inbuf(Addr + 5)
                If Tone2Count <> 0 Then
                    TempFreq = 3000000 / Tone2Count
                End If
                If TempFreq < 300 Or TempFreq > 1500 Then
                    BadTable = True
                End If
                crd.TwoToneTable(J).Tone2 = TempFreq
                Dim Dur1 As Integer = inbuf(Addr + 3)
                If Dur1 < 8 Then
                    BadTable = True
                End If
                Dim Dur2 As Byte = inbuf(Addr + 6)
                If Dur2 < 8 Then
                    BadTable = True
                End If
                crd.TwoToneTable(J).Duration1 = Dur1
                crd.TwoToneTable(J).Duration2 = Dur2
            Next
            If BadTable Then
                MsgBox("Out of range value in Two Tone Table. Default values will be used!", MsgBoxStyle.OkOnly, "Bad Two Tone Table")
                frmMain.Init_TwoTone_Table()
            End If
        End If

        crd.MessageData.MessagesRecorded = inbuf(208)
        crd.MessageData.VoiceAlertMessageRecorded = IIf((inbuf(208) And 1) <> 0, True, False)
        crd.MessageData.GreetingMessageRecorded = IIf((inbuf(208) And 2) <> 0, True, False)
        crd.MessageData.SensorOnMessageRecorded = IIf((inbuf(208) And 4) <> 0, True, False)
        crd.MessageData.SensorOffMessageRecorded = IIf((inbuf(208) And 8) <> 0, True, False)
        crd.MessageData.LowBatteryMessageRecorded = IIf((inbuf(208) And 16) <> 0, True, False)
        crd.MessageData.PowerFailMessageRecorded = IIf((inbuf(208) And 32) <> 0, True, False)
        crd.MessageData.MessagesEnabled = inbuf(209)
        crd.MessageData.VoiceAlertMessageEnabled = IIf((inbuf(209) And 1) <> 0, True, False)
        crd.MessageData.GreetingMessageEnabled = IIf((inbuf(209) And 2) <> 0, True, False)
        crd.MessageData.SensorOnMessageEnabled = IIf((inbuf(209) And 4) <> 0, True, False)
        crd.MessageData.SensorOffMessageEnabled = IIf((inbuf(209) And 8) <> 0, True, False)
        crd.MessageData.LowBatteryMessageEnabled = IIf((inbuf(209) And 16) <> 0, True, False)
        crd.MessageData.PowerFailMessageEnabled = IIf((inbuf(209) And 32) <> 0, True, False)
        crd.UserPrefs.Retries = inbuf(210)

        If Not DMR_model Then
            On Error GoTo IDTableError
            crd.ANIList(0).NumDigits = inbuf(720)
            For I = 0 To crd.ANIList(0).NumDigits
                crd.ANIList(0).ANIData(I) = inbuf(720 + I + 1)
            Next
            crd.IDCodeTable.IDDelay = Int(inbuf(800) / 32 * 1000)
            crd.IDCodeTable.IDDuration = Int(inbuf(801) / 32 * 1000)
            Base = 802
            For J = 0 To 14
                Addr = J * 2 + Base
                crd.IDCodeTable.IDCODE(J) = (inbuf(Addr) * 256 + inbuf(Addr + 1)) / 10
            Next
            Base = 930
            For J = 0 To 14
                Addr = J * 2 + Base
                crd.IDCodeTableDef.IDCODE(J) = (inbuf(Addr) * 256 + inbuf(Addr + 1)) / 10
            Next
            On Error GoTo 0
        End If

        If NXDN_model Then
            InBuftoNXDNData(RadioData, inbuf)
        End If
        If DMR_model Then
            InBuftoDMRData(RadioData, inbuf)
        End If
        InBuftoRadioData = True
        Exit Function

IDTableError:
        MsgBox("Out of range value in ID Code Frequency Table. Default values will be used!", MsgBoxStyle.OkOnly, "Bad Two Tone Table")
        Init_ID_table()
        Resume Next
    End Function

    Public Function InBuftoNXDNData(ByRef RadioData As t_Radio, ByRef inbuf() As Byte) As Boolean
        Dim I As Integer
        InBuftoNXDNData = True
        On Error GoTo NXDNError
        RadioData.NXDNPrefs.NXDN_Flag0 = inbuf(318)
        RadioData.NXDNPrefs.NXDN_CD_Mode = RadioData.NXDNPrefs.NXDN_Flag0 And 3
        RadioData.NXDNPrefs.SUID = CLng(inbuf(319)) * 256 + inbuf(320) - 32768
        For I = 0 To 0
            If Right(formattedHex(inbuf(321 + I * 10), 2), 1) <> "1" And Right(formattedHex(inbuf(321 + I * 10), 2), 1) <> "2" And Right(formattedHex(inbuf(321 + I * 10), 2), 1) <> "4" Then
                RadioData.NXDNPrefs.CallType(I) = 2
            Else
                RadioData.NXDNPrefs.CallType(I) = Right(formattedHex(inbuf(321 + I * 10), 2), 1)
            End If
            If hex2num(Left(formattedHex(inbuf(321 + I * 10), 2), 1)) > 3 Then
                RadioData.NXDNPrefs.SQType(I) = 0
            Else
                RadioData.NXDNPrefs.SQType(I) = Left(formattedHex(inbuf(321 + I * 10), 2), 1)
            End If
            RadioData.NXDNPrefs.RXRAN(I) = inbuf(322 + I * 10)
            RadioData.NXDNPrefs.TXRAN(I) = inbuf(323 + I * 10)
            RadioData.NXDNPrefs.RXGroupVoice(I) = CLng(inbuf(324 + I * 10)) * 256 + inbuf(325 + I * 10) - 32768
            RadioData.NXDNPrefs.DigitalPrimary(I) = CLng(inbuf(326 + I * 10)) * 256 + inbuf(327 + I * 10) - 32768
            RadioData.NXDNPrefs.DigitalSecondary(I) = CLng(inbuf(328 + I * 10)) * 256 + inbuf(329 + I * 10) - 32768
            RadioData.NXDNPrefs.DestID(I) = CLng(inbuf(330 + I * 10)) * 256 + inbuf(331 + I * 10) - 32768
        Next
        On Error GoTo 0
        Exit Function

NXDNError:
        MsgBox("NXDN Error!", MsgBoxStyle.OkOnly, "NXDN Error")
        InBuftoNXDNData = False
        Resume Next
    End Function

    Public Function InBuftoDMRData(ByRef RadioData As t_Radio, ByRef inbuf() As Byte) As Boolean
        Dim I As Integer
        Dim ErrItem As String = ""
        InBuftoDMRData = True
        On Error GoTo DMRError
        ErrItem = "SUID"
        RadioData.DMRPrefs.SUID = inbuf(314) * 65536.0 + CLng(inbuf(315)) * 256 + inbuf(316)
        ErrItem = "Hang Time"
        RadioData.DMRPrefs.HangTime = CLng(inbuf(311)) * 256 + inbuf(312)
        For I = 0 To 0
            ErrItem = "CallType"
            RadioData.DMRPrefs.CallType(I) = Right(formattedHex(inbuf(317 + I * 10), 2), 1)
            ErrItem = "SQType"
            If hex2num(Left(formattedHex(inbuf(317 + I * 10), 2), 1)) > 3 Then
                RadioData.DMRPrefs.SQType(I) = 0
            Else
                RadioData.DMRPrefs.SQType(I) = Left(formattedHex(inbuf(317 + I * 10), 2), 1)
            End If
            ErrItem = "RXColorCode"
            RadioData.DMRPrefs.RXColorCode(I) = inbuf(318 + I * 10)
            ErrItem = "TXColorCode"
            RadioData.DMRPrefs.TXColorCode(I) = inbuf(319 + I * 10)
            ErrItem = "CallType"
            RadioData.DMRPrefs.RXGroupVoice(I) = inbuf(320 + I * 10) * 65536.0 + CLng(inbuf(321 + I * 10)) * 256 + inbuf(322 + I * 10)
            ErrItem = "DestID"
            RadioData.DMRPrefs.DestID(I) = inbuf(329 + I * 10) * 65536.0 + CLng(inbuf(330 + I * 10)) * 256 + inbuf(331 + I * 10)
            ErrItem = "DigitalPrimary"
            RadioData.DMRPrefs.DigitalPrimary(I) = inbuf(323 + I * 10) * 65536.0 + CLng(inbuf(324 + I * 10)) * 256 + inbuf(325 + I * 10)
            ErrItem = "DigitalSecondary"
            RadioData.DMRPrefs.DigitalSecondary(I) = inbuf(326 + I * 10) * 65536.0 + CLng(inbuf(327 + I * 10)) * 256 + inbuf(328 + I * 10)
            ErrItem = "RepeaterAddress"
            RadioData.DMRPrefs.RepeaterAddress(I) = inbuf(336 + I * 10) * 65536.0 + CLng(inbuf(337 + I * 10)) * 256 + inbuf(338 + I * 10)
            ErrItem = "DMR_Mode"
            RadioData.DMRPrefs.DMR_Mode(I) = inbuf(313)
            ErrItem = "SlotSelection"
            RadioData.DMRPrefs.SlotSelection(I) = IIf((RadioData.DMRPrefs.DMR_Mode(I) And 1) <> 0, 1, 0)
            ErrItem = "RepeaterMode"
            RadioData.DMRPrefs.RepeaterMode(I) = IIf((RadioData.DMRPrefs.DMR_Mode(I) And 128) <> 0, True, False)
            ErrItem = "TDMA_Mode"
            If DMR_TDMA Then
                RadioData.DMRPrefs.TDMA_Mode(I) = IIf((RadioData.DMRPrefs.DMR_Mode(I) And 64) <> 0, 1, 0)
            End If
        Next
        On Error GoTo 0
        Exit Function

DMRError:
        MsgBox("DMR Data Read Error!  " & ErrItem & " Error!", MsgBoxStyle.OkOnly, "DMR Data Read Error")
        InBuftoDMRData = False
        Resume Next
    End Function

    Public Sub Init_ID_table()
        Dim I As Integer
        RadioData.IDCodeTable.IDDelay = 300
        RadioData.IDCodeTable.IDDuration = 100
        For I = 0 To 14
            RadioData.IDCodeTable.IDCODE(I) = RadioData.IDCodeTableDef.IDCODE(I)
        Next
    End Sub

    Public Function RadioDataToOutbuf(ByRef crd As t_Radio, ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Short) As Boolean
        Dim BaseDate As Date
        Dim J As Short
        Dim I As Integer
        Dim Days As Integer
        Dim Index As Short
        RadioDataToOutbuf = True

        For I = 0 To 65536
            outBuf(I) = inbuf(I)
        Next

        outBuf(0) = 0
        If crd.UserPrefs.smode0 Then outBuf(0) = outBuf(0) Or 1
        If crd.UserPrefs.smode1 Then outBuf(0) = outBuf(0) Or 2
        If crd.UserPrefs.smode2 Then outBuf(0) = outBuf(0) Or 4
        If crd.UserPrefs.Paging Then outBuf(0) = outBuf(0) Or 8
        If crd.UserPrefs.ListenIn Then outBuf(0) = outBuf(0) Or 16
        If crd.UserPrefs.EXT12V Then outBuf(0) = outBuf(0) Or 32
        If crd.UserPrefs.AUTOTURNOFF Then outBuf(0) = outBuf(0) Or 64
        If crd.UserPrefs.CALLTONE Then outBuf(0) = outBuf(0) Or 128

        outBuf(1) = 0
        If crd.UserPrefs.CALLTONELevel Then outBuf(1) = outBuf(1) Or 1
        If crd.UserPrefs.RXBEEPENA Then outBuf(1) = outBuf(1) Or 2
        If crd.UserPrefs.TXBEEPENA Then outBuf(1) = outBuf(1) Or 4
        If crd.UserPrefs.BUSYCHANTXINH Then outBuf(1) = outBuf(1) Or 8
        If crd.UserPrefs.PTTPROGMDENA Then outBuf(1) = outBuf(1) Or 16
        If crd.UserPrefs.AGCMicGain Then outBuf(1) = outBuf(1) Or 32
        If crd.UserPrefs.PSEB Then outBuf(1) = outBuf(1) Or 64
        crd.UserPrefs.EFlag1 = outBuf(1)

        outBuf(8) = crd.UserPrefs.PWRSTRBOFFTIM
        outBuf(9) = crd.UserPrefs.RQX_ResetTime
        outBuf(11) = crd.UserPrefs.EETot
        outBuf(12) = crd.UserPrefs.RepeaterDelTime
        outBuf(210) = crd.UserPrefs.Retries
        outBuf(13) = crd.UserPrefs.ListenInTime
        outBuf(14) = crd.UserPrefs.ProgVol
        outBuf(15) = crd.UserPrefs.BeepVol
        outBuf(16) = crd.UserPrefs.FixedMicGain
        outBuf(17) = crd.UserPrefs.CALLTONEDuration

        For I = 0 To 9
            For Index = 0 To 9
                outBuf(32 + I * 10 + Index) = crd.ChanStruct(I, Index)
            Next
        Next

        Dim Addr, Base As Short
        Dim Temp As Integer

        If Not DMR_model Then
            outBuf(36) = outBuf(36) And &HCF
            Select Case crd.UserPrefs.InbandSignal
                Case 16
                    outBuf(36) = outBuf(36) Or 16
                Case 32
                    outBuf(36) = outBuf(36) Or 32
                Case 48
                    outBuf(36) = outBuf(36) Or 48
            End Select
        End If

        For I = 0 To 34
            If I + 1 <= Len(crd.UserPrefs.EECust) And Len(crd.UserPrefs.EECust) <> 0 Then
                outBuf(152 + I) = Asc(Mid(crd.UserPrefs.EECust, I + 1, 1))
            Else
                outBuf(152 + I) = 0
            End If
        Next

        outBuf(196) = Asc(Mid(crd.Hidden.FINGER & "   ", 1, 1))
        outBuf(197) = Asc(Mid(crd.Hidden.FINGER & "   ", 2, 1))
        outBuf(198) = Asc(Mid(crd.Hidden.FINGER & "   ", 3, 1))

        Temp = RadioData.UserPrefs.DtmfDel
        outBuf(861) = Temp
        Temp = RadioData.UserPrefs.DtmfOn
        outBuf(862) = Temp
        Temp = RadioData.UserPrefs.DtmfOff
        outBuf(863) = Temp

        If crd.UserPrefs.InbandSignal = 32 Or crd.UserPrefs.InbandSignal = 48 Then
            Base = 461
            For J = 0 To 0
                Addr = J * 25 + Base
                outBuf(Addr) = crd.ANIList(J).DTMF_NumDigits
                For Index = 0 To 6
                    outBuf(Addr + Index + 1) = crd.ANIList(J).DTMFData(Index)
                Next
                Temp = 0
                If crd.PQCinfo(J).AllCall Then Temp = 128
                If crd.PQCinfo(J).GroupCall Then Temp = Temp Or 32
                If crd.PQCinfo(J).MonTrip Then Temp = Temp Or 16
                If crd.PQCinfo(J).DecodeNoDeEmphsis Then Temp = Temp Or 8
                If crd.PQCinfo(J).Xpond Then Temp = Temp Or 4
                If crd.PQCinfo(J).Decod_w_Subtone Then Temp = Temp Or 2
                If crd.PQCinfo(J).RingTone Then Temp = Temp Or 1
                outBuf(Addr + 8) = Temp
                outBuf(Addr + 9) = crd.ANIList(J).DTMF_All_NumDigits
                For Index = 0 To 6
                    outBuf(Addr + Index + 10) = crd.ANIList(J).DTMF_All_Data(Index)
                Next
                outBuf(Addr + 17) = crd.ANIList(J).DTMF_Group_NumDigits
                For Index = 0 To 6
                    outBuf(Addr + Index + 18) = crd.ANIList(J).DTMF_Group_Data(Index)
                Next
            Next
            Base = 711
            For J = 0 To 0
                Addr = J * 25 + Base
                outBuf(Addr) = crd.ANIList(J).DTMF_Sec_NumDigits
                For Index = 0 To 6
                    outBuf(Addr + Index + 1) = crd.ANIList(J).DTMF_Sec_Data(Index)
                Next
                Temp = 0
                If crd.PQCinfo(J).RingToneEn Then Temp = Temp Or 1
                If crd.PQCinfo(J).Decod_w_SubtoneTurnOff Then Temp = Temp Or 2
                If crd.PQCinfo(J).TranspondTurnOff Then Temp = Temp Or 4
                outBuf(Addr + 8) = Temp
            Next
        ElseIf crd.UserPrefs.InbandSignal = 16 Then
            Base = 461
            For J = 0 To 0
                Addr = J * 25 + Base
                If crd.UserPrefs.Paging Or crd.UserPrefs.SMODE = 5 Or crd.UserPrefs.SMODE = 6 Or crd.UserPrefs.SMODE = 7 Then
                    outBuf(Addr + 0) = 2
                Else
                    outBuf(Addr + 0) = 0
                End If
                outBuf(Addr + 1) = crd.PQCinfo(J).DecodeTableNumber
                Temp = 0
                If crd.PQCinfo(J).AllCall Then Temp = 128
                If crd.PQCinfo(J).GroupCall Then Temp = Temp Or 32
                If crd.PQCinfo(J).MonTrip Then Temp = Temp Or 16
                If crd.PQCinfo(J).Xpond Then Temp = Temp Or 4
                If crd.PQCinfo(J).Decod_w_Subtone Then Temp = Temp Or 2
                If crd.PQCinfo(J).RingTone Then Temp = Temp Or 1
                outBuf(Addr + 8) = Temp
                outBuf(Addr + 2) = crd.PQCinfo(J).Tone1 \ 256
                outBuf(Addr + 3) = crd.PQCinfo(J).Tone1 Mod 256
                outBuf(Addr + 4) = crd.PQCinfo(J).Duration1
                outBuf(Addr + 5) = crd.PQCinfo(J).Tone2 \ 256
                outBuf(Addr + 6) = crd.PQCinfo(J).Tone2 Mod 256
                outBuf(Addr + 7) = crd.PQCinfo(J).Duration2
                outBuf(Addr + 9) = crd.PQCinfo(J).ToneAll \ 256
                outBuf(Addr + 10) = crd.PQCinfo(J).ToneAll Mod 256
                outBuf(Addr + 11) = crd.PQCinfo(J).DurationAll
            Next
            Base = 711
            For J = 0 To 0
                Addr = J * 9 + Base
                If crd.UserPrefs.ListenIn Or crd.UserPrefs.SMODE = 4 Or crd.UserPrefs.SMODE = 7 Then
                    outBuf(Addr + 0) = 2
                Else
                    outBuf(Addr + 0) = 0
                End If
                outBuf(Base + 1) = crd.PQCinfo(0).Sec_DecodeTableNumber
                outBuf(Addr + 2) = crd.PQCinfo(J).Sec_Tone1 \ 256
                outBuf(Addr + 3) = crd.PQCinfo(J).Sec_Tone1 Mod 256
                outBuf(Addr + 4) = crd.PQCinfo(J).Sec_Duration1
                outBuf(Addr + 5) = crd.PQCinfo(J).Sec_Tone2 \ 256
                outBuf(Addr + 6) = crd.PQCinfo(J).Sec_Tone2 Mod 256
                outBuf(Addr + 7) = crd.PQCinfo(J).Sec_Duration2
                Temp = 0
                If crd.PQCinfo(J).TranspondTurnOff Then Temp = Temp Or 4
                If crd.PQCinfo(J).Decod_w_SubtoneTurnOff Then Temp = Temp Or 2
                If crd.PQCinfo(J).RingToneEn Then Temp = Temp Or 1
                outBuf(Addr + 8) = Temp
            Next
        ElseIf NXDN_model Or DMR_model Then
            Base = 469
            For J = 0 To 0
                Addr = J * 25 + Base
                Temp = 0
                If crd.PQCinfo(J).AllCall Then Temp = 128
                If crd.PQCinfo(J).GroupCall Then Temp = Temp Or 32
                If crd.PQCinfo(J).Xpond Then Temp = Temp Or 4
                If crd.PQCinfo(J).RingTone Then Temp = Temp Or 1
                outBuf(Addr) = Temp
            Next
            Base = 719
            For J = 0 To 0
                Addr = J * 25 + Base
                Temp = 0
                If crd.PQCinfo(J).NXDN_Xpond Then Temp = 16
                If crd.PQCinfo(J).NXDN_RingTone Then Temp = Temp Or 8
                If crd.PQCinfo(J).TranspondTurnOff Then Temp = Temp Or 4
                If crd.PQCinfo(J).RingToneEn Then Temp = Temp Or 1
                outBuf(Addr) = Temp
            Next
        Else
            Base = 461
            For J = 0 To 0
                Addr = J * 25 + Base
                outBuf(Addr + 0) = 0
            Next
            Base = 711
            For J = 0 To 0
                Addr = J * 9 + Base
                outBuf(Addr + 0) = 0
            Next
        End If

        outBuf(800) = crd.IDCodeTable.IDDelay / 1000 * 32
        outBuf(801) = crd.IDCodeTable.IDDuration / 1000 * 32
        outBuf(720) = crd.ANIList(0).NumDigits
        For I = 0 To crd.ANIList(0).NumDigits
            outBuf(720 + I + 1) = crd.ANIList(0).ANIData(I)
        Next
        Base = 802
        For J = 0 To 14
            Addr = J * 2 + Base
            Temp = crd.IDCodeTable.IDCODE(J) * 10
            outBuf(Addr) = Temp \ 256
            outBuf(Addr + 1) = Temp Mod 256
        Next

        Base = 960
        For J = 0 To 8
            Addr = J * 7 + Base
            outBuf(Addr) = 0
            If crd.TwoToneTable(J).RingTone Then outBuf(Addr) = outBuf(Addr) + 1
            If crd.TwoToneTable(J).MonTrip Then outBuf(Addr) = outBuf(Addr) + 16
            If crd.TwoToneTable(J).Xpond Then outBuf(Addr) = outBuf(Addr) + 4
            Temp = 3000000 / crd.TwoToneTable(J).Tone1
            outBuf(Addr + 1) = Temp \ 256
            outBuf(Addr + 2) = Temp Mod 256
            outBuf(Addr + 3) = crd.TwoToneTable(J).Duration1
            Temp = 3000000 / crd.TwoToneTable(J).Tone2
            outBuf(Addr + 4) = Temp \ 256
            outBuf(Addr + 5) = Temp Mod 256
            outBuf(Addr + 6) = crd.TwoToneTable(J).Duration2
        Next

        Try
            BaseDate = FrmtBasedate()
            Days = CLng(Today.ToOADate()) - CLng(BaseDate.ToOADate())
            outBuf(199) = Fix(Days / 256) And &HFF
            outBuf(200) = Days And &HFF
            BaseDate = FrmtBasedate()
        Catch ex As Exception
        End Try

        For I = 1 To 9
            If I <= Len(crd.Hidden.Password) And Len(crd.Hidden.Password) <> 0 Then
                outBuf(187 + I - 1) = Asc(Mid(crd.Hidden.Password, I, 1))
            Else
                outBuf(187 + I - 1) = 255
            End If
        Next

        outBuf(10) = crd.UserPrefs.GateRelayDuration

        outBuf(209) = 0
        If crd.MessageData.VoiceAlertMessageEnabled Then outBuf(209) = outBuf(209) Or 1
        If crd.MessageData.GreetingMessageEnabled Then outBuf(209) = outBuf(209) Or 2
        If crd.MessageData.SensorOnMessageEnabled Then outBuf(209) = outBuf(209) Or 4
        If crd.MessageData.SensorOffMessageEnabled Then outBuf(209) = outBuf(209) Or 8
        If crd.MessageData.LowBatteryMessageEnabled Then outBuf(209) = outBuf(209) Or 16
        If crd.MessageData.PowerFailMessageEnabled Then outBuf(209) = outBuf(209) Or 32

        If NXDN_model Then
            NXDNDataToOutbuf(RadioData)
        End If
        If DMR_model Then
            DMRDataToOutbuf(RadioData)
        End If

        For I = 0 To 1023
            DestRadio.Buf(I) = outBuf(I)
        Next
        DestRadio.RadioType = str2num(CStr(RType)) Or 128
        DestRadio.ModelName = Name
        DestRadio.fwrev = Rev
        DestRadio.BufLen = 512
    End Function

    Public Function NXDNDataToOutbuf(ByVal RadioData As t_Radio) As Boolean
        Dim I As Integer
        NXDNDataToOutbuf = True
        outBuf(318) = 0
        outBuf(318) = outBuf(318) Or RadioData.NXDNPrefs.NXDN_CD_Mode
        outBuf(319) = (RadioData.NXDNPrefs.SUID + 32768) \ 256
        outBuf(320) = (RadioData.NXDNPrefs.SUID + 32768) Mod 256
        For I = 0 To 0
            outBuf(321 + I * 10) = hex2num(RadioData.NXDNPrefs.SQType(I) & RadioData.NXDNPrefs.CallType(I))
            outBuf(322 + I * 10) = RadioData.NXDNPrefs.RXRAN(I)
            outBuf(323 + I * 10) = RadioData.NXDNPrefs.TXRAN(I)
            outBuf(324 + I * 10) = (RadioData.NXDNPrefs.RXGroupVoice(I) + 32768) \ 256
            outBuf(325 + I * 10) = (RadioData.NXDNPrefs.RXGroupVoice(I) + 32768) Mod 256
            outBuf(326 + I * 10) = (RadioData.NXDNPrefs.DigitalPrimary(I) + 32768) \ 256
            outBuf(327 + I * 10) = (RadioData.NXDNPrefs.DigitalPrimary(I) + 32768) Mod 256
            outBuf(328 + I * 10) = (RadioData.NXDNPrefs.DigitalSecondary(I) + 32768) \ 256
            outBuf(329 + I * 10) = (RadioData.NXDNPrefs.DigitalSecondary(I) + 32768) Mod 256
            outBuf(330 + I * 10) = (RadioData.NXDNPrefs.DestID(I) + 32768) \ 256
            outBuf(331 + I * 10) = (RadioData.NXDNPrefs.DestID(I) + 32768) Mod 256
        Next
    End Function

    Public Function DMRDataToOutbuf(ByVal RadioData As t_Radio) As Boolean
        Dim I As Integer
        DMRDataToOutbuf = True
        Dim HexStr As String = formattedHexint(CInt(RadioData.DMRPrefs.SUID), 6)
        outBuf(314) = hex2num(Mid(HexStr, 1, 2))
        outBuf(315) = hex2num(Mid(HexStr, 3, 2))
        outBuf(316) = hex2num(Mid(HexStr, 5, 2))
        HexStr = formattedHexint(RadioData.DMRPrefs.HangTime, 4)
        outBuf(311) = hex2num(Mid(HexStr, 1, 2))
        outBuf(312) = hex2num(Mid(HexStr, 3, 2))
        For I = 0 To 0
            outBuf(317 + I * 10) = hex2num(RadioData.DMRPrefs.SQType(I) & RadioData.DMRPrefs.CallType(I))
            HexStr = formattedHexint(CInt(RadioData.DMRPrefs.RepeaterAddress(I)), 6)
            outBuf(336) = hex2num(Mid(HexStr, 1, 2))
            outBuf(337) = hex2num(Mid(HexStr, 3, 2))
            outBuf(338) = hex2num(Mid(HexStr, 5, 2))
            outBuf(318 + I * 10) = RadioData.DMRPrefs.RXColorCode(I)
            outBuf(319 + I * 10) = RadioData.DMRPrefs.TXColorCode(I)
            HexStr = formattedHexint(CInt(RadioData.DMRPrefs.RXGroupVoice(I)), 6)
            outBuf(320 + I * 10) = hex2num(Mid(HexStr, 1, 2))
            outBuf(321 + I * 10) = hex2num(Mid(HexStr, 3, 2))
            outBuf(322 + I * 10) = hex2num(Mid(HexStr, 5, 2))
            HexStr = formattedHexint(CInt(RadioData.DMRPrefs.DigitalPrimary(I)), 6)
            outBuf(323 + I * 10) = hex2num(Mid(HexStr, 1, 2))
            outBuf(324 + I * 10) = hex2num(Mid(HexStr, 3, 2))
            outBuf(325 + I * 10) = hex2num(Mid(HexStr, 5, 2))
            HexStr = formattedHexint(CInt(RadioData.DMRPrefs.DigitalSecondary(I)), 6)
            outBuf(326 + I * 10) = hex2num(Mid(HexStr, 1, 2))
            outBuf(327 + I * 10) = hex2num(Mid(HexStr, 3, 2))
            outBuf(328 + I * 10) = hex2num(Mid(HexStr, 5, 2))
            HexStr = formattedHexint(CInt(RadioData.DMRPrefs.DestID(I)), 6)
            outBuf(329 + I * 10) = hex2num(Mid(HexStr, 1, 2))
            outBuf(330 + I * 10) = hex2num(Mid(HexStr, 3, 2))
            outBuf(331 + I * 10) = hex2num(Mid(HexStr, 5, 2))
            outBuf(313) = 0
            If RadioData.DMRPrefs.SlotSelection(I) = 1 Then
                outBuf(313) = outBuf(313) Or 1
            End If
            If RadioData.DMRPrefs.RepeaterMode(I) Then
                outBuf(313) = outBuf(313) Or 128
            End If
            If DMR_TDMA AndAlso RadioData.DMRPrefs.TDMA_Mode(I) = 1 Then
                outBuf(313) = outBuf(313) Or 64
            End If
        Next
    End Function

    'Builds the base date 12/31/79 in the order of the current short date pattern
    Public Function FrmtBasedate() As String
        Dim Result, Pattern As String
        Dim Remaining, Part As String
        Pattern = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
        Result = ""
        Remaining = Pattern
        Part = UCase(Left(Remaining, InStr(Pattern, "/") - 1))
        If InStr(Part, "M") > 0 Then
            Result = "12/"
        ElseIf InStr(Part, "D") > 0 Then
            Result = "31/"
        Else
            Result = "79/"
        End If
        Remaining = Mid(Remaining, InStr(Remaining, "/") + 1)
        Part = UCase(Left(Remaining, InStr(Remaining, "/") - 1))
        If InStr(Part, "M") > 0 Then
            Result &= "12/"
        ElseIf InStr(Part, "D") > 0 Then
            Result &= "31/"
        Else
            Result &= "79/"
        End If
        Part = UCase(Mid(Remaining, InStr(Remaining, "/") + 1))
        If InStr(Part, "M") > 0 Then
            Result &= "12"
        ElseIf InStr(Part, "D") > 0 Then
            Result &= "31"
        Else
            Result &= "79"
        End If
        Return Result
    End Function
#End Region


#Region "Serial Communications"

    '************************************************************************************************************************
    'Purpose:   Sends a character to the serial interface and returns up to Count *number of characters to the call routine
    'Input:     Out     - a string sent to the serial port
    '           count   - defines maximum number of expected characters back, default is 2 characters
    '           waittime- is a nuumber in seconds to wait for a response defaulted to 1 second
    '           Rsp     - a passed parameter that returns the characters to the caller
    'Output:    Rsp     - a passed parameter that returns the characters to the caller
    '************************************************************************************************************************
    Function SendChar(ByVal [Out] As String, Optional count As Integer = 2, Optional ByVal waittime As Integer = 1, Optional ByRef Rsp As String = "") As Boolean
        Dim bytesToRead As Integer
        Dim InBuffer() As Byte
        Dim i As Integer
        Dim result As Boolean = True
        Dim stime As Double
        Dim currtime As Double
        Dim Asize As Short = 1 ' defined size of the in buffer

        On Error GoTo TRYAGAIN

        Echo = ""

        frmMain.Cursor = Cursors.WaitCursor

        If frmMain.SerialPort1.IsOpen Then
            ' do nothing
        Else
            If Not SetSerialPort() Then
                Return False
            End If
        End If

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()

        frmMain.SerialPort1.Write([Out])
        stime = DateAndTime.Timer
        Do
            bytesToRead = frmMain.SerialPort1.BytesToRead
            currtime = DateAndTime.Timer
        Loop Until bytesToRead >= count Or currtime > stime + waittime

        bytesToRead = frmMain.SerialPort1.BytesToRead
        If bytesToRead = 0 And count <> 0 Then Return result

        ReDim InBuffer(bytesToRead)
        ReDim ByteBuffer2(bytesToRead)
        frmMain.SerialPort1.Read(InBuffer, 0, bytesToRead)
        ByteBuffer2 = InBuffer

        If bytesToRead < count Then Return result

        Echo = Chr(InBuffer(0))
        For i = 1 To count - 1
            Echo = Echo & Chr(InBuffer(i))
        Next
        Rsp = Echo
        Return result
TRYAGAIN:
        SetSerialPort()
        Return result
    End Function

    Sub SendCharAudio(ByVal [Out] As String, Optional count As Integer = 2, Optional ByVal waittime As Integer = 1, Optional ByRef Rsp As String = "")
        Dim bytesToRead As Integer
        Dim InBuffer() As Byte
        Dim i As Integer
        Dim stime As Double
        Dim currtime As Double
        Dim Asize As Short = 1 '  defined size of the in buffer
        Dim byte_found As Integer = 0
        Dim percent As Integer


        On Error GoTo 0

        Echo = ""

        frmMain.Cursor = Cursors.WaitCursor

        If frmMain.SerialPort1.IsOpen Then
            ' do nothing
        Else
            SetSerialPort()
        End If

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        frmMain.SerialPort1.Write([Out])
        Application.DoEvents()

        stime = DateAndTime.Timer
        Do
            bytesToRead = frmMain.SerialPort1.BytesToRead
            currtime = DateAndTime.Timer
            If bytesToRead = 0 Then
                ' do noting 
            Else
                ReDim InBuffer(bytesToRead)
                frmMain.SerialPort1.Read(InBuffer, 0, bytesToRead)
                byte_found = byte_found + bytesToRead
                percent = (byte_found / count) * 100
                If percent > 100 Then
                    percent = 100
                End If
                If _diaDotSndSave Then
                    diaDotSndSave.ProgressBar1.Value = Int(percent)
                    diaDotSndSave.ProgressBar1.Refresh()

                Else
                    frmMessages.ProgressBar1.Value = Int(percent)
                    frmMessages.ProgressBar1.Refresh()
                End If
                ' Append array
                ReDim Preserve ByteBuffer2(byte_found)
                Array.Copy(InBuffer, 0, ByteBuffer2, byte_found - bytesToRead, bytesToRead)
            End If
        Loop Until byte_found >= count Or currtime > stime + waittime
        AUD_Dnld_Time = currtime - stime

        If byte_found = 0 And count <> 0 Then
        ElseIf (byte_found >= count) Then
            Exit Sub
        End If
        Echo = ""
        For i = 2 To ByteBuffer2.Length - 1
            Echo = Echo & Chr(ByteBuffer2(i))
        Next
        Rsp = Echo
    End Sub
    Sub ProgramAudio(ByVal [Out] As String, Optional count As Integer = 2, Optional ByVal waittime As Integer = 1, Optional ByRef Rsp As String = "")
        Dim bytesToRead As Integer
        Dim InBuffer() As Byte
        Dim stime As Double
        Dim currtime As Double
        Dim Asize As Short = 1 '  defined size of the in buffer
        Dim byte_found As Integer = 0

        On Error GoTo 0

        Echo = ""

        frmMain.Cursor = Cursors.WaitCursor

        If frmMain.SerialPort1.IsOpen Then
            ' do nothing
        Else
            SetSerialPort()
        End If

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        frmMain.SerialPort1.Write([Out])
        Application.DoEvents()

        stime = DateAndTime.Timer
        Do
            bytesToRead = frmMain.SerialPort1.BytesToRead
            currtime = DateAndTime.Timer
            If bytesToRead = 0 Then
                ' do noting 
            Else
                ReDim InBuffer(bytesToRead)
                frmMain.SerialPort1.Read(InBuffer, 0, bytesToRead)
                byte_found = byte_found + bytesToRead
                ' Append array
                ReDim Preserve ByteBuffer2(byte_found)
                Array.Copy(InBuffer, 0, ByteBuffer2, byte_found - bytesToRead, bytesToRead)
            End If
        Loop Until bytesToRead >= count Or currtime > stime + waittime

    End Sub
    ' Output for flashing firmware

    Sub SendCharFlash(ByVal [Out] As String, Optional count As Integer = 2, Optional ByVal waittime As Integer = 1, Optional ByRef Rsp As String = "", Optional ByVal ChkCHR As String = "1")
        Dim bytesToRead As Integer
        Dim InBuffer(2) As Byte
        Dim i As Integer
        Dim stime As Double
        Dim currtime As Double
        Dim Asize As Short = 1 '  defined size of the in buffer
        ' ChkCHR only used for boot mode
        On Error GoTo TRYAGAIN

        Echo = ""

        frmMain.Cursor = Cursors.WaitCursor

        If frmMain.SerialPort1.IsOpen Then
            ' do nothing
        Else
            SetSerialPort()
        End If

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        frmMain.SerialPort1.Write([Out])

        stime = DateAndTime.Timer
        Do
            bytesToRead = frmMain.SerialPort1.BytesToRead
            ReDim InBuffer(bytesToRead)
            frmMain.SerialPort1.Read(InBuffer, 0, bytesToRead)
            Echo = Chr(InBuffer(0))
            For i = 1 To bytesToRead
                Echo = Echo & Chr(InBuffer(i))
            Next
            currtime = DateAndTime.Timer

        Loop Until InStr(Echo, ChkCHR) <> 0 Or currtime > stime + waittime

        Rsp = Echo
        Exit Sub
TRYAGAIN:
        SetSerialPort()
        Exit Sub
    End Sub

#End Region

#Region "Two ping Read not used"
    Private Sub rblock(ByRef faddr As Integer, ByRef fbuf() As Byte)
        Dim Addr_Hi As Byte
        Dim Addr_Lo As Byte
        Dim I As Byte
        Addr_Hi = faddr \ 256
        Addr_Lo = faddr Mod 256

        'Used to read 32 byte blocks Control prepends error checking to prevent mishaps

        SendCmd("J" + Chr(Addr_Hi), Echo)
        If "J" + Chr(Addr_Hi) <> Echo Then
            MsgBox("Bad response to command")
            For I = 0 To 31
                fbuf(I) = 0
            Next
            Exit Sub
        End If

        SendChar(Chr(Addr_Lo), 3)
        Sleep(15)
        If Mid(Echo, 1, 2) <> Chr(Addr_Lo) + Chr(Addr_Lo) Then
            MsgBox("Bad response to command")
            For I = 0 To 31
                fbuf(I) = 0
            Next
            Exit Sub
        End If
        fbuf(0) = Asc(Mid(Echo, 3, 1))

        For I = 1 To 31 Step 2
            SendChar(Chr(&H1A), 4)
            Sleep(15)
            fbuf(I) = Asc(Mid(Echo, 3, 1))
            fbuf(I + 1) = Asc(Mid(Echo, 4, 1))
        Next
    End Sub

#End Region

#Region "These take the actual com port and puts the radio in the correct modes"
    '************************************************************************************************************************
    'Purpose:   Puts the radio on the correct command mode
    'Input:     Cmd     - mode command to put the radio in correct mode
    '           Echo    - reponse to determine if mode was achieved
    'Output:    Echo    - reponse to determine if mode was achieved
    '************************************************************************************************************************
    Public Sub SendCmd(ByRef Cmd As String, ByRef Echo As String)
        Dim I As Short, Char1 As String, Char2 As String, Chars As String
        Dim Leng As Short
        Dim StartTimer As Single

        Chars = ""
        Leng = Len(Cmd)
        StartTimer = DateAndTime.Timer
        I = 1
        Do
            Char1 = Mid(Cmd, I, 1)
            Char2 = Char1 & Char1
            Call SendChar(Char1, 2, 1, Echo)
            Sleep(20)
            If Left(Echo, 2) = Char2 Then
                Chars = Chars & Left(Char2, 1)
                I = I + 1
            Else
                Sleep(50) ' Added delay so if SendChar worked properly 
            End If
        Loop Until I > Leng Or DateAndTime.Timer >= StartTimer + 4
        Echo = Chars
    End Sub

#End Region

#Region "Statusbar Codges"

    Public Sub UpdateStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)
        frmMain.pnlStatus.Visible = True
        frmMain.pnlStatus.BringToFront()

        If inTxt <> "" Then
            frmMain.LabelStatus.Text = inTxt
        End If
        If inTxt2 <> "" Then
            frmMain.LabelStatus2.Text = inTxt2
        End If
        frmMain.Refresh()
    End Sub

    Public Sub SetStatusBar()
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        frmMain.Refresh()
    End Sub

    Public Sub ResetStatusBar()
        frmMain.pnlStatus.Visible = False
        frmMain.ProgressBar1.Visible = False
        frmMain.ProgressBar1.Value = 0
        frmMain.ProgressBar1.Maximum = 100
    End Sub
    Public Sub HideStatusBar()
        frmMain.ProgressBar1.Visible = False
        frmMain.ProgressBar1.Value = 0
        frmMain.Refresh()
    End Sub

    Public Sub UpdateMessageStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)
        frmMessages.pnlStatus2.Visible = True
        frmMessages.pnlStatus2.BringToFront()
        frmMessages.LabelStatus2.Text = inTxt2
        frmMessages.LabelStatus.Text = inTxt
        frmMessages.Refresh()
    End Sub

    Public Sub SetMessageStatusBar()
        frmMessages.ProgressBar1.Visible = True
        frmMessages.ProgressBar1.Value = 0
        frmMessages.Refresh()
    End Sub
#End Region

    Function digitalBoardOK() As Short
        Dim status As Short
        Dim temp As String

        temp = "*03" & formattedHexint(31, 4)
        SendCommandToRadio(temp, 8, Echo, 6)
        temp = Mid(Echo, 4, 2)
        status = hex2decimal(temp)
        Return status
    End Function

End Module
