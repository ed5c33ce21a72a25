Imports System.Data.OleDb

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the account of the selected tree node from the branch's accounts table Cod: names,
    ''' parent, level, types (Combtype0/1/2 list ACCTYPES in ID order, so index + 1 is the
    ''' stored type), general or individual (DSECONDRY), opening debit and credit (DOLDACC1,
    ''' DOLDACC2), movements and balance, contact details, the accumulated depreciation and the
    ''' depreciation expense accounts, the credit limit, the stop and its reason, the currency and
    ''' the asset's register (AddRemRows). With no node selected only the fields are cleared.
    ''' </summary>
    Private Sub NODE_DATA()
        Try
            For Each T As TextBox In New TextBox() {Txtaccno, Txtaccar, Txtaccen, Txtparaccno, Txtparaccname, LEVLE, TxtOpBDb, TxtOpBCr, TxtDDACC, TxtCrACC, TxtBlnc, TxtTel, TxtMobile, TxtAdress1, TxtCplxAcc, TxtDepAcc, TxtLimtAm, TxtLimtDay, TxtAccStop}
                T.Text = ""
            Next
            ChkAccStop.Checked = False
            CombCurr.SelectedIndex = -1
            ' The boxes are emptied first, so a node with no Cod row shows only the name, number
            ' and parent name taken from the tree, and no figure of the previously shown account
            ' stays on screen.
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            Txtaccar.Text = TrV1.SelectedNode.Text
            Txtaccno.Text = TrV1.SelectedNode.Name
            If TrV1.SelectedNode.Parent IsNot Nothing Then Txtparaccname.Text = TrV1.SelectedNode.Parent.Text
            ' AddRemRows filters the register by Txtaccno, so it has to run after the number is
            ' set just above; it runs even when the account has no Cod row.
            AddRemRows()
            Dim dt As DataTable = Qry("SELECT * FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Trim(Txtaccno.Text))
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R As DataRow = dt.Rows(0)
            Txtaccen.Text = Trim(R.Item("DNAME2").ToString)
            Txtparaccno.Text = Trim(R.Item("DCODE2").ToString)
            LEVLE.Text = Val(R.Item("DLEVEL").ToString)
            ' A stored type becomes a list index by subtracting one: stored 2 selects index 1. A
            ' value past the end of the list leaves the previous selection, and a stored 0 or
            ' empty gives -1, which clears the list.
            If Val(R.Item("DACC_TYPE0").ToString) - 1 < Combtype0.Items.Count Then Combtype0.SelectedIndex = Val(R.Item("DACC_TYPE0").ToString) - 1
            If Val(R.Item("DACC_TYPE").ToString) - 1 < Combtype1.Items.Count Then Combtype1.SelectedIndex = Val(R.Item("DACC_TYPE").ToString) - 1
            ' The colon keeps the CmbSubtype1 copy inside the same single-line If, so the kind
            ' list follows Combtype2 only when the stored type fits the list.
            If Val(R.Item("DACC_TYPE2").ToString) - 1 < Combtype2.Items.Count Then Combtype2.SelectedIndex = Val(R.Item("DACC_TYPE2").ToString) - 1 : CmbSubtype1.SelectedIndex = Combtype2.SelectedIndex
            ' DSECONDRY can come back as a Boolean ("True") or as a number, so both forms count as
            ' general; BtnMove tests the new parent the same way.
            If R.Item("DSECONDRY").ToString = "True" Or Val(R.Item("DSECONDRY").ToString) <> 0 Then
                Chkgeneral.Checked = True
            Else
                Chkindivd.Checked = True
            End If
            ' Called directly because setting Checked to the value it already has raises no
            ' CheckedChanged, which would leave the type lists showing as they did for the
            ' previous account.
            Chkgeneral_Click(Chkgeneral, EventArgs.Empty)
            TxtOpBDb.Text = FormatNumber(Val(R.Item("DOLDACC1").ToString), DECIMAL_NO)
            TxtOpBCr.Text = FormatNumber(Val(R.Item("DOLDACC2").ToString), DECIMAL_NO)
            TxtDDACC.Text = FormatNumber(Val(R.Item("DDACC").ToString), DECIMAL_NO)
            TxtCrACC.Text = FormatNumber(Val(R.Item("DCACC").ToString), DECIMAL_NO)
            ' Balance is the net opening DOLDACC (credit less debit, as savee stores it) plus
            ' credit movements less debit movements: DOLDACC 100, DCACC 50, DDACC 30 shows 120.
            TxtBlnc.Text = FormatNumber(Val(R.Item("DOLDACC").ToString) + Val(R.Item("DCACC").ToString) - Val(R.Item("DDACC").ToString), DECIMAL_NO)
            TxtTel.Text = Trim(R.Item("DPHONE").ToString)
            TxtMobile.Text = Trim(R.Item("DPAGER").ToString)
            TxtAdress1.Text = Trim(R.Item("DADDRESS").ToString)
            TxtCplxAcc.Text = Trim(R.Item("ACCUMULATECODE").ToString)
            TxtDepAcc.Text = Trim(R.Item("DDEP_CODE").ToString)
            TxtLimtAm.Text = FormatNumber(Val(R.Item("DCREDIT_LIMT").ToString), DECIMAL_NO)
            TxtLimtDay.Text = Val(R.Item("DCREDIT_DAYS").ToString)
            ChkAccStop.Checked = Val(R.Item("DSTOP").ToString) <> 0
            TxtAccStop.Text = Trim(R.Item("DSTOP_REM").ToString)
            ' FindStringExact gives -1 for a currency not in the list, leaving it cleared. A found
            ' one changes the index from the -1 set above, so CombCurr_SelectedIndexChanged fills
            ' in its rate.
            CombCurr.SelectedIndex = CombCurr.FindStringExact(Trim(R.Item("DCURR").ToString))
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Cancels a pending new account or edit: a new node not saved yet (no Cod row) leaves the
    ''' tree, the mode returns to idle (STAT 0) and the buttons to their idle state.
    ''' </summary>
    Private Sub PROCES_CAMCEL()
        Try
            If (STAT = 1 Or STAT = 2) And TrV1.SelectedNode IsNot Nothing Then
                ' A node counts as unsaved only when its number has no Cod row. Such a node is
                ' removed, while a node whose number already exists stays in the tree.
                If Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", TrV1.SelectedNode.Name).Rows.Count = 0 Then
                    Dim NxtParn As TreeNode = TrV1.SelectedNode.Parent
                    TrV1.SelectedNode.Remove()
                    ' Selecting the parent moves the selection off the removed node; for a removed
                    ' root the parent is Nothing, so no node is left selected.
                    TrV1.SelectedNode = NxtParn
                End If
            End If
            If BtnNew.Checked Then BtnNew.Checked = False
            If Not BtnNew.Enabled Then BtnNew.Enabled = True
            If BtnEdit.Checked Then BtnEdit.Checked = False
            If Not BtnEdit.Enabled Then BtnEdit.Enabled = True
            If BtnDelete.Checked Then BtnDelete.Checked = False
            If Not BtnDelete.Enabled Then BtnDelete.Enabled = True
            If BtnSave.Checked Then BtnSave.Checked = False
            ' Save stays disabled until a mode sets STAT again, and savee itself refuses STAT 0.
            If BtnSave.Enabled Then BtnSave.Enabled = False
            ' With STAT 0, savee, BtnCurr, BtnMove's first press and the number and name checks on
            ' leaving their boxes act as idle.
            STAT = 0
            If Not TrV1.Enabled Then TrV1.Enabled = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Saves the account shown: STAT 1 adds a root (no parent, level 1), 2 an account under the
    ''' parent of the selected new node (one level below it), 3 updates the account. The
    ''' sub-type is the one shown in the kind list CmbSubtype1. The opening balance is kept as
    ''' debit DOLDACC1, credit DOLDACC2 and net DOLDACC (credit less debit); its change is carried
    ''' to every parent account (ADD_DOLDACC). The tree is then reloaded and the saved account
    ''' (LastNodNam) selected again.
    ''' </summary>
    Private Sub savee(ByVal LastNodNam As String)
        Try
            If Not (STAT = 1 Or STAT = 2 Or STAT = 3) Then Exit Sub
            If Trim(Txtaccno.Text) = "" Or Trim(Txtaccar.Text) = "" Then
                MsgBox(MSGS_FTRE(21), MsgBoxStyle.Critical, MSGS_FTRE(11))
                Txtaccno.Select()
                Exit Sub
            End If
            ' These are the root defaults for STAT 1: no parent and level 1. STAT 3 never uses
            ' them, since the UPDATE leaves DCODE2 and DLEVEL alone.
            Dim ParNo As String = "", NewLevel As Integer = 1
            If STAT = 2 Then
                ' STAT 2 expects the new node to be already placed under its parent in the tree.
                ' The level comes from the parent's Cod row: a parent at DLEVEL 2 gives 3. Without
                ' that row, nothing is saved.
                If TrV1.SelectedNode Is Nothing OrElse TrV1.SelectedNode.Parent Is Nothing Then Exit Sub
                ParNo = TrV1.SelectedNode.Parent.Name
                Dim Par As DataTable = Qry("SELECT DLEVEL FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", ParNo)
                If Par.Rows.Count = 0 Then Exit Sub
                NewLevel = Val(Par.Rows(0).Item("DLEVEL").ToString) + 1
            End If
            Dim OpDb As Double = Val(Replace(TxtOpBDb.Text, ",", ""))
            Dim OpCr As Double = Val(Replace(TxtOpBCr.Text, ",", ""))
            ' For a new account the old figures stay 0, so the whole opening balance is carried
            ' upward. For an edit only the change is carried: an old debit of 500 edited to 800
            ' passes +300.
            Dim OldDb As Double = 0, OldCr As Double = 0
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As OleDbCommand
            If STAT = 3 Then
                Dim Old As DataTable = Qry("SELECT DOLDACC1 , DOLDACC2 FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Trim(Txtaccno.Text))
                ' As above, the colon makes both assignments depend on the row existing.
                If Old.Rows.Count > 0 Then OldDb = Val(Old.Rows(0).Item("DOLDACC1").ToString) : OldCr = Val(Old.Rows(0).Item("DOLDACC2").ToString)
                comm = New OleDbCommand("UPDATE Cod" & Brn_NO & " SET DNAME = ? , DNAME2 = ? , DACC_TYPE0 = ? , DACC_TYPE = ? , DACC_TYPE2 = ? , DSECONDRY = ? , DOLDACC1 = ? , DOLDACC2 = ? , DOLDACC = ? , DPHONE = ? , DPAGER = ? , DADDRESS = ? , ACCUMULATECODE = ? , DDEP_CODE = ? , DCREDIT_LIMT = ? , DCREDIT_DAYS = ? , DSTOP = ? , DSTOP_REM = ? , DCURR = ? WHERE DCODE1 = ?", Conn)
            Else
                comm = New OleDbCommand("INSERT INTO Cod" & Brn_NO & " (DNAME , DNAME2 , DACC_TYPE0 , DACC_TYPE , DACC_TYPE2 , DSECONDRY , DOLDACC1 , DOLDACC2 , DOLDACC , DPHONE , DPAGER , DADDRESS , ACCUMULATECODE , DDEP_CODE , DCREDIT_LIMT , DCREDIT_DAYS , DSTOP , DSTOP_REM , DCURR , DCODE1 , DCODE2 , DLEVEL) VALUES (? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ?)", Conn)
            End If
            ' OleDb binds the ? placeholders by position, so the order matters. These 20 values
            ' fill the UPDATE's 19 SET columns and then its WHERE DCODE1, or the INSERT's first 20
            ' columns. The net value is credit less debit: debit 0, credit 250 stores 250.
            For Each V As Object In New Object() {Trim(Txtaccar.Text), Trim(Txtaccen.Text), CStr(Combtype0.SelectedIndex + 1), CStr(Combtype1.SelectedIndex + 1), CStr(CmbSubtype1.SelectedIndex + 1), If(Chkgeneral.Checked, 1, 0), OpDb, OpCr, OpCr - OpDb, Trim(TxtTel.Text), Trim(TxtMobile.Text), Trim(TxtAdress1.Text), Trim(TxtCplxAcc.Text), Trim(TxtDepAcc.Text), Val(Replace(TxtLimtAm.Text, ",", "")), Val(TxtLimtDay.Text), If(ChkAccStop.Checked, "1", "0"), Trim(TxtAccStop.Text), Trim(CombCurr.Text), Trim(Txtaccno.Text)}
                comm.Parameters.AddWithValue("?", V)
            Next
            ' Parent and level fill only the INSERT's last two placeholders; an edit keeps them,
            ' and only BtnMove changes them.
            If STAT <> 3 Then
                comm.Parameters.AddWithValue("?", ParNo)
                comm.Parameters.AddWithValue("?", NewLevel)
            End If
            comm.ExecuteNonQuery()
            comm.Dispose() : Conn.Close()
            ' The balance is carried only after the row is written, and only when a side changed.
            If OpDb - OldDb <> 0 Or OpCr - OldCr <> 0 Then ADD_DOLDACC(Trim(Txtaccno.Text), OpDb - OldDb, OpCr - OldCr, 0)
            LOCKED()
            STAT = 0
            ' The reload rebuilds every node, so the saved account is found again by its number
            ' (LastNodNam). If nothing matches, the selection stays as the reload left it.
            ReLoadTree()
            If TrV1.Enabled = False Then TrV1.Enabled = True
            For Each N As TreeNode In GetAllNodes()
                If N.Name = LastNodNam Then TrV1.SelectedNode = N : Exit For
            Next
            TrV1.Select()
            ' NODE_DATA runs after the selection so the screen shows the stored row with its
            ' figures formatted.
            NODE_DATA()
            If BtnSave.Enabled Then BtnSave.Enabled = False
            If Not BtnNew.Enabled Then BtnNew.Enabled = True
            If Not BtnEdit.Enabled Then BtnEdit.Enabled = True
            If Not BtnDelete.Enabled Then BtnDelete.Enabled = True
            If Not BtnRoot.Enabled Then BtnRoot.Enabled = True
            If Not BtnTree.Enabled Then BtnTree.Enabled = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
