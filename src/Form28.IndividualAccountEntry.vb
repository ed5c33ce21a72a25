Imports System.Data.OleDb

Partial Public Class Form28
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds, edits and reviews an individual account (DSECONDRY 0) of the branch's accounts table
    ''' Cod under a general account chosen in CmbParAcc, as the accounts tree (Form3) saves one:
    ''' the parent's account types, one level below it, the sub-type of Combtype2 (ACCTYPES TASK
    ''' '2', index + 1), contacts and opening balance. STAT is 0 idle, 1 new, 2 edit, 3 review.
    ''' </summary>
    Private Sub Form28_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            GForm_DESIGN("EFIXTREE", "EFIXTREE", Me, 1)
            CmbParAcc.Items.Clear()
            ' The parent list holds only general accounts (DSECONDRY 1), in DNUM order.
            For Each R As DataRow In Qry("SELECT DNAME , DNAME2 FROM Cod" & Brn_NO & " WHERE DSECONDRY = 1 ORDER BY DNUM ASC").Rows
                ' Items are names, not numbers: DNAME2 when LANG is 1, else DNAME.
                ' CmbParAcc_SelectedIndexChanged therefore finds the parent by matching either
                ' name column.
                CmbParAcc.Items.Add(Trim(R.Item(If(LANG = 1, "DNAME2", "DNAME")).ToString))
            Next
            Combtype2.Items.Clear()
            ' The list is in ID order because SAVEE stores the chosen index + 1 as DACC_TYPE2, so
            ' the third item is saved as "3".
            For Each R As DataRow In Qry("SELECT * FROM ACCTYPES WHERE TASK = '2' ORDER BY ID ASC").Rows
                Combtype2.Items.Add(Trim(R.Item(If(LANG = 1, "ACC_TYPEER", "ACC_TYPEAR")).ToString))
            Next
            ' Starting on the first item keeps a fresh account from being saved with type "0" when
            ' types exist.
            If Combtype2.Items.Count > 0 Then Combtype2.SelectedIndex = 0
            CombCurr.Items.Clear()
            ' The currencies come from the branch's own file, so Brn_NO 2 reads
            ' DATA_PATH\curr2.MDB.
            GFILL_cmbbox(Trim(DATA_PATH & "\" & "curr" & Brn_NO & ".MDB"), "SELECT * FROM CURR" & Brn_NO & " ORDER BY DNUM ASC", "CURR", CombCurr)
            ' Selecting the first currency fires CombCurr_SelectedIndexChanged, which fills in its
            ' rate.
            If CombCurr.Items.Count > 0 Then CombCurr.SelectedIndex = 0
            CombNo.Visible = False
            ' The form opens idle: fields locked, CombNo hidden and Save disabled until New or
            ' Edit is pressed.
            LOCKED()
            BtnSave.Enabled = False
            ' KeyPreview lets Form28_KeyDown see Enter before the focused control does.
            Me.KeyPreview = True
            windno(28) = 1
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub LOCKED()
        ' Parent number, parent name and level are among these but are not reopened by UNLOCKED,
        ' so only code changes them.
        For Each T As TextBox In New TextBox() {Txtaccno, Txtaccar, Txtaccen, Txtparaccno, Txtparaccname, LEVLE}
            T.ReadOnly = True
        Next
        CmbParAcc.Enabled = False
    End Sub

    Private Sub UNLOCKED()
        ' Only the number, both names and the parent choice open for a new account.
        Txtaccno.ReadOnly = False
        Txtaccar.ReadOnly = False
        Txtaccen.ReadOnly = False
        CmbParAcc.Enabled = True
    End Sub

    Private Sub CLEAR_ALL()
        ' Parent number, parent name, LEVLE and CombNo are not cleared here.
        For Each T As TextBox In New TextBox() {Txtaccno, Txtaccar, Txtaccen, TxtTel, TxtMobile, TxtFax, TxtOther, TxtEmp, TxtEmail, TxtAdress1, TxtAdress2, TxtDDACC, TxtCrACC, TxtBlnc}
            T.Text = ""
        Next
        ' Opening balances reset to a formatted zero, such as "0.00" when DECIMAL_NO is 2.
        TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
    End Sub

    ''' <summary>
    ''' The chosen general account becomes the parent: its number and name, the level below it,
    ''' its individual accounts in the grid, and for a new account the next free number under it
    ''' (the parent's number + "01" for the first).
    ''' </summary>
    Private Sub CmbParAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbParAcc.SelectedIndexChanged
        Try
            ' These are cleared first so that an unknown parent name leaves no stale number or
            ' level behind.
            Txtparaccno.Text = ""
            Txtparaccname.Text = Trim(CmbParAcc.Text)
            LEVLE.Text = ""
            ' If two general accounts share a name, the first row returned is used.
            Dim dt As DataTable = Qry("SELECT DCODE1 , DLEVEL FROM Cod" & Brn_NO & " WHERE DSECONDRY = 1 And (DNAME = ? Or DNAME2 = ?)", Trim(CmbParAcc.Text), Trim(CmbParAcc.Text))
            If dt.Rows.Count = 0 Then Exit Sub
            Txtparaccno.Text = Trim(dt.Rows(0).Item("DCODE1").ToString)
            ' The new account sits one level deeper, so a parent at DLEVEL 3 gives "4".
            LEVLE.Text = Val(dt.Rows(0).Item("DLEVEL").ToString) + 1
            ' The grid shows only the parent's individual accounts, the children with DSECONDRY 0.
            DGV1.DataSource = Qry("SELECT DCODE1 , DNAME , DNAME2 , DOLDACC FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 And DCODE2 = ? ORDER BY DCODE1 ASC", Trim(Txtparaccno.Text))
            ' A number is proposed only for a new account, so edit and review keep the stored
            ' number.
            If STAT = 1 Then
                ' Every child of the parent counts here, general or individual, so a proposed
                ' number never repeats any of them.
                Dim Sons As DataTable = Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DCODE2 = ? ORDER BY DCODE1 ASC", Trim(Txtparaccno.Text))
                If Sons.Rows.Count = 0 Then
                    ' A parent 1203 with no children gives "120301".
                    Txtaccno.Text = Trim(Txtparaccno.Text) + "01"
                Else
                    ' Otherwise the last child's number plus one is used, so a last child 120307
                    ' gives 120308.
                    Txtaccno.Text = Val(Sons.Rows(Sons.Rows.Count - 1).Item("DCODE1")) + 1
                End If
            End If
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            ' STAT 1 makes CmbParAcc_SelectedIndexChanged propose a number and SAVEE insert.
            STAT = 1
            ' The typed number box replaces the CombNo picker used by edit and review.
            CombNo.Visible = False
            Txtaccno.Visible = True
            CLEAR_ALL()
            UNLOCKED()
            ' A parent already chosen proposes the number at once.
            If CmbParAcc.SelectedIndex >= 0 Then CmbParAcc_SelectedIndexChanged(sender, e)
            BtnSave.Enabled = True
            CmbParAcc.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ' SHOW_LIST sets STAT to 2, which lets SAVEE update the chosen account.
        SHOW_LIST(2)
        BtnSave.Enabled = True
    End Sub

    Private Sub BtnReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        ' Review also leaves STAT at 3, which SAVEE ignores even if Save is pressed.
        SHOW_LIST(3)
        BtnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Edit (2) and review (3) pick the account from CombNo, the list of the individual accounts;
    ''' the first one is shown at once.
    ''' </summary>
    Private Sub SHOW_LIST(ByVal TStat As Integer)
        Try
            ' STAT must be set before CombNo gets an index below, because
            ' CombNo_SelectedIndexChanged shows nothing unless STAT is 2 or 3.
            STAT = TStat
            CLEAR_ALL()
            LOCKED()
            ' In edit, only the two names become editable. The number and parent stay locked, so
            ' an update never moves an account.
            If TStat = 2 Then
                Txtaccar.ReadOnly = False
                Txtaccen.ReadOnly = False
            End If
            CombNo.Visible = True
            CombNo.Items.Clear()
            ' CombNo lists every individual account of the branch, not only those under the chosen
            ' parent.
            For Each R As DataRow In Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 ORDER BY DCODE1 ASC").Rows
                CombNo.Items.Add(Trim(R.Item("DCODE1").ToString))
            Next
            ' Setting the index fires CombNo_SelectedIndexChanged, so the first account appears at
            ' once; an empty list leaves the cleared fields.
            If CombNo.Items.Count > 0 Then CombNo.SelectedIndex = 0
            CombNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the account chosen in CombNo: parent, names, sub-type, contacts, opening balance,
    ''' movements and balance.
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            ' Index changes made in the idle or new state are ignored here.
            If STAT <> 2 And STAT <> 3 Then Exit Sub
            Dim dt As DataTable = Qry("SELECT * FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Trim(CombNo.Text))
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R As DataRow = dt.Rows(0)
            ' The parent's name is found from the account's DCODE2.
            Dim Par As DataTable = Qry("SELECT DNAME , DNAME2 FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Trim(R.Item("DCODE2").ToString))
            If Par.Rows.Count > 0 Then CmbParAcc.Text = Trim(Par.Rows(0).Item(If(LANG = 1, "DNAME2", "DNAME")).ToString)
            Txtparaccno.Text = Trim(R.Item("DCODE2").ToString)
            Txtparaccname.Text = Trim(CmbParAcc.Text)
            ' The stored level is shown as is, not plus one as for a new account.
            LEVLE.Text = Val(R.Item("DLEVEL").ToString)
            Txtaccno.Text = Trim(R.Item("DCODE1").ToString)
            Txtaccar.Text = Trim(R.Item("DNAME").ToString)
            Txtaccen.Text = Trim(R.Item("DNAME2").ToString)
            ' DACC_TYPE2 holds index + 1, so "3" selects index 2. A stored 0 or blank gives -1,
            ' which clears the selection, and a value past the list keeps the previous choice.
            If Val(R.Item("DACC_TYPE2").ToString) - 1 < Combtype2.Items.Count Then Combtype2.SelectedIndex = Val(R.Item("DACC_TYPE2").ToString) - 1
            TxtTel.Text = Trim(R.Item("DPHONE").ToString)
            TxtMobile.Text = Trim(R.Item("DPAGER").ToString)
            TxtAdress1.Text = Trim(R.Item("DADDRESS").ToString)
            TxtOpBDb.Text = FormatNumber(Val(R.Item("DOLDACC1").ToString), DECIMAL_NO)
            TxtOpBCr.Text = FormatNumber(Val(R.Item("DOLDACC2").ToString), DECIMAL_NO)
            TxtDDACC.Text = FormatNumber(Val(R.Item("DDACC").ToString), DECIMAL_NO)
            TxtCrACC.Text = FormatNumber(Val(R.Item("DCACC").ToString), DECIMAL_NO)
            ' The balance is credit-positive: DOLDACC 100 with credits 50 and debits 30 gives 120.
            TxtBlnc.Text = FormatNumber(Val(R.Item("DOLDACC").ToString) + Val(R.Item("DCACC").ToString) - Val(R.Item("DDACC").ToString), DECIMAL_NO)
            ' These keep the loaded opening values so SAVEE can carry only the change to the
            ' parents.
            oldacc1 = Val(R.Item("DOLDACC1").ToString)
            oldacc2 = Val(R.Item("DOLDACC2").ToString)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE()
    End Sub

    ''' <summary>
    ''' Adds (STAT 1) or updates (STAT 2) the individual account. A new one takes its parent's
    ''' DACC_TYPE0 and DACC_TYPE and sits one level below it. The change of the opening balance is
    ''' carried to every parent account (ADD_DOLDACC).
    ''' </summary>
    Private Sub SAVEE()
        Try
            ' Idle and review states save nothing.
            If STAT <> 1 And STAT <> 2 Then Exit Sub
            ' The English name may stay empty; the parent, number and main name may not.
            If Trim(Txtaccno.Text) = "" Or Trim(Txtaccar.Text) = "" Or Trim(Txtparaccno.Text) = "" Then
                MsgBox(If(LANG = 1, "Enter the parent, the number and the name of the account", "ادخل الحساب الرئيسي ورقم واسم الحساب"), MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' Only a new number is checked, because an edit cannot change the number.
            If STAT = 1 AndAlso ChkDocNoDuplicat("", " Cod" & Brn_NO, " DCode1 ", Trim(Txtaccno.Text)) = True Then
                MsgBox(If(LANG = 1, "This account number already exists", "رقم الحساب موجود مسبقا"), MsgBoxStyle.Critical)
                Txtaccno.Select()
                Exit Sub
            End If
            ' Commas added by FormatNumber are removed before Val, so "1,250.00" reads as 1250.
            Dim OpDb As Double = Val(Replace(TxtOpBDb.Text, ",", ""))
            Dim OpCr As Double = Val(Replace(TxtOpBCr.Text, ",", ""))
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As OleDbCommand
            If STAT = 2 Then
                ' The update finds the row by DCODE1, the last of the ten values added below.
                comm = New OleDbCommand("UPDATE Cod" & Brn_NO & " SET DNAME = ? , DNAME2 = ? , DACC_TYPE2 = ? , DPHONE = ? , DPAGER = ? , DADDRESS = ? , DOLDACC1 = ? , DOLDACC2 = ? , DOLDACC = ? WHERE DCODE1 = ?", Conn)
            Else
                ' INSERT ... SELECT copies the parent's number as DCODE2, its level plus one and
                ' both of its account types from the parent's row. If no parent row matches,
                ' nothing is inserted.
                comm = New OleDbCommand("INSERT INTO Cod" & Brn_NO & " (DNAME , DNAME2 , DACC_TYPE2 , DPHONE , DPAGER , DADDRESS , DOLDACC1 , DOLDACC2 , DOLDACC , DCODE1 , DCODE2 , DLEVEL , DSECONDRY , DACC_TYPE0 , DACC_TYPE) SELECT ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , DCODE1 , DLEVEL + 1 , 0 , DACC_TYPE0 , DACC_TYPE FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Conn)
            End If
            ' OleDb parameters bind by position, not by name, so this order must follow the "?"
            ' marks: ten values for the update, and the first ten of the insert.
            For Each V As Object In New Object() {Trim(Txtaccar.Text), Trim(Txtaccen.Text), CStr(Combtype2.SelectedIndex + 1), Trim(TxtTel.Text), Trim(TxtMobile.Text), Trim(TxtAdress1.Text), OpDb, OpCr, OpCr - OpDb, Trim(Txtaccno.Text)}
                comm.Parameters.AddWithValue("?", V)
            Next
            ' The insert has an eleventh "?", the parent's number in its WHERE clause.
            If STAT = 1 Then comm.Parameters.AddWithValue("?", Trim(Txtparaccno.Text))
            comm.ExecuteNonQuery()
            comm.Dispose() : Conn.Close()
            ' A new account has no old values, so its whole opening balance is carried up. An edit
            ' from debit 100 to 150 carries only +50 debit.
            Dim OldDb As Double = If(STAT = 2, oldacc1, 0), OldCr As Double = If(STAT = 2, oldacc2, 0)
            ' The parents are updated only after the row is written, and not at all when neither
            ' side changed.
            If OpDb - OldDb <> 0 Or OpCr - OldCr <> 0 Then ADD_DOLDACC(Trim(Txtaccno.Text), OpDb - OldDb, OpCr - OldCr, 0)
            ' The form returns to idle so Save cannot run twice.
            STAT = 0
            LOCKED()
            BtnSave.Enabled = False
            If BtnNew.Checked Then BtnNew.Checked = False
            If BtnEdit.Checked Then BtnEdit.Checked = False
            ' This refreshes the grid so the saved account shows under its parent. STAT is now 0,
            ' so no new number is proposed.
            CmbParAcc_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The chosen currency's rate (PRICE of the branch's currencies table) is shown beside it.
    ''' </summary>
    Private Sub CombCurr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombCurr.SelectedIndexChanged
        Try
            ' The rate is looked up by the currency's name as shown in the combo.
            Dim dt As DataTable = Qry("SELECT PRICE FROM CURR" & Brn_NO & " WHERE CURR = ?", Trim(CombCurr.Text))
            ' An unknown currency leaves the rate box empty.
            TXTSARFPRICE.Text = If(dt.Rows.Count > 0, FormatNumber(Val(dt.Rows(0).Item("PRICE").ToString), DECIMAL_NO), "")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Debit and credit opening balances are exclusive: a positive one clears the other to zero;
    ''' both are shown to DECIMAL_NO places.
    ''' </summary>
    Private Sub TxtOpBDb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBDb.LostFocus
        ' Only a positive debit clears the credit; zero or a negative debit leaves it.
        If Val(Replace(TxtOpBDb.Text, ",", "")) > 0 Then TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
        ' The value is reformatted, so "1250" becomes "1,250.00" when DECIMAL_NO is 2.
        TxtOpBDb.Text = FormatNumber(Val(Replace(TxtOpBDb.Text, ",", "")), DECIMAL_NO)
    End Sub

    Private Sub TxtOpBCr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBCr.LostFocus
        If Val(Replace(TxtOpBCr.Text, ",", "")) > 0 Then TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBCr.Text = FormatNumber(Val(Replace(TxtOpBCr.Text, ",", "")), DECIMAL_NO)
    End Sub

    Private Sub Txtaccno_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Txtaccno.KeyPress
        ' Account numbers are digits only.
        Dim S As String = eventArgs.KeyChar
        ' Chr(8) is Backspace, which stays allowed so typed digits can be erased.
        If ((S < "0" Or S > "9")) And S <> Chr(8) Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' A new number already in Cod is warned about and selected for retyping.
    ''' </summary>
    Private Sub Txtaccno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtaccno.LostFocus
        Try
            ' The check runs only for a new, non-empty number.
            If STAT <> 1 Or Trim(Txtaccno.Text) = "" Then Exit Sub
            ' Leaving the box is not blocked, so SAVEE checks again before inserting.
            If ChkDocNoDuplicat("", " Cod" & Brn_NO, " DCode1 ", Trim(Txtaccno.Text)) = True Then
                MsgBox(If(LANG = 1, "This account number already exists", "رقم الحساب موجود مسبقا"), MsgBoxStyle.Critical)
                ' The whole number is selected so typing replaces it.
                Txtaccno.SelectionStart = 0
                Txtaccno.SelectionLength = Len(Txtaccno.Text)
                Txtaccno.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form28_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus the way Tab does.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Moving forward, tab stops only, into nested controls and wrapping from the last control
        ' to the first.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

End Class
