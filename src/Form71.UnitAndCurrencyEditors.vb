' Looks up units of measure and cost names for the current row of DGV1, and drives the CmbCurrency
' editor that floats over that grid. UnitInfo and CostName_info read OleDb tables whose names end
' in Brn_NO, using SqlProviderStr, and write the matched name and factor back into the current
' row. When nothing matches, they store the position in QS_ROWNO and QS_COLNO, set form27list,
' show Form27 and disable the MDI parent. The Enter key in CmbCurrency commits its text, sends
' C1.Text to a lookup chosen by column, then moves to the next editable cell and calls
' mouse_Dclick_dgv1. Every method except the down-arrow handler passes exceptions to ERROR_CODE.
Imports System.Data.OleDb
Imports ADODB


Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the unit name (cell 5) and unit factor (cell 26) of the current row from the first
    ''' itms row for ItmNo. If cell 5 holds a number from 1 to 5, that number picks the unit slot
    ''' directly. Otherwise UnitName is matched against the five unit names. It returns no value;
    ''' callers only see its side effects on the grid and on ItmNoForUnits.
    ''' </summary>
    Public Function UnitInfo(ByVal ItmNo As String, ByVal UnitName As String)
        Try


            ' ItmNoForUnits is cleared first, so it stays empty when the row has no item number,
            ' and it is set from cell 1 even if UnitName later turns out to be blank. The query
            ' itself uses the ItmNo parameter, not cell 1.
            ItmNoForUnits = ""

            If Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString) = "" Then Exit Function
            ItmNoForUnits = Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString)

            ' A blank unit name ends the method before any database work.
            If Trim(UnitName) = "" Then Exit Function
            Dim CONN As New OleDbConnection
            CONN = New OleDbConnection(SqlProviderStr)
            ' Using disposes the connection whether the block ends normally, through GoTo a, or
            ' through an exception.
            Using CONN
            CONN.Open()

            Dim DAORS As New OleDb.OleDbDataAdapter
            Dim DTSTOCOK As New DataTable
            ' The table name is built by concatenation, while the item number is bound as a
            ' parameter. OleDb binds "?" markers by position, so the order of AddWithValue calls
            ' is what counts. Ordering by Dnum makes Rows(0) the row with the lowest Dnum.
            DAORS = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", CONN)
            DAORS.SelectCommand.Parameters.AddWithValue("?", ItmNo & "")
            DTSTOCOK = New DataTable("Cust26002bl")
            DAORS.Fill(DTSTOCOK)

            If DTSTOCOK.Rows.Count > 0 Then
                ' Numeric branch: Val reads the leading number of cell 5. For example, "3" selects
                ' ItmUNIT3: its trimmed name goes into cell 5 and ItmUnitF3, formatted to
                ' DECIMAL_NO places, goes into cell 26. A blank factor gives 1, and a blank unit
                ' name clears cell 5 and also sets the factor to 1. A value such as 2.5 passes the
                ' range test but matches no whole-number branch, so it falls through to the
                ' exact-match query below.
                If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) > 0 And Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) <= 5 Then
                    If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 1 Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT1").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT1").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                        End If
                        ' Jumping to a skips the second query and the Form27 fallback, because the
                        ' slot has already been resolved.
                        GoTo a
                    ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 2 Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT2").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT2").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF2").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF2"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                        End If
                        GoTo a
                    ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 3 Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT3").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT3").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF3").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF3"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                        End If
                        GoTo a
                    ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 4 Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT4").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT4").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF4").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF4"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                        End If
                        GoTo a
                    ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 5 Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT5").ToString) <> "" Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT5").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF5").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF5"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                        Else
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                        End If
                        GoTo a
                    End If
                Else
                    ' Text branch: slots 1 to 5 are tried in order, and the first non-blank name
                    ' that contains UnitName wins. String.Contains is case-sensitive and matches
                    ' substrings, so with UnitName "box", ItmUNIT1 "Carton" and ItmUNIT2 "box12",
                    ' slot 2 is chosen.
                    If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT1").ToString) <> "" Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT1").ToString).Contains(UnitName) Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT1").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                            GoTo a
                        End If
                    End If

                    ' The blank-name guard on each slot stops an empty unit column from being
                    ' tested with Contains.
                    If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT2").ToString) <> "" Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT2").ToString).Contains(UnitName) Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT2").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF2").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF2"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                            GoTo a
                        End If
                    End If

                    If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT3").ToString) <> "" Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT3").ToString).Contains(UnitName) Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT3").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF3").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF3"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                            GoTo a
                        End If
                    End If

                    If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT4").ToString) <> "" Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT4").ToString).Contains(UnitName) Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT4").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF4").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF4"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                            GoTo a
                        End If
                    End If

                    ' If slot 5 also fails, control reaches the exact-match query with the cell
                    ' unchanged.
                    If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT5").ToString) <> "" Then
                        If Trim(DTSTOCOK.Rows(0).Item("ItmUNIT5").ToString).Contains(UnitName) Then
                            DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DTSTOCOK.Rows(0).Item("ItmUNIT5").ToString)
                            If Trim(DTSTOCOK.Rows(0).Item("ItmUnitF5").ToString) <> "" Then
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DTSTOCOK.Rows(0).Item("ItmUnitF5"), DECIMAL_NO)
                            Else
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                            End If
                            GoTo a
                        End If
                    End If
                End If
            Else

            End If


            ' Reached when the item has no itms row, no slot contains UnitName, or cell 5 held an
            ' in-range number that is not whole. The table and adapter are reset before the
            ' stricter query is built.
            DTSTOCOK.Clear()
            DAORS.Dispose()

            ' This query needs an exact match of UnitName in any of the five unit columns, not a
            ' substring.
            DAORS = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? And (ItmUNIT1 = ? or ItmUNIT2 = ?" & _
                                         "  or ItmUNIT3 = ? or ItmUNIT4 = ? or ItmUNIT5 = ?) ORDER BY Dnum ASC", CONN)
            DAORS.SelectCommand.Parameters.AddWithValue("?", ItmNo & "")
            ' The item number comes first, then UnitName once for each of the five unit markers,
            ' matching the order of the six "?" markers.
            DAORS.SelectCommand.Parameters.AddWithValue("?", UnitName)
            DAORS.SelectCommand.Parameters.AddWithValue("?", UnitName)
            DAORS.SelectCommand.Parameters.AddWithValue("?", UnitName)
            DAORS.SelectCommand.Parameters.AddWithValue("?", UnitName)
            DAORS.SelectCommand.Parameters.AddWithValue("?", UnitName)
            DTSTOCOK = New DataTable("Cust26002bl")
            DAORS.Fill(DTSTOCOK)


            ' An exact match leaves the grid as it is; only a miss changes the row.
            If DTSTOCOK.Rows.Count > 0 Then

            Else
                ' On a miss, the row and column are saved to QS_ROWNO and QS_COLNO and C1 is
                ' emptied and hidden. Form27 is opened with list code 6002 while the MDI parent is
                ' disabled, and the unit cell is cleared.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Text = ""
                C1.Visible = False
                form27list = 6002
                Form27.Show()
                MdiParent.Enabled = False

                DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
            End If

            DTSTOCOK.Clear()
            DAORS.Dispose()
' Every resolved case jumps straight to this label, skipping the disposal steps above it.
a:
            CONN.Close()
            End Using
        Catch ex As Exception
            ' The last argument is the text after the last lowercase "e" in the stack trace,
            ' trimmed; for "...abcde 17" it is "17".
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Looks up CostName in the cod table among rows with DSECONDRY = 0, and takes the first row
    ''' ordered by dcode1. The caller supplies the list code for Form27; the Enter handler passes
    ''' 7103.
    ''' </summary>
    Public Function CostName_info(ByVal CostName As String, ByVal Costform27list As Integer)
        Try
            If Trim(CostName) = "" Then Exit Function

            Dim CONN As New OleDbConnection
            CONN = New OleDbConnection(SqlProviderStr)
            Using CONN
            CONN.Open()

            Dim DAORS As New OleDb.OleDbDataAdapter
            Dim DTSTOCOK As New DataTable
            DAORS = New OleDbDataAdapter("SELECT * FROM cod" & Brn_NO & " WHERE dNAME = ? AND DSECONDRY = 0 ORDER BY dcode1", CONN)
            DAORS.SelectCommand.Parameters.AddWithValue("?", CostName)
            DTSTOCOK = New DataTable("Cust26001bl")
            DAORS.Fill(DTSTOCOK)


            If DTSTOCOK.Rows.Count > 0 Then
                ' Only the first row is used, and a blank dNAME leaves cell 10 unchanged. Because
                ' the query compares dNAME exactly, a match writes back the stored form of the
                ' name.
                If Trim(DTSTOCOK.Rows(0).Item("dNAME").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = DTSTOCOK.Rows(0).Item("dname").ToString
            Else
                ' On a miss, the same Form27 steps as in UnitInfo run with the caller's list code,
                ' but C1.Text is left as it was.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form27list = Costform27list
                Form27.Show()
                MdiParent.Enabled = False
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = ""
            End If

            DTSTOCOK.Clear()
            DAORS.Dispose()
            CONN.Close()
            End Using
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Function
#Region " GET ITEM TOTAL PRICE AFTER CHANGE CURRENCY "

    ''' <summary>
    ''' Cell 12 is written with the value returned by GetChangePrice for the trimmed currency text
    ''' before CurrCharge is called for the same row index.
    ''' </summary>
    Private Sub CmbCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCurrency.SelectedIndexChanged
        Try
            DGV1.CurrentRow.Cells(12).Value = GetChangePrice(Trim(CmbCurrency.Text))
            CurrCharge(DGV1.CurrentRow.Index)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
#End Region

#Region " MIX FOR ALL DGVS USED FOR DATA ENTRY "
    ''' <summary>
    ''' Enter commits the combo text and moves on. Down comes only from CmbCurrency_DownArrow.
    ''' Escape closes the editor without writing anything.
    ''' </summary>
    Private Sub CmbCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCurrency.KeyPress
        Try
            If e.KeyChar = Convert.ToChar(Keys.Return) Then
                DGV1.CurrentCell.Value = CmbCurrency.Text
                CmbCurrency.Visible = False

                Dim i, bb As Integer
                ' i is the column being left and bb the row; both are moved by the navigation loop
                ' below.
                i = DGV1.CurrentCell.ColumnIndex

                bb = DGV1.CurrentRow.Index
                ' The lookup is picked by column (3, 4 or 10) and is fed C1.Text rather than
                ' CmbCurrency.Text. It runs only when C1 still holds non-blank text.
                If i = 3 And Trim(C1.Text) <> "" Then
                    Call Itm_No(C1.Text)
                End If

                If i = 4 And Trim(C1.Text) <> "" Then
                    Call ItmName_info(C1.Text)
                End If
                If i = 10 And Trim(C1.Text) <> "" Then
                    Call CostName_info(C1.Text, 7103)
                End If

                If DGV1.CurrentCell.ColumnIndex = 11 Then

                End If

                ' Searches right from column i for the first cell that is not ReadOnly and is
                ' visible. When i + r reaches ColumnCount, the search wraps to the next row with i
                ' = 0 and r = 1, so column 0 is never picked. For example, with 30 columns and i =
                ' 28, column 29 is checked first, then column 1 of the next row.
                Dim r As Integer = 1

                Do
                    If i + r = DGV1.ColumnCount Then
                        ' On the last row a row is added first. Each cell of the current row is
                        ' then copied into the row above it, and the current row's cells are set
                        ' to "".
                        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then
                            DGV1.Rows.Add()
                            For q As Integer = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(q).Value = DGV1.Rows(DGV1.CurrentRow.Index).Cells(q).Value
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(q).Value = ""
                            Next

                        End If
                        i = 0
                        r = 1
                        bb = bb + 1

                    End If
                    If DGV1.Rows(bb).Cells(i + r).ReadOnly = False And DGV1.Rows(bb).Cells(i + r).Visible = True Then
                        ' Only the target cell is selected; the search ends at the first match.
                        DGV1.Rows(bb).Cells(i + r).Selected = True
                        Exit Do
                    End If

                    r = r + 1
                Loop

                ' Runs the same routine as a double-click, at the new position.
                Call mouse_Dclick_dgv1()


            ElseIf e.KeyChar = Convert.ToChar(Keys.Down) AndAlso sender Is Nothing Then
                ' The down arrow arrives only from CmbCurrency_DownArrow, which passes no sender.
                CmbCurrency.Visible = False

                ' On the last row a new row is added and the combo text is not written; on any
                ' other row the text goes into the current cell. Either way, focus returns to the
                ' grid.
                If DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
                    DGV1.Rows.Add()
                Else
                    DGV1.CurrentCell.Value = CmbCurrency.Text
                End If
                DGV1.Select()
                DGV1.Refresh()


            ElseIf e.KeyChar = Convert.ToChar(Keys.Escape) Then
                ' Escape also disables the combo, so another routine has to enable it again before
                ' it can be used.
                CmbCurrency.Visible = False
                CmbCurrency.Enabled = False
                DGV1.Select()
                DGV1.Refresh()

            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub


    ''' <summary>
    ''' The event is marked handled so the combo does not process the arrow itself, and a
    ''' KeyPressEventArgs carrying Keys.Down is sent to the KeyPress handler.
    ''' </summary>
    Private Sub CmbCurrency_DownArrow(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCurrency.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            CmbCurrency_KeyPress(Nothing, New KeyPressEventArgs(Convert.ToChar(Keys.Down)))
        End If
    End Sub

    ''' <summary>
    ''' A double-click goes to mouse_Dclick_dgv1, the same routine the Enter path calls after
    ''' moving.
    ''' </summary>
    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            Call mouse_Dclick_dgv1()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
#End Region

#Region " HIDE CONTROLS UPON CLICKING ON DGV "
    ''' <summary>
    ''' Hides both floating editors and clears C1.Text. Because of this, a later Enter in
    ''' CmbCurrency finds C1 blank and skips the column lookups.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.Click
        Try
            If C1.Visible = True Then C1.Visible = False
            If CmbCurrency.Visible = True Then CmbCurrency.Visible = False
            If C1.Enabled = True Then C1.Enabled = False
            C1.Text = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region


End Class
