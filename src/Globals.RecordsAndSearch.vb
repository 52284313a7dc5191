Option Strict Off
Option Explicit On
Imports System.Management

Partial Module Globals

    'enums
    Public Enum PRIORITY_CLASS
        ''' <summary>
        ''' These values must stay the same because they are the Windows process priority class
        ''' flags.
        ''' </summary>
        NORMAL_PRIORITY_CLASS = &H20
        IDLE_PRIORITY_CLASS = &H40
        HIGH_PRIORITY_CLASS = &H80
        REALTIME_PRIORITY_CLASS = &H100
    End Enum

    Public Structure IniDataType
        Dim CurrComPort As Short
        ''' <summary>
        ''' These fixed lengths set the record size. Any change makes existing settings files read
        ''' wrongly.
        ''' </summary>
        <VBFixedString(9),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray,
        SizeConst:=9)>
        Dim CurrFingerCode() As Char
        <VBFixedString(18),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray,
        SizeConst:=18)> Dim ModelName() As Char
        Dim ProgCfg1 As Byte
        Dim ProgCfg2 As Byte
    End Structure

    Public Structure Radio2DataType
        <VBFixedString(10),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr,
        SizeConst:=10)> Dim FileID As String
        Dim RadioType As Byte
        <VBFixedString(25),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr,
        SizeConst:=25)> Dim ModelName As String
        Dim fwrev As Single
        ''' <summary>
        ''' VBFixedArray gives the upper bound, so this holds 13 bytes and Buf holds 1024. Changing
        ''' any size shifts every later field in saved files.
        ''' </summary>
        <VBFixedArray(12)> Dim Future() As Byte
        Dim BufLen As Short
        <VBFixedArray(1023)> Dim Buf() As Byte
    End Structure

    'version 3 code plug file format: dynamically resize later
    Public Structure Radio3DataType
        <VBFixedString(10),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr,
        SizeConst:=10)> Dim FileID As String
        Dim RadioType As Byte
        ''' <summary>
        ''' ModelName is 18 characters here but 25 in Radio2DataType, so the two file versions
        ''' cannot be read with the same layout.
        ''' </summary>
        <VBFixedString(18),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr,
        SizeConst:=18)> Dim ModelName As String
        Dim fwrev As Single
        <VBFixedArray(12)> Dim Future() As Byte
        ''' <summary>
        ''' Integer is needed here because Buf holds 65537 bytes, which is more than a Short can
        ''' count.
        ''' </summary>
        Dim BufLen As Integer
        <VBFixedArray(65536)> Dim Buf() As Byte
    End Structure

    'voice message file format
    Public Structure AudioDataType
        <VBFixedString(10),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr,
        SizeConst:=10)> Dim FileID As String
        Dim MessagesRecorded As Byte
        Dim MessagesEnabled As Byte
        Dim BufLen As Integer
        ''' <summary>
        ''' The upper bound 524300 gives 524301 bytes.
        ''' </summary>
        <VBFixedArray(524300)> Dim Buf() As Byte
    End Structure

    Public Structure Print_Data
        Dim P_data() As String
        Dim P_font() As System.Drawing.Font
        Dim P_brush() As System.Drawing.Brush
        Dim P_x() As Integer
        Dim P_y() As Integer
    End Structure

    Public Structure RadioListItemType
        ' 2.X use
        <VBFixedString(18),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray,
        SizeConst:=18)> Dim DefNamePref() As Char
        ' 2.X use
        <VBFixedString(18),
        System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray,
        SizeConst:=18)> Dim Name() As Char
        Dim fwrev As Single
        Dim DropDownPos As Short
        Dim ID_Num As Short
        Dim RadioType As Byte
        Dim ModelInfo As Short
        Dim Band As Short
        Dim MaxChan As Short
        Dim NFreqTable As Short
        Dim EepromBytes As Integer
        Dim MemMapId As Short
        Dim FamilyType As Byte
        Dim PWR_adj As Byte
        Dim Compand As Byte

        Dim ProcType As Byte

        'check for use of speciality items of particular model radios
        Dim Base As Boolean
        Dim DTMF_Enc As Boolean
        Dim SelCall_Enc As Boolean
        Dim TwoTone_Enc As Boolean
        Dim TwoTone_Dec As Boolean
        Dim ListenInEnab As Boolean
        Dim CallBox As Boolean
        Dim ScanChan As Boolean

        'variables used for Help1 menu
        Dim Zfixed As Boolean
        Dim NChanfixed As Boolean

        Dim Messages As Boolean
        Dim NXDN As Boolean

        Dim DMR As Boolean

        Dim SevenSerEn As Boolean
        Dim WidebandEn As Boolean

    End Structure

    Public Function SearchByDD_Index(ByRef Index As Short) As Boolean
        Dim temp_fwrev As Single
        Dim i As Short

        SearchResult = 0
        temp_fwrev = 0

        ' This picks the entry with the highest fwrev at this drop-down position. Entries with
        ' fwrev at or below 0 are never picked, and on equal fwrev the first one wins.
        For i = 0 To 93
            If RadioList(i).DropDownPos = Index Then
                If RadioList(i).fwrev > temp_fwrev Then
                    temp_fwrev = RadioList(i).fwrev
                    SearchResult = i
                End If
            End If
        Next i

        ' A nonzero temp_fwrev is the only sign that a match was found, because SearchResult is 0
        ' both on failure and when entry 0 matches.
        If temp_fwrev Then
            SearchByDD_Index = True
        Else
            SearchByDD_Index = False
            MsgBox("Drop Down List selection not found in list of supported Radios", MsgBoxStyle.Critical, "System Error!")
        End If
    End Function

    ''' <summary>
    ''' The parameters fwrev and RadioType hide the module fields of the same names, so this
    ''' function never reads or changes those fields.
    ''' </summary>
    Public Function SearchBy_Radio_Info(ByRef fwrev As Single, ByRef RadioType As Byte, ByRef ModelInfo As Integer) As Boolean
        ' search algorithm: first look at radio ID and find radio(s)
        ' of that type.  Then compare ID's and closet one to it
        ' that is older is chosen.  unless there are no older, then
        ' closet newer chosen.
        Dim Diff As Single
        Dim NewDiff As Single
        Dim Match As Integer
        Dim i As Integer

        ' If nothing matches, SearchResult is left at its previous value, so callers must check
        ' the return value before using it.
        Match = 0

        ' Entries are preferred when their fwrev is below the requested one, closest first.
        ' Entries at or above it are used only when none are below, again closest first. Example:
        ' request 2.0 with entries 1.5, 1.8, 2.3 gives Diffs -0.5, -0.2 and 0.3, so 1.8 is chosen.
        For i = 0 To 93
            Select Case Match
                Case 0 ' first match
                    If (((RadioList(i).RadioType = RadioType) And (RadioList(i).ModelInfo = ModelInfo))) Then
                        Diff = RadioList(i).fwrev - fwrev
                        Match = 1
                        SearchResult = i
                    End If
                Case Else ' new instance of match
                    If (((RadioList(i).RadioType = RadioType) And (RadioList(i).ModelInfo = ModelInfo))) Then
                        Match = Match + 1
                        NewDiff = RadioList(i).fwrev - fwrev
                        If (Diff >= 0) Then
                            If (NewDiff >= 0) Then ' both new and old are >=
                                ' The comparison is strict, so on equal distances the earlier list
                                ' entry is kept.
                                If (NewDiff < Diff) Then ' new is closer
                                    SearchResult = i
                                    Diff = NewDiff
                                End If
                            Else ' new and old straddle, but new is older
                                SearchResult = i
                                Diff = NewDiff
                            End If
                        Else ' old one is < 
                            If (NewDiff >= 0) Then ' no want, so no condition for replace
                                ' Jumping here only skips to the next entry. The current choice is
                                ' kept because it is below the requested fwrev.
                                GoTo NextLoopCheck
                            Else ' both old and new are <
                                If (Math.Abs(NewDiff) < Math.Abs(Diff)) Then ' new is closer
                                    SearchResult = i
                                    Diff = NewDiff
                                End If
                            End If
                        End If
                    End If
            End Select

NextLoopCheck:
        Next i

        If Match Then
            SearchBy_Radio_Info = True
        Else
            MsgBox("This radio's ID is not found in list of supported Radios", MsgBoxStyle.Critical, "Radio ID Not Found!")
            SearchBy_Radio_Info = False
        End If
    End Function

    Public Function SearchBy_File_Info(ByRef fwrev As Single, ByRef RadioType As Byte, ByRef Name As String) As Boolean
        ' search algorithm: first look at radio ID and find radio(s)
        ' of that type.  Then compare ID's and closet one to it 
        ' that is older is chosen.  unless there are no older, then
        ' closet newer chosen.
        Dim Diff As Single
        Dim NewDiff As Single
        Dim Match As Integer
        Dim i As Integer

        Match = 0
        Diff = 0 'prevent compiler warning

        ' RadioList must have at least 94 entries, or indexing raises an exception.
        For i = 0 To 93
            Select Case Match
                Case 0 ' first match
                    ' Name is a fixed 18-character array padded at the end. RTrim drops the
                    ' trailing spaces, so the caller's Name must have no trailing spaces to match.
                    If (((RTrim(RadioList(i).Name) = Name) And (RadioList(i).RadioType = RadioType))) Then
                        Diff = RadioList(i).fwrev - fwrev
                        Match = 1
                        SearchResult = i
                    End If
                Case Else ' new instance of match
                    If (((RTrim(RadioList(i).Name) = Name) And (RadioList(i).RadioType = RadioType))) Then
                        Match = Match + 1
                        NewDiff = RadioList(i).fwrev - fwrev
                        If (Diff >= 0) Then
                            If (NewDiff >= 0) Then ' both new and old are >=
                                If (NewDiff < Diff) Then ' new is closer
                                    SearchResult = i
                                    Diff = NewDiff
                                End If
                            Else ' new and old straddle, but new is older
                                SearchResult = i
                                Diff = NewDiff
                            End If
                        Else ' old one is < 
                            If (NewDiff >= 0) Then ' no want, so no condition for replace
                                GoTo NextLoopCheck
                            Else ' both old and new are <
                                If (Math.Abs(NewDiff) < Math.Abs(Diff)) Then ' new is closer
                                    SearchResult = i
                                    Diff = NewDiff
                                End If
                            End If
                        End If
                    End If
            End Select

NextLoopCheck:
        Next i

        If Match Then
            SearchBy_File_Info = True
        Else
            MsgBox("File Information not found in list of supported Radios", MsgBoxStyle.Critical, "Radio Not Supported!")
            SearchBy_File_Info = False
        End If
    End Function

End Module
