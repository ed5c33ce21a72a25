' Handles saving the account typed in Txtaccno and working with the TrV1 tree view. Before saving,
' the save button checks the account number for duplicates unless STAT is 3. The tree button runs
' PROCES_CAMCEL, toggles expansion and then calls NODE_DATA. NodesCollection flattens the whole
' tree into a list. Every method catches its own exceptions and passes the message, method name,
' error number and trimmed stack-trace text to ERROR_CODE.
Imports System.Data.OleDb
Imports ADODB
Imports System.IO.File
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form3
	Inherits System.Windows.Forms.Form

	Private Sub BtnSave_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.Click
		Try
			' The duplicate check is skipped only when STAT is 3; any other value runs it.
			If STAT <> 3 Then
				' Looks up the trimmed account number in column DCode1 of table Cod plus Brn_NO,
				' in the Cod plus Brn_NO .Mdb file under DATA_PATH.
				If ChkDocNoDuplicat(Trim(DATA_PATH & "\" & "Cod" & Brn_NO & ".Mdb"), " Cod" & Brn_NO, " DCode1 ", Trim(Txtaccno.Text)) = True Then
					MsgBox(MSGS_FTRE(45), MsgBoxStyle.Critical, MSGS_FTRE(26))
					Txtaccno.Focus()
					' Selects the trimmed length of the text from the start so the user can
					' overwrite the duplicate number. Exit Sub then keeps savee from running.
					Txtaccno.SelectionStart = 0
					Txtaccno.SelectionLength = Len(Trim(Txtaccno.Text))
					Exit Sub
				End If
			End If
			Call savee(Trim(Txtaccno.Text))
		Catch ex As Exception
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub

	Public ReadOnly Property NodesCollection() As List(Of TreeNode)
		Get
			' Builds a fresh list on every read, so later changes to the tree are not reflected in
			' a list already returned.
			Return Me.GetAllNodes
		End Get
	End Property

	' Retrieve Nodes Collection .
	Protected Function GetAllNodes() As List(Of TreeNode)
		Try
			' create new listnodes
			Dim allNodes As New List(Of TreeNode)()

			' Recursively adding child nodes into ListNodes collection .
			For indx As Integer = 0 To Me.TrV1.Nodes.Count - 1
				' Gives a pre-order, depth-first list: each node comes before its children. A root
				' A with children B (which has child C) and D yields A, B, C, D.
				Me.GetAllNodes(Me.TrV1.Nodes(indx), allNodes)
			Next

			' return the list of the nodes .
			Return allNodes

			' any error with details and save into Error table . then notify user .
		Catch ex As Exception
			' After the error is logged, the function ends without a Return, so callers get
			' Nothing rather than a partial list.
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))

		End Try
	End Function

	' Adding current node & its children to the Listnodes collection .
	Protected Sub GetAllNodes(subRoot As TreeNode, allNodes As List(Of TreeNode))
		Try
			' _whether récursive node id equal to NULL or not .
			If subRoot Is Nothing Then
				'if id is null, return nothing .
				Return
			End If

			' else , adding node into listnodes .
			allNodes.Add(subRoot)

			' _adding its children nodes into Listnodes .
			For indx As Integer = 0 To subRoot.Nodes.Count - 1
				' Recursion depth equals tree depth. Because errors are caught at each level, one
				' failing branch does not stop its siblings from being added.
				Me.GetAllNodes(subRoot.Nodes(indx), allNodes)
			Next

			' any error with details and save into Error table . then notify user .
		Catch ex As Exception
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub

	Private Sub expand()
		Try
			' expnd_stat alternates between 0 and 1 on each call. Any other value makes this do
			' nothing.
			If expnd_stat = 0 Then
				Call expand_all()
				expnd_stat = 1
			ElseIf expnd_stat = 1 Then
				Call disexpand_all()
				expnd_stat = 0
			End If
		Catch ex As Exception
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub
	Private Sub expand_all()
		Try
			TrV1.ExpandAll()
		Catch ex As Exception
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub
	Private Sub disexpand_all()
		Try
			TrV1.CollapseAll()
		Catch ex As Exception
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub

	Private Sub BtnTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTree.Click
		Try
			Call PROCES_CAMCEL()
			' PROCES_CAMCEL runs first, then each click flips between expanding and collapsing the
			' tree, and NODE_DATA runs last.
			Call expand()
			Call NODE_DATA()
		Catch ex As Exception
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub

	Private Sub NODE_DATAPRIGINA()
		Try
			' The boxes are cleared first, so if SelectedNode is Nothing, the next access throws
			' and they are left empty. The parent boxes are never refilled here.
			Txtaccno.Text = ""
			Txtaccar.Text = ""
			Txtparaccno.Text = ""
			Txtparaccname.Text = ""
			Txtaccar.Text = TrV1.SelectedNode.Text
			' The node's Name, not its Text, supplies the account number.
			Txtaccno.Text = TrV1.SelectedNode.Name
		Catch ex As Exception
			ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), , Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
		End Try
	End Sub

End Class
