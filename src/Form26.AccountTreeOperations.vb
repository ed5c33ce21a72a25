Imports System.Data.OleDb

Partial Public Class Form26
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cost centres tree over costCOD, as the accounts tree (Form3) and the archives tree
    ''' (Form51) load theirs: the tree messages and captions (EFIXTREE, TASK '900' and '101'), the tree level by level
    ''' (DCODE2 is the parent's DCODE1), the first centre shown and every box locked.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' msges refills MSGS_FTRE, which the handlers below read by position for their alerts.
            msges()
            GForm_DESIGN("EFIXTREE", "EFIXTREE", Me, 1)
            ReLoadTree()
            ' The first root is selected so the boxes show a centre from the start; with an empty
            ' costCOD the tree and boxes stay blank.
            If TrV1.Nodes.Count > 0 Then
                TrV1.SelectedNode = TrV1.Nodes(0)
                NODE_DATA()
            End If
            Me.KeyPreview = True
            windno(26) = 1
            If LANG = 0 Then
                CmbSelectCase.Items.Add("رقم المركز")
                CmbSelectCase.Items.Add("اسم المركز")
            Else
                CmbSelectCase.Items.Add("No.")
                CmbSelectCase.Items.Add("Name")
            End If
            ' Index 0 searches by centre number and 1 by name, in both languages.
            CmbSelectCase.SelectedIndex = 0
            LOCKED()
            ' Save stays off until a root, a child or an edit is begun.
            If BtnSave.Enabled Then BtnSave.Enabled = False
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub msges()
        MSGS_FTRE.Clear()
        ' Messages are taken in IndexNO order, so that order fixes which text each MSGS_FTRE index
        ' gives.
        MSGS_FTRE = GFilListStrngForMsgs(DES_PATH & "\EFIXTREE" & ".MDB", " EFIXTREE", "SELECT PIC , TASK  , IndexNO , ObjNotes FROM EFIXTREE WHERE TASK= '900' ORDER BY IndexNO ASC", "PIC", "ObjNotes")
    End Sub

    Private Sub ReLoadTree()
        TrV1.Nodes.Clear()
        ' One G_loadtree1 pass runs for each level, from 1 up to the deepest one that Get_MaxLevel
        ' reports.
        For I As Integer = 1 To Get_MaxLevel("costCOD", "costCOD")
            G_loadtree1(I, TrV1, "costCOD", "costCOD", Brn_NO)
        Next
        TrV1.Refresh()
    End Sub

    ''' <summary>
    ''' Only the code, name and parent boxes are locked. The balance and contact boxes keep their
    ''' own state, and BtnRoot and BtnNew call UNLOCKED before entry.
    ''' </summary>
    Private Sub LOCKED()
        Me.Txtaccno.ReadOnly = True
        Me.Txtaccar.ReadOnly = True
        Me.Txtaccen.ReadOnly = True
        Me.Txtparaccno.ReadOnly = True
        Me.Txtparaccname.ReadOnly = True
    End Sub

    Private Sub CLEARALL()
        ' Txtaccno and LEVLE are not in this list, so callers clear or set them separately, as
        ' NODE_DATA does.
        For Each T As TextBox In New TextBox() {Txtaccar, Txtaccen, Txtparaccno, Txtparaccname, TxtOpBDb, TxtOpBCr, TxtDDACC, TxtCrACC, TxtBlnc, TxtTel, TxtMobile, TxtFax, TxtOther, TxtAdress1, TxtAdress2, TxtEmail}
            T.Text = ""
        Next
    End Sub

    Private Sub TrV1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TrV1.AfterSelect
        NODE_DATA()
    End Sub

    ''' <summary>
    ''' Shows the cost centre of the selected node: names, parent, level, general or individual
    ''' (DSECONDRY), opening debit and credit, movements and balance, and the contact boxes
    ''' (the columns the land screens read from costCOD).
    ''' </summary>
    Private Sub NODE_DATA()
        Try
            ' Everything is cleared first, so a node without a costCOD row, such as an unsaved
            ' "newacc" placeholder, shows only its tree text and parent.
            CLEARALL()
            Txtaccno.Text = ""
            LEVLE.Text = ""
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            Txtaccar.Text = TrV1.SelectedNode.Text
            ' The node's Name holds the centre code (DCODE1) and its Text holds the name; the
            ' database lookup below goes by the code.
            Txtaccno.Text = TrV1.SelectedNode.Name
            If TrV1.SelectedNode.Parent IsNot Nothing Then
                Txtparaccno.Text = TrV1.SelectedNode.Parent.Name
                Txtparaccname.Text = TrV1.SelectedNode.Parent.Text
            End If
            Dim dt As DataTable = Qry("SELECT * FROM costCOD WHERE DCODE1 = ?", Trim(Txtaccno.Text))
            ' A node with no row stops here, with the balances and contacts blank and the level
            ' box empty.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R As DataRow = dt.Rows(0)
            Txtaccen.Text = Trim(R.Item("DNAME2").ToString)
            LEVLE.Text = Val(R.Item("DLEVEL").ToString)
            ' DSECONDRY may come back as a Boolean ("True") or as a number; either true or
            ' non-zero means general. Setting either box fires Chkindivd_CheckedChanged, which
            ' locks or frees the opening-balance boxes.
            If R.Item("DSECONDRY").ToString = "True" Or Val(R.Item("DSECONDRY").ToString) <> 0 Then
                Chkgeneral.Checked = True
            Else
                Chkindivd.Checked = True
            End If
            TxtOpBDb.Text = FormatNumber(Val(R.Item("DOLDACC1").ToString), DECIMAL_NO)
            TxtOpBCr.Text = FormatNumber(Val(R.Item("DOLDACC2").ToString), DECIMAL_NO)
            TxtDDACC.Text = FormatNumber(Val(R.Item("DDACC").ToString), DECIMAL_NO)
            TxtCrACC.Text = FormatNumber(Val(R.Item("DCACC").ToString), DECIMAL_NO)
            ' Balance = DOLDACC + DCACC - DDACC. For example, a net opening of 100 with credit
            ' movements 50 and debit movements 30 gives 120. savee stores DOLDACC as credit less
            ' debit, so credit counts as positive.
            TxtBlnc.Text = FormatNumber(Val(R.Item("DOLDACC").ToString) + Val(R.Item("DCACC").ToString) - Val(R.Item("DDACC").ToString), DECIMAL_NO)
            TxtAdress1.Text = Trim(R.Item("DADDRESS").ToString)
            TxtAdress2.Text = Trim(R.Item("DADDRESS2").ToString)
            TxtTel.Text = Trim(R.Item("DPHONE").ToString)
            TxtMobile.Text = Trim(R.Item("DPHONE2").ToString)
            TxtFax.Text = Trim(R.Item("DTELX").ToString)
            TxtOther.Text = Trim(R.Item("DTELOTHER").ToString)
            TxtEmail.Text = Trim(R.Item("EMAIL").ToString)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Adds a root cost centre, as Form51 adds a root archive: a "newacc" placeholder node, level
    ''' 1, general, and the next free root code ("001" for the first).
    ''' </summary>
    Private Sub BtnRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoot.Click
        Try
            ' STAT 1 or 2 means a new centre is pending, and another add is refused until it is
            ' saved or cancelled.
            If STAT = 1 Or STAT = 2 Then
                MsgBox(MSGS_FTRE(17), MsgBoxStyle.Critical)
                Exit Sub
            End If
            ' The tree is frozen so the selection cannot leave the placeholder while it is being
            ' filled in.
            TrV1.Enabled = False
            Chkgeneral.Checked = True
            CLEARALL()
            ' The key "newacc" is how the placeholder is found again here, in BtnNew_Click and, by
            ' its Name, in PROCES_CAMCEL.
            TrV1.Nodes.Add("newacc", "حساب جديد")
            TrV1.Select()
            Nodes = TrV1.Nodes.Find("newacc", True)
            Nodes(0).ForeColor = Color.Blue
            TrV1.SelectedNode = Nodes(0)
            Txtaccar.Text = ""
            STAT = 1
            ' Codes are ordered as text, and the last one is read with Val and increased by one.
            ' Roots 001 and 002 give 3, because Val drops the leading zeros; with no roots the
            ' first code is 001.
            Dim ds As DataTable = Qry("SELECT DCODE1 FROM costCOD WHERE DLEVEL = ? ORDER BY DCODE1 ASC", 1)
            If ds.Rows.Count > 0 Then
                Txtaccno.Text = Val(ds.Rows(ds.Rows.Count - 1).Item("DCODE1")) + 1
            Else
                Txtaccno.Text = "001"
            End If
            UNLOCKED()
            ' Setting LEVLE to 1 fires LEVLE_TextChanged, which disables the individual choice, so
            ' a root stays general.
            LEVLE.Text = 1
            If BtnEdit.Enabled Then BtnEdit.Enabled = False
            If BtnNew.Enabled Then BtnNew.Enabled = False
            If Not BtnSave.Enabled Then BtnSave.Enabled = True
            If BtnTree.Enabled Then BtnTree.Enabled = False
            Txtaccno.Select()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Adds a cost centre under the selected general one, as Form51 adds a sub-archive: a
    ''' "newacc" placeholder under the selection, the parent's code and name, one level down, and
    ''' the next free code among its children (the parent's code + "01" for the first).
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            If STAT = 1 Or STAT = 2 Then
                MsgBox(MSGS_FTRE(17), MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim ds As DataTable = Qry("SELECT DCODE1 , DSECONDRY FROM costCOD WHERE DCODE1 = ?", TrV1.SelectedNode.Name)
            ' A node with no saved row, such as an unsaved placeholder, cannot take children.
            If ds.Rows.Count = 0 Then Exit Sub
            ' Only a general centre can take children.
            If Not (ds.Rows(0).Item("DSECONDRY").ToString = "True" Or Val(ds.Rows(0).Item("DSECONDRY").ToString) <> 0) Then
                MsgBox(MSGS_FTRE(27), MsgBoxStyle.Critical, "رساله تنبيــه")
                ' The mode button is released, so the form stays idle after the refusal.
                BtnNew.Checked = False
                Exit Sub
            End If
            CLEARALL()
            TrV1.SelectedNode.Nodes.Add("newacc", "حساب جديد")
            TrV1.Enabled = True
            TrV1.Select()
            Dim treeNode() As TreeNode = TrV1.Nodes.Find("newacc", True)
            treeNode(0).ForeColor = Color.Blue
            TrV1.SelectedNode = treeNode(0)
            Txtparaccno.Text = TrV1.SelectedNode.Parent.Name
            Txtparaccname.Text = TrV1.SelectedNode.Parent.Text
            Txtaccar.Text = ""
            TrV1.Enabled = False
            STAT = 2
            ' Children are the rows whose DCODE2 is the parent's code. The last child code plus
            ' one gives the next: under 001, children 00101 and 00102 give 103, because Val drops
            ' the leading zeros. With no children the code is the parent's code plus "01", such as
            ' 00101.
            ds = Qry("SELECT DCODE1 FROM costCOD WHERE DCODE2 = ? ORDER BY DCODE1 ASC", TrV1.SelectedNode.Parent.Name)
            If ds.Rows.Count = 0 Then
                Txtaccno.Text = Trim(TrV1.SelectedNode.Parent.Name) + "01"
            Else
                Txtaccno.Text = Val(ds.Rows(ds.Rows.Count - 1).Item("DCODE1")) + 1
            End If
            UNLOCKED()
            ' The placeholder's tree depth plus one gives the level: under a root the depth is 1,
            ' so the level is 2. savee recomputes the level from the parent's stored DLEVEL.
            LEVLE.Text = TrV1.SelectedNode.Level + 1
            ' A new child starts as individual, and a level above 1 keeps that choice enabled.
            Chkindivd.Checked = True
            If BtnEdit.Enabled Then BtnEdit.Enabled = False
            If BtnRoot.Enabled Then BtnRoot.Enabled = False
            If Not BtnSave.Enabled Then BtnSave.Enabled = True
            If BtnTree.Enabled Then BtnTree.Enabled = False
            Txtaccno.Select()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            ' A new code already in costCOD is refused; an edit keeps its code.
            If STAT = 1 Or STAT = 2 Then
                If ChkDocNoDuplicat("", " costCOD", " DCode1 ", Trim(Txtaccno.Text)) = True Then
                    MsgBox(MSGS_FTRE(1), MsgBoxStyle.Critical, MSGS_FTRE(13))
                    Txtaccno.Select()
                    Exit Sub
                End If
            End If
            ' The code is passed on so savee can select the same centre again after rebuilding the
            ' tree.
            savee(Trim(Txtaccno.Text))
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Saves the centre shown: STAT 1 adds a root (no parent, level 1), 2 a centre under the
    ''' parent of the new node (one level below it), 3 updates the centre. The opening balance is
    ''' kept as debit DOLDACC1, credit DOLDACC2 and net DOLDACC (credit less debit). The tree is
    ''' then reloaded and the saved centre (LastNodNam) selected again.
    ''' </summary>
    Private Sub savee(ByVal LastNodNam As String)
        Try
            ' STAT 0 means no add or edit is pending, so nothing is written.
            If Not (STAT = 1 Or STAT = 2 Or STAT = 3) Then Exit Sub
            If Trim(Txtaccno.Text) = "" Or Trim(Txtaccar.Text) = "" Then
                MsgBox(MSGS_FTRE(21), MsgBoxStyle.Critical, MSGS_FTRE(11))
                Txtaccno.Select()
                Exit Sub
            End If
            Dim ParNo As String = "", NewLevel As Integer = 1
            If STAT = 2 Then
                ' A child is saved under the parent of the selected placeholder. Without that
                ' parent, or without its row, the save stops with no message.
                If TrV1.SelectedNode Is Nothing OrElse TrV1.SelectedNode.Parent Is Nothing Then Exit Sub
                ParNo = TrV1.SelectedNode.Parent.Name
                Dim Par As DataTable = Qry("SELECT DLEVEL FROM costCOD WHERE DCODE1 = ?", ParNo)
                If Par.Rows.Count = 0 Then Exit Sub
                ' The level comes from the parent's stored DLEVEL, so a parent at level 2 gives 3.
                ' A root keeps level 1 and an empty DCODE2.
                NewLevel = Val(Par.Rows(0).Item("DLEVEL").ToString) + 1
            End If
            ' Commas are removed first because Val stops at the first one: "1,250.00" would read
            ' as 1.
            Dim OpDb As Double = Val(Replace(TxtOpBDb.Text, ",", ""))
            Dim OpCr As Double = Val(Replace(TxtOpBCr.Text, ",", ""))
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As OleDbCommand
            If STAT = 3 Then
                comm = New OleDbCommand("UPDATE costCOD SET DNAME = ? , DNAME2 = ? , DSECONDRY = ? , DOLDACC1 = ? , DOLDACC2 = ? , DOLDACC = ? , DADDRESS = ? , DADDRESS2 = ? , DPHONE = ? , DPHONE2 = ? , DTELX = ? , DTELOTHER = ? , EMAIL = ? , DFDATE = ? WHERE DCODE1 = ?", Conn)
            Else
                comm = New OleDbCommand("INSERT INTO costCOD (DNAME , DNAME2 , DSECONDRY , DOLDACC1 , DOLDACC2 , DOLDACC , DADDRESS , DADDRESS2 , DPHONE , DPHONE2 , DTELX , DTELOTHER , EMAIL , DFDATE , DCODE1 , DCODE2 , DLEVEL , DDATE) VALUES (? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ?)", Conn)
            End If
            ' OleDb parameters bind by position, so this array follows both statements' column
            ' order. The first 14 values match the SET list and the first 14 VALUES, and the 15th
            ' is DCODE1, the WHERE key in the update. The net opening is credit less debit, so
            ' debit 200 with credit 0 stores -200.
            For Each V As Object In New Object() {Trim(Txtaccar.Text), Trim(Txtaccen.Text), If(Chkgeneral.Checked, 1, 0), OpDb, OpCr, OpCr - OpDb, Trim(TxtAdress1.Text), Trim(TxtAdress2.Text), Trim(TxtTel.Text), Trim(TxtMobile.Text), Trim(TxtFax.Text), Trim(TxtOther.Text), Trim(TxtEmail.Text), Date.Today, Trim(Txtaccno.Text)}
                comm.Parameters.AddWithValue("?", V)
            Next
            ' Only the insert takes the parent code, the level and the creation date, appended in
            ' that order after DCODE1.
            If STAT <> 3 Then
                comm.Parameters.AddWithValue("?", ParNo)
                comm.Parameters.AddWithValue("?", NewLevel)
                comm.Parameters.AddWithValue("?", Date.Today)
            End If
            comm.ExecuteNonQuery()
            comm.Dispose() : Conn.Close()
            LOCKED()
            STAT = 0
            ' Rebuilding the tree replaces every node, so the saved centre is found again by its
            ' code among all nodes. If no node matches, the selection stays where the rebuild left
            ' it.
            ReLoadTree()
            If TrV1.Enabled = False Then TrV1.Enabled = True
            For Each N As TreeNode In GetAllNodes()
                If N.Name = LastNodNam Then TrV1.SelectedNode = N : Exit For
            Next
            TrV1.Select()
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

    ''' <summary>
    ''' Deletes the selected centre (DEL_NODE) and puts the buttons back as after loading.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            DEL_NODE()
            ' PROCES_CAMCEL then resets STAT, the buttons and the locks, whether or not the delete
            ' went ahead.
            PROCES_CAMCEL()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected centre: refused while other centres hang under it (DCODE2), asked
    ''' for when its row exists, then taken out of the tree; the parent is shown afterwards. A new
    ''' node not saved yet has no row and only leaves the tree.
    ''' </summary>
    Private Sub DEL_NODE()
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            ' The parent is taken before the node is removed, so it can be selected afterwards.
            Dim NxtParn As TreeNode = TrV1.SelectedNode.Parent
            ' Any row whose DCODE2 is this code is a child, and its presence blocks the delete.
            If Qry("SELECT DCODE2 FROM costCOD WHERE DCODE2 = ?", Trim(Txtaccno.Text)).Rows.Count > 0 Then
                MsgBox(" < " + MSGS_FTRE(19) + TrV1.SelectedNode.FullPath, MsgBoxStyle.Critical, MSGS_FTRE(21))
                Exit Sub
            End If
            ' Only a centre with a saved row asks for confirmation and is deleted from costCOD. An
            ' unsaved placeholder goes straight to leaving the tree.
            If Qry("SELECT DCODE1 FROM costCOD WHERE DCODE1 = ?", Trim(Txtaccno.Text)).Rows.Count > 0 Then
                Dim MSGBOXTYP As Integer = MsgBox(" < " + MSGS_FTRE(25) + TrV1.SelectedNode.FullPath, MsgBoxStyle.YesNo, MSGS_FTRE(13))
                If MSGBOXTYP <> MsgBoxResult.Yes Then
                    TrV1.Select()
                    Exit Sub
                End If
                Dim Conn As New OleDbConnection(SqlProviderStr)
                Conn.Open()
                Dim comm As New OleDbCommand("DELETE FROM costCOD WHERE DCODE1 = ?", Conn)
                comm.Parameters.AddWithValue("?", Trim(Txtaccno.Text))
                comm.ExecuteNonQuery()
                comm.Dispose() : Conn.Close()
            End If
            TrV1.SelectedNode.Remove()
            If TrV1.Enabled = False Then TrV1.Enabled = True
            ' Removing a pending placeholder ends the add mode.
            If STAT = 1 Or STAT = 2 Then STAT = 0
            ' For a root NxtParn is Nothing, so nothing is selected and NODE_DATA leaves the boxes
            ' blank.
            TrV1.SelectedNode = NxtParn
            If TrV1.SelectedNode IsNot Nothing Then TrV1.SelectedNode.Expand()
            TrV1.Select()
            NODE_DATA()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Cancels a pending new centre (its unsaved node leaves the tree) or edit, and puts the
    ''' buttons back in their idle state.
    ''' </summary>
    Private Sub PROCES_CAMCEL()
        If (STAT = 1 Or STAT = 2) And TrV1.SelectedNode IsNot Nothing Then
            ' A pending node is dropped only when its Name has no costCOD row. For a placeholder
            ' the Name is "newacc", so it always goes.
            If Qry("SELECT DCODE1 FROM costCOD WHERE DCODE1 = ?", TrV1.SelectedNode.Name).Rows.Count = 0 Then
                Dim NxtParn As TreeNode = TrV1.SelectedNode.Parent
                TrV1.SelectedNode.Remove()
                TrV1.SelectedNode = NxtParn
            End If
        End If
        ' The four mode buttons are released and enabled again, while Save stays off until a new
        ' mode starts.
        For Each B As RadioButton In New RadioButton() {BtnRoot, BtnNew, BtnEdit, BtnDelete}
            If B.Checked Then B.Checked = False
            If Not B.Enabled Then B.Enabled = True
        Next
        If BtnSave.Checked Then BtnSave.Checked = False
        If BtnSave.Enabled Then BtnSave.Enabled = False
        If Not BtnTree.Enabled Then BtnTree.Enabled = True
        STAT = 0
        LOCKED()
        If Not TrV1.Enabled Then TrV1.Enabled = True
    End Sub

    Private Sub BtnTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTree.Click
        Try
            ' Any pending add or edit is cancelled before the tree is expanded or collapsed.
            PROCES_CAMCEL()
            ' Each press toggles between expand all and collapse all.
            If expnd_stat = 0 Then
                TrV1.ExpandAll()
                expnd_stat = 1
            Else
                TrV1.CollapseAll()
                expnd_stat = 0
            End If
            NODE_DATA()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Collects every node depth first, each parent before its children, taking the roots in tree
    ''' order; savee searches this list by code.
    ''' </summary>
    Protected Function GetAllNodes() As List(Of TreeNode)
        Dim allNodes As New List(Of TreeNode)
        For i As Integer = 0 To TrV1.Nodes.Count - 1
            GetAllNodes(TrV1.Nodes(i), allNodes)
        Next
        Return allNodes
    End Function

    Protected Sub GetAllNodes(ByVal subRoot As TreeNode, ByVal allNodes As List(Of TreeNode))
        If subRoot Is Nothing Then Return
        allNodes.Add(subRoot)
        For i As Integer = 0 To subRoot.Nodes.Count - 1
            GetAllNodes(subRoot.Nodes(i), allNodes)
        Next
    End Sub

    ''' <summary>
    ''' The pressed mode button is shown in the pressed colours, the others in the idle ones, as
    ''' the invoice screens (Form10) show theirs.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnRoot.CheckedChanged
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
    ''' A general centre only groups others: its balances are the sums of its individual centres
    ''' (the cost reports add them up), so only an individual centre takes an opening balance.
    ''' </summary>
    Private Sub Chkindivd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkindivd.CheckedChanged, Chkindivd.Click, Chkgeneral.CheckedChanged
        ' General wins when both boxes are checked, and with neither checked the opening boxes
        ' keep their current state.
        If Chkgeneral.Checked = True Then
            TxtOpBDb.ReadOnly = True
            TxtOpBCr.ReadOnly = True
        ElseIf Chkindivd.Checked = True Then
            TxtOpBDb.ReadOnly = False
            TxtOpBCr.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' A root centre (level 1) groups the others, so it cannot be individual.
    ''' </summary>
    Private Sub LEVLE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEVLE.TextChanged
        ' Val of an empty level box is 0, so a blank level also disables the individual choice.
        If Val(LEVLE.Text) <= 1 Then
            Chkindivd.Enabled = False
        Else
            Chkindivd.Enabled = True
        End If
    End Sub

    Private Sub TxtOpB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtOpBDb.KeyPress, TxtOpBCr.KeyPress
        ' Only digits, "." and backspace get through.
        Dim S As String = eventArgs.KeyChar
        ' Characters are compared one at a time, so only "0" to "9" pass the range test. A minus
        ' is refused, so a balance goes in as a positive amount on its debit or credit side.
        If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Debit and credit opening balances are exclusive, as in Form51: a positive one clears the
    ''' other to zero; both are shown to DECIMAL_NO places.
    ''' </summary>
    Private Sub TxtOpBDb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBDb.LostFocus
        ' For example, a debit of 500 sets credit to zero and shows debit as 500 to DECIMAL_NO
        ' places; a zero debit leaves credit as it was.
        If Val(Replace(TxtOpBDb.Text, ",", "")) > 0 Then TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBDb.Text = FormatNumber(Val(Replace(TxtOpBDb.Text, ",", "")), DECIMAL_NO)
    End Sub

    Private Sub TxtOpBCr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBCr.LostFocus
        ' This mirrors the debit box: a positive credit zeroes the debit, then credit is
        ' reformatted.
        If Val(Replace(TxtOpBCr.Text, ",", "")) > 0 Then TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBCr.Text = FormatNumber(Val(Replace(TxtOpBCr.Text, ",", "")), DECIMAL_NO)
    End Sub

    ''' <summary>
    ''' The balance box follows the opening balance: credit less debit plus the movements.
    ''' </summary>
    Private Sub TxtOpBCr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBCr.TextChanged
        ' For example, credit 300, debit 0, credit movements 50 and debit movements 20 give 330.
        ' Unlike NODE_DATA, this works from the boxes and not from the stored DOLDACC.
        TxtBlnc.Text = FormatNumber(Val(Replace(TxtOpBCr.Text, ",", "")) - Val(Replace(TxtOpBDb.Text, ",", "")) + Val(Replace(TxtCrACC.Text, ",", "")) - Val(Replace(TxtDDACC.Text, ",", "")), DECIMAL_NO)
    End Sub

    Private Sub Form26_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            ' A right click on the form's own surface opens PopUpMenu at the cursor.
            If e.Button = Windows.Forms.MouseButtons.Right Then PopUpMenu.Show(MousePosition)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
