' Keeps the rows of the DGV1 grid consistent and steers keyboard entry into it for Form72.
' CurrCharge fills a row's blank numeric cells with defaults, then derives cells 29, 30, 9, 32, 33
' and 13 from one another in a fixed order, each step reading values written by the step before.
' The grid's event handlers hide or disable the C1 and CmbCurrency controls on click and scroll,
' move focus to TxtDiscVar on Tab, and either route typed keys into C1 or CmbCurrency or hand them
' to mouse_Dclick_dgv1. Ctrl+Delete removes or blanks a row, renumbers column 0 and calls
' TOT_DBCR. Every handler sends exceptions to ERROR_CODE instead of rethrowing.
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only by writing into the cells of row CurrRowNo and returns no value of its own.
    ''' Worked example with cell 6 = 2, cell 26 = 3, cell 7 = 10, cell 8 = 5, cell 31 = 10 and cell
    ''' 12 = 1: cell 29 = 60, cell 30 = 3, cell 9 = 57, cell 32 = 5.7, cell 33 = 51.3, cell 13 = 57.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            ' A row whose cell 1 is blank is left untouched, so empty rows never receive defaults
            ' or computed values.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
            ' Blank inputs get defaults before any arithmetic runs. Cells 6 and 12 default to 1
            ' and the others to 0, so a blank multiplier or divisor does not take part in the
            ' calculations below.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value() = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value() = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(30).Value() = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(31).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(31).Value() = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(29).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(29).Value() = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value() = FormatNumber(0, DECIMAL_NO)

            ' Cell 12 is the divisor in the last step, so defaulting it to 1 leaves cell 13 equal
            ' to cell 9 when it was blank.
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(12).Value() = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value() = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(32).Value() = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(33).Value() = FormatNumber(0, DECIMAL_NO)
            ' The product of cells 6, 26 and 7 is written to cell 29 as a string formatted by
            ' FormatNumber to DECIMAL_NO places. The later steps do arithmetic on these cell
            ' values through Visual Basic's late-bound conversion.
            DGV1.Rows(CurrRowNo).Cells(29).Value() = FormatNumber((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value) * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' A zero or blank cell 8 means no percentage is taken: cell 9 is copied from cell 29
            ' and cell 30 is set to zero.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value() = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value() = FormatNumber(0, DECIMAL_NO)
            Else
                ' Cell 30 is cell 8 percent of the same product that fed cell 29, for example 60 /
                ' 100 * 5 = 3. Unlike cell 29, it is stored without FormatNumber.
                DGV1.Rows(CurrRowNo).Cells(30).Value() = ((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value) * DGV1.Rows(CurrRowNo).Cells(7).Value / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value() = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If
            ' Cell 32 is cell 31 percent of cell 9, and cell 33 is what remains of cell 9 after
            ' subtracting it. For example, cell 9 = 57 and cell 31 = 10 give 5.7 and 51.3.
            DGV1.Rows(CurrRowNo).Cells(32).Value() = FormatNumber((DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value) / 100, DECIMAL_NO)
            DGV1.Rows(CurrRowNo).Cells(33).Value() = DGV1.Rows(CurrRowNo).Cells(9).Value - DGV1.Rows(CurrRowNo).Cells(32).Value
            ' Cell 13 divides cell 9 by cell 12, so it must run after cell 9 is final.
            DGV1.Rows(CurrRowNo).Cells(13).Value() = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)


        Catch ex As Exception
            ' The error report passes the message, the form caption joined to the method name, the
            ' error number, and the trimmed stack-trace text that follows its last letter "e".
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' A click anywhere on the grid closes any open C1 or CmbCurrency and empties C1, so stale
    ''' input is not carried to another cell.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Click
        Try
            If C1.Visible = True Then C1.Visible = False
            If CmbCurrency.Visible = True Then CmbCurrency.Visible = False
            If C1.Enabled = True Then C1.Enabled = False
            C1.Text = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Records the index of the row whose cell editor is opening in m_EditingRow.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Scrolling hides and disables C1 and gives focus back to the grid.
    ''' </summary>
    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            C1.Visible = False
            C1.Enabled = False
            DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Routes typed characters: Tab leaves the grid, Enter or Backspace keeps C1's text, and any
    ''' other character starts fresh input in C1, or in CmbCurrency on column 11.
    ''' </summary>
    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            ' Tab discards any text in C1, hides C1 and moves focus to TxtDiscVar, skipping the
            ' rest of the handler.
            If e.KeyChar = Convert.ToChar(Keys.Tab) Then
                C1.Text = "" : C1.Enabled = False : C1.Visible = False : TxtDiscVar.Select() : TxtDiscVar.Focus() : Exit Sub
            End If
            ' Column 11 is left alone on Enter or Backspace. Elsewhere, C1's text is kept and
            ' SelectionLength is set to its length.
            If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Then
                If DGV1.CurrentCell.ColumnIndex = 11 Then
                Else : C1.Text = C1.Text : C1.SelectionLength = Len(C1.Text)
                End If
            Else
                If Not e.KeyChar = Convert.ToChar(Keys.Enter) Then
                    ' Column 11 sends the keystroke's focus to CmbCurrency instead of C1.
                    If DGV1.CurrentCell.ColumnIndex = 11 Then
                        CmbCurrency.Select() : Exit Sub
                    End If
                    ' The typed character replaces whatever C1 held, and the caret is placed after
                    ' it.
                    C1.Text = e.KeyChar
                    C1.SelectionStart = Len(C1.Text) + Len(e.KeyChar)
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            ' No current cell means nothing to edit or delete, so the handler stops here.
            If DGV1.CurrentCell Is Nothing Then
                Exit Sub
            End If

            ' Ctrl+Tab behaves like Tab in DGV1_KeyPress: it clears and hides C1 and focuses
            ' TxtDiscVar.
            If e.Control And e.KeyCode = Keys.Tab Then
                C1.Text = "" : C1.Enabled = False : C1.Visible = False : TxtDiscVar.Select() : TxtDiscVar.Focus() : Exit Sub
            End If
            With DGV1.Columns
                ' colFirst is the first visible column and is used as the wrap-around target when
                ' moving to the next row.
                Dim colFirst As DataGridViewColumn = .GetFirstColumn(DataGridViewElementStates.Visible)
                Dim colLast As DataGridViewColumn = .GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                If e.Control And e.KeyCode = Keys.Delete Then
                    ' The confirmation shows the current row index and the last row index between
                    ' two MSGS72 messages. Only OK proceeds.
                    Dim K As Integer = MsgBox(MSGS72(24) & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & MSGS72(25), MsgBoxStyle.OkCancel, MSGS72(0))
                    If K = vbOK Then
                        ' The grid's new-row placeholder cannot be removed, so its cells are
                        ' blanked instead of deleting the row.
                        If DGV1.CurrentRow.IsNewRow Then
                            For jj As Integer = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.RowCount - 1).Cells(jj).Value = ""
                            Next
                        Else
                            If Not DGV1.CurrentRow.IsNewRow Then
                                DGV1.Rows.Remove(DGV1.CurrentRow)
                            End If
                        End If
                        ' When column 0 is visible, it holds a 1-based serial number, rewritten
                        ' for every row after a deletion so the numbers stay contiguous.
                        If DGV1.Columns(0).Visible = True Then
                            For Cnt1 As Integer = 0 To DGV1.RowCount - 1
                                DGV1.Rows(Cnt1).Cells(0).Value = Cnt1 + 1
                            Next
                        End If
                        ' Totals are recomputed through TOT_DBCR after the row change.
                        Call TOT_DBCR()
                    End If
                    Exit Sub
                End If
                If e.KeyCode > 48 OrElse e.KeyCode < 57 Then
                    If e.KeyCode > 96 OrElse e.KeyCode < 105 Then
                        If e.KeyCode <> 8 Then
                            ' Navigation keys, F3, F4, Ctrl, Delete and Escape keep their normal
                            ' grid behaviour. Any other key is taken over here.
                            If Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up _
                                And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp _
                            And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 _
                            And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then

                                Dim col As Integer = Me.DGV1.ColumnCount, row As Integer = Me.DGV1.RowCount
                                Dim currentCell As DataGridViewCell = DGV1.CurrentCell
                                ' On the last column, the current cell moves to the first visible
                                ' column of the next row, unless this is already the last row.
                                If currentCell.ColumnIndex = col - 1 Then
                                    If currentCell.RowIndex < row - 1 Then
                                        DGV1.CurrentCell = DGV1.Item(colFirst.Index, currentCell.RowIndex + 1)
                                    End If
                                Else
                                    ' On any other column, the current cell is reassigned to
                                    ' itself, so the selection stays where it is.
                                    DGV1.CurrentCell = DGV1.Item(currentCell.ColumnIndex, currentCell.RowIndex)
                                End If
                                ' The key is marked handled so the grid does not also act on it,
                                ' and then mouse_Dclick_dgv1 takes over.
                                e.Handled = True
                                Call mouse_Dclick_dgv1()

                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Repeats DGV1_KeyDown step for step. It has no Handles clause, so the grid's KeyDown event
    ''' does not reach it by that route.
    ''' </summary>
    Private Sub DGV1_KeyDown001(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If DGV1.CurrentCell Is Nothing Then
                Exit Sub
            End If

            If e.Control And e.KeyCode = Keys.Tab Then
                C1.Text = "" : C1.Enabled = False : C1.Visible = False : TxtDiscVar.Select() : TxtDiscVar.Focus() : Exit Sub
            End If
            With DGV1.Columns
                Dim colFirst As DataGridViewColumn = .GetFirstColumn(DataGridViewElementStates.Visible)
                Dim colLast As DataGridViewColumn = .GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                If e.Control And e.KeyCode = Keys.Delete Then
                    Dim K As Integer = MsgBox(MSGS72(24) & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & MSGS72(25), MsgBoxStyle.OkCancel, MSGS72(0))
                    If K = vbOK Then
                        If DGV1.CurrentRow.IsNewRow Then
                            For jj As Integer = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.RowCount - 1).Cells(jj).Value = ""
                            Next
                        Else
                            If Not DGV1.CurrentRow.IsNewRow Then
                                DGV1.Rows.Remove(DGV1.CurrentRow)
                            End If
                        End If
                        If DGV1.Columns(0).Visible = True Then
                            For Cnt1 As Integer = 0 To DGV1.RowCount - 1
                                DGV1.Rows(Cnt1).Cells(0).Value = Cnt1 + 1
                            Next
                        End If
                        Call TOT_DBCR()
                    End If
                    Exit Sub
                End If
                If e.KeyCode > 48 OrElse e.KeyCode < 57 Then
                    If e.KeyCode > 96 OrElse e.KeyCode < 105 Then
                        If e.KeyCode <> 8 Then
                            If Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up _
                                And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp _
                            And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 _
                            And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then

                                Dim col As Integer = Me.DGV1.ColumnCount, row As Integer = Me.DGV1.RowCount
                                Dim currentCell As DataGridViewCell = DGV1.CurrentCell
                                If currentCell.ColumnIndex = col - 1 Then
                                    If currentCell.RowIndex < row - 1 Then
                                        DGV1.CurrentCell = DGV1.Item(colFirst.Index, currentCell.RowIndex + 1)
                                    End If
                                Else
                                    DGV1.CurrentCell = DGV1.Item(currentCell.ColumnIndex, currentCell.RowIndex)
                                End If
                                e.Handled = True
                                Call mouse_Dclick_dgv1()

                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
