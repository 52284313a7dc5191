' Maps channel frequencies to numbered, optionally labelled menu entries and loads the selected
' radio model's capabilities into the form's shared state. ModelProperties reads the RadioList
' entry at SearchResult along with fwrev and ModelName. It sets the model flags, including CAN and
' MURS, picks the VHF or UHF frequency table, adjusts the series menus and then calls
' Init_Freq_Table_NB2. dot_star_tag reads CAN, so its result for some frequencies depends on
' ModelProperties having run for the current model. The two button handlers commit the main form's
' data before opening their dialogs, and stay on the main form if that commit fails.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "General Functions"
    ''' <summary>
    ''' Returns the menu number as at least two digits, then two spaces, the FormatFreq text and,
    ''' for some channels, two spaces and a label. Frequencies are matched by exact Double equality,
    ''' in order, so the first matching branch wins. Any value not listed, or off by rounding,
    ''' yields menu number 0 and no label. For example, 462.575 gives "10  " plus the formatted
    ''' frequency plus "  White Dot", while an unlisted frequency gives "00  " plus the formatted
    ''' frequency.
    ''' </summary>
    Function dot_star_tag(ByVal frequency As Double, ByVal bw As Byte) As String
        Dim menu_num As Integer, string_index As String
        ' Zero is the result for any frequency that is not in the chain below.
        menu_num = 0

        string_index = "  " & FormatFreq(frequency)

        ' VHF entries come first. The same menu numbers reappear later for UHF channels, so a
        ' number only has meaning together with the band.
        If frequency = 151.625 Then
            string_index = string_index & "  Red Dot"
            menu_num = 3
        ElseIf frequency = 151.82 Then
            string_index = string_index & "  MURS"
            menu_num = 19
        ElseIf frequency = 151.88 Then
            string_index = string_index & "  MURS"
            menu_num = 20
        ElseIf frequency = 151.94 Then
            string_index = string_index & "  MURS"
            menu_num = 21
        ElseIf frequency = 151.955 Then
            string_index = string_index & "  Purple Dot"
            menu_num = 4
        ElseIf frequency = 154.57 Then
            ' bw chooses between two labelled entries on one frequency: 0 gives the dot entry with
            ' a low menu number, and any other value gives the MURS entry with a higher number.
            If bw = 0 Then
                string_index = string_index & "  Blue Dot"
                menu_num = 2
            Else
                string_index = string_index & "  MURS"
                menu_num = 23
            End If
        ElseIf frequency = 154.6 Then
            If bw = 0 Then
                string_index = string_index & "  Green Dot"
                menu_num = 1
            Else
                string_index = string_index & "  MURS"
                menu_num = 22
            End If
        ElseIf frequency = 151.925 Then
            menu_num = 5
        ElseIf frequency = 154.54 Then
            menu_num = 6
        ElseIf frequency = 154.515 Then
            menu_num = 7
        ElseIf frequency = 154.655 Then
            menu_num = 8
        ElseIf frequency = 151.685 Then
            menu_num = 9
        ElseIf frequency = 151.715 Then
            menu_num = 10
        ElseIf frequency = 151.775 Then
            menu_num = 11
        ElseIf frequency = 151.805 Then
            menu_num = 12
        ElseIf frequency = 151.835 Then
            menu_num = 13
        ElseIf frequency = 151.895 Then
            menu_num = 14
        ElseIf frequency = 154.49 Then
            menu_num = 15
        ElseIf frequency = 151.655 Then
            menu_num = 16
        ElseIf frequency = 151.745 Then
            menu_num = 17
        ElseIf frequency = 151.865 Then
            menu_num = 18
        ElseIf frequency = 151.7 Then
            menu_num = 24
        ElseIf frequency = 151.76 Then
            menu_num = 25
        ElseIf frequency = 152.7 Then
            menu_num = 26
        ElseIf frequency = 152.885 Then
            menu_num = 27
        ElseIf frequency = 152.915 Then
            menu_num = 28
        ElseIf frequency = 152.945 Then
            menu_num = 29
        ElseIf frequency = 151.5125 Then
            menu_num = 30
        ElseIf frequency = 154.5275 Then
            menu_num = 31
        ElseIf frequency = 153.005 Then
            menu_num = 32
        ElseIf frequency = 158.4 Then
            menu_num = 33
        ElseIf frequency = 158.4075 Then
            menu_num = 34
        ElseIf frequency = 151.055 Then
            ' CAN is form state set by ModelProperties. With CAN True, 151.055 becomes entry 1,
            ' which the two-entry VHF table for those models includes; otherwise it is entry 35.
            If CAN Then
                menu_num = 1
            Else
                menu_num = 35
            End If
        ElseIf frequency = 151.115 Then
            menu_num = 2
        ElseIf frequency = 154.1 Then
            menu_num = 1
        ElseIf frequency = 158.94 Then
            menu_num = 2

        ElseIf frequency = 458.6625 Then
            menu_num = 1
        ElseIf frequency = 469.2625 Then
            If CAN Then
                menu_num = 2
            Else
                menu_num = 9
            End If
        ElseIf frequency = 462.575 Then
            string_index = string_index & "  White Dot"
            menu_num = 10
        ElseIf frequency = 462.625 Then
            string_index = string_index & "  Black Dot"
            menu_num = 11
        ElseIf frequency = 462.675 Then
            string_index = string_index & "  Orange Dot"
            menu_num = 12
        ElseIf frequency = 464.325 Then
            menu_num = 13
        ElseIf frequency = 464.825 Then
            menu_num = 14
        ElseIf frequency = 469.5 Then
            menu_num = 15
        ElseIf frequency = 469.55 Then
            menu_num = 16
        ElseIf frequency = 463.2625 Then
            menu_num = 17
        ElseIf frequency = 464.9125 Then
            menu_num = 18
        ElseIf frequency = 464.6 Then
            menu_num = 19
        ElseIf frequency = 464.7 Then
            menu_num = 20
        ElseIf frequency = 462.725 Then
            menu_num = 21
        ElseIf frequency = 464.5 Then
            string_index = string_index & "  Brown Dot"
            menu_num = 22
        ElseIf frequency = 464.55 Then
            string_index = string_index & "  Yellow Dot"
            menu_num = 23
        ElseIf frequency = 467.7625 Then
            string_index = string_index & "  J"
            menu_num = 24
        ElseIf frequency = 467.8125 Then
            string_index = string_index & "  K"
            menu_num = 25
        ElseIf frequency = 467.85 Then
            string_index = string_index & "  Silver Star"
            menu_num = 26
        ElseIf frequency = 467.875 Then
            string_index = string_index & "  Gold Star"
            menu_num = 27
        ElseIf frequency = 467.9 Then
            string_index = string_index & "  Red Star"
            menu_num = 28
        ElseIf frequency = 467.925 Then
            string_index = string_index & "  Blue Star"
            menu_num = 29
        ElseIf frequency = 461.0375 Then
            menu_num = 30
        ElseIf frequency = 461.0625 Then
            menu_num = 31
        ElseIf frequency = 461.0875 Then
            menu_num = 32
        ElseIf frequency = 461.1125 Then
            menu_num = 33
        ElseIf frequency = 461.1375 Then
            menu_num = 34
        ElseIf frequency = 461.1625 Then
            menu_num = 35
        ElseIf frequency = 461.1875 Then
            menu_num = 36
        ElseIf frequency = 461.2125 Then
            menu_num = 37
        ElseIf frequency = 461.2375 Then
            menu_num = 38
        ElseIf frequency = 461.2625 Then
            menu_num = 39
        ElseIf frequency = 461.2875 Then
            menu_num = 40
        ElseIf frequency = 461.3125 Then
            menu_num = 41
        ElseIf frequency = 461.3375 Then
            menu_num = 42
        ElseIf frequency = 461.3625 Then
            menu_num = 43
        ElseIf frequency = 462.7625 Then
            menu_num = 44
        ElseIf frequency = 462.7875 Then
            menu_num = 45
        ElseIf frequency = 462.8125 Then
            menu_num = 46
        ElseIf frequency = 462.8375 Then
            menu_num = 47
        ElseIf frequency = 462.8625 Then
            menu_num = 48
        ElseIf frequency = 462.8875 Then
            menu_num = 49
        ElseIf frequency = 462.9125 Then
            menu_num = 50
        ElseIf frequency = 464.4875 Then
            menu_num = 51
        ElseIf frequency = 464.5125 Then
            menu_num = 52
        ElseIf frequency = 464.5375 Then
            menu_num = 53
        ElseIf frequency = 464.5625 Then
            menu_num = 54
        ElseIf frequency = 466.0375 Then
            menu_num = 55
        ElseIf frequency = 466.0625 Then
            menu_num = 56
        ElseIf frequency = 466.0875 Then
            menu_num = 57
        ElseIf frequency = 466.1125 Then
            menu_num = 58
        ElseIf frequency = 466.1375 Then
            menu_num = 59
        ElseIf frequency = 466.1625 Then
            menu_num = 60
        ElseIf frequency = 466.1875 Then
            menu_num = 61
        ElseIf frequency = 466.2125 Then
            menu_num = 62
        ElseIf frequency = 466.2375 Then
            menu_num = 63
        ElseIf frequency = 466.2625 Then
            menu_num = 64
        ElseIf frequency = 466.2875 Then
            menu_num = 65
        ElseIf frequency = 466.3125 Then
            menu_num = 66
        ElseIf frequency = 466.3375 Then
            menu_num = 67
        ElseIf frequency = 466.3625 Then
            menu_num = 68
        ElseIf frequency = 467.7875 Then
            menu_num = 69
        ElseIf frequency = 467.8375 Then
            menu_num = 70
        ElseIf frequency = 467.8625 Then
            menu_num = 71
        ElseIf frequency = 467.8875 Then
            menu_num = 72
        ElseIf frequency = 467.9125 Then
            menu_num = 73
        ElseIf frequency = 469.4875 Then
            menu_num = 74
        ElseIf frequency = 469.5125 Then
            menu_num = 75
        ElseIf frequency = 469.5375 Then
            menu_num = 76
        ElseIf frequency = 469.5625 Then
            menu_num = 77


        ElseIf frequency = 462.1875 Then
            menu_num = 78
        ElseIf frequency = 462.4625 Then
            menu_num = 79
        ElseIf frequency = 462.4875 Then
            menu_num = 80
        ElseIf frequency = 462.5125 Then
            menu_num = 81
        ElseIf frequency = 467.1875 Then
            menu_num = 82
        ElseIf frequency = 467.4625 Then
            menu_num = 83
        ElseIf frequency = 467.4875 Then
            menu_num = 84
        ElseIf frequency = 467.5125 Then
            menu_num = 85
        ElseIf frequency = 451.1875 Then
            menu_num = 86
        ElseIf frequency = 451.2375 Then
            menu_num = 87
        ElseIf frequency = 451.2875 Then
            menu_num = 88
        ElseIf frequency = 451.3375 Then
            menu_num = 89
        ElseIf frequency = 451.4375 Then
            menu_num = 90
        ElseIf frequency = 451.5375 Then
            menu_num = 91
        ElseIf frequency = 451.6375 Then
            menu_num = 92
        ElseIf frequency = 452.3125 Then
            menu_num = 93
        ElseIf frequency = 452.5375 Then
            menu_num = 94
        ElseIf frequency = 452.4125 Then
            menu_num = 95
        ElseIf frequency = 452.5125 Then
            menu_num = 96
        ElseIf frequency = 452.7625 Then
            menu_num = 97
        ElseIf frequency = 452.8625 Then
            menu_num = 98
        ElseIf frequency = 456.1875 Then
            menu_num = 99
        ElseIf frequency = 456.2375 Then
            menu_num = 100
        ElseIf frequency = 456.2875 Then
            menu_num = 101
        ElseIf frequency = 468.2125 Then
            menu_num = 102
        ElseIf frequency = 468.2625 Then
            menu_num = 103
        ElseIf frequency = 468.3125 Then
            menu_num = 104
        ElseIf frequency = 468.3625 Then
            menu_num = 105
        ElseIf frequency = 468.4125 Then
            menu_num = 106
        ElseIf frequency = 468.4625 Then
            menu_num = 107
        ElseIf frequency = 468.5125 Then
            menu_num = 108
        ElseIf frequency = 468.5625 Then
            menu_num = 109
        ElseIf frequency = 468.6125 Then
            menu_num = 110
        ElseIf frequency = 468.6625 Then
            menu_num = 111
        ElseIf frequency = 456.3375 Then
            menu_num = 112
        ElseIf frequency = 456.4375 Then
            menu_num = 113
        ElseIf frequency = 456.5375 Then
            menu_num = 114
        ElseIf frequency = 456.6375 Then
            menu_num = 115
        ElseIf frequency = 457.3125 Then
            menu_num = 116
        ElseIf frequency = 457.4125 Then
            menu_num = 117
        ElseIf frequency = 457.5125 Then
            menu_num = 118
        ElseIf frequency = 457.7625 Then
            menu_num = 119
        ElseIf frequency = 457.8625 Then
            menu_num = 120
        ElseIf frequency = 461.3175 Then
            menu_num = 121
        ElseIf frequency = 464.8375 Then
            menu_num = 122
        End If


        ' Formatting with "00" pads to two digits but never truncates, so entries 100 to 122
        ' produce three digits and the prefix width varies.
        dot_star_tag = Format(menu_num, "00") & string_index
    End Function
    ''' <summary>
    ''' Returns False only when a MURS-only programmer meets a non-MURS radio, and True otherwise.
    ''' On rejection the capability fields and flags have already been copied, but the frequency
    ''' tables, the menus and Init_Freq_Table_NB2 are left as they were. SearchResult must index a
    ''' valid RadioList entry before the call.
    ''' </summary>
    Function ModelProperties() As Boolean
        ModelProperties = True
        ' A Band value of 1 marks a VHF model; every other value is treated as UHF below.
        VHFmodel = IIf(RadioList(SearchResult).Band = 1, True, False)
        BaseStation = RadioList(SearchResult).Base
        CallBox = RadioList(SearchResult).CallBox
        RadioType = RadioList(SearchResult).RadioType
        MemMapId = RadioList(SearchResult).MemMapId
        ' PotSteps is fixed at 255 for every model rather than read from the list entry.
        PotSteps = 255
        EepromBytes = RadioList(SearchResult).EepromBytes
        ProcType = RadioList(SearchResult).ProcType
        Compand = RadioList(SearchResult).Compand
        PWR_adj = RadioList(SearchResult).PWR_adj
        N_Table_Freqs = RadioList(SearchResult).NFreqTable
        MaxChans = RadioList(SearchResult).MaxChan
        DTMFEncode = RadioList(SearchResult).DTMF_Enc
        SelCallEncode = RadioList(SearchResult).SelCall_Enc
        TwoToneEncode = RadioList(SearchResult).TwoTone_Enc
        TwoToneDecode = RadioList(SearchResult).TwoTone_Dec
        ScanChan = RadioList(SearchResult).ScanChan
        Zfixed = RadioList(SearchResult).Zfixed
        NChanfixed = RadioList(SearchResult).NChanfixed
        FamilyType = RadioList(SearchResult).FamilyType
        ListenInEn = RadioList(SearchResult).ListenInEnab
        MessagesEN = RadioList(SearchResult).Messages
        NXDN_model = RadioList(SearchResult).NXDN
        DMR_model = RadioList(SearchResult).DMR
        SevenSerEn = RadioList(SearchResult).SevenSerEn
        WidebandEn = RadioList(SearchResult).WidebandEn

        ' Bit value 2 of ModelInfo marks the XT variant; other bits are ignored here.
        XT_Model = IIf((RadioList(SearchResult).ModelInfo And 2) = 2, True, False)
        ' The narrow flag needs both family 41 and firmware 41.07 or later. For example, family 41
        ' at 41.05 gives False, and any other family gives False regardless of firmware.
        If FamilyType = 41 Then
            Narr_3125_Model = IIf(fwrev >= 41.07, True, False)
        Else
            Narr_3125_Model = False
        End If
        ' Two separate firmware windows enable this flag, each with an inclusive lower bound and
        ' an exclusive upper bound. So 38.5 and 54.01 give True, while 40.0 and 55.0 give False.
        If (fwrev >= 38.1 And fwrev < 40) Or (fwrev >= 54.01 And fwrev < 55) Then
            DTMFwoDeemphsys = True
        Else
            DTMFwoDeemphsys = False
        End If
        ' fwrev is compared as a number, so 43.5 and later qualify while 43.49 does not.
        If fwrev >= 43.5 Then
            DMR_TDMA = True
        Else
            DMR_TDMA = False
        End If
        'Default
        CAN = False
        ' Both flags are cleared on each call so a previous model's setting cannot carry over.
        ' Names not listed below leave both False.
        MURS = False
        ' ModelName must match a Case string exactly. Any other string falls through to the
        ' standard setup, with neither CAN nor MURS set.
        Select Case ModelName
            Case "RQX-111-CANADA", "RQX-121-XT-CANADA"
                CAN = True
            Case "RQX-111NX-CANADA", "RQX-121NX-XT-CANADA", "RQX-117DMR-XT-CANADA"
                CAN = True
            Case "RQX-117-CANADA", "RQX-127-XT-CANADA", "RQX-127-HD-CANADA"
                CAN = True
            Case "RQX-117NX-CANADA", "RQX-117NX-XT-CANADA", "RQX-117DMR-CANADA"
                CAN = True

            Case "RQX-411-CANADA", "RQX-421-XT-CANADA"
                CAN = True
            Case "RQX-411NX-CANADA", "RQX-421NX-XT-CANADA"
                CAN = True
            Case "RQX-417-CANADA", "RQX-427-XT-CANADA", "RQX-427-HD-CANADA"
                CAN = True
            Case "RQX-417NX-CANADA", "RQX-417NX-XT-CANADA", "RQX-417DMR-CANADA", "RQX-417DMR-XT-CANADA", "RQX-417NX-HD-CANADA", "RQX-417DMR-HD-CANADA"
                CAN = True

            ' No name appears in both a CAN case and this MURS case, so the two flags are never
            ' both True.
            Case "RQX-111M", "RQX-121M-XT", "RQX-117M", "RQX-127M-XT", "RQX-127M-HD"
                MURS = True
        End Select

        ' Rejection happens before the tables and menus are assigned, so a refused radio leaves
        ' them at their earlier values.
        If Not MURS And MURS_Programmer Then
            Beep()
            MsgBox("Radio is not a MURS Model! This programmer is for MURS models only!", MsgBoxStyle.Critical, "Radio Not MURS Model!")
            ModelProperties = False
            Exit Function
        End If
        ' Only the table for the model's band is reassigned; the other band's table keeps whatever
        ' it held before.
        If VHFmodel Then
            If CAN Then
                ' The entries are menu numbers as produced by dot_star_tag. Here they are the VHF
                ' frequencies that dot_star_tag numbers 1 and 2.
                VHF_Freq_Table = {1, 2}
            ElseIf MURS Then
                ' MURS models get entries 1 and 2 plus 19 to 23, which dot_star_tag labels MURS.
                ' Entries 22 and 23 (154.6 and 154.57) get that label only when bw is nonzero.
                VHF_Freq_Table = {1, 2, 19, 20, 21, 22, 23}
            Else
                ' The standard VHF list is 3 to 18 and 24 to 34, which leaves out 1, 2 and the
                ' MURS entries 19 to 23.
                VHF_Freq_Table = {3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 24, 25, 26, 27, 28, 29, 30, 31, 32, _
                                  33, 34}
            End If
        Else
            If CAN Then
                ' The UHF branch has no MURS case, so a UHF model flagged MURS would get the
                ' standard table.
                UHF_Freq_Table = {1, 2}
            Else
                ' Standard UHF models list every entry from 9 through 122; entries 1 to 8 are not
                ' offered.
                UHF_Freq_Table = {9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30, _
                                  31, 32, 33, 34, 35, 36, 37, 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, _
                                  53, 54, 55, 56, 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72, 73, 74, _
                                  75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96, _
                                  97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114, _
                                  115, 116, 117, 118, 119, 120, 121, 122}
            End If
        End If
        ' The MURS-only programmer branch is tested first, so it takes precedence over the NXDN
        ' and DMR flags.
        If MURS_Programmer Then
            'Hide everything except Q Series Menu
            tsmQ_Series.Enabled = True
            ' This branch and the MURS one hide menus; a DMR radio shows its series help again.
            tsmNXDN_Series.Visible = False
            tsmDMR_Series.Visible = False
            tsmDMR_Firmware.Visible = False
        ElseIf MURS Then
            'Hide everything except Q Series Menu
            tsmQ_Series.Enabled = True
            ' Besides disabling the NXDN and DMR menus, this branch hides the DMR menus but leaves
            ' the NXDN menu's visibility unchanged.
            tsmNXDN_Series.Enabled = False
            tsmDMR_Series.Enabled = False
            tsmDMR_Series.Visible = False
            tsmDMR_Firmware.Visible = False
        ElseIf NXDN_model Then
            'Hide either menu
            tsmQ_Series.Enabled = False
            tsmDMR_Series.Enabled = False
            tsmNXDN_Series.Enabled = True
            ' For NXDN models only the DMR firmware item is hidden; the DMR series menu is
            ' disabled but keeps its current visibility.
            tsmDMR_Firmware.Visible = False
        ElseIf DMR_model Then
            'Hide either menu
            tsmQ_Series.Enabled = False
            tsmDMR_Series.Enabled = True
            ' tsmDMR_Firmware's visibility is not changed in this branch, so it keeps whatever an
            ' earlier call set.
            tsmDMR_Series.Visible = True
            tsmNXDN_Series.Enabled = False
        Else
            ' Standard models enable only the Q series menu and change no visibility, so menus
            ' hidden by an earlier call stay hidden.
            tsmQ_Series.Enabled = True
            tsmNXDN_Series.Enabled = False
            tsmDMR_Series.Enabled = False
        End If
        ' Runs last, and only for accepted models, after CAN, MURS and the band's table have been
        ' set for the current model.
        Init_Freq_Table_NB2()
    End Function
#End Region

#Region "Menu"
    ''' <summary>
    ''' Handles the advanced-options button despite the handler's name. The form's data is committed
    ''' first; on failure the message box is shown and the dialog is not opened. The button the user
    ''' picks in the message box is not read.
    ''' </summary>
    Private Sub cmdPQC_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdvancedOpt.Click
        If Not CommitMainFormData() Then
            MsgBox("Error saving form data...", vbOKCancel, "Form System Error")
        Else
            frmAdvancedOpt.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same commit-then-open sequence, so the channel frequency and tone dialog opens only
    ''' after the main form's values have been committed.
    ''' </summary>
    Private Sub cmdFreqTone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFreqTone.Click
        If Not CommitMainFormData() Then
            MsgBox("Error saving form data...", vbOKCancel, "Form System Error")
        Else
            frmConvChnl.ShowDialog()
        End If
    End Sub

#End Region

End Class
