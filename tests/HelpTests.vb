Imports System.IO

' Help > RQX-PCPS Programmer, through menuHelp_Click and StartDoc.
<Collection("main form")>
Public Class HelpTests
    Private ReadOnly main As MainForm

    Public Sub New(fixture As MainForm)
        main = fixture
    End Sub

    <Fact>
    Public Sub AManualOpensInTheViewerAndAMissingOneIsNotFound()
        Dim manual = Path.Combine(Application.StartupPath, "RQX-PCPS_Programmer.pdf")
        main.ChooseModel(6) ' an RQX-411, whose manual this is
        Try
            Assert.Empty(main.Run(Sub() main.Form.tsmQ_Series.PerformClick()))
            Threading.Thread.Sleep(1000)
            Assert.NotEmpty(Process.GetProcessesByName("mupdf-x11"))
            File.Move(manual, manual & ".away")
            Dim messages = main.Run(Sub() main.Form.tsmQ_Series.PerformClick())
            Assert.True(messages.Count = 1 AndAlso messages(0).EndsWith(": File not found"), String.Join("|", messages))
        Finally
            If File.Exists(manual & ".away") Then File.Move(manual & ".away", manual)
            For Each viewer In Process.GetProcessesByName("mupdf-x11")
                viewer.Kill()
            Next
        End Try
    End Sub
End Class
