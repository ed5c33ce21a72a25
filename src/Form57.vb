' Lists separated periods in a tree and turns the user's choice into the shared location state
' that FORMZ then shows. Loading happens in a fixed order: p_loadtree_001 adds one root per branch
' from Wshow, AddPers hangs periods from SepPerds under those roots by key, and AddCenters adds
' location nodes under each period whose folder exists. Each node's image index marks its kind: 3
' branch, 6 period, 0 accounting, 1 and 2 groups, 4 warehouse, 5 showroom. Button2_Click acts on
' that index, fills DATA_PATH, Brn_NO, LOC_TYPE and the warehouse or showroom globals, sets up
' FORMZ, and closes this form.
Imports System.IO

Public Class Form57

    ''' <summary>
    ''' Runs on every close, from Cancel and also after a successful selection in Button2_Click, so
    ''' HomePageShow is called either way.
    ''' </summary>
    Private Sub Form23_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        HomePageShow()

    End Sub


    Private Sub Form23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtOriDataPath.Text = ""

        ' The base data folder read from Path.Mdb; Button2_Click builds its SepPerds.mdb paths
        ' from this text box, while AddCenters uses Get_CurrDataPath() instead.
        TxtOriDataPath.Text = GetGeneralString(ProgFolder_PATH & "\Path.Mdb", "Path", "Select DataPath From Path", "dataPath")

        ' Order matters: AddPers looks up the roots by the "0"&BRAN keys made here, and AddCenters
        ' walks the period nodes that AddPers adds, so out of order the parents would not be
        ' found.
        p_loadtree_001(TrV1)
        AddPers()
        AddCenters()
        Dim node As TreeNode
        ' Walks exactly three levels (branch, period, period child) and appends an "empty" label
        ' to the warehouse and showroom group nodes (image 1 or 2) that received no location
        ' children.
        For Each node In TrV1.Nodes
            Dim newnode As TreeNode
            For Each newnode In node.Nodes
                Dim nodetwo As TreeNode
                For Each nodetwo In newnode.Nodes
                    If nodetwo.SelectedImageIndex = 1 Or nodetwo.SelectedImageIndex = 2 Then
                        If nodetwo.Nodes.Count <= 0 Then
                            nodetwo.Text = nodetwo.Text & " -  فارغه   "
                        End If
                    End If
                Next
            Next
        Next

        windno(57) = 1

        ' كود اللغه 
        If LANG = 0 Then
            Me.Text = "الفتـــــرات المفصـــــــولة"
        Else
            Me.Text = "Separated periods"

        End If
        EngDes()
    End Sub
    ''' <summary>
    ''' Adds one root per branch row of Wshow (ftype '0'), skipping the row whose ftype, BRAN and
    ''' CODE are all '0'. Each root's key is "0" followed by BRAN, which AddPers searches for. Tag
    ''' keeps Dnum, and image 3 makes Button2_Click ignore the node.
    ''' </summary>
    Sub p_loadtree_001(trev As TreeView)
        Dim ConnectionODB As New ADODB.Connection
        Try
            ' Nodde starts with indices 0 to 10 and is enlarged when a further branch row
            ' arrives.
            Dim Nodde(10) As TreeNode
            Dim nd As New TreeNode
            Dim n As Integer = 0
            Dim Recordset As New ADODB.Recordset
            ConnectionODB.Open(SqlProviderStr)

            With Recordset
                .Open("SELECT * FROM Wshow Where ftype = '0'  And Not(ftype = '0' And BRAN = '0' and CODE = '0')  ", ConnectionODB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


                ' An empty result leaves the tree without roots, so AddPers and AddCenters then
                ' add nothing.
                If .BOF And .EOF Then

                Else

                    .MoveFirst()
                    Dim Trv_Indx As Integer = 0

                    While Not .EOF
                        ' This test and the next repeat the query's WHERE clause, so every
                        ' returned row reaches the Else branch.
                        If .Fields("ftype").Value = "0" Then

                            If .Fields("ftype").Value = "0" And .Fields("bran").Value = "0" And .Fields("code").Value = "0" Then

                            Else

                                If Trv_Indx > UBound(Nodde) Then ReDim Preserve Nodde(Trv_Indx)
                                Nodde(Trv_Indx) = New TreeNode(.Fields("code").Value.ToString)
                                ' The key is "0" plus BRAN, so BRAN "3" gives key "03".
                                Nodde(Trv_Indx).Name = "0" & .Fields("Bran").Value.ToString
                                Nodde(Trv_Indx).Tag = .Fields("Dnum").Value.ToString
                                Nodde(Trv_Indx).Text = .Fields("name").Value.ToString
                                Nodde(Trv_Indx).ImageIndex = 3
                                Nodde(Trv_Indx).SelectedImageIndex = 3
                                trev.Nodes.Add(Nodde(Trv_Indx))

                                Trv_Indx = Trv_Indx + 1
                            End If
                        End If

                        .MoveNext()
                    End While

                End If

                .Close()
            End With

            ConnectionODB.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            ' The connection is closed only if it is open, since the failure may come before or
            ' after Open.
            If ConnectionODB.State <> ADODB.ObjectStateEnum.adStateClosed Then ConnectionODB.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Hangs each SepPerds row under its branch root, found anywhere in the tree by key
    ''' "0"&amp;BrnNo; the period node gets key Dnum, text SepTitle and image 6. If a BrnNo has no
    ''' matching root, Find returns an empty array, newP(0) throws, and the handler logs it and
    ''' skips the remaining periods.
    ''' </summary>
    Private Sub AddPers()
        Try
            Dim ConnectionODB As New ADODB.Connection
            Dim Recordset As New ADODB.Recordset

            ConnectionODB.Open(SqlProviderStr)
            With Recordset
                .Open("SELECT * FROM SepPerds ", ConnectionODB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

                If .BOF And .EOF Then

                Else

                    .MoveFirst()
                    Dim Trv_Indx As Integer = 0

                    While Not .EOF

                        Dim newP() As TreeNode = TrV1.Nodes.Find("0" & .Fields("BrnNo").Value.ToString, True)

                        newP(0).Nodes.Add(.Fields("Dnum").Value.ToString, .Fields("SepTitle").Value.ToString, 6, 6)

                        .MoveNext()
                    End While

                End If

            End With

            ConnectionODB.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub
    ''' <summary>
    ''' For each second-level (period) node, builds the folder as DirPath\DirName from SepPerds.MDB.
    ''' Only when that folder exists does it load the Wshow rows whose Bran equals the period's
    ''' BrnNo. It makes three passes over the same rows. The first adds the accounting node and the
    ''' two group nodes keyed "4"&amp;folder and "5"&amp;folder, so the ftype 4 and 5 passes can
    ''' find their parent by key.
    ''' </summary>
    Private Sub AddCenters()
        Try
            '- - - - - - - - - - - - - - - - - - - -  
            Dim ConnectionODB As New OleDb.OleDbConnection
            Dim DataAdapter As New OleDb.OleDbDataAdapter
            Dim DataTable As New DataTable
            Dim Dirpath As String = ""

            For Each sBRAN_NODE As TreeNode In TrV1.Nodes
                For Each sDNum_NODE As TreeNode In sBRAN_NODE.Nodes
                    ' The period key (its Dnum) is concatenated unquoted into the query; DirPath
                    ' "C:\Data" with DirName "P1" gives the folder "C:\Data\P1".
                    Dirpath = GetGeneralString(Get_CurrDataPath() & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where DNum = " & sDNum_NODE.Name & " ", "DirPath")
                    Dirpath = Dirpath & "\" & GetGeneralString(Get_CurrDataPath() & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where DNum = " & sDNum_NODE.Name & " ", "DirName")

                    ' A period whose folder is missing keeps no children; the empty-group marking
                    ' in Form23_Load does not reach it, because it only tests group nodes.
                    If IO.Directory.Exists(Dirpath) Then

                        ' A new connection and adapter are made per period; Fill opens the closed
                        ' connection itself and closes it again afterwards.
                        ConnectionODB = New OleDb.OleDbConnection(SqlProviderStr)
                        DataAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Wshow Where Bran = ? And Not (ftype = '0' And BRAN = '0' and CODE = '0')  ", ConnectionODB)
                        ' OleDb binds "?" placeholders by position, so the name "@Bran" does not
                        ' matter; the value is the period's BrnNo as text.
                        DataAdapter.SelectCommand.Parameters.AddWithValue("@Bran", Convert.ToString(GetGeneralString(Get_CurrDataPath() & "\SepPerds.Mdb", "SepPerds", "SELECT * FROM SepPerds where Dnum = " & Val(sDNum_NODE.Name) & " ", "BrnNo")))

                        DataTable = New DataTable("CustTbl")
                        DataAdapter.Fill(DataTable)
                        If DataTable.Rows.Count = 0 Then

                        Else
                            For Trv_Indx = 0 To DataTable.Rows.Count - 1
                                ' Rows with a blank ftype are passed over in all three passes.
                                If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "" Then
                                Else
                                    If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "0" Then

                                        ' The accounting node's key comes from GetNumchromBran:
                                        ' the Dnum of the first Wshow row with this Bran, or 0
                                        ' when none exists.
                                        sDNum_NODE.Nodes.Add(GetNumchromBran(Trim(DataTable.Rows(Trv_Indx).Item("Bran").ToString)), "  محاسبة : " & Trim(DataTable.Rows(Trv_Indx).Item("Name").ToString), 0, 0)

                                        ' If several ftype '0' rows match the Bran, each adds
                                        ' another pair of groups with the same keys, and Find in
                                        ' the later passes picks the first of them.
                                        sDNum_NODE.Nodes.Add("4" & Trim(Dirpath), " مستودعات ", 1, 1)
                                        sDNum_NODE.Nodes.Add("5" & Trim(Dirpath), " معارض ", 2, 2)

                                    End If
                                End If
                            Next Trv_Indx

                            For Trv_Indx = 0 To DataTable.Rows.Count - 1
                                If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "" Then
                                Else
                                    If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "4" Then
                                        ' Find searches only this period's subtree. If no
                                        ' warehouse group was added, newP(0) throws, and the
                                        ' handler ends the whole method, so the later periods get
                                        ' no nodes.
                                        Dim newP() As TreeNode = sDNum_NODE.Nodes.Find("4" & Trim(Dirpath), True)

                                        newP(0).Nodes.Add(Trim(DataTable.Rows(Trv_Indx).Item("Code").ToString), Trim(DataTable.Rows(Trv_Indx).Item("Name").ToString), 4, 4)
                                    End If
                                End If
                            Next Trv_Indx


                            For Trv_Indx = 0 To DataTable.Rows.Count - 1
                                If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "" Then
                                Else
                                    If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "5" Then
                                        Dim newP() As TreeNode = sDNum_NODE.Nodes.Find("5" & Trim(Dirpath), True)

                                        newP(0).Nodes.Add(Trim(DataTable.Rows(Trv_Indx).Item("Code").ToString), Trim(DataTable.Rows(Trv_Indx).Item("Name").ToString), 5, 5)
                                    End If
                                End If
                            Next Trv_Indx

                        End If

                        DataTable.Clear()
                        DataAdapter.Dispose()
                    End If
                Next
            Next

            ConnectionODB.Close()
            '-----------------------------------------------------------


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub
    ''' <summary>
    ''' Uses the same folder and Wshow lookups as AddCenters, but adds the ftype '0', '1' and '2'
    ''' rows directly under the period node in a single pass. They get images 0, 1 and 2 and all
    ''' share the folder path as key; no group nodes or ftype 4/5 children are made.
    ''' </summary>
    Private Sub AddCenters01()
        Try
            '- - - - - - - - - - - - - - - - - - - -  
            Dim ConnectionODB As New OleDb.OleDbConnection
            Dim DataAdapter As New OleDb.OleDbDataAdapter
            Dim DataTable As New DataTable
            Dim Dirpath As String = ""

            For Each sBRAN_NODE As TreeNode In TrV1.Nodes
                For Each sDNum_NODE As TreeNode In sBRAN_NODE.Nodes
                    Dirpath = GetGeneralString(Get_CurrDataPath() & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where Dnum = " & sDNum_NODE.Name & " ", "DirPath")
                    Dirpath = Dirpath & "\" & GetGeneralString(Get_CurrDataPath() & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where Dnum = " & sDNum_NODE.Name & " ", "DirName")

                    If IO.Directory.Exists(Dirpath) Then

                        ConnectionODB = New OleDb.OleDbConnection(SqlProviderStr)
                        DataAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Wshow Where Bran = ? And Not (ftype = '0' And BRAN = '0' and CODE = '0')  ", ConnectionODB)
                        DataAdapter.SelectCommand.Parameters.AddWithValue("@Bran", Convert.ToString(GetGeneralString(Get_CurrDataPath() & "\SepPerds.Mdb", "SepPerds", "SELECT * FROM SepPerds where Dnum = " & Val(sDNum_NODE.Name) & " ", "BrnNo")))

                        DataTable = New DataTable("CustTbl")
                        DataAdapter.Fill(DataTable)
                        If DataTable.Rows.Count = 0 Then

                        Else
                            For Trv_Indx = 0 To DataTable.Rows.Count - 1
                                If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "" Then
                                Else
                                    If Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "0" Then

                                        sDNum_NODE.Nodes.Add(Dirpath, "محاسبة:" & Trim(DataTable.Rows(Trv_Indx).Item("name").ToString), 0, 0)

                                    ElseIf Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "1" Then
                                        sDNum_NODE.Nodes.Add(Dirpath, "مستودع:" & Trim(DataTable.Rows(Trv_Indx).Item("name").ToString), 1, 1)
                                    ElseIf Trim(DataTable.Rows(Trv_Indx).Item("ftype").ToString) = "2" Then
                                        sDNum_NODE.Nodes.Add(Dirpath, "معــرض:" & Trim(DataTable.Rows(Trv_Indx).Item("name").ToString), 2, 2)
                                    End If
                                End If
                            Next Trv_Indx
                        End If

                        DataTable.Clear()
                        DataAdapter.Dispose()
                    End If
                Next
            Next

            ConnectionODB.Close()
            '-----------------------------------------------------------


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' For each period whose folder exists, adds branch nodes through p_loadtree57 and shows the
    ''' folder path in a message box. There is no handler here, so exceptions from p_loadtree57
    ''' reach the caller.
    ''' </summary>
    Private Sub Test()
        Dim Dirpath As String
        For Each Bran As TreeNode In TrV1.Nodes
            For Each Dr As TreeNode In Bran.Nodes
                Dirpath = GetGeneralString(Get_CurrDataPath() & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where Dnum = " & Dr.Name & " ", "DirPath")
                Dirpath = Dirpath & "\" & GetGeneralString(Get_CurrDataPath() & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where Dnum = " & Dr.Name & " ", "DirName")

                If IO.Directory.Exists(Dirpath) Then
                    p_loadtree57(Dr, Dirpath)
                    MsgBox(Dirpath)
                End If
            Next

        Next
    End Sub
    ''' <summary>
    ''' Under the given node, adds for every branch row of Wshow (same filter as p_loadtree_001) an
    ''' accounting node keyed by GetNumchromBran, plus warehouse and showroom groups keyed
    ''' "4"&amp;BRAN and "5"&amp;BRAN. It has no Try, so database failures propagate to the caller.
    ''' </summary>
    Sub p_loadtree57(T_Trv As TreeNode, WshowPath As String)
        ''Show Bran after Alt D
        Dim Nodde(10) As TreeNode
        Dim nd As New TreeNode
        Dim n As Integer = 0
        Dim ConnectionODB As New ADODB.Connection
        Dim Recordset As New ADODB.Recordset
        ConnectionODB.Open(SqlProviderStr)
        With Recordset
            .Open("SELECT * FROM Wshow Where ftype = '0' And Not (ftype = '0' And BRAN = '0' and CODE = '0')  ", ConnectionODB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            If .BOF And .EOF Then
            Else
                .MoveFirst()
                Dim Trv_Indx As Integer = 0
                While Not .EOF

                    If .Fields("ftype").Value = "0" Then

                        If .Fields("ftype").Value = "0" And .Fields("bran").Value = "0" And .Fields("code").Value = "0" Then

                        Else
                            If Trv_Indx <= UBound(Nodde) AndAlso Nodde(Trv_Indx) IsNot Nothing Then T_Trv.Nodes.Add(Nodde(Trv_Indx))

                            T_Trv.Nodes.Add(GetNumchromBran(.Fields("Bran").Value.ToString), "  محاسبة : " & .Fields("name").Value.ToString, 0, 0)

                            T_Trv.Nodes.Add("4" & .Fields("Bran").Value.ToString, " مستودعات ", 1, 1)
                            T_Trv.Nodes.Add("5" & .Fields("Bran").Value.ToString, " معارض ", 2, 2)
                            Trv_Indx = Trv_Indx + 1
                        End If
                    End If
                    .MoveNext()
                End While
            End If
            .Close()
        End With
        ConnectionODB.Close()

    End Sub


    ''' <summary>
    ''' Closing fires FormClosed, which calls HomePageShow.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Returns the Dnum of the first Wshow row whose bran equals CBran; single quotes are doubled
    ''' so a value like O'X stays inside the literal. With no match it returns 0, and after a logged
    ''' error it returns Nothing. The result is typed Object because no As clause is given.
    ''' </summary>
    Private Function GetNumchromBran(CBran As String)

        Dim Dnum As Integer
        Try
            Dim ConnectionODB As New ADODB.Connection
            Dim Recordset As New ADODB.Recordset

            ConnectionODB.Open(SqlProviderStr)
            With Recordset
                .Open("SELECT * FROM Wshow Where bran = '" & Replace(CBran, "'", "''") & "' ", ConnectionODB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If .BOF And .EOF Then
                Else
                    Dnum = .Fields("Dnum").Value
                End If
                .Close()
            End With
            ConnectionODB.Close()
            Return Dnum
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Reuses Button2_Click, which reads TrV1.SelectedNode rather than the clicked node in e.
    ''' </summary>
    Private Sub TrV1_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles TrV1.NodeMouseDoubleClick
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Acts only on accounting (0), warehouse (4) and showroom (5) nodes. It points DATA_PATH at
    ''' the period's folder, reads Brn_NO from SepPerds, stores the image index in LOC_TYPE, and
    ''' fills the FORMZ labels. It then shows the matching tab, displays FORMZ if it is hidden, and
    ''' closes this form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SelectedNode As TreeNode = TrV1.SelectedNode
        Dim SepPerd_DirName As String
        Dim SepPerd_Dnum As String = ""

        If SelectedNode Is Nothing Then
            MsgBox("لابد من اختيار الفرع المطلوب " & vbNewLine & "The required branch must be selected", , "رسالة تنبيه..Alert Message")
            Exit Sub
        Else
            ' Choosing a branch, period or group node returns without any message.
            If SelectedNode.SelectedImageIndex = 3 Or SelectedNode.SelectedImageIndex = 6 Or SelectedNode.SelectedImageIndex = 1 Or SelectedNode.SelectedImageIndex = 2 Then 'ايقونه المحاسبة أو الفترة المفصولة
                Exit Sub
            End If
            If SelectedNode.SelectedImageIndex = 0 Then
                ' For an accounting node the parent is the period node keyed by Dnum. DATA_PATH
                ' becomes DirPath & "\" & Dirname, the same folder AddCenters found, but read from
                ' the SepPerds.MDB under TxtOriDataPath.
                DATA_PATH = GetGeneralString(Trim(TxtOriDataPath.Text) & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where Dnum = " & SelectedNode.Parent.Name & " ", "DirPath") & "\" & GetGeneralString(Trim(TxtOriDataPath.Text) & "\SepPerds.MDB", "SepPerds", "Select * from SepPerds Where Dnum = " & SelectedNode.Parent.Name & " ", "Dirname")
            ElseIf (SelectedNode.SelectedImageIndex = 4) Or (SelectedNode.SelectedImageIndex = 5) Then
                ' For warehouse and showroom nodes the parent is a group keyed "4" or "5" plus the
                ' folder, and Mid from position 2 drops that prefix: "4C:\Data\P1" becomes
                ' "C:\Data\P1".
                DATA_PATH = Mid(Trim(SelectedNode.Parent.Name), 2, Len(Trim(SelectedNode.Parent.Name)))
            End If
            If SelectedNode.SelectedImageIndex = 0 Then
                SepPerd_Dnum = Trim(SelectedNode.Parent.Name)
                SepPerd_DirName = GetGeneralString(Trim(TxtOriDataPath.Text) & "\SepPerds.mdb", "SepPerds", " Select DirName From SepPerds Where Dnum = " & Trim(SelectedNode.Parent.Name) & " ", "DirName")
                Brn_NO = GetGeneralString(Trim(TxtOriDataPath.Text) & "\SepPerds.mdb", "SepPerds", " Select BrnNo From SepPerds Where Dnum = " & Trim(SelectedNode.Parent.Name) & " ", "BrnNo")
            ElseIf SelectedNode.SelectedImageIndex = 4 Or SelectedNode.SelectedImageIndex = 5 Then
                ' Cuts from the last backslash and then drops it: "4C:\Data\P1" gives "\P1" and
                ' then "P1".
                SepPerd_DirName = Trim(SelectedNode.Parent.Name).Substring(Trim(SelectedNode.Parent.Name).LastIndexOf("\"))
                SepPerd_DirName = Mid(Trim(SepPerd_DirName), 2, Len(SepPerd_DirName))
                ' The branch is found by the period's Dnum, the key of the group node's parent.
                SepPerd_Dnum = Trim(SelectedNode.Parent.Parent.Name)
                Brn_NO = GetGeneralString(Trim(TxtOriDataPath.Text) & "\SepPerds.mdb", "SepPerds", " Select BrnNo From SepPerds Where Dnum = " & SepPerd_Dnum & " ", "BrnNo")

            End If
            ' For the nodes that reach this point, LOC_TYPE gets 0, 4 or 5, the same values
            ' MenusHideUnhide accepts for HCase.
            LOC_TYPE = SelectedNode.SelectedImageIndex
            FORMZ.LblSepPeriodName.Text = ""
            FORMZ.Lbl4.Text = ""
            FORMZ.Lbl2.Text = ""
            FORMZ.LblLocNo.Text = ""
            FORMZ.LblLocName.Text = ""

            FORMZ.LblSepPeriodName.Text = GetGeneralString(Trim(TxtOriDataPath.Text) & "\SepPerds.mdb", "SepPerds", " Select SepTitle From SepPerds Where Dnum = " & SepPerd_Dnum & "  ", "SepTitle")

            ' Both labels are read from Wshow.mdb in the selected period's folder. Lbl1 takes the
            ' row whose ftype, BRAN and CODE are all '0'; Lbl4 takes the branch row whose BRAN and
            ' CODE both equal Brn_NO.
            FORMZ.Lbl1.Text = GetGeneralString(DATA_PATH & "\Wshow.mdb", "Wshow", " Select * From Wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0' ", "Name")
            FORMZ.Lbl4.Text = GetGeneralString(DATA_PATH & "\Wshow.mdb", "Wshow", " Select * From Wshow Where Ftype = '0' And BRAN = '" & Replace(Trim(Brn_NO), "'", "''") & "' And Code = '" & Replace(Trim(Brn_NO), "'", "''") & "' And Not (FTYPE = '0' And BRAN = '0' And CODE = '0') ", "Name")

            FORMZ.Lbl2.BackColor = Drawing.Color.LightPink
            FORMZ.Lbl2.ForeColor = Drawing.Color.White
            ' All four tabs are hidden and the location globals cleared so nothing from a previous
            ' choice remains; below, only one tab is shown again, and TabControl0 is not among
            ' them.
            FORMZ.TabControl0.Visible = False
            FORMZ.TabControl1.Visible = False
            FORMZ.TabControl2.Visible = False
            FORMZ.TabControl3.Visible = False
            ShRoom_NO = ""
            ShRoom_name = ""
            WrHouse_NO = ""
            WrHouse_name = ""

            If SelectedNode.SelectedImageIndex = 0 Then
                FORMZ.TabControl1.Visible = True
                ' With a LANG other than 0 or 1 this label stays empty from the clearing above;
                ' for warehouses and showrooms, any non-zero LANG gets English.
                If LANG = 0 Then
                    FORMZ.Lbl2.Text = "الفترة المفصولة - محاسبة"
                ElseIf LANG = 1 Then
                    FORMZ.Lbl2.Text = "Separated Period - Accounting"
                End If
                FORMZ.LblLocName.Text = FORMZ.Lbl4.Text
                FORMZ.LblLocNo.Text = Brn_NO
            ElseIf SelectedNode.SelectedImageIndex = 4 Then
                FORMZ.TabControl2.Visible = True
                If LANG = 0 Then
                    FORMZ.Lbl2.Text = "الفترة المفصولة - مستودعات"
                Else
                    FORMZ.Lbl2.Text = "Separated Period - Warehouses"
                End If
                ' The warehouse number is the node key, which AddCenters set from the Wshow Code
                ' column; showrooms below follow the same rule.
                WrHouse_NO = Trim(SelectedNode.Name)
                WrHouse_name = Trim(SelectedNode.Text)

                FORMZ.LblLocName.Text = WrHouse_name
                FORMZ.LblLocNo.Text = WrHouse_NO
            ElseIf SelectedNode.SelectedImageIndex = 5 Then
                FORMZ.TabControl3.Visible = True
                If LANG = 0 Then
                    FORMZ.Lbl2.Text = "الفترة المفصولة - ورش الصيانة"
                Else
                    FORMZ.Lbl2.Text = "Separated Period - Maintenance"
                End If
                ShRoom_NO = Trim(SelectedNode.Name)
                ShRoom_name = Trim(SelectedNode.Text)

                FORMZ.LblLocName.Text = ShRoom_name
                FORMZ.LblLocNo.Text = ShRoom_NO
            End If
            ' A FORMZ that is already visible is only updated in place; a hidden one becomes a
            ' maximized MDI child, shown at 0.01 opacity.
            If FORMZ.Visible = False Then
                FORMZ.MdiParent = MDIParent1
                FORMZ.WindowState = FormWindowState.Maximized
                FORMZ.Opacity = 0.01
                FORMZ.Show()
            End If

            ' Closing here also fires FormClosed, so HomePageShow runs after a successful
            ' selection as well.
            Me.Close()

        End If
    End Sub
    ''' <summary>
    ''' Flattens MenuStrip01, including nested dropdown items, then reads DesDeskTop. For each row,
    ''' the first menu item named MnuName takes its Visible value from the column picked by HCase:
    ''' -1 CtrlCase, 0 AccCase, 4 WarehCase, 5 ShowrCase. Other HCase values, and items without a
    ''' row, keep their visibility.
    ''' </summary>
    Sub MenusHideUnhide(HCase As Integer)

        Try
            Dim _menuesList As New List(Of ToolStripItem)()
            For Each _menu As ToolStripItem In MDIParent1.MenuStrip01.Items
                GetMenues(_menu, _menuesList)
            Next

            Dim ConnectionODB As New OleDb.OleDbConnection
            Dim DataAdapter As New OleDb.OleDbDataAdapter
            Dim DataTable As New DataTable
            ConnectionODB = New OleDb.OleDbConnection(SqlProviderStr)
            DataAdapter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop ", ConnectionODB)
            DataTable = New DataTable("CustTbl")
            DataAdapter.Fill(DataTable)
            If DataTable.Rows.Count <= 0 Then

            Else
                For Trv_Indx = 0 To DataTable.Rows.Count - 1

                    For Each current As ToolStripItem In _menuesList
                        Select Case current.Name
                            ' A Select Case with one Case works as an equality test on the name;
                            ' Exit For stops at the first match, so a later item with the same
                            ' name is left unchanged.
                            Case DataTable.Rows(Trv_Indx).Item("MnuName").ToString

                                Select Case HCase
                                    Case -1
                                        ' The column value is converted implicitly to Boolean; a
                                        ' null throws, and the handler then skips the remaining
                                        ' rows.
                                        current.Visible = DataTable.Rows(Trv_Indx).Item("CtrlCase")
                                    Case 0
                                        current.Visible = DataTable.Rows(Trv_Indx).Item("AccCase")
                                    Case 4
                                        current.Visible = DataTable.Rows(Trv_Indx).Item("WarehCase")
                                    Case 5
                                        current.Visible = DataTable.Rows(Trv_Indx).Item("ShowrCase")
                                End Select
                                Exit For
                        End Select
                    Next

                Next Trv_Indx
            End If

            DataTable.Clear()
            DataAdapter.Dispose()
            ConnectionODB.Close()
            '-----------------------------------------------------------


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub
    ''' <summary>
    ''' Depth-first and pre-order: each item is added before its dropdown children. Only
    ''' ToolStripMenuItem entries are expanded; other items, such as separators, are added but not
    ''' descended into.
    ''' </summary>
    Sub GetMenues(Current As ToolStripItem, ByRef menues As List(Of ToolStripItem))
        Try
            menues.Add(Current)
            'if its a menu item you need to access it's children, you might need some exception handling
            If TypeOf Current Is ToolStripMenuItem Then
                For Each _innerMenu As ToolStripItem In DirectCast(Current, ToolStripMenuItem).DropDownItems
                    GetMenues(_innerMenu, menues)
                Next
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub TrV1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TrV1.AfterSelect

        Try
            ' Puts the selected node's key in the title bar, for example the Dnum of a period or
            ' "4" plus the folder for a warehouse group, replacing the title set at load; a
            ' missing selection is caught and logged.
            Me.Text = TrV1.SelectedNode.Name
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err().Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name().ToString), "", Err().Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try


    End Sub
    ''' <summary>
    ''' Runs only for LANG = 1. It sets each control returned by FindAllChildren to left-to-right,
    ''' replaces the titles and button captions, and moves the two buttons.
    ''' </summary>
    Private Sub EngDes()

        If LANG = 1 Then

            Dim p1 As New List(Of Control)  ' the list of control 
            p1.Clear()
            p1 = FindAllChildren(Me)
            For cnt = 0 To p1.Count - 1

                p1(cnt).RightToLeft = Windows.Forms.RightToLeft.No
            Next

            Me.Text = "Select location"
            Me.GBR1.Text = "Select location"
            Me.Button1.Text = "Control"
            ' Cancel at 257 and Select at 154 put Select to the left of Cancel.
            Me.Button3.Left = 257

            Me.Button3.Text = "Cancel"
            Me.Button2.Left = 154

            Me.Button2.Text = "Select"

        End If

    End Sub
End Class
