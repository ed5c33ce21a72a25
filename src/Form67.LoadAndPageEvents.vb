Imports MoveResizeControl

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The print-layout designer: the page GRB1 takes its objects' moving and resizing from
    ''' worker, which every insert button registers with.
    ''' </summary>
    Private Sub Form67_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            windno(67) = 1
            worker = New controlHandler()
            worker.bindControls()
            worker.deselectAll()
            Txt2.Text = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a field of either list places it on the page and takes it off the list.
    ''' </summary>
    Private Sub DGV1_CellContentDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentDoubleClick, DGV2.CellContentDoubleClick
        Try
            Dim Dgv As DataGridView = CType(sender, DataGridView)
            If e.RowIndex < 0 Then Exit Sub
            If Trim(Dgv.Rows(e.RowIndex).Cells(0).Value & "") = "" Then Exit Sub
            Dgv.CurrentCell = Dgv.Rows(e.RowIndex).Cells(0)
            Insert_Object(Dgv, Trim(Dgv.Rows(e.RowIndex).Cells(0).Value.ToString), 0, Trim(TxtDsnFile.Text), Trim(TxtDsnFile.Text))
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The arrow keys move the selected object one point, as the arrow buttons do; Delete takes
    ''' it off the page, as the delete button does.
    ''' </summary>
    Private Sub GRB1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GRB1.KeyDown
        Select Case e.KeyCode
            Case Keys.Up : BtnUp_Click(sender, e)
            Case Keys.Down : BtnDn_Click(sender, e)
            Case Keys.Right : BtnR_Click(sender, e)
            Case Keys.Left : BtnL_Click(sender, e)
            Case Keys.Delete : Button7_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' A click on the empty page drops the selection.
    ''' </summary>
    Private Sub GRB1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GRB1.MouseDown
        Form1_MouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' The page is redrawn whenever the selection changes (the frame of the selected object is
    ''' drawn on it): Txt2 then names the selected object, which the font, colour, move and delete
    ''' buttons act on.
    ''' </summary>
    Private Sub GRB1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GRB1.Paint
        Try
            If worker Is Nothing Then Exit Sub
            For Each bc As controlHandler.boundControl In worker.boundControls
                If bc.Selected AndAlso bc.BoundCtrl.Parent Is GRB1 Then
                    If Txt2.Text <> bc.BoundCtrl.Name Then Txt2.Text = bc.BoundCtrl.Name
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The preview prints the page as designed: GRB1 drawn as it stands on the screen.
    ''' </summary>
    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            If worker IsNot Nothing Then worker.deselectAll()
            Using Bmp As New Bitmap(GRB1.Width, GRB1.Height)
                GRB1.DrawToBitmap(Bmp, New Rectangle(0, 0, GRB1.Width, GRB1.Height))
                e.Graphics.DrawImage(Bmp, e.MarginBounds.Left, e.MarginBounds.Top)
            End Using
            e.HasMorePages = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
