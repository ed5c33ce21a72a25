' Looks up one item by its number in the branch's item table and copies its names, unit, cost,
' price, discount and VAT fields into the grid's current row. When no item matches, it stores the
' current row and column in QS_ROWNO and QS_COLNO, hides the text box and opens Form45 prefilled
' with the typed number. It also disables MDIParent1 and calls GPrepEmptyRpw on the row. When
' items match, only the first returned row is read, and GCurrCharge is called once every cell is
' filled. The grid must have a current row and cell, because every read and write goes through
' CurrentRow.Index.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB

Imports Microsoft

Imports System.Convert
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports System.Reflection

Partial Module Module1


    ''' <summary>
    ''' Fills the current grid row from the item whose Itmno equals accno. FormCase limits which
    ''' item types are searched and is handed on to the search form. GDocType chooses how cost and
    ''' VAT are filled.
    ''' </summary>
    Public Function FillDgvWithItemNo(ByVal accno As String, ByVal TDgv1 As DataGridView, _
                                ByVal Tc1 As TextBox, _
                                   ByVal FormCase As String, _
                                   GDocType As String)

        ' A blank or whitespace-only number returns at once, before any connection or adapter is
        ' created, so the cleanup at the end is not needed on this path.
        If Trim(accno) = "" Then
            Exit Function
        End If
        Dim strCommand As String = ""
        ' For these seven form cases, only items with ItmType 0 can match. An item of any other
        ' type is then handled exactly like a missing number and opens the search form.
        If FormCase = "7401" Or FormCase = "7501" Or FormCase = "7601" Or FormCase = "7701" Or FormCase = "7301" Or FormCase = "7901" Or FormCase = "1801" Then 'case Sales or Sales Order or Sales Offer or Quotation or Sales Return 'sales ONLY PT Items 
            strCommand = " And ItmType = 0 "
        End If
        Dim Avcn As New OleDbConnection
        ' Fill opens this closed connection itself and closes it again afterwards, so no explicit
        ' Open is needed.
        Avcn = New OleDbConnection(SqlProviderStr)

        ' The table name is Brn_NO appended to itms, so each branch reads its own item table.
        ' OleDb binds the ? by position, not by the parameter name. Ordering by Dnum decides which
        ' row becomes Rows(0) when several rows share an Itmno.
        Dim Adp2 As New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? " & strCommand & "  ORDER BY Dnum ASC", Avcn)
        Adp2.SelectCommand.Parameters.AddWithValue("@Itmno", accno)


        Dim ds As New DataTable("CustTbl")
        Adp2.Fill(ds)

        If ds.Rows.Count = 0 Then
            ' The row and column are saved in shared variables before the search form opens,
            ' because the grid's current cell may change while that form is in use.
            QS_ROWNO = TDgv1.CurrentRow.Index
            QS_COLNO = TDgv1.CurrentCell.ColumnIndex

            Tc1.Visible = False
            form6list = FormCase
            Form45.searchTxt.Text = accno
            Form45.searchTxt.Focus()
            Form45.searchTxt.Select()
            ' Form45 is opened with Show, not ShowDialog, so this call returns immediately. The
            ' main window stays disabled until other code enables it again.
            MDIParent1.Enabled = False
            Form45.Show()

            GPrepEmptyRpw(TDgv1.CurrentRow.Index, TDgv1)

        Else
            ' DBNull.ToString gives an empty string, so a null name falls into the blank branch. A
            ' blank field leaves the cell empty and also clears Tc1 when Tc1 is supplied.
            If Trim(ds.Rows(0)("ItmName1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(2).Value = Trim(ds.Rows(0)("ItmName1").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(2).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If
            If Trim(ds.Rows(0)("ItmName2").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(3).Value = Trim(ds.Rows(0)("ItmName2").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(3).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If
            If Trim(ds.Rows(0)("ItmName3").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(4).Value = Trim(ds.Rows(0)("ItmName3").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(4).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If
            If Trim(ds.Rows(0)("ItmUnit1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(5).Value = Trim(ds.Rows(0)("ItmUnit1").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(5).Value = ""
                If Not Tc1 Is Nothing Then Tc1.Text = ""
            End If
            If Trim(ds.Rows(0)("ItmUnitF1").ToString) <> "" Then
               
                ' The unit factor goes into the column whose index is WM_SETTINGCHANGE, rounded to
                ' DECIMAL_NO places. For example, a factor of 12 with DECIMAL_NO 2 becomes
                ' "12.00".
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(WM_SETTINGCHANGE).Value = FormatNumber(ds.Rows(0)("ItmUnitF1"), DECIMAL_NO)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(WM_SETTINGCHANGE).Value = FormatNumber(0, DECIMAL_NO)
                Tc1.Text = ""
            End If
            ' Document type "033" always gets a cost of 0. Otherwise ItmType 0 copies ItmCost,
            ' ItmType 1 gets 0, and any other type leaves cell 38 as it was.
            If GDocType <> "033" Then
                If Val(ds.Rows(0)("ItmType")) = 0 Then
                    If Trim(ds.Rows(0)("ItmCost").ToString) <> "" Then
                    
                        ' The flags add a leading zero, show negatives with a minus sign rather
                        ' than parentheses, and group digits. For example, 1234.5 with DECIMAL_NO
                        ' 2 becomes "1,234.50".
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = FormatNumber(ds.Rows(0)("ItmCost"), DECIMAL_NO, TriState.True, TriState.False, TriState.True)
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
                        Tc1.Text = ""
                    End If
                ElseIf Val(ds.Rows(0)("ItmType")) = 1 Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
                End If

            Else
                'pysical invent Not needed item Cost
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0

            End If
            ' The quantity-style cells 6 and 12 start at 1 for every newly entered item.
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)

            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(12).Value = FormatNumber(1, DECIMAL_NO)

            ' Price cell 7 first receives the unformatted trimmed text of ItmSPrice1. The LOC_TYPE
            ' check below may replace it.
            If Trim(ds.Rows(0)("ItmSPrice1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = Trim(ds.Rows(0)("ItmSPrice1").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = ""
                Tc1.Text = ""
            End If

            ' Cells 16, 17 and 18 are also reset to 1 on every lookup.
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)


            ' When LOC_TYPE is "4", the price is read from a column built from its parts. For
            ' example, WrHouse_NO "2" reads Sal0Price42. That column must exist in the branch
            ' table, or the lookup throws.
            If LOC_TYPE = "4" Then
                If Trim(ds.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = FormatNumber(ds.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    Tc1.Text = ""
                End If
            End If

            ' A blank discount stores a formatted 0 and clears Tc1.
            If Trim(ds.Rows(0)("PDisc").ToString) <> "" Then
            
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(8).Value = FormatNumber(ds.Rows(0)("PDisc"), DECIMAL_NO)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                Tc1.Text = ""
            End If


            ' Types 003–006 take VAT from the R columns and types 011–014 from the P columns. Any
            ' other document type leaves cells 31 and 34–37 unchanged.
            If GDocType = "003" Or GDocType = "004" Or GDocType = "005" Or GDocType = "006" Then
        
                ' CBool on the trimmed text must parse as a boolean. A blank ChkRVat counts as
                ' False; a non-boolean one raises an exception here.
                If Trim(ds.Rows(0)("ChkRVat").ToString) <> "" AndAlso CBool(Trim(ds.Rows(0)("ChkRVat").ToString)) = True Then

                    ' A blank rate stores a plain 0, while a disabled flag stores a formatted 0.
                    ' Account and number fields are copied as raw values, not trimmed.
                    If Trim(ds.Rows(0).Item("VatRPer").ToString) <> "" Then
                    
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(ds.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(ds.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ds.Rows(0).Item("VatRAccNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(ds.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ds.Rows(0).Item("VatRAccName")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(ds.Rows(0).Item("VatRNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ds.Rows(0).Item("VatRNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(ds.Rows(0).Item("VatRName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ds.Rows(0).Item("VatRName")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' With the flag off or blank, the rate is zeroed and all four account and
                    ' number cells are emptied, so values left from an earlier item do not remain.
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ""
                    If Not Tc1 Is Nothing Then Tc1.Text = ""
                End If

                    
            ElseIf GDocType = "011" Or GDocType = "012" Or GDocType = "013" Or GDocType = "014" Then
            
                ' CBool on the trimmed text must parse as a boolean. A blank ChkPVat counts as
                ' False; a non-boolean one raises an exception here.
                If Trim(ds.Rows(0)("ChkPVat").ToString) <> "" AndAlso CBool(Trim(ds.Rows(0)("ChkPVat").ToString)) = True Then
                    ' Mirrors the R-column block: rate in 31, account number and name in 34 and
                    ' 35, and number and name in 36 and 37.
                    If Trim(ds.Rows(0).Item("VatPPer").ToString) <> "" Then
                
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(ds.Rows(0).Item("VatPPer"), DECIMAL_NO)
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(ds.Rows(0).Item("VatPAccNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ds.Rows(0).Item("VatPAccNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(ds.Rows(0).Item("VatPAccName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ds.Rows(0).Item("VatPAccName")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(ds.Rows(0).Item("VatPNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ds.Rows(0).Item("VatPNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(ds.Rows(0).Item("VatPName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ds.Rows(0).Item("VatPName")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = ""
                    Tc1.Text = ""
                End If

            End If
            ' GCurrCharge runs only when an item was found, and only after every cell has been
            ' written, so it sees the row's final values.
            GCurrCharge(TDgv1.CurrentRow.Index, TDgv1)
        End If

      
        ' Cleanup runs on both the found and not-found paths. An exception thrown earlier skips
        ' it, because there is no Try/Finally.
        ds.Clear()
        Adp2.Dispose()
        Avcn.Close()

    End Function

End Module
