Imports System.Data.OleDb

Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected archive node: refused while other archive rows hang under it
    ''' (DCODE2), asked for when its row exists, and then taken out of the tree. A new node not
    ''' yet saved has no row and only leaves the tree (PROCES_CAMCEL). The parent is selected
    ''' afterwards and its data shown.
    ''' </summary>
    Private Sub DEL_NODE()
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            Dim NxtParn As TreeNode = TrV1.SelectedNode.Parent
            If ArchRows("SELECT DCODE2 FROM Archives" & Brn_NO & " WHERE DCODE2 = ?", Trim(Txtaccno.Text)).Rows.Count > 0 Then
                MsgBox(" < " + MSGS_FTRE(19) + TrV1.SelectedNode.FullPath, MsgBoxStyle.Critical, MSGS_FTRE(21))
                Exit Sub
            End If
            If ArchRows("SELECT DCODE1 FROM Archives" & Brn_NO & " WHERE DCODE1 = ?", Trim(Txtaccno.Text)).Rows.Count > 0 Then
                Dim MSGBOXTYP As Integer = MsgBox(" < " + MSGS_FTRE(25) + TrV1.SelectedNode.FullPath, MsgBoxStyle.YesNo, MSGS_FTRE(13))
                If MSGBOXTYP <> MsgBoxResult.Yes Then
                    TrV1.Select()
                    Exit Sub
                End If
                Dim Conn As New OleDbConnection(SqlProviderStr)
                Conn.Open()
                Dim comm As New OleDbCommand("DELETE FROM Archives" & Brn_NO & " WHERE DCODE1 = ?", Conn)
                comm.Parameters.AddWithValue("?", Trim(Txtaccno.Text))
                comm.ExecuteNonQuery()
                comm.Dispose() : Conn.Close()
            End If
            TrV1.SelectedNode.Remove()
            If TrV1.Enabled = False Then TrV1.Enabled = True
            If STAT = 2 Then BtnNew.Checked = False
            If STAT = 1 Or STAT = 2 Then STAT = 0
            TrV1.SelectedNode = NxtParn
            If TrV1.SelectedNode IsNot Nothing Then TrV1.SelectedNode.Expand()
            TrV1.Select()
            NODE_DATA()
            If BtnTree.Enabled = False Then BtnTree.Enabled = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Function ArchRows(ByVal SqlStr As String, ByVal TCode As String) As DataTable
        Dim dt As New DataTable("ArchTbl")
        Dim da As New OleDbDataAdapter(SqlStr, New OleDbConnection(SqlProviderStr))
        da.SelectCommand.Parameters.AddWithValue("?", TCode)
        da.Fill(dt)
        da.Dispose()
        Return dt
    End Function

End Class
