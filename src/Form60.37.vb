Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The work-order list and its import button are usable only while the import box is ticked
    ''' (Load starts with the box clear and both disabled).
    ''' </summary>
    Private Sub ChkImpWrkCar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkImpWrkCar.CheckedChanged
        CmbWrkImp.Enabled = ChkImpWrkCar.Checked
        BtnWrkImp.Enabled = ChkImpWrkCar.Checked
    End Sub

End Class
