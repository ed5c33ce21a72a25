Imports System.Data.OleDb

''' <summary>
''' Account search by tree: the branch's chart of accounts (Cod table, DCODE2 the parent) as a
''' tree. form15list names the caller; 601 is the lookup dialog Form41 (its tree button hides it
''' and shows this window), which gets the chosen account's name as its search text and is shown
''' again. The voucher and invoice screens keep an instance of their own (FORMT) and close it with
''' themselves.
''' </summary>
Public Class Form15

    Private Sub Form15_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If LANG = 1 Then
                Me.Text = "Accounts tree"
                BtnOk.Text = "Select"
                BtnExit.Text = "Exit"
                Me.RightToLeft = Windows.Forms.RightToLeft.No
                Me.RightToLeftLayout = False
            End If
            LoadTree()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Rows come in level order, so each parent is in the tree before its children; a row whose
    ''' parent is missing goes to the root.
    ''' </summary>
    Private Sub LoadTree()
        TrV1.Nodes.Clear()
        Dim Cn As New OleDbConnection(SqlProviderStr)
        Dim Da As New OleDbDataAdapter("SELECT DCODE1 , DCODE2 , DNAME , DLEVEL FROM Cod" & Brn_NO & " ORDER BY DLEVEL ASC , DNUM ASC ", Cn)
        Dim Dt As New DataTable("CustTbl")
        Da.Fill(Dt)
        Da.Dispose()
        Cn.Close()
        For I As Integer = 0 To Dt.Rows.Count - 1
            Dim TCode As String = Trim(Dt.Rows(I).Item("DCODE1").ToString)
            Dim TParent As String = Trim(Dt.Rows(I).Item("DCODE2").ToString)
            Dim TNode As New TreeNode(Dt.Rows(I).Item("DNAME").ToString)
            TNode.Name = TCode
            TNode.Tag = TCode
            Dim TFound() As TreeNode = Nothing
            If TParent <> "" Then TFound = TrV1.Nodes.Find(TParent, True)
            If TFound IsNot Nothing AndAlso TFound.Length > 0 Then
                TFound(0).Nodes.Add(TNode)
            Else
                TrV1.Nodes.Add(TNode)
            End If
        Next
    End Sub

    Private Sub Form15_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If form15list = 601 Then
                Dim F41 As Form41 = Application.OpenForms.Item("Form41")
                If F41 IsNot Nothing Then F41.Visible = True
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TrV1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles TrV1.NodeMouseDoubleClick
        If e.Node.Nodes.Count = 0 Then BtnOk_Click(sender, e)
    End Sub

    Private Sub BtnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOk.Click
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            Select Case form15list
                Case 601
                    Dim F41 As Form41 = Application.OpenForms.Item("Form41")
                    If F41 IsNot Nothing Then F41.TXTSEARCH.Text = TrV1.SelectedNode.Text
            End Select
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
