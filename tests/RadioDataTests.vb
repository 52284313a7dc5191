' The rules Read Radio and Program Radio rest on: InBuftoRadioData decodes the radio's memory
' image, RadioDataToOutbuf encodes it again.
<Collection("main form")>
Public Class RadioDataTests
    Private ReadOnly main As MainForm

    Public Sub New(fixture As MainForm)
        main = fixture
    End Sub

    <Fact>
    Public Sub EncodingADecodedImageGivesItBack()
        main.ChooseModel(6)
        Dim image = File.ReadAllBytes(Path.Combine(Application.StartupPath, "RQX-411_default.rdf")).Skip(55).Take(1024).ToArray()
        image(0) = &H1A : image(1) = &H45 : image(9) = 77 : image(36) = image(36) Or 32
        Text.Encoding.ASCII.GetBytes("GATE 7").CopyTo(image, 152)
        Text.Encoding.ASCII.GetBytes("SECRET").CopyTo(image, 187)
        image(208) = 5 : image(209) = 33
        main.Run(Sub()
                     Array.Clear(inbuf, 0, inbuf.Length)
                     image.CopyTo(inbuf, 0)
                     Assert.True(InBuftoRadioData(RadioData, inbuf))
                     Array.Clear(inbuf, 0, inbuf.Length)
                     RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId)
                 End Sub)
        Assert.Equal("GATE 7", RadioData.UserPrefs.EECust)
        Assert.Equal("SECRET", RadioData.Hidden.Password)
        Assert.Equal(CByte(32), RadioData.UserPrefs.InbandSignal)
        Dim ranges = {0, 1, 8, 17, 32, 131, 152, 198, 209, 210, 461, 485, 711, 718, 800, 831, 861, 863, 960, 1022}
        For r = 0 To ranges.Length - 1 Step 2
            For at = ranges(r) To ranges(r + 1)
                Assert.True(image(at) = outBuf(at), "byte " & at & ": " & image(at) & " became " & outBuf(at))
            Next
        Next
    End Sub
End Class
