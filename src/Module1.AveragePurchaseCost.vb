Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Module Module1

    ''' <summary>
    ''' Table names are built from Brn_NO, so every query here runs against that branch's Itms,
    ''' Whs, PurInv and SalInv tables. IDgv is read only in mode 0, and TIttmsGrop and CPRG1
    ''' only in modes 1 to 3.
    ''' </summary>
    Function CalcItmCost_AvPur(ByRef ItmCalcCase As Byte, ByVal IDgv As DataGridView, ByVal TEndDateCalc As Date, _
                               ByVal TTimeCalc As Date, ByVal TIttmsGrop As List(Of String), ByRef CPRG1 As ProgressBar, ByVal ItmRepFullPath As String, _
                               ByVal WhsRepFullPath As String, ByVal TStartDateCalc As Date)

        ' SingleItmCost is assigned only in modes 2 and 3, and only for items with ItmType 0.
        ' After a run over several items it holds the last such item's CostLstPr, and it stays
        ' 0 when no item qualified.
        SingleItmCost = 0
        ' WhsVec supplies the warehouse codes that become column suffixes in the opening-quantity
        ' sum. Each code is trimmed before use, so a padded code such as "01 " still yields
        ' OpenQnt201 with LOC_TYPE "2" rather than a column name containing a space.
        Dim WhsVec As List(Of String) = GetAllWhsInBranch(Brn_NO, False)
        Dim TSumH As String
        ' TSumH becomes a SQL expression adding one opening-quantity column per warehouse of
        ' the branch. With LOC_TYPE "2" and warehouses "01" and "02" it reads "OpenQnt201 +
        ' OpenQnt202". With LOC_TYPE "0" the prefix is OpenQnt4. Every such column must exist
        ' in the Whs table, and the opening-quantity queries need at least one warehouse to
        ' form a valid expression.
        If LOC_TYPE <> "0" Then
            ' LOC_TYPE is pasted in as text, not as a number, so whatever characters it holds
            ' become the part of the column name between OpenQnt and the warehouse code.
            For Z1 As Integer = 0 To WhsVec.Count - 1
                ' TSumH was declared without a value and so starts as Nothing. VB's Trim returns
                ' an empty string for Nothing, which makes this test true on the first warehouse.
                ' That first column therefore goes in without a leading plus.
                If Trim(TSumH) = "" Then
                    TSumH = "OpenQnt" & LOC_TYPE & Trim(WhsVec(Z1))
                Else
                    ' Each later warehouse appends a plus and its own column. Three warehouses
                    ' give two plus signs. The doubled space after each plus is harmless in SQL.
                    TSumH = TSumH & " +  OpenQnt" & LOC_TYPE & Trim(WhsVec(Z1))
                End If
            Next
        ElseIf LOC_TYPE = "0" Then
            ' This test is the exact complement of the If above, so one of the two loops always
            ' runs. The two loops differ only in the fixed 4 used here in place of LOC_TYPE.
            For Z1 As Integer = 0 To WhsVec.Count - 1
                If Trim(TSumH) = "" Then
                    TSumH = "OpenQnt4" & Trim(WhsVec(Z1))
                Else
                    TSumH = TSumH & " +  OpenQnt4" & Trim(WhsVec(Z1))
                End If
            Next
        End If
        ' ConItm serves the Whs queries and ConWhs serves the Itms queries. Both branches of
        ' each If build the same connection string, so the mode never changes which database
        ' is used.
        Dim ConItm As New OleDbConnection
        ' ItmCalcCase is only read in this function and never changed, even though it is passed
        ' ByRef.
        If ItmCalcCase = 2 Or ItmCalcCase = 3 Then
            ' SqlProviderStr is the shared OLE DB connection string. Each of the four connections
            ' below is its own separate connection opened from it.
            ConItm = New OleDbConnection(SqlProviderStr)
        Else
            ConItm = New OleDbConnection(SqlProviderStr)
        End If
        ' All four connections are opened up front. Fill leaves an already-open connection
        ' open, so the many queries below reuse these connections instead of reopening one per
        ' query. They are closed only at the end of the function.
        ConItm.Open()
        ' These adapter and table instances are only starting values. Each query below replaces
        ' them with a new adapter and a new DataTable, then clears and disposes them as soon as
        ' its single result row has been read.
        Dim ItmAdapt As New OleDbDataAdapter
        Dim ItmTbl As New DataTable
        Dim ConWhs As New OleDbConnection
        If ItmCalcCase = 2 Or ItmCalcCase = 3 Then
            ConWhs = New OleDbConnection(SqlProviderStr)
        Else
            ConWhs = New OleDbConnection(SqlProviderStr)
        End If
        ' No transaction is begun on any of the connections, so each UPDATE commits on its own. If
        ' a later query throws, the rows updated earlier in the same run keep their new costs.
        ConWhs.Open()
        Dim WhsAdapt As New OleDbDataAdapter
        Dim WhsTbl As New DataTable
        ' Itmcommand is reused for every write to the Itms table. It writes ItmCOST in modes 0 and
        ' 1, and CostLstPr and CostOpenPr in modes 2 and 3.
        Dim Itmcommand As New OleDbCommand
        'Cpy
        Dim ConPur As New OleDbConnection
        ConPur = New OleDbConnection(SqlProviderStr)
        ' All purchase queries, and the PurInv updates of mode 1, run on ConPur. All sales
        ' queries, and the SalInv updates, run on ConSal. Each invoice table is therefore read and
        ' written through a single connection.
        ConPur.Open()
        Dim PurAdapt As New OleDbDataAdapter
        Dim PurTbl As New DataTable
        ' In mode 1, PurRepAdapt and PurRepTbl hold the full list of one item's invoice lines,
        ' first from PurInv and then from SalInv. PurRepcommand writes the per-line cost to
        ' whichever table is being walked.
        Dim PurRepAdapt As New OleDbDataAdapter
        Dim PurRepTbl As New DataTable
        Dim PurRepcommand As New OleDbCommand
        'Cpr
        Dim ConSal As New OleDbConnection
        ConSal = New OleDbConnection(SqlProviderStr)
        ' All four Open calls run before any mode test. Even an unrecognised ItmCalcCase therefore
        ' needs the database to be reachable, or it fails here.
        ConSal.Open()
        Dim SalAdapt As New OleDbDataAdapter
        Dim SalTbl As New DataTable
        ' TOpnQnt is the item's opening quantity taken from the Whs table. It is the starting
        ' stock in every average computed below.
        Dim TOpnQnt As Double = 0
        ' TOpnAvPrice is the price written when the net quantity comes out exactly zero. Modes 1
        ' to 3 load it from ItmCPrice. Mode 0 never assigns it, so in mode 0 a zero net quantity
        ' writes 0.
        Dim TOpnAvPrice As Double = 0
        ' TOpnAddedValue is the opening value added to the numerator of each average. It is
        ' computed as ItmCPrice times TOpnQnt at the moment the item row is read.
        Dim TOpnAddedValue As Double = 0
        Dim TCostOpening As Double = 0
        Dim TOpnAmnt01 As Double = 0
        Dim TInQntNew As Double = 0
        Dim TInAmntNew As Double = 0
        Dim TAvPrice As Double = 0
        ' TItmType is a Byte, so an ItmType value outside the range 0 to 255 raises an overflow
        ' when it is assigned.
        Dim TItmType As Byte = 0
        ' The In totals combine purchase lines and sales lines that have InOutCase 0. The Out
        ' totals combine the InOutCase 1 lines of both tables. Each pair holds a base quantity and
        ' a value.
        Dim TInQnt As Double = 0
        Dim TInAmnt As Double = 0
        Dim TOutQnt As Double = 0
        Dim TOutAmnt As Double = 0
        ' Mode 0 works on the grid rows, up to the end date and time, and writes ItmCOST. Mode
        ' 1 recosts every purchase and sales line of each listed item, then writes ItmCOST.
        ' Mode 2 writes CostLstPr up to the end date. Mode 3 additionally writes CostOpenPr up
        ' to the start date. Any other value changes nothing and only opens and closes the
        ' connections.
        If ItmCalcCase = 0 Then
            ' With IDgv set to Nothing, mode 0 goes straight to closing the connections and writes
            ' nothing.
            If IDgv IsNot Nothing Then
                ' RowCount can include the grid's new-row placeholder, whose cells are
                ' Nothing, and these checks skip it. A row is costed only when cell 1 (the
                ' item number), cell 7 and cell 6 all hold non-empty values. Cells 7 and 6 act
                ' only as a gate; their values are not used.
                For I As Integer = 0 To IDgv.RowCount - 1
                    ' The item number is trimmed wherever it is bound, so leading or trailing
                    ' spaces in the grid cell do not stop it from matching ItmNo.
                    If IDgv.Rows(I).Cells(1).Value IsNot Nothing AndAlso IDgv.Rows(I).Cells(1).Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(IDgv.Rows(I).Cells(1).Value.ToString()) Then
                        If IDgv.Rows(I).Cells(7).Value IsNot Nothing AndAlso IDgv.Rows(I).Cells(7).Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(IDgv.Rows(I).Cells(7).Value.ToString()) Then
                            If IDgv.Rows(I).Cells(6).Value IsNot Nothing AndAlso IDgv.Rows(I).Cells(6).Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(IDgv.Rows(I).Cells(6).Value.ToString()) Then
                                ' Every total is reset for each row, so a row whose lookups find
                                ' nothing cannot carry the previous row's figures into its cost.
                                TOpnQnt = 0
                                TOpnAddedValue = 0
                                TCostOpening = 0
                                TOpnAmnt01 = 0
                                TAvPrice = 0
                                TInQnt = 0
                                TInAmnt = 0
                                TOutQnt = 0
                                TOutAmnt = 0
                                TAvPrice = 0
                                TItmType = 0
                                ' The item row is read before any movement query because ItmType
                                ' decides whether the stock queries run at all. Only the first row
                                ' found for the ItmNo is used.
                                ItmAdapt = New OleDbDataAdapter("Select ItmCPrice,ItmType from Itms" & Brn_NO & " Where ItmNo = ? ", ConWhs)
                                ' OLE DB binds ? placeholders by position and ignores the
                                ' names given here. Parameters must be added in the same order
                                ' as the ? marks in the SQL.
                                ItmAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString()))
                                ' A fresh DataTable for each fill keeps the columns and rows of
                                ' the previous item out of this lookup.
                                ItmTbl = New DataTable("Itmcust")
                                ItmAdapt.Fill(ItmTbl)
                                'Cp
                                If ItmTbl.Rows.Count > 0 Then
                                    ' An empty or NULL ItmCPrice turns into an empty string here.
                                    ' The opening value then stays 0 instead of raising a
                                    ' conversion error.
                                    If Trim(ItmTbl.Rows(0)("ItmCPrice").ToString()) <> "" Then
                                        ' The product uses TOpnQnt as it stands at this point,
                                        ' before the Whs query further down loads the opening
                                        ' quantity.
                                        TOpnAddedValue = ItmTbl.Rows(0)("ItmCPrice") * TOpnQnt
                                    End If
                                    If Trim(ItmTbl.Rows(0)("ItmType").ToString()) <> "" Then
                                        ' Val reads the leading number of ItmType. A
                                        ' non-numeric value gives 0 and is treated like a
                                        ' stock item.
                                        TItmType = Val(ItmTbl.Rows(0)("ItmType"))
                                    End If
                                End If
                                ' The table is cleared and the adapter disposed right after
                                ' reading, since both are replaced again for the next row.
                                ItmTbl.Clear()
                                ItmAdapt.Dispose()
                                ' Only items with ItmType 0 have their opening stock and movements
                                ' read. For any other type, TAvPrice stays at the 0 set by the
                                ' reset above.
                                If TItmType = 0 Then
                                    ' In SQL, + with any NULL operand is NULL. ISNull
                                    ' therefore turns the whole total into 0 when any single
                                    ' warehouse column is NULL, not just that one column.
                                    WhsAdapt = New OleDbDataAdapter("Select (ISNull(" & Trim(TSumH) & " , 0)) as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", ConItm)
                                    WhsAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString()))
                                    WhsTbl = New DataTable("Whscust")
                                    ' Fill runs on ConItm, which is already open, so the
                                    ' connection stays open afterwards for the next item.
                                    WhsAdapt.Fill(WhsTbl)
                                    If WhsTbl.Rows.Count > 0 Then
                                        If Trim(WhsTbl.Rows(0)("Opnqnt").ToString()) <> "" Then
                                            ' Only the first Whs row for the item is read. A
                                            ' missing row leaves the opening quantity at 0.
                                            TOpnQnt = WhsTbl.Rows(0)("Opnqnt")
                                        End If
                                    End If
                                    WhsTbl.Clear()
                                    WhsAdapt.Dispose()
                                    'Cpy
                                    PurAdapt = New OleDbDataAdapter("Select (ISNUll(Sum(Amount),0))  As SumAmnt , (ISNULL(Sum(Quan*ItmShad),0)) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0  And ( FDATE <   '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "'  OR ( FDATE =   '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "'   And  FTime <=  '" & Date.Parse(TTimeCalc).ToString("HH:mm:ss") & "')) ", ConPur)
                                    PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString()))
                                    PurTbl = New DataTable("Purcust")
                                    PurAdapt.Fill(PurTbl)
                                    If PurTbl.Rows.Count > 0 Then
                                        ' ISNULL makes both sums 0 when the item has no
                                        ' matching lines, so the fields are not left unset
                                        ' when no rows match.
                                        If Trim(PurTbl.Rows(0)("SumQnt").ToString()) <> "" Then TInQnt = PurTbl.Rows(0)("SumQnt")
                                        If Trim(PurTbl.Rows(0)("SumAmnt").ToString()) <> "" Then TInAmnt = PurTbl.Rows(0)("SumAmnt")
                                    End If
                                    PurTbl.Clear()
                                    PurAdapt.Dispose()

                                    ' Purchase lines with InOutCase 1 count as outgoing and are
                                    ' valued at their Amount. DateValue drops any time part of
                                    ' TEndDateCalc, and only the time of day of TTimeCalc reaches
                                    ' the SQL, so the two arguments split the cut-off into a date
                                    ' and a time.
                                    PurAdapt = New OleDbDataAdapter("Select (ISNUll(Sum(Amount),0))  As SumAmnt01 , (ISNULL(Sum(Quan*ItmShad),0)) As SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase = 1 And ( FDATE <  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' OR ( FDATE =  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' And  FTime <=  '" & Date.Parse(TTimeCalc).ToString("HH:mm:ss") & "')) ", ConPur)
                                    PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString()))
                                    PurTbl = New DataTable("Purcust")
                                    PurAdapt.Fill(PurTbl)
                                    If PurTbl.Rows.Count > 0 Then
                                        If Trim(PurTbl.Rows(0)("SumQnt01").ToString()) <> "" Then TOutQnt = PurTbl.Rows(0)("SumQnt01")
                                        If Trim(PurTbl.Rows(0)("SumAmnt01").ToString()) <> "" Then TOutAmnt = PurTbl.Rows(0)("SumAmnt01")
                                    End If
                                    PurTbl.Clear()
                                    PurAdapt.Dispose()

                                    'CSP
                                    SalAdapt = New OleDbDataAdapter("Select (ISNUll(Sum(ItmCost*Quan*ItmShad),0))  As SumAmnt02 , (ISNULL(Sum(Quan*ItmShad),0)) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And ( FDATE <  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' OR ( FDATE =  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' And  FTime <=  '" & Date.Parse(TTimeCalc).ToString("HH:mm:ss") & "')) ", ConSal)
                                    SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString()))
                                    SalTbl = New DataTable("CSalcust")
                                    SalAdapt.Fill(SalTbl)
                                    If SalTbl.Rows.Count > 0 Then
                                        ' Sales figures are added to the totals rather than
                                        ' assigned, because the purchase figures are already held
                                        ' in the same variables.
                                        If Trim(SalTbl.Rows(0)("SumQnt02").ToString()) <> "" Then TInQnt = TInQnt + SalTbl.Rows(0)("SumQnt02")
                                        If Trim(SalTbl.Rows(0)("SumAmnt02").ToString()) <> "" Then TInAmnt = TInAmnt + SalTbl.Rows(0)("SumAmnt02")
                                    End If
                                    SalTbl.Clear()
                                    SalAdapt.Dispose()

                                    ' Sales lines with InOutCase 1 join the outgoing side, again
                                    ' valued at ItmCost times the base quantity.
                                    SalAdapt = New OleDbDataAdapter("Select (ISNUll(Sum(ItmCost*Quan*ItmShad),0))  As SumAmnt03 , (ISNULL(Sum(Quan*ItmShad),0)) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And ( FDATE <  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' OR ( FDATE =  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' And  FTime <=  '" & Date.Parse(TTimeCalc).ToString("HH:mm:ss") & "')) ", ConSal)
                                    SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString()))
                                    SalTbl = New DataTable("CSalcust")
                                    SalAdapt.Fill(SalTbl)
                                    If SalTbl.Rows.Count > 0 Then
                                        If Trim(SalTbl.Rows(0)("SumQnt03").ToString()) <> "" Then TOutQnt = TOutQnt + SalTbl.Rows(0)("SumQnt03")
                                        If Trim(SalTbl.Rows(0)("SumAmnt03").ToString()) <> "" Then TOutAmnt = TOutAmnt + SalTbl.Rows(0)("SumAmnt03")
                                    End If
                                    SalTbl.Clear()
                                    SalAdapt.Dispose()
                                    ' Weighted average is net value over net quantity. With no
                                    ' opening quantity, 20 units in for 140 and 6 units out
                                    ' valued at 36 give (140 - 36) / (20 - 6) = 104 / 14,
                                    ' about 7.43. A negative net quantity is not caught here
                                    ' and still divides.
                                    If (TOpnQnt + TInQnt - TOutQnt) <> 0 Then
                                        ' The fallback applies only to an exact zero. A tiny
                                        ' leftover such as 0.0000001 from Double rounding still
                                        ' divides and can produce a very large cost.
                                        TAvPrice = (TOpnAddedValue + TInAmnt - TOutAmnt) / (TOpnQnt + TInQnt - TOutQnt)
                                    Else
                                        ' Double division by zero does not throw but yields
                                        ' Infinity or NaN, which would then be written as the
                                        ' cost. On a zero net quantity the fallback value is
                                        ' written instead.
                                        TAvPrice = TOpnAvPrice
                                    End If
                                End If
                                ' This update sits outside the ItmType test. An item whose
                                ' ItmType is not 0 reaches it with TAvPrice still 0, so its
                                ' ItmCOST is set to 0.
                                If ItmCalcCase = 0 Then
                                    ' ItmCOST must be added before ItmNo because the ? marks
                                    ' are bound by position.
                                    Itmcommand = New OleDbCommand("Update Itms" & Brn_NO & " set ItmCOST = ? Where ItmNo = ? ", ConWhs)
                                    Itmcommand.Parameters.AddWithValue("@ItmCOST", TAvPrice)
                                    Itmcommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString()))
                                    ' If no Itms row has this ItmNo, the update matches nothing,
                                    ' raises no error, and the loop moves on to the next grid row.
                                    Itmcommand.ExecuteNonQuery()
                                    Itmcommand.Dispose()
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Else

            ' Mode 1 recosts history: every purchase and sales line of each item gets a new cost
            ' before the item's own ItmCOST is set. The three date arguments are not read in this
            ' mode.
            If ItmCalcCase = 1 Then
                ' TIttmsGrop must not be Nothing in modes 1 to 3. An empty list changes no
                ' data and leaves the progress bar untouched until it is hidden at the end.
                If TIttmsGrop.Count > 0 Then
                    If CPRG1 IsNot Nothing Then
                        CPRG1.Visible = True
                        CPRG1.Minimum = 0
                        ' Maximum equals the item count, and Value rises by one per item,
                        ' skipped item types included, so it ends exactly at Maximum. This
                        ' method sets the control directly, so it must run on the thread that
                        ' owns the form.
                        CPRG1.Maximum = TIttmsGrop.Count
                        CPRG1.Value = 0
                    End If
                    ' Each item is handled on its own. Every total, the fallback price and the
                    ' type are reset at the top of the loop, so nothing computed for one item is
                    ' read by the next.
                    For Z = 0 To TIttmsGrop.Count - 1

                        TOpnQnt = 0
                        TOpnAddedValue = 0
                        TCostOpening = 0
                        TOpnAmnt01 = 0
                        TAvPrice = 0
                        TInQnt = 0
                        TInAmnt = 0
                        TOutQnt = 0
                        TOutAmnt = 0
                        ' The fallback price is cleared for each item so that an item without
                        ' ItmCPrice does not inherit the previous item's price.
                        TOpnAvPrice = 0
                        TItmType = 0
                        ' The Itms row supplies both the fallback price and the type that decides
                        ' whether the rest of the work runs for this item.
                        ItmAdapt = New OleDbDataAdapter("Select ItmCPrice,ItmType from Itms" & Brn_NO & " Where ItmNo = ? ", ConWhs)
                        ItmAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                        ItmTbl = New DataTable("Itmcust")
                        ItmAdapt.Fill(ItmTbl)
                        'Cp
                        If ItmTbl.Rows.Count > 0 Then
                            If Trim(ItmTbl.Rows(0)("ItmCPrice").ToString()) <> "" Then
                                ' ItmCPrice becomes the fallback cost used whenever the net
                                ' quantity comes out as zero.
                                TOpnAvPrice = ItmTbl.Rows(0)("ItmCPrice")
                                TOpnAddedValue = ItmTbl.Rows(0)("ItmCPrice") * TOpnQnt
                            End If
                            If Trim(ItmTbl.Rows(0)("ItmType").ToString()) <> "" Then
                                ' The value is assigned directly here, not through Val as in mode
                                ' 0. A non-numeric ItmType therefore raises a conversion error
                                ' instead of being read as 0.
                                TItmType = ItmTbl.Rows(0)("ItmType")
                            End If
                        End If
                        ItmTbl.Clear()
                        ItmAdapt.Dispose()
                        ' Only items with ItmType 0 get an opening quantity and a recalculated
                        ' cost. Any other type skips the queries below entirely.
                        If TItmType = 0 Then
                            ' This is the same warehouse sum as in mode 0, and it gives the item's
                            ' opening quantity.
                            WhsAdapt = New OleDbDataAdapter("Select ISNull(" & Trim(TSumH) & " , 0) as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", ConItm)
                            WhsAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            WhsTbl = New DataTable("Whscust")
                            WhsAdapt.Fill(WhsTbl)
                            ' Without a Whs row for the item, TOpnQnt stays 0 and every average
                            ' for it rests on movements alone.
                            If WhsTbl.Rows.Count > 0 Then
                                If Trim(WhsTbl.Rows(0)("Opnqnt").ToString()) <> "" Then
                                    TOpnQnt = WhsTbl.Rows(0)("Opnqnt")
                                End If
                            End If
                            WhsTbl.Clear()
                            WhsAdapt.Dispose()
                            'Update Purcuse
                            PurRepAdapt = New OleDbDataAdapter("Select * from PurInv" & Brn_NO & " Where ItmNo = ? Order By FDate , FTime ,  UDateA , UTimeA ASC ", ConPur)
                            PurRepAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            PurRepTbl = New DataTable("CItmsPurcust")
                            PurRepAdapt.Fill(PurRepTbl)
                            ' An item with no purchase lines goes straight on to the sales pass.
                            If PurRepTbl.Rows.Count > 0 Then
                                For Z1 = 0 To PurRepTbl.Rows.Count - 1

                                    ' Only the movement totals are reset for each line. The
                                    ' opening quantity, opening value and fallback price stay
                                    ' fixed for all lines of the item.
                                    TInQnt = 0
                                    TInAmnt = 0
                                    TOutQnt = 0
                                    TOutAmnt = 0
                                    TAvPrice = 0

                                    'dH
                                    PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' or ( FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And FTime <  '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "'  )) ", ConPur)
                                    PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z)))
                                    PurTbl = New DataTable("Purcust")
                                    PurAdapt.Fill(PurTbl)
                                    If PurTbl.Rows.Count > 0 Then
                                        If Trim(PurTbl.Rows(0)("SumQnt").ToString()) <> "" Then TInQnt = PurTbl.Rows(0)("SumQnt")
                                        If Trim(PurTbl.Rows(0)("SumAmnt").ToString()) <> "" Then TInAmnt = PurTbl.Rows(0)("SumAmnt")
                                    End If
                                    PurTbl.Clear()
                                    PurAdapt.Dispose()

                                    'dO
                                    PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And  ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' or (  FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And FTime <  '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "' ))  ", ConPur)
                                    PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                    PurTbl = New DataTable("Purcust")
                                    PurAdapt.Fill(PurTbl)
                                    If PurTbl.Rows.Count > 0 Then
                                        If Trim(PurTbl.Rows(0)("SumQnt01").ToString()) <> "" Then TOutQnt = PurTbl.Rows(0)("SumQnt01")
                                        If Trim(PurTbl.Rows(0)("SumAmnt01").ToString()) <> "" Then TOutAmnt = PurTbl.Rows(0)("SumAmnt01")
                                    End If
                                    PurTbl.Clear()
                                    PurAdapt.Dispose()

                                    'CSP

                                    SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' OR ( FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And FTime < '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "' ))  ", ConSal)
                                    SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                    SalTbl = New DataTable("CSalcust")
                                    SalAdapt.Fill(SalTbl)
                                    If SalTbl.Rows.Count > 0 Then
                                        If Trim(SalTbl.Rows(0)("SumQnt02").ToString()) <> "" Then TInQnt = TInQnt + SalTbl.Rows(0)("SumQnt02")
                                        If Trim(SalTbl.Rows(0)("SumAmnt02").ToString()) <> "" Then TInAmnt = TInAmnt + SalTbl.Rows(0)("SumAmnt02")
                                    End If
                                    SalTbl.Clear()
                                    SalAdapt.Dispose()

                                    ' Outgoing sales lines before the anchor are also read at the
                                    ' ItmCost they held before this run's sales pass.
                                    SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' Or ( FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And FTime <  '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "' )) ", ConSal)
                                    SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                    SalTbl = New DataTable("CSalcust")
                                    SalAdapt.Fill(SalTbl)
                                    If SalTbl.Rows.Count > 0 Then
                                        If Trim(SalTbl.Rows(0)("SumQnt03").ToString()) <> "" Then TOutQnt = TOutQnt + SalTbl.Rows(0)("SumQnt03")
                                        If Trim(SalTbl.Rows(0)("SumAmnt03").ToString()) <> "" Then TOutAmnt = TOutAmnt + SalTbl.Rows(0)("SumAmnt03")
                                    End If
                                    SalTbl.Clear()
                                    SalAdapt.Dispose()
                                    ' The result is the average cost just before this line, and
                                    ' that value is what gets stored on the line.
                                    If (TOpnQnt + TInQnt - TOutQnt) <> 0 Then
                                        TAvPrice = (TOpnAddedValue + TInAmnt - TOutAmnt) / (TOpnQnt + TInQnt - TOutQnt)
                                    ElseIf (TOpnQnt + TInQnt - TOutQnt) = 0 Then
                                        TAvPrice = TOpnAvPrice
                                    End If
                                    ' The update matches on DNum alone, so every PurInv row
                                    ' carrying this DNum receives the cost, whatever its
                                    ' ItmNo. Purchase sums read Amount, not ItmCOST, so these
                                    ' writes do not change the averages of later purchase
                                    ' lines.
                                    PurRepcommand = New OleDbCommand("Update PurInv" & Brn_NO & " set ItmCOST = (?) Where DNum = ? ", ConPur)
                                    PurRepcommand.Parameters.AddWithValue("@ItmCOST", TAvPrice)
                                    ' DNum comes from the row being walked, and it is the only key
                                    ' in the update's WHERE clause.
                                    PurRepcommand.Parameters.AddWithValue("@DNum", PurRepTbl.Rows(Z1)("DNum"))
                                    PurRepcommand.ExecuteNonQuery()
                                    PurRepcommand.Dispose()
                                Next
                            End If
                            ' The purchase listing is released before the same variables are
                            ' reused for the sales listing.
                            PurRepTbl.Clear()
                            PurRepAdapt.Dispose()
                            'Update Selas
                            PurRepAdapt = New OleDbDataAdapter("Select * from SalInv" & Brn_NO & " Where ItmNo = ? Order By FDate , FTime , UDateA , UTimeA ASC ", ConSal)
                            PurRepAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            PurRepTbl = New DataTable("CItmsPurcust")
                            PurRepAdapt.Fill(PurRepTbl)

                            If PurRepTbl.Rows.Count > 0 Then
                                ' Each sales line's cost is computed from everything strictly
                                ' before its own date and time, and then stored on that line.
                                For Z1 = 0 To PurRepTbl.Rows.Count - 1

                                    TInQnt = 0
                                    TInAmnt = 0
                                    TOutQnt = 0
                                    TOutAmnt = 0
                                    TAvPrice = 0

                                    ' Purchase totals before the sales line use Amount, which
                                    ' neither pass changes. They therefore match what the purchase
                                    ' pass would see for the same cut-off.
                                    PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "'  OR ( FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And  FTime <  '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "' )) ", ConPur)
                                    PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                    PurTbl = New DataTable("Purcust")
                                    PurAdapt.Fill(PurTbl)
                                    If PurTbl.Rows.Count > 0 Then
                                        If Trim(PurTbl.Rows(0)("SumQnt").ToString()) <> "" Then TInQnt = PurTbl.Rows(0)("SumQnt")
                                        If Trim(PurTbl.Rows(0)("SumAmnt").ToString()) <> "" Then TInAmnt = PurTbl.Rows(0)("SumAmnt")
                                    End If
                                    PurTbl.Clear()
                                    PurAdapt.Dispose()

                                    ' Outgoing purchases before the sales line use the same strict
                                    ' cut-off.
                                    PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' Or ( FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And  FTime <  '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "' ))  ", ConPur)
                                    PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                    PurTbl = New DataTable("Purcust")
                                    PurAdapt.Fill(PurTbl)
                                    If PurTbl.Rows.Count > 0 Then
                                        If Trim(PurTbl.Rows(0)("SumQnt01").ToString()) <> "" Then TOutQnt = PurTbl.Rows(0)("SumQnt01")
                                        If Trim(PurTbl.Rows(0)("SumAmnt01").ToString()) <> "" Then TOutAmnt = PurTbl.Rows(0)("SumAmnt01")
                                    End If
                                    PurTbl.Clear()
                                    PurAdapt.Dispose()
                                    'CSP
                                    SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' Or ( FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And  FTime <  '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "' )) ", ConSal)
                                    SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))

                                    SalTbl = New DataTable("CSalcust")
                                    SalAdapt.Fill(SalTbl)
                                    If SalTbl.Rows.Count > 0 Then
                                        If Trim(SalTbl.Rows(0)("SumQnt02").ToString()) <> "" Then TInQnt = TInQnt + SalTbl.Rows(0)("SumQnt02")
                                        If Trim(SalTbl.Rows(0)("SumAmnt02").ToString()) <> "" Then TInAmnt = TInAmnt + SalTbl.Rows(0)("SumAmnt02")
                                    End If
                                    SalTbl.Clear()
                                    SalAdapt.Dispose()
                                    ' Outgoing sales before this line include earlier outgoing
                                    ' lines whose ItmCost this loop has already replaced.
                                    SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And ( FDATE <  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' Or ( FDATE =  '" & Format(DateValue(PurRepTbl.Rows(Z1)("FDate")), "MM/dd/yyyy") & "' And  FTime <  '" & Date.Parse(PurRepTbl.Rows(Z1)("FTime")).ToString("HH:mm:ss") & "' )) ", ConSal)
                                    SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                    SalTbl = New DataTable("CSalcust")
                                    SalAdapt.Fill(SalTbl)
                                    If SalTbl.Rows.Count > 0 Then
                                        If Trim(SalTbl.Rows(0)("SumQnt03").ToString()) <> "" Then TOutQnt = TOutQnt + SalTbl.Rows(0)("SumQnt03")
                                        If Trim(SalTbl.Rows(0)("SumAmnt03").ToString()) <> "" Then TOutAmnt = TOutAmnt + SalTbl.Rows(0)("SumAmnt03")
                                    End If
                                    SalTbl.Clear()
                                    SalAdapt.Dispose()
                                    If (TOpnQnt + TInQnt - TOutQnt) <> 0 Then
                                        TAvPrice = (TOpnAddedValue + TInAmnt - TOutAmnt) / (TOpnQnt + TInQnt - TOutQnt)
                                    ElseIf (TOpnQnt + TInQnt - TOutQnt) = 0 Then
                                        ' When the net quantity just before a sale is zero, the
                                        ' cost written on that sale is ItmCPrice, or 0 when
                                        ' ItmCPrice was empty.
                                        TAvPrice = TOpnAvPrice
                                    End If
                                    ' Every SalInv row with this DNum gets the cost. Sales
                                    ' sums read ItmCost, so this write feeds the average of
                                    ' every later sales line of the item in this same loop.
                                    PurRepcommand = New OleDbCommand("Update SalInv" & Brn_NO & " Set ItmCOST = (?) Where DNum = ? ", ConSal)
                                    PurRepcommand.Parameters.AddWithValue("@ItmCOST", TAvPrice)
                                    PurRepcommand.Parameters.AddWithValue("@DNum", PurRepTbl.Rows(Z1)("DNum"))
                                    PurRepcommand.ExecuteNonQuery()
                                    PurRepcommand.Dispose()
                                Next
                            End If
                            ' The totals are cleared before the all-dates pass so that values
                            ' left from the last sales line do not leak into the item cost.
                            TInQnt = 0
                            TInAmnt = 0
                            TOutQnt = 0
                            TOutAmnt = 0
                            TAvPrice = 0

                            ' The item's ItmCOST comes from all lines with no date limit. Its
                            ' sales part reads the ItmCost values just rewritten by the sales
                            ' pass above.
                            PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt05 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt05 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 ", ConPur)
                            PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            PurTbl = New DataTable("Purcust")
                            PurAdapt.Fill(PurTbl)
                            If PurTbl.Rows.Count > 0 Then
                                If Trim(PurTbl.Rows(0)("SumQnt05").ToString()) <> "" Then TInQnt = PurTbl.Rows(0)("SumQnt05")
                                If Trim(PurTbl.Rows(0)("SumAmnt05").ToString()) <> "" Then TInAmnt = PurTbl.Rows(0)("SumAmnt05")
                            End If
                            PurTbl.Clear()
                            PurAdapt.Dispose()

                            ' All purchase lines with InOutCase 1, at any date, make up the first
                            ' part of the outgoing side.
                            PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt06 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt06 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 ", ConPur)
                            PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            PurTbl = New DataTable("Purcust")
                            PurAdapt.Fill(PurTbl)
                            If PurTbl.Rows.Count > 0 Then
                                If Trim(PurTbl.Rows(0)("SumQnt06").ToString()) <> "" Then TOutQnt = PurTbl.Rows(0)("SumQnt06")
                                If Trim(PurTbl.Rows(0)("SumAmnt06").ToString()) <> "" Then TOutAmnt = PurTbl.Rows(0)("SumAmnt06")
                            End If
                            PurTbl.Clear()
                            PurAdapt.Dispose()

                            'CSP
                            SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt07 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt07 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 ", ConSal)
                            SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            SalTbl = New DataTable("CSalcust")
                            SalAdapt.Fill(SalTbl)
                            If SalTbl.Rows.Count > 0 Then
                                If Trim(SalTbl.Rows(0)("SumQnt07").ToString()) <> "" Then TInQnt = TInQnt + SalTbl.Rows(0)("SumQnt07")
                                If Trim(SalTbl.Rows(0)("SumAmnt07").ToString()) <> "" Then TInAmnt = TInAmnt + SalTbl.Rows(0)("SumAmnt07")
                            End If
                            SalTbl.Clear()
                            SalAdapt.Dispose()

                            SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt08 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt08 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 ", ConSal)
                            SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            SalTbl = New DataTable("CSalcust")
                            SalAdapt.Fill(SalTbl)
                            If SalTbl.Rows.Count > 0 Then
                                If Trim(SalTbl.Rows(0)("SumQnt08").ToString()) <> "" Then TOutQnt = TOutQnt + SalTbl.Rows(0)("SumQnt08")
                                If Trim(SalTbl.Rows(0)("SumAmnt08").ToString()) <> "" Then TOutAmnt = TOutAmnt + SalTbl.Rows(0)("SumAmnt08")
                            End If
                            SalTbl.Clear()
                            SalAdapt.Dispose()
                            ' With no opening value, 10 units in worth 100 and nothing out give
                            ' 100 / 10 = 10. This all-dates figure, not any per-line cost, is what
                            ' the Itms update receives.
                            If (TOpnQnt + TInQnt - TOutQnt) <> 0 Then
                                TAvPrice = (TOpnAddedValue + TInAmnt - TOutAmnt) / (TOpnQnt + TInQnt - TOutQnt)
                            ElseIf (TOpnQnt + TInQnt - TOutQnt) = 0 Then
                                TAvPrice = TOpnAvPrice
                            End If

                            ' These calls release the sales listing from the pass above.
                            PurRepTbl.Clear()
                            PurRepAdapt.Dispose()
                        End If
                        ' This update also sits outside the ItmType test. Items with a
                        ' non-zero ItmType skip all costing and get ItmCOST set to 0.
                        Itmcommand = New OleDbCommand("Update Itms" & Brn_NO & " set ItmCOST = ? Where ItmNo = ? ", ConWhs)
                        ' For an item with ItmType 0, TAvPrice holds the all-dates average. For
                        ' any other type it is still 0 from the reset at the top of the loop.
                        Itmcommand.Parameters.AddWithValue("@ItmCOST", TAvPrice)
                        Itmcommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                        Itmcommand.ExecuteNonQuery()
                        Itmcommand.Dispose()
                        If CPRG1 IsNot Nothing Then
                            CPRG1.Value += 1
                        End If
                    Next
                End If
            ElseIf ItmCalcCase = 2 Or ItmCalcCase = 3 Then
                ' Modes 2 and 3 write only item-level costs and leave every invoice line
                ' untouched. TTimeCalc is not read in these modes.
                If TIttmsGrop.Count > 0 Then
                    If CPRG1 IsNot Nothing Then
                        CPRG1.Visible = True
                        CPRG1.Minimum = 0
                        CPRG1.Maximum = TIttmsGrop.Count
                        CPRG1.Value = 0
                    End If
                    For Z = 0 To TIttmsGrop.Count - 1
                        TOpnQnt = 0
                        TOpnAddedValue = 0
                        TCostOpening = 0
                        TOpnAmnt01 = 0
                        TAvPrice = 0
                        TInQnt = 0
                        TInAmnt = 0
                        TOutQnt = 0
                        TOutAmnt = 0
                        TOpnAvPrice = 0
                        TItmType = 0
                        ItmAdapt = New OleDbDataAdapter("Select ItmCPrice,ItmType from Itms" & Brn_NO & " Where ItmNo = ? ", ConWhs)
                        ItmAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                        ItmTbl = New DataTable("Itmcust")
                        ItmAdapt.Fill(ItmTbl)
                        'Cp
                        If ItmTbl.Rows.Count > 0 Then
                            ' ItmCPrice again serves as the fallback for a zero net quantity, in
                            ' both the end-date result and the start-date result.
                            If Trim(ItmTbl.Rows(0)("ItmCPrice").ToString()) <> "" Then
                                TOpnAvPrice = ItmTbl.Rows(0)("ItmCPrice")
                                TOpnAddedValue = ItmTbl.Rows(0)("ItmCPrice") * TOpnQnt
                            End If
                            If Trim(ItmTbl.Rows(0)("ItmType").ToString()) <> "" Then
                                ' As in mode 1, ItmType is assigned directly, so a non-numeric
                                ' value raises a conversion error.
                                TItmType = ItmTbl.Rows(0)("ItmType")
                            End If
                        End If
                        ItmTbl.Clear()
                        ItmAdapt.Dispose()
                        ' In modes 2 and 3 the cost updates sit inside this test, so items
                        ' with a non-zero ItmType keep their stored CostLstPr and CostOpenPr.
                        If TItmType = 0 Then
                            WhsAdapt = New OleDbDataAdapter("Select ISNull(" & Trim(TSumH) & " , 0)as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", ConItm)
                            WhsAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            WhsTbl = New DataTable("Whscust")
                            WhsAdapt.Fill(WhsTbl)
                            If WhsTbl.Rows.Count > 0 Then
                                If Trim(WhsTbl.Rows(0)("Opnqnt").ToString()) <> "" Then
                                    TOpnQnt = WhsTbl.Rows(0)("Opnqnt")
                                End If
                            End If
                            WhsTbl.Clear()
                            WhsAdapt.Dispose()

                            ' The totals are cleared, but the opening quantity and value just
                            ' loaded are kept for this item.
                            TInQnt = 0
                            TInAmnt = 0
                            TOutQnt = 0
                            TOutAmnt = 0
                            TAvPrice = 0

                            ' Modes 2 and 3 compare FDATE only, with no time part. Every line
                            ' on the end date counts, whatever its FTime.
                            PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And FDATE <= '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' ", ConPur)
                            PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            PurTbl = New DataTable("Purcust")
                            PurAdapt.Fill(PurTbl)
                            If PurTbl.Rows.Count > 0 Then
                                If Trim(PurTbl.Rows(0)("SumQnt").ToString()) <> "" Then TInQnt = PurTbl.Rows(0)("SumQnt")
                                If Trim(PurTbl.Rows(0)("SumAmnt").ToString()) <> "" Then TInAmnt = PurTbl.Rows(0)("SumAmnt")
                            End If
                            PurTbl.Clear()
                            PurAdapt.Dispose()

                            ' Outgoing purchases are counted up to and including the end date.
                            PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And  FDATE <=  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' ", ConPur)
                            PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            PurTbl = New DataTable("Purcust")
                            PurAdapt.Fill(PurTbl)
                            If PurTbl.Rows.Count > 0 Then
                                If Trim(PurTbl.Rows(0)("SumQnt01").ToString()) <> "" Then TOutQnt = PurTbl.Rows(0)("SumQnt01")
                                If Trim(PurTbl.Rows(0)("SumAmnt01").ToString()) <> "" Then TOutAmnt = PurTbl.Rows(0)("SumAmnt01")
                            End If
                            PurTbl.Clear()
                            PurAdapt.Dispose()
                            'CSP

                            SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And FDATE <=  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' ", ConSal)
                            SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))

                            SalTbl = New DataTable("CSalcust")
                            SalAdapt.Fill(SalTbl)
                            If SalTbl.Rows.Count > 0 Then
                                If Trim(SalTbl.Rows(0)("SumQnt02").ToString()) <> "" Then TInQnt = TInQnt + SalTbl.Rows(0)("SumQnt02")
                                If Trim(SalTbl.Rows(0)("SumAmnt02").ToString()) <> "" Then TInAmnt = TInAmnt + SalTbl.Rows(0)("SumAmnt02")
                            End If
                            SalTbl.Clear()
                            SalAdapt.Dispose()

                            ' Outgoing sales up to the end date are also valued at their current
                            ' ItmCost.
                            SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And FDATE <=  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy") & "' ", ConSal)
                            SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            SalTbl = New DataTable("CSalcust")
                            SalAdapt.Fill(SalTbl)
                            If SalTbl.Rows.Count > 0 Then
                                If Trim(SalTbl.Rows(0)("SumQnt03").ToString()) <> "" Then TOutQnt = TOutQnt + SalTbl.Rows(0)("SumQnt03")
                                If Trim(SalTbl.Rows(0)("SumAmnt03").ToString()) <> "" Then TOutAmnt = TOutAmnt + SalTbl.Rows(0)("SumAmnt03")
                            End If
                            SalTbl.Clear()
                            SalAdapt.Dispose()
                            ' Because only the date is compared, a purchase dated on the end date
                            ' at 23:59 counts here. In mode 0 with an earlier end time, the same
                            ' purchase would be left out.
                            If (TOpnQnt + TInQnt - TOutQnt) <> 0 Then
                                TAvPrice = (TOpnAddedValue + TInAmnt - TOutAmnt) / (TOpnQnt + TInQnt - TOutQnt)
                            ElseIf (TOpnQnt + TInQnt - TOutQnt) = 0 Then
                                ' A zero net quantity at the end date writes ItmCPrice as
                                ' CostLstPr.
                                TAvPrice = TOpnAvPrice
                            End If

                            PurRepTbl.Clear()
                            PurRepAdapt.Dispose()

                            ' CostLstPr is the only Itms column written at this step. ItmCOST is
                            ' not touched in modes 2 and 3.
                            Itmcommand = New OleDbCommand("Update Itms" & Brn_NO & " set CostLstPr = ? Where ItmNo = ? ", ConWhs)
                            Itmcommand.Parameters.AddWithValue("@CostLstPr", TAvPrice)
                            Itmcommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                            Itmcommand.ExecuteNonQuery()
                            Itmcommand.Dispose()
                            ' The value is exposed through SingleItmCost before the optional
                            ' opening pass overwrites TAvPrice.
                            SingleItmCost = TAvPrice
                            ' This second pass reuses the opening quantity and opening value
                            ' already loaded for the item, and changes only the cut-off to
                            ' TStartDateCalc. The comparison is <=, so lines dated on the
                            ' start date count toward CostOpenPr as well as toward CostLstPr.
                            If ItmCalcCase = 3 Then   'Doing it another time For the opn Qnt

                                ' TOpnQnt and TOpnAddedValue are deliberately left as they
                                ' are, so both cut-offs start from the same opening figures.
                                TInQnt = 0
                                TInAmnt = 0
                                TOutQnt = 0
                                TOutAmnt = 0
                                TAvPrice = 0

                                ' For an item with no opening stock and no outgoing lines, take 10
                                ' units worth 1000 before the start date and 10 more worth 2000
                                ' after it. CostOpenPr is then 1000 / 10 = 100, while CostLstPr
                                ' was 3000 / 20 = 150.
                                PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy") & "' ", ConPur)
                                PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                PurTbl = New DataTable("Purcust")
                                PurAdapt.Fill(PurTbl)
                                If PurTbl.Rows.Count > 0 Then
                                    If Trim(PurTbl.Rows(0)("SumQnt").ToString()) <> "" Then TInQnt = PurTbl.Rows(0)("SumQnt")
                                    If Trim(PurTbl.Rows(0)("SumAmnt").ToString()) <> "" Then TInAmnt = PurTbl.Rows(0)("SumAmnt")
                                End If
                                PurTbl.Clear()
                                PurAdapt.Dispose()

                                ' Outgoing purchases are counted up to and including the start
                                ' date.
                                PurAdapt = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And  FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy") & "' ", ConPur)
                                PurAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                PurTbl = New DataTable("Purcust")
                                PurAdapt.Fill(PurTbl)
                                If PurTbl.Rows.Count > 0 Then
                                    If Trim(PurTbl.Rows(0)("SumQnt01").ToString()) <> "" Then TOutQnt = PurTbl.Rows(0)("SumQnt01")
                                    If Trim(PurTbl.Rows(0)("SumAmnt01").ToString()) <> "" Then TOutAmnt = PurTbl.Rows(0)("SumAmnt01")
                                End If
                                PurTbl.Clear()
                                PurAdapt.Dispose()
                                'CSP

                                SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 And FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy") & "' ", ConSal)
                                SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))

                                SalTbl = New DataTable("CSalcust")
                                SalAdapt.Fill(SalTbl)
                                If SalTbl.Rows.Count > 0 Then
                                    If Trim(SalTbl.Rows(0)("SumQnt02").ToString()) <> "" Then TInQnt = TInQnt + SalTbl.Rows(0)("SumQnt02")
                                    If Trim(SalTbl.Rows(0)("SumAmnt02").ToString()) <> "" Then TInAmnt = TInAmnt + SalTbl.Rows(0)("SumAmnt02")
                                End If
                                SalTbl.Clear()
                                SalAdapt.Dispose()

                                SalAdapt = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 And FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy") & "' ", ConSal)
                                SalAdapt.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                SalTbl = New DataTable("CSalcust")
                                SalAdapt.Fill(SalTbl)
                                If SalTbl.Rows.Count > 0 Then
                                    If Trim(SalTbl.Rows(0)("SumQnt03").ToString()) <> "" Then TOutQnt = TOutQnt + SalTbl.Rows(0)("SumQnt03")
                                    If Trim(SalTbl.Rows(0)("SumAmnt03").ToString()) <> "" Then TOutAmnt = TOutAmnt + SalTbl.Rows(0)("SumAmnt03")
                                End If
                                SalTbl.Clear()
                                SalAdapt.Dispose()
                                ' CostOpenPr uses the same formula and the same zero fallback as
                                ' CostLstPr, only over the shorter date range.
                                If (TOpnQnt + TInQnt - TOutQnt) <> 0 Then
                                    TAvPrice = (TOpnAddedValue + TInAmnt - TOutAmnt) / (TOpnQnt + TInQnt - TOutQnt)
                                ElseIf (TOpnQnt + TInQnt - TOutQnt) = 0 Then
                                    TAvPrice = TOpnAvPrice
                                End If

                                PurRepTbl.Clear()
                                PurRepAdapt.Dispose()

                                ' CostOpenPr is written after CostLstPr, through the same ConWhs
                                ' connection, and only in mode 3.
                                Itmcommand = New OleDbCommand("Update Itms" & Brn_NO & " set CostOpenPr = ? Where ItmNo = ? ", ConWhs)
                                Itmcommand.Parameters.AddWithValue("@CostOpenPr", TAvPrice)
                                Itmcommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(Z).ToString()))
                                Itmcommand.ExecuteNonQuery()
                                Itmcommand.Dispose()
                            End If
                        End If
                        If CPRG1 IsNot Nothing Then
                            CPRG1.Value += 1
                        End If
                    Next
                End If
            End If
        End If
        ' These Close calls are the only place the connections are released, and they run only
        ' when the function completes normally.
        ConItm.Close()
        ' The function assigns no return value, so callers receive Nothing. Its results exist only
        ' in the updated rows and in SingleItmCost.
        ConWhs.Close()
        ConPur.Close()
        ConSal.Close()
        ' The bar stays visible while items are processed and is hidden here whatever mode
        ' ran.
        If CPRG1 IsNot Nothing Then
            ' If any query raised an exception earlier, this line is never reached and the bar
            ' stays visible.
            CPRG1.Visible = False
        End If
    End Function

End Module
