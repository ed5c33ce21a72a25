Imports System.Data.OleDb
Partial Module Module1

    ''' <summary>
    ''' The deepest DLevel of a tree table (item groups, archives).
    ''' </summary>
    Public Function Get_MaxLevel(ByVal TFile As String, ByVal TTbl As String) As Integer
        Dim Tb As DataTable = GQueryTable("SELECT MAX(DLevel) AS MaxLvl FROM " & Trim(TTbl))
        If Tb.Rows.Count > 0 Then Return CInt(Val(Tb.Rows(0).Item("MaxLvl").ToString))
        Return 0
    End Function

    ''' <summary>
    ''' Adds one level of a tree table to the tree, as Form46's loadtree does: level 1 rows become
    ''' roots (image 0); deeper rows go under their parent's node (DCODE2), image 3 for rows with
    ''' DSECONDRY = 1 and 1/2 otherwise. Nodes are keyed by DCODE1, so levels are loaded in order.
    ''' </summary>
    Public Sub G_loadtree1(ByVal Dlevel As Integer, ByVal TTrv As TreeView, ByVal TFile As String, ByVal TTbl As String, ByVal TBrnNo As String)
        Dim Tb As DataTable = GQueryTable("SELECT * FROM " & Trim(TTbl) & " WHERE DLevel = ? ORDER BY DCODE1", Dlevel)
        For Each R As DataRow In Tb.Rows
            Dim Code As String = R.Item("dcode1").ToString
            If Dlevel = 1 Then
                Dim Nd As New TreeNode(R.Item("dname").ToString, 0, 0)
                Nd.Name = Code
                Nd.Tag = Code
                TTrv.Nodes.Add(Nd)
            Else
                Dim Parents() As TreeNode = TTrv.Nodes.Find(R.Item("dcode2").ToString, True)
                If Parents.Length > 0 Then
                    If Val(R.Item("DSECONDRY").ToString) = 1 Then
                        Parents(0).Nodes.Add(Code, R.Item("dname").ToString, 3, 3)
                    Else
                        Parents(0).Nodes.Add(Code, R.Item("dname").ToString, 1, 2)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The locations tree of the branch picker (Form23) and the user rights (Form22): per
    ''' branch a root (image 3, key "0" + branch number, as Form57 keys it) holding the branch's
    ''' accounts (image 0), a warehouses node (image 1) with the warehouses (image 4) and a
    ''' workshops node (image 2) with the workshops (image 5). A chosen location node has its
    ''' Wshow DNum as Name and its ftype as Tag.
    ''' </summary>
    Public Sub p_loadtree01Sql(ByVal TTrv As TreeView)
        TTrv.Nodes.Clear()
        Dim Brns As DataTable = GQueryTable("SELECT * FROM Wshow WHERE ftype = '0' And Not (ftype = '0' And BRAN = '0' And CODE = '0') ORDER BY BRAN")
        For Each B As DataRow In Brns.Rows
            Dim BrnNo As String = Trim(B.Item("Bran").ToString)
            Dim Root As New TreeNode(B.Item("name").ToString, 3, 3)
            Root.Name = "0" & BrnNo
            Root.Tag = B.Item("Dnum").ToString
            TTrv.Nodes.Add(Root)
            Root.Nodes.Add(LocNode(B, 0))
            Dim Whs As New TreeNode(If(LANG = 1, "Warehouses", "المستودعات"), 1, 1)
            Dim Mnt As New TreeNode(If(LANG = 1, "Workshops", "ورش الصيانة"), 2, 2)
            Root.Nodes.Add(Whs)
            Root.Nodes.Add(Mnt)
            For Each L As DataRow In GQueryTable("SELECT * FROM Wshow WHERE (ftype = '4' Or ftype = '5') And BRAN = ? ORDER BY CODE", BrnNo).Rows
                If Trim(L.Item("ftype").ToString) = "4" Then
                    Whs.Nodes.Add(LocNode(L, 4))
                Else
                    Mnt.Nodes.Add(LocNode(L, 5))
                End If
            Next
        Next
    End Sub

    Private Function LocNode(ByVal R As DataRow, ByVal TImg As Integer) As TreeNode
        Dim Nd As New TreeNode(R.Item("name").ToString, TImg, TImg)
        Nd.Name = R.Item("Dnum").ToString
        Nd.Tag = Trim(R.Item("ftype").ToString)
        Return Nd
    End Function

    '======== The locations in the File menu (MDIParent1) ========

    ''' <summary>
    ''' One item per branch under the branches menu; choosing one opens the branch picker with
    ''' the branch's accounts selected.
    ''' </summary>
    Public Sub AddBrnsMenus()
        AddLocMenus(MDIParent1.BrnchsTSM, "0", "")
    End Sub

    ''' <summary>
    ''' One item per branch under the warehouses menu; AddStocksMenus fills them.
    ''' </summary>
    Public Sub AddSTBrnsMenus()
        AddLocMenus(MDIParent1.StocksTSM, "0", "", False)
    End Sub

    ''' <summary>
    ''' One item per branch under the workshops menu; AddMaintsMenus fills them.
    ''' </summary>
    Public Sub AddMNTBrnsMenus()
        AddLocMenus(MDIParent1.MaintTSM, "0", "", False)
    End Sub

    Public Sub AddStocksMenus()
        For Each BrnItm As ToolStripItem In MDIParent1.StocksTSM.DropDownItems
            If TypeOf BrnItm Is ToolStripMenuItem AndAlso TypeOf BrnItm.Tag Is String Then AddLocMenus(BrnItm, "4", BrnItm.Tag)
        Next
    End Sub

    Public Sub AddMaintsMenus()
        For Each BrnItm As ToolStripItem In MDIParent1.MaintTSM.DropDownItems
            If TypeOf BrnItm Is ToolStripMenuItem AndAlso TypeOf BrnItm.Tag Is String Then AddLocMenus(BrnItm, "5", BrnItm.Tag)
        Next
    End Sub

    ''' <summary>
    ''' Adds the Wshow locations of one type under TParent (branches when TBrnNo is ""). An item
    ''' keeps the branch number in Tag and the location's DNum in Name.
    ''' </summary>
    Private Sub AddLocMenus(ByVal TParent As ToolStripMenuItem, ByVal TFtype As String, ByVal TBrnNo As String, Optional ByVal TChoosable As Boolean = True)
        TParent.DropDownItems.Clear()
        Dim Tb As DataTable
        If TBrnNo = "" Then
            Tb = GQueryTable("SELECT * FROM Wshow WHERE ftype = ? And Not (ftype = '0' And BRAN = '0' And CODE = '0') ORDER BY BRAN", TFtype)
        Else
            Tb = GQueryTable("SELECT * FROM Wshow WHERE ftype = ? And BRAN = ? ORDER BY CODE", TFtype, TBrnNo)
        End If
        For Each R As DataRow In Tb.Rows
            Dim Itm As New ToolStripMenuItem(R.Item("name").ToString)
            Itm.Name = R.Item("Dnum").ToString
            Itm.Tag = Trim(R.Item("Bran").ToString)
            If TChoosable Then AddHandler Itm.Click, AddressOf LocMenu_Click
            TParent.DropDownItems.Add(Itm)
        Next
    End Sub

    ''' <summary>
    ''' Opens the branch picker (ChngBrnchs) with the chosen location's node selected.
    ''' </summary>
    Private Sub LocMenu_Click(ByVal sender As Object, ByVal e As EventArgs)
        MDIParent1.ChngBrnchs()
        For Each F As Form In My.Application.OpenForms
            If TypeOf F Is Form23 Then
                Dim Found() As TreeNode = CType(F, Form23).TrV1.Nodes.Find(CType(sender, ToolStripItem).Name, True)
                If Found.Length > 0 Then CType(F, Form23).TrV1.SelectedNode = Found(0)
            End If
        Next
    End Sub

End Module
