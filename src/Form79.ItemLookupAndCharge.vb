' Looks up a stock item for the current row of the DGV1 grid, by item number or by the ItmName1
' column, in the branch's item table. It writes the first match's names, unit, unit factor,
' selling price and discount into the row, then computes the row's charge. When nothing matches,
' the cell position goes into QS_ROWNO and QS_COLNO and the row is cleared. In that case Form45 is
' also shown with the typed text and a form6list code (7901 or 7904) and MDIParent1 is disabled,
' except when StockSearchType is 1 in the name lookup. CurrCharge must run after the row cells are
' filled, because it derives the amount cells from them. Each routine reports exceptions through
' ERROR_CODE and does not rethrow them.
Imports System.Data.OleDb

Partial Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the current row from the item whose Itmno equals accno. Blank or whitespace-only input
    ''' returns at once and touches nothing.
    ''' </summary>
    Function Itm_No01(ByVal accno As String)
        Try
            If Trim(accno) = "" Then Exit Function
            Dim MyConn As New OleDbConnection
            Dim MyComm As New OleDbDataAdapter
            Dim MyTb As New DataTable
            MyConn = New OleDbConnection(SqlProviderStr)
            ' The table name is itms followed by Brn_NO, so each branch value reads its own table.
            ' When several rows share the number, ordering by Dnum makes the lowest Dnum the one
            ' that is used.
            MyComm = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", MyConn)
            ' OleDb placeholders are positional, so only the order of added parameters matters,
            ' not the name given here.
            MyComm.SelectCommand.Parameters.AddWithValue("@Itmno", accno)
            MyTb = New DataTable("CustTbl")
            MyComm.Fill(MyTb)
            If MyTb.Rows.Count() = 0 Then
                ' The cell position is kept in QS_ROWNO and QS_COLNO while Form45 is open. After
                ' PrepEmptyRpw clears the row, the typed number survives only in Form45's search
                ' box.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex()
                C1.Visible = False

                form6list = 7901
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                PrepEmptyRpw(DGV1.CurrentRow.Index)   'clears all fields  in the RowNo
            Else

                ' Each text field is trimmed and copied to its cell. A blank field writes an empty
                ' cell and also clears C1.Text.
                If Trim(MyTb.Rows(0).Item("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(MyTb.Rows(0).Item("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(MyTb.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(MyTb.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(MyTb.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    ' FormatNumber rounds to DECIMAL_NO places, so cell 26 holds formatted text,
                    ' e.g. 12 with DECIMAL_NO 2 becomes "12.00".
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(MyTb.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Quantity starts at 1 for a newly chosen item, so the first charge is one unit's
                ' price less discount.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(MyTb.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(MyTb.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(MyTb.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' CurrCharge reads cells 6, 7, 8 and 12, which must already hold values written
                ' above or left in the row.
                CurrCharge(DGV1.CurrentRow.Index)
            End If

            ' Both the found and not-found branches reach this point, so the table is emptied, the
            ' adapter disposed and the connection closed after either one.
            MyTb.Clear()
            MyComm.Dispose()
            MyConn.Close()

        Catch ex As Exception

            Dim st As New StackTrace(ex, True)
            ' The last argument is the text of the stack trace after its final letter "e",
            ' trimmed.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Function
    ''' <summary>
    ''' Passes the name lookup to FillDgvWithItemName along with this grid, C1 and the codes "7904"
    ''' and "031". Only exception reporting is done here.
    ''' </summary>
    Function ItmName_info(ByVal ItmName As String)
        Try
            FillDgvWithItemName(ItmName, DGV1, C1, "7904", "031")
        Catch ex As Exception

            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Follows the same flow as Itm_No01 but matches on ItmName1. On a match it fills cell 1 with
    ''' ItmNo, where Itm_No01 fills cell 2 with the name.
    ''' </summary>
    Function ItmName_info01(ByVal ItmName As String)
        Try
            If Trim(ItmName) = "" Then Exit Function
            Dim MyConn As New OleDbConnection
            Dim MyComm As New OleDbDataAdapter
            Dim MyTb As New DataTable
            MyConn = New OleDbConnection(SqlProviderStr)
            MyComm = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", MyConn)
            MyComm.SelectCommand.Parameters.AddWithValue("@ItmName1", ItmName)
            MyTb = New DataTable("CustTbl")
            MyComm.Fill(MyTb)
            If MyTb.Rows.Count() = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex()
                C1.Visible = False
                ' With StockSearchType 1 no Form45 opens, yet the row is still cleared and C1
                ' stays hidden.
                If StockSearchType = 1 Then
                Else
                    form6list = 7904
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                PrepEmptyRpw(DGV1.CurrentRow.Index)   'clears all fields  in the RowNo
            Else
                ' From here the copy order and blank handling match Itm_No01, including quantity 1
                ' and the final CurrCharge call.
                If Trim(MyTb.Rows(0).Item("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(MyTb.Rows(0).Item("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(MyTb.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(MyTb.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(MyTb.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(MyTb.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(MyTb.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(MyTb.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(MyTb.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(MyTb.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                CurrCharge(DGV1.CurrentRow.Index)
            End If

            MyTb.Clear()
            MyComm.Dispose()
            MyConn.Close()

        Catch ex As Exception

            Dim st As New StackTrace(ex, True)
            ' Errors here are reported under this method's name, which comes from reflection on
            ' the running method.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Resets cells 0 to 26 of one row. Quantity and the cell 12 divisor go to 1 and the amount cells go to 0, so
    ''' CurrCharge can multiply them. Cell 26 is set to "" and not 0.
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
            DGV1.Rows(TRowNo).Cells(10).Value = ""  'Batch No
            DGV1.Rows(TRowNo).Cells(11).Value = ""
            DGV1.Rows(TRowNo).Cells(12).Value = 1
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
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the row's amount: cell 9 becomes quantity (cell 6) times price (cell 7) less a
    ''' percentage discount (cell 8). Cell 13 becomes cell 9 divided by cell 12. The arithmetic
    ''' works on cell values through late binding, so formatted text such as "2.00" converts back to
    ''' a number.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            ' Blank cells get defaults first: 1 for the quantity and the cell 12 divisor, and 0
            ' for price, discount and the amount cells. This gives the products and the division
            ' below numeric operands.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            ' The gross amount is written first, and the discount step below subtracts from it.
            DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' A blank or zero discount leaves the gross amount as it is.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or _
               DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
            Else
                ' Example: quantity 2, price 50 and discount 10 give 100 - 100 / 100 * 10 = 90,
                ' shown as "90.00" with DECIMAL_NO 2.
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value - ((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100 * DGV1.Rows(CurrRowNo).Cells(8).Value), DECIMAL_NO)
            End If
            ' A non-blank discount whose Val is 0 resets cell 9 to the plain gross amount,
            ' quantity times price.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value.ToString) <> "" And Val(DGV1.Rows(CurrRowNo).Cells(8).Value) = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            Else
            End If
            ' Cell 13 of the grid's current row gets that row's cell 9 divided by its cell 12.
            ' With cell 12 at its default of 1, an amount of 90.00 stays 90.00.
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception

            Dim st As New StackTrace(ex, True)
            ' Text in a numeric cell that cannot convert makes the arithmetic throw. The error is
            ' reported, and cells written before the failure keep their new values.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
