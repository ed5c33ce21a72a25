Imports System.Drawing.Printing

''' <summary>
''' A report grid whose columns the user can show or hide: BtnCols opens Form62 in its column
''' mode (ColumnReNam 53) with one row per column (shown flag, heading), and Form62 sets
''' DGV1.Columns(i).Visible from them.
''' </summary>
Public Class Form53

    ''' <summary>
    ''' With LANG 1, the captions switch to English and both the form and the grid switch to
    ''' left-to-right layout; any other LANG keeps the designer's captions and layout.
    ''' </summary>
    Private Sub Form53_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If LANG = 1 Then
            BtnExit.Text = "Exit"
            BtnPrint.Text = "Print"
            BtnExcel.Text = "Export to Excel"
            BtnCols.Text = "Show / hide columns"
            Me.RightToLeft = Windows.Forms.RightToLeft.No
            DGV1.RightToLeft = Windows.Forms.RightToLeft.No
        End If
    End Sub

    Private Sub BtnCols_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCols.Click
        Try
            ' An empty grid ends here, before Form62's grid is cleared.
            If DGV1.ColumnCount = 0 Then Exit Sub
            TCondNo = 0
            ColumnReNam = 53
            Form62.DGV1.Rows.Clear()
            Form62.DGV1.RowCount = DGV1.ColumnCount
            For I As Integer = 0 To DGV1.ColumnCount - 1
                Form62.DGV1.Rows(I).Cells(0).Value = DGV1.Columns(I).Visible
                Form62.DGV1.Rows(I).Cells(1).Value = DGV1.Columns(I).HeaderText
            Next
            Form62.GRB1.Visible = True
            Form62.GRB2.Visible = False
            ' Form62 is shown modeless, so the MDI parent is disabled to keep input on Form62
            ' while it is open.
            MDIParent1.Enabled = False
            Form62.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExcel.Click
        Try
            TransToExc(DGV1, Trim(Lbl1.Text))
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnPrint.Click
        Try
            If DGV1.RowCount = 0 Then Exit Sub
            ' Only visible columns count toward the width. For example, five visible columns 160
            ' wide give 800, which is over 750, so the page is landscape; four give 640, so it
            ' stays portrait.
            pdocCoreSample.DefaultPageSettings.Landscape = (DGV1.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) > 750)
            ppdCoreSample.Document = pdocCoreSample
            CType(ppdCoreSample, Form).WindowState = FormWindowState.Maximized
            ppdCoreSample.ShowDialog()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        ' The orientation chosen in BtnPrint_Click is passed on as 1 for landscape and 0 for
        ' portrait.
        G_PrintReport01(Trim(Lbl1.Text), Me, DGV1, sender, e, If(pdocCoreSample.DefaultPageSettings.Landscape, 1, 0))
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form53_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

End Class
