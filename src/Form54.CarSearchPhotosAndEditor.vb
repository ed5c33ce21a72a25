Imports System.Reflection

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cell editor C1, as on the journal (Form4) and item screens: Tab throws the typed text
    ''' away, Up/Down writes it into the current cell (an item number or name is looked up) and
    ''' recalculates the line and the totals, F3 copies the cell above.
    ''' </summary>
    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try
            If DGV1.CurrentCell Is Nothing Then Exit Sub
            If e.KeyCode = Keys.Tab Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
            ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
                DGV1.CurrentCell.Value = C1.Text
                If DGV1.CurrentCell.ColumnIndex = 1 And Trim(C1.Text) <> "" Then Itm_No01(C1.Text)
                If DGV1.CurrentCell.ColumnIndex = 2 And Trim(C1.Text) <> "" Then ItmName_info(C1.Text)
                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                CalAmount(DGV1.CurrentRow.Index)
                CurrCharge(DGV1.CurrentRow.Index)
                TOT_DBCR()
            ElseIf e.KeyCode = Keys.F3 Then
                If DGV1.CurrentRow.Index > 0 Then C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value & ""
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Clicking elsewhere in the grid hides the cell editor and clears it, so typed text is not
    ''' carried into another cell.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Click
        If C1.Visible Then C1.Visible = False
        If C1.Enabled Then C1.Enabled = False
        C1.Text = ""
    End Sub

    ''' <summary>
    ''' The first character typed on a cell seeds the editor that DGV1_KeyDown opens, with the
    ''' caret after it, so the keystroke is not lost.
    ''' </summary>
    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Or e.KeyChar = Convert.ToChar(Keys.Tab) Then Exit Sub
        C1.Text = e.KeyChar
        C1.SelectionStart = Len(C1.Text)
    End Sub

    ''' <summary>
    ''' The car is picked in the cars search (Form27, case 5404 fills TxtserNo and TxtLwhaNo), as
    ''' the order itself is picked with BtnSearch.
    ''' </summary>
    Private Sub BtnCarSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCarSearch.Click
        Try
            form27list = 5404
            form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Adds a photo of the car to the inspection's list (DGV2: number, file name, path), picked
    ''' with OpenD1 as the archive (Form51) picks its photo; DGV2_CellContentDoubleClick opens it.
    ''' </summary>
    Private Sub BtnAddPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPhoto.Click
        Try
            OpenD1.Filter = "JPEG|*.jpg|Bitmap|*.bmp"
            If OpenD1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            DGV2.Rows.Add(DGV2.Rows.Count + If(DGV2.AllowUserToAddRows, 0, 1), IO.Path.GetFileName(OpenD1.FileName), OpenD1.FileName)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the photo of the row with the system's viewer, as a land's photo opens (ShowUrl).
    ''' </summary>
    Private Sub DGV2_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellContentDoubleClick
        If e.RowIndex >= 0 AndAlso Trim(DGV2.Rows(e.RowIndex).Cells(2).Value & "") <> "" Then ShowUrl(Trim(DGV2.Rows(e.RowIndex).Cells(2).Value & ""))
    End Sub

    ''' <summary>
    ''' Ticking that the car was really received stamps the receiver (the user), the date and the
    ''' time, as the order's own user and date are stamped; unticking clears them.
    ''' </summary>
    Private Sub ChkCarOkRec_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkCarOkRec.CheckedChanged
        TxtEmpRecName.Text = If(ChkCarOkRec.Checked, USERNAME, "")
        MskEmpRecDate.Text = If(ChkCarOkRec.Checked, Format(Now, "dd/MM/yyyy"), "")
        If ChkCarOkRec.Checked Then DTPEmpRecTime.Value = Now
    End Sub

    ''' <summary>
    ''' A right click on the car diagram opens the maintenance items' menu (PopUp02), whose item
    ''' puts its sign there (mntMnuTSM_Click, AddCarSign).
    ''' </summary>
    Private Sub GRB41_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GRB41.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then PopUp02.Show(MousePosition)
    End Sub

    ''' <summary>
    ''' Entering the customer's box selects the name, so typing replaces it.
    ''' </summary>
    Private Sub GRB3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRB3.Enter
        TxtCustAccName.SelectAll()
    End Sub

    ''' <summary>
    ''' The pop-up menu's captions and column marks are read again from the design table, so they
    ''' follow a grid design just saved.
    ''' </summary>
    Private Sub PopUpMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopUpMenu.Click
        PrepareDGVPopMenu(0)
    End Sub

End Class
