' Looks up one item by its number in a branch-specific items table and, when found, writes that
' item's fields into a row of a POS line grid. The query's WHERE clause is narrowed by the form
' case, and the document type decides which cost and VAT columns are filled. The grid row is
' chosen or appended first. Every later write targets the currently selected row by fixed cell
' index, so the row selection must happen before any cell is set. After the row is filled,
' GCurrCharge is called on it. Shared globals SqlProviderStr, Brn_NO, DECIMAL_NO, LOC_TYPE and
' WrHouse_NO drive the connection, table name, number formatting and price column.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports MoveResizeControl
Imports WINAPP.Module008
Imports Zen.Barcode
Partial Module Module1

    ''' <summary>
    ''' No value is assigned to the function result, so callers get no return value. Tc1 may be
    ''' Nothing; when given, it is cleared whenever a copied field turns out blank, so a caller can
    ''' use an empty Tc1 as a sign that the item data was incomplete.
    ''' </summary>
    Function FillDgvWithItemNoPOS(ByVal accno As String, ByVal TDgv1 As DataGridView, ByVal Tc1 As TextBox, _
                                 ByVal FormCase As String, ByVal GDocType As String)


        ' A blank or all-space item number returns at once, before any connection is opened or the
        ' grid is touched.
        If Trim(accno) = "" Then Exit Function
        Dim ItmCndt1 As String = ""
        ' For these form cases the extra condition is appended to the WHERE clause, so only items
        ' whose ItmType is 0 can match.
        If FormCase = "7401" Or FormCase = "7501" Or FormCase = "7601" Or FormCase = "7701" Or FormCase = "7301" Or FormCase = "7901" Or FormCase = "1801" Then
            ItmCndt1 = " And ItmType = 0 " ' Stop Fire Item
        End If

        Dim G2Con As New OleDb.OleDbConnection   ' For select error in sql 
        Dim G2Da As New OleDb.OleDbDataAdapter ' For select error in sql 
        Dim G2DT As New DataTable

        G2Con = New OleDb.OleDbConnection(SqlProviderStr)

        ' The table name is built by appending Brn_NO to "itms", so each branch reads its own
        ' table. OleDb binds the ? placeholder by position, so the "@Itmno" name given below is
        ' only a label. Duplicate item numbers are sorted by Dnum, and only the first row is used.
        G2Da = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? " & ItmCndt1 & "  ORDER BY Dnum ASC", G2Con)
        G2Da.SelectCommand.Parameters.AddWithValue("@Itmno", accno)
        G2DT = New DataTable("CustTbl")
        G2Da.Fill(G2DT)

        ' With no match, only form case 1001 shows the unknown-item message. Every other form case
        ' leaves the grid unchanged and goes on to the cleanup at the end.
        If G2DT.Rows.Count = 0 Then '0 means sql has no row and 1 means sql has 1 row  
            If (FormCase = "1001") Then
                MsgBox("صنف غير معروف" & vbNewLine & "Unknown Item", MsgBoxStyle.Critical, "رسالة تنبيه - ِAlert Message")
                Exit Function
            End If
        Else
            ' Row choice: a grid with one row gets a second row. With two rows, if row 0 already
            ' holds an item number, a third row is added and row 1 is selected; otherwise row 0 is
            ' reused. With more rows, one is appended and the row just before the last is
            ' selected. For example, 4 rows become 5 and index 3 is selected.
            If TDgv1.RowCount = 1 Then TDgv1.Rows.Add()
            If TDgv1.RowCount = 2 Then
                If TDgv1.Rows(0).Cells(1).Value IsNot Nothing AndAlso TDgv1.Rows(0).Cells(1).Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(TDgv1.Rows(0).Cells(1).Value.ToString) Then
                    TDgv1.Rows.Add()
                    TDgv1.Rows(TDgv1.RowCount - 2).Selected = True
                Else
                    TDgv1.Rows(0).Selected = True
                End If
            Else
                TDgv1.Rows.Add()
                TDgv1.Rows(TDgv1.RowCount - 2).Selected = True
            End If

            If TDgv1.SelectedRows(0) Is Nothing Then Exit Function

            If Trim(G2DT.Rows(0).Item("ItmNo").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(1).Value = Trim(G2DT.Rows(0).Item("ItmNo").ToString)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(1).Value = ""
            End If
            ' Each name and unit field is trimmed and copied as text, so a database null or an
            ' all-space value ends up as an empty cell.
            If Trim(G2DT.Rows(0).Item("ItmName1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(2).Value = Trim(G2DT.Rows(0).Item("ItmName1").ToString)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(2).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If
            If Trim(G2DT.Rows(0).Item("ItmName2").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(3).Value = Trim(G2DT.Rows(0).Item("ItmName2").ToString)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(3).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If
            If Trim(G2DT.Rows(0).Item("ItmName3").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(4).Value = Trim(G2DT.Rows(0).Item("ItmName3").ToString)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(4).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If
            If Trim(G2DT.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(5).Value = Trim(G2DT.Rows(0).Item("ItmUnit1").ToString)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(5).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If

            ' The unit factor goes to cell 26 as a number with DECIMAL_NO places. A blank factor
            ' becomes 0 in the same format.
            If Trim(G2DT.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(26).Value = FormatNumber(G2DT.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If

            ' Cell 38 gets the item cost only when the document type is not "033" and ItmType is
            ' 0; ItmType 1 gets 0. Any other ItmType leaves cell 38 with whatever it held before.
            ' The TriState arguments force a leading zero, use a minus sign instead of
            ' parentheses, and group digits.
            If GDocType <> "033" Then
                If Val(G2DT.Rows(0).Item("ItmType")) = 0 Then
                    If Trim(G2DT.Rows(0).Item("ItmCost").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(38).Value = FormatNumber(G2DT.Rows(0).Item("ItmCost"), DECIMAL_NO, TriState.True, TriState.False, TriState.True)
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(38).Value = 0
                        If Not Tc1 Is Nothing Then Tc1.Text = ""
                    End If
                ElseIf Val(G2DT.Rows(0).Item("ItmType")) = 1 Then
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(38).Value = 0
                End If
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(38).Value = 0
            End If

            ' Cells 6, 12, 16, 17 and 18 are always seeded with 1 formatted to DECIMAL_NO places,
            ' whatever the item data says.
            TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(12).Value = FormatNumber(1, DECIMAL_NO)

            ' Cell 7 first gets ItmSPrice1 as trimmed, unformatted text. When LOC_TYPE is "4", it
            ' is then overwritten below.
            If Trim(G2DT.Rows(0).Item("ItmSPrice1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(7).Value = Trim(G2DT.Rows(0).Item("ItmSPrice1").ToString)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(7).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If

            TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)

            ' The price column name is built from LOC_TYPE and WrHouse_NO. With LOC_TYPE "4" and
            ' WrHouse_NO "2", the column read is "Sal0Price42", and it must exist in the table or
            ' the lookup fails. Its value replaces the ItmSPrice1 text in cell 7 and is formatted
            ' to DECIMAL_NO places.
            If LOC_TYPE = "4" Then
                If Trim(G2DT.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(7).Value = FormatNumber(G2DT.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                Else
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    If Not Tc1 Is Nothing Then Tc1.Text = ""
                End If

            End If

            If Trim(G2DT.Rows(0).Item("PDisc").ToString) <> "" Then
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(8).Value = FormatNumber(G2DT.Rows(0).Item("PDisc"), DECIMAL_NO)
            Else
                TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If

            ' Document types 003 to 006 read the R-prefixed VAT columns, and 011 to 014 read the
            ' P-prefixed ones. Any other type leaves cells 31 and 34 to 37 untouched. In both
            ' branches, cell 31 gets the rate, 34 and 35 the account number and name, and 36 and
            ' 37 the VAT number and name.
            If GDocType = "003" Or GDocType = "004" Or GDocType = "005" Or GDocType = "006" Then
                ' The flag text is converted to Boolean, so it must read as True or False; a blank
                ' flag counts as False.
                If Trim(G2DT.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso Trim(G2DT.Rows(0).Item("ChkRVat").ToString) = True Then
                    ' Inside an enabled VAT flag, a blank rate is written as plain 0, not as a
                    ' formatted zero. Blank account and name fields become empty strings.
                    If Trim(G2DT.Rows(0).Item("VatRPer").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(31).Value = FormatNumber(G2DT.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(31).Value = 0
                    End If

                    If Trim(G2DT.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(34).Value = (G2DT.Rows(0).Item("VatRAccNo"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(34).Value = ""
                    End If
                    If Trim(G2DT.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(35).Value = (G2DT.Rows(0).Item("VatRAccName"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(35).Value = ""
                    End If
                    If Trim(G2DT.Rows(0).Item("VatRNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(36).Value = (G2DT.Rows(0).Item("VatRNo"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(36).Value = ""
                    End If
                    If Trim(G2DT.Rows(0).Item("VatRName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(37).Value = (G2DT.Rows(0).Item("VatRName"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(37).Value = ""
                    End If

                Else
                    ' A disabled or blank VAT flag resets the rate and all four VAT text cells, so
                    ' values left from an item previously in this row do not carry over.
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(34).Value = ""
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(35).Value = ""
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(36).Value = ""
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(37).Value = ""
                    If Not Tc1 Is Nothing Then Tc1.Text = ""
                End If

            ElseIf GDocType = "011" Or GDocType = "012" Or GDocType = "013" Or GDocType = "014" Then
                ' The same Boolean conversion and blank-means-False rule applies to ChkPVat as to
                ' ChkRVat above.
                If Trim(G2DT.Rows(0).Item("ChkPVat").ToString) <> "" AndAlso Trim(G2DT.Rows(0).Item("ChkPVat").ToString) = True Then
                    If Trim(G2DT.Rows(0).Item("VatPPer").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(31).Value = FormatNumber(G2DT.Rows(0).Item("VatPPer"), DECIMAL_NO)
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(31).Value = 0
                    End If

                    If Trim(G2DT.Rows(0).Item("VatPAccNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(34).Value = (G2DT.Rows(0).Item("VatPAccNo"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(34).Value = ""
                    End If
                    If Trim(G2DT.Rows(0).Item("VatPAccName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(35).Value = (G2DT.Rows(0).Item("VatPAccName"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(35).Value = ""
                    End If
                    If Trim(G2DT.Rows(0).Item("VatPNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(36).Value = (G2DT.Rows(0).Item("VatPNo"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(36).Value = ""
                    End If
                    If Trim(G2DT.Rows(0).Item("VatPName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(37).Value = (G2DT.Rows(0).Item("VatPName"))
                    Else
                        TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(37).Value = ""
                    End If

                Else
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(34).Value = ""
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(35).Value = ""
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(36).Value = ""
                    TDgv1.Rows(TDgv1.SelectedRows(0).Index).Cells(37).Value = ""
                    If Not Tc1 Is Nothing Then Tc1.Text = ""
                End If

            End If

            ' This runs only after every cell of the selected row has been written, so GCurrCharge
            ' receives that row's index with its final values in place.
            Call GCurrCharge(TDgv1.SelectedRows(0).Index, TDgv1)

        End If

        ' Cleanup runs both after a fill and after a silent no-match. It empties the table,
        ' disposes the adapter and closes the connection opened by Fill.
        G2DT.Clear()
        G2Da.Dispose()
        G2Con.Close()
    End Function
End Module
