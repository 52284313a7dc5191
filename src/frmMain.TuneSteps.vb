' Drives the form's radio alignment pages: it writes the fixed help text for the frequency, tone,
' voice, DTMF and power pages, fills each page from currAlignmentData and RadioData, and routes
' the shared Select, Tune, Save and Exit buttons. cmdSelect_Click stores the chosen page in
' AlignActiveFrame as the button's caption, and cmdTune_Click and cmdSave_Click later branch on
' that same string, so a page must be selected before Tune or Save do anything. Each Load*Data
' function and each Save branch leave a page in the same idle state: Tune enabled, Save, Cancel
' and the slider disabled, and the option buttons enabled. Save stops transmission, commits the
' edited values and then programs the radio.
Option Strict Off
Option Explicit On

Imports System.Drawing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds all five help boxes on every call, and each box is cleared first so repeated calls
    ''' do not append duplicate text. Text is added by assigning SelectedText at the caret, so an
    ''' indent or font set just before an assignment applies to all text that follows until it is
    ''' changed again.
    ''' </summary>
    Private Sub Load_rtb_Helps()
        'load new instructions
        Dim ObjFont0, ObjFont1, ObjFont2, ObjFont3, ObjFont4 As Font
        'FREQ
        With rtbFreqHlp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            ObjFont0 = .SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for frequency and should require no adjustment. If adjustment is made make sure your equipment is calibrated." & vbCr & vbCr
            ' Once the first paragraph is written, the indents return to zero for the plain
            ' paragraphs that follow.
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "Radio frequency will vary slightly with changes in temperature. For best results, set the radio frequency at a normal room temperature of approximately 25C." & vbCr & vbCr
            .SelectedText = "To adjust frequency of this radio:" & vbCr
            ' Numbered steps start 14 pixels in. SelectionHangingIndent is measured from the first
            ' line, so wrapped lines of a step start at 14 + 16 = 30 pixels, under the text after
            ' the step number rather than under the number itself.
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "1.  Set Test Receiver to the Alignment Frequency at the top of the page." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "4.  Set Frequency adjustment for best center frequency." & vbCr
            .SelectedText = "5.  Press the Save Button." & vbCr
            .SelectionStart = 0 'scroll to top of text box
        End With
        'TONE
        With rtbQCDevHlp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ObjFont0 = .SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for Tone Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "Adjustments to Tone Deviation should be performed in advance of Voice Deviation." & vbCr & vbCr
            .SelectedText = "A unique value is stored for both narrow band and wide band operations. Note: Wide band is not available for all models." & vbCr & vbCr
            .SelectedText = "To adjust Tone Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Tone Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Tone Deviation." & vbCr
            .SelectedText = "6.  Press Save button." & vbCr & vbCr
            ' Indents go back to zero after the list so later text is not indented as a step.
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectionStart = 0 'scroll to top of text box
        End With
        'VOICE
        With rtbVoiceDevHelp
            .Clear()
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' The font in effect before any text is written is kept, so the bold NOTE below can be
            ' built from the same family and size and the regular style can be restored
            ' afterwards.
            ObjFont1 = .SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for Voice Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "A unique Voice Deviation value is stored for each of the Tone Signaling formats in both narrow and wide band operation. Note: Wide band is not available for all models." & vbCr & vbCr
            .SelectedText = "Voice Deviation adjustments are made with the associated Tone signals applied, therefore, adjustments to Tone Deviation should always be performed in advance of Voice Deviation." & vbCr & vbCr
            .SelectedText = "To adjust Voice Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Voice Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Voice Deviation." & vbCr
            .SelectedText = "6.  Press Save button." & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            ' A new bold Font is made just for the NOTE paragraph, and the regular Font that
            ' follows returns the rest of the box to normal style.
            .SelectionFont = New Font(ObjFont1.FontFamily, ObjFont1.Size, FontStyle.Bold)
            .SelectedText = "NOTE: The resulting deviation measured by your test receiver will be the combined Voice and Tone. Be sure the test receiver does not filter low frequency tones when adjusting Voice Deviation." & vbCr
            .SelectionFont = New Font(ObjFont1.FontFamily, ObjFont1.Size, FontStyle.Regular)
            .SelectionStart = 0 'scroll to top of text box
        End With
        'Audio (DTMF/2 Tone)
        With rtbDTMFDevHelp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            ObjFont2 = .SelectionFont
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = vbCr & "This radio was factory aligned for DTMF Deviation and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "A unique value is stored for DTMF Deviation in both narrow and wide band operation. Note: Wide band is not available for all models." & vbCr & vbCr
            .SelectedText = "To adjust DTMF Deviation of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "1.  Set Test Receiver to Alignment Frequency." & vbCr
            .SelectedText = "2.  Select the Deviation to be adjusted." & vbCr
            .SelectedText = "3.  Press the Tune button." & vbCr
            .SelectedText = "4.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "5.  Adjust setting for desired Deviation." & vbCr
            .SelectedText = "6.  Press the Save Button." & vbCr & vbCr
            ' The sidetone and timing sections each reset the indent to zero for their heading and
            ' then set 14 and 16 again for their numbered steps.
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "To adjust Sidetone Level of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "1.  Select the Sidetone Level." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Type in a value from 0 to 100." & vbCr
            .SelectedText = "4.  Press the Save Button." & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "To adjust the DTMF Start Delay, the DTMF On Time, or the DTMF Off Time of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "1.  Select the value to be adjusted." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Type in a value from 0 to 8000." & vbCr
            .SelectedText = "4.  Press the Save Button." & vbCr & vbCr
            .SelectionStart = 0 'scroll to top of text box
        End With
        'POWER
        With rtbPowerHelp
            .Clear()
            .SelectionIndent = CInt(.SelectionHangingIndent = 0)
            ObjFont3 = rtbPowerHelp.SelectionFont
            .SelectedText = vbCr & "This radio was factory aligned for Transmitter power and should require NO adjustment." & vbCr & vbCr
            .SelectedText = "Factory adjustment allows for:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "*  Low Battery" & vbCr
            .SelectedText = "*  Variation across the frequency band" & vbCr
            .SelectedText = "*  Maximum Transmitter efficiency" & vbCr & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectedText = "Any change from the factory values could result in no power at low battery voltage, radical differences in power across the frequency band, or excessively high transmitter current drain on your battery." & vbCr & vbCr
            ' The warning is set in bold using the family and size captured before any text was
            ' written, and the style is then set back to regular for the rest of the box.
            .SelectionFont = New Font(ObjFont3.FontFamily, ObjFont3.Size, FontStyle.Bold)
            .SelectedText = "IT IS STRONGLY RECOMMENDED THAT YOU DO NOT ADJUST TX POWER ON THIS RADIO!" & vbCr & vbCr
            .SelectionFont = New Font(ObjFont3.FontFamily, ObjFont3.Size, FontStyle.Regular)

            ' The supply requirement is inserted only for NXDN or DMR models, and either flag
            ' alone is enough.
            If (NXDN_model Or DMR_model) Then
                .SelectedText = "To tune High Power a supply of 8 to 12 VDC is required on the external input." & vbCr & vbCr
            End If
            .SelectedText = "To adjust power output of this radio:" & vbCr
            .SelectionIndent = 14
            .SelectionHangingIndent = 16 'this seems backwards to me
            .SelectedText = "1.  Select Power setting to be adjusted." & vbCr
            .SelectedText = "2.  Press the Tune button." & vbCr
            .SelectedText = "3.  Radio will transmit on Alignment Frequency." & vbCr
            .SelectedText = "4.  Adjust setting for desired Power output." & vbCr
            .SelectedText = "5.  Press the Save Button." & vbCr
            .SelectionIndent = 0
            .SelectionHangingIndent = 0
            .SelectionStart = 0 'scroll to top of text box
        End With
    End Sub

    ''' <summary>
    ''' Fills the header shared by all pages: the customer ID, the model text, and the alignment
    ''' frequency centred in rtbFreq. SetAlignFreqText may later replace that frequency with the
    ''' high power one.
    ''' </summary>
    Private Sub LoadCommonData()
        lblCustID.Text = "Customer ID:  " & RadioData.UserPrefs.EECust
        rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        rtbFreq.SelectionAlignment = HorizontalAlignment.Center
        lblModel.Text = "Model:  " & ModelDescription
    End Sub

    ''' <summary>
    ''' Puts the frequency page into its idle state and shows the stored reference values. It always
    ''' returns True, because nothing here reports a failure.
    ''' </summary>
    Private Function LoadFreqData() As Boolean
        Dim loaded As Boolean = False

        flpSelect.Enabled = True
        lblSelect.Enabled = True
        _cmdSave_1.Enabled = False
        cmdCancel_1.Enabled = False
        _cmdTune_1.Enabled = True
        _hsbAdjust_1.Enabled = False

        'show current frequency settings
        rtbFreqAdj.Text = currAlignmentData.FREF1
        rtbFreqAdj.SelectionAlignment = HorizontalAlignment.Center
        ' DMR models open with the digital adjustment option selected and other models with the
        ' analog one, and only the chosen option is enabled here.
        If DMR_model = True Then
            rbDigFreqAdj.Enabled = True
            rbDigFreqAdj.Checked = True
        Else
            _OptSelect_1.Enabled = True
            _OptSelect_1.Checked = True
        End If

        ' FREF2 is held as an unsigned byte but shown as a signed value. Values from 0 to 127
        ' appear unchanged, and values from 128 to 255 have 256 subtracted, so 250 shows as -6 and
        ' 128 shows as -128.
        If currAlignmentData.FREF2 <= 127 Then
            rtbDigFreqAdj.Text = currAlignmentData.FREF2
        Else
            rtbDigFreqAdj.Text = currAlignmentData.FREF2 - 255 - 1
        End If
        rtbDigFreqAdj.SelectionAlignment = HorizontalAlignment.Center


        loaded = True
        Return loaded

    End Function

    ''' <summary>
    ''' Idles the tone page and shows the wide and narrow band tone deviations, with _OptSelect_4
    ''' checked by default. It always returns True.
    ''' </summary>
    Private Function LoadToneData() As Boolean
        Dim loaded As Boolean = False

        _cmdSave_3.Enabled = False
        cmdCancel_3.Enabled = False
        _cmdTune_3.Enabled = True
        _hsbAdjust_3.Enabled = False

        'show current data
        rtbQCDevWB.Text = currAlignmentData.WQCDEV
        rtbQCDevWB.SelectionAlignment = HorizontalAlignment.Center
        rtbQCDevNB.Text = currAlignmentData.NQCDEV
        rtbQCDevNB.SelectionAlignment = HorizontalAlignment.Center
        _OptSelect_4.Enabled = True
        _OptSelect_4.Checked = True
        _OptSelect_5.Enabled = True
        loaded = True
        Return loaded

    End Function

    ''' <summary>
    ''' Idles the voice page and shows the four stored voice deviations. All six option buttons are
    ''' enabled, and the one checked by default depends on DMR_model. It always returns True.
    ''' </summary>
    Private Function LoadVoiceData() As Boolean
        Dim loaded As Boolean = False

        _cmdSave_4.Enabled = False
        cmdCancel_4.Enabled = False
        _cmdTune_4.Enabled = True
        _hsbAdjust_4.Enabled = False
        rtbVoiceWB.Text = currAlignmentData.WVDEV
        rtbVoiceWB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceQCWB.Text = currAlignmentData.WVQCDEV
        rtbVoiceQCWB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceNB.Text = currAlignmentData.NVDEV
        rtbVoiceNB.SelectionAlignment = HorizontalAlignment.Center
        rtbVoiceQCNB.Text = currAlignmentData.NVQCDEV
        rtbVoiceQCNB.SelectionAlignment = HorizontalAlignment.Center
        _OptSelect_10.Enabled = True
        _OptSelect_11.Enabled = True
        _OptSelect_12.Enabled = True
        _OptSelect_13.Enabled = True
        rbDigitalDev.Enabled = True
        rbDigitalSuperDev.Enabled = True

        If DMR_model = True Then
            rbDigitalDev.Checked = True
        Else
            _OptSelect_10.Checked = True
        End If

        loaded = True
        Return loaded
    End Function

    ''' <summary>
    ''' Idles the DTMF page, shows the wide and narrow band DTMF deviations, and converts four
    ''' stored timing values for display. It always returns True.
    ''' </summary>
    Private Function LoadDTMFData() As Boolean
        Dim loaded As Boolean = False

        _cmdSave_7.Enabled = False
        cmdCancel_7.Enabled = False
        _cmdTune_7.Enabled = True
        _hsbAdjust_7.Enabled = False

        'TWO TONE WIDEBAND DEVIATION
        rtb2toneWBDev.Text = currAlignmentData.WDTMFDEV
        rtb2toneWBDev.SelectionAlignment = HorizontalAlignment.Center
        'TWO TONE NARROW BAND DEVIATION
        rtb2toneNbDev.Text = currAlignmentData.NDTMFDEV
        rtb2toneNbDev.SelectionAlignment = HorizontalAlignment.Center
        'TWO TONE START DELAY
        If Int(((RadioData.UserPrefs.TwoToneDel / 32) * 1000)) > "7960" Then
            rtb2ToneStartDly.Text = "8000"
        Else
            rtb2ToneStartDly.Text = Int(((RadioData.UserPrefs.TwoToneDel / 32) * 1000))
        End If
        rtb2ToneStartDly.SelectionAlignment = HorizontalAlignment.Center
        'DTMF START DELAY
        If Int(((RadioData.UserPrefs.DtmfDel / 32) * 1000)) > "7960" Then
            rtbDTMFStartDly.Text = "8000"
        Else
            rtbDTMFStartDly.Text = Int(((RadioData.UserPrefs.DtmfDel / 32) * 1000))
        End If
        rtbDTMFStartDly.SelectionAlignment = HorizontalAlignment.Center
        'DTMF ON TIME
        If Int(((RadioData.UserPrefs.DtmfOn / 32) * 1000)) > "7960" Then
            rtbDTMFOnTime.Text = "8000"
        Else
            rtbDTMFOnTime.Text = Int(((RadioData.UserPrefs.DtmfOn / 32) * 1000))
        End If
        rtbDTMFOnTime.SelectionAlignment = HorizontalAlignment.Center
        'DTMF OFF TIME
        If Int(((RadioData.UserPrefs.DtmfOff / 32) * 1000)) > "7960" Then
            rtbDTMFOffTime.Text = "8000"
        Else
            rtbDTMFOffTime.Text = Int(((RadioData.UserPrefs.DtmfOff / 32) * 1000))
        End If
        rtbDTMFOffTime.SelectionAlignment = HorizontalAlignment.Center
        ' All seven DTMF page options are enabled here, even though cmdSelect_Click may later hide
        ' some of them on radios without DTMF or two tone encoding.
        _OptSelect_30.Enabled = True
        _OptSelect_31.Enabled = True
        _OptSelect_32.Enabled = True
        _OptSelect_33.Enabled = True
        _OptSelect_34.Enabled = True
        _OptSelect_35.Enabled = True
        _OptSelect_36.Enabled = True
        loaded = True
        Return loaded
    End Function

    ''' <summary>
    ''' Idles the power page and shows the low and high power settings. The high value comes from
    ''' PWRH_XT on XT models and from PWRH otherwise. It always returns True.
    ''' </summary>
    Private Function LoadPowerData() As Boolean
        Dim loaded As Boolean = False

        ' loading stays True while the controls here are changed, including the check of
        ' _OptSelect_20, which can raise its CheckedChanged event, and it is set back to False
        ' just before returning.
        loading = True
        _cmdSave_5.Enabled = False
        cmdCancel_5.Enabled = False
        _cmdTune_5.Enabled = True
        _hsbAdjust_5.Enabled = False

        'show current data
        rtbLowPwr.Text = currAlignmentData.PWRL
        rtbLowPwr.SelectionAlignment = HorizontalAlignment.Center
        ' _OptSelect_20 is made visible and checked so the page opens on low power, which makes
        ' SetAlignFreqText show ALGNFREQ for it.
        _OptSelect_20.Visible = True
        _OptSelect_20.Checked = True
        _OptSelect_20.Enabled = True
        _OptSelect_21.Enabled = True
        _OptSelect_22.Enabled = True
        _OptSelect_23.Enabled = True
        rtbLowPwr.Visible = True

        If XT_Model Then
            rtbHighPwr.Text = currAlignmentData.PWRH_XT
            rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
        Else
            rtbHighPwr.Text = currAlignmentData.PWRH
            rtbHighPwr.SelectionAlignment = HorizontalAlignment.Center
        End If
        loaded = True
        loading = False
        Return loaded
    End Function


    ''' <summary>
    ''' One handler serves all seven page buttons and dispatches on the sender's caption, mnemonic
    ''' ampersand included. Renaming a caption breaks this Select Case and the matching cases in
    ''' cmdTune_Click and cmdSave_Click.
    ''' </summary>
    Private Sub cmdSelect_Click(sender As System.Object, e As System.EventArgs) Handles _
        cmdPower.Click, cmdDTMF.Click, cmdFreq.Click, cmdTone.Click, cmdModBal.Click, cmdDev.Click, cmdUser.Click

        ' All five panels are disabled first so that only the selected one ends up enabled. A
        ' caption that matches no case leaves every panel disabled and AlignActiveFrame unchanged.
        pnlFreq.Enabled = False
        pnlTone.Enabled = False
        pnlDev.Enabled = False
        pnl2Tone.Enabled = False
        pnlPower.Enabled = False

        ' sender is typed as Object, so .text is resolved at run time, which relies on Option
        ' Strict Off.
        Dim objSender As Object = sender.text

        Select Case objSender
            Case "&Frequency"
                AlignActiveFrame = "&Frequency"
                pnlFreq.Enabled = True
                pnlFreq.BringToFront()
            Case "T&one"
                AlignActiveFrame = "T&one"
                pnlTone.Enabled = True
                pnlTone.BringToFront()
            Case "&Voice"
                AlignActiveFrame = "&Voice"
                pnlDev.Enabled = True
                pnlDev.BringToFront()
            Case "&DTMF"
                ' The DTMF timing rows are shown only when DTMFEncode is set, and the two tone
                ' delay row only when TwoToneEncode is set. The deviation rows always stay
                ' visible.
                If DTMFEncode = False Then
                    _OptSelect_34.Visible = False
                    rtbDTMFStartDly.Visible = False
                    _OptSelect_35.Visible = False
                    rtbDTMFOnTime.Visible = False
                    _OptSelect_36.Visible = False
                    rtbDTMFOffTime.Visible = False
                Else
                    _OptSelect_34.Visible = True
                    rtbDTMFStartDly.Visible = True
                    _OptSelect_35.Visible = True
                    rtbDTMFOnTime.Visible = True
                    _OptSelect_36.Visible = True
                    rtbDTMFOffTime.Visible = True
                End If
                If TwoToneEncode = False Then
                    _OptSelect_33.Visible = False
                    rtb2ToneStartDly.Visible = False
                Else
                    _OptSelect_33.Visible = True
                    rtb2ToneStartDly.Visible = True
                End If
                AlignActiveFrame = "&DTMF"
                pnl2Tone.Enabled = True
                pnl2Tone.BringToFront()
            Case "&Power"
                AlignActiveFrame = "&Power"
                pnlPower.Enabled = True
                pnlPower.BringToFront()
        End Select
        ' This runs for every caption, so the displayed alignment frequency follows the page just
        ' selected.
        SetAlignFreqText(sender)
        cmdReset.BringToFront()
    End Sub

    ''' <summary>
    ''' Shows the frequency the test receiver must use for the page named by sender's caption. Only
    ''' the power page can show ALGNFREQHIGH, when neither low power option is checked, and every
    ''' other caption shows ALGNFREQ.
    ''' </summary>
    Public Sub SetAlignFreqText(sender As Object)

        Select Case sender.text
            Case "&Power"
                If _OptSelect_20.Checked Or _OptSelect_21.Checked Then 'if low power then show low power tuning freq
                    rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
                Else
                    rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQHIGH)
                End If
            Case "&Frequency"
                rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
            Case Else
                rtbFreq.Text = freqToStr(RadioData.ReadOnlys.ALGNFREQ)
        End Select
        rtbFreq.SelectionAlignment = Windows.Forms.HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Cancels any pending adjustment first. Then, if a radio is connected, it stops transmission
    ''' and sends one more command with echo before leaving.
    ''' </summary>
    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        cmdCancel_Click(sender, e)
        If Connected Then   'TX-off
            Call TuningComm.DeactivateRadioTx()
            Call TuningComm.SendCommandToRadio("*00", 0, Comm.Echo, 6)
        End If
        ' While frmConvChnl is visible the exit is refused with a beep. Otherwise the edit menu
        ' handler is called as if mTuneRadio had been clicked.
        If frmConvChnl.Visible = True Then
            Beep()
        Else
            mEdit_Click(mTuneRadio, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Starts tuning on the page stored in AlignActiveFrame. Page selection and Reset stay locked
    ''' until cmdSave_Click re-enables them, so the user cannot switch pages in the middle of
    ''' tuning.
    ''' </summary>
    Private Sub cmdTune_Click(sender As System.Object, e As System.EventArgs) Handles _cmdTune_1.Click, _cmdTune_3.Click _
                    , _cmdTune_4.Click, _cmdTune_5.Click, _cmdTune_7.Click
        flpSelect.Enabled = False
        lblSelect.Enabled = True
        cmdReset.Enabled = False

        Select Case AlignActiveFrame
            Case "&Frequency"
                TuneFreq()
            Case "T&one"
                TuneTone()
            Case "&Voice"
                TuneVoice()
            Case "&DTMF"
                TuneAudioTone()
            Case "&Power"
                TunePower()
        End Select
        cmdReset.BringToFront()
        ' The cursor is reset to the default after the tune routine returns, whichever branch ran.
        Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Saves the active page. Transmission is stopped before anything is written, the edited values
    ''' are committed, and then the matching Program call sends them to the radio. Each branch then
    ''' returns its page to the same idle state that its Load*Data function sets up.
    ''' </summary>
    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles _cmdSave_1.Click _
                   , _cmdSave_3.Click, _cmdSave_4.Click, _cmdSave_5.Click, _cmdSave_7.Click
        Call TuningComm.DeactivateRadioTx()

        Select Case AlignActiveFrame
            Case "&Frequency"
                Call CommitFreqData()
                Call TuningComm.ProgramFrequencyData()
                ''UPDATE BUTTONS
                _cmdSave_1.Enabled = False
                cmdCancel_1.Enabled = False
                _cmdTune_1.Enabled = True
                _cmdTune_1.Focus()
                _hsbAdjust_1.Enabled = False
                _OptSelect_1.Enabled = True
                rbDigFreqAdj.Enabled = True
            Case "T&one"
                ' Tone and voice commit to their own fields, but both are sent to the radio
                ' through ProgramDeviationData.
                Call CommitToneData()
                Call TuningComm.ProgramDeviationData()
                ''UPDATE BUTTONS
                _cmdSave_3.Enabled = False
                cmdCancel_3.Enabled = False
                _cmdTune_3.Enabled = True
                _cmdTune_3.Focus()
                _hsbAdjust_3.Enabled = False
                _OptSelect_4.Enabled = True
                _OptSelect_5.Enabled = True
            Case "&Voice"
                Call CommitVoiceData()
                Call TuningComm.ProgramDeviationData()
                'UPDATE BUTTONS
                _cmdSave_4.Enabled = False
                cmdCancel_4.Enabled = False
                _cmdTune_4.Enabled = True
                _cmdTune_4.Focus()
                _hsbAdjust_4.Enabled = False
                _OptSelect_10.Enabled = True
                _OptSelect_11.Enabled = True
                _OptSelect_12.Enabled = True
                _OptSelect_13.Enabled = True
                rbDigitalDev.Enabled = True
                rbDigitalSuperDev.Enabled = True
            Case "&DTMF"
                ' Unlike the other branches, DTMF pauses with Comm.Sleep and sends a command to
                ' the radio before committing and programming the misc data.
                Comm.Sleep(10)
                Call TuningComm.SendCommandToRadio("*828A00", 4, Comm.Echo, 6)
                Call CommitDTMFData()
                Call TuningComm.ProgramMiscData()

                'UPDATE BUTTONS
                _cmdSave_7.Enabled = False
                cmdCancel_7.Enabled = False
                _cmdTune_7.Enabled = True
                _cmdTune_7.Focus()
                _hsbAdjust_7.Enabled = False
                ' The sidetone and timing text boxes are disabled again, so only the option
                ' buttons stay active until Tune is pressed.
                rtbSidetoneLvl.Enabled = False

                rtb2ToneStartDly.Enabled = False
                rtbDTMFStartDly.Enabled = False
                rtbDTMFOnTime.Enabled = False
                rtbDTMFOffTime.Enabled = False
                _OptSelect_30.Enabled = True
                _OptSelect_31.Enabled = True
                _OptSelect_32.Enabled = True
                _OptSelect_33.Enabled = True
                _OptSelect_34.Enabled = True
                _OptSelect_35.Enabled = True
                _OptSelect_36.Enabled = True
            Case "&Power"
                Call CommitPowerData()
                Call TuningComm.ProgramPowerData()
                _OptSelect_20.Enabled = True
                _OptSelect_21.Enabled = True
                _OptSelect_22.Enabled = True
                _OptSelect_23.Enabled = True
                ''UPDATE BUTTONS
                _cmdSave_5.Enabled = False
                cmdCancel_5.Enabled = False
                _cmdTune_5.Enabled = True
                _cmdTune_5.Focus()
                _hsbAdjust_5.Enabled = False
        End Select
        ' Re-enables the page list and Reset that cmdTune_Click disabled, so another page can be
        ' chosen.
        flpSelect.Enabled = True
        lblSelect.Enabled = True
        cmdReset.Enabled = True
        cmdReset.BringToFront()
        Cursor = Windows.Forms.Cursors.Default
    End Sub

End Class
