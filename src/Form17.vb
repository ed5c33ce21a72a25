''' <summary>
''' A form that moves an account under a different parent in the branch account table, whose name is
''' "COD" followed by Brn_NO. On load it sets its caption from LANG, keeps itself above other
''' windows through SetWindowPos, and fills CmbMovTo with the names of eligible parent accounts.
''' Picking a name looks up that parent's code, level and type codes into the destination fields.
''' Button1 then re-parents the account row and moves its balance amounts from the old parent
''' (TxtParAccNo) to the new one (TxtMToAccno), and Button2 opens Form45 while the main window is
''' disabled.
''' </summary>
Public Class Form17

    ''' <summary>
    ''' Win32 call used only to change the window's z-order; the form handle is passed as a 32-bit
    ''' integer through ToInt32.
    ''' </summary>
    Private Declare Function SetWindowPos Lib "user32" _
   (ByVal hwnd As Integer, _
   ByVal hWndInsertAfter As Integer, _
   ByVal x As Integer, _
   ByVal Y As Integer, _
   ByVal cx As Integer, _
   ByVal cy As Integer, _
   ByVal wFlags As Integer) As Integer

    ''' <summary>
    ''' SWP_NOMOVE Or SWP_NOSIZE gives 3, which tells SetWindowPos to keep the current position and
    ''' size, so the zero coordinates passed with it are ignored.
    ''' </summary>
    Const SWP_NOMOVE As Short = 2
    Const SWP_NOSIZE As Short = 1
    Const HWND_TOPMOST As Short = -1
    Const HWND_NOTOPMOST As Short = -2
    Private Sub Form17_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Button2 disables MDIParent1 before showing Form45, and this re-enables it so the
            ' main window does not stay locked after this form closes.
            If MDIParent1.Enabled = False Then
                MDIParent1.Enabled = True
            End If
        Catch EX As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(EX, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form17_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If LANG = 0 Then
                Me.Text = "نقل الحساب داخل الشجرة"
            Else
                Me.Text = "Move the account inside the tree"
            End If

            ' HWND_TOPMOST (-1) places this form above all non-topmost windows.
            SetWindowPos(Me.Handle.ToInt32, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOMOVE Or SWP_NOSIZE)
            Fill_GAcc()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub B4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B4.Click
        Try

            Me.Close()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Fill_GAcc()
        Try
            Dim GAcc_ADPT As OleDb.OleDbDataAdapter
            Dim GAcc_Rs As DataTable
            Dim GAcc_Conn As OleDb.OleDbConnection

            GAcc_Conn = New OleDb.OleDbConnection()
            GAcc_ADPT = New OleDb.OleDbDataAdapter
            GAcc_Rs = New DataTable

            GAcc_Conn = New OleDb.OleDbConnection(SqlProviderStr)
            ' Eligible parents have DSECONDRY = 1, a level above 1 and a non-null name, and are
            ' not of the type pair dacc_type0 '1' with dacc_type '2'.
            GAcc_ADPT = New OleDb.OleDbDataAdapter("SELECT DNAME FROM COD" & Brn_NO & " WHERE DSECONDRY = 1 And dLevel > 1 and DNAME is not null And not ( Dacc_type0 = '1' and Dacc_type = '2') ", GAcc_Conn)
            GAcc_Rs = New DataTable("CustTbl")

            ' Fill opens and closes the connection itself, so no explicit Open is needed.
            GAcc_ADPT.Fill(GAcc_Rs)

            ' Binding selects the first name, which raises CmbMovTo_SelectedIndexChanged and fills
            ' the destination fields for it.
            CmbMovTo.DataSource = GAcc_Rs
            CmbMovTo.ValueMember = "dname"
            CmbMovTo.DisplayMember = "dname"

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbMovTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbMovTo.SelectedIndexChanged
        Try
            ' The fields are cleared first, so a name with no matching row leaves them all blank
            ' rather than showing the previous choice.
            TxtMToAccno.Text = ""
            TxtMToAccName.Text = ""
            LblMToLevel.Text = ""
            TxtMToAcctype.Text = ""
            TxtMToAcctype0.Text = ""

            Dim GAcc_ADPT As OleDb.OleDbDataAdapter
            Dim GAcc_Rs As DataTable
            Dim GAcc_Conn As OleDb.OleDbConnection

            GAcc_Conn = New OleDb.OleDbConnection()
            GAcc_ADPT = New OleDb.OleDbDataAdapter
            GAcc_Rs = New DataTable

            GAcc_Conn = New OleDb.OleDbConnection(SqlProviderStr)
            ' The lookup is by name only, so if two parent rows share a name, only the first
            ' returned row is used.
            GAcc_ADPT = New OleDb.OleDbDataAdapter("SELECT dcode1 , DNAME , dlevel , dacc_type0 , dacc_type FROM COD" & Brn_NO & " WHERE DSECONDRY = 1 and dname = ? ", GAcc_Conn)
            ' OleDb binds "?" placeholders by position, not by parameter name.
            GAcc_ADPT.SelectCommand.Parameters.AddWithValue("dname", Trim(CmbMovTo.Text))
            GAcc_Rs = New DataTable("CustTbl")

            GAcc_ADPT.Fill(GAcc_Rs)

            If GAcc_Rs.Rows.Count <> 0 Then
                TxtMToAccno.Text = GAcc_Rs.Rows(0).Item("dcode1").ToString
                TxtMToAccName.Text = GAcc_Rs.Rows(0).Item("dname").ToString
                LblMToLevel.Text = GAcc_Rs.Rows(0).Item("dlevel").ToString
                TxtMToAcctype0.Text = GAcc_Rs.Rows(0).Item("dacc_type0").ToString
                TxtMToAcctype.Text = GAcc_Rs.Rows(0).Item("dacc_type").ToString
            End If

            GAcc_Rs.Clear()
            GAcc_ADPT.Dispose()
            GAcc_Conn.Close()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try


            ' This stops an account from being moved to the parent it already has. Without it, the
            ' credit and the debit below would land on the same row.
            If Trim(TxtParAccNo.Text) = Trim(TxtMToAccno.Text) Then
                MsgBox("لا يمكن ان يكون حساب المصدر والواجهه واحد ختر حساب واجهه مختلف")
                Exit Sub
            End If


            Dim Trans_Conn As OleDb.OleDbConnection
            Dim Trans_ADPT As OleDb.OleDbDataAdapter
            Dim Trans_Rs As DataTable

            Trans_Conn = New OleDb.OleDbConnection()
            Trans_ADPT = New OleDb.OleDbDataAdapter
            Trans_Rs = New DataTable

            Trans_Conn = New OleDb.OleDbConnection(SqlProviderStr)
            Dim SqlStr As String
            Dim myCmd As OleDb.OleDbCommand

            ' The new level is written into the SQL text as the destination level plus one. For
            ' example, a parent at level 3 puts the moved row at level 4, and an empty level label
            ' gives Val 0, so the row goes to level 1. The four parameters below must stay in the
            ' same order as the four placeholders.
            SqlStr = "update cod" & Brn_NO & " set dcode2 = ? , dacc_type0 = ? , dacc_type = ?  , dlevel = " & Val(LblMToLevel.Text) + 1 & " WHERE DSECONDRY = 0 and dcode1 = ? ;"
            myCmd = New OleDb.OleDbCommand(SqlStr, Trans_Conn)
            myCmd.Parameters.AddWithValue("dcode2", TxtMToAccno.Text.ToString)
            myCmd.Parameters.AddWithValue("dacc_type0", TxtMToAcctype0.Text.ToString)
            myCmd.Parameters.AddWithValue("dacc_type", TxtMToAcctype.Text.ToString)
            myCmd.Parameters.AddWithValue("dcode1", Trim(MAccNo.Text))
            ' The statements run one after another on one connection with no transaction. The
            ' Finally closes the connection even if one of them throws, and the exception then
            ' reaches the outer Catch.
            Try
            Trans_Conn.Open()
            myCmd.ExecuteNonQuery()

            ' The moved account's old debit, old credit and period debit and credit are added to
            ' the new parent. FormatNumber with grouping off gives plain literals, for example
            ' "1250.5" becomes "1250.50".
            SqlStr = "update cod" & Brn_NO & "  set doldacc1 = doldacc1 + " & FormatNumber(TxtAccOldDB.Text, 2, TriState.False, TriState.False, TriState.False) & " , doldacc2 = doldacc2 + " & FormatNumber(TxtAccOldCr.Text, 2, TriState.False, TriState.False, TriState.False) & " , doldacc = doldacc - " & FormatNumber(TxtAccOldCr.Text, 2, TriState.False, TriState.False, TriState.False) & " + " & FormatNumber(TxtAccOldDB.Text, 2, TriState.False, TriState.False, TriState.False) & " , ddacc = ddacc + " & FormatNumber(TxtAccDb.Text, 2, TriState.False, TriState.False, TriState.False) & "  , dcacc = dcacc + " & FormatNumber(TxtAccCr.Text, 2, TriState.False, TriState.False, TriState.False) & "  WHERE DSECONDRY = 1 and dcode1 = ? ;"
            myCmd = New OleDb.OleDbCommand(SqlStr, Trans_Conn)
            myCmd.Parameters.AddWithValue("dcode1", Trim(TxtMToAccno.Text))
            myCmd.ExecuteNonQuery()

            ' doldacc is recomputed from the updated totals, replacing the arithmetic of the
            ' previous statement. For example, doldacc1 100 and doldacc2 300 give 200.
            SqlStr = "update cod" & Brn_NO & "  set doldacc = doldacc2 - doldacc1 WHERE DSECONDRY = 1 and dcode1 = ? ;"
            myCmd = New OleDb.OleDbCommand(SqlStr, Trans_Conn)
            myCmd.Parameters.AddWithValue("dcode1", Trim(TxtMToAccno.Text))
            myCmd.ExecuteNonQuery()

            ' This mirrors the statement above with the signs reversed, taking the same amounts
            ' off the old parent.
            SqlStr = "update cod" & Brn_NO & "  set doldacc1 = doldacc1 - " & FormatNumber(TxtAccOldDB.Text, 2, TriState.False, TriState.False, TriState.False) & " , doldacc2 = doldacc2 - " & FormatNumber(TxtAccOldCr.Text, 2, TriState.False, TriState.False, TriState.False) & " , doldacc = doldacc + " & FormatNumber(TxtAccOldCr.Text, 2, TriState.False, TriState.False, TriState.False) & " - " & FormatNumber(TxtAccOldDB.Text, 2, TriState.False, TriState.False, TriState.False) & " , ddacc = ddacc - " & FormatNumber(TxtAccDb.Text, 2, TriState.False, TriState.False, TriState.False) & "  , dcacc = dcacc - " & FormatNumber(TxtAccCr.Text, 2, TriState.False, TriState.False, TriState.False) & "  WHERE DSECONDRY = 1 and dcode1 = ? ;"
            myCmd = New OleDb.OleDbCommand(SqlStr, Trans_Conn)
            myCmd.Parameters.AddWithValue("dcode1", Trim(TxtParAccNo.Text))
            myCmd.ExecuteNonQuery()


            ' The old parent's doldacc is rebuilt the same way from its reduced totals.
            SqlStr = "update cod" & Brn_NO & "  set doldacc = doldacc2 - doldacc1 WHERE DSECONDRY = 1 and dcode1 = ? ;"
            myCmd = New OleDb.OleDbCommand(SqlStr, Trans_Conn)
            myCmd.Parameters.AddWithValue("dcode1", Trim(TxtParAccNo.Text))
            myCmd.ExecuteNonQuery()

            Finally
            Trans_Conn.Close()
            End Try

            MsgBox("تمت عملية النقل بنجاح يجب اعادة تحميل شجرة الحسابات لاستكمال عملية النقل" & vbNewLine & "The transfer completed successfully The account tree must be reloaded to complete the transfer", MsgBoxStyle.Critical, "معلومات .. Information")
            ' The tree is reloaded only after every update has succeeded, because any exception
            ' skips straight to the Catch.
            ReloadAccForm3Tree()
            Me.Close()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try

            ' The shared value form6list is set to 171 before Form45 is shown.
            form6list = 171
            Form45.searchTxt.Text = ""
            Form45.searchTxt.Focus()
            Form45.searchTxt.Select()
            ' The main window stays disabled until this form's FormClosed handler enables it
            ' again.
            MDIParent1.Enabled = False
            Form45.Show()


        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
