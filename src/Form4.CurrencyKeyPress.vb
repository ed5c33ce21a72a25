Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The currency cell is chosen from CmbCurrency: Enter writes the choice into the cell, hides
    ''' the list and works the line's currency amount and the totals out again.
    ''' </summary>
    Private Sub CmbCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCurrency.KeyPress
        Try
            If e.KeyChar <> Convert.ToChar(Keys.Return) Then Exit Sub
            If DGV1.CurrentCell Is Nothing Then Exit Sub
            DGV1.CurrentCell.Value = CmbCurrency.Text
            CmbCurrency.Visible = False
            CurrCharge(DGV1.CurrentRow.Index)
            TOT_DBCR()
            DGV1.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
