<Collection("main form")>
Public Class MainFormTests
    Private ReadOnly main As frmMain, status As String

    Public Sub New(fixture As MainForm)
        main = fixture.Form
        status = fixture.StatusAtStart
    End Sub

    <Fact>
    Public Sub MainFormStartsWithTheModelList()
        Assert.Equal("Dis-Connected", status)
        Assert.Equal(48, main.cmbType.Items.Count)
        Assert.Equal("RQX-111  VHF Callbox", main.cmbType.Items(0))
        Assert.Equal("RQX-417DMR-HD-CANADA   UHF Callbox", main.cmbType.Items(46))
    End Sub
End Class
