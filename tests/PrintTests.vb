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

    ' Chooses in File > Page Setup landscape or portrait and, when given, margins; returns the
    ' margins the dialog showed.
    Private Function PageSetup(orientation As String, Optional margins As String() = Nothing) As String()
        Dim shown As String() = Nothing
        Assert.Empty(main.Run(Sub() main.Form.mfilePageSetup.PerformClick(),
                 Sub(f)
                     Dim controls = MainForm.AllControls(f)
                     controls.OfType(Of RadioButton)().First(Function(r) r.Text.Replace("&", "") = orientation).Checked = True
                     Dim boxes = controls.OfType(Of TextBox)().ToList()
                     shown = boxes.Select(Function(b) b.Text).ToArray()
                     For m = 0 To If(margins Is Nothing, -1, boxes.Count - 1)
                         boxes(m).Text = margins(m)
                     Next
                     controls.OfType(Of Button)().First(Function(b) b.Text.Contains("OK")).PerformClick()
                 End Sub))
        Return shown
    End Function

    ' Every line of the report (PBox) is in the printed text (where Mono's larger print font
    ' wraps a line, its parts follow one another).
    Private Shared Sub AssertEveryLinePrinted(pdfText As String)
        Dim words = Function(line As String) String.Concat(line.Split({" "c, vbTab, vbCr, vbLf, ChrW(12)}, StringSplitOptions.RemoveEmptyEntries))
        Dim printed = words(pdfText)
        Dim missing = PBox.Text.Split({vbLf}, StringSplitOptions.None).Select(words).Where(Function(l) l <> "" AndAlso Not printed.Contains(l)).ToList()
        Assert.Empty(missing)
    End Sub

    <Fact>
    Public Sub PageSetupChoiceHoldsForTheNextPrintAndEveryLineLandsOnAPage()
        main.ChooseModel(main.Form.cmbType.Items.Cast(Of String)().ToList().FindIndex(Function(m) m.StartsWith("RQX-117M ")))
        Dim defaults = PageSetup("Landscape")
        Dim pdf = PrintToPdf()
        Dim size = pdf(1).Split({vbLf}, StringSplitOptions.None).First(Function(l) l.StartsWith("Page size:")).Split(" "c).Where(Function(w) IsNumeric(w)).Select(Function(w) Val(w)).ToArray()
        Assert.True(size(0) > size(1), pdf(1))
        AssertEveryLinePrinted(pdf(0))
        PageSetup("Landscape", defaults.Select(Function(m) "60").ToArray())
        pdf = PrintToPdf()
        Assert.Matches("Pages: +[2-9]", pdf(1))
        AssertEveryLinePrinted(pdf(0))
        PageSetup("Portrait", defaults)
        AssertEveryLinePrinted(PrintToPdf()(0))
    End Sub

    ' A channel that sends a selcall ID code prints the ID code table, each of its tones.
    <Fact>
    Public Sub ASelcallChannelPrintsTheWholeIDCodeTable()
        main.Run(Sub() main.Form.mEdit_Frequency.PerformClick(),
                 Sub(f)
                     Dim chnl = DirectCast(f, frmConvChnl)
                     chnl.OptIDCodeEn.Checked = True
                     chnl.rtbIDCode.Text = "123"
                     chnl.cmdDone.PerformClick()
                 End Sub)
        Assert.Empty(main.Run(Sub() main.Form.mfilePrintPreview.PerformClick(), Sub(f) f.Close()))
        Assert.Matches("(?m)^  2 +\S+ +6 +\S+ +A +\S+ +REPEAT +\S+\r?\n  3 +\S+ +7 +\S+ +B +\S+", PBox.Text)
    End Sub

    ' The preview renders the report each time, also after a print; only Print prints.
    <Fact>
    Public Sub PrintPreviewShowsTheReportEachTimeAndOnlyPrintPrints()
        Directory.CreateDirectory(pdfFolder)
        Dim before = Directory.GetFiles(pdfFolder).Length
        Dim pages As New List(Of Integer)
        Dim preview = Sub() Assert.Empty(main.Run(Sub() main.Form.mfilePrintPreview.PerformClick(),
                                                  Sub(f)
                                                      pages.Add(PreviewPages(f))
                                                      f.Close()
                                                  End Sub))
        preview() : preview() : preview()
        PrintToPdf()
        preview()
        Threading.Thread.Sleep(5000)
        Assert.Equal({1, 1, 1, 1}, pages)
        Assert.Equal(before + 1, Directory.GetFiles(pdfFolder).Length)
        Assert.Contains("CUSTOMER ID:                  NORTH GATE", PBox.Text)
    End Sub

    ' The pages the preview's control holds once it has rendered (none when it failed).
    Private Shared Function PreviewPages(f As Form) As Integer
        Dim control = MainForm.AllControls(f).OfType(Of PrintPreviewControl)().First()
        For i = 1 To 50
            Application.DoEvents()
            Dim infos = CType(GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(control), Array)
            If infos IsNot Nothing AndAlso infos.Length > 0 Then Return infos.Length
            Threading.Thread.Sleep(100)
        Next
        Return 0
    End Function
End Class
