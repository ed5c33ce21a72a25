' Fills a row of the DGV1 item grid from the branch's itms table and works out that row's charge.
' ItmName_info01 looks up an item by its first name. On a match it copies the first record's code,
' other names, unit, unit factor, price and discount into fixed cell positions, sets quantity to
' 1, then calls CurrCharge. With no match it clears the row through PrepEmptyRpw and, unless
' StockSearchType is 1, opens Form45 preloaded with the typed name while MDIParent1 is disabled.
' Each method reports exceptions to ERROR_CODE instead of rethrowing them.
Imports System.Reflection

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns no value; callers rely only on its effect on the current grid row. A blank or
    ''' whitespace-only name exits before any database work and leaves the row untouched.
    ''' </summary>
    Public Function ItmName_info01(ByVal ItmName As String)

        Try


            If Trim(ItmName) = "" Then
                Exit Function
            End If

            Dim cn As New OleDb.OleDbConnection
            Dim da1 As New OleDb.OleDbDataAdapter
            Dim ds1 As New DataTable
            cn = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is built from Brn_NO, so each branch reads its own itms table. The
            ' item name goes through an OleDb positional placeholder, where order, not the "?"
            ' name, binds the value. Sorting by Dnum means that when several items share ItmName1,
            ' the one with the lowest Dnum comes first.
            da1 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", cn)
            da1.SelectCommand.Parameters.AddWithValue("?", ItmName)
            ds1 = New DataTable("CustTbl")
            da1.Fill(ds1)

            If ds1.Rows.Count = 0 Then
                ' Stores the grid row and column in shared fields before another window may take
                ' focus.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' When StockSearchType is 1, no window opens and the row is only cleared. Any
                ' other value sends the typed name to Form45, sets form6list to 7304 and disables
                ' MDIParent1 while Form45 is shown.
                If StockSearchType = 1 Then
                Else
                    form6list = 7304
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                ' This runs on both sides of the search choice, so an unknown name never leaves an
                ' earlier item's values in the row.
                Call PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Only the first record is used. A blank column writes an empty string, or a
                ' formatted zero for numeric cells, and also clears C1.Text.
                If Trim(ds1.Rows(0).Item("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(ds1.Rows(0).Item("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(ds1.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(ds1.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(ds1.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(ds1.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(ds1.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(ds1.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(ds1.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(ds1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Quantity always starts at 1 for a newly matched item, whatever the cell held
                ' before.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(ds1.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(ds1.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(ds1.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(ds1.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' CurrCharge reads cells 6, 7 and 8, so it must run after quantity, price and
                ' discount are written.
                Call CurrCharge(DGV1.CurrentRow.Index)
            End If


            ' These lines release the table, adapter and connection after either branch. An
            ' exception jumps straight to the handler and skips them.
            ds1.Clear()
            da1.Dispose()
            cn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)

            ' Passes the error text, the form caption joined with the method name, and the
            ' stack-trace text after its last letter "e". With file info requested, the trace ends
            ' in "line N", so this usually yields the source line number.
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Function
#Region " Functions ---- "
    ''' <summary>
    ''' Resets cells 0 to 26 of the given row. Text columns become empty strings, quantity in cell 6
    ''' becomes 1, and cells 7, 8, 9, 12, 13, 19 and 20 become 0. Cell 26 holds a formatted number
    ''' on a match, but here it is reset to an empty string.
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
            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub

#End Region

#Region " Functions ----- "

    ''' <summary>
    ''' Blank cells first get defaults (1 for cells 6 and 12, 0 for cells 7, 8, 9 and 13) so the
    ''' arithmetic below never meets an empty string. The cells hold formatted strings, and the
    ''' multiplication relies on late-bound conversion back to numbers.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            End If
            ' The gross amount is quantity times price; for example, 2 × 50 gives 100.
            DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
            Else
                ' Cell 8 is a percentage taken off the gross. With quantity 2, price 50 and
                ' discount 10, the result is 100 − (100 / 100 × 10) = 90.
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value - ((((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value)), DECIMAL_NO)
            End If
            ' A non-blank cell 8 whose Val is 0 puts cell 9 back to the plain gross, the same
            ' result as having no discount.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value.ToString) <> "" And Val(DGV1.Rows(CurrRowNo).Cells(8).Value) = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            Else
            End If

            ' This line works on the grid's current row instead of CurrRowNo; when called from
            ' ItmName_info01 they are the same row. With cell 9 at 90 and cell 12 at its default
            ' of 1, cell 13 becomes 90.
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)

            Call ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Function

#End Region

End Class
