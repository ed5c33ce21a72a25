Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The reception list and its import button are usable only while the import box is ticked.
    ''' </summary>
    Private Sub ChkImpRecCar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkImpRecCar.CheckedChanged
        CmbRecImp.Enabled = ChkImpRecCar.Checked
        BtnRecImp.Enabled = ChkImpRecCar.Checked
    End Sub

    ''' <summary>
    ''' The mobile number takes digits and Backspace only.
    ''' </summary>
    Private Sub TxtCustMobile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtCustMobile.KeyPress
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> Chr(8) Then e.Handled = True
    End Sub

End Class
