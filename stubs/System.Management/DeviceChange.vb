' Stand-in for Windows' device notification: when a USB device comes or goes, Windows sends
' WM_DEVICECHANGE (DBT_DEVNODES_CHANGED) to every top-level window. Here the devices are the
' lines of the list named by RQX_USB_DEVICES (see Wmi.vb), so a change of that list is passed
' to the program's open forms the same way. It starts with the first WMI query.

Namespace System.Management

    Friend NotInheritable Class DeviceChange
        Private Const WM_DEVICECHANGE As Integer = &H219
        Private Const DBT_DEVNODES_CHANGED As Integer = 7
        Private Shared started As Boolean

        Friend Shared Sub Start()
            If started Then Return
            started = True
            Dim watcher As New Thread(AddressOf Watch) With {.IsBackground = True}
            watcher.Start()
        End Sub

        Private Shared Function Devices() As String
            Dim listPath As String = Environment.GetEnvironmentVariable("RQX_USB_DEVICES")
            Try
                Return If(String.IsNullOrEmpty(listPath) OrElse Not File.Exists(listPath), "", File.ReadAllText(listPath))
            Catch ex As IOException
                Return Nothing
            End Try
        End Function

        Private Shared Sub Watch()
            Dim seen As String = Devices()
            Do
                Thread.Sleep(200)
                Dim now As String = Devices()
                If now Is Nothing OrElse now = seen Then Continue Do
                seen = now
                If Application.OpenForms.Count = 0 Then Continue Do
                Application.OpenForms(0).BeginInvoke(New MethodInvoker(AddressOf Broadcast))
            Loop
        End Sub

        Private Shared Sub Broadcast()
            Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
            For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
                wndProc.Invoke(form, New Object() {Message.Create(form.Handle, WM_DEVICECHANGE, New IntPtr(DBT_DEVNODES_CHANGED), IntPtr.Zero)})
            Next
        End Sub
    End Class
End Namespace
