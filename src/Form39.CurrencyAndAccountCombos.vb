Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The currency cell is chosen from CmbCurrency: Enter writes the choice into the cell, hides
    ''' the list and works the line's currency amount and the totals out again.
    ''' </summary>
    Private Sub CmbCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCurrency.KeyPress
        Try
            ' Only Enter (Return) commits the choice; any other key is left to the combo box as
            ' ordinary typing or list search.
            If e.KeyChar <> Convert.ToChar(Keys.Return) Then Exit Sub
            If DGV1.CurrentCell Is Nothing Then Exit Sub
            ' The chosen text goes into whichever cell is current, which mouse_Dclick_dgv1 only
            ' opens CmbCurrency over when it is column 11.
            DGV1.CurrentCell.Value = CmbCurrency.Text
            CmbCurrency.Visible = False
            ' The row's own currency amount is worked out before TOT_DBCR runs, so the totals are
            ' summed with that line's new value.
            CurrCharge(DGV1.CurrentRow.Index)
            TOT_DBCR()
            ' Focus goes back to the grid so arrow keys move between cells again.
            DGV1.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A chosen or typed account name brings its account number (GET_ACCNO).
    ''' </summary>
    Private Sub CombCrAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombCrAcc.SelectedIndexChanged, CombCrAcc.LostFocus
        Try
            ' An empty name leaves TxtCrAccno as it was rather than clearing it.
            If Trim(CombCrAcc.Text) = "" Then Exit Sub
            ' A name with no account gives an empty number, and the box then keeps its previous
            ' account number.
            Dim TNo As String = GET_ACCNO(Trim(CombCrAcc.Text), 0)
            If Trim(TNo) <> "" Then TxtCrAccno.Text = TNo
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged, CmbCostCenter.LostFocus
        Try
            ' The label is cleared first, so an empty box, a name not found or a failed query all
            ' leave it blank.
            LblCostNo.Text = ""
            If Trim(CmbCostCenter.Text) = "" Then Exit Sub
            ' The cost centres are read from the branch's own Cod table; apostrophes are doubled
            ' for the SQL literal, so a typed O'Neil is sent as 'O''Neil', and the Dcode1 column
            ' of the match is shown.
            LblCostNo.Text = GetGeneralString("", "CCCod", "Select dcode1 , Dname from Cod" & Brn_NO & " Where DName = '" & Replace(Trim(CmbCostCenter.Text), "'", "''") & "' ", "Dcode1")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
