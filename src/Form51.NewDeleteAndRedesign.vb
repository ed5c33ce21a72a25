Imports System.Data.OleDb
Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a sub-archive under the selected one, as the item tree (Form46) adds a sub-group: a
    ''' "newacc" placeholder node under the selection, the parent's code and name, and the next
    ''' free code among its children (the parent's code + "01" for the first).
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            If STAT = 1 Or STAT = 2 Then
                MsgBox(MSGS_FTRE(17), MsgBoxStyle.Critical)
                Exit Sub
            End If
            Dim sqlconn As New OleDbConnection(SqlProviderStr)
            Dim da As New OleDbDataAdapter("SELECT DCODE1 , DSECONDRY from Archives" & Brn_NO & " WHERE DCODE1 = ? ", sqlconn)
            da.SelectCommand.Parameters.AddWithValue("?", TrV1.SelectedNode.Name)
            Dim ds As New DataTable("Cust5101bl")
            da.Fill(ds)
            da.Dispose()
            If ds.Rows.Count = 0 Then Exit Sub
            ' Only a general (grouping) archive can take children.
            If ds.Rows(0).Item("DSECONDRY") = False Then
                MsgBox(MSGS_FTRE(27), MsgBoxStyle.Critical, "رساله تنبيــه")
                BtnNew.Checked = False
                Exit Sub
            End If
            CLEARALL()
            Dim treeNodez() As TreeNode = TrV1.Nodes.Find(TrV1.SelectedNode.Name, True)
            treeNodez(0).Nodes.Add("newacc", "حساب جديد")
            TrV1.Enabled = True
            TrV1.Select()
            Dim treeNode() As TreeNode = TrV1.Nodes.Find("newacc", True)
            treeNode(0).ForeColor = Color.Blue
            TrV1.SelectedNode = treeNode(0)
            LEVLE.Text = TrV1.SelectedNode.Level
            Txtparaccno.Text = TrV1.SelectedNode.Parent.Name
            Txtparaccname.Text = TrV1.SelectedNode.Parent.Text
            Txtaccar.Text = ""
            TrV1.Enabled = False
            STAT = 2
            da = New OleDbDataAdapter("SELECT DCODE1 from Archives" & Brn_NO & " WHERE DCODE2 = ? ORDER BY DCODE1 ASC ", sqlconn)
            da.SelectCommand.Parameters.AddWithValue("?", TrV1.SelectedNode.Parent.Name)
            ds = New DataTable("Cust5101bl")
            da.Fill(ds)
            da.Dispose()
            If ds.Rows.Count = 0 Then
                Txtaccno.Text = Trim(TrV1.SelectedNode.Parent.Name) + "01"
            Else
                Txtaccno.Text = Val(ds.Rows(ds.Rows.Count - 1).Item("DCODE1")) + 1
            End If
            sqlconn.Close()
            UNLOCKED()
            LEVLE.Text = Val(LEVLE.Text) + 1
            If BtnEdit.Enabled Then BtnEdit.Enabled = False
            If BtnRoot.Enabled Then BtnRoot.Enabled = False
            If Not BtnSave.Enabled Then BtnSave.Enabled = True
            If BtnTree.Enabled Then BtnTree.Enabled = False
            Txtaccno.Select()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected archive (DEL_NODE) and puts the buttons back as after loading, as the
    ''' item tree (Form46) does.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            DEL_NODE()
            If BtnNew.Checked Then BtnNew.Checked = False
            If Not BtnNew.Enabled Then BtnNew.Enabled = True
            If BtnEdit.Checked Then BtnEdit.Checked = False
            If Not BtnEdit.Enabled Then BtnEdit.Enabled = True
            If Not BtnRoot.Enabled Then BtnRoot.Enabled = True
            If BtnDelete.Checked Then BtnDelete.Checked = False
            If BtnSave.Checked Then BtnSave.Checked = False
            If BtnSave.Enabled Then BtnSave.Enabled = False
            STAT = 0
            If Not TrV1.Enabled Then TrV1.Enabled = True
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen (layout table DesArch) and makes its
    ''' controls movable, as Form71 does; the mode buttons stay fixed.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow51TSM.Click
        oList51.Clear()
        oList51 = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesArch"
        Form85.TxtDsnTbl.Text = "DesArch"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound51 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList51
            myObj.Enabled = True
            If Bound51 Then Continue For
            If Not (Trim(myObj.Name) = "BtnNew" Or Trim(myObj.Name) = "BtnEdit" Or Trim(myObj.Name) = "BtnDelete" Or Trim(myObj.Name) = "BtnReview" Or Trim(myObj.Name) = "BtnSave" Or Trim(myObj.Name) = "Btnprint" Or Trim(myObj.Name) = "BtnExit") Then
                If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                    rc = New ResizeableControl(myObj)
                Else
                    worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
                End If
            End If
        Next
        worker.bindControls()
    End Sub

End Class
