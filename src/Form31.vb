''' <summary>
''' The log-in window. MDIParent1 opens it as an MDI child when it loads: it offers the users (the
''' general UserValdty rows that the users screen Form61 writes), with the last user saved in Path
''' chosen. Entering a known user sets USERNO, USERNAME and SYS_ENTER_OK, which every screen opener
''' reads, then brings up the desktop FORMZ (Form30) maximized inside MDIParent1 and closes itself.
''' </summary>
Public Class Form31

    Private Sub Form31_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            CmbUser.DisplayMember = "USERNAME"
            CmbUser.ValueMember = "USERNO"
            CmbUser.DataSource = Qry("Select Distinct USERNO , USERNAME From UserValdty Where FTYPE = '0' And CODE = '0' And BRAN = '0' Order by USERNO")
            Dim LastUser As DataTable = Qry("Select USERNO From Path")
            If LastUser.Rows.Count > 0 AndAlso Val(LastUser.Rows(0)("USERNO").ToString) <> 0 Then CmbUser.SelectedValue = CInt(Val(LastUser.Rows(0)("USERNO").ToString))
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnEnter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnEnter.Click
        Try
            Dim User As DataTable = Qry("Select USERNO , USERNAME From UserValdty Where FTYPE = '0' And CODE = '0' And BRAN = '0' And USERNAME = ?", Trim(CmbUser.Text))
            If Trim(CmbUser.Text) = "" Or User.Rows.Count = 0 Then
                MsgBox("اسم المستخدم غير معروف" & vbNewLine & "Unknown user name", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            USERNO = User.Rows(0)("USERNO")
            USERNAME = User.Rows(0)("USERNAME").ToString
            SYS_ENTER_OK = 1

            If FORMZ Is Nothing OrElse FORMZ.IsDisposed Then FORMZ = New Form30
            If Me.MdiParent IsNot Nothing Then
                FORMZ.MdiParent = Me.MdiParent
            Else
                FORMZ.MdiParent = MDIParent1
            End If
            FORMZ.WindowState = FormWindowState.Maximized
            FORMZ.Show()
            FORMZ.BringToFront()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
        Me.Close()
    End Sub

End Class
