Partial Public Class Form69
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The work-order list and its import button are usable only while the import box is ticked
    ''' (Load starts with the box clear and both disabled).
    ''' </summary>
    Private Sub ChkImpWrkCar_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkImpWrkCar.CheckedChanged
        CmbWrkImp.Enabled = ChkImpWrkCar.Checked
        BtnWrkImp.Enabled = ChkImpWrkCar.Checked
    End Sub

    ''' <summary>
    ''' Takes in the work order chosen (MntOrd, one not yet tied to a sales document): its
    ''' customer, and its number as the document's reference. SAVEE ties the order to the
    ''' document it is saved with.
    ''' </summary>
    Private Sub BtnWrkImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnWrkImp.Click
        Try
            If (BTN_STAT <> 1 And BTN_STAT <> 2) Or Trim(CmbWrkImp.Text) = "" Then Exit Sub
            Dim Ord As DataTable = Qry("SELECT CustId , CustName FROM MntOrd" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), Trim(CmbWrkImp.Text))
            If Ord.Rows.Count = 0 Then Exit Sub
            CmbCustName.Text = Trim(Ord.Rows(0).Item("CustName").ToString)
            TxtCustNo.Text = Trim(Ord.Rows(0).Item("CustId").ToString)
            TxtRef.Text = Trim(CmbWrkImp.Text)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
