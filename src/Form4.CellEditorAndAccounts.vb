Imports System.Reflection

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Editor box for the grid's current cell, as on the item screens (Form73): Tab throws the
    ''' typed text away, Up/Down writes it into the cell (an account number or name is looked
    ''' up), F3 copies the cell above.
    ''' </summary>
    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try
            If DGV1.CurrentCell Is Nothing Then Exit Sub
            If e.KeyCode = Keys.Tab Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                DGV1.CurrentCell.Value = C1.Text
                If (DGV1.CurrentCell.ColumnIndex = 3 Or DGV1.CurrentCell.ColumnIndex = 4) And Trim(C1.Text) <> "" Then
                    AccNo_info(C1.Text, DGV1.CurrentCell.ColumnIndex = 3)
                End If
                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                TOT_DBCR()
            ElseIf e.KeyCode = Keys.F3 Then
                If DGV1.CurrentRow.Index > 0 Then C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A typed account number that exists gets its name in column 4; otherwise, and for a
    ''' typed name, the account search (Form45, list 401/402) opens with the text and writes the
    ''' chosen account into the row.
    ''' </summary>
    Private Sub AccNo_info(ByVal TTxt As String, ByVal ByNo As Boolean)
        Try
            Dim TName As String = ""
            If ByNo Then TName = GetAccNameFromNo01(Trim(TTxt), LANG)
            If TName <> "" Then
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = TName
                Exit Sub
            End If
            QS_ROWNO = DGV1.CurrentRow.Index
            QS_COLNO = DGV1.CurrentCell.ColumnIndex
            C1.Visible = False
            form6list = If(ByNo, 401, 402)
            Form45.searchTxt.Text = Trim(TTxt)
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the editor box writes the typed text into the cell as Up/Down do (C1_KeyUp): the
    ''' form moves the focus on Enter, so the key's own KeyUp reaches the next box, not C1.
    ''' </summary>
    Private Sub C1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyDown
        If e.KeyCode = Keys.Enter Then C1_KeyUp(sender, New KeyEventArgs(Keys.Down))
    End Sub

    ''' <summary>
    ''' Keys released on the grid, as on the item screens (Form29): Backspace opens the cell
    ''' editor on the cell, F3 copies the cell above (the account number and name together) and
    ''' works the totals out again.
    ''' </summary>
    Private Sub DGV1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyUp
        Try
            If DGV1.CurrentCell Is Nothing Then Exit Sub
            If e.KeyCode = Keys.Back Then
                mouse_Dclick_dgv1()
            ElseIf e.KeyCode = Keys.F3 And DGV1.CurrentRow.Index > 0 Then
                Dim Cols() As Integer = {DGV1.CurrentCell.ColumnIndex}
                If DGV1.CurrentCell.ColumnIndex = 3 Or DGV1.CurrentCell.ColumnIndex = 4 Then Cols = {3, 4}
                For Each C As Integer In Cols
                    DGV1.CurrentRow.Cells(C).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(C).Value
                Next
                TOT_DBCR()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Lbl2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lbl2.Click
        ' The date's caption gives the date box the focus.
        MskFDATE.Select()
    End Sub

    Private Sub TxtGregNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGregNo.Click
        ' The read-only register number is selected whole, for copying, as TXTNO is on entry.
        TxtGregNo.SelectAll()
    End Sub

End Class
