#Region " IMPORTS "
Imports System
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.Net.NetworkInformation
Imports System.IO
Imports System.Threading
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents rtbDMRUnitID As System.Windows.Forms.RichTextBox
    Friend WithEvents lblDMRUnitID As System.Windows.Forms.Label
    Friend WithEvents flpDigital As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pnl_NXDN As System.Windows.Forms.Panel
    Friend WithEvents pnl_DMR As System.Windows.Forms.Panel
    Friend WithEvents rtbHangTime As System.Windows.Forms.RichTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tlpTX_Analog_Digital As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents rbNXDN_DMR_TX As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnalogTX As System.Windows.Forms.RadioButton
    Friend WithEvents tsmDMR_Firmware As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlpCallTone As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents chkSetFreq As System.Windows.Forms.CheckBox
    Friend WithEvents tsmAditionalOptions As System.Windows.Forms.ToolStripMenuItem

    ' APIs used for shell process

    ' ShellExecute() and FindExecutable() return codes
    Private Const SW_SHOWNORMAL As Short = 1

    ' approxiamte error codes
    Private Const SE_ERR_FNF As Short = 2 ' file not found
    ''' <summary>
    ''' These are Short constants compared against an Integer result. Visual Basic widens them for
    ''' the comparison, so the mixed types do not change the outcome.
    ''' </summary>
    Private Const SE_ERR_PNF As Short = 3 ' path not found
    Private Const SE_ERR_ACCESSDENIED As Short = 5 ' access denied
    Private Const SE_ERR_OOM As Short = 8 ' out of memory
    ''' <summary>
    ''' This is the highest failure value ShellExecute returns, so a success test has to be "greater
    ''' than 32" and not "32 or more".
    ''' </summary>
    Private Const SE_ERR_DLLNOTFOUND As Short = 32
    Private Const SE_ERR_SHARE As Short = 26
    Private Const SE_ERR_ASSOCINCOMPLETE As Short = 27
    Private Const SE_ERR_DDETIMEOUT As Short = 28
    Private Const SE_ERR_DDEFAIL As Short = 29
    Private Const SE_ERR_DDEBUSY As Short = 30
    Private Const SE_ERR_NOASSOC As Short = 31
    ''' <summary>
    ''' 11 is returned when the target is not a valid Win32 executable. It is the only code here
    ''' without the SE_ERR_ prefix.
    ''' </summary>
    Private Const ERROR_BAD_FORMAT As Short = 11
    ''' <summary>
    ''' Opens the file with the desktop's default program for it (the shell's on Windows, the one
    ''' xdg-mime names elsewhere). A result above 32 means the file was opened; 32 or below is one
    ''' of the error codes listed above.
    ''' </summary>
    Private Function ShellExecute(ByVal hWnd As Integer, ByVal lpszOp As String, ByVal lpszFile As String, ByVal lpszParams As String, ByVal lpszDir As String, ByVal FsShowCmd As Integer) As Integer
        lpszFile = lpszFile.Replace("\", IO.Path.DirectorySeparatorChar)
        If Not IO.File.Exists(lpszFile) Then Return IIf(IO.Directory.Exists(IO.Path.GetDirectoryName(lpszFile)), SE_ERR_FNF, SE_ERR_PNF)
        Try
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Process.Start(New ProcessStartInfo(lpszFile, lpszParams) With {.Verb = lpszOp, .UseShellExecute = True, .WorkingDirectory = lpszDir})
            Else
                If XdgMime("query default " & XdgMime("query filetype """ & lpszFile & """")) = "" Then Return SE_ERR_NOASSOC
                Process.Start("xdg-open", """" & lpszFile & """")
            End If
            Return 33
        Catch ex As System.ComponentModel.Win32Exception
            Return SE_ERR_NOASSOC
        End Try
    End Function

    Private Function XdgMime(ByVal args As String) As String
        Dim query As Process = Process.Start(New ProcessStartInfo("xdg-mime", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        XdgMime = query.StandardOutput.ReadToEnd().Trim()
        query.WaitForExit()
    End Function

    ''' <summary>
    ''' The owner window for ShellExecute; 0, no window, as the desktop is none of this program's.
    ''' </summary>
    Private Function GetDesktopWindow() As Integer
        Return 0
    End Function

    Private WaitForModel As Boolean
    ''' <summary>
    ''' SelectedIndex on cmbType is an Integer and is -1 when nothing is selected. Storing it here
    ''' narrows to Short, so indexes above 32767 would overflow.
    ''' </summary>
    Private cmbTypeLastIndex As Short
    ''' <summary>
    ''' The check boxes and radio buttons raise their changed events when code sets them as well as
    ''' when the user clicks them. A flag like this lets handlers tell the two apart while values
    ''' are filled in.
    ''' </summary>
    Private loading As Boolean
    Private InProcess As Boolean  'If true then performing initial read from RCS firmware
    ''' <summary>
    ''' At class level Dim is Private. Because the field is named Thread, inside this class the bare
    ''' name refers to the field, so static members of the Thread type are clearer written as
    ''' System.Threading.Thread.
    ''' </summary>
    Dim Thread As System.Threading.Thread
    ''' <summary>
    ''' The window message Windows sends when a device comes or goes.
    ''' </summary>
    Private WM_DEVICECHANGE As Integer = &H219

End Class
