' Finds the COM port number of a USB device whose ID contains VID_0425&PID_041C by querying WMI,
' stores it in the shared CurrComPort and raises FoundUSB. FindPorts keeps calling FindPorts2
' until a port is set. FindPorts2 walks every USB controller-to-device link, looks up each
' matching device in Win32_PnPEntity and parses the port number from its name. Searching4Com is
' set while a scan runs and cleared when it ends.
Imports System.Management
Imports System.Array
Public Class DetectUSB
    Public Event FoundUSB()

    ''' <summary>
    ''' Blocks the calling thread with no timeout, so FoundUSB is raised only once a port is set.
    ''' </summary>
    Public Sub FindPorts()
        Dim result As Boolean

        CurrComPort = 0

        ' Repeats the full WMI scan until a port number is set; with no cable attached it looks
        ' again every half second.
        Do While CurrComPort = 0
            result = FindPorts2()
            If CurrComPort = 0 Then Sleep(500)
        Loop


        If CurrComPort > 0 Then
            RaiseEvent FoundUSB()
        End If

    End Sub

    Private Function FindPorts2() As Boolean
        Dim myManagementObject As ManagementObject

        Dim myManagementObject2 As ManagementObject
        Dim myManagementObjectCollection As ManagementObjectCollection
        Dim MyManagementObjectSearcher2 As ManagementObjectSearcher
        Dim myManagementObjectCollection2 As ManagementObjectCollection
        Dim myArray As Array
        Dim inst As String
        Dim j, i As Integer

        Dim Searcher As New ManagementObjectSearcher("Select * from Win32_USBControllerDevice")
        Dim Found4USB As Boolean = 0
        Searching4Com = True

        myManagementObjectCollection = Searcher.Get
        For Each myManagementObject In myManagementObjectCollection

            ' Dependent holds a WMI object path; after removing quotes, the text after the first
            ' "=" is the device ID used in the second query.
            inst = myManagementObject.Properties("Dependent").Value.ToString

            inst = Replace(inst, Chr(34), "")

            myArray = Split(inst, "=")
            inst = myArray(1)


            If InStr(inst, "VID_0425&PID_041C") <> 0 Then

                If myManagementObjectCollection2 IsNot Nothing Then myManagementObjectCollection2.Dispose()
                If MyManagementObjectSearcher2 IsNot Nothing Then MyManagementObjectSearcher2.Dispose()
                MyManagementObjectSearcher2 = New ManagementObjectSearcher("Select * From Win32_PnPEntity Where DeviceID = '" & inst & "'")
                myManagementObjectCollection2 = MyManagementObjectSearcher2.Get

                For Each myManagementObject2 In myManagementObjectCollection2
                    inst = myManagementObject2.Item("Name").ToString


                    If InStr(inst, "COM") <> 0 Then
                        If InStr(myManagementObject2.Item("DeviceID").ToString, "USB\VID_0425&PID_041C\") <> 0 Then
                            Found4USB = True
                            ' For a Name such as "USB Serial Port (COM7)", j points just past
                            ' "COM" and Mid takes the characters up to ")", giving "7", which is
                            ' converted into CurrComPort.
                            j = InStr(inst, "COM") + 3
                            CurrComPort = Mid(inst, j, InStr(inst, ")") - j)
                            Searching4Com = False
                            ' Leaves both loops at once, and the cleanup below still disposes
                            ' every searcher and collection.
                            GoTo FindPorts2Exit
                        End If
                    End If
                Next
            End If
        Next
        Searching4Com = 0
FindPorts2Exit:
        If myManagementObjectCollection2 IsNot Nothing Then myManagementObjectCollection2.Dispose()
        If MyManagementObjectSearcher2 IsNot Nothing Then MyManagementObjectSearcher2.Dispose()
        myManagementObjectCollection.Dispose()
        Searcher.Dispose()
        FindPorts2 = Found4USB
    End Function

End Class
