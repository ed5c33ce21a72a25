' Fills one row of an item grid from an item record and works out that row's amounts.
' ItmName_info01 looks up the typed item name in the branch's item table. On a match it copies the
' first record's number, names, unit, unit factor, price, discount and VAT details into fixed
' cells of DGV1, then calls CurrCharge. With no match it may open Form45 with the name already
' typed in, then blanks the row through PrepEmptyRpw. CurrCharge puts defaults into blank numeric
' cells and then derives gross, discount, net, VAT and per-unit amounts from the cell layout that
' ItmName_info01 writes. Each of the three methods catches its exceptions and passes them to
' ERROR_CODE.
Imports System.Data
Imports System.Data.OleDb
Partial Public Class Form70
    Inherits System.Windows.Forms.Form

    Function ItmName_info01(ByVal ItmName As String)
        'كود استدعاء القيم في الشبكة عند كتابة اسم الصنف 
        Try
            ' A blank or whitespace-only name leaves the row untouched and sends no query.
            If Trim(ItmName) = "" Then Exit Function
            Dim MyConn As OleDbConnection
            Dim MyCmmd As OleDbDataAdapter
            Dim MyTable As System.Data.DataTable
            MyConn = New OleDbConnection
            MyCmmd = New OleDbDataAdapter
            MyTable = New DataTable
            MyConn = New OleDbConnection(SqlProviderStr)
            ' The table name is built by adding Brn_NO to the text, so each branch has its own
            ' item table. The item name goes in through the positional ? placeholder, and OLE DB
            ' matches it by position, not by the parameter's name. Ordering by Dnum means that
            ' when several items share a name, the one with the lowest Dnum is used.
            MyCmmd = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", MyConn)
            MyCmmd.SelectCommand.Parameters.AddWithValue("@ItmName1", ItmName)
            MyTable = New DataTable("CustTbl")
            MyCmmd.Fill(MyTable)
            ' The current row and column are saved as strings in shared variables before the row
            ' is cleared.
            If MyTable.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index.ToString
                QS_COLNO = DGV1.CurrentCell.ColumnIndex.ToString
                C1.Visible = False
                ' When StockSearchType is 1 no search window opens. Otherwise the unmatched name
                ' is put into Form45's search box and MDIParent1 is disabled while Form45 is
                ' shown.
                If StockSearchType = 1 Then
                Else
                    form6list = 7004

                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()

                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                ' DGV1 Empty Current Row if Not Match Items  Info
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Each field below follows the same rule: a non-blank value is trimmed (or
                ' formatted to DECIMAL_NO places, if numeric) and copied in. A blank value writes
                ' an empty string or a formatted zero and also clears C1's text.
                If Trim(MyTable.Rows(0)("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(MyTable.Rows(0)("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If

                ' كود خانة الاسم الكامل
                If Trim(MyTable.Rows(0)("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(MyTable.Rows(0)("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                ' كود خانة العيار

                If Trim(MyTable.Rows(0)("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(MyTable.Rows(0)("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(MyTable.Rows(0)("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(MyTable.Rows(0)("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTable.Rows(0)("ItmUnitF1").ToString) <> "" Then
                    ' Cell 26 holds the unit factor, and CurrCharge multiplies by it. A blank
                    ' factor becomes 0 here, which makes the gross amount 0.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(MyTable.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' The quantity is set back to 1 on every successful lookup, replacing whatever was
                ' in the row before.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                ' The price is read only when LOC_TYPE is "4". The column name is built from its
                ' parts, for example LOC_TYPE "4" and WrHouse_NO "2" give Sal0Price42. For any
                ' other LOC_TYPE, cell 7 keeps its earlier value.
                If LOC_TYPE = "4" Then
                    If Trim(MyTable.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(MyTable.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If
                End If
                If Trim(MyTable.Rows(0)("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(MyTable.Rows(0)("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' ChkPVat's text is turned into a Boolean here. When it is true, cells 31 and 34
                ' to 37 are filled. When it is false or empty, only cell 31 is zeroed and cells 34
                ' to 37 keep their earlier values.
                If Trim(MyTable.Rows(0)("ChkPVat").ToString) <> "" AndAlso Trim(MyTable.Rows(0)("ChkPVat").ToString) Then
                    If Trim(MyTable.Rows(0)("VatPPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(MyTable.Rows(0)("VatPPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(MyTable.Rows(0)("VatPAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = MyTable.Rows(0)("VatPAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(MyTable.Rows(0)("VatPAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = MyTable.Rows(0)("VatPAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(MyTable.Rows(0)("VatPNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = MyTable.Rows(0)("VatPNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(MyTable.Rows(0)("VatPName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = MyTable.Rows(0)("VatPName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' This runs only on a match, after every source cell has been written, so the
                ' totals use the new values.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            MyTable.Clear()
            MyCmmd.Dispose()
            MyConn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Resets cells 0 to 26 of the given row. The quantity becomes 1, cells 7, 8, 9, 12, 13, 19 and
    ''' 20 become 0, and the rest become empty strings. Cells 27 and above, where the discount, VAT
    ''' and total amounts are kept, are not touched.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            DGV1.Rows(TRowNo).Cells(0).Value = ""
            DGV1.Rows(TRowNo).Cells(1).Value = ""
            DGV1.Rows(TRowNo).Cells(2).Value = ""
            DGV1.Rows(TRowNo).Cells(3).Value = ""
            DGV1.Rows(TRowNo).Cells(4).Value = ""
            DGV1.Rows(TRowNo).Cells(5).Value = ""
            DGV1.Rows(TRowNo).Cells(6).Value = 1
            DGV1.Rows(TRowNo).Cells(7).Value = 0
            DGV1.Rows(TRowNo).Cells(8).Value = 0
            DGV1.Rows(TRowNo).Cells(9).Value = 0
            DGV1.Rows(TRowNo).Cells(10).Value = ""
            DGV1.Rows(TRowNo).Cells(11).Value = ""
            DGV1.Rows(TRowNo).Cells(12).Value = 0
            DGV1.Rows(TRowNo).Cells(13).Value = 0
            DGV1.Rows(TRowNo).Cells(14).Value = ""
            DGV1.Rows(TRowNo).Cells(15).Value = ""
            DGV1.Rows(TRowNo).Cells(16).Value = ""
            DGV1.Rows(TRowNo).Cells(17).Value = ""
            DGV1.Rows(TRowNo).Cells(18).Value = ""
            DGV1.Rows(TRowNo).Cells(19).Value = 0
            DGV1.Rows(TRowNo).Cells(20).Value = 0
            DGV1.Rows(TRowNo).Cells(21).Value = ""
            DGV1.Rows(TRowNo).Cells(22).Value = ""
            DGV1.Rows(TRowNo).Cells(23).Value = ""
            DGV1.Rows(TRowNo).Cells(24).Value = ""
            DGV1.Rows(TRowNo).Cells(25).Value = ""
            DGV1.Rows(TRowNo).Cells(26).Value = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Exits early when cell 1 is blank. ItmName_info01 writes the item number into that cell, so a
    ''' row with no matched item is never calculated.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            'التحقق من وجود اسم صنف
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function

            ' Blank inputs are given defaults first, so the arithmetic below never works on empty
            ' text.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(31).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
            'كود شبكه عمود الاجمالى
            If Trim(DGV1.Rows(CurrRowNo).Cells(29).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(0, DECIMAL_NO)
            'الاجمالى
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            ' The unit divisor in cell 12 becomes 1 when it is blank or zero. This keeps the
            ' division at the end of the method from dividing by zero.
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" OrElse Val(Trim(DGV1.Rows(CurrRowNo).Cells(12).Value)) = 0 Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, DECIMAL_NO)
            ' Gross amount = quantity × unit factor × price. For example, 2 × 12 × 5 = 120.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value _
                               * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' With no discount, net equals gross and the discount amount is 0. Otherwise the
            ' discount is gross ÷ 100 × percent, so 10% of 120 is 12 and net is 108.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                DGV1.Rows(CurrRowNo).Cells(30).Value = DGV1.Rows(CurrRowNo).Cells(6).Value _
                     * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value _
                     / 100 * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If
            'حساب اجمالى شبكه عمود الاجمالى
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value / 100, DECIMAL_NO)
            DGV1.Rows(CurrRowNo).Cells(33).Value = _
           (Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value)) + (Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value))
            'حساب الوحدات الصافيه
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
