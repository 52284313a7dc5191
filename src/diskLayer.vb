' Loads and saves radio data files and audio message files, and picks firmware files, using file
' dialogs and binary record I/O through shared structures. Each reader first reads five characters
' and compares them to a file ID ("RRCP5" for radio data, "RRAD1" for audio), then reopens the
' file to read the full record from its start. Loaded values go into shared globals such as
' RadioType, ModelName, fwrev, inbuf and AudioBuffer. Radio loading finishes through
' SearchBy_File_Info and frmMain.ModelProperties. MyCancel is set on some cancels and refused
' files.
Imports System.Array
Module DiskLayer
    '******************************************************************************
    Public Function saveRadioData() As Boolean

        'Get File name here
        Dim path As String
        Dim returnCode As Boolean
        returnCode = False
        frmMain.Refresh()
        SaveFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        SaveFileDialog1.FilterIndex = 2
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            path = SaveFileDialog1.FileName
            returnCode = writeData(RadioData, path)
        Else
            returnCode = True
        End If

        saveRadioData = returnCode

    End Function

    '******************************************************************************
    Public Function writeData(ByRef dataIn As t_Radio,
                              ByRef path As String) As Boolean


        On Error GoTo error_handler

        Dim fileNumber As Short

        fileNumber = CShort(FreeFile())

        DestRadio.FileID = "RRCP5"

        Dim i As Short
        ' Fills Future(0) to Future(12) with 50 to 62, for example Future(3) = 53.
        For i = 0 To 12
            DestRadio.Future(i) = CByte(i + 50)
        Next

        FileOpen(fileNumber, path, OpenMode.Binary)
        FilePut(fileNumber, DestRadio)
        FileClose(fileNumber)

        Return True

error_handler:
        FileClose(fileNumber)
        Return False

    End Function

    '******************************************************************************

    Public Function readRadioData() As Boolean

        'Get File name here
        Dim path As String
        Dim returnCode As Boolean
        returnCode = False
        frmMain.Refresh()
        openFileDialog1.Filter = "Radio Data Files (*.rdf)|*.rdf"
        openFileDialog1.FilterIndex = 2
        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Points the next dialog at the chosen folder: for "C:\Data\a.rdf" with SafeFileName
            ' "a.rdf", Mid keeps 13 - 5 - 1 = 7 characters, giving "C:\Data".
            openFileDialog1.InitialDirectory = Mid(openFileDialog1.FileName, 1, Len(openFileDialog1.FileName) - Len(openFileDialog1.SafeFileName) - 1)
            path = openFileDialog1.FileName

            If path <> "" Then
                returnCode = readData(RadioData, path)
            End If

        Else
            MyCancel = True
        End If

        readRadioData = returnCode

    End Function

    '******************************************************************************
    Public Function readData(ByRef dataIn As t_Radio, _
                              ByRef path As String) As Boolean
        Dim fileNumber As Short
        Dim dataBuffer(65536) As Byte 'RQX-PCPS uses 1024
        Dim mydata As String
        Dim i As Integer
        Dim CYmodel As Boolean = False
        Dim IDstring As String = ""

        On Error GoTo error_handler

        If Not My.Computer.FileSystem.FileExists(path) Then
            If InStr(path, "RQX-117DMR") Or InStr(path, "RQX-417DMR") Then
                MsgBox("The Model selected is not available at this time.", MsgBoxStyle.Critical, "Model Not Available")
            Else
                MyCancel = True
                MsgBox("File Not Found.  " & path, MsgBoxStyle.Critical, "File Not Found")
            End If
            Return False
        End If

        fileNumber = CShort(FreeFile())

        FileOpen(fileNumber, path, OpenMode.Binary, OpenAccess.Read)

        mydata = New String(" "c, 5)

        FileGet(fileNumber, mydata)

        ' Reopening puts the position back at the first byte, so FileGet reads the whole
        ' SourceRadio2 record, including its ID.
        If mydata = "RRCP5" Then
            FileClose(fileNumber)
            FileOpen(fileNumber, path, OpenMode.Binary, OpenAccess.Read)
            FileGet(fileNumber, SourceRadio2)
            For i = 0 To 1023
                dataBuffer(i) = SourceRadio2.Buf(i)
                IDstring = IDstring & formattedHex(dataBuffer(i), 2)
            Next

            RadioType = SourceRadio2.RadioType
            ModelName = SourceRadio2.ModelName
            ModelName = RTrim(ModelName)

            fwrev = SourceRadio2.fwrev
            FileClose(fileNumber)
        Else
            MsgBox("This doesn't appear to be a valid Radio data file...Please try again.", MsgBoxStyle.Critical, "Invalid Data File")
            readData = False
            FileClose(fileNumber)
            Exit Function
        End If

        ' Keeps the low seven bits and reads their hex digits as a decimal number: &H92 gives
        ' &H12, then "12", then 12; &H1A gives "1A", and Val stops at the letter, giving 1.
        RadioType = CByte(Val(Hex(RadioType And &H7F)))

        ' MURS programmers accept only the five listed model names; any other name sets MyCancel
        ' and returns False before the model lookup.
        If MURS_Programmer Then
            If ModelName = "RQX-111M" _
                Or ModelName = "RQX-121M-XT" _
                Or ModelName = "RQX-117M" _
                Or ModelName = "RQX-127M-XT" _
                Or ModelName = "RQX-127M-HD" Then CYmodel = True

            If CYmodel = False Then
                Beep()
                MsgBox("File is not a MURS Model! This programmer is for MURS models only!", MsgBoxStyle.Critical, "File Not MURS Model!")
                MyCancel = True
                Return False

            End If

        End If

        If SearchBy_File_Info(fwrev, RadioType, ModelName) = False Then
            Return False
        End If


        ' inbuf must be set before ModelProperties runs; the result of the second call decides
        ' whether loading succeeds.
        inbuf = dataBuffer  'used by ModelProperties()
        frmMain.ModelProperties()

        If frmMain.ModelProperties() = False Then
            Return False
        End If

        Return True
error_handler:
        FileClose(fileNumber)
        Return False
    End Function

    '***********************************************************************************
    Public Sub GetFirmwareFile()
        Dim path As String = ""
        open_FW_FileDialog.Filter = "Radio Data Files (*.srec)|*.srec"
        open_FW_FileDialog.FilterIndex = 1

        If open_FW_FileDialog.ShowDialog() = DialogResult.OK Then
            open_FW_FileDialog.InitialDirectory = Mid(open_FW_FileDialog.FileName, 1, Len(open_FW_FileDialog.FileName) - Len(open_FW_FileDialog.SafeFileName) - 1)
            path = open_FW_FileDialog.FileName

            If ProcType = ProcessorType.CY8C6 Then
                If path <> "" Then
                    frmMain.DisableMenus()
                    frmMain.pnlStatus.Visible = True
                    UpgradeFirmware_CY8C6(path)
                End If
            ElseIf RadioType0B = False Then
                If path <> "" Then
                    frmMain.DisableMenus()
                    frmMain.pnlStatus.Visible = True
                    UpgradeFirmware_KL27(path)
                End If
            ElseIf RadioType0B = True Then
                If path <> "" Then
                    frmMain.DisableMenus()
                    frmMain.pnlStatus.Visible = True
                    UpgradeFirmware_KL25(path)
                End If
            Else
                MsgBox("Cannot Upgrade Firmware!,wrong radio type or older hardware version", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens in the last folder used for audio files, or in the startup folder when none is stored,
    ''' and returns an empty string on cancel.
    ''' </summary>
    Public Function GetAudioFileName() As String
        ' Used to get audio file name {location}
        Dim path As String = ""
        Dim OpenFileDialog1 As New OpenFileDialog
        If SNDFileLocation = "" Then
            OpenFileDialog1.InitialDirectory = Application.StartupPath
        Else
            OpenFileDialog1.InitialDirectory = SNDFileLocation
        End If

        OpenFileDialog1.Filter = "Digital Audio Files (*.snd)|*.snd"   ' digital audio files
        OpenFileDialog1.FilterIndex = 2

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            path = OpenFileDialog1.FileName
            ' Stores the chosen file's folder, without the trailing backslash, for the next audio
            ' dialog.
            SNDFileLocation = Mid(OpenFileDialog1.FileName, 1, Len(OpenFileDialog1.FileName) - Len(OpenFileDialog1.SafeFileName) - 1)

        End If
        Return path
    End Function
    Public Function SaveAudioFileName() As String
        ' Used to save audio file name {location}
        Dim path As String = ""
        Dim OpenFileDialog1 As New SaveFileDialog
        OpenFileDialog1.Filter = "Digital Audio Files (*.snd)|*.snd"
        OpenFileDialog1.FilterIndex = 2
        If SNDFileLocation = "" Then
            OpenFileDialog1.InitialDirectory = Application.StartupPath
        Else
            OpenFileDialog1.InitialDirectory = SNDFileLocation
        End If
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            path = OpenFileDialog1.FileName
            ' Same folder calculation as GetAudioFileName, with the name length taken from
            ' Path.GetFileName.
            SNDFileLocation = Mid(OpenFileDialog1.FileName, 1, Len(OpenFileDialog1.FileName) - Len(System.IO.Path.GetFileName(OpenFileDialog1.FileName)) - 1)
        End If
        Return path
    End Function

    ''' <summary>
    ''' Deletes any existing file first, ignoring failure, then writes AudioData in one FilePut;
    ''' returns False when the file cannot be opened and True after the write.
    ''' </summary>
    Public Function SaveAudioFile() As Boolean
        'Save Audio File
        Dim fileNumber As Short = CShort(FreeFile())
        Dim Succesful As Boolean = False
        Try
            Kill(Audio_File_Name)
        Catch ex As Exception
            'File Does not exist
        End Try

        Try
            FileOpen(fileNumber, Audio_File_Name, OpenMode.Binary)
        Catch ex As Exception
            MsgBox("Can not access " & Audio_File_Name & " " & ex.Message)
            FileClose(fileNumber)
            Exit Function
        End Try

        ' GetAudioFile accepts only records starting with "RRAD1", and it checks BufLen against
        ' the buffer length written here.
        AudioData.FileID = "RRAD1"
        AudioData.MessagesRecorded = RadioData.MessageData.MessagesRecorded
        AudioData.MessagesEnabled = RadioData.MessageData.MessagesEnabled '- MURS VOX toggle state flag
        AudioData.BufLen = ByteBuffer2.Length
        AudioData.Buf = ByteBuffer2
        FilePut(fileNumber, AudioData)
        FileClose(fileNumber)
        Succesful = True

        Return Succesful

    End Function

    ''' <summary>
    ''' Reads an "RRAD1" audio record, checks it, then copies its message flags into RadioData and
    ''' its samples into AudioBuffer; an invalid file shows a message and leaves RadioData and
    ''' AudioBuffer unchanged.
    ''' </summary>
    Public Sub GetAudioFile(ByVal AudioFilename As String)

        Dim dataBuffer(65536) As Byte
        Dim mydata As String
        Dim i As Integer = 0

        Dim fileNumber As Short = CShort(FreeFile())
        Try
            FileOpen(fileNumber, AudioFilename, OpenMode.Binary, OpenAccess.Read)
        Catch ex As Exception
            MsgBox("Can not access " & AudioFilename & " " & ex.Message)
            FileClose(fileNumber)
            Exit Sub
        End Try

        mydata = New String(" "c, 5)
        FileGet(fileNumber, mydata)

        If mydata = "RRAD1" Then
            FileClose(fileNumber)
            FileOpen(fileNumber, AudioFilename, OpenMode.Binary, OpenAccess.Read)

            FileGet(fileNumber, AudioData)

            ' BufLen must lie in 0 to Buf.Length, which keeps the ReDim and the copy below in
            ' range.
            If AudioData.Buf Is Nothing OrElse AudioData.BufLen < 0 OrElse AudioData.BufLen > AudioData.Buf.Length Then
                MsgBox("This doesn't appear to be a valid audio data file...Please try again.", MsgBoxStyle.Critical, "Invalid Data File")
                FileClose(fileNumber)
                Exit Sub
            End If

            RadioData.MessageData.MessagesRecorded = AudioData.MessagesRecorded
            RadioData.MessageData.MessagesEnabled = AudioData.MessagesEnabled '- MURS VOX toggle state flag

            ' ReDim with upper bound BufLen gives BufLen + 1 elements. With BufLen 1000 and a
            ' 1000-byte Buf, 1000 bytes are copied and the last element stays 0; with BufLen 999,
            ' all 1000 bytes fit.
            ReDim AudioBuffer(AudioData.BufLen)
            FileClose(fileNumber)

            Array.Copy(AudioData.Buf, 0, AudioBuffer, 0, Math.Min(AudioBuffer.Length, AudioData.Buf.Length))

        Else
            MsgBox("This doesn't appear to be a valid audio data file...Please try again.", MsgBoxStyle.Critical, "Invalid Data File")
            FileClose(fileNumber)
            Exit Sub
        End If

        FileClose(fileNumber)


    End Sub

End Module
