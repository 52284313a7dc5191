' Gives the main form its input validation, serial-port tracking and a few UI toggles. Numeric
' boxes are checked and normalized when they lose focus, and OldValue holds the last accepted text
' so a rejected entry can be put back. Device-change messages in WndProc call FindPorts to test
' the open port, and mark the radio disconnected and restart the thread if that test fails.
' FindPorts3 sets Searching4Com while it looks up the radio's COM port through WMI, so device
' changes during the search are ignored.
Imports System.Runtime.InteropServices
Imports System.IO
Imports RQX_PCPS.Globals
Imports RQX_PCPS.Types
Imports RQX_PCPS.Comm

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "USB Enum"
    ''' <summary>
    ''' wParam values of WM_DEVICECHANGE; WndProc tests the literal 7, which matches
    ''' DBT_DEVNODES_CHANGED here.
    ''' </summary>
    Public Enum WM_DEVICECHANGE_WPPARAMS
        DBT_CONFIGCHANGECANCELED = &H19
        DBT_CONFIGCHANGED = &H18
        DBT_CUSTOMEVENT = &H8006 '/* custom event occurred            */
        DBT_DEVICEARRIVAL = &H8000 '/* system detected a new device        */
        DBT_DEVICEQUERYREMOVE = &H8001 '/* wants to remove, may fail     */
        DBT_DEVICEQUERYREMOVEFAILED = &H8002 '/* removal aborted       */
        DBT_DEVICEREMOVECOMPLETE = &H8004 '/* device is gone            */
        DBT_DEVICEREMOVEPENDING = &H8003 '/* about to remove, still ava */
        DBT_DEVICETYPESPECIFIC = &H8005 '/* type specific event        */
        DBT_DEVNODES_CHANGED = &H7
        DBT_QUERYCHANGECONFIG = &H17
        DBT_USERDEFINED = &HFFFF
    End Enum
#End Region

    Private Sub rtb_Leave(sender As Object, e As EventArgs) Handles rtbGenUnitID.Leave, rtbRepDlyTime.Leave, rtbBattSvrSleepTm.Leave, rtbSpkrVol.Leave, rtbBeepVol.Leave, rtbDTMFOnTime.Leave, rtbDTMFOffTime.Leave, rtbCALLTONEDuration.Leave, rtbDMRUnitID.Leave, rtbDTMFStartDly.Leave, rtbMicGainFixed.Leave, rtbResetTime.Leave, rtbHangTime.Leave
        Dim i, j As Integer
        ' A MyLength of zero leaves the box's MaxLength unchanged.
        If MyLength <> 0 Then
            sender.MaxLength = MyLength
        End If

        Select Case sender.name
            Case "rtbRepDlyTime", "rtbBattSvrSleepTm"
                ' The value is rounded to two decimals, so 7.974 becomes 7.97 and the check below
                ' then turns it into "8".
                If sender.Text <> "" Then
                    sender.Text = CStr(Math.Round(CDbl(CStr(CSng(sender.Text) * 32 / 32)), 2))
                    ' A rounded 7.98 snaps to 8.
                    If CDbl(sender.Text) >= 7.96 And CDbl(sender.Text) < 8 Then sender.Text = "8"
                End If
                ' Every branch follows the same pattern: accept and remember the text if
                ' CompareMinMaxRTB passes, otherwise put back OldValue; an empty box is then
                ' refilled from OldValue and gets focus again.
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
            Case "rtbCALLTONEDuration"
                If sender.Text <> "" Then
                    sender.Text = CStr(Math.Round(CDbl(CStr(CSng(sender.Text) * 16 / 16)), 2))
                    If CDbl(sender.Text) >= 7.96 And CDbl(sender.Text) < 8 Then sender.Text = "8"
                End If
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
            Case "rtbGenUnitID"
                If CompareMinMaxRTB(sender) Then
                    ' Subtracting and adding 32768 converts the text to a number and back, so
                    ' "00123" is rewritten as "123".
                    j = sender.Text - 32768
                    sender.Text = CStr(j + 32768)
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case "rtbSpkrVol", "rtbBeepVol"
                If CompareMinMaxRTB(sender) Then
                    ' Snaps the percentage to the nearest pot step and back; for a step count of
                    ' 64, 30 gives 19.2, rounded to 19, which returns 29.6875 and is shown as 30.
                    i = Math.Round((CShort(sender.Text) * PotSteps) / 100)
                    sender.Text = CStr(CShort((i * 100) / PotSteps))
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
            Case "rtbDMRUnitID"
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
            Case "rtbDTMFStartDly", "rtbDTMFOnTime", "rtbDTMFOffTime"
                If CompareMinMaxRTB(sender) Then
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
            Case Else
                If CompareMinMaxRTB(sender) Then
                    ' CByte rewrites the text as a whole number from 0 to 255 and rounds half to
                    ' even, so "12.5" becomes "12"; text outside that range makes CByte throw.
                    sender.text = CStr(CByte(sender.Text))
                    OldValue = sender.text
                Else
                    sender.text = OldValue
                End If
                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = OldValue
                    sender.focus()
                End If
        End Select
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Moves keyboard focus to whichever help box is under the pointer.
    ''' </summary>
    Private Sub rtb_MouseHover(sender As Object, e As EventArgs) Handles rtbDTMFDevHelp.MouseHover, rtbFreqHlp.MouseHover, rtbPowerHelp.MouseHover, rtbVoiceDevHelp.MouseHover, rtbQCDevHlp.MouseHover
        sender.Focus()
    End Sub

    ''' <summary>
    ''' Returns False only if closing or reopening an open port fails, which is how WndProc detects
    ''' that the port has disappeared. When the port is closed but Connected is set, it disables the
    ''' comm menus and starts the thread, and returns True.
    ''' </summary>
    Function FindPorts() As Boolean
        FindPorts = True
        If SerialPort1.IsOpen Then
            Try
                SerialPort1.Close()
            Catch ex As Exception
                FindPorts = False
                Exit Function
            End Try
            Try
                SerialPort1.Open()
            Catch ex As Exception
                FindPorts = False
            End Try
        Else
            If Connected Then
                DisableMenusNoComm()
                StartThread()
            End If
        End If
    End Function

    Protected Overrides Sub WndProc(ByRef m As Message)
        Static WParamCase7 As Boolean = True
        ' Only wParam 7 is handled; every message, handled or not, still goes to the base WndProc
        ' so the form's default processing continues.
        If m.Msg = WM_DEVICECHANGE Then
            Select Case m.WParam
                Case 7
                    ' Searching4Com short-circuits the check while FindPorts3 is enumerating, so
                    ' FindPorts is not called then.
                    If Searching4Com = False AndAlso Not FindPorts() Then
                        DisableMenusNoComm()
                        lblComStatus.Text = "Dis-Connected"
                        Connected = False
                        lblComStatus.Refresh()
                        Refresh()
                        StartThread()
                        ' Closing errors are swallowed because the port is already treated as
                        ' lost.
                        Try
                            SerialPort1.Close()
                        Catch ex As Exception
                        Finally
                        End Try
                    End If
            End Select
        End If
        MyBase.WndProc(m)
    End Sub

    Private Function FindPorts3() As Boolean
        Dim s As Array
        Dim searcher As New System.Management.ManagementObjectSearcher("Select * from Win32_USBControllerDevice")
        Dim Chip_ID, ClassName As String
        Dim Start As Short
        FindPorts3 = False
        Searching4Com = True
        ' Each link's Dependent value is a reference path whose device ID follows the first "=";
        ' removing the quotes and splitting on "=" leaves that ID for the Win32_PnPEntity query.
        For Each device As System.Management.ManagementObject In searcher.Get()
            Chip_ID = device.Properties("Dependent").Value.ToString
            Chip_ID = Replace(Chip_ID, """", "")
            s = Split(Chip_ID, "=")
            Chip_ID = s(1)
            Dim Search1 As New System.Management.ManagementObjectSearcher("Select * From Win32_PnPEntity Where DeviceID = '" & Chip_ID & "'")
            Dim Collection1 As System.Management.ManagementObjectCollection = Search1.Get()
            For Each Queryobj As System.Management.ManagementObject In Collection1
                ' The first entity whose DeviceID contains this vendor/product string is taken as
                ' the radio, and the search ends there.
                If InStr(Queryobj.Item("DeviceID").ToString, "USB\VID_0425&PID_041C\") Then
                    ClassName = Queryobj.Item("Name").ToString()
                    FindPorts3 = True
                    ' Takes the text between "COM" and ")" of the device name: for a name ending
                    ' "(COM5)" it stores "5", without the COM prefix.
                    Start = InStr(ClassName, "COM") + 3
                    CurrComPort = Mid(ClassName, Start, InStr(ClassName, ")") - Start)
                    Searching4Com = False
                    Exit Function
                End If
            Next
        Next
        ' Reached when no device matched; the function then returns False with CurrComPort
        ' unchanged.
        Searching4Com = False
    End Function

    Private Sub rbSendCallTone_CheckedChanged(sender As Object, e As EventArgs) Handles rbSendCallToneDis.CheckedChanged, rbSendCallToneHigh.CheckedChanged, rbSendCallToneLow.CheckedChanged, rbSendCallToneOn.CheckedChanged
        ' The call-tone duration panel is usable for every call-tone option except Disabled.
        If sender.name = "rbSendCallToneDis" Then
            pnlCallToneDuration.Enabled = False
        Else
            pnlCallToneDuration.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Only does anything in terminal mode; bytes arriving at other times are left in the port's
    ''' buffer.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Dim CharCount As Integer

        If mradioTerminal.Checked Then
            If SerialPort1.IsOpen Then
                CharCount = SerialPort1.BytesToRead
            End If
            If CharCount > 0 Then
                Dim c As Integer = 0
                Dim BtyesToRead As Integer = SerialPort1.BytesToRead
                ' The array bound is BtyesToRead, so it holds one spare byte that Read never
                ' fills.
                Dim DataBuff(BtyesToRead) As Byte
                Dim index As Integer
                SerialPort1.Read(DataBuff, 0, BtyesToRead)
                ' Each byte is mapped to a character with Chr one at a time.
                Echo = Chr(DataBuff(0))
                For index = 1 To BtyesToRead - 1
                    Echo = Echo & Chr(DataBuff(index))
                Next
                ' The lambda captures this local copy of the chunk, and BeginInvoke posts the
                ' append to the UI thread because DataReceived is raised on a secondary thread.
                Dim txt As String = Echo
                rtbTerminal.BeginInvoke(New MethodInvoker(Sub() rtbTerminal.AppendText(txt)))
            End If
        End If
    End Sub

    Private Sub tsmSelcall_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSelcall_Table.Click
        ' The table dialog is modal; Activate brings the main form back to the front after it
        ' closes.
        frmIDFreqTable.ShowDialog()
        Activate()
    End Sub

    ''' <summary>
    ''' Handles clicks on both gain options, so the fixed-gain box is enabled only while Fixed is
    ''' selected.
    ''' </summary>
    Private Sub rbMicGainAGC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMicGainAGC.Click, rbMicGainFixed.Click
        If rbMicGainFixed.Checked Then
            rtbMicGainFixed.Enabled = True
        Else
            rtbMicGainFixed.Enabled = False
        End If
    End Sub

    Private Sub OpenFileSaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileSaveAsToolStripMenuItem.Click
        ' MyCancel is cleared first so that a cancel inside RecallRadioData can suppress the
        ' read-error message below.
        MyCancel = False
        If RecallRadioData() Then
            If Not LoadMainFormData("") Then
                MsgBox("Error loading form data...", MsgBoxStyle.Critical, "Form System Error")
                Reading = False
                Exit Sub
            End If
            ' The steps run in order: read the file, load it into the form, commit the form back
            ' to the radio data, pack it into the output buffer, then save; each failure stops the
            ' chain.
            If CommitMainFormData() = True Then
                'now transfer all pages onto RadioOutBuff
                If RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId) Then
                    'verify OK and if so save to disk
                    If saveRadioData() = False Then
                        MsgBox("Error saving data file...", MsgBoxStyle.Critical, "File System Error")
                        Exit Sub
                    End If
                End If
            Else
                MsgBox("Error saving form data...", MsgBoxStyle.OkCancel, "Form System Error")
                Exit Sub
            End If
        Else
            If MyCancel = False Then
                MsgBox("Error reading data file...", MsgBoxStyle.Critical, "File System Error")
            End If
            ' Reading is cleared on the read-failure path and on the load-failure path above.
            Reading = False
            Exit Sub
        End If
    End Sub

    Private Sub chkDigitalChan_Click(sender As Object, e As EventArgs) Handles rbNXDN_DMR_TX.Click
        ' Digital transmit cannot stay selected without a working digital board; the radio button
        ' is unchecked after the warning.
        If rbNXDN_DMR_TX.Checked = True And DigitalBoard = False Then
            MsgBox("The digital board is either not present or" & vbCrLf &
                   "not working! Digital tuning is not possible!", vbCritical, "Bad or Missing Digital Board!")
            rbNXDN_DMR_TX.Checked = False
        End If
    End Sub

End Class
