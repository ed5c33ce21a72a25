Imports System.Data.OleDb

Public Class form86
    ' The branch's salesmen: DefCard rows with Ftype '001'. WORKTYPE 0 is a first salesman and 1
    ' a second one, as the sales screens and the salesmen's sales report (Form87) read them.

    Private Sub form86_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DGV1.ReadOnly = True
            DGV1.AllowUserToAddRows = False
            DGV1.RowHeadersVisible = False
            DGV1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            FillList()
        Catch ex As Exception
            ShowErr(ex, "form86_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the grid from the branch's DefCard table, then proposes the next number as one above
    ''' the largest Dnum found. For example, rows numbered 1, 2 and 5 give 6, and an empty list
    ''' gives 1. Val of a non-numeric Dnum counts as 0.
    ''' </summary>
    Private Sub FillList()
        Dim dt As DataTable = Qry("Select Dnum , Name , WORKTYPE From DefCard" & Brn_NO & " Where Ftype = '001' And BrnNo = ? Order by ID", Trim(Brn_NO))
        DGV1.DataSource = dt
        ' Headers are set only when the result has exactly the three selected columns; otherwise
        ' the grid keeps its default headers.
        If DGV1.Columns.Count = 3 Then
            DGV1.Columns(0).HeaderText = If(LANG = 0, "الرقم", "No.")
            DGV1.Columns(1).HeaderText = If(LANG = 0, "اسم البائع", "Salesman")
            DGV1.Columns(1).Width = 220
            DGV1.Columns(2).HeaderText = If(LANG = 0, "بائع ثاني", "Second")
        End If
        Dim MNo As Integer = 0
        For Each r As DataRow In dt.Rows
            If Val(r.Item("Dnum").ToString) > MNo Then MNo = Val(r.Item("Dnum").ToString)
        Next
        ' Clearing the name and the check box means the next save adds a new salesman unless a row
        ' is clicked first.
        TxtSmanNo.Text = (MNo + 1).ToString
        TxtSmanName.Text = ""
        ChkSecond.Checked = False
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' Clicks on the header row have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        TxtSmanNo.Text = DGV1.Rows(e.RowIndex).Cells(0).Value.ToString
        TxtSmanName.Text = DGV1.Rows(e.RowIndex).Cells(1).Value.ToString
        ' Only a WORKTYPE of 1 checks the box. Any other value, including blank, leaves it
        ' unchecked.
        ChkSecond.Checked = Val(DGV1.Rows(e.RowIndex).Cells(2).Value.ToString) = 1
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            If Trim(TxtSmanNo.Text) = "" Or Trim(TxtSmanName.Text) = "" Then
                MsgBox("برجاء ادخال رقم واسم البائع" & vbCrLf & "Enter the salesman's number and name", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' A name may be reused only by the same number. Re-saving a salesman under its own
            ' name passes, but two numbers in the branch can't share one name.
            If Qry("Select ID From DefCard" & Brn_NO & " Where Ftype = '001' And BrnNo = ? And Name = ? And Dnum <> ?", Trim(Brn_NO), Trim(TxtSmanName.Text), Trim(TxtSmanNo.Text)).Rows.Count > 0 Then
                MsgBox("اسم البائع موجود" & vbCrLf & "The salesman's name already exists", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' An existing number is updated in place and a new number is inserted, so saving after
            ' clicking a row edits that salesman.
            If Qry("Select ID From DefCard" & Brn_NO & " Where Ftype = '001' And BrnNo = ? And Dnum = ?", Trim(Brn_NO), Trim(TxtSmanNo.Text)).Rows.Count > 0 Then
                Exe("Update DefCard" & Brn_NO & " Set Name = ? , WORKTYPE = ? Where Ftype = '001' And BrnNo = ? And Dnum = ?", Trim(TxtSmanName.Text), If(ChkSecond.Checked, 1, 0), Trim(Brn_NO), Trim(TxtSmanNo.Text))
            Else
                Exe("Insert Into DefCard" & Brn_NO & " (Ftype , BrnNo , Dnum , Name , WORKTYPE) Values ('001' , ? , ? , ? , ?)", Trim(Brn_NO), Trim(TxtSmanNo.Text), Trim(TxtSmanName.Text), If(ChkSecond.Checked, 1, 0))
            End If
            FillList()
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If MsgBox("حذف البائع " & TxtSmanName.Text & " ؟" & vbCrLf & "Delete salesman " & TxtSmanName.Text & " ?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            ' The row is chosen by the number in TxtSmanNo. A number with no matching row leaves
            ' the table unchanged, and the list is still reloaded.
            Exe("Delete From DefCard" & Brn_NO & " Where Ftype = '001' And BrnNo = ? And Dnum = ?", Trim(Brn_NO), Trim(TxtSmanNo.Text))
            FillList()
        Catch ex As Exception
            ShowErr(ex, "BtnDelete_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub form86_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    ''' <summary>
    ''' Reports through ERROR_CODE with the form's title and the handler name passed in, so each
    ''' failure is logged with where it happened while the form stays open.
    ''' </summary>
    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
