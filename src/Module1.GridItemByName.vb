' Looks up a stock item by its exact first name in the branch item table and copies its fields
' into the current row of a document grid. When nothing matches, it hands the search to a lookup
' form and resets the row instead. Only the first row by Dnum order is used, each field goes to a
' fixed column index, and GCurrCharge runs on the filled row at the end. Module state steers the
' work: Brn_NO names the table, DECIMAL_NO sets the decimal places, and LOC_TYPE, WrHouse_NO and
' StockSearchType choose branches. QS_ROWNO, QS_COLNO and form6list are set before the search form
' opens.
Partial Module Module1

    ''' <summary>
    ''' TDgv1 must have a current row and current cell, because every read and write goes through
    ''' TDgv1.CurrentRow.Index and a missing row throws. The Function has no Return, so callers get
    ''' Nothing.
    ''' </summary>
    Function FillDgvWithItemName(ByVal TItmNAme As String, ByVal TDgv1 As DataGridView, ByVal Tc1 As TextBox, ByVal FormCase As String, ByVal GDocType As String)
        ' A blank or whitespace-only name returns before any query and leaves the grid and Tc1
        ' untouched.
        If Trim(TItmNAme) = "" Then Exit Function
        Dim ItmTypeChk As String = ""

        ' For these seven form codes the match is limited to items whose ItmType is 0. The text is
        ' spliced into the WHERE clause, so other forms match items of any type.
        If FormCase = "7404" Or FormCase = "7504" Or FormCase = "7604" Or FormCase = "7704" Or FormCase = "7304" _
        Or FormCase = "7904" Or FormCase = "1804" Then ItmTypeChk = " And ItmType = 0 "

        Dim OLEDCon_TbSTK As New System.Data.OleDb.OleDbConnection
        Dim OLEDDA_TbSTK As New System.Data.OleDb.OleDbDataAdapter
        Dim DbTb_TbSTK As New DataTable

        OLEDCon_TbSTK = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
        ' The table name is "itms" plus the branch number, so Brn_NO "2" reads itms2. The item
        ' name is bound to the positional ? placeholder, and ORDER BY Dnum puts the lowest Dnum
        ' first, which decides the row used when several items share a name.
        OLEDDA_TbSTK = New System.Data.OleDb.OleDbDataAdapter("SELECT * from itms" + Module1.Brn_NO + " WHERE ItmName1 = ? " + ItmTypeChk + " ORDER BY Dnum ASC", OLEDCon_TbSTK)
        OLEDDA_TbSTK.SelectCommand.Parameters.AddWithValue("@ItmName1", TItmNAme)
        DbTb_TbSTK = New DataTable("CustTbl")
        OLEDDA_TbSTK.Fill(DbTb_TbSTK)
        If DbTb_TbSTK.Rows.Count = 0 Then
            ' The grid position is stored in module fields before the search form opens, so other
            ' code can find the row and column that started the search.
            Module1.QS_ROWNO = TDgv1.CurrentRow.Index
            Module1.QS_COLNO = TDgv1.CurrentCell.ColumnIndex
            Tc1.Visible = False
            ' With StockSearchType 1 no search form opens, and only the row reset below runs.
            If StockSearchType = 1 Then
            Else
                ' form6list records which form opened the search, and the typed name preloads the
                ' search box. The main window stays disabled while Form45 shows.
                form6list = FormCase
                Form45.searchTxt.Text = TItmNAme
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            ' Runs whether or not Form45 opened, after the grid position has been saved.
            GPrepEmptyRpw(TDgv1.CurrentRow.Index, TDgv1)
        Else
            ' Only row 0 is read. Most fields follow one pattern: a nonblank trimmed value is
            ' copied, while a blank one writes an empty or zero default and clears Tc1.
            If Trim(DbTb_TbSTK.Rows(0).Item("ItmNo").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(1).Value = Trim(DbTb_TbSTK.Rows(0).Item("ItmNo").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(1).Value = ""
                Tc1.Text = ""
            End If
            If Trim(DbTb_TbSTK.Rows(0).Item("ItmName2").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(3).Value = Trim(DbTb_TbSTK.Rows(0).Item("ItmName2").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(3).Value = ""
                Tc1.Text = ""
            End If
            If Trim(DbTb_TbSTK.Rows(0).Item("ItmName3").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(4).Value = Trim(DbTb_TbSTK.Rows(0).Item("ItmName3").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(4).Value = ""
                Tc1.Text = ""
            End If
            If Trim(DbTb_TbSTK.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(5).Value = Trim(DbTb_TbSTK.Rows(0).Item("ItmUnit1").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(5).Value = ""
                Tc1.Text = ""
            End If
            If Trim(DbTb_TbSTK.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                ' A blank unit factor becomes a formatted zero; with DECIMAL_NO 2 that is "0.00".
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(26).Value = FormatNumber(DbTb_TbSTK.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                Tc1.Text = ""
            End If

            ' Column 38 gets the cost. Doc type "033" always gets 0. Otherwise ItmType 0 takes
            ' ItmCost and ItmType 1 gets 0, and any other type leaves column 38 as it was.
            If GDocType <> "033" Then

                If Val(DbTb_TbSTK.Rows(0).Item("ItmType")) = 0 Then
                    If Trim(DbTb_TbSTK.Rows(0).Item("ItmCost").ToString) <> "" Then
                        ' The TriState arguments keep the leading zero, print negatives with a
                        ' minus sign rather than parentheses, and group digits. With DECIMAL_NO 2
                        ' and comma grouping, 1234.5 becomes "1,234.50".
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = FormatNumber(DbTb_TbSTK.Rows(0).Item("ItmCost"), DECIMAL_NO, TriState.True, TriState.False, TriState.True)
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
                        Tc1.Text = ""
                    End If
                ElseIf Val(DbTb_TbSTK.Rows(0).Item("ItmType")) = 1 Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
                End If

            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(38).Value = 0
            End If

            ' The quantity-like columns 6 and 12 start at 1, as do 16 to 18 below.
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(12).Value = FormatNumber(1, DECIMAL_NO)


            ' The price is copied as trimmed text without FormatNumber, unlike the other numeric
            ' columns.
            If Trim(DbTb_TbSTK.Rows(0).Item("ItmSPrice1").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = Trim(DbTb_TbSTK.Rows(0).Item("ItmSPrice1").ToString)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = ""
                Tc1.Text = ""
            End If

            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
            TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)


            ' When LOC_TYPE is "4", column 7 is overwritten by a price whose column name is built
            ' by joining strings. For example, WrHouse_NO "3" reads Sal0Price43, and a name that
            ' is not in the table makes Item throw.
            If LOC_TYPE = "4" Then
                If Trim(DbTb_TbSTK.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = FormatNumber(DbTb_TbSTK.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                Else
                    TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    Tc1.Text = ""
                End If
            End If
            If Trim(DbTb_TbSTK.Rows(0).Item("PDisc").ToString) <> "" Then
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(8).Value = FormatNumber(DbTb_TbSTK.Rows(0).Item("PDisc"), DECIMAL_NO)
            Else
                TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                Tc1.Text = ""
            End If

            ' Tax columns 31 and 34 to 37 are filled from the R fields for doc types 003 to 006
            ' and from the P fields for 011 to 014. Any other doc type leaves them unchanged.
            If GDocType = "003" Or GDocType = "004" Or GDocType = "005" Or GDocType = "006" Then
                ' CBool on the trimmed text must parse as a boolean. An empty or null flag counts as
                ' False. The same applies to ChkPVat below.
                If Trim(DbTb_TbSTK.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso CBool(Trim(DbTb_TbSTK.Rows(0).Item("ChkRVat").ToString)) = True Then
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatRPer").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(DbTb_TbSTK.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        ' Columns 34 to 37 take the raw column values, untrimmed. A blank field
                        ' inside this branch does not clear Tc1, unlike the flag-off branch below.
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = DbTb_TbSTK.Rows(0).Item("VatRAccNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = DbTb_TbSTK.Rows(0).Item("VatRAccName")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatRNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = DbTb_TbSTK.Rows(0).Item("VatRNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatRName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = DbTb_TbSTK.Rows(0).Item("VatRName")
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
            ElseIf GDocType = "011" Or GDocType = "012" Or GDocType = "013" Or GDocType = "014" Then
                ' This mirrors the branch above using the P-prefixed fields and the ChkPVat flag.
                If Trim(DbTb_TbSTK.Rows(0).Item("ChkPVat").ToString) <> "" AndAlso CBool(Trim(DbTb_TbSTK.Rows(0).Item("ChkPVat").ToString)) = True Then
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatPPer").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = FormatNumber(DbTb_TbSTK.Rows(0).Item("VatPPer"), DECIMAL_NO)
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatPAccNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = DbTb_TbSTK.Rows(0).Item("VatPAccNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatPAccName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = DbTb_TbSTK.Rows(0).Item("VatPAccName")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatPNo").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = DbTb_TbSTK.Rows(0).Item("VatPNo")
                    Else
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(DbTb_TbSTK.Rows(0).Item("VatPName").ToString) <> "" Then
                        TDgv1.Rows(TDgv1.CurrentRow.Index).Cells(37).Value = DbTb_TbSTK.Rows(0).Item("VatPName")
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
            ' GCurrCharge runs only on the found path, after every column of the row has been
            ' written.
            Call GCurrCharge(TDgv1.CurrentRow.Index, TDgv1)
        End If
        ' Runs after either branch. Fill opens and closes the connection itself, so the connection
        ' is already closed here.
        DbTb_TbSTK.Clear()
        OLEDDA_TbSTK.Dispose()
        OLEDCon_TbSTK.Close()
    End Function

End Module
