Imports System.Data.OleDb

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The accounts tree of the branch (Cod<Brn_NO>), loaded as the archives tree (Form51) loads
    ''' its own: the tree messages (EFIXTREE, TASK '900'), the account types and currencies, the
    ''' tree level by level, the first account shown and every box locked; the asset register's
    ''' operations (addition, removal) and the individual accounts of the depreciation lists, as
    ''' the asset exclusion (Form36) lists them.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            msges()
            ' The screen's own design (EFIXTREE rows by control name), as the item tree (Form46)
            ' gathers its controls and reads its design on load.
            For Each Ctrl As Control In FindAllChildren(Me)
                If Ctrl.Name <> "" Then CTR_COLL.Add(Ctrl)
            Next
            DESIGN_PROPERTIES()
            INT_DESIGN()
            curr_items()
            ReLoadTree()
            If TrV1.Nodes.Count > 0 Then
                TrV1.SelectedNode = TrV1.Nodes(0)
                NODE_DATA()
            End If
            Me.KeyPreview = True
            windno(3) = 1
            If LANG = 0 Then
                CmbSelectCase.Items.Add("رقم الحساب")
                CmbSelectCase.Items.Add("اسم الحساب")
            Else
                CmbSelectCase.Items.Add("No.")
                CmbSelectCase.Items.Add("Name")
            End If
            CmbSelectCase.SelectedIndex = 0
            If LANG = 0 Then
                CmbAddRemType.Items.Add("اضافة")
                CmbAddRemType.Items.Add("استبعاد")
            Else
                CmbAddRemType.Items.Add("Addition")
                CmbAddRemType.Items.Add("Removal")
            End If
            CmbAddRemType.SelectedIndex = 0
            For Each Cmb As ComboBox In New ComboBox() {CmbCplxAcc, CmbDepAcc}
                GFILL_cmbbox("", "SELECT * FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 ORDER BY DNUM ASC", If(LANG = 1, "DNAME2", "DNAME"), Cmb)
            Next
            LOCKED()
            If BtnSave.Enabled Then BtnSave.Enabled = False
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString) _
                       , "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TrV1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TrV1.AfterSelect
        NODE_DATA()
    End Sub

    ''' <summary>
    ''' Starts a new main account, as Form51 starts a root archive: a "newacc" placeholder node,
    ''' level 1, general, and the next free level-1 code ("001" for the first).
    ''' </summary>
    Private Sub BtnRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoot.Click
        Try
            If STAT = 1 Or STAT = 2 Then
                MsgBox(MSGS_FTRE(17), MsgBoxStyle.Critical)
                Exit Sub
            End If
            TrV1.Enabled = False
            TrV1.Nodes.Add("newacc", "حساب جديد")
            TrV1.Select()
            Nodes = TrV1.Nodes.Find("newacc", True)
            Nodes(0).ForeColor = Color.Blue
            TrV1.SelectedNode = Nodes(0)
            Txtaccar.Text = ""
            Chkgeneral.Checked = True
            Chkgeneral_Click(Chkgeneral, EventArgs.Empty)
            STAT = 1
            Dim ds As DataTable = Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DLEVEL = ? ORDER BY DCODE1 ASC", "1")
            If ds.Rows.Count > 0 Then
                Txtaccno.Text = Val(ds.Rows(ds.Rows.Count - 1).Item("DCODE1")) + 1
            Else
                Txtaccno.Text = "001"
            End If
            UNLOCKED()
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
    ''' Starts an account under the selected general account: a "newacc" placeholder under the
    ''' selection, the parent's code and name, one level down, and the next free code among its
    ''' children (the parent's code + "01" for the first). An individual account takes no
    ''' children.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            If STAT = 1 Or STAT = 2 Then
                MsgBox(MSGS_FTRE(17), MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim ds As DataTable = Qry("SELECT DCODE1 , DSECONDRY FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", TrV1.SelectedNode.Name)
            If ds.Rows.Count = 0 Then Exit Sub
            If Not (ds.Rows(0).Item("DSECONDRY").ToString = "True" Or Val(ds.Rows(0).Item("DSECONDRY").ToString) <> 0) Then
                MsgBox(MSGS_FTRE(27), MsgBoxStyle.Critical, "رساله تنبيــه")
                BtnNew.Checked = False
                Exit Sub
            End If
            TrV1.SelectedNode.Nodes.Add("newacc", "حساب جديد")
            TrV1.Select()
            Dim treeNode() As TreeNode = TrV1.Nodes.Find("newacc", True)
            treeNode(0).ForeColor = Color.Blue
            TrV1.SelectedNode = treeNode(0)
            Txtparaccno.Text = TrV1.SelectedNode.Parent.Name
            Txtparaccname.Text = TrV1.SelectedNode.Parent.Text
            Txtaccar.Text = ""
            TrV1.Enabled = False
            STAT = 2
            ds = Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DCODE2 = ? ORDER BY DCODE1 ASC", TrV1.SelectedNode.Parent.Name)
            If ds.Rows.Count = 0 Then
                Txtaccno.Text = Trim(TrV1.SelectedNode.Parent.Name) + "01"
            Else
                Txtaccno.Text = Val(ds.Rows(ds.Rows.Count - 1).Item("DCODE1")) + 1
            End If
            UNLOCKED()
            LEVLE.Text = TrV1.SelectedNode.Level + 1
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

End Class
