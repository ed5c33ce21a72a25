Imports System.Data.OleDb

Partial Public Class Form22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The chosen user: its number (the list's value, USERNO) goes to LblGetUserNo, which the
    ''' permission panels read and SAVEE writes; any open panel is closed.
    ''' </summary>
    Private Sub CmbName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbName.SelectedIndexChanged
        Try
            ' Clearing first means a list with nothing chosen leaves the number empty.
            ' CmbDocsName_SelectedIndexChanged and BtnAccSave_Click then stop instead of using the
            ' number of a user chosen earlier.
            LblGetUserNo.Text = ""
            ' AndAlso stops before ToString is called on a missing value. Text typed by hand that
            ' matches no entry leaves SelectedIndex at -1, so the number stays empty.
            If CmbName.SelectedIndex >= 0 AndAlso CmbName.SelectedValue IsNot Nothing Then
                LblGetUserNo.Text = Trim(CmbName.SelectedValue.ToString)
            End If
            ' HideAllGroupbox and the re-enabled GRB1 and GRB2 put the form back as the exit
            ' buttons do, so no panel stays open for the user chosen before.
            HideAllGroupbox()
            GRB1.Enabled = True
            GRB2.Enabled = True
            ' When this actually changes the index, CmbDocsName_SelectedIndexChanged runs and
            ' returns early at -1. The two lines below still clear the account fields for the case
            ' where the index was already -1 and no event fired.
            CmbDocsName.SelectedIndex = -1
            CmbAcc01Name.Text = "" : TxtAcc01No.Text = "" : ChkAcc01.Checked = False
            CmbAcc02Name.Text = "" : TxtAcc02No.Text = "" : ChkAcc02.Checked = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbName.KeyDown
        ' Enter moves focus to the next control through a simulated Tab. Every other key is left
        ' to the combo box.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Enter reaches both this handler and CmbName_KeyDown, so one press reloads the user and also
    ''' moves focus on.
    ''' </summary>
    Private Sub CmbName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbName.KeyPress
        ' Enter takes the user shown as choosing it does, as the vouchers reload the number shown
        ' on Enter (Form12's CombNo_KeyDown).
        If e.KeyChar = ChrW(Keys.Enter) Then CmbName_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' A permission panel shown names its user; HideAllGroupbox does the reverse.
    ''' </summary>
    Private Sub GRB4_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRB4.VisibleChanged, GRB5.VisibleChanged, GRB6.VisibleChanged
        Try
            ' sender is typed Object, so Visible is resolved at run time. Button1_Click calls
            ' HideAllGroupbox before showing GRB4; in the other order, LblUser would be blanked
            ' right after being set here.
            If sender.Visible = True Then
                LblUser.Text = Trim(CmbName.Text)
                Lnkexit.Visible = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The document accounts of the chosen user for the chosen document: its UserAccFix row
    ''' (DocNo is the document's place in the list, as the document screens ask AccUserFix).
    ''' </summary>
    Private Sub CmbDocsName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDocsName.SelectedIndexChanged
        Try
            CmbAcc01Name.Text = "" : TxtAcc01No.Text = "" : ChkAcc01.Checked = False
            CmbAcc02Name.Text = "" : TxtAcc02No.Text = "" : ChkAcc02.Checked = False
            ' With no document or no user chosen, the fields stay blank, as they were just
            ' cleared.
            If CmbDocsName.SelectedIndex < 0 Or Trim(LblGetUserNo.Text) = "" Then Exit Sub
            Dim Sqlconn As New OleDbConnection(SqlProviderStr)
            Dim da As New OleDbDataAdapter("SELECT * FROM UserAccFix WHERE UserNo = ? And DocNo = ?", Sqlconn)
            ' The two "?" values bind by position, UserNo then DocNo. Val turns the user text into
            ' a number; for example "12" gives 12.
            da.SelectCommand.Parameters.AddWithValue("?", Val(LblGetUserNo.Text))
            ' DocNo is the list position, so an item inserted earlier in the list would move every
            ' later document onto another document's saved row.
            da.SelectCommand.Parameters.AddWithValue("?", CmbDocsName.SelectedIndex)
            Dim Tb As New DataTable("AccTbl")
            da.Fill(Tb)
            ' Fill has already closed the connection it opened, so Close here changes nothing. The
            ' table stays readable afterwards.
            da.Dispose() : Sqlconn.Close()
            ' Only the first row is read. BtnAccSave_Click deletes before it inserts, which keeps
            ' one row per user and document.
            If Tb.Rows.Count > 0 Then
                TxtAcc01No.Text = Trim(Tb.Rows(0).Item("Acc01No").ToString)
                If TxtAcc01No.Text <> "" Then CmbAcc01Name.Text = GET_ACCNAME(TxtAcc01No.Text)
                ' Both tests are needed. A flag saved as 1 passes the first, while a column read
                ' back as the text "True" gives Val("True") = 0 and passes only the second.
                ChkAcc01.Checked = (Val(Tb.Rows(0).Item("Acc01Fix").ToString) = 1 Or Tb.Rows(0).Item("Acc01Fix").ToString = "True")
                TxtAcc02No.Text = Trim(Tb.Rows(0).Item("Acc02No").ToString)
                If TxtAcc02No.Text <> "" Then CmbAcc02Name.Text = GET_ACCNAME(TxtAcc02No.Text)
                ChkAcc02.Checked = (Val(Tb.Rows(0).Item("Acc02Fix").ToString) = 1 Or Tb.Rows(0).Item("Acc02Fix").ToString = "True")
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The accounts search (Form45) returns the first account into CmbAcc01Name/TxtAcc01No (case
    ''' 2206) and the second into CmbAcc02Name/TxtAcc02No (case 2207).
    ''' </summary>
    Private Sub BtnAcc01Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcc01Search.Click, BtnAcc02Search.Click
        Try
            ' The button's name picks which account pair the search result fills.
            If sender.Name = "BtnAcc01Search" Then form6list = 2206 Else form6list = 2207
            Form45.searchTxt.Text = ""
            ' The main window is disabled while the search form is open.
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the two accounts of the chosen document for the chosen user (one UserAccFix row per
    ''' user and document; a ticked box fixes its account on the document screen).
    ''' </summary>
    Private Sub BtnAccSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccSave.Click
        Try
            ' Or evaluates both sides, which is harmless here because neither side can throw.
            If Trim(LblGetUserNo.Text) = "" Or CmbDocsName.SelectedIndex < 0 Then
                MsgBox("برجاء اختيار المستخدم والسند" & vbCrLf & "Please choose the user and the document", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' Using disposes the connection even when one of the commands throws.
            Using Conn As New OleDbConnection(SqlProviderStr)
                Conn.Open()
                ' Deleting before inserting replaces any earlier row, so saving the same choices
                ' twice still leaves a single row.
                Dim Cmd As New OleDbCommand("DELETE FROM UserAccFix WHERE UserNo = ? And DocNo = ?", Conn)
                Cmd.Parameters.AddWithValue("?", Val(LblGetUserNo.Text))
                Cmd.Parameters.AddWithValue("?", CmbDocsName.SelectedIndex)
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
                Cmd = New OleDbCommand("INSERT INTO UserAccFix (UserNo , DocNo , Acc01No , Acc01Fix , Acc02No , Acc02Fix) VALUES (? , ? , ? , ? , ? , ?)", Conn)
                Cmd.Parameters.AddWithValue("?", Val(LblGetUserNo.Text))
                Cmd.Parameters.AddWithValue("?", CmbDocsName.SelectedIndex)
                Cmd.Parameters.AddWithValue("?", Trim(TxtAcc01No.Text))
                ' CInt(True) is -1 in Visual Basic, so Math.Abs stores 1, while False stores 0.
                ' This matches the = 1 test used when the row is loaded.
                Cmd.Parameters.AddWithValue("?", Math.Abs(CInt(ChkAcc01.Checked)))
                Cmd.Parameters.AddWithValue("?", Trim(TxtAcc02No.Text))
                Cmd.Parameters.AddWithValue("?", Math.Abs(CInt(ChkAcc02.Checked)))
                Cmd.ExecuteNonQuery()
                Cmd.Dispose()
                Conn.Close()
            End Using
            ' The time is shown in the current culture's format and is not stored anywhere.
            LblAccnfo.Text = "Last saved successfully at " & Date.Now
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
