Public Class diaFreqTable

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub diaFreqTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Frequency Table Reference List"
        SetupFreqGrid()
    End Sub

    Private Sub SetupFreqGrid()
        Dim j As Integer
        Dim p As Short
        Dim sTemp As String
        With dgvFreqTable
            .Rows.Clear()
            ' The row count is set before the loop so that every Rows(j) indexed below already
            ' exists.
            .RowCount = N_Table_Freqs
            For j = 0 To N_Table_Freqs - 1
                sTemp = frmMain.dot_star_tag(Types.RadioData.FreqTable(j), Types.RadioData.BWTable(j))
                ' The tagged text must contain a space: the part before the first space becomes
                ' the row header and the rest the frequency cell. With no space, Left gets a
                ' length of -1 and throws.
                p = InStr(sTemp, " ")
                dgvFreqTable.Rows(j).HeaderCell.Value = Strings.Left(sTemp, p - 1)
                dgvFreqTable.Rows(j).Cells(0).Value = Mid(sTemp, p + 1)
                dgvFreqTable.Rows(j).Cells(1).Value = BoolWideNarrow(Types.RadioData.BWTable(j))
            Next
            With dgvFreqTable
                .SelectionMode() = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect() = False
            End With
            ' Width is the visible column widths plus the row header plus a margin. For example,
            ' columns 126 and header 41 give 187 + 20 = 207 when there are more than 11 rows.
            ' The columns are sized to their cells first, and summed one by one: under Mono they
            ' are not yet sized at Load, and GetColumnsWidth gives 0.
            dgvFreqTable.AutoResizeColumns()
            j = dgvFreqTable.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Sum(Function(c) c.Width)
            If dgvFreqTable.RowCount > 11 Then
                dgvFreqTable.Width = j + 20 + dgvFreqTable.RowHeadersWidth
            Else
                dgvFreqTable.Width = j + 2 + dgvFreqTable.RowHeadersWidth
            End If
        End With
    End Sub
End Class
