' Radio > Upgrade RQX Firmware and Upgrade NXDN Firmware against the radio stand-in's boot
' loaders, with small firmware files made here.
<Collection("main form")>
Public Class FirmwareTests
    Inherits RadioTestCase
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "rqx-firmware")
    Private Const Complete As String = "Firmware Update: Radio Firmware Update Complete. Radio has been turned off."

    Public Sub New(fixture As MainForm)
        MyBase.New(fixture)
        Directory.CreateDirectory(folder)
    End Sub

    ' Some made program bytes, carrying the revision the stand-in reports ("FWREV" and two
    ' digits).
    Private Shared Function Code(length As Integer, Optional revision As String = "01") As Byte()
        Dim bytes = Enumerable.Range(0, length).Select(Function(i) CByte((i * 7 + 3) Mod 251)).ToArray()
        Text.Encoding.ASCII.GetBytes("FWREV" & revision).CopyTo(bytes, 16)
        Return bytes
    End Function

    ' An .srec file: its radio type line, a header, then S3 records of 16 bytes with their
    ' checksums (the one of record badRecord made wrong).
    Private Function Srec(name As String, radioType As String, parts As (At As Long, Bytes As Byte())(), Optional badRecord As Integer = -1) As String
        Dim lines As New List(Of String) From {"RADIOTYPE=" & radioType, "S00F000068656C6C6F202020202000003C"}
        For Each part In parts
            For offset = 0 To part.Bytes.Length - 1 Step 16
                Dim bytes = BitConverter.GetBytes(CUInt(part.At + offset)).Reverse().Concat(part.Bytes.Skip(offset).Take(16)).ToList()
                bytes.Insert(0, CByte(bytes.Count + 1))
                Dim sum = 255 - bytes.Sum(Function(b) CInt(b)) Mod 256 + If(lines.Count = badRecord, 1, 0)
                lines.Add("S3" & String.Concat(bytes.Select(Function(b) b.ToString("X2"))) & (sum Mod 256).ToString("X2"))
            Next
        Next
        lines.Add("S70500000000FA")
        Return Write(name, lines)
    End Function

    ' Writes a firmware file of those lines into the folder.
    Private Function Write(name As String, lines As List(Of String)) As String
        Dim file = Path.Combine(folder, name)
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function

    ' Flashes with Radio > Upgrade RQX Firmware, answering the file choice with file.
    Private Function Upgrade(file As String, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Return main.Run(Sub() main.Form.tsmradioFirmware.PerformClick(), MainForm.FileChoice(file), answer)
    End Function

    <Fact>
    Public Sub KL27RadioTakesItsFirmwareAndRefusesAFileForAnotherRadio()
        Radio.Plug(main, "RQX-417NX")
        Dim kl = {(&H8000L, Code(1024)), (&H10000L, Code(2048))}
        Assert.Equal({"RQXPCPS: This file is not for this radio!"}, Upgrade(Srec("dmr.srec", "RQX411_DMRREV2", kl)))
        Assert.Equal({Complete}, Upgrade(Srec("nx.srec", "RQX411RDA_NX", kl)))
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.Equal("RQX-417NX", ModelName)
    End Sub

    <Fact>
    Public Sub KL25RadioTakesItsFirmwareAndOneThatStopsAnsweringIsReported()
        Radio.Plug(main, "RQX-417DMR")
        Dim file = Srec("dmr.srec", "RQX411_DMRREV2", {(&H8000L, Code(1024)), (&H10000L, Code(2048))})
        Assert.Equal({Complete}, Upgrade(file))
        Dim messages = main.Run(Sub() main.Form.tsmradioFirmware.PerformClick(),
                                Sub(f)
                                    Radio.Hang()
                                    MainForm.FileChoice(file)(f)
                                End Sub)
        Assert.Equal({"Firmware Update Error: Radio Firmware did not update. Radio did not enter boot mode."}, messages)
    End Sub

    <Fact>
    Public Sub CY8C6RadioTakesOnlyAFileWithItsEndMarkAndOffersTheReflashFromItsBootLoader()
        Radio.Plug(main, "RQX-411")
        Dim app = (&H10010000L, Code(2048))
        Dim mark = Enumerable.Range(1, 16).Select(Function(i) CByte(i)).ToArray()
        mark(12) = &HDE : mark(13) = &HAD : mark(14) = &HBE : mark(15) = &HEF
        Dim unmarked = Upgrade(Srec("unmarked.srec", "RQX411RDA-INF", {app}), DialogResult.No)
        Assert.Equal({"Error in file!: Firmware file missing ""Deadbeef""."}, unmarked)
        Dim reflash = main.Run(Sub() main.Form.mradioRead.PerformClick(), MainForm.FileChoice(Srec("inf.srec", "RQX411RDA-INF", {app, (&H1003FFF0L, mark)})), DialogResult.Yes)
        Assert.StartsWith("Bad Firmware!: Firmware in the radio is corrupt.", reflash(0))
        Assert.Contains(Complete, reflash)
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
    End Sub

    <Fact>
    Public Sub AFileWithABadRecordIsNotFlashed()
        Radio.Plug(main, "RQX-417NX")
        Dim failed = Upgrade(Srec("bad.srec", "RQX411RDA_NX", {(&H8000L, Code(1024)), (&H10000L, Code(2048))}, badRecord:=5), DialogResult.No)
        Assert.Equal(2, failed.Count)
        Assert.StartsWith("RQXPCPS: Failed Checksum at line = 5.", failed(0))
        Assert.StartsWith("Radio Firmware Update failed: ", failed(1))
    End Sub

    ' An Intel HEX file for the digital board: 24-bit words in 4 bytes each, at twice their address.
    Private Function IntelHex(name As String, radioType As String, words As Integer, revision As String) As String
        Dim lines As New List(Of String) From {"RADIOTYPE=" & radioType, ":020000040000FA"}
        Dim bytes = Code(words * 3, revision)
        For word = 0 To words - 1 Step 4
            Dim record As New List(Of Byte) From {16, CByte(word * 4 >> 8), CByte(word * 4 And 255), 0}
            For w = word To word + 3
                record.AddRange(bytes.Skip(w * 3).Take(3)) : record.Add(0)
            Next
            lines.Add(":" & String.Concat(record.Select(Function(b) b.ToString("X2"))) & ((256 - record.Sum(Function(b) CInt(b)) Mod 256) Mod 256).ToString("X2"))
        Next
        lines.Add(":00000001FF")
        Return Write(name, lines)
    End Function

    <Fact>
    Public Sub DsPIC33FBoardTakesItsFirmwareAndReportsItsRevision()
        Radio.Plug(main, "RQX-417NX", "--bad-board")
        Dim board = IntelHex("nx.hex", "RQX-117NX", 2048, "07")
        Dim messages = main.Run(Sub() main.Form.mradioRead.PerformClick(), MainForm.FileChoice(board))
        Assert.Equal({"NXDN Board Error!: NXDN board in flash programming mode. Starting flash programming.",
                      "Radio Programming Successful!: The firmware was programmed and verified."}, messages)
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.Equal(7, NXDN_DMR_fwrev)
    End Sub
End Class
