' Drives a location tree and the panels opened from it. Double-clicking a tree node looks up that
' node's row in the Wshow table and fills the info labels with its number, branch, code and name.
' It then opens the panel that matches the node's image index, while Button1 opens the control
' panel for the all-zero root row. LblInfo01 to LblInfo06 and LblBrnNo act as shared state: they
' are cleared on each selection and then read back by ImportPData01, which queries UserValdty for
' the user in LblGetUserNo. While a panel is open, GRB1 and GRB2 stay disabled, and each exit
' button hides all panels and enables them again; SelunSel and its button handlers check or invert
' the check boxes on one tab, or on every tab, of a tab control.
Imports System.Data.OleDb
Partial Public Class Form22
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the control panel GRB4 for the root row, and does nothing unless a name is chosen in
    ''' CmbName. LblInfo01 receives the DNum of the Wshow row whose Ftype, Bran and Code are all
    ''' '0', read from Wshow.Mdb under DATA_PATH. The branch and code labels are set to "0" to match
    ''' that row.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If Trim(CmbName.Text) = "" Then
                Exit Sub
            End If
            ' Both groups stay disabled while the panel is open; only the exit handlers enable
            ' them again.
            GRB1.Enabled = False
            GRB2.Enabled = False
            ' HideAllGroupbox empties Chk10106 and LblLocName, so the captions below must be
            ' written after this call or they would be wiped.
            HideAllGroupbox()
            GRB4.Visible = True
            ImportPData()
            LblInfo01.Text = GetGeneralString(DATA_PATH & "\Wshow.Mdb", "WShow", "Select * from Wshow Where Ftype = '0' And Bran = '0' And Code  = '0' ", "DNum")
            LblInfo02.Text = "0"
            LblBrnNo.Text = "0"
            ' Arabic captions when LANG is 0 and English ones when it is 1; any other value leaves
            ' the captions empty, as HideAllGroupbox left them.
            If LANG = 0 Then
                LblInfo04.Text = "تحكم" : LblInfo05.Text = "0" : LblInfo06.Text = "تحكم"
                Chk10106.Text = "تحكم"
                LblLocName.Text = "التحكــم"
            ElseIf LANG = 1 Then
                LblInfo04.Text = "Control" : LblInfo05.Text = "0" : LblInfo06.Text = "Control"
                Chk10106.Text = "Control"
                LblLocName.Text = "Control"
            End If
            ' The value 99 selects the root query in ImportPData01, which does not read the tree's
            ' selected node.
            ImportPData01(99)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' A single click only clears the info labels and asks for a double-click, so the labels never
    ''' keep data from a node other than the one that was last loaded.
    ''' </summary>
    Private Sub TrV1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TrV1.AfterSelect
        Try
            LblInfo01.Text = "" : LblInfo02.Text = "" : LblBrnNo.Text = "" : LblInfo04.Text = "" : LblInfo05.Text = "" : LblInfo06.Text = ""
            If LANG = 0 Then
                LblLocName.Text = "اضغط ضفط مزدوج علي الموقع المطلوب "
            Else
                LblLocName.Text = "Double-click the desired location "
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Loads the node into the labels and a panel through Button2_Click, then calls IMPORTDATA.
    ''' IMPORTDATA still runs when Button2_Click stopped early because no node was selected, the
    ''' image index was skipped, or the name was empty.
    ''' </summary>
    Private Sub TrV1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TrV1.NodeMouseDoubleClick
        Try
            Button2_Click()
            IMPORTDATA()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Reads the selected node's Wshow row and opens the panel for its kind, taken from
    ''' SelectedImageIndex: 0 opens GRB5, 4 opens GRB6 and 5 opens GRB7. Indexes 1, 2 and 3 return
    ''' after the labels are cleared. This method also runs on BtnSave05 clicks.
    ''' </summary>
    Private Sub Button2_Click() Handles BtnSave05.Click
        Try
            ' Clearing first means that every early exit below leaves blank labels instead of the
            ' previous node's values.
            LblInfo01.Text = "" : LblInfo02.Text = "" : LblBrnNo.Text = "" : LblInfo04.Text = "" : LblInfo05.Text = "" : LblInfo06.Text = ""
            If LANG = 0 Then
                LblLocName.Text = "اضغط ضغط مزدوج علي الموقع المطلوب "
            Else
                LblLocName.Text = "Double-click the desired location "
            End If
            Dim node As TreeNode = TrV1.SelectedNode
            ' ImportPData01 reads TrV1.SelectedNode.Tag at the end of this method, so this check
            ' also protects that call.
            If node Is Nothing Then
                MsgBox(MSGS_User(8), , MSGS_User(0))
                Exit Sub
            End If
            If node.SelectedImageIndex = 1 Or node.SelectedImageIndex = 2 Or node.SelectedImageIndex = 3 Then
                Exit Sub
            End If
            If Trim(CmbName.Text) = "" Then
                MsgBox(MSGS_User(9), , MSGS_User(0))
                Exit Sub
            End If
            Dim Sqlconn As New OleDb.OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable

            Sqlconn = New OleDbConnection(SqlProviderStr)
            ' Val turns the node's Name into a number, so a Name of "12" matches Dnum 12 and a
            ' non-numeric Name gives 0. The Not clause keeps out the all-zero control row, which
            ' Button1_Click handles instead.
            da = New OleDbDataAdapter("SELECT * FROM Wshow where Dnum = " & Val(node.Name) & " And Not (ftype = '0' and bran = '0' and code = '0' ) ", Sqlconn)
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            ' When no row matches, message 10 is shown and the table and connection are released
            ' before leaving, with the labels still blank.
            If dt.Rows.Count = 0 Then
                MsgBox(MSGS_User(10), , MSGS_User(0))
                dt.Clear() : dt.Dispose()
                Sqlconn.Close()
                Exit Sub
            End If
            If dt.Rows.Count > 0 Then
                ' When several rows match, only the first row is used.
                If Trim(dt.Rows(0).Item("DNum").ToString) <> "" Then
                    LblInfo01.Text = dt.Rows(0).Item("DNum")
                    ' LblInfo02 holds the image index as text, for example "4" for a warehouse
                    ' node.
                    LblInfo02.Text = node.SelectedImageIndex
                    LblBrnNo.Text = dt.Rows(0).Item("Bran").ToString
                    ' The branch name is looked up from the branch number stored in LblBrnNo on
                    ' the line above.
                    LblInfo04.Text = Get_BranNameFromNo(Trim(LblBrnNo.Text))
                    If node.SelectedImageIndex = 0 Then
                        LblInfo05.Text = dt.Rows(0).Item("Code").ToString
                        LblInfo06.Text = dt.Rows(0).Item("name").ToString
                        Chk10106.Text = LblInfo06.Text
                        Chk10106.ForeColor = Color.Black
                    ElseIf node.SelectedImageIndex = 4 Then
                        LblInfo05.Text = dt.Rows(0).Item("Code").ToString
                        ' Names of index 4 nodes get the prefix "WNa=" and names of index 5 nodes
                        ' get "SNa=" in LblInfo06, while names of index 0 nodes are stored as they
                        ' are.
                        LblInfo06.Text = "WNa=" & dt.Rows(0).Item("name").ToString
                        Chk10106.Text = LblInfo06.Text
                        Chk10106.ForeColor = Color.Black
                    ElseIf node.SelectedImageIndex = 5 Then
                        LblInfo05.Text = dt.Rows(0).Item("Code").ToString
                        LblInfo06.Text = "SNa=" & dt.Rows(0).Item("name").ToString
                        Chk10106.Text = LblInfo06.Text
                        Chk10106.ForeColor = Color.Black
                    End If
                    ' HideAllGroupbox empties Chk10106 and LblLocName, so each branch below writes
                    ' the panel caption and the branch-name heading after this call; this replaces
                    ' the Chk10106 text set above.
                    HideAllGroupbox()
                    ' Each of the three kinds shows one panel, sets a localized caption, copies
                    ' the branch name into LblLocName and disables GRB1 and GRB2.
                    If node.SelectedImageIndex = 0 Then
                        GRB5.Visible = True
                        If LANG = 0 Then
                            Chk10106.Text = "محاسبة"
                        Else
                            Chk10106.Text = "Accounting"
                        End If
                        LblLocName.Text = LblInfo04.Text
                        GRB1.Enabled = False
                        GRB2.Enabled = False
                    ElseIf node.SelectedImageIndex = 4 Then
                        GRB6.Visible = True
                        If LANG = 0 Then
                            Chk10106.Text = "مستودعات"
                        Else
                            Chk10106.Text = "Warehouses"
                        End If
                        LblLocName.Text = LblInfo04.Text
                        GRB1.Enabled = False
                        GRB2.Enabled = False
                    ElseIf node.SelectedImageIndex = 5 Then
                        GRB7.Visible = True
                        If LANG = 0 Then
                            Chk10106.Text = "ورش الصيانة"
                        Else
                            Chk10106.Text = "Maintenance"
                        End If
                        LblLocName.Text = LblInfo04.Text
                        GRB1.Enabled = False
                        GRB2.Enabled = False
                    End If
                Else
                    ' A blank DNum in the matched row is reported with message 11, and the method
                    ' leaves without opening a panel.
                    MsgBox(MSGS_User(11), , MSGS_User(0))
                    dt.Clear() : dt.Dispose()
                    Sqlconn.Close()
                    Exit Sub
                End If
            End If
            dt.Clear()
            dt.Dispose()
            Sqlconn.Close()
            ' Passes the image index 0, 4 or 5 as TLoc, so ImportPData01 takes its parameter
            ' branch and reads the code just stored in LblInfo05.
            ImportPData01(node.SelectedImageIndex)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Queries UserValdty for the user number shown in LblGetUserNo. TLoc 99 matches the all-zero
    ''' root row. Any other value matches the selected node's Tag as ftype, LblInfo05 as code and
    ''' Brn_NO as branch, so callers must fill those first.
    ''' </summary>
    Private Sub ImportPData01(ByVal TLoc As Integer)
        Try
            Dim Sqlconn As New OleDb.OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            Sqlconn = New OleDbConnection(SqlProviderStr)
            If TLoc = 99 Then
                da = New OleDbDataAdapter("SELECT * FROM UserValdty where userno = ? And ftype = '0' And code =  '0' And bran = '0' ", Sqlconn)
                ' OleDb binds "?" markers by position, not by name, so the AddWithValue calls must
                ' follow the order of the markers in the SQL; the "@" names are only labels.
                da.SelectCommand.Parameters.AddWithValue("@userno", Trim(LblGetUserNo.Text))
            Else
                da = New OleDbDataAdapter("SELECT * FROM UserValdty where userno = ? And ftype = ? And code =  ? And bran = ? ", Sqlconn)
                da.SelectCommand.Parameters.AddWithValue("@userno", Trim(LblGetUserNo.Text))
                ' Requires a selected node, because its Tag is read here with no null check.
                da.SelectCommand.Parameters.AddWithValue("@ftype", Trim(TrV1.SelectedNode.Tag))
                da.SelectCommand.Parameters.AddWithValue("@code", Trim(LblInfo05.Text))
                ' The branch comes from Brn_NO, not from the LblBrnNo value that Button2_Click
                ' stored.
                da.SelectCommand.Parameters.AddWithValue("@bran", Brn_NO)
            End If
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                Select Case TLoc
                    Case 99
                        For I = 0 To 1 Step 1
                        Next
                End Select
            End If
            ' The table and the connection are released on both paths once the query has run.
            dt.Clear() : dt.Dispose() : Sqlconn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Handles BtnExit00 and does the same as the other three exit handlers: it hides every panel
    ''' and enables GRB1 and GRB2 again, undoing what Button1_Click and Button2_Click disabled.
    ''' </summary>
    Private Sub BtnExit4_Click(sender As Object, e As EventArgs) Handles BtnExit00.Click
        Try
            HideAllGroupbox()
            GRB1.Enabled = True
            GRB2.Enabled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Resets the panel area. It hides GRB4 to GRB7, shows Lnkexit and empties Chk10106, LblLocName
    ''' and LblUser. Each panel is shown only after this call, so at most one of them is visible at
    ''' a time.
    ''' </summary>
    Private Sub HideAllGroupbox()
        Try
            GRB4.Visible = False : GRB5.Visible = False : GRB6.Visible = False : GRB7.Visible = False
            Lnkexit.Visible = True
            Chk10106.Text = "" : LblLocName.Text = "" : LblUser.Text = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Exit for BtnExit04; it hides the panels and enables GRB1 and GRB2 again.
    ''' </summary>
    Private Sub BtnExit04_Click(sender As Object, e As EventArgs) Handles BtnExit04.Click
        Try
            HideAllGroupbox()
            GRB1.Enabled = True
            GRB2.Enabled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Exit for BtnExit05, with the same steps as the other exit handlers.
    ''' </summary>
    Private Sub BtnExit05_Click(sender As Object, e As EventArgs) Handles BtnExit05.Click
        Try
            HideAllGroupbox()
            GRB1.Enabled = True
            GRB2.Enabled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Exit for BtnExit01, with the same steps as the other exit handlers.
    ''' </summary>
    Private Sub BtnExit01_Click(sender As Object, e As EventArgs) Handles BtnExit01.Click
        Try
            HideAllGroupbox()
            GRB1.Enabled = True
            GRB2.Enabled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sets the check boxes on the pages of a tab control. SelAll True covers every page, and False
    ''' covers only the selected tab, matched by name. SelCase 0 checks each box, 1 inverts each
    ''' box, and any other value changes nothing. Only controls placed directly on a page are
    ''' visited, so boxes inside a nested container on that page are not reached.
    ''' </summary>
    Private Sub SelunSel(ByVal TtAbcntrl As TabControl, ByVal SelAll As Boolean, ByVal SelCase As Byte)
        Dim I As Integer
        Try
            For I = 0 To TtAbcntrl.TabPages.Count - 1 Step 1
                If SelAll = False Then
                    ' Example: with three pages and the second one selected, pages 0 and 2 fail
                    ' the name comparison and are skipped.
                    If TtAbcntrl.SelectedTab.Name <> TtAbcntrl.TabPages(I).Name Then
                        Continue For
                    End If
                End If
                For Each ctrl As Object In TtAbcntrl.TabPages(I).Controls
                    If TypeOf ctrl Is CheckBox Then
                        If SelCase = 0 Then
                            ' ctrl is typed as Object, so Checked is resolved at run time through
                            ' late binding.
                            ctrl.Checked = True
                        ElseIf SelCase = 1 Then
                            ctrl.Checked = Not ctrl.Checked
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' ChkAll6 decides whether TabCtrl06 is handled on all pages or only the current one; case 0
    ''' checks every box.
    ''' </summary>
    Private Sub BrnSelAll04_Click(sender As Object, e As EventArgs) Handles BrnSelAll04.Click
        Try
            SelunSel(TabCtrl06, ChkAll6.Checked, 0)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same scope rule as BrnSelAll04, with case 1 inverting each box on TabCtrl06.
    ''' </summary>
    Private Sub BrnResSel04_Click(sender As Object, e As EventArgs) Handles BrnResSel04.Click
        Try
            SelunSel(TabCtrl06, ChkAll6.Checked, 1)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Handles BrnCarAll07 and checks the boxes on TabCtrl07, with ChkAll7 choosing the scope.
    ''' </summary>
    Private Sub BrnSelAll07_Click(sender As Object, e As EventArgs) Handles BrnCarAll07.Click
        Try
            SelunSel(TabCtrl07, ChkAll7.Checked, 0)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Handles BrnResCar07 and inverts the boxes on TabCtrl07, with the same ChkAll7 scope.
    ''' </summary>
    Private Sub BrnResSel07_Click(sender As Object, e As EventArgs) Handles BrnResCar07.Click
        Try
            SelunSel(TabCtrl07, ChkAll7.Checked, 1)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' TabCtrl00 is paired with ChkAll4, not ChkAll0; case 0 checks every box.
    ''' </summary>
    Private Sub BrnSelAll00_Click(sender As Object, e As EventArgs) Handles BrnSelAll00.Click
        Try
            SelunSel(TabCtrl00, ChkAll4.Checked, 0)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Inverts the boxes on TabCtrl00, with the scope again taken from ChkAll4.
    ''' </summary>
    Private Sub BrnResSel00_Click(sender As Object, e As EventArgs) Handles BrnResSel00.Click
        Try
            SelunSel(TabCtrl00, ChkAll4.Checked, 1)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Checks the boxes on TabCtr05, with ChkAll5 choosing all pages or the selected page.
    ''' </summary>
    Private Sub BrnSelAll05_Click(sender As Object, e As EventArgs) Handles BrnSelAll05.Click
        Try
            SelunSel(TabCtr05, ChkAll5.Checked, 0)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Inverts the boxes on TabCtr05, with the same ChkAll5 scope.
    ''' </summary>
    Private Sub BrnResSel05_Click(sender As Object, e As EventArgs) Handles BrnResSel05.Click
        Try
            SelunSel(TabCtr05, ChkAll5.Checked, 1)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE(("'" & Err.Description & "'"), (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
