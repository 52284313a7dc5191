' WMI stand-in: Mono does not implement System.Management, so this small library takes its
' place for the two queries the program makes to find its USB cable. It answers them from the
' USB devices listed, one a line ("<PnP device id> <name>"), in the file named by the
' environment variable RQX_USB_DEVICES; with no file or an empty one, no device is attached.

Namespace System.Management

    Public Class ManagementObjectSearcher
        Implements IDisposable
        Private ReadOnly queryString As String

        Public Sub New(ByVal query As String)
            queryString = query
            DeviceChange.Start()
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection
            Dim listPath As String = Environment.GetEnvironmentVariable("RQX_USB_DEVICES")
            If String.IsNullOrEmpty(listPath) OrElse Not File.Exists(listPath) Then Return result
            Dim wanted As String = Nothing
            Dim at As Integer = queryString.IndexOf("'")
            ' Win32_PnPEntity Where DeviceID = '...': WQL doubles each backslash in a string.
            If at >= 0 Then wanted = queryString.Substring(at + 1, queryString.LastIndexOf("'") - at - 1).Replace("\\", "\")
            For Each line As String In File.ReadAllLines(listPath)
                line = line.Trim()
                If line = "" Then Continue For
                Dim cut As Integer = line.IndexOf(" ")
                Dim id As String = If(cut < 0, line, line.Substring(0, cut))
                Dim name As String = If(cut < 0, "", line.Substring(cut + 1).Trim())
                Dim device As New ManagementObject
                If queryString.IndexOf("Win32_USBControllerDevice", StringComparison.OrdinalIgnoreCase) >= 0 Then
                    device.Values("Dependent") = "\\" & Environment.MachineName & "\root\cimv2:Win32_PnPEntity.DeviceID=""" & id.Replace("\", "\\") & """"
                ElseIf queryString.IndexOf("Win32_PnPEntity", StringComparison.OrdinalIgnoreCase) >= 0 AndAlso String.Equals(id, wanted, StringComparison.OrdinalIgnoreCase) Then
                    device.Values("DeviceID") = id
                    device.Values("Name") = name
                Else
                    Continue For
                End If
                result.Add(device)
            Next
            Return result
        End Function

        ' A query holds nothing open here, so there is nothing to release.
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObject
        Friend ReadOnly Values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Values(propertyName)
            End Get
        End Property

        Public ReadOnly Property Properties(ByVal propertyName As String) As PropertyData
            Get
                Return New PropertyData(Values(propertyName))
            End Get
        End Property
    End Class

    Public Class PropertyData
        Public ReadOnly Value As Object

        Public Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class
End Namespace
