Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cell editor's keys, as on the sibling receipt voucher (Form79): Tab drops the edit; Up
    ''' or Down writes the text into the current cell, looks the item up by number (column 1,
    ''' FillDgvWithItemNo) or by name (column 3, ItmName_info01), and works the line out again for
    ''' the quantity and price columns (CurrCharge); F3 copies the cell above. The totals follow
    ''' every key but Tab.
    ''' </summary>
    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try
            If (e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            ElseIf (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                DGV1.CurrentCell.Value = C1.Text
                If DGV1.CurrentCell.ColumnIndex = 1 And Trim(C1.Text) <> "" Then
                    FillDgvWithItemNo(C1.Text, DGV1, C1, "7301", "029")
                End If
                If DGV1.CurrentCell.ColumnIndex = 3 And Trim(C1.Text) <> "" Then
                    ItmName_info01(C1.Text)
                End If
                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
                Or DGV1.CurrentCell.ColumnIndex = 13 Then
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                DGV1.Select()
            ElseIf e.KeyCode = Keys.F3 Then
                If DGV1.CurrentRow.Index > 0 Then
                    C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                End If
            End If
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
