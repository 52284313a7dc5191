Public Class frmReadOnlyHidden

    ' Shows the radio's read-only identity (RadioData.ReadOnlys) and its finger code
    ' (RadioData.Hidden); nothing here can be edited.
    Private Sub frmReadOnlyHidden_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Types.RadioData.ReadOnlys
            txtModel.Text = .EERADMOD
            txtFCCID.Text = .FCC_ID
            txtSerialN.Text = .SERIALN
            txtDOM.Text = .EEDOMYR & " / " & .EEDOMWK
            txtFreqRange.Text = Types.freqToStr(.RADFRQL) & " - " & Types.freqToStr(.RADFRQH)
        End With
        txtFinger.Text = Types.RadioData.Hidden.FINGER
    End Sub
End Class
