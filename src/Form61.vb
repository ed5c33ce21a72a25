Imports System.Data.OleDb

''' <summary>
''' Every action ends in FillList, which reloads the grid and proposes the next free number.
''' TxtUserNo is therefore both the key of the user being edited and the number a new user would
''' get.
''' </summary>
Public Class Form61
    ' The users: each user is the general UserValdty row (FTYPE, CODE and BRAN all '0') that
    ' Form22 gives its rights to. Renaming renames all the user's rows; deleting removes the
    ' user's rights, powers and jobs.

    Private Sub Form61_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The grid only displays users, and editing happens in the two text boxes. With no
            ' blank new row, every clicked row index points at a listed user.
            DGV1.ReadOnly = True
            DGV1.AllowUserToAddRows = False
            DGV1.RowHeadersVisible = False
            DGV1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            FillList()
        Catch ex As Exception
            ShowErr(ex, "Form61_Load")
        End Try
    End Sub

    Private Sub FillList()
        ' Only the general row of each user is listed, so the user's rights rows do not repeat in
        ' the grid. Distinct folds any duplicate general rows into one line.
        DGV1.DataSource = Qry("Select Distinct USERNO , USERNAME From UserValdty Where FTYPE = '0' And CODE = '0' And BRAN = '0' Order by USERNO")
        ' Headers are set only when the query returned the two expected columns.
        If DGV1.Columns.Count = 2 Then
            DGV1.Columns(0).HeaderText = If(LANG = 0, "الرقم", "No.")
            DGV1.Columns(1).HeaderText = If(LANG = 0, "اسم المستخدم", "User name")
            DGV1.Columns(1).Width = 250
        End If
        ' The maximum is taken over every row, not only general ones. If the highest number is 7
        ' the box shows 8; on an empty table the missing maximum reads as 0 through Val, giving 1.
        Dim dt As DataTable = Qry("Select Max(USERNO) As MNo From UserValdty")
        TxtUserNo.Text = (Val(dt.Rows(0).Item("MNo").ToString) + 1).ToString
        TxtUserName.Text = ""
    End Sub

    Private Sub DGV1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick
        ' A click on the column header arrives with row index -1.
        If e.RowIndex < 0 Then Exit Sub
        TxtUserNo.Text = DGV1.Rows(e.RowIndex).Cells(0).Value.ToString
        TxtUserName.Text = DGV1.Rows(e.RowIndex).Cells(1).Value.ToString
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' Val reads a non-numeric number as 0, so such input is rejected here too.
            If Val(TxtUserNo.Text) <= 0 Or Trim(TxtUserName.Text) = "" Then
                MsgBox("برجاء ادخال رقم واسم المستخدم" & vbCrLf & "Enter the user number and name", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' The name must not be used under any other number. Saving a user again under its own
            ' name passes, because its own number is excluded.
            If Qry("Select USERNO From UserValdty Where USERNAME = ? And USERNO <> ?", Trim(TxtUserName.Text), Val(TxtUserNo.Text)).Rows.Count > 0 Then
                MsgBox("اسم المستخدم موجود" & vbCrLf & "The user name already exists", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' An existing number means a rename. Otherwise the user is added as a new general row
            ' with FTYPE, CODE and BRAN '0', the only kind FillList lists.
            If Qry("Select USERNO From UserValdty Where USERNO = ?", Val(TxtUserNo.Text)).Rows.Count > 0 Then
                Exe("Update UserValdty Set USERNAME = ? Where USERNO = ?", Trim(TxtUserName.Text), Val(TxtUserNo.Text))
            Else
                Exe("Insert Into UserValdty (USERNO , USERNAME , FTYPE , CODE , BRAN) Values (? , ? , '0' , '0' , '0')", Val(TxtUserNo.Text), Trim(TxtUserName.Text))
            End If
            FillList()
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If Val(TxtUserNo.Text) <= 0 Then Exit Sub
            ' The number held in USERNO, the current user's, is refused.
            If Val(TxtUserNo.Text) = USERNO Then
                MsgBox("لا يمكن حذف المستخدم الحالي" & vbCrLf & "The current user cannot be deleted", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            If MsgBox("حذف المستخدم " & TxtUserName.Text & " ؟" & vbCrLf & "Delete user " & TxtUserName.Text & " ?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            ' The three tables key the user differently: UserPower uses UNO, the other two use
            ' USERNO.
            Exe("Delete From UserValdty Where USERNO = ?", Val(TxtUserNo.Text))
            Exe("Delete From UserPower Where UNO = ?", Val(TxtUserNo.Text))
            Exe("Delete From UserJobs Where USERNO = ?", Val(TxtUserNo.Text))
            FillList()
        Catch ex As Exception
            ShowErr(ex, "BtnDelete_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form61_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
