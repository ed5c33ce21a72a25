Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Brings the car reception chosen in CmbRecImp (one not yet taken by an order, as Load lists
    ''' them) into the order: its customer, car, fuel, maintenance kind and the car's problem, read
    ''' from its RecCar row the way Form52 saves it. SAVEE then keeps its number in RecDocNo.
    ''' </summary>
    Private Sub BtnRecImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRecImp.Click
        Try
            If BTN_STAT <> 1 And BTN_STAT <> 2 Then Exit Sub
            If Trim(CmbRecImp.Text) = "" Then Exit Sub
            Dim da As New OleDbDataAdapter("SELECT * FROM RecCar" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(CmbRecImp.Text))
            Dim dt As New DataTable("RecCarTbl")
            da.Fill(dt)
            da.Dispose()
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            ChkImpRecCar.Checked = True
            TxtCustAccNo.Text = Trim(R0.Item("CustId").ToString)
            TxtCustAccName.Text = Trim(R0.Item("CustName").ToString)
            TxtCustMobile.Text = Trim(R0.Item("CustMobile").ToString)
            TxtserNo.Text = Trim(R0.Item("CarDocNo").ToString)
            TxtLwhaNo.Text = Trim(R0.Item("CarLwhano").ToString)
            CmbFuelType.Text = Trim(R0.Item("FuelName").ToString)
            CmbMaintKind.Text = Trim(R0.Item("MaintName").ToString)
            TxtCarProblem.Text = Trim(R0.Item("CarProblem").ToString)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
