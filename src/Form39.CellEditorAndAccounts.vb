Imports System.Reflection

Partial Public Class Form39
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
                If (DGV1.CurrentCell.ColumnIndex = 2 Or DGV1.CurrentCell.ColumnIndex = 3) And Trim(C1.Text) <> "" Then
                    AccNo_info(C1.Text, DGV1.CurrentCell.ColumnIndex = 2)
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
    ''' A typed account number that exists gets its name in column 3; otherwise, and for a
    ''' typed name, the account search (Form45, list 3901/3903) opens with the text and writes the
    ''' chosen account into the row.
    ''' </summary>
    Private Sub AccNo_info(ByVal TTxt As String, ByVal ByNo As Boolean)
        Try
            Dim TName As String = ""
            If ByNo Then TName = GetAccNameFromNo01(Trim(TTxt), LANG)
            If TName <> "" Then
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = TName
                Exit Sub
            End If
            QS_ROWNO = DGV1.CurrentRow.Index
            QS_COLNO = DGV1.CurrentCell.ColumnIndex
            C1.Visible = False
            form6list = If(ByNo, 3901, 3903)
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
    ''' Keeps the text typed into the cell editor within the column's MAXLEN from the design
    ''' table (c1_MaxLen, one entry per grid column, read in Load), as the journal voucher (Form4)
    ''' keeps it; Backspace, Enter and Tab always pass.
    ''' </summary>
    Private Sub C1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.Tab) Then Exit Sub
            If DGV1.CurrentCell Is Nothing Or c1_MaxLen Is Nothing Then Exit Sub
            Dim ColNo As Integer = DGV1.CurrentCell.ColumnIndex
            If ColNo >= c1_MaxLen.Length Then Exit Sub
            If c1_MaxLen(ColNo) > 0 And Len(C1.Text) - C1.SelectionLength >= c1_MaxLen(ColNo) Then e.Handled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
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
                If DGV1.CurrentCell.ColumnIndex = 2 Or DGV1.CurrentCell.ColumnIndex = 3 Then Cols = {2, 3}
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

    Private Sub TGV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TGV.DoubleClick
        ' The yellow cell box opens the cell editor, as a double-click on the grid does.
        mouse_Dclick_dgv1()
    End Sub

End Class
