Public Class diaPassword

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Leading and trailing spaces are dropped before comparing.
        LastPW = Trim(PasswordTextBox.Text)

        If (LastPW = Types.RadioData.Hidden.Password) Then
            PWPPassed = True
        Else
            MsgBox("The Password is incorrect for this radio!", MsgBoxStyle.Critical, "Bad Password!")
            PWPPassed = False
            PasswordTextBox.Text = ""
        End If
        ' The dialog closes on either outcome without setting DialogResult, so callers must read
        ' PWPPassed.
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        PWPPassed = False
        Me.Close()
    End Sub
End Class
