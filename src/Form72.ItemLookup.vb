' Looks up a stock item in the branch's itms table and copies its names, unit, unit factor, price,
' discount and VAT details into the current row of DGV1, then calls CurrCharge for that row.
' Itm_No01 matches on the item number and ItmName_info01 on the first item name, while
' ItmName_info hands name lookups to FillDgvWithItemName instead. When no item matches, the cell
' position is saved in QS_ROWNO and QS_COLNO, C1 is hidden, the search form Form45 may be opened
' with the typed text while MDIParent1 is disabled, and PrepEmptyRpw resets the row. All three
' methods report errors through ERROR_CODE and return nothing.
Imports System.Data.OleDb

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the current DGV1 row from the item whose Itmno equals accno. A blank or all-space
    ''' accno returns at once, with no query and no grid change. Every write targets
    ''' DGV1.CurrentRow, so the row to fill must be current when this is called. If there is no
    ''' current row, the resulting error is reported by the Catch.
    ''' </summary>
    Public Function Itm_No01(ByVal accno As String)
        Try
            If Trim(accno) = "" Then Exit Function
            Dim dbconnect As New OleDbConnection
            Dim dbAdapter As New OleDbDataAdapter
            Dim myTable As New DataTable
            dbconnect = New OleDbConnection(SqlProviderStr)
            ' The table name is built from Brn_NO because identifiers cannot be bound as
            ' parameters; only the item number is bound. OleDb parameters are positional, so the
            ' "?" name plays no part in matching.
            dbAdapter = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", dbconnect)
            dbAdapter.SelectCommand.Parameters.AddWithValue("?", accno)
            myTable = New DataTable("CustTbl")
            ' Only Rows(0) is read later, so when several rows share the number, ORDER BY Dnum ASC
            ' makes the one with the smallest Dnum win.
            dbAdapter.Fill(myTable)
            If myTable.Rows.Count = 0 Then
                ' No match: the row and column of the current cell are captured while DGV1 still
                ' holds them, before focus moves to Form45.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7201
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                ' Form45 is shown non-modally with Show, so this method does not wait for the
                ' search. It goes straight on to PrepEmptyRpw and then exits.
                MDIParent1.Enabled = False
                Form45.Show()
                PrepEmptyRpw(DGV1.CurrentRow.Index)

                Exit Function
            End If
            'FILL DETAILS IN GRID
            If Trim(myTable.Rows(0).Item("ItmName1").ToString) <> "" Then
                ' Name columns are trimmed before they are stored. This test, like each one after
                ' it, uses Trim(ToString) <> "", so a DBNull, empty or space-only column takes the
                ' Else branch. That branch writes a blank or a formatted zero and also clears
                ' C1.Text.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(myTable.Rows(0).Item("ItmName1").ToString)
            Else
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                C1.Text = ""
            End If

            If Trim(myTable.Rows(0).Item("ItmName2").ToString) <> "" Then
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(myTable.Rows(0).Item("ItmName2").ToString)
            Else
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                C1.Text = ""
            End If
            If Trim(myTable.Rows(0).Item("ItmName3").ToString) <> "" Then
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(myTable.Rows(0).Item("ItmName3").ToString)
            Else
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                C1.Text = ""
            End If
            If Trim(myTable.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(myTable.Rows(0).Item("ItmUnit1").ToString)
            Else
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                C1.Text = ""
            End If
            If Trim(myTable.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                ' The unit factor goes to cell 26 as FormatNumber text with DECIMAL_NO decimals.
                ' For example, with DECIMAL_NO = 2, a factor of 12 becomes "12.00" in a culture
                ' using '.' and ','. A non-numeric value raises an error, and the Catch reports it
                ' before any later cell or CurrCharge is reached.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(myTable.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
            Else
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                C1.Text = ""
            End If
            ' On each successful lookup, cells 6, 16, 17 and 18 are reset to 1 in the same format,
            ' whatever the item. A repeat lookup on a filled row therefore overwrites earlier
            ' values there.
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(myTable.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                ' The sale price goes to cell 7 and the discount to cell 8, both formatted like
                ' the unit factor. A blank column becomes a formatted 0.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(myTable.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
            Else
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                C1.Text = ""
            End If
            If Trim(myTable.Rows(0).Item("PDisc").ToString) <> "" Then
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(myTable.Rows(0).Item("PDisc"), DECIMAL_NO)
            Else
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                C1.Text = ""
            End If
            ' ChkRVat text is converted to Boolean here; a blank value counts as False. Any other
            ' value that does not convert raises an error that the Catch reports, and no VAT cells
            ' or charges are filled.
            If Trim(myTable.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso Trim(myTable.Rows(0).Item("ChkRVat").ToString) Then
                ' Inside the VAT branch, a blank VatRPer stores the number 0 in cell 31 rather
                ' than FormatNumber text. The account and name columns below are copied as raw
                ' column values, without trimming.
                If Trim(myTable.Rows(0).Item("VatRPer").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(myTable.Rows(0).Item("VatRPer"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                End If
                If Trim(myTable.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = myTable.Rows(0).Item("VatRAccNo")
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                End If
                If Trim(myTable.Rows(0).Item("VatRAccName").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = myTable.Rows(0).Item("VatRAccName")
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                End If
                If Trim(myTable.Rows(0).Item("VatRNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = myTable.Rows(0).Item("VatRNo")
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                End If
                If Trim(myTable.Rows(0).Item("VatRName").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = myTable.Rows(0).Item("VatRName")
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                End If
            Else

                ' For a non-VAT item the VAT percent is reset and cells 34 to 37 are cleared.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                C1.Text = ""
            End If
            'CHARGES CALCULATON
            CurrCharge(DGV1.CurrentRow.Index)
            ' Reached only after CurrCharge has run on the fully filled row, so the charge work
            ' sees the new values. Fill opens and closes the connection itself when it starts
            ' closed, so Close finds it already closed.
            myTable.Clear()
            dbAdapter.Dispose()
            dbconnect.Close()

        Catch ex As Exception
            ' The StackTrace is built with file info. Right keeps the text after the last
            ' lowercase "e", trimmed, which is the line number when the final frame carries one.
            ' ERROR_CODE also gets the error text in quotes, the form caption joined to the method
            ' name, and Err.Number.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Name lookup is passed whole to FillDgvWithItemName with this form's DGV1 and C1 and the
    ''' codes "7204" and "051". Its errors are caught and reported here in the same way as in the
    ''' other methods.
    ''' </summary>
    Public Function ItmName_info(ByVal ItmName As String)
        Try
            FillDgvWithItemName(ItmName, DGV1, C1, "7204", "051")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Follows the same flow as Itm_No01, but matches ItmName1 and writes the found ItmNo into cell
    ''' 1. Cell 2, which holds the name, is left as entered. Unlike Itm_No01, a miss does not exit
    ''' early, so the cleanup at the end runs for both outcomes.
    ''' </summary>
    Public Function ItmName_info01(ByVal ItmName As String)
        Try
            If Trim(ItmName) = "" Then Exit Function
            Dim dbconnect As New OleDbConnection
            Dim dbAdapter As New OleDbDataAdapter
            Dim myTable As New DataTable
            dbconnect = New OleDbConnection(SqlProviderStr)
            ' The match is exact equality on ItmName1, and ItmName is bound untrimmed. Leading or
            ' trailing spaces in the typed name are therefore part of the comparison.
            dbAdapter = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", dbconnect)
            dbAdapter.SelectCommand.Parameters.AddWithValue("?", ItmName)
            myTable = New DataTable("CustTbl")
            dbAdapter.Fill(myTable)
            If myTable.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' When StockSearchType is 1, the search form is skipped. C1 is still hidden and
                ' the row reset, but Form45 is not opened and MDIParent1 stays enabled.
                If StockSearchType = 1 Then
                Else
                    form6list = 7201
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                PrepEmptyRpw(DGV1.CurrentRow.Index)

            Else
                'FILL DETAILS IN GRID
                If Trim(myTable.Rows(0).Item("ItmNo").ToString) <> "" Then
                    ' The item number is stored trimmed. A blank ItmNo leaves cell 1 empty and
                    ' clears C1.Text, while the remaining cells are still filled.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(myTable.Rows(0).Item("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(myTable.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(myTable.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(myTable.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(myTable.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(myTable.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(myTable.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(myTable.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(myTable.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)

                If Trim(myTable.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(myTable.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(myTable.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(myTable.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' ChkRVat is handled as in Itm_No01. A value that cannot convert to Boolean ends
                ' in the Catch, leaving cells 31 and 34 to 37 unchanged and CurrCharge not called.
                If Trim(myTable.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso Trim(myTable.Rows(0).Item("ChkRVat").ToString) Then
                    If Trim(myTable.Rows(0).Item("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(myTable.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(myTable.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = myTable.Rows(0).Item("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(myTable.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = myTable.Rows(0).Item("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(myTable.Rows(0).Item("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = myTable.Rows(0).Item("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(myTable.Rows(0).Item("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = myTable.Rows(0).Item("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else

                    ' A non-VAT item gets a formatted zero percent in cell 31 and empty account
                    ' and name cells, as in Itm_No01.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    C1.Text = ""
                End If
                'CHARGES CALCULATON
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' Runs after both the found and the not-found paths, releasing the table and adapter.
            myTable.Clear()
            dbAdapter.Dispose()
            dbconnect.Close()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Same reporting as the other methods. The method name comes from reflection, so it
            ' stays correct if this method is renamed.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
