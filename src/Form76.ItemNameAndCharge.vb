' Looks up an item by its name in the branch's itms table, fills the current row of the DGV1 grid
' from the first match, and then recalculates that row's amounts. ItmName_info01 is the entry
' point. When a match exists, it copies names, unit, price, discount and VAT data into fixed cell
' indexes and calls CurrCharge. When none exists, it may open Form45 with the typed name, and it
' then blanks the row through PrepEmptyRpw. CurrCharge reads the cells that ItmName_info01 writes
' (1, 6, 7, 8, 26, 31), so those indexes must stay in step across the three methods, and every
' method reports exceptions to ERROR_CODE instead of rethrowing.
Imports System.Data.OleDb

Partial Public Class Form76
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns no value; callers use it for its effects on the current grid row. A blank or
    ''' whitespace-only name does nothing at all, so the row is neither filled nor cleared.
    ''' </summary>
    Public Function ItmName_info01(ByVal ItmName As String)
        Try
            If Trim(ItmName) = "" Then Exit Function
            Dim CONX As OleDbConnection = New OleDbConnection
            Dim adp_EMP As OleDbDataAdapter = New OleDbDataAdapter
            Dim dt_EMP As DataTable = New DataTable
            CONX = New OleDbConnection(SqlProviderStr)
            ' The table name is built by appending Brn_NO, while the item name goes in as a
            ' parameter. When several items share the name, ORDER BY Dnum ASC makes the one with
            ' the lowest Dnum the one used, since only Rows(0) is read below.
            adp_EMP = New OleDbDataAdapter("SELECT * from itms" + Brn_NO + " WHERE ItmName1 = ? ORDER BY Dnum ASC", CONX)
            ' OleDb binds ? placeholders by position, not by name, so this single parameter must
            ' stay the only one and keep its place.
            adp_EMP.SelectCommand.Parameters.AddWithValue("?", ItmName)
            dt_EMP = New DataTable("CustTbl")
            ' Fill opens the closed connection itself and closes it again when done.
            adp_EMP.Fill(dt_EMP)
            If dt_EMP.Rows.Count = 0 Then
                ' No item has this name. The grid position is saved in the shared QS_ROWNO and
                ' QS_COLNO before anything else changes it.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' With StockSearchType 1 no search form appears; either way the row is cleared
                ' below.
                If StockSearchType = 1 Then
                Else
                    form6list = 7604
                    My.Forms.Form45.searchTxt.Text = ItmName
                    My.Forms.Form45.searchTxt.Focus()
                    My.Forms.Form45.searchTxt.Select()
                    ' The main MDI window is disabled while Form45 is open, with the typed name
                    ' preloaded in its search box. Show is modeless, so the row clearing below
                    ' runs at once without waiting for Form45.
                    My.Forms.MDIParent1.Enabled = False
                    My.Forms.Form45.Show()
                End If
                Call PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Each text field is trimmed and copied to its fixed cell; a blank field writes an
                ' empty cell and also clears C1.Text.
                If Trim(dt_EMP.Rows(0).Item("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(dt_EMP.Rows(0).Item("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt_EMP.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt_EMP.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt_EMP.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt_EMP.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt_EMP.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt_EMP.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt_EMP.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    ' Cell 26 is one of the three factors CurrCharge multiplies, so a blank
                    ' ItmUnitF1 becomes 0 and gives a gross of 0.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt_EMP.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Cell 6 is reset to 1 for every newly found item, replacing whatever the row
                ' held.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(dt_EMP.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt_EMP.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(dt_EMP.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt_EMP.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' A blank ChkRVat counts as no VAT. Otherwise it is converted to Boolean from its
                ' text; a non-Boolean value throws, so control goes to the Catch and CurrCharge is
                ' not reached for this line.
                If Trim(dt_EMP.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso Trim(dt_EMP.Rows(0).Item("ChkRVat").ToString) Then
                    ' VatRPer feeds cell 31, the percentage CurrCharge applies to the net amount;
                    ' the account and number fields in cells 34 to 37 are copied as stored,
                    ' without formatting.
                    If Trim(dt_EMP.Rows(0).Item("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dt_EMP.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(dt_EMP.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dt_EMP.Rows(0).Item("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(dt_EMP.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dt_EMP.Rows(0).Item("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(dt_EMP.Rows(0).Item("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dt_EMP.Rows(0).Item("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(dt_EMP.Rows(0).Item("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dt_EMP.Rows(0).Item("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' Without VAT only cell 31 is zeroed; cells 34 to 37 keep whatever the row
                    ' already held.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' Runs only for a found item and only when no conversion above threw.
                Call CurrCharge(DGV1.CurrentRow.Index)
            End If
            dt_EMP.Clear()
            adp_EMP.Dispose()
            CONX.Close()
        Catch ex As Exception
            ' The last argument is the trimmed text after the final "e" in the stack trace string;
            ' with file information in an English trace, that is the line number.
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Blanks the given row: text cells become "" and numeric cells become 0, except cell 6, which
    ''' is set to 1. Cells 27 to 37 are not touched. Because cell 1 ends up empty, a later
    ''' CurrCharge on this row exits at its first check.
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
            DGV1.Rows(TRowNo).Cells(38).Value = 0
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates one row's amounts from its cells and writes them back. It does nothing when
    ''' cell 1 is blank, so only rows with an item number are priced. Returns no value.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
            ' Blank inputs get defaults first (cells 6 and 12 get 1, the rest 0), so the
            ' arithmetic below does not work on empty strings. Cell 26 gets no default here.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(31).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(29).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, DECIMAL_NO)
            ' Gross in cell 29 is cell 6 times cell 26 times cell 7; for 2 × 1 × 50 it is 100.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' With no discount percentage, the net in cell 9 equals the gross. Otherwise cell 30
            ' holds gross / 100 × cell 8 (unformatted), and cell 9 is the gross minus that. A 10
            ' percent discount on 100 gives 10 and a net of 90.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                DGV1.Rows(CurrRowNo).Cells(30).Value = (((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value) * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If
            ' VAT in cell 32 is cell 31 percent of the net, and cell 33 is net plus VAT as a raw
            ' Double: 15 percent on 90 gives 13.5 and 103.5.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value / 100, DECIMAL_NO)
            DGV1.Rows(CurrRowNo).Cells(33).Value = (Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value))
            ' Cell 13 is the net divided by cell 12, worked on DGV1.CurrentRow; ItmName_info01
            ' passes that same row's index. With cell 12 at 1 it equals the net, 90.
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
