' Handles row navigation and window events for a form whose grid DGrid01 is filled through the
' search box searchTxt. Grid selection changes call GetRowNo, which writes a "current / total"
' counter into TxtRowNo, and the next and previous buttons move the current cell, which changes
' that selection. Activation, deactivation and repaint keep sending focus back to the search box,
' while Shown runs the search handler once before focusing it. Every method catches its own
' exceptions and reports them through ERROR_CODE, so no error escapes to the caller.
Partial Public Class Form45
    Inherits System.Windows.Forms.Form

    Private Sub DGrid01_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGrid01.SelectionChanged
        Try
            ' Refreshes the counter on every selection change, including those caused by the
            ' navigation buttons below.
            GetRowNo()
        Catch ex As Exception
            Dim st2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st2.ToString(), Len(st2.ToString()) - st2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub GetRowNo()
        Try
            ' Clears the counter first so every early exit below leaves it blank rather than
            ' stale.
            TxtRowNo.Text = ""
            ' A grid with zero rows or one row shows no counter.
            If DGrid01.RowCount <= 1 Then Exit Sub
            If DGrid01.CurrentRow Is Nothing OrElse DGrid01.CurrentRow.Index < 0 Then Exit Sub
            ' Index is zero-based, so it is shifted by one for display. With index 2 in a 10-row
            ' grid, the text becomes "3 / 10" after the next line.
            TxtRowNo.Text = DGrid01.CurrentRow.Index + 1
            TxtRowNo.Text = TxtRowNo.Text & " / " & DGrid01.RowCount
        Catch ex As Exception
            Dim st2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st2.ToString(), Len(st2.ToString()) - st2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub btnNavNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNavNext.Click
        Try
            ' Navigation needs at least two rows. The second check stops at the last row instead
            ' of wrapping.
            If DGrid01.RowCount <= 1 Then Exit Sub
            If DGrid01.CurrentRow.Index = DGrid01.RowCount - 1 Then Exit Sub
            Dim n_Index As Integer = DGrid01.CurrentRow.Index + 1
            Dim FstRoW As DataGridViewRow

            If n_Index = DGrid01.RowCount Then
                FstRoW = DGrid01.Rows(0)
            Else
                FstRoW = DGrid01.Rows(n_Index)
            End If
            ' Setting CurrentCell to the row's first cell is what moves CurrentRow. Selecting the
            ' row afterwards highlights it.
            DGrid01.CurrentCell = FstRoW.Cells(0)
            FstRoW.Selected = True
        Catch ex As Exception
            Dim st_part2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st_part2.ToString(), Len(st_part2.ToString()) - st_part2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub btnNavPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNavPrev.Click
        Try
            If DGrid01.RowCount <= 1 Then Exit Sub
            ' Stops at the first row, so the previous index is never negative.
            If DGrid01.CurrentRow.Index = 0 Then Exit Sub
            Dim n_Index As Integer = DGrid01.CurrentRow.Index - 1
            Dim FstRoW As DataGridViewRow

            If n_Index = DGrid01.RowCount Then
                FstRoW = DGrid01.Rows(0)
            Else
                FstRoW = DGrid01.Rows(n_Index)
            End If
            ' Same move as the next button: the current cell moves first, then the row is
            ' selected.
            DGrid01.CurrentCell = FstRoW.Cells(0)
            FstRoW.Selected = True
        Catch ex As Exception
            Dim st_part2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st_part2.ToString(), Len(st_part2.ToString()) - st_part2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub B4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B4.Click
        Try
            ' The parent window is enabled and focused before this form closes, so control has
            ' somewhere to return.
            MDIParent1.Enabled = True
            MDIParent1.Select()
            Me.Close()
        Catch ex As Exception
            Dim st3 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st3.ToString(), Len(st3.ToString()) - st3.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub cBoxParamets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBoxParamets.SelectedIndexChanged
        Try
            ' Keeps CmbFields at the same position as cBoxParamets, so both lists are assumed to
            ' be in the same order. An index beyond CmbFields' items raises an error, which is
            ' logged below.
            CmbFields.SelectedIndex = cBoxParamets.SelectedIndex
        Catch ex As Exception
            Dim st3 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st3.ToString(), Len(st3.ToString()) - st3.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            ' Returning focus to the search box on activation lets typing go straight to the
            ' search.
            searchTxt.Select()
        Catch ex As Exception
            Dim st2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st2.ToString(), Len(st2.ToString()) - st2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Try
            ' Focus is reset to the search box on deactivation too.
            searchTxt.Select()
        Catch ex As Exception
            Dim st2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st2.ToString(), Len(st2.ToString()) - st2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            ' Paint runs on every repaint, so focus keeps going back to the search box each time
            ' the form redraws.
            searchTxt.Select()
        Catch ex As Exception
            Dim st2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st2.ToString(), Len(st2.ToString()) - st2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Runs the search handler once with the box's initial text before the user types.
            ' Focus is given to the box after that.
            searchTxt_TextChanged(sender, e)
            searchTxt.Focus()
        Catch ex As Exception
            Dim st2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st2.ToString(), Len(st2.ToString()) - st2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGrid01_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGrid01.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter in the grid acts like clicking B3. The key arguments are passed on as
                ' plain event arguments.
                Call B3_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st2 As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(st2.ToString(), Len(st2.ToString()) - st2.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
