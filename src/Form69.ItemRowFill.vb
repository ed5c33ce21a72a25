' Two lookups fill the current row of the DGV1 grid from one record of the branch item table
' `itms<Brn_NO>`: Itm_No01 searches by item number and ItmName_info01 by first name. Both follow
' the same path: skip blank input, query with one positional parameter, and use only the first row
' in Dnum order. On a hit they copy names, unit, factor, price, discount and VAT fields into fixed
' cell indexes, then call CurrCharge on that row. On a miss they save the grid position in
' QS_ROWNO/QS_COLNO, open Form45 with the typed text and the MDI parent disabled, and call
' PrepEmptyRpw. Any exception goes to ERROR_CODE instead of reaching the caller.
Imports System.Data.OleDb
Partial Class Form69
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the item number typed into the current grid row and fills that row. No value is
    ''' returned; the result is the state of DGV1, C1 and the shared search variables.
    ''' </summary>
    Public Function Itm_No01(ByVal accno As String)
        Try
            ' Blank or all-space input (and Nothing, which Trim turns into "") leaves before any
            ' connection or grid access, so an empty cell never opens the search form.
            If Trim(accno) = "" Then
                Exit Function
            End If
            Dim cn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            cn = New OleDbConnection(SqlProviderStr)
            ' The table name is built from Brn_NO, so each branch reads its own item table. Only
            ' the item number goes through the ? parameter. OleDb binds parameters by position, so
            ' the "?" name is not used. With duplicate Itmno rows, ORDER BY Dnum makes the lowest
            ' Dnum the one that is copied.
            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("?", accno)
            dt = New DataTable("CustTbl")
            ' Fill opens the closed connection itself and closes it again when done.
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                ' The row and column are stored in shared variables before Form45 opens, so the
                ' grid position survives while focus is on the other form.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' 6901 marks this search as started from the item-number lookup; ItmName_info01
                ' sets 6904 for its own search.
                form6list = 6901
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                ' The MDI parent is disabled while Form45 is shown modelessly, so the user has to
                ' deal with the search before returning to the grid.
                MDIParent1.Enabled = False
                Form45.Show()
                ' On a miss the current row is passed to PrepEmptyRpw after the search form is
                ' shown. The query results are not used.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Each text field is trimmed, and a blank value writes "" to its cell and also
                ' clears C1.Text. A field that exists but is blank therefore leaves both the cell
                ' and C1 empty.
                If Trim(dt.Rows(0)("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(dt.Rows(0)("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If

                If Trim(dt.Rows(0)("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0)("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(dt.Rows(0)("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0)("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0)("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0)("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0)("ItmUnitF1").ToString) <> "" Then
                    ' The unit factor is stored as a formatted string. For example, 2.5 with
                    ' DECIMAL_NO = 2 becomes "2.50", and a blank factor becomes "0.00".
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Cells 6, 16, 17 and 18 are set to 1 on every hit, whatever the item holds. With
                ' DECIMAL_NO = 2 each shows "1.00".
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)
                ' The price is read only when LOC_TYPE is "4"; otherwise cell 7 keeps its previous
                ' value. The column name is built from the settings. With WrHouse_NO "3" the
                ' column read is "Sal0Price43", and if that column is missing the row indexer
                ' throws and the Catch handles it.
                If LOC_TYPE = "4" Then
                    If Trim(dt.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If
                End If

                ' A blank PDisc writes a formatted 0, such as "0.00", and clears C1.
                If Trim(dt.Rows(0)("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0)("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' ChkRVat text is converted to Boolean for the compare. A blank value counts as no
                ' VAT; a non-boolean value raises a cast error, which the Catch below handles.
                If Trim(dt.Rows(0)("ChkRVat").ToString) <> "" AndAlso Trim(dt.Rows(0)("ChkRVat").ToString) = True Then
                    ' When VAT applies, cells 31 and 34–37 get the VAT percentage, account number,
                    ' account name, VAT number and VAT name. A blank percentage writes the number
                    ' 0 without formatting.
                    If Trim(dt.Rows(0)("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dt.Rows(0)("VatRPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(dt.Rows(0)("VatRAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dt.Rows(0)("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(dt.Rows(0)("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dt.Rows(0)("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(dt.Rows(0)("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dt.Rows(0)("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(dt.Rows(0)("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dt.Rows(0)("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' In the non-VAT branch the VAT percentage is formatted 0 and the four VAT
                    ' text cells are emptied. This keeps values from an item picked earlier in the
                    ' same row from staying behind.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    C1.Text = ""
                End If

                ' CurrCharge runs only after every cell above is filled, so it sees this item's
                ' factor, price, discount and VAT values for the row.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' These cleanup calls are reached only when no exception occurred earlier in the Try
            ' block.
            dt.Clear()
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            ' The stack trace is built with file information so it can carry source positions.
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Does the same as Itm_No01, but searches by the first item name and fills the item number
    ''' into cell 1 instead of the name into cell 2.
    ''' </summary>
    Public Function ItmName_info01(ByVal ItmName As String)
        Try
            ' As in Itm_No01, blank names exit before any query is run.
            If Trim(ItmName) = "" Then
                Exit Function
            End If
            Dim cn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            cn = New OleDbConnection(SqlProviderStr)
            ' An exact match on ItmName1 is required, and with several items of the same name the
            ' one with the lowest Dnum is used.
            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("?", ItmName)
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' When StockSearchType is 1 no search form opens on a miss. The grid position is
                ' still saved, C1 is still hidden and the row is still passed to PrepEmptyRpw.
                If StockSearchType = 1 Then
                Else
                    ' 6904 distinguishes a name search from the item-number search's 6901 in the
                    ' shared form6list value.
                    form6list = 6904
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Cell 2, which holds the name that was searched for, is not written here; only
                ' the item number and the other fields are copied.
                If Trim(dt.Rows(0)("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(dt.Rows(0)("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0)("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0)("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(dt.Rows(0)("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0)("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0)("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0)("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0)("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)
                ' The same LOC_TYPE "4" rule and warehouse-suffixed price column as in Itm_No01
                ' apply, so cell 7 stays unchanged for other location types.
                If LOC_TYPE = "4" Then
                    If Trim(dt.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If
                End If

                If Trim(dt.Rows(0)("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0)("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' The same Boolean conversion as in Itm_No01 applies, so a blank ChkRVat counts as
                ' no VAT.
                If Trim(dt.Rows(0)("ChkRVat").ToString) <> "" AndAlso Trim(dt.Rows(0)("ChkRVat").ToString) = True Then
                    ' This VAT block matches the one in Itm_No01 field for field, so a change to
                    ' one should normally be mirrored in the other.
                    If Trim(dt.Rows(0)("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dt.Rows(0)("VatRPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(dt.Rows(0)("VatRAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dt.Rows(0)("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(dt.Rows(0)("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dt.Rows(0)("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(dt.Rows(0)("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dt.Rows(0)("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(dt.Rows(0)("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dt.Rows(0)("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    C1.Text = ""
                End If

                ' As in Itm_No01, CurrCharge is called last so it works from the completed row.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            dt.Clear()
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            ' Errors are reported the same way as in Itm_No01, and GetCurrentMethod supplies this
            ' method's own name.
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
