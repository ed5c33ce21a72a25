''' <summary>
''' The item's opening quantities and shelves in each warehouse and showroom of the branch. The
''' item screens (F4 on an item row) fill DGV1 with DGVItmOpPrepare and GetItmOpenBalanceForDgv,
''' disable the main window and show this one; closing it enables the main window again.
''' </summary>
Public Class Form66

    Private Sub Form66_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If LANG = 1 Then
            Me.Text = "Item balances in warehouses and showrooms"
            BtnExit.Text = "Exit"
            Me.RightToLeft = Windows.Forms.RightToLeft.No
        End If
    End Sub

    Private Sub Form66_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If MDIParent1.Enabled <> True Then MDIParent1.Enabled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form66_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
