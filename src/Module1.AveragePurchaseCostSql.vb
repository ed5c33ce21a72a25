Imports System.Data.OleDb
Partial Module Module1

    ''' <summary>
    ''' Recalculates weighted average cost for the items of branch Brn_NO. ItmCalcCase picks the
    ''' mode. Mode 0 reads item numbers from IDgv and writes Itms.ItmCOST as of TEndDateCalc and
    ''' TTimeCalc. Mode 1 reads TIttmsGrop, rewrites ItmCOST on every purchase and sales line of
    ''' each item in date order, then sets Itms.ItmCOST from all rows with no date limit. Mode 2
    ''' sets Itms.CostLstPr as of TEndDateCalc. Mode 3 does what mode 2 does and also sets
    ''' Itms.CostOpenPr as of TStartDateCalc. Any other value only opens and closes the connection.
    ''' No value is assigned to the function result; modes 2 and 3 leave a cost in SingleItmCost. In
    ''' modes 1 to 3, TIttmsGrop must not be Nothing, since its Count is read first.
    ''' </summary>
    Public Function CalcItmCost_AvPurSql(ByRef ItmCalcCase As Byte, ByVal IDgv As DataGridView, _
                                         ByVal TEndDateCalc As Date, _
                                         ByVal TTimeCalc As Date, _
                                         ByVal TIttmsGrop As List(Of String), _
                                         ByRef CPRG1 As ProgressBar, _
                                         ByVal ItmRepFullPath As String, _
                                         ByVal WhsRepFullPath As String, _
                                         ByVal TStartDateCalc As Date)
        ' It is cleared first so that modes 0 and 1, or a list with no ItmType 0 item, leave 0
        ' here rather than a cost from an earlier call.
        SingleItmCost = 0
        Dim Adp, Adp2, Adp3, Adp4, Adp5, Adp6, Adp7 As OleDbDataAdapter
        Dim SqlCon As OleDbConnection
        Dim Da, Da1, Da2, Ds, Ds1, Ds2 As OleDbCommand
        ' The branch's warehouse list is read once per call, before any item is touched. It alone
        ' decides which opening-quantity columns every later Whs query adds up, so the same column
        ' expression serves every item in every mode that reads Whs.
        Dim LstWhsInBrn As List(Of String) = GetAllWhsInBranch(Brn_NO, False)
        ' OpnQnt is left without a starting value on purpose. The Trim(OpnQnt) = "" test in the
        ' loops uses that emptiness to tell the first warehouse from the rest, and giving it
        ' initial text would put that text in front of the first column name.
        Dim OpnQnt As String
        ' OpnQnt becomes a sum of per-warehouse opening quantity columns. Example: LOC_TYPE "2"
        ' with warehouses "1" and "3" gives "OpenQnt21 +  OpenQnt23". With LOC_TYPE "0" the prefix
        ' is OpenQnt4 instead.
        If LOC_TYPE <> "0" Then
            ' Warehouses are appended in the order the list returns them. The order changes only
            ' the text of the expression, not the summed quantity.
            For c101 = 0 To LstWhsInBrn.Count - 1
                ' Trim of Nothing gives "", so the first warehouse starts the expression with no
                ' leading plus.
                If Trim(OpnQnt) = "" Then
                    ' Only the warehouse number is trimmed; LOC_TYPE is inserted exactly as held,
                    ' between the fixed OpenQnt prefix and the warehouse number.
                    OpnQnt = "OpenQnt" & LOC_TYPE & Trim(LstWhsInBrn(c101))
                Else
                    OpnQnt = OpnQnt + " +  OpenQnt" & LOC_TYPE & Trim(LstWhsInBrn(c101))
                End If
            Next
        ElseIf LOC_TYPE = "0" Then
            ' This loop mirrors the one above with the fixed digit 4 in place of LOC_TYPE.
            ' Warehouses "1" and "3" yield "OpenQnt41 +  OpenQnt43".
            For c102 = 0 To LstWhsInBrn.Count - 1
                If Trim(OpnQnt) = "" Then
                    OpnQnt = "OpenQnt4" & Trim(LstWhsInBrn(c102))
                Else
                    OpnQnt = OpnQnt + " +  OpenQnt4" & Trim(LstWhsInBrn(c102))
                End If
            Next
        End If
        ' These adapters, tables and the command are reassigned for almost every query below. The
        ' names are reused rather than kept per query, so each Fill result is read into the Double
        ' totals before the next New replaces the object.
        Dim CUSTSDT, CAPPSDT, CUSTSDT1 As OleDbDataAdapter
        Dim CUSTDS, CAPPDS, CUSTDS1 As DataTable
        Dim SqlCon1 As OleDbConnection
        Dim MacSql As OleDbCommand
        Dim CUSTSDT7, CAPPSDT7 As OleDbDataAdapter
        Dim CUSTDS7, CAPPDS7 As DataTable
        ' ItmOpnQ and ItmOpnV carry the opening quantity and value into the average. ItmQ1 and
        ' ItmV1 gather InOutCase 0 quantity and value from both invoice tables, and ItmQ2 and
        ' ItmV2 gather InOutCase 1. The result is (ItmOpnV + ItmV1 - ItmV2) / (ItmOpnQ + ItmQ1 -
        ' ItmQ2).
        Dim ItmOpnQ, ItmOpnV As Double
        Dim ItmQ1, ItmV1 As Double
        Dim ItmQ2, ItmV2 As Double
        Dim ItmQ3, ItmV3 As Double
        Dim ItmAvrgCost As Double
        ' ItmTakcase receives the item's ItmType. In every mode, only an item whose type reads as
        ' 0 goes through the cost queries.
        Dim ItmTakcase As Byte
        Dim ItmQ4, ItmV4 As Double
        ' MyCost is the fallback used when the net quantity is exactly 0. Modes 1 to 3 load it
        ' from the item's ItmCPrice for each item.
        Dim MyCost As Double
        SqlCon1 = New OleDbConnection
        ' Both branches build the connection from the same SqlProviderStr, so the mode makes no
        ' difference to where the queries go.
        If ItmCalcCase = 2 Or ItmCalcCase = 3 Then
            SqlCon1 = New OleDbConnection(SqlProviderStr)
        Else
            SqlCon1 = New OleDbConnection(SqlProviderStr)
        End If
        ' One connection serves every query and update in the call. The updates run one at a time
        ' with no transaction, so a failure part-way leaves the rows already written changed.
        SqlCon1.Open()
        CUSTSDT = New OleDbDataAdapter()
        CUSTDS = New DataTable
        If ItmCalcCase = 2 Or ItmCalcCase = 3 Then
        Else
        End If
        CAPPSDT = New OleDbDataAdapter()
        CAPPDS = New DataTable
        Ds = New OleDbCommand
        CUSTSDT1 = New OleDbDataAdapter()
        CUSTDS1 = New DataTable
        CAPPSDT7 = New OleDbDataAdapter()
        ' All adapters and tables are created before the mode switch. Modes 2 and 3 call
        ' CAPPDS7.Clear and CUSTSDT7.Dispose for every item although only mode 1 fills them.
        ' Because the objects exist from here, those calls never meet Nothing, and a component's
        ' Dispose may be called again without raising.
        CAPPDS7 = New DataTable
        MacSql = New OleDbCommand
        CUSTSDT7 = New OleDbDataAdapter()
        CUSTDS7 = New DataTable
        ' These starting values matter mainly in mode 0. That mode resets most of them per grid
        ' row but never reloads MyCost, while modes 1 to 3 reset every one of them per item.
        ItmOpnQ = 0
        MyCost = 0
        ItmOpnV = 0
        ItmQ3 = 0
        ItmV3 = 0
        ItmQ4 = 0
        ItmV4 = 0
        ItmAvrgCost = 0
        ItmTakcase = 0
        ItmQ1 = 0
        ItmV1 = 0
        ItmQ2 = 0
        ItmV2 = 0
        ' The modes are tested in the order 0, then 1, then 2 or 3. ItmCalcCase is passed ByRef,
        ' but this function only reads it and never assigns it, so the caller's variable is
        ' unchanged.
        If ItmCalcCase = 0 Then
            ' With IDgv Nothing, mode 0 writes nothing. The connection is opened and closed and
            ' the progress bar hidden, and no item cost changes.
            If Not IDgv Is Nothing Then
                ' RowCount counts every row of the grid, so a blank row such as a new-row
                ' placeholder is reached too; the cell 1 test below drops it. The grid is only
                ' read here, never written back.
                For I = 0 To IDgv.RowCount - 1
                    ' OrElse short-circuits, so ToString is reached only when the cell holds a
                    ' value. Rows with no item number are skipped.
                    If Not (IDgv.Rows(I).Cells(1).Value IsNot Nothing AndAlso IDgv.Rows(I).Cells(1).Value IsNot DBNull.Value) OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(1).Value.ToString) Then
                        Continue For
                    End If
                    ' A row is recalculated only when cells 7 and 6 both hold a non-empty value.
                    ' Otherwise it is passed over and its item is not updated.
                    If Not (IDgv.Rows(I).Cells(7).Value IsNot Nothing AndAlso IDgv.Rows(I).Cells(7).Value IsNot DBNull.Value) OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(7).Value.ToString) Then
                    Else
                        ' Cell 6 is tested only after cell 7 passes. Neither cell's content is
                        ' used beyond this emptiness test, so any non-empty text lets the row
                        ' through.
                        If Not (IDgv.Rows(I).Cells(6).Value IsNot Nothing AndAlso IDgv.Rows(I).Cells(6).Value IsNot DBNull.Value) OrElse String.IsNullOrEmpty(IDgv.Rows(I).Cells(6).Value.ToString) Then
                        Else
                            ' These are reset per row because the same variables serve every item.
                            ' ItmAvrgCost in particular must start at 0, since it is written even
                            ' when the calculation is skipped.
                            ItmOpnQ = 0
                            ItmOpnV = 0
                            ItmQ3 = 0
                            ItmV3 = 0
                            ItmAvrgCost = 0
                            ItmQ1 = 0
                            ItmV1 = 0
                            ItmQ2 = 0
                            ItmV2 = 0
                            ItmAvrgCost = 0
                            ItmTakcase = 0
                            ' Table names carry Brn_NO and are concatenated, because a table name
                            ' cannot be a parameter; the item number goes through the ?
                            ' placeholder. OleDb binds ? by position, so the "@ItmNo" name plays
                            ' no part in matching, and parameters must be added in placeholder
                            ' order.
                            CUSTSDT1 = New OleDbDataAdapter("Select ItmCPrice,ItmType from Itms" & Brn_NO & " Where ItmNo = ? ", SqlCon1)
                            ' The item number is trimmed each time it is bound, so a cell holding
                            ' " A1 " looks up ItmNo "A1" in this query and in every query and the
                            ' update for the row.
                            CUSTSDT1.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                            CUSTDS1 = New DataTable("Itmcust")
                            ' SqlCon1 is already open, and Fill leaves an open connection open, so
                            ' every query of the call runs on this one connection without
                            ' reopening it.
                            CUSTSDT1.Fill(CUSTDS1)
                            ' If no Itms row matches, ItmTakcase stays 0 and the item is still
                            ' costed from the invoice tables and written. If ItmNo matches several
                            ' rows, only the first row returned is read.
                            If CUSTDS1.Rows.Count > 0 Then
                                If Trim(CUSTDS1.Rows(0).Item("ItmCPrice").ToString) <> "" Then
                                    ItmOpnV = CUSTDS1.Rows(0).Item("ItmCPrice") * ItmOpnQ
                                End If
                                If Trim(CUSTDS1.Rows(0).Item("ItmType").ToString) <> "" Then
                                    ' Val parses leading digits and gives 0 for text that does not
                                    ' start with a number, so such an ItmType counts as type 0.
                                    ' The Double is then narrowed to Byte, which rounds and raises
                                    ' OverflowException outside 0 to 255. For example, "2" gives 2
                                    ' and "x" gives 0.
                                    ItmTakcase = Val(CUSTDS1.Rows(0).Item("ItmType"))
                                End If
                            End If
                            ' Clear empties the lookup table and Dispose releases its adapter;
                            ' both are replaced for the next row, so nothing from this lookup
                            ' carries over to another item.
                            CUSTDS1.Clear()
                            CUSTSDT1.Dispose()
                            If ItmTakcase = 0 Then
                                ' The column list in OpnQnt is spliced into the SQL text. Every
                                ' warehouse of the branch therefore needs a matching OpenQnt
                                ' column in the Whs table for this branch.
                                CUSTSDT = New OleDbDataAdapter("Select (ISNull(" & Trim(OpnQnt) & " , 0)) as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                                CUSTDS = New DataTable("Whscust")
                                CUSTSDT.Fill(CUSTDS)
                                ' A missing Whs row leaves ItmOpnQ at 0. ISNULL wraps the whole
                                ' column sum, so a NULL in any one warehouse column makes the
                                ' total 0, not just that warehouse's share.
                                If CUSTDS.Rows.Count > 0 Then
                                    If Trim(CUSTDS.Rows(0).Item("Opnqnt").ToString) <> "" Then
                                        ItmOpnQ = CUSTDS.Rows(0).Item("Opnqnt")
                                    End If
                                    'Sum Purchase Ittms
                                End If
                                CUSTDS.Clear()
                                CUSTSDT.Dispose()
                                ' Mode 0 takes rows dated before the end date, plus rows on that
                                ' date whose FTime is at or before TTimeCalc. DateValue drops the
                                ' time, so FDATE is compared with midnight. The server must read
                                ' the text month-first. TTimeCalc is used only in this mode.
                                CUSTSDT = New OleDbDataAdapter("Select (ISNUll(Sum(Amount),0))  As SumAmnt , (ISNULL(Sum(Quan*ItmShad),0)) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
                     & " And ( FDATE <   '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "'  OR ( FDATE =  " & " '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "'  " & " And " & " FTime" & " <=  '" & DateTime.Parse(TTimeCalc).ToString("HH:mm:ss") & "')) " _
                     , SqlCon1)
                                ' This binds the statement's only ? placeholder; the end date and
                                ' TTimeCalc are already text inside the SQL.
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                                CAPPDS = New DataTable("Purcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt").ToString) <> "" Then
                                        ' ItmQ1 is assigned here, not added, so it starts from
                                        ' this purchase sum, and the InOutCase 0 sales sum is
                                        ' added to it afterwards. The quantity is Quan times each
                                        ' row's ItmShad, while Amount is summed as stored.
                                        ItmQ1 = CAPPDS.Rows(0).Item("SumQnt")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt").ToString) <> "" Then
                                        ItmV1 = CAPPDS.Rows(0).Item("SumAmnt")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                ' An aggregate with no GROUP BY always returns one row, and ISNULL
                                ' turns the sum over no rows into 0. The Rows.Count and empty-text
                                ' checks below are only a second guard.
                                CUSTSDT = New OleDbDataAdapter("Select (ISNUll(Sum(Amount),0))  As SumAmnt01 , (ISNULL(Sum(Quan*ItmShad),0)) As SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase = 1 " _
                     & "And ( FDATE <  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' OR ( FDATE =  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' And " & " FTime" & " <=  '" & DateTime.Parse(TTimeCalc).ToString("HH:mm:ss") & "'))" _
                     & " ", SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                                CAPPDS = New DataTable("Purcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt01").ToString) <> "" Then
                                        ' ItmQ2 and ItmV2 likewise start from the InOutCase 1
                                        ' purchase totals, and the InOutCase 1 sales query further
                                        ' down adds to them. Reordering these four queries would
                                        ' therefore overwrite totals instead of adding them.
                                        ItmQ2 = CAPPDS.Rows(0).Item("SumQnt01")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt01").ToString) <> "" Then
                                        ItmV2 = CAPPDS.Rows(0).Item("SumAmnt01")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                ' Sales rows are valued at their stored ItmCost times quantity, so
                                ' this sum depends on costs written earlier, for example by mode
                                ' 1.
                                CUSTSDT = New OleDbDataAdapter("Select (ISNUll(Sum(ItmCost*Quan*ItmShad),0))  As SumAmnt02 , (ISNULL(Sum(Quan*ItmShad),0)) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
                     & "And ( FDATE <  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' OR ( FDATE =  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' And " & " FTime" & " <=  '" & DateTime.Parse(TTimeCalc).ToString("HH:mm:ss") & "'))" _
                     & " ", SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                                CAPPDS = New DataTable("CSalcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt02").ToString) <> "" Then
                                        ItmQ1 = ItmQ1 + CAPPDS.Rows(0).Item("SumQnt02")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt02").ToString) <> "" Then
                                        ItmV1 = ItmV1 + CAPPDS.Rows(0).Item("SumAmnt02")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                CUSTSDT = New OleDbDataAdapter("Select (ISNUll(Sum(ItmCost*Quan*ItmShad),0))  As SumAmnt03 , (ISNULL(Sum(Quan*ItmShad),0)) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
                     & "And ( FDATE <  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' OR ( FDATE =  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' And " & " FTime" & " <=  '" & DateTime.Parse(TTimeCalc).ToString("HH:mm:ss") & "'))" _
                     & " ", SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                                CAPPDS = New DataTable("CSalcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt03").ToString) <> "" Then
                                        ItmQ2 = ItmQ2 + CAPPDS.Rows(0).Item("SumQnt03")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt03").ToString) <> "" Then
                                        ItmV2 = ItmV2 + CAPPDS.Rows(0).Item("SumAmnt03")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                ' Net quantity is the opening quantity plus the InOutCase 0 rows
                                ' of both tables, minus the InOutCase 1 rows of both tables. Value
                                ' is built the same way, but sales rows are valued at their stored
                                ' ItmCost rather than Amount. Example: opening 0, purchases 100
                                ' units for 1000, InOutCase 1 sales of 40 units at ItmCost 10
                                ' (value 400) gives (0 + 1000 - 400) / (0 + 100 - 40) = 600 / 60 =
                                ' 10. Only an exact zero falls back; a negative net quantity still
                                ' divides. The check matters because Double division by zero
                                ' yields Infinity or NaN instead of raising, and that value would
                                ' be written.
                                If (ItmOpnQ + ItmQ1 - ItmQ2) <> 0 Then
                                    ItmAvrgCost = (ItmOpnV + ItmV1 - ItmV2) / (ItmOpnQ + ItmQ1 - ItmQ2)
                                Else
                                    ' In this mode MyCost keeps the 0 set before the loop, so a
                                    ' zero net quantity gives a cost of 0.
                                    ItmAvrgCost = MyCost
                                End If
                            End If ' EndIf Itm Take Cact = 0
                            ' This update runs whatever ItmType is. For an item whose ItmType is
                            ' not 0 the average was never computed, so ItmAvrgCost is still 0 and
                            ' 0 is written.
                            If ItmCalcCase = 0 Then
                                ' The cost goes into the SQL as the text of a Double, while the
                                ' item number is bound as a parameter. Each grid row that passes
                                ' the checks gets its own UPDATE, executed at once, so an item
                                ' number that appears in two rows is simply computed and written a
                                ' second time.
                                Ds = New OleDbCommand("Update Itms" & Brn_NO & " set ItmCOST = " & ItmAvrgCost & " Where ItmNo = ? ", SqlCon1)
                                Ds.Parameters.AddWithValue("@ItmNo", Trim(IDgv.Rows(I).Cells(1).Value.ToString))
                                ' If no Itms row has this ItmNo, no row changes and no error is
                                ' raised.
                                Ds.ExecuteNonQuery()
                                Ds.Dispose()
                            End If
                        End If
                    End If
                Next
            End If
        ElseIf ItmCalcCase = 1 Then
            ' Maximum equals the item count and Value rises once per item, so the bar ends exactly
            ' full. CPRG1 is a WinForms control, so this must run on the thread that created it.
            If TIttmsGrop.Count > 0 Then
                If Not CPRG1 Is Nothing Then
                    CPRG1.Visible = True
                    CPRG1.Minimum = 0
                    ' Minimum and Maximum are set before Value, so 0 already lies inside the range
                    ' when it is assigned.
                    CPRG1.Maximum = TIttmsGrop.Count
                    CPRG1.Value = 0
                End If
                ' Items are handled one at a time, each fully before the next. An item listed
                ' twice is recalculated twice, and the second pass reads the sales-line costs that
                ' the first pass wrote.
                For I = 0 To TIttmsGrop.Count - 1
                    ItmOpnQ = 0
                    ItmOpnV = 0
                    ItmQ3 = 0
                    ItmV3 = 0
                    ItmAvrgCost = 0
                    ItmQ1 = 0
                    ItmV1 = 0
                    ItmQ2 = 0
                    ItmV2 = 0
                    ' MyCost is reloaded per item so that one item's ItmCPrice never serves as
                    ' another item's fallback.
                    MyCost = 0
                    ItmTakcase = 0
                    ' The item is bound as the trimmed ToString of the list entry. The list is
                    ' only read, never changed, and the same text is used for every query of this
                    ' item.
                    CUSTSDT1 = New OleDbDataAdapter("Select ItmCPrice,ItmType from Itms" & Brn_NO & " Where ItmNo = ? ", SqlCon1)
                    CUSTSDT1.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                    CUSTDS1 = New DataTable("Itmcust")
                    CUSTSDT1.Fill(CUSTDS1)
                    If CUSTDS1.Rows.Count > 0 Then
                        If Trim(CUSTDS1.Rows(0).Item("ItmCPrice").ToString) <> "" Then
                            ' When ItmCPrice is empty or NULL, MyCost stays 0, so a zero net
                            ' quantity gives a cost of 0. Example: with ItmCPrice 12, no opening
                            ' quantity and no earlier lines, the first purchase line finds all
                            ' sums 0 and gets 12.
                            MyCost = CUSTDS1.Rows(0).Item("ItmCPrice")
                            ItmOpnV = CUSTDS1.Rows(0).Item("ItmCPrice") * ItmOpnQ
                        End If
                        If Trim(CUSTDS1.Rows(0).Item("ItmType").ToString) <> "" Then
                            ' Here the column value is converted to Byte directly rather than
                            ' through Val. Text that is not a number raises InvalidCastException,
                            ' and a value outside 0 to 255 raises OverflowException.
                            ItmTakcase = CUSTDS1.Rows(0).Item("ItmType")
                        End If
                    End If
                    CUSTDS1.Clear()
                    CUSTSDT1.Dispose()
                    ' An ItmType other than 0 skips everything below, including the per-line
                    ' updates, so that item's purchase and sales lines keep their stored ItmCost.
                    If ItmTakcase = 0 Then
                        ' This is the same opening-quantity lookup as in mode 0. It is read once
                        ' per item and shared by every purchase and sales line priced below, and
                        ' by the final average.
                        CUSTSDT = New OleDbDataAdapter("Select ISNull(" & Trim(OpnQnt) & " , 0) as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CUSTDS = New DataTable("Whscust")
                        CUSTSDT.Fill(CUSTDS)
                        If CUSTDS.Rows.Count > 0 Then
                            If Trim(CUSTDS.Rows(0).Item("Opnqnt").ToString) <> "" Then
                                ItmOpnQ = CUSTDS.Rows(0).Item("Opnqnt")
                            End If
                            'Sum Purchase Ittms
                        End If
                        CUSTDS.Clear()
                        CUSTSDT.Dispose()
                        ' Purchase lines are priced before the sales pass below. The sales sums
                        ' they use carry the ItmCost values stored before this call, and the sales
                        ' lines are repriced only afterwards.
                        CUSTSDT7 = New OleDbDataAdapter("Select * from PurInv" & Brn_NO & " Where ItmNo = ? " _
            & "Order By" & " FDate" & " , " & "FTime " & ",  UDateA" & " , " & "UTimeA " & "ASC " _
            , SqlCon1)
                        CUSTSDT7.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS7 = New DataTable("CItmsPurcust")
                        CUSTSDT7.Fill(CAPPDS7)
                        ' An item with no purchase lines skips straight to its sales lines, and
                        ' its final average is still computed.
                        If CAPPDS7.Rows.Count > 0 Then
                            ' Each purchase line costs four aggregate queries and one UPDATE, so
                            ' the work for an item grows with its number of lines.
                            For I7 = 0 To CAPPDS7.Rows.Count - 1
                                ' The sums are reset for each line because every line has its own
                                ' cutoff. ItmOpnQ and ItmOpnV stay as read for the item.
                                ItmQ1 = 0
                                ItmV1 = 0
                                ItmQ2 = 0
                                ItmV2 = 0
                                ItmAvrgCost = 0
                                ' The cutoff is strictly before this line's FDate and FTime. The
                                ' line itself, and every line sharing its exact date and time, is
                                ' left out, so those lines all get the same cost. UDateA and
                                ' UTimeA only set the loop order and never enter the sums.
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' or ( FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' And" & " FTime" & " <  '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "'  ))" _
             & " ", SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I)))
                                CAPPDS = New DataTable("Purcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt").ToString) <> "" Then
                                        ItmQ1 = CAPPDS.Rows(0).Item("SumQnt")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt").ToString) <> "" Then
                                        ItmV1 = CAPPDS.Rows(0).Item("SumAmnt")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And  ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' or (  FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' And" & " FTime" & " <  '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "' )) " _
             & " ", SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                                CAPPDS = New DataTable("Purcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt01").ToString) <> "" Then
                                        ItmQ2 = CAPPDS.Rows(0).Item("SumQnt01")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt01").ToString) <> "" Then
                                        ItmV2 = CAPPDS.Rows(0).Item("SumAmnt01")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' OR ( FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' And" & " FTime" & " < '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "' )) " _
             & " ", SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                                CAPPDS = New DataTable("CSalcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt02").ToString) <> "" Then
                                        ItmQ1 = ItmQ1 + CAPPDS.Rows(0).Item("SumQnt02")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt02").ToString) <> "" Then
                                        ItmV1 = ItmV1 + CAPPDS.Rows(0).Item("SumAmnt02")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' Or ( FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy") & "' And" & " FTime" & " <  '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "' )) " _
             , SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                                CAPPDS = New DataTable("CSalcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt03").ToString) <> "" Then
                                        ItmQ2 = ItmQ2 + CAPPDS.Rows(0).Item("SumQnt03")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt03").ToString) <> "" Then
                                        ItmV2 = ItmV2 + CAPPDS.Rows(0).Item("SumAmnt03")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                ' Example: opening 0, earlier InOutCase 0 purchases of 50 units
                                ' for 600, and earlier InOutCase 1 sales of 20 units at a stored
                                ' ItmCost of 11 (value 220). The cost is (600 - 220) / (50 - 20) =
                                ' 380 / 30, about 12.67, and that becomes this line's ItmCOST.
                                If (ItmOpnQ + ItmQ1 - ItmQ2) <> 0 Then
                                    ItmAvrgCost = (ItmOpnV + ItmV1 - ItmV2) / (ItmOpnQ + ItmQ1 - ItmQ2)
                                ElseIf (ItmOpnQ + ItmQ1 - ItmQ2) = 0 Then
                                    ItmAvrgCost = MyCost
                                End If
                                ' The line is located by its DNum alone, taken from the loaded row
                                ' and placed unquoted in the SQL. The item number is not part of
                                ' this WHERE clause, so every PurInv row carrying that DNum
                                ' receives the cost.
                                MacSql = New OleDbCommand("Update PurInv" & Brn_NO & " set ItmCOST = (" & ItmAvrgCost & ") Where DNum = " & CAPPDS7.Rows(I7).Item("DNum") & " ", SqlCon1)
                                ' The update runs before the next line is priced. The purchase
                                ' sums use Amount rather than ItmCost, so the costs written in
                                ' this loop do not feed back into later purchase lines.
                                MacSql.ExecuteNonQuery()
                                MacSql.Dispose()
                            Next
                        End If
                        ' CUSTSDT7 and CAPPDS7 are reused for the sales lines. They are cleared
                        ' and disposed here before being replaced by a fresh adapter and table.
                        CAPPDS7.Clear()
                        CUSTSDT7.Dispose()
                        CUSTSDT7 = New OleDbDataAdapter("Select * from SalInv" & Brn_NO & " Where ItmNo = ? " _
            & "Order By" & " FDate" & " , " & "FTime " & "," & " UDateA" & " , " & "UTimeA " & "ASC " _
            , SqlCon1)
                        CUSTSDT7.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS7 = New DataTable("CItmsPurcust")
                        CUSTSDT7.Fill(CAPPDS7)
                        ' An item with no sales lines goes straight to the final undated average
                        ' below.
                        If CAPPDS7.Rows.Count > 0 Then
                            ' Sales lines are walked in ascending FDate, FTime, UDateA, UTimeA
                            ' order, and each one is updated before the next is priced. A later
                            ' sales line's sum of ItmCost*Quan*ItmShad therefore already uses the
                            ' costs written earlier in this loop. Changing the ORDER BY or
                            ' deferring the updates would change every later cost.
                            For I7 = 0 To CAPPDS7.Rows.Count - 1
                                ItmQ1 = 0
                                ItmV1 = 0
                                ItmQ2 = 0
                                ItmV2 = 0
                                ItmAvrgCost = 0
                                ' Sales lines use the same strict cutoff as purchase lines. A cost
                                ' written earlier in this loop therefore reaches only lines at a
                                ' strictly later date and time. Sales lines sharing one FDate and
                                ' FTime all read the same sums and get the same cost, because none
                                ' of their own updates falls before the cutoff.
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' " _
             & " OR ( FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy") & "' And " _
             & " FTime" & " <  '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "' )) " _
             , SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                                CAPPDS = New DataTable("Purcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt").ToString) <> "" Then
                                        ItmQ1 = CAPPDS.Rows(0).Item("SumQnt")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt").ToString) <> "" Then
                                        ItmV1 = CAPPDS.Rows(0).Item("SumAmnt")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "'" _
             & " Or ( FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy") & "' And " _
             & " FTime" & " <  '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "' ))  " _
             , SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                                CAPPDS = New DataTable("Purcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt01").ToString) <> "" Then
                                        ItmQ2 = CAPPDS.Rows(0).Item("SumQnt01")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt01").ToString) <> "" Then
                                        ItmV2 = CAPPDS.Rows(0).Item("SumAmnt01")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "'" _
             & " Or ( FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy") & "' And " _
             & " FTime" & " <  '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "' )) " _
             , SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                                CAPPDS = New DataTable("CSalcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt02").ToString) <> "" Then
                                        ItmQ1 = ItmQ1 + CAPPDS.Rows(0).Item("SumQnt02")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt02").ToString) <> "" Then
                                        ItmV1 = ItmV1 + CAPPDS.Rows(0).Item("SumAmnt02")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                ' Both date formats in this condition give the same midnight
                                ' value, since DateValue has already cleared the time.
                                CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And ( FDATE <  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy") & "' Or ( FDATE =  '" & Format(DateValue(CAPPDS7.Rows(I7).Item("FDate")), "MM/dd/yyyy HH:mm:ss") & "' And " _
             & " FTime <  '" & DateTime.Parse(CAPPDS7.Rows(I7).Item("FTime")).ToString("HH:mm:ss") & "' )) " _
             , SqlCon1)
                                CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                                CAPPDS = New DataTable("CSalcust")
                                CUSTSDT.Fill(CAPPDS)
                                If CAPPDS.Rows.Count > 0 Then
                                    If Trim(CAPPDS.Rows(0).Item("SumQnt03").ToString) <> "" Then
                                        ItmQ2 = ItmQ2 + CAPPDS.Rows(0).Item("SumQnt03")
                                    End If
                                    If Trim(CAPPDS.Rows(0).Item("SumAmnt03").ToString) <> "" Then
                                        ItmV2 = ItmV2 + CAPPDS.Rows(0).Item("SumAmnt03")
                                    End If
                                End If
                                CAPPDS.Clear()
                                CUSTSDT.Dispose()
                                ' Example: once a sales line of 10 units with ItmShad 1 has been
                                ' written at cost 12, a later InOutCase 1 sales line finds 10 × 12
                                ' = 120 for it in SumAmnt03 and subtracts that value from the
                                ' total.
                                If (ItmOpnQ + ItmQ1 - ItmQ2) <> 0 Then
                                    ItmAvrgCost = (ItmOpnV + ItmV1 - ItmV2) / (ItmOpnQ + ItmQ1 - ItmQ2)
                                ElseIf (ItmOpnQ + ItmQ1 - ItmQ2) = 0 Then
                                    ItmAvrgCost = MyCost
                                End If
                                ' As with purchases, the row is chosen by DNum alone, so any
                                ' SalInv row with that DNum takes this cost.
                                MacSql = New OleDbCommand("Update SalInv" & Brn_NO & " Set ItmCOST = (" & ItmAvrgCost & ") Where DNum = " & CAPPDS7.Rows(I7).Item("DNum") & " ", SqlCon1)
                                MacSql.ExecuteNonQuery()
                                MacSql.Dispose()
                            Next
                        End If
                        ' This final pass has no date limit: every purchase and sales row of the
                        ' item feeds the average written to Itms.ItmCOST at the end of the loop
                        ' body. TEndDateCalc plays no part in mode 1.
                        ItmQ1 = 0
                        ItmV1 = 0
                        ItmQ2 = 0
                        ItmV2 = 0
                        ItmAvrgCost = 0
                        ' Without a date condition these totals include every line of the item.
                        ' The sales value now uses the ItmCost values written by the loop just
                        ' above, not the ones stored before the call.
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt05 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt05 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 ", SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("Purcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt05").ToString) <> "" Then
                                ItmQ1 = CAPPDS.Rows(0).Item("SumQnt05")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt05").ToString) <> "" Then
                                ItmV1 = CAPPDS.Rows(0).Item("SumAmnt05")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt06 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt06 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 ", SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("Purcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt06").ToString) <> "" Then
                                ItmQ2 = CAPPDS.Rows(0).Item("SumQnt06")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt06").ToString) <> "" Then
                                ItmV2 = CAPPDS.Rows(0).Item("SumAmnt06")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt07 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt07 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 ", SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("CSalcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt07").ToString) <> "" Then
                                ItmQ1 = ItmQ1 + CAPPDS.Rows(0).Item("SumQnt07")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt07").ToString) <> "" Then
                                ItmV1 = ItmV1 + CAPPDS.Rows(0).Item("SumAmnt07")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt08 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt08 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 ", SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("CSalcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt08").ToString) <> "" Then
                                ItmQ2 = ItmQ2 + CAPPDS.Rows(0).Item("SumQnt08")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt08").ToString) <> "" Then
                                ItmV2 = ItmV2 + CAPPDS.Rows(0).Item("SumAmnt08")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        ' Example: opening 0, all InOutCase 0 purchases of 100 units for 1200, and
                        ' all InOutCase 1 sales of 70 units whose rewritten costs total 840. The
                        ' average is (1200 - 840) / (100 - 70) = 360 / 30 = 12, which is written
                        ' to Itms.ItmCOST.
                        If (ItmOpnQ + ItmQ1 - ItmQ2) <> 0 Then
                            ItmAvrgCost = (ItmOpnV + ItmV1 - ItmV2) / (ItmOpnQ + ItmQ1 - ItmQ2)
                        ElseIf (ItmOpnQ + ItmQ1 - ItmQ2) = 0 Then
                            ItmAvrgCost = MyCost
                        End If
                        CAPPDS7.Clear()
                        CUSTSDT7.Dispose()
                    End If
                    ' As in mode 0, this runs for every item type, and an item with ItmType other
                    ' than 0 gets ItmCOST = 0.
                    Ds = New OleDbCommand("Update Itms" & Brn_NO & " set ItmCOST = " & ItmAvrgCost & " Where ItmNo = ? ", SqlCon1)
                    Ds.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                    Ds.ExecuteNonQuery()
                    Ds.Dispose()
                    If Not CPRG1 Is Nothing Then CPRG1.Value += 1
                Next
            End If
        ElseIf ItmCalcCase = 2 Or ItmCalcCase = 3 Then
            ' Modes 2 and 3 change no invoice line. They read the stored ItmCost of sales lines as
            ' it stands, so their results depend on what mode 1 or any other writer last left
            ' there.
            If TIttmsGrop.Count > 0 Then
                If Not CPRG1 Is Nothing Then
                    CPRG1.Visible = True
                    CPRG1.Minimum = 0
                    CPRG1.Maximum = TIttmsGrop.Count
                    CPRG1.Value = 0
                End If
                ' An item listed twice is written twice with the same result, since nothing these
                ' updates change is read again here.
                For I = 0 To TIttmsGrop.Count - 1
                    ItmOpnQ = 0
                    ItmOpnV = 0
                    ItmQ3 = 0
                    ItmV3 = 0
                    ItmAvrgCost = 0
                    ItmQ1 = 0
                    ItmV1 = 0
                    ItmQ2 = 0
                    ItmV2 = 0
                    MyCost = 0
                    ItmTakcase = 0
                    CUSTSDT1 = New OleDbDataAdapter("Select ItmCPrice,ItmType from Itms" & Brn_NO & " Where ItmNo = ? ", SqlCon1)
                    CUSTSDT1.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                    CUSTDS1 = New DataTable("Itmcust")
                    CUSTSDT1.Fill(CUSTDS1)
                    If CUSTDS1.Rows.Count > 0 Then
                        If Trim(CUSTDS1.Rows(0).Item("ItmCPrice").ToString) <> "" Then
                            ' ItmCPrice is again the zero-quantity fallback, used for CostLstPr
                            ' and, in mode 3, for CostOpenPr.
                            MyCost = CUSTDS1.Rows(0).Item("ItmCPrice")
                            ItmOpnV = CUSTDS1.Rows(0).Item("ItmCPrice") * ItmOpnQ
                        End If
                        If Trim(CUSTDS1.Rows(0).Item("ItmType").ToString) <> "" Then
                            ItmTakcase = CUSTDS1.Rows(0).Item("ItmType")
                        End If
                    End If
                    CUSTDS1.Clear()
                    CUSTSDT1.Dispose()
                    ' For ItmType other than 0, neither CostLstPr nor CostOpenPr is touched and
                    ' SingleItmCost keeps its previous value.
                    If ItmTakcase = 0 Then
                        CUSTSDT = New OleDbDataAdapter("Select ISNull(" & Trim(OpnQnt) & " , 0)as Opnqnt from Whs" & Brn_NO & " Where ItmNo = ? ", SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CUSTDS = New DataTable("Whscust")
                        CUSTSDT.Fill(CUSTDS)
                        If CUSTDS.Rows.Count > 0 Then
                            If Trim(CUSTDS.Rows(0).Item("Opnqnt").ToString) <> "" Then
                                ItmOpnQ = CUSTDS.Rows(0).Item("Opnqnt")
                            End If
                            'Sum Purchase Ittms
                        End If
                        CUSTDS.Clear()
                        CUSTSDT.Dispose()

                        ItmQ1 = 0
                        ItmV1 = 0
                        ItmQ2 = 0
                        ItmV2 = 0
                        ItmAvrgCost = 0

                        ' Modes 2 and 3 compare FDATE alone with midnight of the date and ignore
                        ' FTime. A row whose FDATE holds a time later that same day is left out;
                        ' the whole day counts only if FDATE has no time part.
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And FDATE <= '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("Purcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt").ToString) <> "" Then
                                ItmQ1 = CAPPDS.Rows(0).Item("SumQnt")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt").ToString) <> "" Then
                                ItmV1 = CAPPDS.Rows(0).Item("SumAmnt")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And  FDATE <=  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("Purcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt01").ToString) <> "" Then
                                ItmQ2 = CAPPDS.Rows(0).Item("SumQnt01")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt01").ToString) <> "" Then
                                ItmV2 = CAPPDS.Rows(0).Item("SumAmnt01")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And FDATE <=  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("CSalcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt02").ToString) <> "" Then
                                ItmQ1 = ItmQ1 + CAPPDS.Rows(0).Item("SumQnt02")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt02").ToString) <> "" Then
                                ItmV1 = ItmV1 + CAPPDS.Rows(0).Item("SumAmnt02")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And FDATE <=  '" & Format(DateValue(TEndDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                        CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        CAPPDS = New DataTable("CSalcust")
                        CUSTSDT.Fill(CAPPDS)
                        If CAPPDS.Rows.Count > 0 Then
                            If Trim(CAPPDS.Rows(0).Item("SumQnt03").ToString) <> "" Then
                                ItmQ2 = ItmQ2 + CAPPDS.Rows(0).Item("SumQnt03")
                            End If
                            If Trim(CAPPDS.Rows(0).Item("SumAmnt03").ToString) <> "" Then
                                ItmV2 = ItmV2 + CAPPDS.Rows(0).Item("SumAmnt03")
                            End If
                        End If
                        CAPPDS.Clear()
                        CUSTSDT.Dispose()
                        ' Example: opening 0, InOutCase 0 totals of 45 units worth 540 up to the
                        ' end date, and InOutCase 1 totals of 10 units worth 120. The average is
                        ' (540 - 120) / (45 - 10) = 420 / 35 = 12, which is written to CostLstPr.
                        If (ItmOpnQ + ItmQ1 - ItmQ2) <> 0 Then
                            ItmAvrgCost = (ItmOpnV + ItmV1 - ItmV2) / (ItmOpnQ + ItmQ1 - ItmQ2)
                        ElseIf (ItmOpnQ + ItmQ1 - ItmQ2) = 0 Then
                            ItmAvrgCost = MyCost
                        End If
                        ' These two calls act on the objects created before the mode switch; in
                        ' this mode they hold no rows and release nothing new.
                        CAPPDS7.Clear()
                        CUSTSDT7.Dispose()
                        ' Unlike modes 0 and 1, CostLstPr is written only for items with ItmType
                        ' 0; other items keep their stored value.
                        Ds = New OleDbCommand("Update Itms" & Brn_NO & " set CostLstPr = " & ItmAvrgCost & " Where ItmNo = ? ", SqlCon1)
                        Ds.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                        Ds.ExecuteNonQuery()
                        Ds.Dispose()
                        ' This is overwritten per item. After the loop it holds the cost of the
                        ' last listed item with ItmType 0, or 0 when there is none.
                        SingleItmCost = ItmAvrgCost
                        ' Mode 3 adds a second set of four sums for the start date. ItmOpnV and
                        ' MyCost are reused unchanged from the item lookup above.
                        If ItmCalcCase = 3 Then
                            ItmQ1 = 0
                            ItmV1 = 0
                            ItmQ2 = 0
                            ItmV2 = 0
                            ItmAvrgCost = 0

                            ' These are the same four sums as above, but bounded by
                            ' TStartDateCalc, which is included; the result goes to CostOpenPr.
                            ' ItmOpnQ is the value read from Whs above and is not recomputed for
                            ' the start date.
                            CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt , ISNULL(Sum(Quan*ItmShad),0) as SumQnt from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                            CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                            CAPPDS = New DataTable("Purcust")
                            CUSTSDT.Fill(CAPPDS)
                            If CAPPDS.Rows.Count > 0 Then
                                If Trim(CAPPDS.Rows(0).Item("SumQnt").ToString) <> "" Then
                                    ItmQ1 = CAPPDS.Rows(0).Item("SumQnt")
                                End If
                                If Trim(CAPPDS.Rows(0).Item("SumAmnt").ToString) <> "" Then
                                    ItmV1 = CAPPDS.Rows(0).Item("SumAmnt")
                                End If
                            End If
                            CAPPDS.Clear()
                            CUSTSDT.Dispose()
                            CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(Amount),0)  As SumAmnt01 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt01 from PurInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And  FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                            CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                            CAPPDS = New DataTable("Purcust")
                            CUSTSDT.Fill(CAPPDS)
                            If CAPPDS.Rows.Count > 0 Then
                                If Trim(CAPPDS.Rows(0).Item("SumQnt01").ToString) <> "" Then
                                    ItmQ2 = CAPPDS.Rows(0).Item("SumQnt01")
                                End If
                                If Trim(CAPPDS.Rows(0).Item("SumAmnt01").ToString) <> "" Then
                                    ItmV2 = CAPPDS.Rows(0).Item("SumAmnt01")
                                End If
                            End If
                            CAPPDS.Clear()
                            CUSTSDT.Dispose()
                            CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt02 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt02 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 0 " _
             & "And FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                            CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                            CAPPDS = New DataTable("CSalcust")
                            CUSTSDT.Fill(CAPPDS)
                            If CAPPDS.Rows.Count > 0 Then
                                If Trim(CAPPDS.Rows(0).Item("SumQnt02").ToString) <> "" Then
                                    ItmQ1 = ItmQ1 + CAPPDS.Rows(0).Item("SumQnt02")
                                End If
                                If Trim(CAPPDS.Rows(0).Item("SumAmnt02").ToString) <> "" Then
                                    ItmV1 = ItmV1 + CAPPDS.Rows(0).Item("SumAmnt02")
                                End If
                            End If
                            CAPPDS.Clear()
                            CUSTSDT.Dispose()
                            CUSTSDT = New OleDbDataAdapter("Select ISNUll(Sum(ItmCost*Quan*ItmShad),0)  As SumAmnt03 , ISNULL(Sum(Quan*ItmShad),0) as SumQnt03 from SalInv" & Brn_NO & " Where ItmNo = ? And InOutCase  = 1 " _
             & "And FDATE <=  '" & Format(DateValue(TStartDateCalc), "MM/dd/yyyy HH:mm:ss") & "' " _
             , SqlCon1)
                            CUSTSDT.SelectCommand.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                            CAPPDS = New DataTable("CSalcust")
                            CUSTSDT.Fill(CAPPDS)
                            If CAPPDS.Rows.Count > 0 Then
                                If Trim(CAPPDS.Rows(0).Item("SumQnt03").ToString) <> "" Then
                                    ItmQ2 = ItmQ2 + CAPPDS.Rows(0).Item("SumQnt03")
                                End If
                                If Trim(CAPPDS.Rows(0).Item("SumAmnt03").ToString) <> "" Then
                                    ItmV2 = ItmV2 + CAPPDS.Rows(0).Item("SumAmnt03")
                                End If
                            End If
                            CAPPDS.Clear()
                            CUSTSDT.Dispose()
                            ' If the start-date totals give a net quantity of exactly 0,
                            ' CostOpenPr receives the item's ItmCPrice, the same fallback as
                            ' CostLstPr.
                            If (ItmOpnQ + ItmQ1 - ItmQ2) <> 0 Then
                                ItmAvrgCost = (ItmOpnV + ItmV1 - ItmV2) / (ItmOpnQ + ItmQ1 - ItmQ2)
                            ElseIf (ItmOpnQ + ItmQ1 - ItmQ2) = 0 Then
                                ItmAvrgCost = MyCost
                            End If
                            CAPPDS7.Clear()
                            CUSTSDT7.Dispose()
                            ' Only CostOpenPr changes here. SingleItmCost keeps the end-date cost
                            ' set above, not this start-date one.
                            Ds = New OleDbCommand("Update Itms" & Brn_NO & " set CostOpenPr = " & ItmAvrgCost & " Where ItmNo = ? ", SqlCon1)
                            Ds.Parameters.AddWithValue("@ItmNo", Trim(TIttmsGrop(I).ToString))
                            Ds.ExecuteNonQuery()
                            Ds.Dispose()
                        End If
                    End If
                    ' The bar advance sits outside the ItmType test, so items skipped for their
                    ' type still move the bar.
                    If Not CPRG1 Is Nothing Then CPRG1.Value += 1
                Next
            End If
        End If
        ' No Try block surrounds the work. An exception from any Fill or ExecuteNonQuery
        ' propagates to the caller before this line, leaving SqlCon1 open, CPRG1 visible, and the
        ' rows updated so far changed.
        SqlCon1.Close()
        ' This runs in every mode, including mode 0 where the bar was never shown.
        If Not CPRG1 Is Nothing Then
            CPRG1.Visible = False
        End If
    End Function

End Module
