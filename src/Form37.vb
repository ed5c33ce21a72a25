Imports System.Data.OleDb

Public Class Form37
    ' Gives an account a new number: the account row, its children's parent number and every
    ' voucher line that names it move to the new number together.

    Private Sub Form37_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Fills the account list from the branch's COD table in DNum order, showing Dname or
            ' Dname2 according to LANG.
            GFILL_cmbbox("", "Select * from COD" & Brn_NO & " Order by DNum Asc", If(LANG = 0, "Dname", "Dname2"), Combaccname)
        Catch ex As Exception
            ShowErr(ex, "Form37_Load")
        End Try
    End Sub

    Private Sub Combaccname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combaccname.SelectedIndexChanged
        Try
            ' Either name column can match, so a name in either language finds the account. Only
            ' the first match's DCODE1 is used, and with no match Txtaccno keeps its previous
            ' number.
            Dim dt As DataTable = Qry("Select DCODE1 From COD" & Brn_NO & " Where DNAME = ? Or DNAME2 = ?", Trim(Combaccname.Text), Trim(Combaccname.Text))
            If dt.Rows.Count > 0 Then Txtaccno.Text = dt.Rows(0).Item("DCODE1").ToString
        Catch ex As Exception
            ShowErr(ex, "Combaccname_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Try
            ' Form45 fills Combaccname and Txtaccno and moves to TxtNewNo (case 3701).
            form6list = 3701
            ' Form45 opens with an empty search box, and the main window stays disabled while it
            ' is open.
            Form45.searchTxt.Text = ""
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            ShowErr(ex, "BtnSearch_Click")
        End Try
    End Sub

    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Try
            Dim TOld As String = Trim(Txtaccno.Text), TNew As String = Trim(TxtNewNo.Text)
            ' Blank numbers are rejected, and so is a new number equal to the old one, since that
            ' would change nothing.
            If TOld = "" Or TNew = "" Or TOld = TNew Then
                MsgBox("برجاء ادخال الحساب والرقم الجديد" & vbCrLf & "Enter the account and its new number", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            If Qry("Select DCODE1 From COD" & Brn_NO & " Where DCODE1 = ?", TOld).Rows.Count = 0 Then
                MsgBox("الحساب غير موجود" & vbCrLf & "The account does not exist", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' A new number already held by another account is refused. Otherwise the updates would
            ' leave two COD rows with the same DCODE1.
            If Qry("Select DCODE1 From COD" & Brn_NO & " Where DCODE1 = ?", TNew).Rows.Count > 0 Then
                MsgBox("الرقم الجديد مستخدم لحساب اخر" & vbCrLf & "The new number belongs to another account", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            If MsgBox("تبديل رقم الحساب " & TOld & " الي " & TNew & " ؟" & vbCrLf & "Change account number " & TOld & " to " & TNew & " ?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            ' One connection is opened and shared by all four update commands.
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            ' The first statement renumbers the account itself, the second repoints children whose
            ' DCODE2 names it, and the last two rewrite voucher lines on both the FCODE and TCODE
            ' sides.
            For Each SqlStr As String In New String() {"Update COD" & Brn_NO & " Set DCODE1 = ? Where DCODE1 = ?", _
                                                       "Update COD" & Brn_NO & " Set DCODE2 = ? Where DCODE2 = ?", _
                                                       "Update Vou" & Brn_NO & " Set FCODE = ? Where FCODE = ?", _
                                                       "Update Vou" & Brn_NO & " Set TCODE = ? Where TCODE = ?"}
                Dim cmd As New OleDbCommand(SqlStr, cn)
                ' OleDb matches "?" by position, so the new number must be added first for Set and
                ' the old one second for Where.
                cmd.Parameters.AddWithValue("?", TNew)
                cmd.Parameters.AddWithValue("?", TOld)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            Next
            cn.Close()
            LblInfo.Text = "تم تبديل رقم الحساب " & TOld & " الي " & TNew & vbCrLf & "Account " & TOld & " is now " & TNew
            ' The old-number box now shows the new number, so a further change starts from the
            ' account's current number.
            Txtaccno.Text = TNew
            TxtNewNo.Text = ""
            ReloadAccForm3Tree()
        Catch ex As Exception
            ShowErr(ex, "BtnExe_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form37_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
