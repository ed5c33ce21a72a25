' Fills the grid row being edited from an item record found by its first name, or blanks the row
' and opens a search form when nothing matches. The row's amounts are then recomputed.
' ItmName_info01 reads a branch-specific items table and copies fields into fixed cell columns of
' DGV1, then calls CurrCharge. PrepEmptyRpw resets a row to default cell values. All three methods
' work on DGV1's current row, format numbers with DECIMAL_NO, and rely on the same cell indices
' for quantity (6), price (7), discount (8), total (9), divisor (12) and per-unit result (13).
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Data.OleDb
Imports System.Reflection
Imports Zen.Barcode
Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank or whitespace-only name returns at once, without touching the database or the grid.
    ''' </summary>
    Function ItmName_info01(ByVal ItmName As String)
        Try
            If Trim(ItmName) = "" Then Exit Function

            Dim cn As OleDbConnection = New OleDbConnection
            Dim da As OleDbDataAdapter = New OleDbDataAdapter
            Dim dt As DataTable = New DataTable
            cn = New OleDbConnection(SqlProviderStr)
            ' The table name is "itms" followed by Brn_NO, while the item name is bound as a
            ' positional parameter. Ordering by Dnum means that when several items share a name,
            ' row 0 is the one with the lowest Dnum.
            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("?", ItmName)
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            If dt.Rows.Count = 0 Then
                ' Before the row is cleared, the current cell position is saved in QS_ROWNO and
                ' QS_COLNO and C1 is hidden.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' When StockSearchType is 1, no form is opened. Otherwise Form45 is shown with the
                ' typed name as its search text, form6list is set to 7304, and the MDI parent is
                ' disabled.
                If StockSearchType = 1 Then
                Else
                    form6list = 7304
                    My.Forms.Form45.searchTxt.Text = ItmName
                    My.Forms.Form45.searchTxt.Focus()
                    My.Forms.Form45.searchTxt.Select()
                    My.Forms.MDIParent1.Enabled = False
                    My.Forms.Form45.Show()
                End If
                ' The row is reset whichever search path was taken, so the unmatched name does not
                ' stay in the grid.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' In these one-line Ifs, both statements after Else belong to the Else. So C1 is
                ' cleared only when the field is empty; a non-empty field is copied trimmed.
                If Trim(dt.Rows(0).Item("ItmNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(dt.Rows(0).Item("ItmNo").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = "" : C1.Text = ""
                If Trim(dt.Rows(0).Item("ItmName2").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0).Item("ItmName2").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = "" : C1.Text = ""
                If Trim(dt.Rows(0).Item("ItmName3").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0).Item("ItmName3").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = "" : C1.Text = ""
                If Trim(dt.Rows(0).Item("ItmUnit1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0).Item("ItmUnit1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = "" : C1.Text = ""
                ' Numeric fields are written with DECIMAL_NO decimals, and an empty field becomes
                ' a formatted zero.
                If Trim(dt.Rows(0).Item("ItmUnitF1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0).Item("ItmUnitF1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                ' Quantity always starts at 1 for a newly looked-up item.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(dt.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                If Trim(dt.Rows(0).Item("PDisc").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0).Item("PDisc"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                ' The total and per-unit cells are recalculated from the quantity, price and
                ' discount just written.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            dt.Clear()
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ' The error is passed to ERROR_CODE with the form title, the method name, the error
            ' number, and the trimmed stack-trace text after its last letter "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Cells 0 to 26 are reset in order. Cells 6 and 12 get 1, cells 7, 8, 9, 13, 19 and 20 get 0,
    ''' and the rest get empty strings. These are raw values, not FormatNumber output.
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
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(VB.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Computes the line total in cell 9 as quantity times price less a percentage discount, then
    ''' cell 13 as that total divided by cell 12.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            ' Blank cells are filled before any arithmetic runs, with 1 for the multiplier and
            ' divisor cells (6 and 12) and 0 for the others.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)

            ' The gross total comes first. For example, quantity 2 at price 50 gives 100.
            DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)

            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then

            Else
                ' Cell 8 is read as a percent of the gross. Continuing the example, a discount of
                ' 10 gives 100 - (100 / 100 * 10) = 90.
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value - ((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100 * DGV1.Rows(CurrRowNo).Cells(8).Value), DECIMAL_NO)
            End If
            ' A discount whose Val is zero puts the undiscounted gross back into cell 9.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value.ToString) <> "" And Val(DGV1.Rows(CurrRowNo).Cells(8).Value) = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            Else

            End If


            ' This step indexes DGV1.CurrentRow rather than CurrRowNo. The two are the same row
            ' when called from ItmName_info01. With total 90 and cell 12 at 1, the result is 90.
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO)

        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(VB.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
