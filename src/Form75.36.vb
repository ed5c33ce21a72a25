Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a stored document (012): the one chosen in CombNo, or in new mode the one chosen in
    ''' CombNoCopy01 to copy (its parties and lines, not its date, number or user). Its lines are
    ''' read from PurInv the way SAVEE writes them (SAVE_Itm01: one row per grid line, the header on
    ''' every row), the discount and second-party details from its first Vou row (InvVou); the
    ''' totals are then worked out again (TOT_DBCR).
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            Dim DocNo As String = If(BTN_STAT = 1, Trim(CombNoCopy01.Text), Trim(CombNo.Text))
            If DocNo = "" Then Exit Sub
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            Dim da As New OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " WHERE OriFTYPE = '012' And FTYPE = ? And ONUMBER = ? And CODE2 = ? ORDER BY DNum", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            da.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dt As New DataTable("InvTbl")
            da.Fill(dt)
            da.Dispose()
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            LblCostCenterNo.Text = Trim(R0.Item("GCostCenterNo").ToString)
            CmbCostCenter.Text = Trim(R0.Item("GCostCenter").ToString)
            CmbSalesMan.Text = Trim(R0.Item("SELLER").ToString)
            LblSalesManNo.Text = Trim(R0.Item("Sellerno").ToString)
            TxtNotes.Text = Trim(R0.Item("GDocNotes").ToString)
            TxtRef.Text = Trim(R0.Item("GDocRef").ToString)
            LblPurAccNo.Text = Trim(R0.Item("FCODE").ToString)
            CmbPurAcc.Text = Trim(R0.Item("FNAME").ToString)
            TxtVendorNo.Text = Trim(R0.Item("TCODE").ToString)
            CmbVendorName.Text = Trim(R0.Item("TNAME").ToString)
            If BTN_STAT <> 1 Then
                If IsDate(R0.Item("FDATE")) Then MskFDATE.Text = Format(CDate(R0.Item("FDATE")), "dd/MM/yyyy")
                TxtEstUserNo.Text = R0.Item("USER_NO").ToString
                TxtEstUserName.Text = Trim(R0.Item("USERNAME").ToString)
                If IsDate(R0.Item("UDATEA")) Then MskUDateA.Text = Format(CDate(R0.Item("UDATEA")), "dd/MM/yyyy")
                If IsDate(R0.Item("UTIMEA")) Then MskUTimeA.Text = Format(CDate(R0.Item("UTIMEA")), "HH:mm:ss")
                TxtGregNo.Text = R0.Item("GRegNo").ToString
                If IsDate(R0.Item("FTime")) Then DTPFTime.Value = CDate(R0.Item("FTime"))
            End If
            Dim dv As New OleDbDataAdapter("SELECT * FROM Vou" & Brn_NO & " WHERE OriFTYPE = '012' And FTYPE = ? And ONUMBER = ? And CODE2 = ? And VouArrangeNo = '1'", New OleDbConnection(SqlProviderStr))
            dv.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            dv.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            dv.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dtv As New DataTable("VouTbl")
            dv.Fill(dtv)
            dv.Dispose()
            If dtv.Rows.Count > 0 Then
                Dim V0 As DataRow = dtv.Rows(0)
                If Val(V0.Item("VouDiscType").ToString) < CmbDiscType.Items.Count Then CmbDiscType.SelectedIndex = Val(V0.Item("VouDiscType").ToString)
                TxtDiscVar.Text = FormatNumber(Val(V0.Item("VouDiscPer").ToString), DECIMAL_NO)
                TxtDiscNet.Text = FormatNumber(Val(V0.Item("VouDiscAmount").ToString), DECIMAL_NO)
                TxtvatNo.Text = Trim(V0.Item("AccVatNo").ToString)
            End If
            For I As Integer = 0 To dt.Rows.Count - 1
                If I >= DGV1.Rows.Count - If(DGV1.AllowUserToAddRows, 1, 0) Then DGV1.Rows.Add()
                Dim R As DataRow = dt.Rows(I)
                Dim Row As DataGridViewRow = DGV1.Rows(I)
                If Row.Cells.Count < 39 Then Exit For
                Row.Cells(0).Value = I + 1
                Row.Cells(1).Value = Trim(R.Item("ItmNo").ToString)
                Row.Cells(2).Value = Trim(R.Item("ItmName1").ToString)
                Row.Cells(3).Value = Trim(R.Item("ItmName2").ToString)
                Row.Cells(4).Value = Trim(R.Item("ItmName3").ToString)
                Row.Cells(5).Value = Trim(R.Item("UNITName").ToString)
                Row.Cells(6).Value = FormatNumber(Val(R.Item("QUAN").ToString), DECIMAL_NO)
                Row.Cells(7).Value = FormatNumber(Val(R.Item("Price").ToString), DECIMAL_NO)
                Row.Cells(8).Value = FormatNumber(Val(R.Item("ItmDISC").ToString), DECIMAL_NO)
                Row.Cells(9).Value = FormatNumber(Val(R.Item("AMOUNT").ToString), DECIMAL_NO)
                Row.Cells(10).Value = Trim(R.Item("CostCenter").ToString)
                Row.Cells(11).Value = Trim(R.Item("CurrName").ToString)
                Row.Cells(12).Value = FormatNumber(Val(R.Item("SarfPrice").ToString), DECIMAL_NO)
                Row.Cells(13).Value = FormatNumber(Val(R.Item("AMOUNT2").ToString), DECIMAL_NO)
                Row.Cells(14).Value = Trim(R.Item("DocNotes").ToString)
                Row.Cells(15).Value = Trim(R.Item("DocRef").ToString)
                Row.Cells(16).Value = FormatNumber(Val(R.Item("Itmlength").ToString), DECIMAL_NO)
                Row.Cells(17).Value = FormatNumber(Val(R.Item("Itmwidth").ToString), DECIMAL_NO)
                Row.Cells(18).Value = FormatNumber(Val(R.Item("ItmHight").ToString), DECIMAL_NO)
                Row.Cells(19).Value = FormatNumber(Val(R.Item("Itmweight").ToString), DECIMAL_NO)
                Row.Cells(20).Value = FormatNumber(Val(R.Item("AddQuan").ToString), DECIMAL_NO)
                Row.Cells(21).Value = Trim(R.Item("ItmTxt1").ToString)
                Row.Cells(22).Value = Trim(R.Item("ItmTxt2").ToString)
                Row.Cells(23).Value = Trim(R.Item("ItmTxt3").ToString)
                Row.Cells(24).Value = Trim(R.Item("ItmTxt4").ToString)
                Row.Cells(25).Value = Trim(R.Item("OrderNo").ToString)
                Row.Cells(26).Value = FormatNumber(Val(R.Item("ItmShad").ToString), DECIMAL_NO)
                Row.Cells(29).Value = FormatNumber(Val(R.Item("totAmntBfDisc").ToString), DECIMAL_NO)
                Row.Cells(30).Value = FormatNumber(Val(R.Item("ItmDiscAmount").ToString), DECIMAL_NO)
                Row.Cells(31).Value = FormatNumber(Val(R.Item("VatPer").ToString), DECIMAL_NO)
                Row.Cells(32).Value = FormatNumber(Val(R.Item("VatAmnt").ToString), DECIMAL_NO)
                Row.Cells(33).Value = FormatNumber(Val(R.Item("TotAmntAfVat").ToString), DECIMAL_NO)
                Row.Cells(34).Value = Trim(R.Item("VatAccNo").ToString)
                Row.Cells(35).Value = Trim(R.Item("VatAccNAme").ToString)
                Row.Cells(36).Value = Trim(R.Item("VatClassNo").ToString)
                Row.Cells(37).Value = Trim(R.Item("VatClassName").ToString)
                Row.Cells(38).Value = FormatNumber(Val(R.Item("ItmCost").ToString), DECIMAL_NO)
            Next
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loading by number is skipped in new mode, so picking from CombNo cannot overwrite a
    ''' document being entered (as on the voucher screens, Form39).
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Copying another document is allowed only in new mode; the new number stays.
    ''' </summary>
    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

End Class
