' Sets up and saves per-user permission rows on a form with Arabic and English captions picked by
' LANG. On load, the form fills the tree, the user list and a document-type list, then stacks
' group boxes GRB5, GRB6 and GRB7 over GRB4's area. Each save button routes by its control name
' into SAVEE, which picks one of four group boxes. SAVEE deletes that user's matching UserValdty
' row, then inserts one new row built from the checkboxes on the matching tab control. Priv_Found
' checks whether a UserPower row exists for the same user, type, code and branch key.
Imports System
Imports System.Collections.Generic
Imports System.Math
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Data.OleDb
Imports ADODB
Partial Public Class Form22
    Inherits System.Windows.Forms.Form

    '================================================================================
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' msges runs before any caption is set, so text taken from it is ready for the rest of
            ' the form.
            msges()

            If LANG = 0 Then
                Me.Text = "صلاحيـــات المستخـــدميـــن"
            Else : Me.Text = "Powers of users"
            End If

            ' Slot 22 of windno is set to 1 on every load; only this form's slot is touched.
            windno(22) = 1
            Me.KeyPreview = True
            ' The tree, the user list and the hidden group boxes are prepared before the positions
            ' below are set, so the layout applies to controls that are already filled.
            p_loadtree01Sql(Me.TrV1)
            FIL_Users_LIST()
            HideAllGroupbox()

            If LANG = 0 Then
                LblLocName.Text = "اضغط ضغط مزدوج علي الموقع المطلوب "
            Else : LblLocName.Text = "Double-click the desired location "
            End If


            GRB5.Top = GRB4.Top
            GRB5.Left = GRB4.Left

            GRB6.Top = GRB4.Top
            GRB6.Left = GRB4.Left
            ' The last assignment wins, so GRB6 ends at Left 2, Top 72 whatever GRB4's position
            ' is.
            GRB6.Left = 2 : GRB6.Top = 72

            GRB7.Left = GRB4.Left
            GRB7.Left = 2 : GRB7.Top = 72

            ' Lnkexit is centred on GRB5, for example with GRB5.Left 2, Width 600 and
            ' Lnkexit.Width 100, Left = 2 + 300 - 50 = 252. The "/" gives a Double that is rounded
            ' when it is stored in the integer property.
            Lnkexit.Top = GRB5.Top + (GRB5.Height / 2)
            Lnkexit.Left = GRB5.Left + (GRB5.Width / 2) - (Lnkexit.Width / 2)

            CmbDocsName.Items.Clear()

            ' Both languages add the same ten entries in the same order, so an item index means
            ' the same document type in either language. A LANG value other than 0 or 1 leaves the
            ' list empty.
            If LANG = 0 Then
                CmbDocsName.Items.Add("بيع نقدا")
                CmbDocsName.Items.Add("بيع اجل")
                CmbDocsName.Items.Add("مرتجع بيع نقدا")
                CmbDocsName.Items.Add("مرتجع بيع اجل")
                CmbDocsName.Items.Add("عرض السعر")

                CmbDocsName.Items.Add("شراء نقدا")
                CmbDocsName.Items.Add("شراء اجل")
                CmbDocsName.Items.Add("مرتجع شراء نقدا")
                CmbDocsName.Items.Add("مرتجع شراء اجل")
                CmbDocsName.Items.Add("امر شراء")

            ElseIf LANG = 1 Then

                CmbDocsName.Items.Add("cash Sales")
                CmbDocsName.Items.Add("Credit Sales")
                CmbDocsName.Items.Add("Recash Sales")
                CmbDocsName.Items.Add("ReCredit Sales")
                CmbDocsName.Items.Add("Qutation")
                CmbDocsName.Items.Add("Cash Purchase")
                CmbDocsName.Items.Add("Credit Purchase")
                CmbDocsName.Items.Add("ReCash Purchase")
                CmbDocsName.Items.Add("ReCredit Purchase")
                CmbDocsName.Items.Add("Purchase order")

            End If

            EngDes()

        Catch ex As Exception
            Dim trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(trace.ToString, Len(trace.ToString) - trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    '================================================================================
    Private Sub BtnSave4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave00.Click, BtnSave04.Click, BtnSave01.Click, BtnSave05.Click
        Try
            ' Four buttons share this handler. The late-bound sender.name passes the clicked
            ' button's control name, which SAVEE compares with "BtnSave00", "BtnSave01",
            ' "BtnSave04" or "BtnSave05".
            SAVEE(sender.name)
        Catch ex As Exception
            Dim trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(trace.ToString, Len(trace.ToString) - trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    '=============================================================================================
    '=============================================================================================
    Private Sub SAVEE(ByVal TSender As String)
        Dim Conn As OleDbConnection = Nothing
        Try

            Dim strBran As String
            ' When TabCtrl00 is hidden, a tree node must be selected. Without one, the user gets a
            ' message, focus returns to the tree and the sub exits before any database work, and
            ' the Finally block then finds Conn still Nothing.
            If TabCtrl00.Visible = False Then
                Dim SelectedNode As TreeNode = TrV1.SelectedNode
                If SelectedNode Is Nothing Then
                    Call MsgBox(MSGS_User(7), MsgBoxStyle.Critical, MSGS_User(0))
                    TrV1.Select()
                    Exit Sub
                End If
                strBran = Get_BranNo(Trim(SelectedNode.Text))
            End If


            ' The insert runs on this connection, built from SqlProviderStr. The deletes go
            ' through GeneralOleDbCommand01 against the UserValdty.Mdb file under DATA_PATH.
            Conn = New Data.OleDb.OleDbConnection(SqlProviderStr)
            Conn.Open()

            Dim Flagg As Boolean = False
            Dim strField As String = ""
            Dim strvalue As String = ""
            Dim mySql00 As String = ""
            Dim insertValues As New List(Of String)

            ' Only one branch can run. Exactly one of the four group boxes must be visible, and
            ' the clicked button must be the one for that box. In any other case mySql00 stays
            ' empty and nothing is deleted or inserted.
            If GRB4.Visible = True And GRB5.Visible = False And GRB6.Visible = False And GRB7.Visible = False And TSender = "BtnSave00" Then

                ' The old row for this user with type, branch and code all '0' is removed first,
                ' so the insert below leaves one row for that key. Quotes in the user name are
                ' doubled to fit inside the SQL literal.
                GeneralOleDbCommand01("Delete from UserValdty Where userno = '" & Val(LblGetUserNo.Text) & "' And Username = '" & Replace(Trim(CmbName.Text), "'", "''") & "' And Ftype = '0'" & _
                                      " And bran = '0' And  Code = '0' ", DATA_PATH & "\UserValdty.Mdb")

                ' Every checkbox on every page of TabCtrl00 becomes one column. The column name is
                ' characters 1 to 3 plus characters 5 to 7 of the control name, so "ChkXAdd"
                ' becomes "ChkAdd". The value is Abs(Val(Checked)): True gives -1 under Val and 1
                ' after Abs, and False gives 0.
                For Each ctrl As TabPage In TabCtrl00.Controls
                    For Each ctrl2 As Object In ctrl.Controls
                        If ctrl2.GetType Is GetType(System.Windows.Forms.CheckBox) Then
                            If Trim(strField) = "" Then
                                strField = "RoomNo , pgno , userno , Username , ftype , code , bran , BranName ," & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                ' The first checkbox also opens the fixed key columns. Their three
                                ' "?" placeholders are OLE DB positional, so insertValues must be
                                ' filled in the same order: RoomNo, then userno, then Username.
                                strvalue = "? , 1    , ? , ? , '0' , '0' , '0' , 'التحكم' , " & Abs(Val(ctrl2.Checked))
                                insertValues.Clear()
                                insertValues.Add(Trim(LblInfo01.Text))
                                insertValues.Add(CStr(Val(LblGetUserNo.Text)))
                                insertValues.Add(Trim(CmbName.Text))
                            Else
                                strField = strField & " , " & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                strvalue = strvalue & " , " & Abs(Val(ctrl2.Checked))
                            End If
                        End If
                    Next
                Next
                ' If the tab pages hold no checkbox, strField stays empty and this text is a
                ' malformed insert that fails at execution.
                mySql00 = " Insert Into UserValdty (" & Trim(strField) & ") Values (" & Trim(strvalue) & ") "

            ElseIf GRB4.Visible = False And GRB5.Visible = True And GRB6.Visible = False And GRB7.Visible = False And TSender = "BtnSave01" Then

                ' For this branch, both the bran and the code keys take LblBrnNo's text.
                GeneralOleDbCommand01("Delete  from UserValdty Where userno = '" & Val(LblGetUserNo.Text) & "' And Username = '" & Replace(Trim(CmbName.Text), "'", "''") & "' And Ftype = '0'" & _
                                      " And bran = '" & Replace(Trim(LblBrnNo.Text), "'", "''") & "' And  Code = '" & Replace(Trim(LblBrnNo.Text), "'", "''") & "' ", DATA_PATH & "\UserValdty.Mdb")

                For Each ctrl1 As TabPage In TabCtr05.Controls
                    For Each ctrl2 As Object In ctrl1.Controls
                        If ctrl2.GetType Is GetType(System.Windows.Forms.CheckBox) Then
                            ' Checkboxes whose names start with "ChkQ" are skipped here and in the
                            ' next two branches. In the first branch they are saved.
                            If Trim(Microsoft.VisualBasic.Left(ctrl2.Name, 4)) <> "ChkQ" Then

                                If Trim(strField) = "" Then
                                    strField = "          RoomNo               , pgno ,                userno            ,          Username            , ftype ,               code            ,               bran            , BranName ," & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                    ' There are five placeholders here. The values are added as
                                    ' RoomNo, userno, Username, code and bran, with code and bran
                                    ' both taken from LblBrnNo.
                                    strvalue = "? , 1    , ? , ? , '0'   , ? , ? , 'محاسبة' , " & Abs(Val(ctrl2.Checked))
                                    insertValues.Clear()
                                    insertValues.Add(Trim(LblInfo01.Text))
                                    insertValues.Add(CStr(Val(LblGetUserNo.Text)))
                                    insertValues.Add(Trim(CmbName.Text))
                                    insertValues.Add(Trim(LblBrnNo.Text))
                                    insertValues.Add(Trim(LblBrnNo.Text))

                                Else
                                    strField = strField & " , " & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                    strvalue = strvalue & " , " & Abs(Val(ctrl2.Checked))
                                End If

                            End If
                        End If
                    Next
                Next
                mySql00 = " Insert Into UserValdty (" & Trim(strField) & ") Values (" & Trim(strvalue) & ") "

            ElseIf GRB4.Visible = False And GRB5.Visible = False And GRB6.Visible = True And GRB7.Visible = False And TSender = "BtnSave04" Then

                ' Type '4' rows are keyed by branch LblBrnNo and code LblInfo05. The delete and
                ' the insert use the same pair, so a re-save replaces the earlier row.
                GeneralOleDbCommand01("Delete from UserValdty Where userno = '" & Val(LblGetUserNo.Text) & "' And Username = '" & Replace(Trim(CmbName.Text), "'", "''") & "' And Ftype = '4'" & _
              " And bran = '" & Replace(Trim(LblBrnNo.Text), "'", "''") & "' And  Code = '" & Replace(Trim(LblInfo05.Text), "'", "''") & "' ", DATA_PATH & "\UserValdty.Mdb")

                For Each ctrl1 As TabPage In TabCtrl06.Controls
                    For Each ctrl2 As Object In ctrl1.Controls
                        If ctrl2.GetType Is GetType(System.Windows.Forms.CheckBox) Then
                            If Trim(Microsoft.VisualBasic.Left(ctrl2.Name, 4)) <> "ChkQ" Then
                                If Trim(strField) = "" Then
                                    strField = "            RoomNo             , pgno ,                 userno            ,          Username            , ftype ,               code            ,               bran             , BranName ," & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                    strvalue = "? , 1    , ? , ? , '4'   , ? , ? , 'المستودعات' , " & Abs(Val(ctrl2.Checked))
                                    insertValues.Clear()
                                    insertValues.Add(Trim(LblInfo01.Text))
                                    ' In this branch and the next, userno is bound as the trimmed
                                    ' label text and not through Val as in the first two branches.
                                    insertValues.Add(Trim(LblGetUserNo.Text))
                                    insertValues.Add(Trim(CmbName.Text))
                                    ' Parameter order follows the column list: code (LblInfo05)
                                    ' comes before bran (LblBrnNo).
                                    insertValues.Add(Trim(LblInfo05.Text))
                                    insertValues.Add(Trim(LblBrnNo.Text))
                                Else
                                    strField = strField & " , " & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                    strvalue = strvalue & " , " & Abs(Val(ctrl2.Checked))
                                End If
                            End If
                        End If
                    Next
                Next
                mySql00 = " Insert Into UserValdty (" & Trim(strField) & ") Values (" & Trim(strvalue) & ") "

            ElseIf GRB4.Visible = False And GRB5.Visible = False And GRB6.Visible = False And GRB7.Visible = True And TSender = "BtnSave05" Then

                ' Type '5' uses the same branch and code keys as type '4' but reads its checkboxes
                ' from TabCtrl07.
                GeneralOleDbCommand01("Delete from UserValdty Where userno = '" & Val(LblGetUserNo.Text) & "' And Username = '" & Replace(Trim(CmbName.Text), "'", "''") & "' And Ftype = '5'" & _
              " And bran = '" & Replace(Trim(LblBrnNo.Text), "'", "''") & "' And  Code = '" & Replace(Trim(LblInfo05.Text), "'", "''") & "' ", DATA_PATH & "\UserValdty.Mdb")

                For Each ctrl1 As TabPage In TabCtrl07.Controls
                    For Each ctrl2 As Object In ctrl1.Controls
                        If ctrl2.GetType Is GetType(System.Windows.Forms.CheckBox) Then
                            If Trim(Microsoft.VisualBasic.Left(ctrl2.Name, 4)) <> "ChkQ" Then
                                If Trim(strField) = "" Then
                                    strField = "            RoomNo             , pgno ,                 userno            ,          Username            , ftype ,               code            ,               bran             ,     BranName   ," & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                    strvalue = "? , 1    , ? , ? , '5'   , ? , ? , 'ورش السيارات' , " & Abs(Val(ctrl2.Checked))
                                    insertValues.Clear()
                                    insertValues.Add(Trim(LblInfo01.Text))
                                    insertValues.Add(Trim(LblGetUserNo.Text))
                                    insertValues.Add(Trim(CmbName.Text))
                                    insertValues.Add(Trim(LblInfo05.Text))
                                    insertValues.Add(Trim(LblBrnNo.Text))

                                Else
                                    strField = strField & " , " & Mid(ctrl2.Name, 1, 3) & Mid(ctrl2.Name, 5, 3)
                                    strvalue = strvalue & " , " & Abs(Val(ctrl2.Checked))
                                End If
                            End If
                        End If
                    Next
                Next
                mySql00 = " Insert Into UserValdty (" & Trim(strField) & ") Values (" & Trim(strvalue) & ") "

            End If


            ' The static 0/1 flags are built into the SQL text, and only the key fields go in as
            ' parameters, one per "?" in the order they were added.
            If Trim(mySql00) <> "" Then
                Dim comm As New OleDbCommand
                '----------------------------------------------------------
                comm = New OleDbCommand(mySql00, Conn)
                For Each insertValue As String In insertValues
                    comm.Parameters.AddWithValue("?", insertValue)
                Next
                Try
                    ' The command is disposed in the inner Finally even when the insert throws,
                    ' and the error then reaches the outer Catch.
                    comm.ExecuteNonQuery()
                Finally
                    comm.Dispose()
                End Try
                '----------------------------------------------------------
            End If

            Conn.Close()
            ' The group boxes are hidden and GRB1 and GRB2 are enabled again only after a save
            ' with no exception. After an error, the form keeps its current state.
            HideAllGroupbox()


            GRB1.Enabled = True
            GRB2.Enabled = True
        Catch ex As Exception
            Dim trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(trace.ToString, Len(trace.ToString) - trace.ToString.LastIndexOf("e") - 1)))
        Finally
            If Conn IsNot Nothing Then Conn.Dispose()
        End Try
    End Sub
    ''=================================================================================================
    Private Function Priv_Found()
        Dim strBran As String
        Try
            Dim Flags As Boolean = False
            Dim SelectedNode As TreeNode = TrV1.SelectedNode
            If (TabCtrl00.Visible = False) Then
                If SelectedNode Is Nothing Then
                    MsgBox(" 03 لايمكن الاستدلال علي رقم الفرع", MsgBoxStyle.Critical, "رساله تنبيه")
                    TrV1.Select()
                    Exit Function
                End If
                strBran = Get_BranNo(Trim(SelectedNode.Text))
            End If

            Dim Conn As New OleDbConnection
            Dim adapter As New OleDbDataAdapter
            Dim dataTable As New DataTable
            Conn = New Data.OleDb.OleDbConnection(SqlProviderStr)

            If (TabCtrl00.Visible = True) Then
                ' UNo is the numeric value at the start of the combo text, so "12 - name" queries
                ' UNo 12. With TabCtrl00 visible, the key is the fixed all-'0' type, code and
                ' branch.
                adapter = New OleDbDataAdapter("SELECT * FROM UserPower where UNo = " & Val(CmbName.Text) & " And ftype = '0'" & _
                            " And code =  '0' And bran = '0' ", Conn)
            Else
                ' Otherwise the key comes from the selected node. Its Tag is the type, its Name is
                ' the code, and the branch number comes from Get_BranNo on the node text. An empty
                ' string is used if Get_BranNo returns Nothing.
                adapter = New OleDbDataAdapter("SELECT * FROM UserPower where UNo = " & Val(CmbName.Text) & " And ftype = ?" & _
                            " And code =  ? And bran = ? ", Conn)
                adapter.SelectCommand.Parameters.AddWithValue("?", Trim(SelectedNode.Tag))
                adapter.SelectCommand.Parameters.AddWithValue("?", Trim(SelectedNode.Name))
                adapter.SelectCommand.Parameters.AddWithValue("?", If(strBran, ""))
            End If


            dataTable = New DataTable("CustTbl")
            ' Fill opens and closes the connection itself, so no explicit Open is needed. Only the
            ' row count is used.
            adapter.Fill(dataTable)
            If (dataTable.Rows.Count > 0) Then
                Flags = True
            End If
            dataTable.Clear()
            dataTable.Dispose()
            Conn.Close()
            Priv_Found = Flags
        Catch ex As Exception
            Dim trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(trace.ToString, Len(trace.ToString) - trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
