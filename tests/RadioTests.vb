Imports System.IO

' Radio jobs through the program's own Comm code against the radio stand-in.
<Collection("main form")>
Public Class RadioTests
    Implements IDisposable
    Private ReadOnly main As MainForm

    Public Sub New(fixture As MainForm)
        main = fixture
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Radio.Stop()
    End Sub

    ' Starts the radio and waits for the program to find its cable (DetectUSB).
    Private Sub Plug(model As String, Optional options As String = "")
        Radio.Start(model, options)
        For i = 1 To 100
            If main.Form.lblComStatus.Text = "Connected" AndAlso main.Form.mradioRead.Enabled Then Return
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal("Connected", main.Form.lblComStatus.Text)
    End Sub

    <Fact>
    Public Sub CableDetectionReadAndProgram()
        Plug("RQX-417")
        Assert.True(main.Form.mradioRead.Enabled)
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.Equal("RQX-417", ModelName)
        Assert.StartsWith("RQX-417 ", CStr(main.Form.cmbType.SelectedItem))
        Assert.Equal("30", main.Form.rtbResetTime.Text)
        Assert.Equal("", main.Form.rtbCustID.Text)
        main.Run(Sub() main.Form.rtbCustID.Text = "LOBBY")
        Assert.Equal({"Radio Programming: Radio Programming Complete."}, main.Run(Sub() main.Form.mradioProgram.PerformClick()))
        main.Run(Sub() main.Form.rtbCustID.Text = "")
        Assert.Empty(main.Run(Sub() main.Form.mradioRead.PerformClick()))
        Assert.Equal("LOBBY", main.Form.rtbCustID.Text)
    End Sub
End Class
