' Looks up one item by its number in the branch's itms table and copies its details into the
' current row of a grid, or opens a search form when nothing matches. On a match, only the first
' row read is used: it fills name, unit, factor, cost, price, discount and VAT cells by fixed
' column index, then passes the row to GCurrCharge. On a miss, it saves the current row and column
' in QS_ROWNO and QS_COLNO and passes FormCase through form6list. It also disables mDIParent1 and
' calls GPrepEmptyRpw, so later code depends on that shared state.
Imports System.Data.OleDb
Imports MoveResizeControl.Class1
Imports System.Drawing.Printing

Imports Microsoft.Win32

Partial Module Module1

    ''' <summary>
    ''' Fills the grid's current row from the item whose Itmno equals accno. FormCase decides
    ''' whether only items with ItmType 0 are accepted. GDocType decides how cost is set and which
    ''' VAT fields are read. Tc1 is hidden on a miss and has its text cleared whenever a copied
    ''' field is blank.
    ''' </summary>
    Public Function FillDgvWithItemNo02(ByVal accno As String, ByVal TDgv1 As DataGridView, ByVal Tc1 As TextBox, ByVal FormCase As String, ByVal GDocType As String)

        ' A blank or all-space item number does nothing: no query runs and the grid is left
        ' unchanged.
        If Trim(accno) = "" Then
        Else
            Dim CaseType As String = ""
            ' For these form cases the query only accepts rows with ItmType 0, so an item of
            ' another type is treated as not found and opens the search form.
            If FormCase = "7401" Or FormCase = "7501" Or FormCase = "7601" Or FormCase = "7701" Or FormCase = "7301" Or FormCase = "7901" Or FormCase = "1801" Then
                CaseType = " And ItmType = 0 "
            End If
            Dim SqlConnectionSale As New OleDbConnection
            Dim SqlCommand As New OleDbDataAdapter
            Dim myData01 As New DataTable
            SqlConnectionSale = New OleDbConnection(SqlProviderStr)
            ' The table name is built from Brn_NO, so Brn_NO "3" queries itms3. When several rows
            ' share the number, ordering by Dnum decides which one becomes row 0.
            SqlCommand = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? " & CaseType & "  ORDER BY Dnum ASC", SqlConnectionSale)
            ' OleDb binds "?" placeholders by position, so only the order of added parameters
            ' matters, not the "@Itmno" name.
            SqlCommand.SelectCommand.Parameters.AddWithValue("@Itmno", accno)
            myData01 = New DataTable("CustTbl")
            ' Fill opens the connection itself when it is closed and closes it again afterward.
            SqlCommand.Fill(myData01)
            If myData01.Rows.Count = 0 Then
                ' The row and column are saved before the search form opens, so the picked item
                ' can be written back to the same cell.
                QS_ROWNO = TDgv1.CurrentRow.Index
                QS_COLNO = TDgv1.CurrentCell.ColumnIndex
                Tc1.Visible = False

                ' The search form is handed the form case, and its search box is prefilled with
                ' the number that was not found.
                form6list = FormCase
                form45.searchTxt.Text = accno
                form45.searchTxt.Focus()
                form45.searchTxt.Select()
                ' The main window stays disabled while the search form is shown; this method does
                ' not re-enable it.
                mDIParent1.Enabled = False
                form45.Show()
                ' The current row is prepared as empty, so no stale item details remain while the
                ' user searches.
                GPrepEmptyRpw(TDgv1.CurrentRow.Index, TDgv1)
            Else
                ' For each text field, a blank value writes an empty cell and also clears
                ' Tc1.Text.
                If Trim(myData01.Rows(0).Item("ItmName1").ToString) <> "" Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(2).Value = Trim(myData01.Rows(0).Item("ItmName1").ToString)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(2).Value = ""
                    Tc1.Text = ""
                End If
                If Trim(myData01.Rows(0).Item("ItmName2").ToString) <> "" Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(3).Value = Trim(myData01.Rows(0).Item("ItmName2").ToString)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(3).Value = ""
                    Tc1.Text = ""
                End If
                If Trim(myData01.Rows(0).Item("ItmName3").ToString) <> "" Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(4).Value = Trim(myData01.Rows(0).Item("ItmName3").ToString)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(4).Value = ""
                    Tc1.Text = ""
                End If
                If Trim(myData01.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(5).Value = Trim(myData01.Rows(0).Item("ItmUnit1").ToString)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(5).Value = ""
                    Tc1.Text = ""
                End If
                If Trim(myData01.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    ' The unit factor is formatted to DECIMAL_NO places, and a blank value becomes
                    ' a formatted zero.
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(26).Value = FormatNumber(myData01.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    Tc1.Text = ""
                End If

                ' Document type "033" always gets a cost of 0. Otherwise, cost is copied only for
                ' ItmType 0.
                If GDocType <> "033" Then

                    ' ItmType 1 forces cost to 0. Any other type leaves cell 38 as it was.
                    If Val(myData01.Rows(0).Item("ItmType")) = 0 Then
                        If Trim(myData01.Rows(0).Item("ItmCost").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value =
                                FormatNumber(myData01.Rows(0).Item("ItmCost"), DECIMAL_NO, TriState.True, TriState.False, TriState.True)
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
                            Tc1.Text = ""
                        End If
                    ElseIf Val(myData01.Rows(0).Item("ItmType")) = 1 Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
                    End If
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
                End If

                ' Cells 6, 12, 16, 17 and 18 always start at 1, formatted to DECIMAL_NO places,
                ' whatever the item holds.
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(12).Value = FormatNumber(1, DECIMAL_NO)

                ' Cell 7 first takes ItmSPrice1 as trimmed text, not as a formatted number.
                If Trim(myData01.Rows(0).Item("ItmSPrice1").ToString) <> "" Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = Trim(myData01.Rows(0).Item("ItmSPrice1").ToString)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = ""
                    Tc1.Text = ""
                End If
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)


                ' When LOC_TYPE is "4", the price in cell 7 is replaced by a warehouse-specific
                ' column. For example, with WrHouse_NO "2" it reads "Sal0Price42". A blank value
                ' there gives a formatted zero, not ItmSPrice1.
                If LOC_TYPE = "4" Then
                    If Trim(myData01.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value =
                            FormatNumber(myData01.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        Tc1.Text = ""
                    End If
                End If

                ' The discount goes to cell 8, formatted, with a formatted zero when blank.
                If Trim(myData01.Rows(0).Item("PDisc").ToString) <> "" Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(8).Value =
                        FormatNumber(myData01.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    Tc1.Text = ""
                End If

                ' Document types 003 to 006 read the R-prefixed VAT fields, and types 011 to 014
                ' read the P-prefixed ones. Both sets go into the same cells 31 and 34 to 37. Any
                ' other document type leaves those cells unchanged.
                If GDocType = "003" Or GDocType = "004" Or GDocType = "005" Or GDocType = "006" Then
                    ' The flag's text is compared with a Boolean, so VB converts it. A value that
                    ' reads as true fills the VAT rate, account number, account name, VAT number
                    ' and VAT name.
                    If Trim(myData01.Rows(0).Item("ChkRVat").ToString) = True Then
                        If Trim(myData01.Rows(0).Item("VatRPer").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value =
                                                FormatNumber(myData01.Rows(0).Item("VatRPer"), DECIMAL_NO)
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = 0
                        End If
                        If Trim(myData01.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = myData01.Rows(0).Item("VatRAccNo")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                        End If
                        If Trim(myData01.Rows(0).Item("VatRAccName").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = myData01.Rows(0).Item("VatRAccName")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                        End If
                        If Trim(myData01.Rows(0).Item("VatRNo").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = myData01.Rows(0).Item("VatRNo")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                        End If
                        If Trim(myData01.Rows(0).Item("VatRName").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = myData01.Rows(0).Item("VatRName")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ""
                        End If
                    ElseIf Trim(myData01.Rows(0).Item("ChkRVat").ToString) = False Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                        Tc1.Text = ""
                    End If
                ElseIf GDocType = "011" Or GDocType = "012" Or GDocType = "013" Or GDocType = "014" Then
                    ' Same steps as the R branch above, using the ChkPVat flag and the P-prefixed
                    ' columns.
                    If Trim(myData01.Rows(0).Item("ChkPVat").ToString) = True Then
                        If Trim(myData01.Rows(0).Item("VatPPer").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value =
                                            FormatNumber(myData01.Rows(0).Item("VatPPer"), DECIMAL_NO)
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = 0
                        End If
                        If Trim(myData01.Rows(0).Item("VatPAccNo").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = myData01.Rows(0).Item("VatPAccNo")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                        End If
                        If Trim(myData01.Rows(0).Item("VatPAccName").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = myData01.Rows(0).Item("VatPAccName")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                        End If
                        If Trim(myData01.Rows(0).Item("VatPNo").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = myData01.Rows(0).Item("VatPNo")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                        End If
                        If Trim(myData01.Rows(0).Item("VatPName").ToString) <> "" Then
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = myData01.Rows(0).Item("VatPName")
                        Else
                            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ""
                        End If
                    ElseIf Trim(myData01.Rows(0).Item("ChkPVat").ToString) = False Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                        Tc1.Text = ""
                    End If
                End If

                ' Runs after every cell above is written, so any value it reads from this row is
                ' the new item data.
                GCurrCharge(TDgv1.CurrentRow.Index, TDgv1)

            End If

            ' Clean-up runs on both the found and the not-found paths.
            myData01.Clear()
            SqlCommand.Dispose()
            SqlConnectionSale.Close()
        End If

    End Function

End Module
