Imports System.Data.OleDb

Partial Public Class Form11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The customer card. Customers are individual accounts (DSECONDRY 0) of the branch's accounts
    ''' table Cod under a customers' parent account: a general account (DSECONDRY 1) of the
    ''' customers' types (DACC_TYPE0 '1', DACC_TYPE '1', the types the sales invoices list their
    ''' customers by). The grid lists the customers of the chosen parent; STAT is 0 idle, 1 new,
    ''' 2 editing.
    ''' </summary>
    Private Sub Form11_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim TList As List(Of String) = GFilListStrngForMsgs(DES_PATH & "\EFIXTREE" & ".MDB", " EFIXTREE", "SELECT PIC , TASK  , IndexNO , ObjNotes FROM EFIXTREE WHERE TASK= '900' ORDER BY IndexNO ASC", "PIC", "ObjNotes")
            For I As Integer = 0 To Math.Min(TList.Count, MSGS_FTRE.Length) - 1
                MSGS_FTRE(I) = TList(I)
            Next
            CmbParAccName.Items.Clear()
            For Each R As DataRow In Qry("SELECT DCODE1 , DNAME , DNAME2 FROM Cod" & Brn_NO & " WHERE DSECONDRY = 1 And DACC_TYPE0 = '1' And DACC_TYPE = '1' ORDER BY DNUM ASC").Rows
                CmbParAccName.Items.Add(Trim(R.Item(If(LANG = 1, "DNAME2", "DNAME")).ToString))
            Next
            FILL_SalesMan(CombSales, Brn_NO)
            CmbSelectCase.Items.Clear()
            If LANG = 0 Then
                CmbSelectCase.Items.Add("رقم العميل")
                CmbSelectCase.Items.Add("اسم العميل")
            Else
                CmbSelectCase.Items.Add("Cust. No.")
                CmbSelectCase.Items.Add("Cust. Name")
            End If
            CmbSelectCase.SelectedIndex = 1
            RdInd.Checked = True
            LOCKED()
            BtnSave1.Enabled = False
            Me.KeyPreview = True
            windno(11) = 1
            If CmbParAccName.Items.Count > 0 Then CmbParAccName.SelectedIndex = 0
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The chosen parent account: its number, the level of its customers and their list.
    ''' </summary>
    Private Sub CmbParAccName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbParAccName.SelectedIndexChanged
        Try
            TxtparaccNo.Text = ""
            TxtLevel.Text = ""
            Dim dt As DataTable = Qry("SELECT DCODE1 , DLEVEL FROM Cod" & Brn_NO & " WHERE DSECONDRY = 1 And (DNAME = ? Or DNAME2 = ?)", Trim(CmbParAccName.Text), Trim(CmbParAccName.Text))
            If dt.Rows.Count > 0 Then
                TxtparaccNo.Text = Trim(dt.Rows(0).Item("DCODE1").ToString)
                TxtLevel.Text = Val(dt.Rows(0).Item("DLEVEL").ToString) + 1
            End If
            If STAT = 0 Then FILL_GRID("")
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Lists the customers of the parent account and selects SelNo (the first row for "").
    ''' </summary>
    Private Sub FILL_GRID(ByVal SelNo As String)
        StopSelect = True
        DGV1.DataSource = Nothing
        DGV1.DataSource = Qry("SELECT DCODE1 , DNAME , DNAME2 , DPHONE , DPAGER , DADDRESS , DOLDACC FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 And DCODE2 = ? ORDER BY DCODE1 ASC", Trim(TxtparaccNo.Text))
        Dim HeadsA() As String = {"رقم العميل", "اسم العميل", "الاسم E", "هاتف", "جوال", "العنوان", "الرصيد الافتتاحي"}
        Dim HeadsE() As String = {"Cust. No.", "Name", "Name E", "Tel.", "Mobile", "Address", "Opening"}
        For c As Integer = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(c).HeaderText = If(LANG = 1, HeadsE(c), HeadsA(c))
        Next
        StopSelect = False
        For Each Rw As DataGridViewRow In DGV1.Rows
            If SelNo = "" Or Trim(Rw.Cells(0).Value.ToString) = SelNo Then
                DGV1.CurrentCell = Rw.Cells(0)
                Exit For
            End If
        Next
        NODE_DATA()
    End Sub

    Private Sub DGV1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.SelectionChanged
        If StopSelect Or STAT <> 0 Then Exit Sub
        NODE_DATA()
    End Sub

    ''' <summary>
    ''' Shows the selected customer's account from Cod: names, contact boxes and opening balance.
    ''' </summary>
    Private Sub NODE_DATA()
        Try
            CLEAR_ALL()
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            Dim dt As DataTable = Qry("SELECT * FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Trim(DGV1.CurrentRow.Cells(0).Value.ToString))
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R As DataRow = dt.Rows(0)
            Txtaccno.Text = Trim(R.Item("DCODE1").ToString)
            Txtaccar.Text = Trim(R.Item("DNAME").ToString)
            Txtaccen.Text = Trim(R.Item("DNAME2").ToString)
            TxtTel.Text = Trim(R.Item("DPHONE").ToString)
            TxtMobile.Text = Trim(R.Item("DPAGER").ToString)
            TxtAdress1.Text = Trim(R.Item("DADDRESS").ToString)
            TxtOpBDb.Text = FormatNumber(Val(R.Item("DOLDACC1").ToString), DECIMAL_NO)
            TxtOpBCr.Text = FormatNumber(Val(R.Item("DOLDACC2").ToString), DECIMAL_NO)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CLEAR_ALL()
        For Each T As TextBox In New TextBox() {Txtaccno, Txtaccar, Txtaccen, TxtTel, TxtMobile, TxtFax, TxtOther, TxtEmp, TxtAdress1, TxtAdress2, TxtVatNo, TxtEmail, TxtOpBDb, TxtOpBCr, TxtIqamaNo, TxtMonDedction, TxtDedInterval}
            T.Text = ""
        Next
        TxtAccDate.Text = ""
    End Sub

    Private Sub LOCKED()
        For Each T As TextBox In New TextBox() {Txtaccno, Txtaccar, Txtaccen, TxtparaccNo, TxtLevel}
            T.ReadOnly = True
        Next
        CmbParAccName.Enabled = True
    End Sub

    Private Sub UNLOCKED()
        Txtaccno.ReadOnly = False
        Txtaccar.ReadOnly = False
        Txtaccen.ReadOnly = False
    End Sub

    ''' <summary>
    ''' A new customer under the chosen parent account: the boxes cleared and the next free
    ''' number among the parent's accounts proposed (the parent's number + "01" for the first).
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            If Trim(TxtparaccNo.Text) = "" Then
                MsgBox(MSGS_FTRE(21), MsgBoxStyle.Critical, MSGS_FTRE(11))
                BtnNew.Checked = False
                Exit Sub
            End If
            STAT = 1
            CLEAR_ALL()
            UNLOCKED()
            Dim dt As DataTable = Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DCODE2 = ? ORDER BY DCODE1 ASC", Trim(TxtparaccNo.Text))
            If dt.Rows.Count = 0 Then
                Txtaccno.Text = Trim(TxtparaccNo.Text) + "01"
            Else
                Txtaccno.Text = Val(dt.Rows(dt.Rows.Count - 1).Item("DCODE1")) + 1
            End If
            TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)
            TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
            TxtAccDate.Text = Format(Date.Today, "dd/MM/yyyy")
            CmbParAccName.Enabled = False
            BtnEdit.Enabled = False
            BtnDelete.Enabled = False
            BtnSave1.Enabled = True
            Txtaccar.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Edits the customer shown; the number stays fixed because the save finds the row by it.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            If Trim(Txtaccno.Text) = "" Then BtnEdit.Checked = False : Exit Sub
            STAT = 2
            UNLOCKED()
            Txtaccno.ReadOnly = True
            oldacc1 = Val(Replace(TxtOpBDb.Text, ",", ""))
            oldacc2 = Val(Replace(TxtOpBCr.Text, ",", ""))
            CmbParAccName.Enabled = False
            BtnNew.Enabled = False
            BtnDelete.Enabled = False
            BtnSave1.Enabled = True
            Txtaccar.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave1.Click
        SAVEE()
    End Sub

    ''' <summary>
    ''' Saves the customer as an individual account of Cod under the parent, with the parent's
    ''' account types and one level below it (new), or updates its names, contacts and opening
    ''' balance (edit). The change of the opening balance is carried to every parent account
    ''' (ADD_DOLDACC), as the accounts tree does.
    ''' </summary>
    Private Sub SAVEE()
        Try
            If STAT <> 1 And STAT <> 2 Then Exit Sub
            If Trim(Txtaccno.Text) = "" Or Trim(Txtaccar.Text) = "" Or Trim(TxtparaccNo.Text) = "" Then
                MsgBox(MSGS_FTRE(21), MsgBoxStyle.Critical, MSGS_FTRE(11))
                Txtaccar.Select()
                Exit Sub
            End If
            If STAT = 1 AndAlso ChkDocNoDuplicat("", " Cod" & Brn_NO, " DCode1 ", Trim(Txtaccno.Text)) = True Then
                MsgBox(MSGS_FTRE(45), MsgBoxStyle.Critical, MSGS_FTRE(26))
                Txtaccno.Select()
                Exit Sub
            End If
            Dim OpDb As Double = Val(Replace(TxtOpBDb.Text, ",", ""))
            Dim OpCr As Double = Val(Replace(TxtOpBCr.Text, ",", ""))
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As OleDbCommand
            If STAT = 2 Then
                comm = New OleDbCommand("UPDATE Cod" & Brn_NO & " SET DNAME = ? , DNAME2 = ? , DPHONE = ? , DPAGER = ? , DADDRESS = ? , DOLDACC1 = ? , DOLDACC2 = ? , DOLDACC = ? WHERE DCODE1 = ?", Conn)
            Else
                comm = New OleDbCommand("INSERT INTO Cod" & Brn_NO & " (DNAME , DNAME2 , DPHONE , DPAGER , DADDRESS , DOLDACC1 , DOLDACC2 , DOLDACC , DCODE1 , DCODE2 , DLEVEL , DSECONDRY , DACC_TYPE0 , DACC_TYPE , DACC_TYPE2) SELECT ? , ? , ? , ? , ? , ? , ? , ? , ? , DCODE1 , DLEVEL + 1 , 0 , DACC_TYPE0 , DACC_TYPE , DACC_TYPE2 FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Conn)
            End If
            For Each V As Object In New Object() {Trim(Txtaccar.Text), Trim(Txtaccen.Text), Trim(TxtTel.Text), Trim(TxtMobile.Text), Trim(TxtAdress1.Text), OpDb, OpCr, OpCr - OpDb, Trim(Txtaccno.Text)}
                comm.Parameters.AddWithValue("?", V)
            Next
            If STAT = 1 Then comm.Parameters.AddWithValue("?", Trim(TxtparaccNo.Text))
            comm.ExecuteNonQuery()
            comm.Dispose() : Conn.Close()
            Dim OldDb As Double = If(STAT = 2, oldacc1, 0), OldCr As Double = If(STAT = 2, oldacc2, 0)
            If OpDb - OldDb <> 0 Or OpCr - OldCr <> 0 Then ADD_DOLDACC(Trim(Txtaccno.Text), OpDb - OldDb, OpCr - OldCr, 0)
            Dim SavedNo As String = Trim(Txtaccno.Text)
            PROCES_CAMCEL()
            FILL_GRID(SavedNo)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the customer shown, after a Yes, unless its account has movements; its opening
    ''' balance is taken back out of the parent accounts.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If STAT <> 0 Or Trim(Txtaccno.Text) = "" Then BtnDelete.Checked = False : Exit Sub
            Dim dt As DataTable = Qry("SELECT * FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Trim(Txtaccno.Text))
            If dt.Rows.Count = 0 Then BtnDelete.Checked = False : Exit Sub
            If Val(dt.Rows(0).Item("DDACC").ToString) <> 0 Or Val(dt.Rows(0).Item("DCACC").ToString) <> 0 Then
                MsgBox(" < " + MSGS_FTRE(19) + Trim(Txtaccar.Text), MsgBoxStyle.Critical, MSGS_FTRE(21))
                BtnDelete.Checked = False
                Exit Sub
            End If
            If MsgBox(" < " + MSGS_FTRE(25) + Trim(Txtaccar.Text), MsgBoxStyle.YesNo, MSGS_FTRE(13)) <> MsgBoxResult.Yes Then
                BtnDelete.Checked = False
                Exit Sub
            End If
            Dim OpDb As Double = Val(dt.Rows(0).Item("DOLDACC1").ToString), OpCr As Double = Val(dt.Rows(0).Item("DOLDACC2").ToString)
            If OpDb <> 0 Or OpCr <> 0 Then ADD_DOLDACC(Trim(Txtaccno.Text), -OpDb, -OpCr, 0)
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As New OleDbCommand("DELETE FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Conn)
            comm.Parameters.AddWithValue("?", Trim(Txtaccno.Text))
            comm.ExecuteNonQuery()
            comm.Dispose() : Conn.Close()
            BtnDelete.Checked = False
            FILL_GRID("")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Back to idle: boxes locked, mode buttons released, save off.
    ''' </summary>
    Private Sub PROCES_CAMCEL()
        STAT = 0
        LOCKED()
        For Each B As RadioButton In New RadioButton() {BtnNew, BtnEdit, BtnDelete}
            If B.Checked Then B.Checked = False
            If Not B.Enabled Then B.Enabled = True
        Next
        BtnSave1.Enabled = False
    End Sub

    ''' <summary>
    ''' The pressed mode button is shown in the pressed colours, the others in the idle ones, as
    ''' the invoice screens (Form10) show theirs.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim Rb As RadioButton = DirectCast(sender, RadioButton)
            If Rb.Checked = True Then
                Rb.ForeColor = Color.White
                Rb.BackColor = Color.FromArgb(202, 206, 200)
            Else
                Rb.ForeColor = Color.Black
                Rb.BackColor = Color.FromArgb(212, 226, 250)
            End If
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The residence and deduction boxes apply only to a sponsored (granted) customer.
    ''' </summary>
    Private Sub Chkgranted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chkgranted.CheckedChanged
        For Each C As Control In New Control() {TxtIqamaNo, MskIqamaExp, TxtMonDedction, TxtDedInterval, MskMonDedStart, MskNextDedDate}
            C.Enabled = Chkgranted.Checked
        Next
    End Sub

    Private Sub TxtNumber_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtOpBDb.KeyPress, TxtOpBCr.KeyPress, TxtMonDedction.KeyPress, TxtDedInterval.KeyPress
        ' Only digits, "." and backspace get through.
        Dim S As String = eventArgs.KeyChar
        If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Debit and credit opening balances are exclusive: a positive one clears the other to zero;
    ''' both are shown to DECIMAL_NO places.
    ''' </summary>
    Private Sub TxtOpBDb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBDb.LostFocus
        If Val(Replace(TxtOpBDb.Text, ",", "")) > 0 Then TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBDb.Text = FormatNumber(Val(Replace(TxtOpBDb.Text, ",", "")), DECIMAL_NO)
    End Sub

    Private Sub TxtOpBCr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBCr.LostFocus
        If Val(Replace(TxtOpBCr.Text, ",", "")) > 0 Then TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBCr.Text = FormatNumber(Val(Replace(TxtOpBCr.Text, ",", "")), DECIMAL_NO)
    End Sub

    ''' <summary>
    ''' A new customer's name already used by another account is warned about and selected, as
    ''' the item tree (Form46) warns.
    ''' </summary>
    Private Sub Txtaccar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtaccar.LostFocus
        Try
            If STAT <> 1 And STAT <> 2 Then Exit Sub
            If Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DNAME = ? And DCODE1 <> ?", Trim(Txtaccar.Text), Trim(Txtaccno.Text)).Rows.Count > 0 Then
                MsgBox("اسم الحساب موجود مسبقا .. برجاء احتيار رقم اخر", MsgBoxStyle.Critical, "رسالة تنبيه")
                Txtaccar.SelectionStart = 0
                Txtaccar.SelectionLength = Len(Txtaccar.Text)
                Txtaccar.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Finds the typed text in the grid by number or name (CmbSelectCase), from the start, part,
    ''' whole or end of the value (RdStart, RdInd, RdAll, RdEnd), from StartSearch down (SStep 1)
    ''' or up (SStep -1), as the tree screens' NodSearch does.
    ''' </summary>
    Private Sub RowSearch(ByVal StartSearch As Integer, ByVal SStep As Integer)
        Try
            If Trim(TxtSearch.Text) = "" Then Exit Sub
            Dim EndI As Integer = If(SStep = -1, 0, DGV1.Rows.Count - 1)
            Dim Col As Integer = If(CmbSelectCase.SelectedIndex = 0, 0, If(LANG = 1, 2, 1))
            Dim S As String = Trim(TxtSearch.Text)
            For i = StartSearch To EndI Step SStep
                Dim V As String = Trim(DGV1.Rows(i).Cells(Col).Value.ToString)
                If (RdStart.Checked And V.StartsWith(S)) Or (RdEnd.Checked And V.EndsWith(S)) Or (RdAll.Checked And V = S) Or (RdInd.Checked And V.Contains(S)) Then
                    DGV1.CurrentCell = DGV1.Rows(i).Cells(0)
                    EndSearchIndex = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TxtSearch_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtSearch.TextChanged
        RowSearch(0, 1)
    End Sub

    Private Sub BtnSDn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSDn.Click
        RowSearch(EndSearchIndex + 1, 1)
    End Sub

    Private Sub BtnSUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSUp.Click
        RowSearch(EndSearchIndex - 1, -1)
    End Sub

    Private Sub Form11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, CombSales.KeyDown
        ' Enter moves focus the way Tab does, to the box after the one it was pressed in. The form
        ' sees the key first (KeyPreview) and moves on; the sales men list's own event then selects
        ' that same next box again, so the focus moves once.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Me.SelectNextControl(If(sender Is Me, Me.ActiveControl, sender), True, True, True, True)
    End Sub

    Private Sub Form11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then PopUpMenu.Show(MousePosition)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
