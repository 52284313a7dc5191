' File > Page Setup, Print Preview and Print, as frmMain calls NewPrint, for a model chosen
' without a radio; the default printer is CUPS's PDF printer, which writes to ~/PDF.
<Collection("main form")>
Public Class PrintTests
    Private ReadOnly main As MainForm
    Private ReadOnly pdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Public Sub New(fixture As MainForm)
        main = fixture
        main.ChooseModel(6)
        main.Run(Sub() main.Form.rtbCustID.Text = "NORTH GATE")
    End Sub

    ' Prints through File > Print and returns the PDF's text and its pdfinfo.
    Private Function PrintToPdf() As String()
        Directory.CreateDirectory(pdfFolder)
        Dim before = Directory.GetFiles(pdfFolder)
        Assert.Empty(main.Run(Sub() main.Form.mfilePrint.PerformClick(), Sub(f) f.DialogResult = DialogResult.OK))
        Dim pdf As String = Nothing, info As String = ""
        For i = 1 To 100
            Threading.Thread.Sleep(300)
            pdf = Directory.GetFiles(pdfFolder).Except(before).FirstOrDefault()
            If pdf Is Nothing Then Continue For
            info = Tool("pdfinfo", pdf)
            If info.Contains("Page size:") Then Exit For
        Next
        Return {Tool("pdftotext", "-layout " & pdf & " -"), info}
    End Function

    Private Shared Function Tool(name As String, args As String) As String
        Dim p = Process.Start(New ProcessStartInfo(name, args) With {.RedirectStandardOutput = True, .UseShellExecute = False})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    <Fact>
    Public Sub PrintSendsTheReportOfTheLoadedSettingsToThePrinter()
        Dim pdf = PrintToPdf()
        Assert.Contains("RADIO MODEL: RQX-411", pdf(0))
        Assert.Contains("NORTH GATE", pdf(0))
        Assert.Contains("RX: 462.150000", pdf(0))
    End Sub

    <Fact>
    Public Sub PageSetupChoiceHoldsForTheNextPrintAndTheReportRunsOnToMorePages()
        Assert.Empty(main.Run(Sub() main.Form.mfilePageSetup.PerformClick(),
                 Sub(f)
                     Dim controls = MainForm.AllControls(f)
                     controls.OfType(Of RadioButton)().First(Function(r) r.Text.Replace("&", "") = "Landscape").Checked = True
                     For Each margin In controls.OfType(Of TextBox)()
                         margin.Text = "60"
                     Next
                     controls.OfType(Of Button)().First(Function(b) b.Text.Contains("OK")).PerformClick()
                 End Sub))
        Dim pdf = PrintToPdf()
        Dim size = pdf(1).Split({vbLf}, StringSplitOptions.None).First(Function(l) l.StartsWith("Page size:")).Split(" "c).Where(Function(w) IsNumeric(w)).Select(Function(w) Val(w)).ToArray()
        Assert.True(size(0) > size(1), pdf(1))
        Assert.Matches("Pages: +[2-9]", pdf(1))
        Assert.Contains("NORTH GATE", pdf(0))
        main.Run(Sub() main.Form.mfilePageSetup.PerformClick(),
                 Sub(f)
                     Dim controls = MainForm.AllControls(f)
                     controls.OfType(Of RadioButton)().First(Function(r) r.Text.Replace("&", "") = "Portrait").Checked = True
                     For Each margin In controls.OfType(Of TextBox)()
                         margin.Text = "25"
                     Next
                     controls.OfType(Of Button)().First(Function(b) b.Text.Contains("OK")).PerformClick()
                 End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheReport()
        Dim shown As Boolean
        Dim messages = main.Run(Sub() main.Form.mfilePrintPreview.PerformClick(),
                                Sub(f)
                                    shown = TypeOf f Is PrintPreviewDialog
                                    f.Close()
                                End Sub)
        Assert.Empty(messages)
        Assert.True(shown)
        Assert.Contains("CUSTOMER ID:                  NORTH GATE", PBox.Text)
        Assert.Contains("RX: 462.150000", PBox.Text)
    End Sub
End Class
