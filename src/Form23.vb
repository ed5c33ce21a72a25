''' <summary>
''' A selector form that switches the application's working location between a control session and
''' the branch nodes of a tree. Load fills TrV1 through p_loadtree01Sql, marks empty group nodes and
''' preselects the node for the current Brn_NO. Selecting a node runs Button2_Click, which reads the
''' node's Wshow row into shared globals (RoomNo, LOC_TYPE, Brn_NO, warehouse and showroom fields).
''' It then shows and hides menu items through MenusHideUnhide, shows one tab of FORMZ and calls
''' GetStokSysVariable and RepValidty. Button1 takes a similar path for the root Wshow record. The
''' globals must be set before those later calls, because they run after the assignments.
''' </summary>
Public Class Form23
    Private Sub Form23_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub Form23_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tree's contents and each node's Name and image index come from p_loadtree01Sql; the
        ' code below relies on image indexes 0 to 5.
        p_loadtree01Sql(TrV1)
        ' Only the first two levels are scanned, so deeper nodes with image index 1 or 2 never get
        ' the empty suffix.
        For Each Nd As TreeNode In TrV1.Nodes
            For Each nd1 As TreeNode In Nd.Nodes
                If nd1.SelectedImageIndex = 1 Or nd1.SelectedImageIndex = 2 Then
                    If nd1.Nodes.Count <= 0 Then
                        nd1.Text = nd1.Text + " -  فارغه   "
                    End If
                End If
            Next
        Next
        TrV1.Refresh()
        ' The search covers root nodes only, because the second argument is False. Keys are "0"
        ' followed by Brn_NO, so Brn_NO "3" looks for a root node named "03". If there is no
        ' match, nothing is selected.
        Dim bb() As TreeNode = TrV1.Nodes.Find(Trim("0" & Brn_NO), False)
        If bb.Length > 0 Then
            TrV1.SelectedNode = bb(0)
            bb(0).ExpandAll()
        End If
        windno(23) = 1
        ' When LANG is 1, EngDes then replaces this title with "Select location".
        If LANG = 0 Then Me.Text = "التبديل بين الفروع" Else Me.Text = "Switch between branches"
        EngDes()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Close()
            FORMZ.Show()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Every open form must be MDIParent1, form30, form33, form34 or this form, compared
        ' without regard to case. The first other form found stops the switch with a warning.
        For i = 0 To My.Application.OpenForms.Count - 1
            If Trim(My.Application.OpenForms(i).Name).ToLower = "MDIParent1".ToLower _
                Or Trim(My.Application.OpenForms(i).Name).ToLower = "form30".ToLower _
                Or Trim(My.Application.OpenForms(i).Name).ToLower = "form33".ToLower _
                Or Trim(My.Application.OpenForms(i).Name).ToLower = "form34".ToLower _
                Or Trim(My.Application.OpenForms(i).Name).ToLower = Trim(Me.Name).ToLower Then
                Continue For
            Else
                MsgBox("توجد نوافذ مازالت مفتوحة لابد من اغلاقها اولا" & vbNewLine & _
                            " There are windows still open that must be closed first ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alaret Message")
                Exit Sub
            End If
        Next
        Dim nb As TreeNode = TrV1.SelectedNode()
        If nb Is Nothing Then
            MsgBox("لابد من اختيار الفرع المطلوب " & vbNewLine & _
                        " You must select the desired branch ", MsgBoxStyle.OkOnly, "رسالة تنبيه..Alert Message")
            Exit Sub
        End If
        ' Nodes with image index 1, 2 or 3 return without any message. Only indexes 0, 4 and 5 get
        ' a matching tab below.
        If nb.SelectedImageIndex = 1 Or nb.SelectedImageIndex = 2 Or nb.SelectedImageIndex = 3 Then Exit Sub
        Dim connection As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection()
        Dim Sqladpter As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter()
        Dim DtTble As New DataTable

        connection = New Data.OleDb.OleDbConnection(SqlProviderStr)
        ' Val turns the node Name into a number, so "012" queries Dnum 12. The root record, where
        ' ftype, bran and code are all '0', is excluded; only GotoCtrlSession uses that record.
        Sqladpter = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Wshow where Dnum = " & Val(nb.Name) & " And Not (ftype = '0' and bran = '0' and code = '0' ) ", connection)
        DtTble = New DataTable("CustTbl")
        Sqladpter.Fill(DtTble)
        ' Cleared before the lookup, so this label stays empty even when the switch is cancelled.
        FORMZ.LblSepPeriodName.Text = ""
        If DtTble.Rows.Count = 0 Then
            MsgBox(" .. سيتم الغاء العملية  ...  لاي مكن تحديد الفرع المطلوب" & vbNewLine & _
                    " .. The operation will be canceled ... for any possible branch can be specified ", MsgBoxStyle.OkOnly, "رسالة تنبيه .. Alert Message")
            DtTble.Clear()
            DtTble.Dispose()
            connection.Close()
            Exit Sub
        End If
        If DtTble.Rows.Count > 0 Then
            ' A row with an empty DNum cancels the switch even though a row was found.
            If Trim(DtTble.Rows(0).Item("DNum").ToString) <> "" Then
                RoomNo = DtTble.Rows(0).Item("DNum")
                LOC_TYPE = nb.SelectedImageIndex
                Brn_NO = DtTble.Rows(0).Item("Bran").ToString
                Brn_name = Get_BranNameFromNo(Trim(Brn_NO))
                ' DATA_PATH is refreshed here because the Lbl1 lookup below reads Wshow.Mdb from
                ' it.
                If Trim(DATA_PATH) <> Trim(Get_CurrDataPath()) Then DATA_PATH = Get_CurrDataPath()
                ' Index 0 leaves the warehouse and showroom globals unchanged.
                If nb.SelectedImageIndex = 0 Then
                ElseIf nb.SelectedImageIndex = 4 Then
                    ' Only one location kind stays set: choosing a warehouse clears the showroom
                    ' pair, and the next branch does the reverse.
                    ShRoom_NO = ""
                    ShRoom_name = ""
                    WrHouse_NO = DtTble.Rows(0).Item("Code").ToString
                    WrHouse_name = DtTble.Rows(0).Item("name").ToString
                ElseIf nb.SelectedImageIndex = 5 Then
                    WrHouse_NO = ""
                    WrHouse_name = ""
                    ShRoom_NO = DtTble.Rows(0).Item("Code").ToString
                    ShRoom_name = DtTble.Rows(0).Item("name").ToString
                End If
                ' Runs after LOC_TYPE and the location globals are set. It uses the same image
                ' index that chooses the tab below.
                MenusHideUnhide(nb.SelectedImageIndex)
                ' All four tabs are hidden first, so exactly one is visible after the index
                ' checks. For any index other than 0, 4 or 5, none is visible.
                FORMZ.TabControl0.Visible = False
                FORMZ.TabControl1.Visible = False
                FORMZ.TabControl2.Visible = False
                FORMZ.TabControl3.Visible = False
                FORMZ.Lbl4.Text = ""
                FORMZ.Lbl2.Text = ""
                FORMZ.LblLocNo.Text = ""
                FORMZ.LblLocName.Text = ""
                FORMZ.Lbl1.Text = GetGeneralString(DATA_PATH & "\Wshow.Mdb", "Wshow", "SELECT * from wshow Where FTYPE = '0' And BRAN = '0' And CODE = '0' ", "Name")
                FORMZ.Lbl2.BackColor = Color.Transparent
                FORMZ.Lbl2.ForeColor = Color.Black
                If nb.SelectedImageIndex = 0 Then
                    FORMZ.TabControl0.Visible = False
                    FORMZ.TabControl1.Visible = True
                    FORMZ.TabControl2.Visible = False
                    FORMZ.TabControl3.Visible = False
                    FORMZ.Lbl2.Text = Brn_name
                    If LANG = 0 Then
                        If LANG = 0 Then FORMZ.Lbl2.Text = "الفترة الحالية - محاسبة"
                    ElseIf LANG = 1 Then
                        FORMZ.Lbl2.Text = "Current period - Accounting"
                    End If
                    FORMZ.LblLocName.Text = Brn_name
                    FORMZ.Lbl4.Text = Brn_name
                    FORMZ.LblLocNo.Text = Brn_NO
                ElseIf nb.SelectedImageIndex = 4 Then
                    FORMZ.TabControl0.Visible = False
                    FORMZ.TabControl1.Visible = False
                    FORMZ.TabControl2.Visible = True
                    FORMZ.TabControl3.Visible = False
                    FORMZ.Lbl4.Text = Brn_name
                    If LANG = 0 Then FORMZ.Lbl2.Text = "الفترة الحالية - مستودعات" Else FORMZ.Lbl2.Text = "Current period - warehouses"
                    FORMZ.LblLocName.Text = WrHouse_name
                    FORMZ.LblLocNo.Text = WrHouse_NO
                ElseIf nb.SelectedImageIndex = 5 Then
                    FORMZ.TabControl0.Visible = False
                    FORMZ.TabControl1.Visible = False
                    FORMZ.TabControl2.Visible = False
                    FORMZ.TabControl3.Visible = True
                    FORMZ.Lbl4.Text = Brn_name
                    If LANG = 0 Then FORMZ.Lbl2.Text = "الفترة الحالية - ورش الصيانة" Else FORMZ.Lbl2.Text = "Current period - maintenance workshops"
                    FORMZ.LblLocName.Text = ShRoom_name
                    FORMZ.LblLocNo.Text = ShRoom_NO
                End If
                ' FORMZ is attached to MDIParent1 and shown maximized, with opacity 0.01, only
                ' when it is not already visible. An open FORMZ keeps its window state.
                If FORMZ.Visible = False Then
                    FORMZ.MdiParent = MDIParent1
                    FORMZ.WindowState = FormWindowState.Maximized
                    FORMZ.Opacity = 0.01
                    FORMZ.Show()
                End If
            Else
                MsgBox(" .. سيتم الغاء العملية  ...  لا مكن تحديد رقم الغرفة" & vbNewLine & _
                            " The operation will be canceled ... No room number can be specified ", MsgBoxStyle.OkOnly, "رسالة تنبيه .. Alert Message")
                DtTble.Clear()
                DtTble.Dispose()
                connection.Close()
                Exit Sub
            End If
        End If
        DtTble.Clear()
        DtTble.Dispose()
        connection.Close()
        ' These calls come after every global has been assigned, so they see the newly chosen
        ' location.
        GetStokSysVariable()
        RepValidty()
        Close()
    End Sub

    Private Sub TrV1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TrV1.NodeMouseDoubleClick
        ' The double-click reuses the whole select path; its TreeNodeMouseClickEventArgs passes as
        ' EventArgs.
        Button2_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Collects every menu item, then sets visibility from the DesDeskTop row whose MnuName equals
    ''' the item's Name. HCase chooses the column: -1 CtrlCase, 0 AccCase, 4 WarehCase, 5 ShowrCase.
    ''' Any other HCase, and any item without a row, leaves visibility as it was.
    ''' </summary>
    Public Sub MenusHideUnhide(ByVal HCase As Integer)
        Try
            Dim listOfMenu As List(Of ToolStripItem) = New List(Of ToolStripItem)()
            For Each current As ToolStripItem In MDIParent1.MenuStrip01.Items
                GetMenues(current, listOfMenu)
            Next
            Dim connection As New Data.OleDb.OleDbConnection
            Dim Sqladpter As New Data.OleDb.OleDbDataAdapter
            Dim DtTble As New DataTable
            connection = New OleDb.OleDbConnection(SqlProviderStr)
            Sqladpter = New OleDb.OleDbDataAdapter("SELECT * FROM DesDeskTop ", connection)
            DtTble = New DataTable("CustTbl")
            Sqladpter.Fill(DtTble)
            If DtTble.Rows.Count > 0 Then
                For i = 0 To DtTble.Rows.Count - 1
                    For Each TSI As ToolStripItem In listOfMenu
                        If TSI.Name = DtTble.Rows(i).Item("MnuName").ToString Then
                            Select Case HCase
                                Case -1
                                    ' The column value is converted to Boolean. If the conversion
                                    ' fails, the Catch stops the loop and the remaining items keep
                                    ' their state.
                                    TSI.Visible = DtTble.Rows(i).Item("CtrlCase")
                                Case 0
                                    TSI.Visible = DtTble.Rows(i).Item("AccCase")
                                Case 4
                                    TSI.Visible = DtTble.Rows(i).Item("WarehCase")
                                Case 5
                                    TSI.Visible = DtTble.Rows(i).Item("ShowrCase")
                            End Select
                            ' Only the first item with a matching name is changed; later items
                            ' sharing that name are skipped.
                            Exit For
                        End If
                    Next
                Next
            End If
            DtTble.Clear()
            Sqladpter.Dispose()
            connection.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Walks the menu depth-first, adding each item before its children. Only ToolStripMenuItem
    ''' entries are descended into, but separators and other items are added too.
    ''' </summary>
    Sub GetMenues(ByVal Current As ToolStripItem, ByRef menues As List(Of ToolStripItem))
        Try
            menues.Add(Current)
            If TypeOf Current Is ToolStripMenuItem Then
                For Each tsi As ToolStripItem In CType(Current, ToolStripMenuItem).DropDownItems
                    GetMenues(tsi, menues)
                Next
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            GotoCtrlSession(0)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Loads the root Wshow record into RoomNo; if that record is missing, RoomNo keeps its
    ''' previous value. Then it applies the CtrlCase menu set and shows TabControl0.
    ''' </summary>
    Public Sub GotoCtrlSession(ByVal TCase As Byte)
        Dim connection2 As Data.OleDb.OleDbConnection = New Data.OleDb.OleDbConnection()
        Dim Sqladpter2 As Data.OleDb.OleDbDataAdapter = New Data.OleDb.OleDbDataAdapter()
        Dim DtTble2 As New DataTable
        connection2 = New Data.OleDb.OleDbConnection(SqlProviderStr)
        Sqladpter2 = New System.Data.OleDb.OleDbDataAdapter("SELECT * FROM Wshow where ftype = '0' and bran = '0' and code = '0' ", connection2)
        DtTble2 = New DataTable("CustTbl")
        Sqladpter2.Fill(DtTble2)
        If DtTble2.Rows.Count > 0 Then
            RoomNo = DtTble2.Rows(0).Item("DNum")
        End If
        DtTble2.Clear()
        Sqladpter2.Dispose()
        connection2.Close()
        MenusHideUnhide(-1)
        FORMZ.TabControl0.Visible = True
        FORMZ.TabControl1.Visible = False
        FORMZ.TabControl2.Visible = False
        FORMZ.TabControl3.Visible = False
        FORMZ.Lbl2.Text = ""
        If LANG = 0 Then
            FORMZ.Lbl2.Text = "التحكم"
        ElseIf LANG = 1 Then
            FORMZ.Lbl2.Text = " Control "
        End If
        FORMZ.LblLocName.Text = ""
        FORMZ.LblLocNo.Text = ""
        ' Stored as the string "-1", unlike the Select path, which stores the node's image index.
        LOC_TYPE = "-1"
        If FORMZ.Visible = False Then
            ' An empty tree only triggers the setup warning; FORMZ is still shown afterwards.
            If TrV1.Nodes.Count <= 0 Then
                MsgBox("برجاء استكمال التاسيس باختيار قائمة تاسيس ثم تاسيس المؤسسة ثم الفروع من بعد ذلك " & vbNewLine & _
                        " Please complete the foundation by selecting the list of founding and then the establishment of the institution and then branches after that ", MsgBoxStyle.Critical, "رساله تنبيه..Alert Message")
            End If
            FORMZ.MdiParent = MDIParent1
            FORMZ.WindowState = FormWindowState.Maximized
            FORMZ.Opacity = 0.01
            FORMZ.Show()
        End If
        RepValidty()
        ' TCase 0 closes this form; any other value leaves it open.
        If TCase = 0 Then Close()
    End Sub
    ''' <summary>
    ''' For LANG 1, sets every control that FindAllChildren returns to left-to-right. It then
    ''' applies English captions and moves Button2 and Button3 to fixed Left positions.
    ''' </summary>
    Private Sub EngDes()
        If LANG = 1 Then
            Dim LSTT As New List(Of Control)
            LSTT.Clear()
            Dim frm As Form = Me
            LSTT = FindAllChildren(frm)
            For i = 0 To LSTT.Count - 1
                LSTT(i).RightToLeft = Windows.Forms.RightToLeft.No
            Next
            Me.Text = "Select location"
            Me.GBR1.Text = "Select location"
            Me.Button1.Text = "Control"
            Me.Button3.Left = 255
            Me.Button3.Text = "Cancel"
            Me.Button2.Left = 153
            Me.Button2.Text = "Select"
        End If
    End Sub

    Private Sub TrV1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrV1.AfterSelect
    End Sub
End Class
