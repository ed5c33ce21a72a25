' Drives entry into the item grid DGV1 through the overlay editor C1 and keeps the grid's running
' totals. When C1 is left with Up or Down, its text is written into the current cell, a lookup
' chosen by the column runs, CalAmount formats the row's numeric cells and CurrCharge recomputes
' the row for numeric columns. TOT_DBCR then sums every filled row into the total labels and text
' boxes; it runs after every key release in C1 except Tab. Itm_No01 fills a row straight from the
' branch's itms table, or opens Form45 to search when nothing matches. Each method reports its
' errors to ERROR_CODE with the form caption, the method name and the part of the stack trace
' after its last letter e, instead of letting them propagate.
Imports System.Data.OleDb
Imports System.Data.Sql

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tab discards the edit, Up or Down commits it, and F3 copies the value from the same column
    ''' of the row above into C1.
    ''' </summary>
    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try


            ' Exit Sub leaves before the TOT_DBCR call at the end, so a discarded edit leaves the
            ' totals as they were.
            If (e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            ElseIf (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                ' The text is written into the cell first, so the lookups below find the typed
                ' value in the grid.
                DGV1.CurrentCell.Value = C1.Text
                ' Column 1 takes an item number and column 3 an item name; blank text skips every
                ' lookup.
                If DGV1.CurrentCell.ColumnIndex = 1 And Trim(C1.Text) <> "" Then
                    Itm_No(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 3 And Trim(C1.Text) <> "" Then
                    ItmName_info(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 10 And Trim(C1.Text) <> "" Then
                    CostName_info(C1.Text, 7303)

                End If
                ' A unit can only be resolved once column 1 of the same row holds an item number,
                ' which UnitInfo receives along with the typed unit.
                If DGV1.CurrentCell.ColumnIndex = 5 And Trim(C1.Text) <> "" And Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value) <> "" Then
                    UnitInfo(Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value), C1.Text)
                End If

                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                ' CalAmount runs before CurrCharge, so CurrCharge is called with the row's numeric
                ' cells already formatted or defaulted.
                CalAmount(DGV1.CurrentRow.Index)
                If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
                Or DGV1.CurrentCell.ColumnIndex = 13 Then
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                DGV1.Select()
            ElseIf e.KeyCode = Keys.F3 Then
                ' On the first row there is no row above, so C1 keeps its text.
                If DGV1.CurrentRow.Index > 0 Then
                    C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                End If
                If DGV1.CurrentCell.ColumnIndex = 1 Or DGV1.CurrentCell.ColumnIndex = 2 Then
                    TOT_DBCR()
                End If

            End If
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Formats or defaults the numeric cells 6, 7, 8, 9, 12 and 13 of row TRowno, but only when the
    ''' grid's current cell is in one of those columns. With DECIMAL_NO at 2, a 3 in cell 7 becomes
    ''' 3.00.
    ''' </summary>
    Private Sub CalAmount(ByVal TRowno As Integer)
        Try

            If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
        Or DGV1.CurrentCell.ColumnIndex = 13 Then
                ' Trim turns an empty or Nothing cell into "", which selects the default. Cells 6
                ' and 12 default to 1 and the rest to 0, so a row without a quantity counts as
                ' one.
                If Trim(DGV1.Rows(TRowno).Cells(6).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(6).Value = 1
                End If

                If Trim(DGV1.Rows(TRowno).Cells(7).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(7).Value = FormatNumber(DGV1.Rows(TRowno).Cells(7).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(7).Value = 0
                End If

                If Trim(DGV1.Rows(TRowno).Cells(8).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(8).Value = FormatNumber(DGV1.Rows(TRowno).Cells(8).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(8).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(9).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(9).Value = FormatNumber(DGV1.Rows(TRowno).Cells(9).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(12).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(12).Value = FormatNumber(DGV1.Rows(TRowno).Cells(12).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(12).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(13).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(13).Value = FormatNumber(DGV1.Rows(TRowno).Cells(13).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(13).Value = 0
                End If
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub C1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus

    End Sub
    Private Sub TOT_DBCR()
        Try
            ' The two labels are cleared first; if the loop throws, they stay blank while the text
            ' boxes keep their earlier values.
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim TDISCAm As Double = 0
            Dim TVatAm As Double = 0
            Dim TTHPrice As Double = 0
            Dim ITMQNT As Double = 0
            For I As Integer = 0 To DGV1.RowCount - 1
                ' The grid's empty new row is left alone: on Mono a value written into it adds
                ' another row, and its CellValueChanged brings this back for that row without end.
                If DGV1.Rows(I).IsNewRow Then Continue For
                ' Blank cells are set to 0 in the grid itself, so the sums below always multiply
                ' and add numbers.
                If Trim(DGV1.Rows(I).Cells(9).Value) = "" Then DGV1.Rows(I).Cells(9).Value = 0
                If Trim(DGV1.Rows(I).Cells(38).Value) = "" Then DGV1.Rows(I).Cells(38).Value = 0
                If Trim(DGV1.Rows(I).Cells(6).Value) = "" Then DGV1.Rows(I).Cells(6).Value = 0
                If Trim(DGV1.Rows(I).Cells(7).Value) = "" Then DGV1.Rows(I).Cells(7).Value = 0
                If Trim(DGV1.Rows(I).Cells(8).Value) = "" Then DGV1.Rows(I).Cells(8).Value = 0

                ' Per row: the discount total adds cell 9, the cost total adds cell 38 times cell
                ' 6, and the gross total adds cell 6 times cell 7. For a row with 6 = 2, 7 = 10,
                ' 38 = 8 and 9 = 1, these grow by 1, 16 and 20.
                TDISCAm += (DGV1.Rows(I).Cells(9).Value)
                TTHPrice += (DGV1.Rows(I).Cells(38).Value * DGV1.Rows(I).Cells(6).Value)
                TVatAm += (DGV1.Rows(I).Cells(6).Value * DGV1.Rows(I).Cells(7).Value)
                ' Rows without an item number still count toward the money totals, but their
                ' quantity is left out of ITMQNT.
                If DGV1.Rows(I).Cells(1).Value Is Nothing OrElse DGV1.Rows(I).Cells(1).Value Is DBNull.Value OrElse String.IsNullOrEmpty(DGV1.Rows(I).Cells(1).Value.ToString()) Then Continue For
                ITMQNT += (DGV1.Rows(I).Cells(6).Value)

            Next I
            ' Quantity and the gross amount are shown unformatted, while cost and discount are
            ' formatted to DECIMAL_NO places.
            TxtItmQnt.Text = ITMQNT
            LblAmWithoutDisc.Text = TVatAm
            TxtInvCost.Text = FormatNumber(TTHPrice, DECIMAL_NO)
            LblAmontBDisc.Text = FormatNumber(TDISCAm, DECIMAL_NO)
            ' TxtAmntTot is the discount label's text formatted again, so it shows the same total.
            TxtAmntTot.Text = FormatNumber(LblAmontBDisc.Text, DECIMAL_NO)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Index of the column whose DisplayIndex is one past CurColDisplayIndex, which
    ''' lets navigation follow the order the user sees rather than the column order. TCurrRow is not
    ''' used.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Try
            Dim TCurrColIndex As Integer
            For i As Integer = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns(i).DisplayIndex = CurColDisplayIndex + 1 Then
                    TCurrColIndex = DGV1.Columns(i).Index
                    Exit For
                End If
            Next
            ' When no column follows, as at the last displayed column, TCurrColIndex keeps its
            ' initial 0, so the first column is returned.
            selectnextcol = TCurrColIndex
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Delegates the item-number lookup to the shared FillDgvWithItemNo with this form's grid,
    ''' editor and fixed codes.
    ''' </summary>
    Function Itm_No(ByVal accno As String)
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "7301", "032")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Looks up an item number in the branch table whose name is itms followed by Brn_NO and fills
    ''' the current row from the first match by Dnum.
    ''' </summary>
    Function Itm_No01(ByVal accno As String)
        Try
            ' A blank number returns at once, with no query and no search form.
            If Trim(accno) = "" Then Exit Function
            Dim conn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            conn = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", conn)
            ' The number goes in as an OleDb positional parameter, while the branch number is
            ' concatenated into the table name.
            da.SelectCommand.Parameters.AddWithValue("?", accno)
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            ' With no match, the current row and column are saved in QS_ROWNO and QS_COLNO so the
            ' search in Form45 can write its choice back there. MDIParent1 is disabled while
            ' Form45 is open, and PrepEmptyRpw then prepares the row.
            If dt.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7301

                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                PrepEmptyRpw(DGV1.CurrentRow.Index)

            Else
                ' Each field is copied trimmed; a blank field writes an empty cell and also clears
                ' C1.
                If Trim(dt.Rows(0).Item("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(dt.Rows(0).Item("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(dt.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' A new line always starts with a quantity of 1.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(dt.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else

                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else

                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' CurrCharge runs only after price and discount are in place, so the row is
                ' computed from the looked-up values.
                CurrCharge(DGV1.CurrentRow.Index)

            End If
            dt.Clear()
            da.Dispose()
            ' Fill opens a closed connection and closes it again itself, so here the connection is
            ' only released.
            conn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function


    ''' <summary>
    ''' Delegates the item-name lookup to the shared FillDgvWithItemName, with a different code from
    ''' the item-number path.
    ''' </summary>
    Function ItmName_info(ByVal ItmName As String)
        Try
            FillDgvWithItemName(ItmName, DGV1, C1, "7304", "032")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function


End Class
