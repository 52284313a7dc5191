' The radio stand-in (stubs/RadioStandIn) on the cable: socat joins ./COM7, which the program
' opens, to the radio's end; the stand-in is started as the model a test wants.
Public Class Radio
    Private Shared socat As Process
    Private Shared standIn As Process

    Public Shared Sub Start(model As String, Optional options As String = "")
        [Stop]()
        If socat Is Nothing Then
            socat = Process.Start("socat", "pty,raw,echo=0,link=COM7 pty,raw,echo=0,link=radio7")
            Threading.Thread.Sleep(1000)
        End If
        Dim exe = Path.Combine(Application.StartupPath, "..", "..", "..", "..", "stubs", "RadioStandIn", "bin", "Release", "net48", "RadioStandIn.exe")
        standIn = Process.Start(New ProcessStartInfo("mono", """" & exe & """ radio7 7 " & model & " " & options) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        standIn.StandardOutput.ReadLine() ' "radio <model> on COM7" once it listens
    End Sub

    ' Starts the radio and waits for the program to find its cable (DetectUSB), once it has seen
    ' the cable of a radio stopped before go.
    Public Shared Sub Plug(main As MainForm, model As String, Optional options As String = "")
        [Stop]()
        Until(Function() main.Form.lblComStatus.Text <> "Connected")
        Start(model, options)
        If Until(Function() main.Form.lblComStatus.Text = "Connected" AndAlso main.Form.mradioRead.Enabled) Then Return
        Assert.Equal("Connected", main.Form.lblComStatus.Text)
    End Sub

    ' Waits until what the program shows holds, for at most tenths of a second; says whether it does.
    Public Shared Function Until(shown As Func(Of Boolean), Optional tenths As Integer = 100) As Boolean
        For i = 1 To tenths
            If shown() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    ' Takes the radio and its cable away, at the end of the tests.
    Public Shared Sub Unplug()
        [Stop]()
        If socat IsNot Nothing Then socat.Kill()
    End Sub

    ' The radio stops answering; its cable stays.
    Public Shared Sub Hang()
        Process.Start("kill", "-STOP " & standIn.Id).WaitForExit()
    End Sub

    ' A hung radio answers again.
    Public Shared Sub [Resume]()
        Process.Start("kill", "-CONT " & standIn.Id).WaitForExit()
    End Sub

    ' The radio stops and its cable goes, as when it is pulled.
    Public Shared Sub [Stop]()
        If standIn Is Nothing Then Return
        [Resume]()
        Process.Start("kill", standIn.Id.ToString()).WaitForExit()
        standIn.WaitForExit()
        standIn = Nothing
    End Sub
End Class

' A test class whose tests plug in the radio stand-in; the radio stops after each test.
Public MustInherit Class RadioTestCase
    Implements IDisposable
    Protected ReadOnly main As MainForm

    Protected Sub New(fixture As MainForm)
        main = fixture
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Radio.Stop()
    End Sub
End Class
