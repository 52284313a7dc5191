' Edits a table of fifteen ID tone frequencies, a lead-in delay and a tone duration, using
' seventeen rich text boxes. Load copies the shared RadioData into Temp_RadioData, and
' freq_table_init fills the boxes from that copy. The box handlers keep each edit in check: digits
' only, Escape reverts, and Enter or leaving a box validates through Range.CompareMinMaxRTB.
' OldValue and MyLength are shared by those handlers and must be set in Enter and KeyDown before
' KeyPress and Leave use them. RadioData itself changes only when OK parses the boxes back into
' it; Reset only reloads defaults into the copy and the boxes.
Option Strict Off
Option Explicit On
Friend Class frmIDFreqTable
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Working copy that drives the boxes; Load and Reset write it, but cmdOK_Click reads the
    ''' boxes, not this copy.
    ''' </summary>
    Dim Temp_RadioData As t_Radio

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Indexes 0 to 9 come from the digit boxes, 10 to 13 from the A to D boxes and 14 from the
        ' Repeat box; freq_table_init uses the same mapping. CSng throws on text that is not a
        ' number, so a box must not be empty here.
        RadioData.IDCodeTable.IDCODE(0) = CSng(rtbIDCode_0.Text)
		RadioData.IDCodeTable.IDCODE(1) = CSng(rtbIDCode_1.Text)
		RadioData.IDCodeTable.IDCODE(2) = CSng(rtbIDCode_2.Text)
		RadioData.IDCodeTable.IDCODE(3) = CSng(rtbIDCode_3.Text)
		RadioData.IDCodeTable.IDCODE(4) = CSng(rtbIDCode_4.Text)
		RadioData.IDCodeTable.IDCODE(5) = CSng(rtbIDCode_5.Text)
		RadioData.IDCodeTable.IDCODE(6) = CSng(rtbIDCode_6.Text)
		RadioData.IDCodeTable.IDCODE(7) = CSng(rtbIDCode_7.Text)
		RadioData.IDCodeTable.IDCODE(8) = CSng(rtbIDCode_8.Text)
		RadioData.IDCodeTable.IDCODE(9) = CSng(rtbIDCode_9.Text)
		RadioData.IDCodeTable.IDCODE(10) = CSng(rtbIDCode_A.Text)
		RadioData.IDCodeTable.IDCODE(11) = CSng(rtbIDCode_B.Text)
		RadioData.IDCodeTable.IDCODE(12) = CSng(rtbIDCode_C.Text)
		RadioData.IDCodeTable.IDCODE(13) = CSng(rtbIDCode_D.Text)
		RadioData.IDCodeTable.IDCODE(14) = CSng(rtbIDCode_Repeat.Text)
		' Val is used only for the test; any delay above 7960 is stored as 7960. For example, 8000
		' is stored as 7960, and 7960 is stored unchanged; freq_table_init then shows either as
		' 8000.
		If Val(rtbLeadDelay.Text) > 7960 Then
			RadioData.IDCodeTable.IDDelay = CSng("7960")
		Else
			RadioData.IDCodeTable.IDDelay = CSng(rtbLeadDelay.Text)
		End If
		' Duration has no clamp here, so its range depends only on the check run in rtb_Leave.
		RadioData.IDCodeTable.IDDuration = CSng(rtbToneDuration.Text)
		' Closing raises FormClosed, which disposes the form.
		Close()
    End Sub
	
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click

        ' Reset uses fixed defaults of 300 for the delay and 100 for the duration, and takes the
        ' frequencies from IDCodeTableDef. RadioData stays untouched until OK is pressed.
        Temp_RadioData.IDCodeTable.IDDelay = 300
		Temp_RadioData.IDCodeTable.IDDuration = 100
        For i As Integer = 0 To 14
            Temp_RadioData.IDCodeTable.IDCODE(i) = RadioData.IDCodeTableDef.IDCODE(i)
        Next
        freq_table_init()
    End Sub	
    Private Sub frmIDFreqTable_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ToolTip_String As String

        ToolTip_String = "Enter a lead in delay time between 1 and 8000 ms."
        ToolTip1.SetToolTip(rtbLeadDelay, ToolTip_String)

        ToolTip_String = "Enter tone duration between 1 and 1000 ms."
        ToolTip1.SetToolTip(rtbToneDuration, ToolTip_String)

        ' One tooltip string is shared by all fifteen frequency boxes.
        ToolTip_String = "Enter a Selcall frequency between 300 and 3000 Hz."

        ToolTip1.SetToolTip(rtbIDCode_0, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_1, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_2, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_3, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_4, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_5, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_6, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_7, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_8, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_9, ToolTip_String)

        ToolTip1.SetToolTip(rtbIDCode_A, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_B, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_C, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_D, ToolTip_String)
        ToolTip1.SetToolTip(rtbIDCode_Repeat, ToolTip_String)

        ' The copy is taken on every load, so changes abandoned without OK are not seen next time.
        Temp_RadioData = RadioData
        ' Temp_RadioData gets a clone of the IDCODE array, so Reset writes into that copy rather
        ' than into the array RadioData held before Load.
        Temp_RadioData.IDCodeTable.IDCODE = RadioData.IDCodeTable.IDCODE.Clone()
        freq_table_init()

        Me.Show()
        Me.Activate()

    End Sub
    ''' <summary>
    ''' Public so it can be called to redraw the boxes from Temp_RadioData. Under Option Strict Off,
    ''' each Single is converted to text implicitly.
    ''' </summary>
    Public Sub freq_table_init()

        rtbIDCode_0.Text = Temp_RadioData.IDCodeTable.IDCODE(0)
        rtbIDCode_0.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_1.Text = Temp_RadioData.IDCodeTable.IDCODE(1)
        rtbIDCode_1.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_2.Text = Temp_RadioData.IDCodeTable.IDCODE(2)
        rtbIDCode_2.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_3.Text = Temp_RadioData.IDCodeTable.IDCODE(3)
        rtbIDCode_3.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_4.Text = Temp_RadioData.IDCodeTable.IDCODE(4)
        rtbIDCode_4.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_5.Text = Temp_RadioData.IDCodeTable.IDCODE(5)
        rtbIDCode_5.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_6.Text = Temp_RadioData.IDCodeTable.IDCODE(6)
        rtbIDCode_6.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_7.Text = Temp_RadioData.IDCodeTable.IDCODE(7)
        rtbIDCode_7.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_8.Text = Temp_RadioData.IDCodeTable.IDCODE(8)
        rtbIDCode_8.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_9.Text = Temp_RadioData.IDCodeTable.IDCODE(9)
        rtbIDCode_9.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_A.Text = Temp_RadioData.IDCodeTable.IDCODE(10)
        rtbIDCode_A.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_B.Text = Temp_RadioData.IDCodeTable.IDCODE(11)
        rtbIDCode_B.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_C.Text = Temp_RadioData.IDCodeTable.IDCODE(12)
        rtbIDCode_C.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_D.Text = Temp_RadioData.IDCodeTable.IDCODE(13)
        rtbIDCode_D.SelectionAlignment = HorizontalAlignment.Center
        rtbIDCode_Repeat.Text = Temp_RadioData.IDCodeTable.IDCODE(14)
        rtbIDCode_Repeat.SelectionAlignment = HorizontalAlignment.Center
        ' Any stored delay of 7960 or above is shown as 8000, the top of the range in the tooltip. This
        ' pairs with the clamp in cmdOK_Click.
        If Temp_RadioData.IDCodeTable.IDDelay >= "7960" Then
            rtbLeadDelay.Text = "8000"
        Else
            rtbLeadDelay.Text = (Temp_RadioData.IDCodeTable.IDDelay)
        End If
        rtbLeadDelay.SelectionAlignment = HorizontalAlignment.Center
        ' Duration is shown as stored, with no display adjustment like the delay's.
        rtbToneDuration.Text = (Temp_RadioData.IDCodeTable.IDDuration)
        rtbToneDuration.SelectionAlignment = HorizontalAlignment.Center
    End Sub
	
    Private Sub frmIDFreqTable_KeyDown(ByVal Sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 clicks a frmMain menu item: the NXDN series item only when MURS is false and
        ' NXDN_model is true, otherwise the Q series item. Alt+F4 closes the form.
        Select Case e.KeyValue
            Case System.Windows.Forms.Keys.F1
                If MURS = True Then
                    frmMain.tsmQ_Series.PerformClick()
                ElseIf NXDN_model = True Then
                    frmMain.tsmNXDN_Series.PerformClick()
                Else
                    frmMain.tsmQ_Series.PerformClick()
                End If
            Case System.Windows.Forms.Keys.F4
                If e.Alt = True Then
                    Me.Close()
                End If


        End Select


    End Sub

    Private Sub frmIDFreqTable_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    ''' <summary>
    ''' Records the box text on entry as the baseline used by Escape and by a failed validation in
    ''' rtb_Leave.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbIDCode_0.Enter, rtbIDCode_1.Enter, rtbIDCode_2.Enter, rtbIDCode_3.Enter, rtbIDCode_4.Enter, rtbIDCode_5.Enter, rtbIDCode_6.Enter, rtbIDCode_7.Enter, rtbIDCode_8.Enter, rtbIDCode_9.Enter, rtbIDCode_A.Enter, rtbIDCode_B.Enter, rtbIDCode_C.Enter, rtbIDCode_D.Enter, rtbIDCode_Repeat.Enter, rtbLeadDelay.Enter, rtbToneDuration.Enter
        sender.SelectionAlignment = HorizontalAlignment.Center
        OldValue = sender.Text
    End Sub
    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbIDCode_0.KeyDown, rtbIDCode_1.KeyDown, rtbIDCode_2.KeyDown, rtbIDCode_3.KeyDown, rtbIDCode_4.KeyDown, rtbIDCode_5.KeyDown, rtbIDCode_6.KeyDown, rtbIDCode_7.KeyDown, rtbIDCode_8.KeyDown, rtbIDCode_9.KeyDown, rtbIDCode_A.KeyDown, rtbIDCode_B.KeyDown, rtbIDCode_C.KeyDown, rtbIDCode_D.KeyDown, rtbIDCode_Repeat.KeyDown, rtbLeadDelay.KeyDown, rtbToneDuration.KeyDown
        ' Saves the box's normal MaxLength before a Return shrinks it, so KeyPress and Leave can
        ' restore it.
        MyLength = sender.MaxLength
        ' MaxLength set to the current length leaves no room for the Return keystroke to insert a
        ' line break.
        If e.KeyCode = System.Windows.Forms.Keys.Return Then sender.MaxLength = sender.TextLength
    End Sub

    Private Sub rtb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbIDCode_0.KeyPress, rtbIDCode_1.KeyPress, rtbIDCode_2.KeyPress, rtbIDCode_3.KeyPress, rtbIDCode_4.KeyPress, rtbIDCode_5.KeyPress, rtbIDCode_6.KeyPress, rtbIDCode_7.KeyPress, rtbIDCode_8.KeyPress, rtbIDCode_9.KeyPress, rtbIDCode_A.KeyPress, rtbIDCode_B.KeyPress, rtbIDCode_C.KeyPress, rtbIDCode_D.KeyPress, rtbIDCode_Repeat.KeyPress, rtbLeadDelay.KeyPress, rtbToneDuration.KeyPress
        Select Case e.KeyChar
            ' Backspace passes through unchanged.
            Case Chr(Keys.Back)

            Case Chr(Keys.Escape)
                sender.text = OldValue
            Case Chr(Keys.Enter)
                e.Handled = True
                ' If the box holds only a line break character, it becomes "0".
                If sender.text = Chr(Keys.Enter) Or sender.text = Chr(Keys.LineFeed) Then sender.text = "0"
                e.KeyChar = Chr(0)
                sender.MaxLength = MyLength
                ' Enter runs the same validation as leaving the box, without moving focus; the
                ' result becomes the new baseline.
                rtb_Leave(sender, New System.EventArgs())
                OldValue = sender.text
            Case Else
                ' Only digits are accepted, so typed values are non-negative whole numbers with no
                ' sign or decimal point.
                If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
        End Select
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbIDCode_0.Leave, rtbIDCode_1.Leave, rtbIDCode_2.Leave, rtbIDCode_3.Leave, rtbIDCode_4.Leave, rtbIDCode_5.Leave, rtbIDCode_6.Leave, rtbIDCode_7.Leave, rtbIDCode_8.Leave, rtbIDCode_9.Leave, rtbIDCode_A.Leave, rtbIDCode_B.Leave, rtbIDCode_C.Leave, rtbIDCode_D.Leave, rtbIDCode_Repeat.Leave, rtbLeadDelay.Leave, rtbToneDuration.Leave

        ' A MyLength of zero counts as False, which leaves MaxLength as it is.
        If MyLength Then sender.maxlength = MyLength
        ' A True result keeps the text and makes it the new baseline; False puts the baseline
        ' back.
        If Range.CompareMinMaxRTB(sender) Then
            OldValue = sender.text
        Else
            sender.text = OldValue
        End If
        ' A box left empty is refilled from a non-empty baseline and takes the focus back. For
        ' example, clearing "1000" and tabbing away restores "1000".
        If sender.Text = "" And OldValue <> "" Then
            sender.Text = OldValue
            sender.focus()
        End If

        ' Text assignments can reset the paragraph alignment, so centring is applied again at the
        ' end.
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    
End Class
