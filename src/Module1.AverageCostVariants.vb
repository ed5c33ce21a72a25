' Computes weighted average unit costs for the items listed in a DataGridView and can also return
' the branch's item numbers as a list. Both cost methods follow the same steps. They build one SQL
' sum expression over the opening-quantity columns of every warehouse in the branch. They keep
' several OleDb connections open for the whole grid loop. For each usable row they query the
' opening quantity, the item's ItmCPrice and the movement totals. They divide total value by total
' quantity and write the result to grid column 38 and/or to Itms ItmCOST. Brn_NO is appended to
' every table name, so all queries and updates target the current branch's tables.
Imports System.Data.OleDb

Partial Module Module1

    ''' <summary>
    ''' Returns the trimmed, non-blank ItmNo values of the Itms table for Brn_NO, in ascending DNum
    ''' order. Duplicates are kept. The connection opens before the Try, so if Open throws there is
    ''' nothing to close.
    ''' </summary>
    Public Function GetAllItmsInlst(ByVal TBrnNo As String, ByVal TWhereCond As String)
        Dim TLocLst As New List(Of String)
        Dim FMConnInv As New OleDbConnection
        FMConnInv = New OleDbConnection(SqlProviderStr)
        FMConnInv.Open()
        Try
        Dim FMDadItm As New OleDbDataAdapter
        Dim FMDtstItm As New DataTable
        ' The table name comes from the module-level Brn_NO. The query has no Where clause, so
        ' every item row is read.
        FMDadItm = New OleDbDataAdapter("Select ItmNo from Itms" & Brn_NO & " Order By DNum ASC ", FMConnInv)
        FMDtstItm = New DataTable("FMItmcust")
        FMDadItm.Fill(FMDtstItm)
        If FMDtstItm.Rows.Count > 0 Then
            For I As Integer = 0 To FMDtstItm.Rows.Count - 1
                ' Blank or NULL item numbers are skipped because DBNull.ToString gives an empty
                ' string. For example, rows "A1", " ", "B2" return the list A1, B2.
                If Trim(FMDtstItm.Rows(I).Item("ItmNo").ToString) <> "" Then
                    TLocLst.Add(Trim(FMDtstItm.Rows(I).Item("ItmNo").ToString))
                End If
            Next
        End If
        FMDtstItm.Clear() : FMDadItm.Dispose()
        Finally
            FMConnInv.Close()
        End Try
        Return TLocLst
    End Function

    ''' <summary>
    ''' Computes a moving average cost per grid item up to and including the calendar day of
    ''' TDateCalc. Opening quantity is valued at ItmCPrice. PurInv and SalInv rows with InOutCase 0
    ''' are added, and rows with InOutCase 1 are subtracted. The cost times the rounded cell 6 value
    ''' goes into cell 38. ItmCOST in the database is updated only when ItmCalcCase is 0.
    ''' </summary>
    Public Function CalcItmCost_AvPur02Copy(ByRef ItmCalcCase As Byte, ByVal IDgv As DataGridView, ByVal TDateCalc As Date) As Object
        Dim TWhrLst As List(Of String) = GetAllWhsInBranch(Brn_NO, False)
        Dim LocNo As String
        Dim FmConnfxqnt As OleDbConnection
        Dim FMDadfxqnt As OleDbDataAdapter
        Dim FMDtstfxqnt As DataTable
        Dim FMConnfxprice As OleDbConnection
        Dim FMDadfxprice As OleDbDataAdapter
        Dim FMDtstfxprice As DataTable
        Dim FMCmItm As OleDbCommand
        Dim FmConnfxPur03 As OleDbConnection
        Dim FMDadfxPur03 As OleDbDataAdapter
        Dim FMDtstfxPur03 As DataTable
        Dim FmConnfxSal02 As OleDbConnection
        Dim FMDadfxSal02 As OleDbDataAdapter
        Dim FMDtstfxSal02 As DataTable

        Dim TOpnValUsd As Double
        Dim TOpnValAmnt As Double
        Dim TPurValUsd As Double
        Dim TPurValAmnt As Double
        Dim TPurValUsd01 As Double
        Dim TPurValAmnt01 As Double
        Dim TSalValUsd As Double
        Dim TSalValAmnt As Double
        Dim TSalValUsd01 As Double
        Dim TSalValAmnt01 As Double
        Dim Tcost As Double
        ' Builds a SQL sum of the per-warehouse opening columns. On the first pass LocNo is
        ' Nothing, and VB's Trim turns that into "". So with warehouses "1" and "2" the result is
        ' OpenQnt & LOC_TYPE & "1" followed by " +  OpenQnt" & LOC_TYPE & "2".
        For I As Integer = 0 To TWhrLst.Count - 1
            If Trim(LocNo) = "" Then
                LocNo = "OpenQnt" & LOC_TYPE & Trim(TWhrLst.Item(I))
            Else
                LocNo = LocNo & " +  OpenQnt" & LOC_TYPE & Trim(TWhrLst.Item(I))
            End If
        Next
        ' All connections are created inside the Try. If any Open throws, the Finally closes the
        ' ones already opened, and the IsNot Nothing checks skip those never created.
        Try
        FmConnfxqnt = New OleDbConnection
        FmConnfxqnt = New OleDbConnection(SqlProviderStr)
        FmConnfxqnt.Open()
        FMDadfxqnt = New OleDbDataAdapter
        FMDtstfxqnt = New DataTable
        FmConnfxprice = New OleDbConnection
        FmConnfxprice = New OleDbConnection(SqlProviderStr)
        FmConnfxprice.Open()
        FMDadfxprice = New OleDbDataAdapter
        FMDtstfxprice = New DataTable
        FMCmItm = New OleDbCommand

        FmConnfxPur03 = New OleDbConnection
        FmConnfxPur03 = New OleDbConnection(SqlProviderStr)
        FmConnfxPur03.Open()
        FMDadfxPur03 = New OleDbDataAdapter
        FMDtstfxPur03 = New DataTable

        FmConnfxSal02 = New OleDbConnection
        FmConnfxSal02 = New OleDbConnection(SqlProviderStr)
        FmConnfxSal02.Open()
        FMDadfxSal02 = New OleDbDataAdapter
        FMDtstfxSal02 = New DataTable
        TOpnValUsd = 0
        TOpnValAmnt = 0
        TPurValUsd = 0
        TPurValAmnt = 0
        TPurValUsd01 = 0
        TPurValAmnt01 = 0
        TSalValUsd = 0
        TSalValAmnt = 0
        TSalValUsd01 = 0
        TSalValAmnt01 = 0
        Tcost = 0
        ' Each grid row is handled on its own. The connections are reused across rows, while
        ' adapters and tables are recreated per query.
        For I As Integer = 0 To IDgv.RowCount - 1
            ' Cell 1 supplies the ItmNo parameter and cell 6 the multiplier for column 38. A row
            ' missing cell 1, 7 or 6 is left untouched.
            If IDgv.Rows(I).Cells(1).Value Is Nothing OrElse IDgv.Rows(I).Cells(1).Value Is DBNull.Value OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(1).Value.ToString()) Then
                Continue For
            End If

            If IDgv.Rows(I).Cells(7).Value Is Nothing OrElse IDgv.Rows(I).Cells(7).Value Is DBNull.Value OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(7).Value.ToString()) Then
                Continue For
            End If

            If IDgv.Rows(I).Cells(6).Value Is Nothing OrElse IDgv.Rows(I).Cells(6).Value Is DBNull.Value OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(6).Value.ToString()) Then
                Continue For
            End If

            ' Accumulators are reset here so a row whose lookups return nothing does not inherit
            ' the previous row's totals.
            TOpnValUsd = 0
            TOpnValAmnt = 0
            TPurValUsd = 0
            TPurValAmnt = 0
            Tcost = 0
            TSalValUsd = 0
            TSalValAmnt = 0
            TSalValUsd01 = 0
            TSalValAmnt01 = 0
            Tcost = 0
            ' ISNull wraps the whole warehouse sum, so a NULL in any column yields 0 rather than
            ' NULL. If the item has no Whs row, Rows.Count is 0 and the opening quantity stays 0.
            FMDadfxqnt = New OleDbDataAdapter("Select ISNull(" & Trim(LocNo) & " , 0)as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", FmConnfxqnt)
            ' OleDb placeholders are positional, so the "?" name is ignored. Each query here has
            ' exactly one placeholder, filled with the trimmed item number.
            FMDadfxqnt.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxqnt = New DataTable("Whscust")
            FMDadfxqnt.Fill(FMDtstfxqnt)
            If FMDtstfxqnt.Rows.Count > 0 Then
                If Trim(FMDtstfxqnt.Rows(0).Item("Opnqnt").ToString) <> "" Then
                    TOpnValUsd = FMDtstfxqnt.Rows(0).Item("Opnqnt")
                End If
            End If
            FMDtstfxqnt.Clear() : FMDadfxqnt.Dispose()
            FMDadfxprice = New OleDbDataAdapter("Select ItmCPrice from Itms" & Brn_NO & " Where ItmNo = ? ", FmConnfxprice)
            FMDadfxprice.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxprice = New DataTable("Itmcust")
            FMDadfxprice.Fill(FMDtstfxprice)
            If FMDtstfxprice.Rows.Count > 0 Then
                If Trim(FMDtstfxprice.Rows(0).Item("ItmCPrice").ToString) <> "" Then
                    ' Opening value is the current ItmCPrice times the opening quantity. If the
                    ' item row is missing or the price is NULL, the value stays 0 while the
                    ' quantity still counts.
                    TOpnValAmnt = FMDtstfxprice.Rows(0).Item("ItmCPrice") * TOpnValUsd
                End If
            End If
            FMDtstfxprice.Clear() : FMDadfxprice.Dispose()
            ' An aggregate without Group By always returns one row, and ISNULL turns an empty
            ' match into 0. DateValue drops the time of TDateCalc, so the cutoff literal is that
            ' day's date in MM/dd/yyyy form.
            FMDadfxPur03 = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And FDATE <=  '" & Format(DateValue(TDateCalc), "MM/dd/yyyy") & "'  ", FmConnfxPur03)
            FMDadfxPur03.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxPur03 = New DataTable("Purcust")
            FMDadfxPur03.Fill(FMDtstfxPur03)
            If FMDtstfxPur03.Rows.Count > 0 Then
                If Trim(FMDtstfxPur03.Rows(0).Item("SumQnt").ToString) <> "" Then
                    ' TSalValUsd and TSalValAmnt first receive the PurInv InOutCase 0 totals. The
                    ' SalInv InOutCase 0 totals are added to them below.
                    TSalValUsd = FMDtstfxPur03.Rows(0).Item("SumQnt")
                End If
                If Trim(FMDtstfxPur03.Rows(0).Item("SumAmnt").ToString) <> "" Then
                    TSalValAmnt = FMDtstfxPur03.Rows(0).Item("SumAmnt")
                End If
            End If
            FMDtstfxPur03.Clear() : FMDadfxPur03.Dispose()

            ' PurInv rows with InOutCase 1 go into the 01 accumulators, which are subtracted in
            ' the cost formula.
            FMDadfxPur03 = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And FDATE <=  '" & Format(DateValue(TDateCalc), "MM/dd/yyyy") & "' ", FmConnfxPur03)
            FMDadfxPur03.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxPur03 = New DataTable("Purcust")
            FMDadfxPur03.Fill(FMDtstfxPur03)
            If FMDtstfxPur03.Rows.Count > 0 Then
                If Trim(FMDtstfxPur03.Rows(0).Item("SumQnt01").ToString) <> "" Then
                    TSalValUsd01 = FMDtstfxPur03.Rows(0).Item("SumQnt01")
                End If
                If Trim(FMDtstfxPur03.Rows(0).Item("SumAmnt01").ToString) <> "" Then
                    TSalValAmnt01 = FMDtstfxPur03.Rows(0).Item("SumAmnt01")
                End If
            End If
            FMDtstfxPur03.Clear() : FMDadfxPur03.Dispose()

            FMDadfxSal02 = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt02 , ISNULL(Sum(Quan),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And FDATE <=  '" & Format(DateValue(TDateCalc), "MM/dd/yyyy") & "' ", FmConnfxSal02)
            FMDadfxSal02.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxSal02 = New DataTable("CSalcust")
            FMDadfxSal02.Fill(FMDtstfxSal02)
            If FMDtstfxSal02.Rows.Count > 0 Then
                If Trim(FMDtstfxSal02.Rows(0).Item("SumQnt02").ToString) <> "" Then
                    ' SalInv InOutCase 0 totals are added onto the PurInv InOutCase 0 totals
                    ' already held, so both tables feed the same increase side.
                    TSalValUsd = TSalValUsd + FMDtstfxSal02.Rows(0).Item("SumQnt02")
                End If
                If Trim(FMDtstfxSal02.Rows(0).Item("SumAmnt02").ToString) <> "" Then
                    TSalValAmnt = TSalValAmnt + FMDtstfxSal02.Rows(0).Item("SumAmnt02")
                End If
            End If
            FMDtstfxSal02.Clear() : FMDadfxSal02.Dispose()

            FMDadfxSal02 = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt03 , ISNULL(Sum(Quan),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And FDATE <=  '" & Format(DateValue(TDateCalc), "MM/dd/yyyy") & "' ", FmConnfxSal02)
            FMDadfxSal02.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxSal02 = New DataTable("CSalcust")
            FMDadfxSal02.Fill(FMDtstfxSal02)
            If FMDtstfxSal02.Rows.Count > 0 Then
                If Trim(FMDtstfxSal02.Rows(0).Item("SumQnt03").ToString) <> "" Then
                    ' SalInv InOutCase 1 totals join the PurInv InOutCase 1 totals on the decrease
                    ' side.
                    TSalValUsd01 = TSalValUsd01 + FMDtstfxSal02.Rows(0).Item("SumQnt03")
                End If
                If Trim(FMDtstfxSal02.Rows(0).Item("SumAmnt03").ToString) <> "" Then
                    TSalValAmnt01 = TSalValAmnt01 + FMDtstfxSal02.Rows(0).Item("SumAmnt03")
                End If
            End If
            FMDtstfxSal02.Clear() : FMDadfxSal02.Dispose()

            ' A net quantity of zero would divide by zero, so such a row keeps its old cell 38 and
            ' ItmCOST. A negative net quantity is not skipped.
            If (TOpnValUsd + TSalValUsd - TSalValUsd01) = 0 Then Continue For
            ' Worked example: opening 10 at ItmCPrice 5 gives 50. InOutCase 0 totals are quantity
            ' 20 and amount 120, and InOutCase 1 totals are quantity 5 and amount 30. The cost is
            ' (50+120-30)/(10+20-5) = 140/25 = 5.6.
            Tcost = (TOpnValAmnt + TSalValAmnt - TSalValAmnt01) / (TOpnValUsd + TSalValUsd - TSalValUsd01)
            ' Both factors are rounded to DECIMAL_NO places by FormatNumber. The resulting strings
            ' are converted back to numbers by late-bound multiplication. With 5.6 and a cell 6
            ' value of 3, cell 38 becomes 16.8.
            IDgv.Rows(I).Cells(38).Value = FormatNumber(Tcost, DECIMAL_NO, TriState.True, TriState.False, TriState.False) * FormatNumber(IDgv.Rows(I).Cells(6).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)

            ' ItmCalcCase 0 also persists the cost. Any other value only fills the grid. The
            ' update runs on the price connection, which stays open for the whole loop.
            If ItmCalcCase = 0 Then
                FMCmItm = New OleDbCommand("Update Itms" & Brn_NO & " set ItmCOST = " & Tcost & " Where ItmNo = ? ", FmConnfxprice)
                FMCmItm.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                FMCmItm.ExecuteNonQuery() : FMCmItm.Dispose()
            End If
        Next
        Finally
            ' Each connection is closed independently, so one that was never created does not stop
            ' the others from closing.
            If FmConnfxqnt IsNot Nothing Then FmConnfxqnt.Close()
            If FmConnfxprice IsNot Nothing Then FmConnfxprice.Close()
            If FmConnfxPur03 IsNot Nothing Then FmConnfxPur03.Close()
            If FmConnfxSal02 IsNot Nothing Then FmConnfxSal02.Close()
        End Try
    End Function

    ''' <summary>
    ''' Computes an average purchase cost for each usable grid row and always writes it to ItmCOST
    ''' in Itms. There is no date cutoff. Opening quantity is valued at ItmCPrice, PurInv rows with
    ''' OriFtype 011 or 012 are added, and rows with 013 or 014 are subtracted. Grid cells are not
    ''' written.
    ''' </summary>
    Public Function CalcItmCost_AvPur01(ByVal IDgv As DataGridView) As Object
        Dim TWhrLst As List(Of String) = GetAllWhsInBranch(Brn_NO, False)
        Dim LocNo As String
        Dim FmConnfxqnt As OleDbConnection
        Dim FMDadfxqnt As OleDbDataAdapter
        Dim FMDtstfxqnt As DataTable
        Dim FMConnfxprice As OleDbConnection
        Dim FMDadfxprice As OleDbDataAdapter
        Dim FMDtstfxprice As DataTable
        Dim FMCmItm As OleDbCommand
        Dim FmConnfxPur02 As OleDbConnection
        Dim FMDadfxPur02 As OleDbDataAdapter
        Dim FMDtstfxPur02 As DataTable

        Dim TOpnValUsd As Double
        Dim TPurValUsd As Double
        Dim TPurValUsd01 As Double
        Dim TOpnValAmnt As Double
        Dim TPurValAmnt As Double
        Dim TPurValAmnt01 As Double
        Dim Tcost As Double

        ' Builds the same summed warehouse-column expression as in CalcItmCost_AvPur02Copy.
        For I As Integer = 0 To TWhrLst.Count - 1
            If Trim(LocNo) = "" Then
                LocNo = "OpenQnt" & LOC_TYPE & Trim(TWhrLst.Item(I))
            Else
                LocNo = LocNo & " +  OpenQnt" & LOC_TYPE & Trim(TWhrLst.Item(I))
            End If
        Next
        Try
        FmConnfxqnt = New OleDbConnection
        FmConnfxqnt = New OleDbConnection(SqlProviderStr)
        FmConnfxqnt.Open()
        FMDadfxqnt = New OleDbDataAdapter
        FMDtstfxqnt = New DataTable
        FMConnfxprice = New OleDbConnection
        FMConnfxprice = New OleDbConnection(SqlProviderStr)
        FMConnfxprice.Open()
        FMDadfxprice = New OleDbDataAdapter
        FMDtstfxprice = New DataTable
        FMCmItm = New OleDbCommand
        FmConnfxPur02 = New OleDbConnection
        FmConnfxPur02 = New OleDbConnection(SqlProviderStr)
        FmConnfxPur02.Open()
        FMDadfxPur02 = New OleDbDataAdapter
        FMDtstfxPur02 = New DataTable

        TOpnValUsd = 0
        TPurValUsd = 0
        TPurValUsd01 = 0
        TOpnValAmnt = 0
        TPurValAmnt = 0
        TPurValAmnt01 = 0
        Tcost = 0
        For I As Integer = 0 To IDgv.RowCount - 1
            If IDgv.Rows(I).Cells(1).Value Is Nothing OrElse IDgv.Rows(I).Cells(1).Value Is DBNull.Value OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(1).Value.ToString()) Then
                Continue For
            End If

            If IDgv.Rows(I).Cells(7).Value Is Nothing OrElse IDgv.Rows(I).Cells(7).Value Is DBNull.Value OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(7).Value.ToString()) Then
                Continue For
            End If

            If IDgv.Rows(I).Cells(6).Value Is Nothing OrElse IDgv.Rows(I).Cells(6).Value Is DBNull.Value OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(6).Value.ToString()) Then
                Continue For
            End If
            TOpnValUsd = 0
            TPurValUsd = 0
            TPurValUsd01 = 0
            TOpnValAmnt = 0
            TPurValAmnt = 0
            TPurValAmnt01 = 0
            Tcost = 0
            ' Without ISNull, a NULL in any warehouse column makes the whole sum NULL. Its
            ' ToString is then empty, so the opening quantity stays 0 for that item.
            FMDadfxqnt = New OleDbDataAdapter("Select  (" & Trim(LocNo) & ") as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", FmConnfxqnt)
            FMDadfxqnt.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxqnt = New DataTable("Whscust")
            FMDadfxqnt.Fill(FMDtstfxqnt)
            If FMDtstfxqnt.Rows.Count > 0 Then
                If Trim(FMDtstfxqnt.Rows(0).Item("Opnqnt").ToString) <> "" Then
                    TOpnValUsd = FMDtstfxqnt.Rows(0).Item("Opnqnt")
                End If
            End If
            FMDtstfxqnt.Clear() : FMDadfxqnt.Dispose()
            FMDadfxprice = New OleDbDataAdapter("Select ItmCPrice from Itms" & Brn_NO & " Where ItmNo = ? ", FMConnfxprice)
            FMDadfxprice.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxprice = New DataTable("Itmcust")
            FMDadfxprice.Fill(FMDtstfxprice)
            If FMDtstfxprice.Rows.Count > 0 Then
                If Trim(FMDtstfxprice.Rows(0).Item("ItmCPrice").ToString) <> "" Then
                    TOpnValAmnt = FMDtstfxprice.Rows(0).Item("ItmCPrice") * TOpnValUsd
                End If
            End If
            FMDtstfxprice.Clear() : FMDadfxprice.Dispose()
            ' Sum returns NULL when no rows match. The empty-string checks below then leave the
            ' accumulators at 0 instead of failing on a DBNull conversion.
            FMDadfxPur02 = New OleDbDataAdapter("Select  Sum(Amount) As SumAmnt , Sum(Quan) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And ( OriFtype = '011' or OriFtype= '012') ", FmConnfxPur02)
            FMDadfxPur02.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxPur02 = New DataTable("Purcust")
            FMDadfxPur02.Fill(FMDtstfxPur02)
            If FMDtstfxPur02.Rows.Count > 0 Then
                If Trim(FMDtstfxPur02.Rows(0).Item("SumQnt").ToString) <> "" Then
                    TPurValUsd = FMDtstfxPur02.Rows(0).Item("SumQnt")
                End If
                If Trim(FMDtstfxPur02.Rows(0).Item("SumAmnt").ToString) <> "" Then
                    TPurValAmnt = FMDtstfxPur02.Rows(0).Item("SumAmnt")
                End If
            End If
            FMDtstfxPur02.Clear() : FMDadfxPur02.Dispose()
            ' OriFtype 013 and 014 totals are the subtracted side of the formula.
            FMDadfxPur02 = New OleDbDataAdapter("Select  Sum(Amount) As SumAmnt01 , Sum(Quan) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And (OriFtype = '013' or OriFtype= '014') ", FmConnfxPur02)
            FMDadfxPur02.SelectCommand.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMDtstfxPur02 = New DataTable("Purcust")
            FMDadfxPur02.Fill(FMDtstfxPur02)
            If FMDtstfxPur02.Rows.Count > 0 Then
                If Trim(FMDtstfxPur02.Rows(0).Item("SumQnt01").ToString) <> "" Then
                    TPurValUsd01 = FMDtstfxPur02.Rows(0).Item("SumQnt01")
                End If
                If Trim(FMDtstfxPur02.Rows(0).Item("SumAmnt01").ToString) <> "" Then
                    TPurValAmnt01 = FMDtstfxPur02.Rows(0).Item("SumAmnt01")
                End If
            End If
            FMDtstfxPur02.Clear() : FMDadfxPur02.Dispose()
            If (TOpnValUsd + TPurValUsd - TPurValUsd01) = 0 Then Continue For
            ' Worked example: opening 4 at ItmCPrice 10 gives 40. The 011/012 totals are quantity
            ' 6 and amount 90, and the 013/014 totals are quantity 2 and amount 20. The cost is
            ' (40+90-20)/(4+6-2) = 110/8 = 13.75.
            Tcost = (TOpnValAmnt + TPurValAmnt - TPurValAmnt01) / (TOpnValUsd + TPurValUsd - TPurValUsd01)
            ' The update is unconditional for every row that passes the zero-quantity check. It
            ' reuses the price connection, and the cost is written directly into the SQL text.
            FMCmItm = New OleDbCommand("Update Itms" & Brn_NO & " set ItmCOST = " & Tcost & " Where ItmNo = ? ", FmConnfxprice)
            FMCmItm.Parameters.AddWithValue("?", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
            FMCmItm.ExecuteNonQuery() : FMCmItm.Dispose()
        Next
        Finally
            ' Each connection that was created is closed, including after an exception thrown
            ' mid-loop.
            If FmConnfxqnt IsNot Nothing Then FmConnfxqnt.Close()
            If FmConnfxprice IsNot Nothing Then FmConnfxprice.Close()
            If FmConnfxPur02 IsNot Nothing Then FmConnfxPur02.Close()
        End Try
    End Function

End Module
