Imports System.Reflection

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the text typed into the cell editor within the column's MAXLEN from the design
    ''' table (c1_73_MaxLen, one entry per grid column); Backspace, Enter and Tab always pass.
    ''' </summary>
    Private Sub C1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1.KeyPress
        Try
            If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.Tab) Then Exit Sub
            If DGV1.CurrentCell Is Nothing Or c1_73_MaxLen Is Nothing Then Exit Sub
            Dim ColNo As Integer = DGV1.CurrentCell.ColumnIndex
            If ColNo >= c1_73_MaxLen.Count Then Exit Sub
            If c1_73_MaxLen(ColNo) > 0 And Len(C1.Text) - C1.SelectionLength >= c1_73_MaxLen(ColNo) Then e.Handled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
