''' <summary>
''' Validates and cleans numeric, frequency, phone and text entries in form fields. Limits come
''' either from each control's Tag or from the radio's read-only data. A Tag is read as a type
''' letter, one skipped character, then min and max values each ended by "|", for example
''' "I|0|255|". ParseFieldMinMax and ParseFieldType load these into module-level fields that goodKey
''' and the compare functions then read, so parsing must come before filtering or comparing.
''' Out-of-range values usually bring up a message box, and the field is then cleared, restored from
''' OldValue or left as typed, depending on the function.
''' </summary>
Module Range

    Const INTEGER_FIELD As Int16 = 0
    Const DOUBLE_FIELD As Int16 = 1
    Const FREQ_FIELD As Int16 = 2
    Const PHONE_FIELD As Int16 = 3
    Const TEXT_FIELD As Int16 = 4

    ''' <summary>
    ''' Set by ParseFieldType from the Tag's first letter; it keeps its previous value when that
    ''' letter is not D, F, I, P or T.
    ''' </summary>
    Private thisFieldType As Int16
    ''' <summary>
    ''' Character count of the Tag's min text. RangeCheck skips the range test until the entry is at
    ''' least this long, so a partial entry like "1" is not rejected against a min of "10".
    ''' </summary>
    Private thisMinDigits As Int16
    ''' <summary>
    ''' Shared limits, overwritten by ParseFieldMinMax, by FreqCompareMinMax's band limits and by
    ''' the radio-limit reads in FreqRangeCheck, so they hold whatever the last of these set.
    ''' </summary>
    Private thisMax As Double
    Private thisMin As Double

    ''' <summary>
    ''' Cleans a TextBox entry in place and then range-checks it; the result of CompareMinMax is not
    ''' passed back to the caller.
    ''' </summary>
    Sub RangeCheck(ByRef field As TextBox)
        Dim i As Int16
        Dim asciiVal As Byte
        Dim newString As String
        Dim fieldText As String
        Dim fieldTag As String

        fieldText = field.Text

        'Exit subroutine if field is empty
        If fieldText = "" Then Exit Sub

        fieldTag = field.Tag
        ' Min and max are parsed before filtering so goodKey can see thisMin when deciding whether
        ' "-" is allowed.
        ParseFieldMinMax(fieldTag)
        fieldTag = field.Tag
        ParseFieldType(fieldTag)

        'Test for good key presses
        newString = ""
        ' Rebuilds the text from accepted characters only, beeping once per rejected one; "1a2" in
        ' an integer field becomes "12" with one beep.
        For i = 1 To Len(fieldText)
            asciiVal = Asc(Mid(fieldText, i, 1))
            'pass the key press through the filter
            If goodKey(thisFieldType, asciiVal) Then
                newString = newString & Chr(asciiVal)
            Else
                Beep()
            End If
        Next
        field.Text = newString

        'Exit if no good chars typed in
        If newString = "" Then Exit Sub

        'Exit subroutine if it is a text or phone field.
        If thisFieldType = 3 Or thisFieldType = 4 Then Exit Sub

        'Compare the value to the Min and/or Max
        If Len(field.Text) < thisMinDigits Then Exit Sub
        ' Reached only when the text is at least as long as the Tag's min text; with a min of
        ' "100", the entries "1" and "10" skip the check.
        CompareMinMax(field)

    End Sub

    ''' <summary>
    ''' Returns True for empty text or a value within the radio's low and high frequency limits.
    ''' Out-of-range text is kept as typed, reported, and False is returned.
    ''' </summary>
    Function FreqRangeCheck(ByRef field As TextBox) As Boolean
        FreqRangeCheck = True 'default to accept
        'Exit subroutine if field is empty
        If field.Text = "" Then Exit Function

        thisMax = Val(Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQH))
        thisMin = Val(Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQL))

        ' The text is converted to Double for comparison with the limits.
        If field.Text > thisMax Or field.Text < thisMin Then
            field.ForeColor = Color.Red
            MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz", vbExclamation, "Warning!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            FreqRangeCheck = False  'Field is no good-reject it
        End If
    End Function

    ''' <summary>
    ''' Checks run in order: MURS-only frequencies, then the coarse band in FreqCompareMinMax, then
    ''' the radio's own limits. The first failure returns False.
    ''' </summary>
    Function FreqRangeCheck(ByRef field As RichTextBox) As Boolean
        FreqRangeCheck = True 'default to accept
        'Exit subroutine if field is empty
        If field.Text = "" Then Exit Function

        'check MURS frequencies
        If MURS = False Then
            ' Val of the text is compared exactly with the five table entries at indices 0 to 4.
            For i As Int16 = 0 To 4
                If Val(field.Text) = MURS_Freq_Tbl(i) Then
                    field.ForeColor = Color.Red
                    MsgBox("Frequency entered is not for this model. This frequency can only be used in a MURs model.", vbExclamation, "Invalid Frequency!")
                    field.Text = OldValue
                    field.ForeColor = Color.Black
                    FreqRangeCheck = False
                    Exit Function
                End If
            Next
        End If

        ' When the band check fails it has already warned and restored OldValue, so only False is
        ' returned here.
        If FreqCompareMinMax(field) Then
            ' The limits are reloaded because FreqCompareMinMax overwrote thisMin and thisMax with
            ' band limits.
            thisMax = Val(Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQH))
            thisMin = Val(Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQL))

            If field.Text > thisMax Or field.Text < thisMin Then
                field.ForeColor = Color.Red
                ' On VHF models an entry below 130 gets its own message and is restored to
                ' OldValue; other out-of-range entries stay in the field.
                If VHFmodel = True And field.Text < 130 Then
                    MsgBox("Frequency entered is less than the minimal limit of 130.000 MHz.", vbExclamation, "Warning!")
                    field.Text = OldValue
                Else
                    MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz.", vbExclamation, "Warning!")
                End If
                field.ForeColor = Color.Black
                FreqRangeCheck = False  'Field is no good-reject it
            End If
        Else
            FreqRangeCheck = False  'Field is no good-reject it
        End If

    End Function

    ''' <summary>
    ''' Coarse band test: 400 to 499 for non-VHF models and 100 to 199 for VHF. For example, 146.52
    ''' passes on VHF and fails otherwise.
    ''' </summary>
    Function FreqCompareMinMax(ByRef field As RichTextBox) As Boolean
        If VHFmodel = False Then
            thisMin = 400
            thisMax = 499
        Else
            thisMin = 100
            thisMax = 199
        End If
        ' Empty text becomes "0", which is then accepted only when the transmit frequency box on
        ' frmConvChnl also holds "0".
        If field.Text = "" Then field.Text = "0"

        If field.Text = "0" And field.Text = frmConvChnl.rtbTxFreq.Text Then
            FreqCompareMinMax = True
        Else
            If field.Text < thisMin Or field.Text > thisMax Then
                field.ForeColor = Color.Red
                MsgBox("Value must be between " & thisMin & "MHz and " & thisMax & "MHz", vbExclamation, "Out of Range!")
                field.ForeColor = Color.Black
                field.Text = OldValue
                FreqCompareMinMax = False
            Else
                FreqCompareMinMax = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Parses the Tag limits itself, so it can be called without RangeCheck. Out-of-range entries
    ''' are cleared and False is returned.
    ''' </summary>
    Function CompareMinMax(ByRef field As TextBox) As Boolean
        Dim fieldTag As String

        'Parse out the Min and Max values
        fieldTag = field.Tag
        ParseFieldMinMax(fieldTag)

        ' Seeds OldValue with the parsed minimum when nothing has been recorded yet.
        If OldValue = "" Then
            OldValue = thisMin
        End If

        If field.Text = "" Then field.Text = "0"

        If field.Text = "0" And field.Text = frmConvChnl.rtbTxFreq.Text Then
            CompareMinMax = True
        Else
            ' Val reads the leading numeric part; with Tag "I|1|16|", the text "20" exceeds the
            ' max and is cleared.
            If Val(field.Text) > thisMax Then
                field.ForeColor = Color.Red
                MsgBox("Value must be between " & thisMin & " and " & thisMax, vbExclamation, "Out of Range!")
                field.ForeColor = Color.Black
                field.BackColor = Color.White
                field.Text = ""
                CompareMinMax = False
                frmMain.Show()
            ElseIf Val(field.Text) < thisMin Then
                field.ForeColor = Color.Red
                MsgBox("Value must be between " & thisMin & " and " & thisMax, vbExclamation, "Out of Range!")
                field.ForeColor = Color.Black
                field.BackColor = Color.White
                field.Text = ""
                CompareMinMax = False
                frmMain.Show()
            Else
                CompareMinMax = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Like CompareMinMax, but for a RichTextBox. Messages name the field by AccessibleName, and
    ''' the text is compared directly against the Double limits.
    ''' </summary>
    Function CompareMinMaxRTB(ByRef field As RichTextBox) As Boolean
        Dim fieldTag As String
        'Parse out the Min and Max values
        fieldTag = field.Tag
        ParseFieldMinMax(fieldTag)

        If field.Text = "" Then field.Text = "0"

        If field.Text = "0" And field.Text = frmConvChnl.rtbTxFreq.Text Then
            CompareMinMaxRTB = True
        Else
            If field.Text > thisMax Then
                field.ForeColor = Color.Red
                MsgBox("The value for """ & field.AccessibleName & """ must be between " & thisMin & " and " & thisMax & _
                       "", vbExclamation, "Out of Range!")
                field.ForeColor = Color.Black
                field.BackColor = Color.White
                field.Text = ""
                CompareMinMaxRTB = False
                frmMain.Show()
            ElseIf field.Text < thisMin Then
                field.ForeColor = Color.Red
                ' When OldValue is empty it is set to the minimum and the message says so; the
                ' field itself is still cleared below.
                If OldValue = "" Then
                    OldValue = thisMin
                    MsgBox("The value for """ & field.AccessibleName & """ must be between " & thisMin & " and " & thisMax & _
                           ". The """ & field.AccessibleName & """ is being set to " & thisMin & ".", _
                           vbExclamation, "Out of Range!")
                Else
                    MsgBox("The value for """ & field.AccessibleName & """ must be between " & thisMin & " and " & thisMax & _
                           "", vbExclamation, "Out of Range!")
                End If
                field.ForeColor = Color.Black
                field.BackColor = Color.White
                field.Text = ""
                CompareMinMaxRTB = False
                frmMain.Show()
            Else
                CompareMinMaxRTB = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Clamps without messages. Any value outside the range, high or low, is replaced by the
    ''' minimum, and the result is always True. With Tag "D|0|10|", the text "12" becomes "0".
    ''' </summary>
    Function CompareMinMax2(ByRef field As RichTextBox) As Boolean
        Dim fieldTag As String
        'Parse out the Min and Max values
        fieldTag = field.Tag
        ParseFieldMinMax(fieldTag)

        If field.Text > thisMax Or field.Text < thisMin Then
            field.Text = thisMin
        End If

        CompareMinMax2 = True
    End Function

    ''' <summary>
    ''' Maps the Tag's first letter to a field type; for example, "F|100|199|" gives FREQ_FIELD.
    ''' </summary>
    Private Sub ParseFieldType(ByRef varstr As String)
        Select Case CByte(Asc(Left(varstr, 1)))
            Case Asc("D")
                thisFieldType = DOUBLE_FIELD
            Case Asc("F")
                thisFieldType = FREQ_FIELD
            Case Asc("I")
                thisFieldType = INTEGER_FIELD
            Case Asc("P")
                thisFieldType = PHONE_FIELD
            Case Asc("T")
                thisFieldType = TEXT_FIELD
        End Select
    End Sub


    ''' <summary>
    ''' Collects text up to each "|": the first piece becomes thisMin and its length thisMinDigits,
    ''' and each later piece becomes thisMax. The loop ends when Mid returns empty past the end, so
    ''' a final piece with no closing "|" is not stored.
    ''' </summary>
    Sub ParseFieldMinMax(ByRef varstr As String)

        '        This subroutine takes the string containing the field's
        '        specifications and parses out the min and max values.

        Dim startPtr As Int16

        Dim loopVar As String
        Dim tempString As String

        Dim minPast As Boolean

        'init vars
        tempString = ""
        ' Position 3 skips the type letter and the character after it.
        startPtr = 3
        minPast = False

        Do
            loopVar = Mid(varstr, startPtr, 1)
            If loopVar = "|" Then
                'We've hit the seperator -- store the before part as Min
                If minPast Then
                    ' The collected text is converted to Double on assignment.
                    thisMax = tempString
                Else
                    thisMin = tempString
                    thisMinDigits = Len(tempString)
                End If
                tempString = ""
                minPast = True
            Else
                tempString = tempString & loopVar
            End If
            startPtr = startPtr + 1
        Loop While Not loopVar = ""

    End Sub

    ''' <summary>
    ''' Digits pass for every type; any other character is judged by the field type.
    ''' </summary>
    Private Function goodKey(ByRef fieldType As Int16, ByRef char_Renamed As Byte) As Boolean
        'This function takes the ascii value of the key that
        'was pressed and checks it against the field type to
        'see if it is a valid key.

        'Ascii values
        '32 - 47 = SPACE thru "/", 
        '48 - 57 = "0" thru "9"
        '58 - 126 = ":" thru "z"

        If char_Renamed >= 48 And char_Renamed <= 57 Then
            'Good if "0" thru "9"
            goodKey = True
        Else
            Select Case fieldType
                Case DOUBLE_FIELD, FREQ_FIELD
                    If char_Renamed = 46 Then
                        '"." is a valid key
                        goodKey = True
                    Else
                        goodKey = False
                    End If

                Case INTEGER_FIELD
                    ' A minus sign is allowed only when the parsed minimum is negative, so
                    ' ParseFieldMinMax must already have run for this field.
                    If thisMin < 0 And char_Renamed = Asc("-") Then
                        goodKey = True
                    Else
                        goodKey = False
                    End If

                Case PHONE_FIELD
                    If char_Renamed = Asc("#") Or char_Renamed = Asc("*") Or char_Renamed = Asc(",") Then
                        goodKey = True
                    Else
                        goodKey = False
                    End If

                Case TEXT_FIELD
                    ' Accepts printable ASCII, codes 32 through 126.
                    If char_Renamed >= Asc(" ") And char_Renamed <= Asc("~") Then
                        goodKey = True
                    Else
                        goodKey = False
                    End If
                ' An unknown type leaves the result at its default False.
                Case Else
                    'we should not be here
            End Select
        End If

    End Function

    ''' <summary>
    ''' Empty input, or input that CShort turns into zero, returns "0". Otherwise the input is
    ''' zero-padded to a fixed width.
    ''' </summary>
    Function PadFreqField(ByRef inFreq As String) As String
        Dim variableLength As Int16
        Dim tempString As String


        'This function takes in a frequency in a string format and returns a
        'string of the length of the frequency data field (9 bytes)
        If inFreq = "" Then
            PadFreqField = "0"
        ElseIf CShort(inFreq) = 0 Then
            PadFreqField = "0"
        Else
            variableLength = Len(inFreq)
            ' Input longer than 8 characters is cut to its first 8.
            If variableLength > 8 Then
                inFreq = Left(inFreq, 8)
                variableLength = 8
            End If
            tempString = inFreq
            ' The padding count uses the length before the dot is added. So "146" becomes "146."
            ' plus five zeros, "146.00000" (9 chars), while "146.52" becomes "146.5200" (8 chars).
            If variableLength = 3 Then tempString = tempString & "."
            tempString = tempString & New String("0"c, 8 - variableLength)
            PadFreqField = tempString
        End If
    End Function

End Module
