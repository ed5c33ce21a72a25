' Two lookups fill the current row of DGV1 from the branch's item table, whose name is "itms"
' followed by Brn_NO: Itm_No01 matches on Itmno and ItmName_info matches on ItmName1. Each runs a
' one-parameter OleDb query, takes the first row by ascending Dnum, copies fields into fixed cell
' indexes, then calls CurrCharge for that row. When nothing matches, each saves the current cell
' in QS_ROWNO and QS_COLNO, hides C1, sets form6list, can open Form45 with the typed text while
' MDIParent1 is disabled, and calls PrepEmptyRpw on the row. Both read DGV1.CurrentRow, so a grid
' with no current row ends in the shared ERROR_CODE handler.
Imports System.Data.OleDb
Imports System.Reflection


Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a return type, so it returns Object, and since nothing is assigned it
    ''' returns Nothing; callers act only through its effects on DGV1.
    ''' </summary>
    Public Function Itm_No01(ByVal accno As String)
        Try
            ' A blank or all-space number does nothing: no query runs and the row is left
            ' unchanged.
            If Trim(accno) = "" Then
            Else

                Dim BRCon As New OleDbConnection
                Dim BRCmd As New OleDbDataAdapter
                Dim BRDt As New DataTable
                BRCon = New OleDbConnection(SqlProviderStr)
                ' OleDb parameters are positional, so the "?" name is ignored and accno fills the
                ' single placeholder.
                BRCmd = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", BRCon)
                BRCmd.SelectCommand.Parameters.AddWithValue("?", accno)
                BRDt = New DataTable("CustTbl")
                BRCmd.Fill(BRDt)

                ' No match: control is handed to Form45 for a search.
                If BRDt.Rows.Count = 0 Then

                    ' The cell position is stored before Form45 takes over, so the row and column
                    ' can be found again later.
                    QS_ROWNO = DGV1.CurrentRow.Index
                    QS_COLNO = DGV1.CurrentCell.ColumnIndex

                    C1.Visible = False

                    ' ItmName_info sets 5404 at the same step, so the value tells which lookup
                    ' opened Form45.
                    form6list = 5401

                    Form45.searchTxt.Text = accno
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()

                    MDIParent1.Enabled = False
                    ' Show is not modal and returns at once, so PrepEmptyRpw runs straight away
                    ' rather than after the search closes.
                    Form45.Show()

                    PrepEmptyRpw(DGV1.CurrentRow.Index)

                Else

                    ' When several items share the number, only the first by Dnum is used. Each
                    ' empty field writes an empty cell and clears C1.Text.
                    If Trim(BRDt.Rows(0)("ItmName1").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(BRDt.Rows(0)("ItmName1").ToString)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                        C1.Text = ""
                    End If

                    If Trim(BRDt.Rows(0)("ItmName2").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(BRDt.Rows(0)("ItmName2").ToString)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                        C1.Text = ""
                    End If

                    If Trim(BRDt.Rows(0)("ItmUnitF1").ToString) <> "" Then
                        ' Formatted to DECIMAL_NO places, so 2.5 with DECIMAL_NO 2 becomes "2.50";
                        ' an empty field gives 0 formatted the same way.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(BRDt.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If

                    If Trim(BRDt.Rows(0)("ItmCost").ToString) <> "" Then
                        ' The cost is written as trimmed text without number formatting, unlike
                        ' cell 26.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = Trim(BRDt.Rows(0)("ItmCost").ToString)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = ""
                        C1.Text = ""
                    End If

                    ' This grid's cells 4 to 8 are quantity, price, amount, technician and notes,
                    ' as ItmName_info writes them: the quantity is set to 1 on every lookup and the
                    ' price is the item's sale price; the technician and notes are left as typed.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = FormatNumber(1, DECIMAL_NO)
                    If Trim(BRDt.Rows(0)("ItmSPrice1").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(BRDt.Rows(0)("ItmSPrice1").ToString)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                        C1.Text = ""
                    End If

                    ' Cells 16 to 18 are reset to 1 on every match, whatever they held before.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)


                    ' The price is overwritten with a per-warehouse column. For example, LOC_TYPE
                    ' "4" and WrHouse_NO "2" read Sal0Price42. If that column does not exist,
                    ' control goes to the handler.
                    If LOC_TYPE = "4" Then '_Retail Price
                        If Trim(BRDt.Rows(0)("Sal0Price" + LOC_TYPE + WrHouse_NO).ToString) <> "" Then
                            ' This replaces the ItmSPrice1 value in cell 5. An empty warehouse
                            ' price writes 0 even when ItmSPrice1 had a value.
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = FormatNumber(BRDt.Rows(0)("Sal0Price" + LOC_TYPE + WrHouse_NO), DECIMAL_NO)
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = FormatNumber(0, DECIMAL_NO)
                            C1.Text = ""
                        End If
                    End If

                    ' An empty or NULL flag counts as no VAT.
                    If Trim(BRDt.Rows(0)("ChkRVat").ToString) <> "" AndAlso CBool(Trim(BRDt.Rows(0)("ChkRVat").ToString)) = True Then

                        ' CBool accepts text such as "True" or "1". Text it cannot convert throws,
                        ' which skips the remaining cells and CurrCharge.
                        If Trim(BRDt.Rows(0)("VatRPer").ToString) <> "" Then
                            ' An empty percentage writes the integer 0 unformatted, while the
                            ' no-VAT path writes a formatted 0.
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(BRDt.Rows(0)("VatRPer"), DECIMAL_NO)
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                        End If

                        If Trim(BRDt.Rows(0)("VatRAccNo").ToString) <> "" Then
                            ' The account and VAT fields are copied as raw column values, without
                            ' trimming.
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = BRDt.Rows(0)("VatRAccNo")
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                        End If

                        If Trim(BRDt.Rows(0)("VatRAccName").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = BRDt.Rows(0)("VatRAccName")
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                        End If

                        If Trim(BRDt.Rows(0)("VatRNo").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = BRDt.Rows(0)("VatRNo")
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                        End If

                        If Trim(BRDt.Rows(0)("VatRName").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = BRDt.Rows(0)("VatRName")
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                        End If

                    Else
                        ' Without VAT only cell 31 is reset. Cells 34 to 37 keep whatever an
                        ' earlier lookup on this row put there.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If
                    ' CurrCharge runs only after a match and after every cell above is written, so
                    ' it sees the new values.
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                ' The table is cleared and the adapter and connection released on both the match
                ' and no-match paths.
                BRDt.Clear()
                BRCmd.Dispose()
                BRCon.Close()
            End If
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, Len(st1.ToString) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as Itm_No01, but by ItmName1, writing the item number in cell 1 and cells 3 to 5.
    ''' A blank name leaves the row unchanged.
    ''' </summary>
    Public Function ItmName_info(ByVal ItmName As String)
        Try
            If Trim(ItmName) = "" Then
                ' A blank name returns before any query or grid change.
                Exit Function
            Else

                Dim StrJoin As String = ""
                Dim BRCon As New OleDbConnection
                Dim BRCmd As New OleDbDataAdapter
                Dim BRDt As New DataTable
                BRCon = New OleDbConnection(SqlProviderStr)
                ' The name must equal ItmName1 exactly, as passed, to match.
                BRCmd = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? " & StrJoin & " ORDER BY Dnum ASC", BRCon)
                BRCmd.SelectCommand.Parameters.AddWithValue("?", ItmName)
                BRDt = New DataTable("CustTbl")
                BRCmd.Fill(BRDt)

                If BRDt.Rows.Count = 0 Then
                    QS_ROWNO = DGV1.CurrentRow.Index
                    QS_COLNO = DGV1.CurrentCell.ColumnIndex
                    C1.Visible = False

                    ' With StockSearchType 1, Form45 is not opened, but C1 is still hidden, the
                    ' position saved and the row prepared.
                    If StockSearchType = 1 Then '_User Defined
                    Else
                        form6list = 5404

                        Form45.searchTxt.Text = ItmName
                        Form45.searchTxt.Focus()
                        Form45.searchTxt.Select()

                        MDIParent1.Enabled = False
                        Form45.Show()
                    End If
                    ' This runs whether or not Form45 was shown.
                    PrepEmptyRpw(DGV1.CurrentRow.Index)
                Else
                    ' Cell 2 is not rewritten here, so the typed name stays. Cells 16 to 18, 26,
                    ' 31 and 34 to 38 are left untouched, unlike in Itm_No01.
                    If Trim(BRDt.Rows(0)("ItmNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(BRDt.Rows(0)("ItmNo").ToString)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                        C1.Text = ""
                    End If

                    If Trim(BRDt.Rows(0)("ItmName2").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(BRDt.Rows(0)("ItmName2").ToString)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                        C1.Text = ""
                    End If


                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = FormatNumber(1, DECIMAL_NO)

                    ' No per-warehouse price is applied here; cell 5 always takes ItmSPrice1.
                    If Trim(BRDt.Rows(0)("ItmSPrice1").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(BRDt.Rows(0)("ItmSPrice1").ToString)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                        C1.Text = ""
                    End If
                    ' CurrCharge runs after the number, name and price cells are set.
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                BRDt.Clear()
                BRCmd.Dispose()
                BRCon.Close()
            End If
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ' Reports in the same format as Itm_No01, with this method's name.
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, Len(st1.ToString) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
