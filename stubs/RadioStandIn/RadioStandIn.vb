' Radio stand-in: plays a two-way radio on the far end of the USB serial cable, for trying and
' testing the program without one. It opens the radio's end of a pseudo-terminal pair (socat
' makes it; the program opens the other end as COM<n>), lists its cable in the WMI stand-in's
' device list while it runs, keeps a memory image built for the model it is started as, and
' answers the commands the program's Comm code sends as that code expects.
'
'   mono RadioStandIn.exe <radio end> <n of COM<n>> <model, as in the Model list> [--password P]
'                         [--corrupt] [--bad-board]
'
' --corrupt starts it in its boot loader, as a radio whose firmware is corrupt ("!!" to a ping);
' --bad-board starts its digital board in the board's boot loader (status 1 at address 31).

Module RadioStandIn
    Private port As UnixStream
    Private cable As String
    Private ReadOnly image(1023) As Byte
    Private radio As RadioListItemType
    Private command As String            ' what followed "*" while a command is incomplete
    Private writeAt As Integer = -1      ' the next address written in write mode ("*02aaaa")
    Private highNibble As Integer = -1
    Private adjusting As Boolean         ' taking live alignment values ("*13", "*16", ...)
    ' The voice message flash: messages 1 to 6 one after another; message 0 is all of them.
    Private ReadOnly flash(524287) As Byte
    Private ReadOnly slotAt As Integer() = {0, 0, 65536, 262144, 327680, 393216, 458752}
    Private ReadOnly slotLength As Integer() = {524288, 65536, 196608, 65536, 65536, 65536, 65536}
    Private audioAt As Integer = -1, audioEnd As Integer, audioSlot As Integer
    Private recording As Integer = -1    ' the message being recorded (from the microphone or a .wav)
    Private recordStart As Date
    Private fromMicrophone As Boolean
    Private revision As String           ' what "*06" reports
    ' The radio's boot loader ("*04" resets into it): records "2" (write 1024 bytes), "3" (erase
    ' 1024 bytes), "4" (check the application), "7" (memory map and model), "9" (run it).
    Private boot As Boolean
    Private record As String
    Private ReadOnly program(262143) As Byte   ' application flash; a CY8C6's lies at &H10000000
    Private blank As Byte                      ' erased flash: &HFF, or 0 on a CY8C6
    Private comLink As String
    ' The digital board's boot loader ("*64"): 4 bytes (3 and an address), then a page of 3-byte
    ' words; "9" leaves it.
    Private boardPage As List(Of Byte)
    Private ReadOnly board As New Dictionary(Of Integer, Byte())

    Sub Main(ByVal args() As String)
        Dim password = If(Array.IndexOf(args, "--password") > 0, args(Array.IndexOf(args, "--password") + 1), "")
        LoadRadioList()
        radio = RadioList.Where(Function(r) r.Name IsNot Nothing AndAlso RTrim(r.Name) = args(2)).OrderByDescending(Function(r) r.fwrev).First()
        BuildImage(password)
        revision = Format(Math.Round((radio.fwrev - Int(radio.fwrev)) * 100), "00")
        blank = If(radio.ProcType = ProcessorType.CY8C6, 0, &HFF)
        For i = 0 To program.Length - 1 : program(i) = blank : Next
        boot = Array.IndexOf(args, "--corrupt") > 0
        If radio.NXDN OrElse radio.DMR Then image(31) = If(Array.IndexOf(args, "--bad-board") > 0, 1, 2)
        comLink = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(args(0))), "COM" & args(1))
        ' The radio's end of the line passes bytes as they are, and echoes nothing by itself.
        Process.Start("stty", "-F " & args(0) & " raw -echo").WaitForExit()
        Dim fd = Syscall.open(args(0), OpenFlags.O_RDWR)
        port = New UnixStream(fd)
        ' What was sent before this radio came is not for it.
        Do While Syscall.poll({New Pollfd With {.fd = fd, .events = PollEvents.POLLIN}}, 1, 0) > 0
            port.ReadByte()
        Loop
        ' The stop signals are caught before the cable is listed, so a stop always takes it away.
        Dim stops = {New UnixSignal(Signum.SIGTERM), New UnixSignal(Signum.SIGINT)}
        cable = "USB\VID_0425&PID_041C\RQX" & args(1) & " USB Serial Port (COM" & args(1) & ")"
        PlugCable(True)
        Dim stopper As New Threading.Thread(Sub()
                                                UnixSignal.WaitAny(stops)
                                                Unplug()
                                            End Sub)
        stopper.IsBackground = True
        stopper.Start()
        Console.WriteLine("radio " & args(2) & " on COM" & args(1))
        Do
            Dim b = port.ReadByte()
            If b < 0 Then Exit Do
            If audioAt >= 0 Then
                TakeAudio(CByte(b))
            ElseIf boardPage IsNot Nothing Then
                BoardLoader(CByte(b))
            ElseIf boot Then
                BootLoader(ChrW(b))
            Else
                Answer(ChrW(b))
            End If
        Loop
        Unplug()
    End Sub

    ' Plugs the cable in: its COM port comes (back from COM<n>.unplugged, where a stand-in on
    ' this end set it aside), then its line in the WMI stand-in's device list. Or pulls it: the
    ' COM port is set aside, then the line goes.
    Private Sub PlugCable(ByVal plugged As Boolean)
        Dim devices = Environment.GetEnvironmentVariable("RQX_USB_DEVICES")
        If plugged Then
            If Not New UnixSymbolicLinkInfo(comLink).Exists Then Syscall.rename(comLink & ".unplugged", comLink)
            File.AppendAllText(devices, cable & vbLf)
        Else
            Syscall.rename(comLink, comLink & ".unplugged")
            File.WriteAllLines(devices, File.ReadAllLines(devices).Where(Function(l) l <> cable))
        End If
    End Sub

    ' Pulls the cable and stops.
    Private Sub Unplug()
        PlugCable(False)
        Environment.Exit(0)
    End Sub

    ' The image a new radio of the model holds: plain factory settings, its identity, band and
    ' alignment, laid out as InBuftoRadioData and ParseAlignmentInBuf read them.
    Private Sub BuildImage(ByVal password As String)
        Dim vhf = radio.Band = 1
        Dim code = Function(mhz As Double) CInt(mhz * If(vhf, 400, 160)) - 47616
        Dim put16 = Sub(at As Integer, value As Integer)
                        image(at) = value >> 8 : image(at + 1) = value And 255
                    End Sub
        Dim settings = {64, 30, 5, 60, 32, 30, 128, 128, 10, 32}  ' bytes 8 to 17
        For i = 8 To 17 : image(i) = settings(i - 8) : Next
        put16(32, code(If(vhf, 151.055, 462.15))) : put16(34, code(If(vhf, 151.055, 462.15)))
        image(40) = &H20
        For i = 0 To 8
            image(187 + i) = If(i < password.Length, AscW(password(i)), 255)
        Next
        image(196) = 32 : image(197) = 32 : image(198) = 32
        image(210) = 3
        If radio.NXDN Then
            put16(319, &H8001) : image(321) = 2
            For Each at In {324, 326, 328, 330} : put16(at, &H8000) : Next
        End If
        image(800) = 10 : image(801) = 3
        For i = 832 To 895 : image(i) = 128 : Next
        image(896) = radio.ModelInfo
        Encoding.ASCII.GetBytes("FCC1234SIM0000001").CopyTo(image, 900)
        put16(917, code(If(vhf, 150, 450))) : put16(919, code(If(vhf, 174, 470))) : put16(921, code(If(vhf, 162, 460)))
        image(923) = 26 : image(924) = 50
        Dim tones = {330.5, 569.1, 349, 600.9, 368.5, 634.5, 389, 669.9, 410.8, 707.3, 433.7, 746.8, 457.9, 788.5, 483.5, 832.5, 510.5, 879}
        For j = 0 To 8
            image(960 + j * 7) = 5
            put16(961 + j * 7, CInt(3000000 / tones(2 * j))) : image(963 + j * 7) = 32
            put16(964 + j * 7, CInt(3000000 / tones(2 * j + 1))) : image(966 + j * 7) = 32
        Next
    End Sub

    Private Sub Send(ByVal reply As String)
        Dim bytes = reply.Select(Function(c) CByte(AscW(c))).ToArray()
        SyncLock port
            port.Write(bytes, 0, bytes.Length)
            port.Flush()
        End SyncLock
    End Sub

    ' Audio of a .snd file ("*96n"): stored as it comes, a "K" for every 16 bytes.
    Private Sub TakeAudio(ByVal b As Byte)
        flash(audioAt) = b
        audioAt += 1
        If (audioAt - slotAt(audioSlot)) Mod 16 = 0 Then Send("K")
        If audioAt = audioEnd Then
            audioAt = -1
            Recorded(audioSlot)
        End If
    End Sub

    ' Marks a message recorded (message 0: all six), as the radio's recorded flags show it.
    Private Sub Recorded(ByVal slot As Integer)
        image(208) = image(208) Or If(slot = 0, &H3F, 1 << (slot - 1))
    End Sub

    ' Ends a recording: the message holds what was recorded while it ran.
    Private Sub StopRecording(ByVal keep As Boolean)
        Dim slot = recording
        recording = -1
        If slot < 0 OrElse Not keep Then Return
        Dim length = Math.Min(slotLength(slot), CInt((Date.Now - recordStart).TotalSeconds * 16384))
        For i = 0 To slotLength(slot) - 1
            flash(slotAt(slot) + i) = If(i < length, 128, 255)
        Next
        Recorded(slot)
    End Sub

    ' Every character is echoed twice, as the program's SendChar and SendCmd expect, but for the
    ' one that completes a command, which gets the command's answer.
    Private Sub Answer(ByVal c As Char)
        If command IsNot Nothing Then
            command &= c
            Dim reply = Complete(command)
            If reply Is Nothing Then
                Send(c & c)
            Else
                command = Nothing
                Send(reply)
            End If
            Return
        End If
        If c = "0"c AndAlso recording >= 0 Then
            ' The program ends a .wav recording, or cancels one from the microphone, with "0".
            StopRecording(Not fromMicrophone)
            Send("00")
            Return
        End If
        Select Case c
            Case "*"c
                command = ""
                writeAt = -1
                adjusting = False
            Case vbCr(0), vbLf(0)
                writeAt = -1
                adjusting = False
                If c = vbCr Then Send(vbCr & vbCr)
                c = vbLf(0)
            Case Else
                If adjusting AndAlso Uri.IsHexDigit(c) Then
                    ' A live value goes to the transmitter as it comes, and is not stored.
                    If highNibble < 0 Then
                        highNibble = Convert.ToInt32(c.ToString(), 16)
                    Else
                        Send(c & c & (highNibble * 16 + Convert.ToInt32(c.ToString(), 16)).ToString("X2") & vbCrLf)
                        highNibble = -1
                        Return
                    End If
                ElseIf writeAt >= 0 AndAlso Uri.IsHexDigit(c) Then
                    If highNibble < 0 Then
                        highNibble = Convert.ToInt32(c.ToString(), 16)
                    Else
                        image(writeAt) = highNibble * 16 + Convert.ToInt32(c.ToString(), 16)
                        writeAt = (writeAt + 1) Mod image.Length
                        highNibble = -1
                    End If
                End If
        End Select
        Send(c & c)
    End Sub

    ' The answer to a command once its last character is in ("*" and two digits, then its
    ' arguments), or Nothing while more is to come.
    Private Function Complete(ByVal cmd As String) As String
        Dim last = cmd(cmd.Length - 1), echo = last & last
        If cmd.Length < 2 Then Return Nothing
        Select Case cmd.Substring(0, 2)
            Case "00" ' leave programming mode
                Return echo & "RESET " & vbCrLf
            Case "02" ' write from an address
                If cmd.Length < 6 Then Return Nothing
                writeAt = Convert.ToInt32(cmd.Substring(2, 4), 16) Mod image.Length
                highNibble = -1
                Return echo
            Case "03" ' read two bytes at an address
                If cmd.Length < 6 Then Return Nothing
                Dim at = Convert.ToInt32(cmd.Substring(2, 4), 16) Mod image.Length
                Return echo & ":" & image(at).ToString("X2") & image((at + 1) Mod image.Length).ToString("X2") & vbCrLf
            Case "04" ' reset into the boot loader: the USB serial port goes and comes back
                boot = True
                Threading.Tasks.Task.Run(AddressOf Reset)
                Return echo
            Case "06" ' firmware revision
                Return echo & revision & vbCrLf
            Case "07" ' memory map number and model
                Return echo & MemoryMap() & vbCrLf
            Case "64" ' the digital board's boot loader, answered once
                boardPage = New List(Of Byte)
                Return last
            Case "08" ' the whole memory image and its checksum
                Dim sum = image.Sum(Function(b) CInt(b)) Mod 256
                Return echo & New String(image.Select(Function(b) ChrW(b)).ToArray()) & ChrW(sum) & vbCrLf
            Case "67" ' digital board firmware revision
                Return echo & If(RevisionIn(board.OrderBy(Function(p) p.Key).SelectMany(Function(p) p.Value).ToArray()), "01") & vbCrLf
            Case "77" ' tune a channel
                If cmd.Length < 4 Then Return Nothing
                Return echo & vbCrLf
            Case "60" ' record a message: "*601n" from the microphone, "*600n" from a .wav
                If cmd.Length < 4 Then Return Nothing
                recording = Val(cmd(3))
                recordStart = Date.Now
                fromMicrophone = cmd(2) = "1"c
                Dim slot = recording
                Threading.Tasks.Task.Run(Sub()
                                             If fromMicrophone Then
                                                 ' The message's whole length, then the Program button on the board ends it.
                                                 Threading.Thread.Sleep((slotLength(slot) \ 16384) * 1000)
                                                 If recording <> slot Then Return
                                                 StopRecording(True)
                                                 Send("0")
                                             Else
                                                 Threading.Thread.Sleep(100)
                                                 Send("R") ' ready: the .wav may play
                                             End If
                                         End Sub)
                Return echo
            Case "61" ' play a message
                If cmd.Length < 3 Then Return Nothing
                Return echo
            Case "96" ' program a message from a .snd file: its audio follows
                If cmd.Length < 3 Then Return Nothing
                audioSlot = Val(cmd(2))
                audioAt = slotAt(audioSlot)
                audioEnd = audioAt + slotLength(audioSlot)
                Return echo
            Case "97" ' read a message out, for a .snd file
                If cmd.Length < 3 Then Return Nothing
                Dim slot = CInt(Val(cmd(2)))
                Dim audio = New ArraySegment(Of Byte)(flash, slotAt(slot), slotLength(slot))
                Return echo & New String(audio.Select(Function(b) ChrW(b)).ToArray()) & ChrW(audio.Sum(Function(b) CInt(b)) Mod 256) & vbCrLf
            Case "13", "14", "16", "17", "53", "66", "68" ' transmit for an alignment step
                adjusting = True
                highNibble = -1
                Return echo & "OK" & vbCrLf
            Case "82" ' modulation on or off
                If cmd.Length < 6 Then Return Nothing
                Return echo & vbCrLf
            Case "91" ' transmitter on or off
                If cmd.Length < 3 Then Return Nothing
                Return echo & vbCr
            Case Else
                Return echo
        End Select
    End Function

    Private Function MemoryMap() As String
        Return If(radio.RadioType = 43, "0B", radio.RadioType.ToString("00")) & radio.ModelInfo.ToString("X2")
    End Function

    ' A reset: the radio's USB serial port is gone for a moment (its device and COM port), then
    ' comes back with the boot loader answering.
    Private Sub Reset()
        Threading.Thread.Sleep(300)
        PlugCable(False)
        Threading.Thread.Sleep(1500)
        PlugCable(True)
    End Sub

    Private Sub BootLoader(ByVal c As Char)
        Const accepted = "1" & vbCrLf & "OK" & vbCrLf, refused = "0" & vbCrLf & "ER" & vbCrLf
        If record Is Nothing Then
            Select Case c
                Case "2"c, "3"c
                    record = c
                Case "4"c
                    Send(If(ApplicationWhole(), accepted, refused))
                Case "7"c
                    Send("7" & MemoryMap() & vbCrLf)
                Case "9"c
                    Send("9")
                    boot = Not ApplicationWhole()
                    If Not boot Then revision = If(RevisionIn(program), revision)
                Case Else
                    Send("!!")
            End Select
            Return
        End If
        record &= c
        If record.Length = If(record(0) = "2"c, 1 + 6 + 2048 + 8, 1 + 6 + 8) Then
            Send(If(TakeRecord(record), accepted, refused))
            record = Nothing
        ElseIf record.Length Mod 16 = 0 Then
            Send("P" & vbCrLf & ">")
        End If
    End Sub

    ' A record: its type, the address's upper 24 bits, for "2" 1024 bytes in hex, and the CRC-32
    ' of all that text.
    Private Function TakeRecord(ByVal text As String) As Boolean
        Dim body = Encoding.ASCII.GetBytes(text.Substring(0, text.Length - 8))
        If Crc32(body, 0, body.Length).ToString("X8") <> text.Substring(text.Length - 8) Then Return False
        Dim at = (Convert.ToInt32(text.Substring(1, 6), 16) << 8) And &HFFFFFFF
        If at + 1024 > program.Length Then Return False
        For i = 0 To 1023
            program(at + i) = If(text(0) = "2"c, Convert.ToByte(text.Substring(7 + 2 * i, 2), 16), blank)
        Next
        Return True
    End Function

    ' The application is whole when its last 16 bytes hold its start address, a CRC-32 value and
    ' the bytes that make the CRC-32 from that start to its last byte come out at that value.
    Private Function ApplicationWhole() As Boolean
        Dim last = Array.FindLastIndex(program, Function(b) b <> blank)
        If last < 15 Then Return False
        Dim word = Function(at As Integer) CUInt(program(at)) << 24 Or CUInt(program(at + 1)) << 16 Or CUInt(program(at + 2)) << 8 Or program(at + 3)
        Dim start = word(last - 15)
        Return start <= last AndAlso Crc32(program, start, last - start + 1) = word(last - 11)
    End Function

    Private Function Crc32(ByVal bytes As Byte(), ByVal start As Integer, ByVal count As Integer) As UInteger
        Dim crc = &HFFFFFFFFUI
        For i = start To start + count - 1
            crc = crc Xor bytes(i)
            For bit = 1 To 8
                crc = If((crc And 1) = 1, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
            Next
        Next
        Return Not crc
    End Function

    ' The revision a firmware image carries: the two digits after "FWREV", if it has them.
    Private Function RevisionIn(ByVal flash As Byte()) As String
        Dim text = Encoding.ASCII.GetString(flash)
        Dim at = text.IndexOf("FWREV")
        Return If(at < 0 OrElse at + 7 > text.Length, Nothing, text.Substring(at + 5, 2))
    End Function

    ' The digital board takes a page (an NXDN board 512 words, a DMR board 1024) and answers with
    ' its address and first words read back, then the 16-bit sum of address and page.
    Private Sub BoardLoader(ByVal b As Byte)
        If boardPage.Count = 0 AndAlso b = AscW("9"c) Then
            Send("9")
            boardPage = Nothing
            image(31) = 2
            Return
        End If
        boardPage.Add(b)
        Dim pageLength = If(radio.NXDN, 1536, 3072)
        If boardPage.Count < 4 + pageLength Then Return
        Dim at = CInt(boardPage(1)) << 16 Or CInt(boardPage(2)) << 8 Or boardPage(3)
        board(at) = boardPage.Skip(4).ToArray()
        Dim sum = (at + board(at).Sum(Function(x) CInt(x))) And &HFFFF
        Dim reply = boardPage.Take(4).Concat(board(at).Take(If(radio.NXDN, 93, 189))).Concat({CByte(sum >> 8), CByte(sum And 255)})
        Send(New String(reply.Select(Function(x) ChrW(x)).ToArray()))
        boardPage.Clear()
    End Sub
End Module
