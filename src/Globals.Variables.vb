' Holds the program-wide state of a radio tool as public fields of a partial module, so any form
' or routine can read and set them without passing them along. The fields fall into connection and
' routine flags, lookup tables for frequency and tone choices, two large byte buffers for image
' data, shared file dialogs and a fixed-size radio list. Every value here is set when the module
' is first initialized and changes only when other code assigns it.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.VisualBasic

Imports System.Management
Imports System.Runtime.InteropServices.Marshal

Partial Module Globals

#Region " Global Varriable Declarations "

#Region "MURS variable"
    Public MURS_Programmer As Boolean = False
#End Region

    ''' <summary>
    ''' Declared without an As clause, so it is typed Object; its value is the current user's
    ''' roaming application data folder with "\RQX_PCPS" appended, and it is computed once at module
    ''' initialization.
    ''' </summary>
    Public AppPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\RQX_PCPS"

    Public TerminalWinVis As Boolean = False
    Public DigitalAudioEn As Boolean = True

#Region "Routine Control Constants"
    Public CurrComPort As Int16 = 0
    Public Connected As Boolean = False
    Public Reading As Boolean = False
    Public WavFileLocation As String = "" 'Storage location for Wav file save
    Public SNDFileLocation As String = "" 'Storage location for SND file save
#End Region

#Region "Frequency Tables"
    ''' <summary>
    ''' Holds 27 values, running 3 through 18 and then 24 through 34, so the positions after the gap
    ''' no longer match value minus 3.
    ''' </summary>
    Public VHF_Freq_Table As Byte() = New Byte() {3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34}
    ''' <summary>
    ''' Holds 114 consecutive values from 9 through 122, so the value at any position is that
    ''' position plus 9.
    ''' </summary>
    Public UHF_Freq_Table As Byte() = New Byte() {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, 115, 116, 117, 118, 119, 120, 121, 122}

    ''' <summary>
    ''' Five Double entries whose order is part of the data, so reordering them changes which value
    ''' each index returns.
    ''' </summary>
    Public MURS_Freq_Tbl As Double() = New Double() {154.6, 154.57, 151.82, 151.88, 151.94}
#End Region

#Region " CTCSS/DCS Supra Arrays"
    ''' <summary>
    ''' Entries 0 through 51 carry their own index as a two-digit prefix, with 00 and 44 both
    ''' reading None. From index 52 on, the entries are DQC codes with no index prefix, so code that
    ''' reads a number from the first two characters works only for the first 52 entries.
    ''' </summary>
    Public QC_DQC_Table As String() = New String() {"00 None", _
                                                       "01 QC 67", "02 QC 71.9", "03 QC 74.4", "04 QC 77.0", "05 QC 79.7", "06 QC 82.5", "07 QC 85.4", "08 QC 88.5", _
                                                       "09 QC 91.5", "10 QC 94.8", "11 QC 97.4", "12 QC 100.0", "13 QC 103.5", "14 QC 107.2", "15 QC 110.9", "16 QC 114.8", _
                                                       "17 QC 118.8", "18 QC 123.0", "19 QC 127.3", "20 QC 131.8", "21 QC 136.5", "22 QC 141.3", "23 QC 146.2", "24 QC 151.4", _
                                                       "25 QC 156.7", "26 QC 162.2", "27 QC 167.9", "28 QC 173.8", "29 QC 179.9", "30 QC 186.2", "31 QC 192.8", "32 QC 203.5", _
                                                       "33 QC 210.7", "34 QC 218.1", "35 QC 225.7", "36 QC 233.6", "37 QC 241.8", "38 QC 250.3", _
                                                       "39 QC 69.4", "40 QC 159.8", "41 QC 165.5", "42 QC 171.3", "43 QC 177.3", "44 None", "45 QC 183.5", _
                                                       "46 QC 189.9", "47 QC 196.6", "48 QC 199.5", "49 QC 206.5", "50 QC 229.1", "51 QC 254.1", _
                                                       "DQC 023", "DQC 025", "DQC 026", "DQC 031", "DQC 032", "DQC 036", "DQC 043", "DQC 047", _
                                                       "DQC 051", "DQC 053", "DQC 054", "DQC 06", "DQC 071", "DQC 072", "DQC 073", "DQC 074", _
                                                       "DQC 114", "DQC 115", "DQC 116", "DQC 122", "DQC 125", "DQC 131", "DQC 132", "DQC 134", _
                                                       "DQC 143", "DQC 145", "DQC 152", "DQC 155", "DQC 156", "DQC 162", "DQC 165", "DQC 172", _
                                                       "DQC 174", "DQC 205", "DQC 212", "DQC 223", "DQC 225", "DQC 226", "DQC 243", "DQC 244", _
                                                       "DQC 245", "DQC 246", "DQC 251", "DQC 252", "DQC 255", "DQC 261", "DQC 263", "DQC 265", _
                                                       "DQC 266", "DQC 271", "DQC 274", "DQC 306", "DQC 311", "DQC 315", "DQC 325", "DQC 331", _
                                                       "DQC 332", "DQC 343", "DQC 346", "DQC 351", "DQC 356", "DQC 364", "DQC 365", "DQC 371", "DQC 411", "DQC 412", _
                                                       "DQC 413", "DQC 423", "DQC 431", "DQC 432", "DQC 445", "DQC 446", "DQC 452", "DQC 454", _
                                                       "DQC 455", "DQC 462", "DQC 464", "DQC 465", "DQC 466", "DQC 503", "DQC 506", "DQC 516", _
                                                       "DQC 523", "DQC 532", "DQC 546", "DQC 565", "DQC 606", "DQC 612", "DQC 624", "DQC 627", _
                                                       "DQC 631", "DQC 632", "DQC 645", "DQC 654", "DQC 662", "DQC 664", "DQC 703", "DQC 712", "DQC 723", _
                                                       "DQC 731", "DQC 732", "DQC 734", "DQC 743", "DQC 754"}
#End Region

    Public LastPW As String = ""
    Public PWPPassed As Boolean = False

    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so this allocates 176129 rows by 4 columns, which
    ''' is 704,516 bytes, at module initialization whether or not it is used.
    ''' </summary>
    Public NXDN_Srec_image(176128, 3) As Byte
    ''' <summary>
    ''' Bounds are inclusive, giving 352256 rows by 4 columns, which is 1,409,024 bytes, roughly
    ''' twice the NXDN buffer.
    ''' </summary>
    Public DMR_Srec_image(352255, 3) As Byte

    ''' <summary>
    ''' One dialog instance shared by all callers, so properties such as Filter or InitialDirectory
    ''' that one caller sets stay in place for the next.
    ''' </summary>
    Public open_HEXFileDialog As New OpenFileDialog
    Public _frmMessages As Boolean = False
    Public _diaDotSndSave As Boolean = False
    Public ModelNumber As Byte = 0
    Public Narr_3125_Model As Boolean = False
    Public DTMFwoDeemphsys As Boolean = False
    Public DMR_TDMA As Boolean = False
    Public DigitalMode As Boolean = False
    Public DigitalBoard As Boolean = False
    Public Companding As Boolean = False
    Public PotSteps As Int16 = 255
    Public MyCancel As Boolean = False
    Public PassedString As String = ""
    Public InBoot As Boolean = False
    Public CurrentOsVersion As String = ""
    Public AlignActiveFrame As String = ""

#Region " Common Radio Config Constants"


    Public TXing As Boolean = False

#End Region

#Region " Common Forms and other class Declarations "
    ''' <summary>
    ''' These are likewise single shared instances, so any setting left by one use carries over to
    ''' every later use.
    ''' </summary>
    Public openFileDialog1 As New OpenFileDialog
    Public open_FW_FileDialog As New OpenFileDialog
    Public SaveFileDialog1 As New SaveFileDialog
#End Region

#Region "Radio List"

    ''' <summary>
    ''' Declares 94 slots, indices 0 through 93; each holds the default value of RadioListItemType
    ''' until code assigns it.
    ''' </summary>
    Public RadioList(93) As RadioListItemType

#End Region

#End Region

End Module
