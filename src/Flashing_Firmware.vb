Module Flashing_Firmware
    Public crc32Table(0 To 256) As Double
    Public sData As String
    Public buffer As String
    Public crc32Result As Double
    Public address As Integer
    Public Srec_image(&H40000) As Byte
    Public Start_of_App As Integer = &H8000
    Public u32wantedcrc As String = "00000001"
    Public SerialPort1_Write_Length As Integer
    Public LastRecord As Integer
    Public print_debug As Boolean
    Public gf As UInt32 = &HDB710641UI
    Public r As UInt32
    Public OutFilename As String
    Public Filename As String
    Public WriteDMRFirstPage As Boolean
    Public FirstAddress As Integer

    Public Function Process_srec(ByRef fwName As String) As Boolean
        Dim i As Integer
        Dim AddressVal As Integer
        Dim record_len As Integer
        Dim my_data As Byte
        Dim StartAddress As Integer
        Dim Count As Integer
        Dim temp As Integer 'From hex2num
        Dim Rcomment, Rname, Rver, Rdate As String 'from readsrec
        Dim open_FWFilediag As New OpenFileDialog
        Dim Success As Boolean = False
        Dim Nibble As String
        Dim EachNibble As Integer
        Dim recordchecksum, buffvalue As Integer
        Dim Diskin As IO.StreamReader

        'New buffer, create file
        Dim NumRecords As Integer
        Dim SRecContainer As String

        UpdateStatusBarText("Updating firmware", "Programming firmware...")
        For i = 0 To &H1FFFF
            Srec_image(i) = &HFF
        Next i
        LastRecord = 0
        my_data = 0
        Count = 0

        OutFilename = Left(fwName, InStrRev(fwName, ".") - 1)

        Diskin = My.Computer.FileSystem.OpenTextFileReader(fwName)
        SRecContainer = Diskin.ReadLine()
        SRecContainer = Diskin.ReadLine()
        NumRecords = 1

        While Not (Diskin.EndOfStream)
            SRecContainer = Diskin.ReadLine()
            If LastRecord < &HFFFFC Then
                NumRecords = NumRecords + 1

                Count = 0
                ' Each record = srec
                '2-recors master
                If Mid(SRecContainer, 1, 2) = "S2" Then
                    'Process a record "S1 or S2 or S3
                    ' record_len=NUMBER of BYTES that follow which includes ADDRESS, plus CHECKSUM PLUS DATA
                    'That is where we stash the message
                    record_len = hex2num(Mid(SRecContainer, 3, 2)) - 4
                    'Address of Application starts in &H8000 for kl27 16Bytes in flash for CRC
                    StartAddress = hex2num(UCase(Mid(SRecContainer, 5, 6)))
                    If StartAddress < 0 OrElse StartAddress + record_len - 1 > UBound(Srec_image) Then
                        MsgBox("Address out of range at line =" & Str(NumRecords) & ". Address =0x" & Hex(StartAddress))
                        Diskin.Close()
                        Exit Function
                    End If
                    AddressVal = StartAddress
                    recordchecksum = hex2num(Mid(SRecContainer, 3, 2)) + hex2num(Mid(SRecContainer, 5, 2)) + hex2num(Mid(SRecContainer, 7, 2)) + hex2num(Mid(SRecContainer, 9, 2))
                    Count = 0
                    For i = 0 To record_len - 1
                        Nibble = Mid(SRecContainer, 11 + Count, 2)
                        buffvalue = hex2num(Nibble)
                        recordchecksum = recordchecksum + buffvalue
                        Srec_image(StartAddress) = hex2num(UCase(Mid(SRecContainer, 11 + Count, 2)))
                        If StartAddress > LastRecord Then
                            LastRecord = StartAddress
                        End If
                        StartAddress = StartAddress + 1
                        Count = Count + 2
                    Next i
                    Nibble = Mid(SRecContainer, 11 + Count, 2)
                    buffvalue = hex2num(Nibble)
                    recordchecksum = (recordchecksum + buffvalue + 1) And &HFF
                    If recordchecksum <> 0 Then
                        MsgBox("Failed Checksum at line =" & Str(NumRecords) & ". Address =0x" & Hex(AddressVal))
                        Diskin.Close()
                        Exit Function
                    End If


                ElseIf Mid(SRecContainer, 1, 2) = "S3" Then
                    'Process a record "S1 or S2 or S3
                    ' record_len=NUMBER of BYTES that follow which includes ADDRESS, plus CHECKSUM PLUS DATA
                    'That is where we stash the message
                    record_len = hex2num(Mid(SRecContainer, 3, 2)) - 5
                    'Address of Application starts in &H8000 for kl27 16Bytes in flash for CRC
                    StartAddress = hex2num(UCase(Mid(SRecContainer, 5, 8)))
                    If StartAddress > &H1FF00000 Then
                        GoTo 1000
                    End If
                    If StartAddress < 0 OrElse StartAddress + record_len - 1 > UBound(Srec_image) Then
                        MsgBox("Address out of range at line =" & Str(NumRecords) & ". Address =0x" & Hex(StartAddress))
                        Diskin.Close()
                        Exit Function
                    End If

                    recordchecksum = hex2num(Mid(SRecContainer, 3, 2)) + hex2num(Mid(SRecContainer, 5, 2)) + hex2num(Mid(SRecContainer, 7, 2)) + hex2num(Mid(SRecContainer, 9, 2)) + hex2num(Mid(SRecContainer, 11, 2))

                    AddressVal = StartAddress
                    Count = 0
                    For i = 0 To record_len - 1
                        Nibble = Mid(SRecContainer, 13 + Count, 2)
                        buffvalue = hex2num(Nibble)
                        recordchecksum = recordchecksum + buffvalue
                        Srec_image(StartAddress) = hex2num(UCase(Mid(SRecContainer, 13 + Count, 2)))
                        If StartAddress > LastRecord Then
                            LastRecord = StartAddress
                        End If
                        StartAddress = StartAddress + 1
                        Count = Count + 2
                    Next i
                    Nibble = Mid(SRecContainer, 13 + Count, 2)
                    buffvalue = hex2num(Nibble)
                    recordchecksum = (recordchecksum + buffvalue + 1) And &HFF
                    If recordchecksum <> 0 Then
                        MsgBox("Failed Checksum at line =" & Str(NumRecords) & ". Address =0x" & Hex(AddressVal))
                        Diskin.Close()
                        Exit Function
                    End If
                End If
1000:
            End If
        End While
        Diskin.Close()

        Replace_CRC32()
        ProcessFlash()
        Success = Flash_it()
        Return Success
    End Function
    Public Function Process_srec_CY8C6(ByRef fwName As String) As Boolean
        Dim i As Integer
        Dim AddressVal As Integer
        Dim record_len As Integer
        Dim my_data As Byte
        Dim StartAddress As Integer
        Dim Count As Integer
        Dim temp As Integer 'From hex2num
        Dim Rcomment, Rname, Rver, Rdate As String 'from readsrec
        Dim open_FWFilediag As New OpenFileDialog
        Dim Success As Boolean = False
        Dim Nibble As String
        Dim EachNibble As Integer
        Dim recordchecksum, buffvalue As Integer
        Dim Diskin As IO.StreamReader

        'New buffer, create file
        Dim NumRecords As Integer
        Dim SRecContainer As String

        UpdateStatusBarText("Updating firmware", "Programming firmware...")
        For i = 0 To &H3FFFF
            Srec_image(i) = &H0
        Next i
        LastRecord = 0
        my_data = 0
        Count = 0

        OutFilename = Left(fwName, InStrRev(fwName, ".") - 1)

        Diskin = My.Computer.FileSystem.OpenTextFileReader(fwName)
        SRecContainer = Diskin.ReadLine()
        SRecContainer = Diskin.ReadLine()
        NumRecords = 1

        While Not (Diskin.EndOfStream)
            SRecContainer = Diskin.ReadLine()
            If LastRecord < &HFFFFC Then
                NumRecords = NumRecords + 1

                Count = 0
                ' Each record = srec
                '2-recors master
                If Mid(SRecContainer, 1, 2) = "S2" Then
                    'Process a record "S1 or S2 or S3
                    ' record_len=NUMBER of BYTES that follow which includes ADDRESS, plus CHECKSUM PLUS DATA
                    'That is where we stash the message
                    record_len = hex2num(Mid(SRecContainer, 3, 2)) - 4
                    'Address of Application starts in &H8000 for kl27 16Bytes in flash for CRC
                    StartAddress = hex2num(UCase(Mid(SRecContainer, 5, 6)))
                    If StartAddress < 0 OrElse StartAddress + record_len - 1 > UBound(Srec_image) Then
                        MsgBox("Address out of range at line =" & Str(NumRecords) & ". Address =0x" & Hex(StartAddress))
                        Diskin.Close()
                        Exit Function
                    End If
                    AddressVal = StartAddress
                    recordchecksum = hex2num(Mid(SRecContainer, 3, 2)) + hex2num(Mid(SRecContainer, 5, 2)) + hex2num(Mid(SRecContainer, 7, 2)) + hex2num(Mid(SRecContainer, 9, 2))
                    Count = 0
                    For i = 0 To record_len - 1
                        Nibble = Mid(SRecContainer, 11 + Count, 2)
                        buffvalue = hex2num(Nibble)
                        recordchecksum = recordchecksum + buffvalue
                        Srec_image(StartAddress) = hex2num(UCase(Mid(SRecContainer, 11 + Count, 2)))
                        If StartAddress > LastRecord Then
                            LastRecord = StartAddress
                        End If
                        StartAddress = StartAddress + 1
                        Count = Count + 2
                    Next i
                    Nibble = Mid(SRecContainer, 11 + Count, 2)
                    buffvalue = hex2num(Nibble)
                    recordchecksum = (recordchecksum + buffvalue + 1) And &HFF
                    If recordchecksum <> 0 Then
                        MsgBox("Failed Checksum at line =" & Str(NumRecords) & ". Address =0x" & Hex(AddressVal))
                        Diskin.Close()
                        Exit Function
                    End If


                ElseIf Mid(SRecContainer, 1, 2) = "S3" Then
                    'Process a record "S1 or S2 or S3
                    ' record_len=NUMBER of BYTES that follow which includes ADDRESS, plus CHECKSUM PLUS DATA
                    'That is where we stash the message
                    record_len = hex2num(Mid(SRecContainer, 3, 2)) - 5
                    'Address of Application starts in &H8000 for kl27 16Bytes in flash for CRC
                    StartAddress = hex2num(UCase(Mid(SRecContainer, 6, 7)))
                    If StartAddress > &H1FF00000 Then
                        GoTo 1000
                    End If
                    If StartAddress < 0 OrElse StartAddress + record_len - 1 > UBound(Srec_image) Then
                        MsgBox("Address out of range at line =" & Str(NumRecords) & ". Address =0x" & Hex(StartAddress))
                        Diskin.Close()
                        Exit Function
                    End If

                    recordchecksum = hex2num(Mid(SRecContainer, 3, 2)) + hex2num(Mid(SRecContainer, 5, 2)) + hex2num(Mid(SRecContainer, 7, 2)) + hex2num(Mid(SRecContainer, 9, 2)) + hex2num(Mid(SRecContainer, 11, 2))

                    AddressVal = StartAddress
                    Count = 0
                    For i = 0 To record_len - 1
                        Nibble = Mid(SRecContainer, 13 + Count, 2)
                        buffvalue = hex2num(Nibble)
                        recordchecksum = recordchecksum + buffvalue
                        If StartAddress = &H3FFF0 Then 'CY8CPROJECTPROGRAMMING NOTES
                            Srec_image(StartAddress) = &H10
                        ElseIf StartAddress = &H3FFF1 Then 'CY8CPROJECTPROGRAMMING NOTES
                            Srec_image(StartAddress) = &H1
                        Else
                            Srec_image(StartAddress) = hex2num(UCase(Mid(SRecContainer, 13 + Count, 2)))
                        End If
                        If StartAddress > LastRecord Then
                            LastRecord = StartAddress
                        End If
                        StartAddress = StartAddress + 1
                        Count = Count + 2
                    Next i
                    Nibble = Mid(SRecContainer, 13 + Count, 2)
                    buffvalue = hex2num(Nibble)
                    recordchecksum = (recordchecksum + buffvalue + 1) And &HFF
                    If recordchecksum <> 0 Then
                        MsgBox("Failed Checksum at line =" & Str(NumRecords) & ". Address =0x" & Hex(AddressVal))
                        Diskin.Close()
                        Exit Function
                    End If
                End If
1000:
            End If
        End While
        Diskin.Close()

        'Last two bytes need to be DEADBEEF to continue
        If Not (Hex(Srec_image(&H3FFFC)) & Hex(Srec_image(&H3FFFD)) = "DEAD") Then
            msgtext = "Firmware file missing ""Deadbeef""."
            msgtitle = "Error in file!"
            Return Success
        End If

        Replace_CRC32()
        ProcessFlash()
        Success = Flash_it_CY8()
        Return Success
    End Function
    Public Sub Replace_CRC32()
        Dim RecordByte, orivalue, newvalue As Integer
        Dim tmp1, l1, l2, l3 As Long
        Dim LastRecordptr As Integer
        Dim dataByte As Byte
        Dim longValue As Long
        Dim j, crclen As Integer
        Dim temp As String
        Dim crc32binfile As String = AppPath & "\crc32.bin"
        Dim tmp2 As Long
        Dim NewFilename As String

        CRC32Initialize()
        CalcSrec_imageCrc32()

        '3. write out Srec_imag in binary file
        '  Deletes all files matching a pathname with wildcards *
        '   one can work with wildcards but you can not use
        'them for more than 1 file deletion!
        Try
            Kill((crc32binfile))
        Catch ex As Exception
        End Try
        FileOpen(3, crc32binfile, OpenMode.Binary)
        For longValue = Start_of_App To LastRecord
            dataByte = Srec_image(longValue)
            FilePut(3, dataByte)     ' Save data.
        Next longValue
        FileClose(3)
        '3.99  read in crc32.bin file
        funcGetfile(crc32binfile)

        'Steps: Process Buffer
        '--------------------
        crclen = Len(buffer)
        j = crclen - 7
        temp = Right("00000000" & u32wantedcrc, 8)
        Mid(buffer, j - 4, 1) = Chr(hex2decimal(Mid(temp, 1, 2)))
        Mid(buffer, j - 3, 1) = Chr(hex2decimal(Mid(temp, 3, 2)))
        Mid(buffer, j - 2, 1) = Chr(hex2decimal(Mid(temp, 5, 2)))
        Mid(buffer, j - 1, 1) = Chr(hex2decimal(Mid(temp, 7, 2)))
        'replace files
        Srec_image(LastRecord - 4 - 7) = hex2decimal(Mid(temp, 1, 2))
        Srec_image(LastRecord - 3 - 7) = hex2decimal(Mid(temp, 3, 2))
        Srec_image(LastRecord - 2 - 7) = hex2decimal(Mid(temp, 5, 2))
        Srec_image(LastRecord - 1 - 7) = hex2decimal(Mid(temp, 7, 2))
        '3.2 pad  with desired funciotn decima
        'Steps: replace wantedffffffff
        '------------------------------------------
        temp = Right("00000000" & Hex(Start_of_App), 8)
        Mid(buffer, j - 8, 1) = Chr(hex2decimal(Mid(temp, 1, 2)))
        Mid(buffer, j - 7, 1) = Chr(hex2decimal(Mid(temp, 3, 2)))
        Mid(buffer, j - 6, 1) = Chr(hex2decimal(Mid(temp, 5, 2)))
        Mid(buffer, j - 5, 1) = Chr(hex2decimal(Mid(temp, 7, 2)))
        'replace files
        Srec_image(LastRecord - 8 - 7) = hex2decimal(Mid(temp, 1, 2))
        Srec_image(LastRecord - 7 - 7) = hex2decimal(Mid(temp, 3, 2))
        Srec_image(LastRecord - 6 - 7) = hex2decimal(Mid(temp, 5, 2))
        Srec_image(LastRecord - 5 - 7) = hex2decimal(Mid(temp, 7, 2))

        'find CRC poly for 000001
        '----------------------------
        r = &HFFFFFFFFUI   'using ffffffff
        crcupdate((buffer), crclen)
        r = Not r
        '2. Add CRC factor
        '---------------------
        tmp1 = (r And &HFFFFFFFF)
        r = tmp1 Xor hex2decimal(Right("00000000" & u32wantedcrc, 8))

        '6.add r of 0's
        '2.1 get last byte in the flash file, rev and pad 000001
        '----------------------------------------------
        For tmp2 = 1 To (crclen - (j - 1)) * 8
            clkrev()
        Next tmp2

        '2.2 padd n zero vals
        '--------------------
        temp = Right("00000000" & Hex(r), 8)
        l1 = CInt("&h" & Mid(temp, 7, 2)) Xor Asc(Mid(buffer, j + 0, 1))
        l2 = CInt("&h" & Mid(temp, 5, 2)) Xor Asc(Mid(buffer, j + 1, 1))
        l3 = CInt("&h" & Mid(temp, 3, 2)) Xor Asc(Mid(buffer, j + 2, 1))
        tmp2 = CInt("&h" & Mid(temp, 1, 2)) Xor Asc(Mid(buffer, j + 3, 1))

        '2.3 save in buffer the crc
        '--------------------------------------
        Mid(buffer, j + 0, 1) = Chr(l1)
        Mid(buffer, j + 1, 1) = Chr(l2)
        Mid(buffer, j + 2, 1) = Chr(l3)
        Mid(buffer, j + 3, 1) = Chr(tmp2)
        'save in file
        temp = Right("00 " & Hex(tmp2), 2) & Right("00 " & Hex(l3), 2) & Right("00 " & Hex(l2), 2) & Right("00 " & Hex(l1), 2)
        Srec_image(LastRecord + 0 - 7) = l1
        Srec_image(LastRecord + 1 - 7) = l2
        Srec_image(LastRecord + 2 - 7) = l3
        Srec_image(LastRecord + 3 - 7) = tmp2
        '8. save binary crc32.bin, recalc srec, Verify
        '  Deletes all files matching a pathname with wildcards *
        '   one can work with wildcards but you can not use
        '---------------------------------------------------------
        NewFilename = AppPath & "\Newcrc32.bin"
        'them for more than 1 file deletion!
        Try
            Kill((NewFilename))
        Catch ex As Exception
        End Try
        FileOpen(3, NewFilename, OpenMode.Binary)
        FilePut(3, buffer, , False)     ' Save data.
        FileClose(3)
        funcGetfile(NewFilename)
        CRC32Initialize()
        GetBufferCrc32()
        tmp2 = crc32Result
    End Sub
    Public Sub CRC32Initialize()
        Dim H1 As Long, i As Long, L1 As Long
        Dim tmp As Long
        Dim asmval(0 To 255, 0 To 1) As Long
        Dim frasmval(0 To 255) As Long
        H1 = &HEDB88320
        ReDim crc32Table(0 To 256)
        For i = 0 To 255
            L1 = i
            For tmp = 8 To 1 Step -1
                If L1 And 1 Then
                    L1 = (((L1 And &HFFFFFFFE) \ 2) And &H7FFFFFFFL) Xor H1
                Else
                    L1 = ((L1 And &HFFFFFFFE) \ 2) And &H7FFFFFFFL
                End If
            Next tmp
            crc32Table(i) = L1
        Next i
    End Sub
    Public Sub CalcSrec_imageCrc32()
        Dim LastRecordptr As Long
        Dim myByte As Long
        Dim temp As Long
        crc32Result = -1
        'loop counter
        For LastRecordptr = 0 To LastRecord
            myByte = Srec_image(LastRecordptr)
            temp = (crc32Result And &HFF) Xor myByte
            crc32Result = (crc32Result And &HFFFFFF00) \ &H100 And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(temp)
        Next LastRecordptr
        crc32Result = Not crc32Result
    End Sub

    Public Function funcGetfile(ByVal sFile As String) As Boolean
        Dim nFileNum As Short
        nFileNum = FreeFile()
        Try
            FileOpen(nFileNum, sFile, OpenMode.Binary)
            buffer = New String(" ", CInt(LOF(nFileNum)))
            FileGet(nFileNum, buffer)
            FileClose(nFileNum)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'Hexadecimal to Decimal Conversion Function
    Public Function hex2decimal(ByRef hex As String) As Double
        Dim i, a As Integer
        Dim result As Integer = 0

        For i = 1 To Len(hex)
            a = InStr("0123456789ABCDEF", Mid(hex, i, 1))
            If a Then
                result = result * 16 + (a - 1)
            Else
                result = -9999
                Exit For
            End If
        Next i
        hex2decimal = result
    End Function
    Public Sub crcupdate(ByVal pbuf As String, ByVal len As Integer)
        Dim j As Integer, i As Integer, c As Integer, pval As Integer
        Dim tmp As Integer
        i = 1
        While (len <> 0)
            c = Asc(Mid(pbuf, i, 1))
            i = i + 1
            For j = 0 To 7
                clk(c And 1)
                'Shift c Right by 1
                c = ((c And &HFFFFFFFEL) \ 2 And &H7FFFFFFFL)
            Next j
            len = len - 1
        End While
    End Sub
    Public Sub clk(ByVal i As UInt32)
        r = r Xor i

        If r And 1UL Then
            r = r Xor gf
            r = ((r And &HFFFFFFFEUL) \ 2 And &H7FFFFFFFL)
            r = r Or &H80000000UL
        Else
            r = ((r And &HFFFFFFFEUL) \ 2 And &H7FFFFFFFL)
        End If
    End Sub
    Public Sub clkrev()
        If ((r And 2147483648UL) = 2147483648UL) Then
            r = r And 2147483647UL
            r = r * 2
            r = r Xor gf
        Else
            r = r * 2
        End If
    End Sub
    Public Sub GetBufferCrc32()
        Dim bufLen As Long
        Dim i As Long
        Dim temp As Long
        Dim myByte As Long
        crc32Result = -1
        bufLen = Len(buffer)
        For i = 1 To Len(buffer)
            myByte = Asc(Mid(buffer, i, 1))
            temp = (crc32Result And &HFF) Xor myByte
            crc32Result = (crc32Result And &HFFFFFF00) \ &H100 And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(temp)
        Next i
        '3. final inversion
        crc32Result = Not crc32Result
    End Sub
    Public Sub ProcessFlash()
        '1. Open File
        Dim lastadd As Integer
        Dim i As Integer
        Dim Outfile As String

        Outfile = AppPath & "\Srec_image.txt"
        Try
            FileOpen(1, Outfile, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not access " & Outfile & " " & ex.Message)
            FileClose(1)
            Exit Sub
        End Try

        '4/29/15 - Dropped CRC16 from 1 & 112 to 1 & 111
        ' Transform file to CRC 16 bytes at location 112
        ' The first 14 bytes are CRC
        ' 2 null terminators
        '2. calc for file crc32 and print it

        '  need this subrutine to pass the sData info to
        '    the global variable used to read the bytes
        '3.
        lastadd = 0
        For i = Start_of_App To LastRecord
            If (lastadd = 0) Then
                Print(1, (Right("00000" & Hex(i), 5) + " "))
            End If
            Print(1, Right("00" & Hex(Srec_image(i)), 2))
            If ((lastadd + 1) Mod 4 = 0) Then
                Print(1, " ")
            End If
            If (lastadd = 15) Then
                Print(1, vbCrLf)
                lastadd = 0
            Else
                lastadd = lastadd + 1
            End If
        Next
        FileClose(1)

    End Sub
    Public Sub crcupdate_array(ByVal pbuf() As Byte, ByVal len As Integer)
        Dim j As Integer, i As Integer, c As Integer, pval As Integer
        Dim tmp As Integer
        i = 0
        While (len <> 0)
            c = pbuf(i)
            i = i + 1
            For j = 0 To 7
                clk(c And 1)
                'Shift c Right by 1
                c = ((c And &HFFFFFFFEL) \ 2 And &H7FFFFFFFL)
            Next j
            len = len - 1
        End While
    End Sub
    Public Sub erase_deadbeef_command()
        Dim temp As String
        Dim message As String
        Dim cmd(0 To 14) As Byte
        Dim u8 As Byte
        Dim temp_byte As Byte
        Dim hex_data() As Byte
        Dim my_checksum, i, temp2 As Integer
        Dim i8 As Integer


        hex_data = {1}
        address = &H1FC00
        temp = Right("00000000" & Hex(address), 8)
        message = ""
        Dim high As String = Mid(temp, 1, 2)
        Dim midPart As String = Mid(temp, 3, 2)
        Dim low As String = Mid(temp, 5, 2)
        cmd(0) = Asc(3)
        cmd(1) = Asc(Mid(temp, 1, 1))
        cmd(2) = Asc(Mid(temp, 2, 1))
        cmd(3) = Asc(Mid(temp, 3, 1))
        cmd(4) = Asc(Mid(temp, 4, 1))
        cmd(5) = Asc(Mid(temp, 5, 1))
        cmd(6) = Asc(Mid(temp, 6, 1))

        message = "3" & Left(temp, 6)
        ' %06"&c&%02x"&c&%02x"&c&%02x"&c&%CRC32
        r = &HFFFFFFFFUI
        crcupdate_array(cmd, 7)
        r = Not r
        '2. Add CRC factor
        '---------------------
        temp = Right("00000000" & Hex(r), 8)
        message = message & temp
        SendChar(message, 2, 1, Echo)

    End Sub

    Public Sub erase_deadbeef_command_CY8()
        Dim temp As String
        Dim message As String
        Dim cmd(0 To 14) As Byte
        Dim u8 As Byte
        Dim temp_byte As Byte
        Dim hex_data() As Byte
        Dim my_checksum, i, temp2 As Integer
        Dim i8 As Integer


        hex_data = {1}
        address = &H1003FC00
        temp = Right("00000000" & Hex(address), 8)
        message = ""
        Dim high As String = Mid(temp, 1, 2)
        Dim midPart As String = Mid(temp, 3, 2)
        Dim low As String = Mid(temp, 5, 2)
        cmd(0) = Asc(3)
        cmd(1) = Asc(Mid(temp, 1, 1))
        cmd(2) = Asc(Mid(temp, 2, 1))
        cmd(3) = Asc(Mid(temp, 3, 1))
        cmd(4) = Asc(Mid(temp, 4, 1))
        cmd(5) = Asc(Mid(temp, 5, 1))
        cmd(6) = Asc(Mid(temp, 6, 1))

        message = "3" & Left(temp, 6)
        ' %06"&c&%02x"&c&%02x"&c&%02x"&c&%CRC32
        r = &HFFFFFFFFUI
        crcupdate_array(cmd, 7)
        r = Not r
        '2. Add CRC factor
        '---------------------
        temp = Right("00000000" & Hex(r), 8)
        message = message & temp
        SendChar(message, 2, 1, Echo)

    End Sub
    Public Sub test_erase_command()
        Dim temp As String
        Dim message As String
        Dim cmd(0 To 14) As Byte
        Dim u8 As Byte
        Dim temp_byte As Byte
        Dim hex_data() As Byte
        Dim my_checksum, i, temp2 As Integer
        Dim i8 As Integer


        hex_data = {1}
        address = &H10400
        temp = Right("00000000" & Hex(address), 8)
        message = ""
        Dim high As String = Mid(temp, 1, 2)
        Dim midPart As String = Mid(temp, 3, 2)
        Dim low As String = Mid(temp, 5, 2)
        cmd(0) = Asc(3)
        cmd(1) = Asc(Mid(temp, 1, 1))
        cmd(2) = Asc(Mid(temp, 2, 1))
        cmd(3) = Asc(Mid(temp, 3, 1))
        cmd(4) = Asc(Mid(temp, 4, 1))
        cmd(5) = Asc(Mid(temp, 5, 1))
        cmd(6) = Asc(Mid(temp, 6, 1))

        message = "3" & Left(temp, 6)
        r = &HFFFFFFFFUI
        crcupdate_array(cmd, 7)
        r = Not r
        temp = Right("00000000" & Hex(r), 8)
        message = message & temp
        SendChar(message, 2, 1, Echo)

        If Echo <> "31" Then
            MsgBox("Failed to erase sector 0x" & Right("00000000" & Hex(address), 8))
        Else
            MsgBox("Success in erasing sector 0x" & Right("00000000" & Hex(address), 8))
        End If
    End Sub
    Public Function Flash_it() As Boolean
        Dim i As Integer
        Dim format_data As String
        Dim cmd_type As String
        Dim cmd(0 To 2056) As Byte
        Dim hex_data(0 To 2000) As Integer
        Dim index, var As Integer
        Dim message As String
        Dim FileNum As Integer
        Dim hex_temp As String
        Dim temp As String

        Dim high As String
        Dim midPart As String
        Dim low As String
        Dim i8 As Byte

        erase_deadbeef_command()

        ' This simulation should be very simillar to what the debugger does
        '1. caluclate the 0x8000 crc 8 bytes
        '2. insert in FFFF crc16 2 bytes
        'byte 0, write cmd
        'byte 1-2 byte count must be even, this includes byte 1-4
        'byte 3-4, start address of page = &H8000
        'byte 0x803c, CRC32 bytes
        'byte 0x803d NULL
        'byte 0x803e last byte in file </msp430f2619.txt>
        'byte 0x803f NULL water mark found
        Dim erasing_deadbeef As Boolean = False
        Dim write_failed_count As Integer = 0

        Filename = AppPath & "\sector_info.txt"
        Try
            FileOpen(3, Filename, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & Filename)
        End Try

        '''''''''''''''''''''''''''''''''''''''''''''''
        Dim myDebug As String
        myDebug = AppPath & "\myDebug"
        myDebug = myDebug & ".txt"
        Try
            FileOpen(33, myDebug, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & myDebug)
        End Try
        ''''''''''''''''''''''''''''''''''''''''''''''''''

        ' write the data into strings for processing from the buffer Srec_image
        ' pad blocks that are less than 256 bytes with 0xffs. In later code we do not write
        ' blocks that are composed entirely of 0xFFs
        print_debug = True
        For address = Start_of_App To LastRecord Step 1024
            'pack up the 256 bytes into sData string on the ascii value
            index = 0
            hex_temp = ""
            For i = 0 To 1023 Step 1
                var = Srec_image(address + i)
                temp = Right("00" & Hex(var), 2)
                hex_temp = hex_temp & temp
                cmd(i * 2 + 7) = Asc(Mid(temp, 1, 1))
                cmd(i * 2 + 8) = Asc(Mid(temp, 2, 1))
                If Srec_image(address + i) <> &HFF Then
                    index = 1
                End If
            Next i
            ' this part packed up the 256 x 2 byte text values
            var = Len(hex_temp)
            sData = "" ' sData is the variable that the original 8051 code read from the serial port
            If index = 1 Then
                cmd_type = "write"
                temp = Right("00000000" & Hex(address), 8)
                high = Mid(temp, 1, 2)
                midPart = Mid(temp, 3, 2)
                low = Mid(temp, 5, 2)
                cmd(0) = Asc(2)
                cmd(1) = Asc(Mid(temp, 1, 1))
                cmd(2) = Asc(Mid(temp, 2, 1))
                cmd(3) = Asc(Mid(temp, 3, 1))
                cmd(4) = Asc(Mid(temp, 4, 1))
                cmd(5) = Asc(Mid(temp, 5, 1))
                cmd(6) = Asc(Mid(temp, 6, 1))
                format_data = "2" & Left(temp, 6) & hex_temp

                r = &HFFFFFFFFUI
                crcupdate_array(cmd, 2055)
                r = Not r
                '2. Add CRC factor
                '---------------------
                temp = Right("00000000" & Hex(r), 8)
                format_data = format_data & temp
                Print(33, cmd_type & "  " & format_data & vbCrLf)
                SerialPort1_Write1(format_data)

                frmMain.ProgressBar1.Value = Int(address / LastRecord * 100)
                frmMain.ProgressBar1.Refresh()

                If print_debug = True Then
                    FileClose(3)
                End If
                print_debug = False
            Else
                cmd_type = "erase"
                temp = Right("00000000" & Hex(address), 8)
                high = Mid(temp, 1, 2)
                midPart = Mid(temp, 3, 2)
                low = Mid(temp, 5, 2)
                cmd(0) = Asc(3)
                cmd(1) = Asc(Mid(temp, 1, 1))
                cmd(2) = Asc(Mid(temp, 2, 1))
                cmd(3) = Asc(Mid(temp, 3, 1))
                cmd(4) = Asc(Mid(temp, 4, 1))
                cmd(5) = Asc(Mid(temp, 5, 1))
                cmd(6) = Asc(Mid(temp, 6, 1))

                format_data = "3" & Left(temp, 6)
                ' %06"&c&%02x"&c&%02x"&c&%02x"&c&%CRC32
                r = &HFFFFFFFFUI
                crcupdate_array(cmd, 7)
                r = Not r
                '2. Add CRC factor
                '---------------------
                temp = Right("00000000" & Hex(r), 8)
                format_data = format_data & temp
                Print(33, cmd_type & "  " & format_data & vbCrLf)
                SendChar(format_data, 4, 2, Echo)
            End If
            Print(33, ("ECHO  " & Echo & vbCrLf))
            If InStr(Echo, "1") = 0 Then
                MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8))
                address = address - 1024
                write_failed_count = write_failed_count + 1
                FileClose(3, 33)
                Exit Function
            Else
                write_failed_count = 0
            End If
            If write_failed_count > 3 Then
                MsgBox("Failed to program sector 0x" & Right("00000000" & Hex(address), 8))
                Exit For
            End If
        Next
        '3. Write assembler file
        FileClose(33)
        SendCommandToRadio("4", 3, Echo, 6)
        '3. check echo
        If InStr(Echo, "1") = 0 Then
            erase_deadbeef_command()
        Else
            Flash_it = True
        End If
    End Function
    Public Function Flash_it_CY8() As Boolean
        Dim i As Integer
        Dim format_data As String
        Dim cmd_type As String
        Dim cmd(0 To 2056) As Byte
        Dim hex_data(0 To 2000) As Integer
        Dim index, var As Integer
        Dim message As String
        Dim FileNum As Integer
        Dim hex_temp As String
        Dim temp As String

        Dim high As String
        Dim midPart As String
        Dim low As String
        Dim i8 As Byte

        erase_deadbeef_command_CY8()

        ' This simulation should be very simillar to what the debugger does
        '1. caluclate the 0x8000 crc 8 bytes
        '2. insert in FFFF crc16 2 bytes
        'byte 0, write cmd
        'byte 1-2 byte count must be even, this includes byte 1-4
        'byte 3-4, start address of page = &H8000
        'byte 0x803c, CRC32 bytes
        'byte 0x803d NULL
        'byte 0x803e last byte in file </msp430f2619.txt>
        'byte 0x803f NULL water mark found
        Dim erasing_deadbeef As Boolean = False
        Dim write_failed_count As Integer = 0

        Filename = AppPath & "\sector_info.txt"
        Try
            FileOpen(3, Filename, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & Filename)
        End Try

        '''''''''''''''''''''''''''''''''''''''''''''''
        Dim myDebug As String
        myDebug = AppPath & "\myDebug"
        myDebug = myDebug & ".txt"
        Try
            FileOpen(33, myDebug, OpenMode.Output)
        Catch ex As Exception
            MsgBox("Can not open file " & myDebug)
        End Try
        ''''''''''''''''''''''''''''''''''''''''''''''''''

        ' write the data into strings for processing from the buffer Srec_image
        ' pad blocks that are less than 256 bytes with 0xffs. In later code we do not write
        ' blocks that are composed entirely of 0xFFs
        print_debug = True
        For address = Start_of_App To LastRecord Step 1024
            'pack up the 256 bytes into sData string on the ascii value
            index = 0
            hex_temp = ""
            For i = 0 To 1023 Step 1
                var = Srec_image(address + i)
                temp = Right("00" & Hex(var), 2)
                hex_temp = hex_temp & temp
                cmd(i * 2 + 7) = Asc(Mid(temp, 1, 1))
                cmd(i * 2 + 8) = Asc(Mid(temp, 2, 1))
                If Srec_image(address + i) <> &H0 Then
                    index = 1
                End If
            Next i
            ' this part packed up the 256 x 2 byte text values
            var = Len(hex_temp)
            sData = "" ' sData is the variable that the original 8051 code read from the serial port
            If index = 1 Then
                cmd_type = "write"
                temp = Right("00000000" & Hex(address), 8)
                temp = Mid(temp, 2)
                temp = "1" & temp
                high = Mid(temp, 1, 2)
                midPart = Mid(temp, 3, 2)
                low = Mid(temp, 5, 2)
                cmd(0) = Asc(2)
                cmd(1) = Asc(Mid(temp, 1, 1))
                cmd(2) = Asc(Mid(temp, 2, 1))
                cmd(3) = Asc(Mid(temp, 3, 1))
                cmd(4) = Asc(Mid(temp, 4, 1))
                cmd(5) = Asc(Mid(temp, 5, 1))
                cmd(6) = Asc(Mid(temp, 6, 1))
                format_data = "2" & Left(temp, 6) & hex_temp

                r = &HFFFFFFFFUI
                crcupdate_array(cmd, 2055)
                r = Not r
                '2. Add CRC factor
                '---------------------
                temp = Right("00000000" & Hex(r), 8)
                format_data = format_data & temp
                Print(33, cmd_type & "  " & format_data & vbCrLf)
                SerialPort1_Write1(format_data)

                frmMain.ProgressBar1.Value = Int(address / LastRecord * 100)
                frmMain.ProgressBar1.Refresh()

                If print_debug = True Then
                    FileClose(3)
                End If
                print_debug = False
            Else
                cmd_type = "erase"
                temp = Right("00000000" & Hex(address), 8)
                temp = Mid(temp, 2)
                temp = "1" & temp
                high = Mid(temp, 1, 2)
                midPart = Mid(temp, 3, 2)
                low = Mid(temp, 5, 2)
                cmd(0) = Asc(3)
                cmd(1) = Asc(Mid(temp, 1, 1))
                cmd(2) = Asc(Mid(temp, 2, 1))
                cmd(3) = Asc(Mid(temp, 3, 1))
                cmd(4) = Asc(Mid(temp, 4, 1))
                cmd(5) = Asc(Mid(temp, 5, 1))
                cmd(6) = Asc(Mid(temp, 6, 1))

                format_data = "3" & Left(temp, 6)
                ' %06"&c&%02x"&c&%02x"&c&%02x"&c&%CRC32
                r = &HFFFFFFFFUI
                crcupdate_array(cmd, 7)
                r = Not r
                '2. Add CRC factor
                '---------------------
                temp = Right("00000000" & Hex(r), 8)
                format_data = format_data & temp
                Print(33, cmd_type & "  " & format_data & vbCrLf)
                SendChar(format_data, 4, 2, Echo)
            End If
            Print(33, ("ECHO  " & Echo & vbCrLf))
            If InStr(Echo, "1") = 0 Then
                temp = Right("00000000" & Hex(address), 8)
                temp = Mid(temp, 2)
                temp = "1" & temp
                MsgBox("Failed to program sector 0x" & temp)
                address = address - 1024
                write_failed_count = write_failed_count + 1
                FileClose(3, 33)
                Exit Function
            Else
                write_failed_count = 0
            End If
            If write_failed_count > 3 Then
                temp = Right("00000000" & Hex(address), 8)
                temp = Mid(temp, 2)
                temp = "1" & temp
                MsgBox("Failed to program sector 0x" & temp)
                Exit For
            End If
        Next
        '3. Write assembler file
        FileClose(33)
        SendCommandToRadio("4", 3, Echo, 6)
        '3. check echo
        If InStr(Echo, "1") = 0 Then
            erase_deadbeef_command_CY8()
        Else
            Flash_it_CY8 = True
        End If
    End Function
    Public Sub SerialPort1_Write(ByVal sbuffer As String)
        Dim pos As Integer
        Dim i As Integer
        Dim tempstring As String

        SerialPort1_Write_Length = Len(sbuffer)
        If (frmMain.SerialPort1.IsOpen) Then
            'Must check that port is OPEN else handled in Catch statement.
        Else

            frmMain.FindPorts()
            SetSerialPort()

        End If
        pos = 1
        While SerialPort1_Write_Length <> 0
            If SerialPort1_Write_Length < 16 Then
                tempstring = Mid(sbuffer, pos, SerialPort1_Write_Length)
                SendCharFlash(tempstring, 2, 1, Echo, "1")
                If print_debug = True Then
                    Print(3, tempstring & vbCrLf)
                End If
                SerialPort1_Write_Length = 0
                Sleep(10)
            Else
                tempstring = Mid(sbuffer, pos, 16)
                SendCharFlash(tempstring, 2, 1, Echo, "P")
                If print_debug = True Then
                    Print(3, tempstring & vbCrLf)
                End If
                If InStr(Echo, "P") = 0 Then
                    SerialPort1_Write_Length = 0
                    Exit Sub
                End If
                Sleep(1)
                pos = pos + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16
            End If

        End While
    End Sub

    'To have a faster flash use these two programs
    Public Sub SerialPort1_Write1(ByVal sbuffer As String)
        Dim pos As Integer
        Dim i As Integer
        Dim tempstring As String
        Dim time As Double
        Dim i8 As Double
        Dim bytes_present As Integer

        Dim txbuff(0 To 10) As Byte
        Dim txbuff1(0 To 40) As Byte
        Dim rxbuff(0 To 10) As Byte

        SerialPort1_Write_Length = Len(sbuffer)
        If (frmMain.SerialPort1.IsOpen) Then
            'Must check that port is OPEN else handled in Catch statement.
        Else

            frmMain.FindPorts()
            SetSerialPort()
        End If
        pos = 1
        While SerialPort1_Write_Length <> 0
            If SerialPort1_Write_Length < 16 Then
                tempstring = Mid(sbuffer, pos, SerialPort1_Write_Length)
                ReDim txbuff1(0 To Len(tempstring))
                For i = 1 To Len(tempstring) Step 1
                    txbuff1(i - 1) = AscW(Mid(tempstring, i, 1))
                Next

                ' END code to write am array of bytes

                frmMain.SerialPort1.DiscardInBuffer()
                frmMain.SerialPort1.Write(txbuff1, 0, Len(tempstring))
                i = 0
                time = DateAndTime.Timer
                Do Until (i >= 7 Or i8 > time + 5)
                    i = frmMain.SerialPort1.BytesToRead
                    i8 = DateAndTime.Timer
                Loop

                ReDim rxbuff(0 To i)
                frmMain.SerialPort1.Read(rxbuff, 0, i)
                Echo = ""
                For i = 0 To i Step 1
                    Echo = Echo & Chr(rxbuff(i))
                Next i

                If print_debug = True Then
                    Print(3, tempstring & vbCrLf)
                End If
                SerialPort1_Write_Length = 0
                Sleep(10)
            Else
                tempstring = Mid(sbuffer, pos, 16)
                ReDim txbuff(0 To Len(tempstring))
                For i = 1 To Len(tempstring) Step 1
                    txbuff(i - 1) = AscW(Mid(tempstring, i, 1))
                Next

                ' END code to write am array of bytes

                frmMain.SerialPort1.DiscardInBuffer()
                frmMain.SerialPort1.Write(txbuff, 0, Len(tempstring))
                i = 0
                time = DateAndTime.Timer
                Do Until (i >= 4 Or i8 > time + 5)
                    i = frmMain.SerialPort1.BytesToRead
                    i8 = DateAndTime.Timer
                Loop

                ReDim rxbuff(0 To i)
                frmMain.SerialPort1.Read(rxbuff, 0, i)
                Echo = ""
                For i = 0 To i Step 1
                    Echo = Echo & Chr(rxbuff(i))
                Next i

                If print_debug = True Then
                    Print(3, tempstring & vbCrLf)
                End If

                If InStr(Echo, "P") = 0 Then
                    SerialPort1_Write_Length = 0
                    Exit Sub
                End If
                pos = pos + 16
                SerialPort1_Write_Length = SerialPort1_Write_Length - 16
            End If

        End While
    End Sub


    Public Sub SerialPort1_GetChar(ByVal Rsp As String)
        'This code is call every character within a string
        'This function instructs the program what to do with
        'the reply received from the radio.
        'Based upon the content and ptr position, program can
        'take action depending upon the receivedcharacter.

        Dim j As Integer
        Dim timer_stop As Double
        Dim tempstring As String
        Dim rx_chars_avail As Integer
        Dim rxbuff() As Byte
        Dim ConnectRetry As Short
        ConnectRetry = 1

        'assumes the port is already open by the host application

        Dim timer_start As Double

        On Error GoTo line10000

        timer_stop = 100 'on a read, wait this long for characters to be received
        ' open the port
line2:
        If (frmMain.SerialPort1.IsOpen) Then
        Else
            SetSerialPort()
        End If
        timer_start = 0
        Do
            rx_chars_avail = frmMain.SerialPort1.BytesToRead
            Sleep(10)
            timer_start = timer_start + 10
        Loop Until (rx_chars_avail >= 1 Or timer_start > timer_stop)
line4:
        rx_chars_avail = frmMain.SerialPort1.BytesToRead
        ReDim rxbuff(0 To rx_chars_avail)

        If (rx_chars_avail) Then
            frmMain.SerialPort1.Read(rxbuff, 0, rx_chars_avail)
            Echo = ""

            For j = 0 To rx_chars_avail
                Echo = Echo & Chr(rxbuff(j))
            Next
            Rsp = Echo
        Else
            GoTo line10000
        End If
        Exit Sub
line10000:
        SetSerialPort()
        Exit Sub
    End Sub


    Public Function PingBoot() As Boolean
        'Now lets PING the radio until we get a reply: it should swith to boot code
        Dim Retry As Short
        Retry = 0
        PingBoot = False
        If (SendChar("?", 2, 1, Echo)) Then
            Retry = 0
        Else
            Exit Function 'only happens when there is no serial port in Mac OS X
        End If
boot_loop:
        Dim Starttime As Single
        Starttime = DateAndTime.Timer
        Do
            SendChar("?", 2, 1, Echo)
            Sleep(15)
            If Echo = "!!" Then
                Retry = Retry + 1
                Sleep(50)
            ElseIf (Echo = "??") Then
                InBoot = False
                Exit Function
            Else
                Retry = 0
            End If
        Loop Until (Retry = 4 Or DateAndTime.Timer >= Starttime + 4.0)

        If Retry <> 4 Then
            Exit Function
        End If

        'NOW WE HAVE 4 BYTES
        '1.write command to send out at least 256 bytes...
        'byte 0=0x02 = write (through 1k)
        ' 0 ... 1023
        ' for address=0 to &H5ff

        SendChar(" ", 2, 1, Echo)
        Sleep(15)

        Return (True)
    End Function

    Public Sub ReadBootFirmware(ByRef RType As Byte)
        'Radioype is a global variable!
        KL25Processor = False
        CY8C6Processor = False

        Dim i As Short

        SendCommandToRadio("7", 7, Echo, 6)
        i = str2num(Mid(Echo, 2, 2))

        ' reset to no start of app address shift
        Start_of_App = &H8000

        'precalculated from the table above that a radio type is built on KL27
        If i = 11 Or i = 12 Then
            i = &HC3
            RadioType0B = True
        Else
            KL25Processor = False
            'detects if new processor architecture is the radio
            'redefine constants to fit the new processor
            If i = 84 Then
                'Radio is classified in Ucproc (CY8C6247A)
                ProcType = 6
                CY8C6Processor = True
                Start_of_App = &H10000
            Else
                CY8C6Processor = False
            End If
        End If
        RType = Val(Hex(i And &H7F))

    End Sub
    Public Sub EnterUpgradeFirmware()
        '       Radio type is a global variable for passing!..
        PingBoot()
        ReadBootFirmware(RadioType)
        GetFirmwareFile()
    End Sub
    Public Function UpgradeFirmware_KL27(ByRef fwName As String) As Boolean
        Dim Radiotypeoffile As String
        Dim BufferOffile As String
        Dim TimeOut As Double
        Dim StartTime As Double
        Dim filestream As Short

        UpgradeFirmware_KL27 = False

        'file io
        filestream = FreeFile()
        FileOpen(filestream, fwName, OpenMode.Input) 'file for reading
        BufferOffile = LineInput(filestream)
        FileClose(filestream)

        Select Case RadioType
            Case 38
                If BufferOffile <> "RADIOTYPE=RQX411RDA" Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If
            Case 41
                If BufferOffile <> "RADIOTYPE=RQX411RDA_NX" Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If
            Case 43
                If RadioType0C Then
                    If BufferOffile <> "RADIOTYPE=RQX411_DMR_PWM" Then
                        MsgBox("This file is not for this radio!")
                        Exit Function
                    End If
                Else
                    If BufferOffile <> "RADIOTYPE=RQX411RDA_DMR" And BufferOffile <> "RADIOTYPE=RQX411_DMRREV2" Then
                        MsgBox("This file is not for this radio!")
                        Exit Function
                    End If
                End If

            Case 39, 40, 42
                Exit Function
            Case Else
                Exit Function

        End Select
        UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        If Not InBoot Then

            'syscmd does not like to have stuff thrown at 2.5 sec (2.5 + 1 + 3 = 6.5 sec) boot duration.
            SendCommandToRadio("*04", 1, Echo, 6)
            'Now wait for serial line to reset.. DTR-DSR drop and pickup..
            StartTime = DateAndTime.Timer
            Do Until (Not Connected Or TimeOut > StartTime + 10)
                System.Windows.Forms.Application.DoEvents()
                TimeOut = DateAndTime.Timer
            Loop
            If TimeOut > StartTime + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If

            'Make sure that the port is open and that the boot prompt is up?
            StartTime = DateAndTime.Timer
            Do Until (Connected Or TimeOut > StartTime + 10)
                System.Windows.Forms.Application.DoEvents()
                TimeOut = DateAndTime.Timer
            Loop
            If TimeOut > StartTime + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                If Not Connected Then
                    Exit Function
                End If
            End If
        End If
        'Now lets PING the radio until we get a reply: it should swith to boot code
        'we need to talk to the radio really quick as not to timeout and re enter main code
        '********STARTREGION1*******
        Do
            If (PingBoot() = False) Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Do
            End If
            UpdateStatusBarText("Updating firmware", "Programming Radio")
            'at this point we are in boot mode
            'a "?"
            'react by entering boot loop to wait for commands
            If (Process_srec(fwName)) Then
                ResetStatusBar()

                'The code below needs to be changed if we pass srec's with different boot code... but since we are processing a binary it must be our own boot code..
                SendCommandToRadio("9", 0, Echo, 6)
                MsgBox("Radio Firmware Update Complete. Radio has been turned off.", MsgBoxStyle.OkOnly, "Firmware Update")
                UpgradeFirmware_KL27 = True
                Exit Function
            End If

            'send the file to radio as is!! (don't take out @0xffff, add crc and new start address of app in send file!).
            'Depending on buffer, wait at most for n time, compute nS/n, do a progress bar and pause the buffer. Each n byte pause, send the new buffer. At the end, disable progress bar.

            'buffer to buffer flash memory or read file by:fileline.. the flash memory would be easier.
        Loop While (MsgBox("Radio Firmware Update failed. Do you wish to retry?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Radio Firmware Update failed") = MsgBoxResult.Yes)
        '********ENDREGION1*******
    End Function
    Public Function UpgradeFirmware_KL25(ByRef fwName As String) As Boolean
        Dim Radiotypeoffile As String
        Dim BufferOffile As String
        Dim TimeOut As Double
        Dim StartTime As Double
        Dim filestream As Short

        UpgradeFirmware_KL25 = False

        'file io
        filestream = FreeFile()
        FileOpen(filestream, fwName, OpenMode.Input) 'file for reading
        BufferOffile = LineInput(filestream)
        FileClose(filestream)

        Select Case RadioType
            Case 38
                If BufferOffile <> "RADIOTYPE=RQX411RDA" Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If
            Case 41
                If BufferOffile <> "RADIOTYPE=RQX411RDA_NX" Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If
            Case 43
                If BufferOffile <> "RADIOTYPE=RQX411_DMRREV2" And BufferOffile <> "RADIOTYPE=RQX411_DMR_PWM" Then
                    MsgBox("This file is not for this radio!")
                    Exit Function
                End If
            Case 39, 40, 42
                Exit Function
            Case Else
                Exit Function
        End Select

        UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        If Not InBoot Then

            'syscmd does not like to have stuff thrown at 2.5 sec (2.5 + 1 + 3 = 6.5 sec) boot duration.
            SendCommandToRadio("*04", 1, Echo, 6)
            'Now wait for serial line to reset.. DTR-DSR drop and pickup..
            StartTime = DateAndTime.Timer
            Do Until (Not Connected Or TimeOut > StartTime + 10)
                System.Windows.Forms.Application.DoEvents()
                TimeOut = DateAndTime.Timer
            Loop
            If TimeOut > StartTime + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If

            'Make sure that the port is open and that the boot prompt is up?
            StartTime = DateAndTime.Timer
            Do Until (Connected Or TimeOut > StartTime + 10)
                System.Windows.Forms.Application.DoEvents()
                TimeOut = DateAndTime.Timer
            Loop
            If TimeOut > StartTime + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                If Not Connected Then
                    Exit Function
                End If
            End If
        End If
        'Now lets PING the radio until we get a reply: it should swith to boot code
        'we need to talk to the radio really quick as not to timeout and re enter main code
        '********STARTREGION1*******
        Do
            If (PingBoot() = False) Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Do
            End If
            UpdateStatusBarText("Updating firmware", "Programming Radio")
            'at this point we are in boot mode
            'a "?"
            'react by entering boot loop to wait for commands
            If (Process_srec(fwName)) Then
                ResetStatusBar()

                'The code below needs to be changed if we pass srec's with different boot code... but since we are processing a binary it must be our own boot code..
                SendCommandToRadio("9", 0, Echo, 6)
                MsgBox("Radio Firmware Update Complete. Radio has been turned off.", MsgBoxStyle.OkOnly, "Firmware Update")
                UpgradeFirmware_KL25 = True
                Exit Function
            End If

            'send the file to radio as is!! (don't take out @0xffff, add crc and new start address of app in send file!).
            'Depending on buffer, wait at most for n time, compute nS/n, do a progress bar and pause the buffer. Each n byte pause, send the new buffer. At the end, disable progress bar.

            'buffer to buffer flash memory or read file by:fileline.. the flash memory would be easier.
        Loop While (MsgBox("Radio Firmware Update failed. Do you wish to retry?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Radio Firmware Update failed") = MsgBoxResult.Yes)
        '********ENDREGION1*******
    End Function

    Public Function UpgradeFirmware_CY8C6(ByRef fwName As String) As Boolean
        Dim Radiotypeoffile As String
        Dim BufferOffile As String
        Dim TimeOut As Double
        Dim StartTime As Double
        Dim filestream As Short

        UpgradeFirmware_CY8C6 = False

        'file io
        filestream = FreeFile()
        FileOpen(filestream, fwName, OpenMode.Input) 'file for reading

        Radiotypeoffile = LineInput(filestream)

        BufferOffile = LineInput(filestream)
        FileClose(filestream)

        'Added for 6A and 6B radios using Processor 2 - CY8C6
        ' Skip validity check for compatibility since both redradio hardware versions run the same code
        If Radiotypeoffile <> "RADIOTYPE=RQX411RDA-INF" Then
            MsgBox("This file is not for this radio!")
            Exit Function
        End If


        UpdateStatusBarText("Updating firmware", "Entering boot mode. Please wait")
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        If Not InBoot Then

            'syscmd does not like to have stuff thrown at 2.5 sec (2.5 + 1 + 3 = 6.5 sec) boot duration.
            SendCommandToRadio("*04", 1, Echo, 6)
            'Now wait for serial line to reset.. DTR-DSR drop and pickup..
            StartTime = DateAndTime.Timer
            Do Until (frmMain.lblComStatus.Text <> "Connected" Or TimeOut > StartTime + 10)
                System.Windows.Forms.Application.DoEvents()
                TimeOut = DateAndTime.Timer
            Loop
            If TimeOut > StartTime + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If

            'Make sure that the port is open and that the boot prompt is up?
            StartTime = DateAndTime.Timer
            Do Until (frmMain.lblComStatus.Text = "Connected" Or TimeOut > StartTime + 10)
                System.Windows.Forms.Application.DoEvents()
                TimeOut = DateAndTime.Timer
            Loop
            If TimeOut > StartTime + 10 Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
        End If

        'Now lets PING the radio until we get a reply: it should switch to boot code
        'we need to talk to the radio really quick as not to timeout and re enter main code
        '********STARTREGION1*******
        Do
            If (PingBoot() = False) Then
                MsgBox("Radio Firmware did not update. Radio did not enter boot mode.", MsgBoxStyle.OkOnly, "Firmware Update Error")
                Exit Function
            End If
            UpdateStatusBarText("Updating firmware", "Programming Radio")
            'at this point we are in boot mode
            'a "?"
            'react by entering boot loop to wait for commands
            If (Process_srec_CY8C6(fwName)) Then
                ResetStatusBar()

                'The code below needs to be changed if we pass srec's with different boot code... but since we are processing a binary it must be our own boot code..
                SendCommandToRadio("9", 0, Echo, 6)
                MsgBox("Radio Firmware Update Complete. Radio has been turned off.", MsgBoxStyle.OkOnly, "Firmware Update")
                UpgradeFirmware_CY8C6 = True
                Exit Do
            End If

            'Catch error msg and leave
            If msgtext <> Nothing Then
                MsgBox(msgtext, MsgBoxStyle.Critical, msgtitle)
                Exit Do
            End If

            'send the file to radio as is!! (don't take out @0xffff, add crc and new start address of app in send file!).
            'Depending on buffer, wait at most for n time, compute nS/n, do a progress bar and pause the buffer. Each n byte pause, send the new buffer. At the end, disable progress bar.

            'buffer to buffer flash memory or read file by:fileline.. the flash memory would be easier.
        Loop While (MsgBox("Radio Firmware Update failed. Do you wish to retry?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Radio Firmware Update failed") = MsgBoxResult.Yes)

        frmMain.EnableMenus("") 'default menus after update
        frmMain.Cursor = Cursors.Default

    End Function

    Public Sub UpgradeDsPIC33F()
        Dim EnableWriteProcess As Boolean
        Dim Timeout As Double
        Dim RType As Byte

        Dim i As Integer
        Dim AddressVal As Integer
        Dim record_len As Integer
        Dim my_data As Byte
        Dim StartAddress As Integer
        Dim Temp As Integer 'From hex2num
        Dim Rcomment As String
        Dim Rname As String
        Dim Rver As String
        Dim Rdate As String 'from readsrec
        Dim Count As Integer
        Dim PAddress As Integer
        Dim AddressCounter As Integer
        Dim AddShift As Integer
        Dim Nibble As String
        Dim EachNibble As Integer
        Dim recordchecksum As Integer
        Dim buffvalue As Integer
        Dim SucessMode As Integer
        Dim NXDN_Out_image_location As Integer
        Dim Diskin As IO.StreamReader

        EndofSRecord = 0
        my_data = 0
        Count = 0
        WriteDMRFirstPage = False
        FirstAddress = &H5FFFF

        With open_HEXFileDialog
            .Filter = "Radio Data Files (*.hex)|*.hex"
            If .InitialDirectory = "" Then .InitialDirectory = Application.StartupPath

            'if hex file is selected then start programing radio
            If .ShowDialog() = DialogResult.OK Then

                Filename = .FileName
                .InitialDirectory = Left(Filename, Len(Filename) - Len(.SafeFileName))

                Diskin = My.Computer.FileSystem.OpenTextFileReader(Filename)

                Dim RadioMOtorola As String
                Dim MotorolaBuffer As String
                RadioMOtorola = Diskin.ReadLine()
                MotorolaBuffer = Diskin.ReadLine()

                'Detect Radio type from file, write in right address.. NXDN
                If RadioType = 41 Then
                    If RadioMOtorola = "RADIOTYPE=RQX-117NX" Then
                        For i = 0 To UBound(NXDN_Srec_image, 1)
                            For recordchecksum = 0 To 3
                                NXDN_Srec_image(i, recordchecksum) = &HFF
                            Next
                        Next i
                        For i = 0 To 32768
                            MotorolaBuffer = Diskin.ReadLine
                            If (Mid(MotorolaBuffer, 8, 2) = "01") Then
                            ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) = 0)) Then
                                AddShift = 0
                                SucessMode = 0
                            ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) < &H1F0)) Then
                                AddShift = hex2num(Mid(MotorolaBuffer, 10, 4)) * &H10000
                                SucessMode = 1
                            ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) >= &H1F0)) Then
                                AddShift = hex2num(Mid(MotorolaBuffer, 10, 4))
                                SucessMode = 2
                            ElseIf Mid(MotorolaBuffer, 8, 2) = "00" Then
                                If (SucessMode = 0) Or (SucessMode = 1) Then
                                    AddressVal = (AddShift + hex2num(UCase(Mid(MotorolaBuffer, 4, 4)))) / 2
                                    '46k words
                                    If AddressVal < 176127 Then
                                        PAddress = 0
                                        For EachNibble = 0 To ((hex2num(UCase(Mid(MotorolaBuffer, 2, 2))) / 4) - 1)
                                            NXDN_Srec_image(AddressVal, 0) = hex2num(UCase(Mid(MotorolaBuffer, 10 + (PAddress * 4), 2)))
                                            NXDN_Srec_image(AddressVal, 1) = hex2num(UCase(Mid(MotorolaBuffer, 12 + (PAddress * 4), 2)))
                                            NXDN_Srec_image(AddressVal, 2) = hex2num(UCase(Mid(MotorolaBuffer, 14 + (PAddress * 4), 2)))
                                            If AddressVal > EndofSRecord Then
                                                EndofSRecord = AddressVal
                                            End If
                                            AddressVal = AddressVal + 2
                                            PAddress = PAddress + 2

                                        Next EachNibble
                                    End If
                                ElseIf SucessMode = 2 Then
                                End If
                            End If
                        Next i
                        Diskin.Close()
                        If WriteFlashNXDN() Then
                            MsgBox("The firmware was programmed and verified.", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                        Else
                            MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                        End If
                    Else
                        Diskin.Close()
                        MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
                    End If
                ElseIf RadioType = 43 Then
                    If NXDN_DMR_fwrev >= 50 Then
                        ' NXDN image size
                        If RadioMOtorola = "RADIOTYPE=RQX_DMR_PWM" Then
                            'LF & CF (System file folder)
                            'cleans space for a new firmware upgrade if needed
                            For i = 0 To UBound(DMR_Srec_image, 1)
                                For recordchecksum = 0 To 3
                                    DMR_Srec_image(i, recordchecksum) = &HFF
                                Next
                            Next i

                            For i = 0 To 32768
                                MotorolaBuffer = Diskin.ReadLine
                                If (Mid(MotorolaBuffer, 8, 2) = "01") Then
                                ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) = 0)) Then
                                    AddShift = 0
                                    SucessMode = 0
                                ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) < &H1F0)) Then
                                    AddShift = hex2num(Mid(MotorolaBuffer, 10, 4)) * &H10000
                                    SucessMode = 1
                                ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) >= &H1F0)) Then
                                    AddShift = hex2num(Mid(MotorolaBuffer, 10, 4))
                                    SucessMode = 2
                                ElseIf Mid(MotorolaBuffer, 8, 2) = "00" Then
                                    If (SucessMode = 0) Or (SucessMode = 1) Then
                                        AddressVal = (AddShift + hex2num(UCase(Mid(MotorolaBuffer, 4, 4)))) / 2
                                        '176222
                                        If AddressVal < 352255 Then
                                            'only the first 0 to 1023 addresses on a page are writable in one go
                                            If AddressVal < 1024 * 2 Then
                                                WriteDMRFirstPage = True
                                            End If
                                            If FirstAddress > AddressVal Then
                                                FirstAddress = AddressVal
                                            End If

                                            PAddress = 0
                                            For EachNibble = 0 To ((hex2num(UCase(Mid(MotorolaBuffer, 2, 2))) / 4) - 1)
                                                DMR_Srec_image(AddressVal, 0) = hex2num(UCase(Mid(MotorolaBuffer, 10 + (PAddress * 4), 2)))
                                                DMR_Srec_image(AddressVal, 1) = hex2num(UCase(Mid(MotorolaBuffer, 12 + (PAddress * 4), 2)))
                                                DMR_Srec_image(AddressVal, 2) = hex2num(UCase(Mid(MotorolaBuffer, 14 + (PAddress * 4), 2)))
                                                'previously used DMRAddressKL27.. now recycling.. ok but later make distinction..
                                                ' we need code that reads the incoming file and detects start and stoping readcodes,
                                                'this will allow us to use the same routine to allow KL25, 27 implementations on both platforms..
                                                If AddressVal > EndofSRecord Then
                                                    EndofSRecord = AddressVal
                                                End If
                                                AddressVal = AddressVal + 2
                                                PAddress = PAddress + 2
                                            Next EachNibble
                                        End If
                                    ElseIf SucessMode = 2 Then
                                    End If
                                End If
                            Next i
                            Diskin.Close()
                            If WriteFlashDMR() Then
                                MsgBox("The firmware was programmed and verified.", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                            Else
                                MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                            End If
                        Else
                            Diskin.Close()
                            MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
                        End If
                    Else
                        If RadioMOtorola = "RADIOTYPE=RQX_DMR" Then

                            'LF & CF (System file folder)
                            'cleans space for a new firmware upgrade if needed
                            For i = 0 To UBound(DMR_Srec_image, 1)
                                For recordchecksum = 0 To 3
                                    DMR_Srec_image(i, recordchecksum) = &HFF
                                Next
                            Next i

                            For i = 0 To 32768
                                MotorolaBuffer = Diskin.ReadLine
                                If (Mid(MotorolaBuffer, 8, 2) = "01") Then
                                ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) = 0)) Then
                                    AddShift = 0
                                    SucessMode = 0
                                ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) < &H1F0)) Then
                                    AddShift = hex2num(Mid(MotorolaBuffer, 10, 4)) * &H10000
                                    SucessMode = 1
                                ElseIf ((Mid(MotorolaBuffer, 8, 2) = "04") And (hex2num(Mid(MotorolaBuffer, 10, 4)) >= &H1F0)) Then
                                    AddShift = hex2num(Mid(MotorolaBuffer, 10, 4))
                                    SucessMode = 2
                                ElseIf Mid(MotorolaBuffer, 8, 2) = "00" Then
                                    If (SucessMode = 0) Or (SucessMode = 1) Then
                                        AddressVal = (AddShift + hex2num(UCase(Mid(MotorolaBuffer, 4, 4)))) / 2

                                        '176222
                                        If AddressVal < 352255 Then
                                            PAddress = 0
                                            For EachNibble = 0 To ((hex2num(UCase(Mid(MotorolaBuffer, 2, 2))) / 4) - 1)
                                                DMR_Srec_image(AddressVal, 0) = hex2num(UCase(Mid(MotorolaBuffer, 10 + (PAddress * 4), 2)))
                                                DMR_Srec_image(AddressVal, 1) = hex2num(UCase(Mid(MotorolaBuffer, 12 + (PAddress * 4), 2)))
                                                DMR_Srec_image(AddressVal, 2) = hex2num(UCase(Mid(MotorolaBuffer, 14 + (PAddress * 4), 2)))
                                                'previously used DMRAddressKL27.. now recycling.. ok but later make distinction..
                                                ' we need code that reads the incoming file and detects start and stoping readcodes,
                                                'this will allow us to use the same routine to allow KL25, 27 implementations on both platforms..
                                                If AddressVal > EndofSRecord Then
                                                    EndofSRecord = AddressVal
                                                End If
                                                AddressVal = AddressVal + 2
                                                PAddress = PAddress + 2
                                            Next EachNibble
                                        End If
                                    ElseIf SucessMode = 2 Then
                                    End If
                                End If
                            Next i
                            Diskin.Close()
                            If WriteFlashDMR() Then
                                MsgBox("The firmware was programmed and verified.", MsgBoxStyle.OkOnly, "Radio Programming Successful!")
                            Else
                                MsgBox("The firmware did not verify.", MsgBoxStyle.Critical, "Error Upgrading Firmware!")
                            End If
                        Else
                            Diskin.Close()
                            MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
                        End If
                    End If
                Else
                    Diskin.Close()
                    MsgBox("Cannot Upgrade Firmware!, wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
                End If
            End If
        End With
        frmMain.Cursor = Cursors.Default  'return to default pointer.
        frmMain.EnableMenus("")
    End Sub
    ''''''''''''''''''''Main flash NXDN '''''''''''''''''''''
    Public Function WriteFlashNXDN() As Boolean
        Dim SBoxStartAddress As Integer
        Dim SBoxEndAddress As Integer
        Dim rqxPAGESIZE As Integer
        Dim Timeout As Double
        Dim ByteSendCounter As Integer

        Dim TryNum As Short
        Dim EchoCount As Integer
        Dim FWEcho() As Byte
        Dim fwbuffer() As Byte
        Dim CRC16 As Single 'needs to overflow, single is a 32 bytes type so 0xFFFF overflow to 0x00000000, usign uint16 or int16 will revert to fff after higher value.
        Dim Result As Integer
        Dim Reclidx As Integer
        Dim valstr As String
        Dim ErrEncountered As Double

        WriteFlashNXDN = True
        'find file name
        If System.IO.File.Exists(AppPath & "\FWEcho.txt") Then
            Kill(AppPath & "\FWEcho.txt")
        End If

        SBoxStartAddress = &H0
        SBoxEndAddress = &H15400

        '302000 addr in hex file

        'Since page is 1k, write &H0 .. 87040 / 1k = 8528
        '302000 / 1k = 752
        'block has to be 2k in size (increasing the pulse size at 1/2 ratio to mantain speed..

        rqxPAGESIZE = 1024 'this is too big of a chunk for the buffer.. change to 512, maybe.. 

        'formatting the screen for flash writing..
        frmMain.Cursor = Cursors.WaitCursor
        frmMain.ProgressBar1.Maximum = (SBoxEndAddress - SBoxStartAddress) / rqxPAGESIZE
        UpdateStatusBarText("", "Programming Firmware")
        'global sub for formatting the screen 
        'Currently hiding button state.. as user does not need to be bothered by micro random sequence changes.
        frmMain.ProgressBar1.Step = 1
        SetStatusBar()
        'make sure we are in the right routine:
        SendCommandToRadio("*64", 1, Echo, 6)

        'prepare for sending pages
        System.Threading.Thread.Sleep(550) 'time needed to return to serial write
        'If not in rqx_pcps program mode... erase military secret.. if not enabled!.
        TryNum = 0
        rqxPAGESIZE = 1024
        For Reclidx = 0 To (SBoxEndAddress - rqxPAGESIZE) / rqxPAGESIZE
            TryNum = 0
            Do
                'updating incrementing progress bar
                If (Reclidx < frmMain.ProgressBar1.Maximum) Then
                    frmMain.ProgressBar1.Value = Reclidx
                End If
                'we are doing something intensive here,
                '(not really, we seriously suspect the plugin timer counter)
                '  but it looks good regardless... 
                frmMain.pnlStatus.Refresh()
                frmMain.Refresh()

                Dim UpperStopAddress As Integer
                'write 1024 + previous address for stoping..
                UpperStopAddress = rqxPAGESIZE + SBoxStartAddress + (rqxPAGESIZE * Reclidx)


                'the value 0x4F00 is suppose to be divided by 2 for the word count .. 8956 .. 752 * 1024 =  88832 < 14 bytes short? 
                'make sure we address something like 4000 but increase ProgCounter by twice...(1024 bytes) NEED to rewrite the srec
                'Make sure that the read address for the bootloader software is not a problem and that it needs to be 1k spaced..
                'Serial timer really fast for 3000 bytes!! make it smaller..

                CRC16 = UpperStopAddress
                'recs strings were somehow to slow.. build a array of bytes by brute force
                'build a generic array..
                Dim rradiobuffer(0 To 3) As Byte
                rradiobuffer(0) = 3
                Dim x As String
                x = formattedHexint(UpperStopAddress, 6)
                rradiobuffer(1) = hex2num(Mid(x, 1, 2)) 'This is the new address for the boot command
                rradiobuffer(2) = hex2num(Mid(x, 3, 2)) ' addr 15-8
                rradiobuffer(3) = hex2num(Mid(x, 5, 2)) ' addr 7-0

                frmMain.SerialPort1.Write(rradiobuffer, 0, 4)
                System.Threading.Thread.Sleep(100)

                'Ror flash, update files fwdata..
                Dim fwdata As Integer
                fwdata = UpperStopAddress
                Dim z As Integer

                'Now sending 1024
                ReDim fwbuffer(0 To 1536 - 1)
                Echo3 = ""
                Dim fwindex As Integer
                fwindex = 0

                For z = UpperStopAddress To UpperStopAddress + rqxPAGESIZE - 1 Step 2
                    'The word string clocks in at 6 bytes per word! In the case of a 1024 byte word its a long string!

                    ' 2 bytes little indian format
                    fwbuffer(fwindex) = NXDN_Srec_image(z, 0)
                    CRC16 = CRC16 + fwbuffer(fwindex)

                    Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(z, 0))

                    fwbuffer(fwindex + 1) = NXDN_Srec_image(z, 1)
                    CRC16 = CRC16 + fwbuffer(fwindex + 1)

                    Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(z, 1))

                    fwbuffer(fwindex + 2) = NXDN_Srec_image(z, 2)
                    CRC16 = CRC16 + fwbuffer(fwindex + 2)

                    Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(z, 2))

                    fwindex = fwindex + 3
                Next

                frmMain.SerialPort1.Write(fwbuffer, 0, &H600)
                'Setting timeout here
                EchoCount = 0
                Timeout = DateAndTime.Timer
                Do Until (EchoCount >= 98 Or ErrEncountered > Timeout + 5)
                    EchoCount = frmMain.SerialPort1.BytesToRead
                    ErrEncountered = DateAndTime.Timer
                Loop
                If EchoCount >= 98 Then
                    EchoCount = frmMain.SerialPort1.BytesToRead
                    ReDim FWEcho(0 To EchoCount)
                    frmMain.SerialPort1.Read(FWEcho, 0, EchoCount)

                    ReadPage(UpperStopAddress)

                    Echo = formattedHex(FWEcho(97), 2)
                    Echo = Echo + (formattedHex(FWEcho(98), 2))
                    'ensures that max two passes are made.

                    If (Echo = Right(Hex(CRC16), 4)) Then
                        'leave loop
                        Exit Do
                    Else
                        'set flag to make 2nd try..
                        TryNum = TryNum + 1
                        If (TryNum = 2) Then
                            MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                            TryNum = 0
                            WriteFlashNXDN = False
                            GoTo line1000
                        End If
                        System.Threading.Thread.Sleep(20)
                    End If
                Else
                    'Second retry
                    TryNum = TryNum + 1
                    If (TryNum = 2) Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                        TryNum = 0
                        WriteFlashNXDN = False
                        GoTo line1000
                    End If
                    System.Threading.Thread.Sleep(20)
                End If
            Loop
        Next

        TryNum = 0
        Do
            'Writing address 0 when it should have been written correctly? to be fast, submitting address 0 as final try.
            'Disputable questioning the firmware origin or configuration.
            'manual crc16 caluclation to do quality control when verifying unique "0000" entry.
            'note that this value is added to the 'send' bytes of the 0x000000 flash page
            Dim UpperStopAddress As Integer
            UpperStopAddress = 0
            CRC16 = UpperStopAddress
            Dim rradiobuffer(0 To 3) As Byte
            rradiobuffer(0) = 3
            Dim x As String
            x = formattedHexint(UpperStopAddress, 6)
            rradiobuffer(1) = hex2num(Mid(x, 1, 2)) 'This is the new address for the boot command
            rradiobuffer(2) = hex2num(Mid(x, 3, 2)) ' addr 15-8
            rradiobuffer(3) = hex2num(Mid(x, 5, 2)) ' addr 7-0

            frmMain.SerialPort1.Write(rradiobuffer, 0, 4)
            System.Threading.Thread.Sleep(100)

            'Ror flash, update files fwdata..
            Dim fwdata As Integer
            fwdata = UpperStopAddress
            Dim z As Integer

            'Now sending 1024
            ReDim fwbuffer(0 To 1536 - 1)
            Echo3 = ""
            Dim fwindex As Integer
            fwindex = 0

            For z = UpperStopAddress To UpperStopAddress + rqxPAGESIZE - 1 Step 2
                'The word string clocks in at 6 bytes per word! In the case of a 1024 byte word its a long string!

                ' 2 bytes little indian format
                fwbuffer(fwindex) = NXDN_Srec_image(z, 0)
                CRC16 = CRC16 + fwbuffer(fwindex)

                Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(z, 0))

                fwbuffer(fwindex + 1) = NXDN_Srec_image(z, 1)
                CRC16 = CRC16 + fwbuffer(fwindex + 1)

                Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(z, 1))

                fwbuffer(fwindex + 2) = NXDN_Srec_image(z, 2)
                CRC16 = CRC16 + fwbuffer(fwindex + 2)

                Echo3 = Echo3 + ";" + CStr(NXDN_Srec_image(z, 2))

                fwindex = fwindex + 3
            Next

            frmMain.SerialPort1.Write(fwbuffer, 0, &H600)
            'Setting timeout here
            EchoCount = 0
            Timeout = DateAndTime.Timer
            Do Until (EchoCount >= 98 Or ErrEncountered > Timeout + 5)
                EchoCount = frmMain.SerialPort1.BytesToRead
                ErrEncountered = DateAndTime.Timer
            Loop
            If EchoCount >= 98 Then
                EchoCount = frmMain.SerialPort1.BytesToRead
                ReDim FWEcho(0 To EchoCount)
                frmMain.SerialPort1.Read(FWEcho, 0, EchoCount)

                ReadPage(UpperStopAddress)

                Echo = formattedHex(FWEcho(97), 2)
                Echo = Echo + (formattedHex(FWEcho(98), 2))
                'ensures that max two passes are made.


                If (Echo = Right(Hex(CRC16), 4)) Then
                    'leave loop
                    Exit Do
                Else
                    'set flag to make 2nd try..
                    TryNum = TryNum + 1
                    If (TryNum = 2) Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                        TryNum = 0
                        WriteFlashNXDN = False
                        GoTo line1000
                    End If
                    System.Threading.Thread.Sleep(20)
                End If
            Else
                'Second retry
                TryNum = TryNum + 1
                If (TryNum = 2) Then
                    MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                    TryNum = 0
                    WriteFlashNXDN = False
                    GoTo line1000
                End If
                System.Threading.Thread.Sleep(20)
            End If
        Loop
        'Returning to main code -> ending boot mode
        SendCommandToRadio("9", 0, Echo, 6)
line1000:
        frmMain.ProgressBar1.Visible = False
        frmMain.pnlStatus.Visible = False
        frmMain.Cursor = Cursors.Default  'return to default pointer.
    End Function
    ''''''''''''''''''''Main flash DMR '''''''''''''''''''''
    Public Function WriteFlashDMR() As Boolean
        Dim SBoxStartAddress As Integer
        Dim SBoxEndAddress As Integer
        Dim rqxPAGESIZE As Integer
        Dim ByteSendCounter As Integer

        Dim TryNum As Short
        Dim EchoCount As Integer
        Dim FWEcho() As Byte
        Dim fwbuffer() As Byte
        Dim CRC16 As Single 'needs to overflow, single is a 32 bytes type so 0xFFFF overflow to 0x00000000, usign uint16 or int16 will revert to fff after higher value.
        Dim Result As Integer
        Dim Reclidx As Integer
        Dim valstr As String
        Dim ErrEncountered As Double
        Dim BeginPage As Integer
        Dim Timeout As Double

        WriteFlashDMR = True
        'find file name
        If System.IO.File.Exists(AppPath & "\FWEcho.txt") Then
            Kill(AppPath & "\FWEcho.txt")
        End If

        SBoxStartAddress = &H0
        SBoxEndAddress = &H2A000  '302000 addr in hex file which is 170k

        'Since page is 1k, write &H0 .. 87040 / 1k = 8528
        '302000 / 1k = 752
        'block has to be 2k in size (increasing the pulse size at 1/2 ratio to mantain speed..

        rqxPAGESIZE = 1024

        'formatting the screen for flash writing..
        frmMain.Cursor = Cursors.WaitCursor
        frmMain.ProgressBar1.Maximum = (SBoxEndAddress - SBoxStartAddress) / (rqxPAGESIZE * 2)
        UpdateStatusBarText("", "Programming Firmware")
        'global sub for formatting the screen 
        'Currently hiding button state.. as user does not need to be bothered by micro random sequence changes.
        frmMain.ProgressBar1.Step = 1
        SetStatusBar()
        'make sure we are in the right routine:
        SendCommandToRadio("*64", 1, Echo, 6)

        'prepare for sending pages
        System.Threading.Thread.Sleep(550) 'time needed to return to serial write
        'If not in rqx_pcps program mode... erase military secret.. if not enabled!.
        TryNum = 0

        If FirstAddress >= 0 And FirstAddress < 2048 Then
            BeginPage = 0
        ElseIf FirstAddress >= 2048 And FirstAddress < 4096 Then
            BeginPage = 2048
        ElseIf FirstAddress >= 4096 And FirstAddress < 6144 Then
            BeginPage = 4096
        End If


        For Reclidx = 0 To (SBoxEndAddress - BeginPage) / (rqxPAGESIZE * 2)
            TryNum = 0
            Do
                'updating incrementing progress bar
                If (Reclidx < frmMain.ProgressBar1.Maximum) Then
                    frmMain.ProgressBar1.Value = Reclidx
                End If
                'we are doing something intensive here,
                '(not really, we seriously suspect the plugin timer counter)
                '  but it looks good regardless... 
                frmMain.pnlStatus.Refresh()
                frmMain.Refresh()

                Dim UpperStopAddress As Integer
                'write 2048 words per page from the first page
                UpperStopAddress = BeginPage + (rqxPAGESIZE * 2 * Reclidx)


                'the value 0x4F00 is suppose to be divided by 2 for the word count .. 8956 .. 752 * 1024 =  88832 < 14 bytes short? 
                'make sure we address something like 4000 but increase ProgCounter by twice...(1024 bytes) NEED to rewrite the srec
                'Make sure that the read address for the bootloader software is not a problem and that it needs to be 1k spaced..
                'Serial timer really fast for 3000 bytes!! make it smaller..

                CRC16 = UpperStopAddress
                'recs strings were somehow to slow.. build a array of bytes by brute force
                'build a generic array..
                Dim rradiobuffer(0 To 3) As Byte
                rradiobuffer(0) = 3
                Dim x As String
                x = formattedHexint(UpperStopAddress, 6)
                rradiobuffer(1) = hex2num(Mid(x, 1, 2)) 'This is the new address for the boot command
                rradiobuffer(2) = hex2num(Mid(x, 3, 2)) ' addr 15-8
                rradiobuffer(3) = hex2num(Mid(x, 5, 2)) ' addr 7-0

                frmMain.SerialPort1.Write(rradiobuffer, 0, 4)
                System.Threading.Thread.Sleep(100)

                'Ror flash, update files fwdata..
                Dim fwdata As Integer
                fwdata = UpperStopAddress
                Dim z As Integer

                'Now sending 2x1024   = 2048
                ReDim fwbuffer(0 To 3072 - 1) 'Makes sure that we have enough space for tx data
                Echo3 = ""
                Dim fwindex As Integer
                fwindex = 0


                'new rqx code already reads the address, needs only to be sent in as dword
                'data bytes per line = 16
                For z = UpperStopAddress To ((UpperStopAddress + (rqxPAGESIZE * 2)) - 1) Step 2
                    ' 2 bytes little indian format
                    fwbuffer(fwindex) = DMR_Srec_image(z, 0)
                    CRC16 = CRC16 + fwbuffer(fwindex)

                    Echo3 = Echo3 + ";" + CStr(DMR_Srec_image(z, 0))

                    fwbuffer(fwindex + 1) = DMR_Srec_image(z, 1)
                    CRC16 = CRC16 + fwbuffer(fwindex + 1)

                    Echo3 = Echo3 + ";" + CStr(DMR_Srec_image(z, 1))

                    fwbuffer(fwindex + 2) = DMR_Srec_image(z, 2)
                    CRC16 = CRC16 + fwbuffer(fwindex + 2)

                    Echo3 = Echo3 + ";" + CStr(DMR_Srec_image(z, 2))

                    fwindex = fwindex + 3
                Next

                frmMain.SerialPort1.Write(fwbuffer, 0, &HC00)
                'Setting timeout here
                EchoCount = 0
                Timeout = DateAndTime.Timer
                Do Until (EchoCount >= 194 Or ErrEncountered > Timeout + 5)
                    EchoCount = frmMain.SerialPort1.BytesToRead
                    ErrEncountered = DateAndTime.Timer
                Loop
                If EchoCount >= 194 Then
                    EchoCount = frmMain.SerialPort1.BytesToRead
                    ReDim FWEcho(0 To EchoCount)
                    frmMain.SerialPort1.Read(FWEcho, 0, EchoCount)

                    ReadPage(UpperStopAddress)

                    Echo = formattedHex(FWEcho(193), 2)
                    Echo = Echo + (formattedHex(FWEcho(194), 2))
                    'ensures that max two passes are made.

                    If (Echo = Right(Hex(CRC16), 4)) Then
                        'leave loop
                        Exit Do
                    Else
                        MsgBox("Echo returned  " & Echo & " , CRC16 my calc:" & Right(Hex(CRC16), 4))
                        'set flag to make 2nd try..
                        TryNum = TryNum + 1
                        If (TryNum = 2) Then
                            MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                            TryNum = 0
                            WriteFlashDMR = False
                            GoTo line1000
                        End If
                        System.Threading.Thread.Sleep(20)
                    End If
                Else
                    'Second retry
                    TryNum = TryNum + 1
                    If (TryNum = 2) Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                        TryNum = 0
                        WriteFlashDMR = False
                        GoTo line1000
                    End If
                    System.Threading.Thread.Sleep(20)
                End If
            Loop
        Next

        'Redesign for DMR>50, PWM LF and CF
        If WriteDMRFirstPage Then

            TryNum = 0
            Do
                'Writing address 0 when it should have been written correctly? to be fast, submitting address 0 as final try.
                'Disputable questioning the firmware origin or configuration.
                'manual crc16 caluclation to do quality control when verifying unique "0000" entry.
                'note that this value is added to the 'send' bytes of the 0x000000 flash page
                Dim UpperStopAddress As Integer
                UpperStopAddress = 0
                CRC16 = UpperStopAddress
                Dim rradiobuffer(0 To 3) As Byte
                rradiobuffer(0) = 3
                Dim x As String
                x = formattedHexint(UpperStopAddress, 6)
                rradiobuffer(1) = hex2num(Mid(x, 1, 2)) 'This is the new address for the boot command
                rradiobuffer(2) = hex2num(Mid(x, 3, 2)) ' addr 15-8
                rradiobuffer(3) = hex2num(Mid(x, 5, 2)) ' addr 7-0

                frmMain.SerialPort1.Write(rradiobuffer, 0, 4)
                System.Threading.Thread.Sleep(100)

                'Ror flash, update files fwdata..
                Dim fwdata As Integer
                fwdata = UpperStopAddress
                Dim z As Integer

                'Now sending 2x1024   = 2048
                ReDim fwbuffer(0 To 3072 - 1) 'Makes sure that we have enough space for tx data
                Echo3 = ""
                Dim fwindex As Integer
                fwindex = 0


                'new rqx code already reads the address, needs only to be sent in as dword
                'data bytes per line = 16
                For z = UpperStopAddress To ((UpperStopAddress + (rqxPAGESIZE * 2)) - 1) Step 2
                    ' 2 bytes little indian format
                    fwbuffer(fwindex) = DMR_Srec_image(z, 0)
                    CRC16 = CRC16 + fwbuffer(fwindex)

                    Echo3 = Echo3 + ";" + CStr(DMR_Srec_image(z, 0))

                    fwbuffer(fwindex + 1) = DMR_Srec_image(z, 1)
                    CRC16 = CRC16 + fwbuffer(fwindex + 1)

                    Echo3 = Echo3 + ";" + CStr(DMR_Srec_image(z, 1))

                    fwbuffer(fwindex + 2) = DMR_Srec_image(z, 2)
                    CRC16 = CRC16 + fwbuffer(fwindex + 2)

                    Echo3 = Echo3 + ";" + CStr(DMR_Srec_image(z, 2))

                    fwindex = fwindex + 3
                Next

                frmMain.SerialPort1.Write(fwbuffer, 0, &HC00)
                'Setting timeout here
                EchoCount = 0
                Timeout = DateAndTime.Timer
                Do Until (EchoCount >= 194 Or ErrEncountered > Timeout + 5)
                    EchoCount = frmMain.SerialPort1.BytesToRead
                    ErrEncountered = DateAndTime.Timer
                Loop
                If EchoCount >= 194 Then
                    EchoCount = frmMain.SerialPort1.BytesToRead
                    ReDim FWEcho(0 To EchoCount)
                    frmMain.SerialPort1.Read(FWEcho, 0, EchoCount)

                    ReadPage(UpperStopAddress)

                    Echo = formattedHex(FWEcho(193), 2)
                    Echo = Echo + (formattedHex(FWEcho(194), 2))
                    'ensures that max two passes are made.


                    If (Echo = Right(Hex(CRC16), 4)) Then
                        'leave loop
                        Exit Do
                    Else
                        'set flag to make 2nd try..
                        TryNum = TryNum + 1
                        If (TryNum = 2) Then
                            MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                            TryNum = 0
                            WriteFlashDMR = False
                            GoTo line1000
                        End If
                        System.Threading.Thread.Sleep(20)
                    End If
                Else
                    'Second retry
                    TryNum = TryNum + 1
                    If (TryNum = 2) Then
                        MsgBox("The flash failed to verify 2 times for location " & formattedHexint(UpperStopAddress, 2))
                        TryNum = 0
                        WriteFlashDMR = False
                        GoTo line1000
                    End If
                    System.Threading.Thread.Sleep(20)
                End If
            Loop
        End If


        'Returning to main code -> ending boot mode
        SendCommandToRadio("9", 0, Echo, 6)
line1000:
        frmMain.ProgressBar1.Visible = False
        frmMain.pnlStatus.Visible = False
        frmMain.Cursor = Cursors.Default  'return to default pointer.
    End Function

    Public Sub ReadPage(ByVal StructPtr As Integer)
        Dim DebugStream As IO.StreamWriter
        DebugStream = My.Computer.FileSystem.OpenTextFileWriter(AppPath & "\FWEcho.txt", True)
        DebugStream.WriteLine(StructPtr)
        DebugStream.WriteLine("Data Sent" & vbCrLf) 'to show where reply from radio is located
        DebugStream.WriteLine(Echo3 & vbCrLf)
        DebugStream.Close()
    End Sub
End Module
