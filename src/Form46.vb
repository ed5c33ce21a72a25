' Maintains a tree of item groups stored in the Itmtree table. TrV1 shows the groups, and the code
' treats each node's Name as the group code matched against DCODE1 and its Text as the group name;
' DGV1 lists the itms rows whose ItmParNo equals the selected code. On load the form reads message
' texts and per-control layout from Dsitm, then builds the tree level by level through
' G_loadtree1. The STAT field acts as a small state machine: BtnRoot_Click, BtnNew_Click and
' BtnEdit_Click set it to 1, 2 or 3, lock the tree and show the GRB1 entry panel, while savee,
' DEL_NODE, BtnDelete_Click and PROCES_CAMCEL set it back to 0 and restore the idle toolbar. A new
' group first appears as a placeholder node keyed "newacc", which has no database row until savee
' inserts it.
Imports ADODB
Imports System.Data.OleDb

Public Class Form46
    ' DEFINE COMMON FUNCT_SYSTEM VARIABLES
    Dim STAT As Integer = 0
    ''' <summary>
    ''' Message texts loaded by msges, filled by the position of each TASK '900' row into slots 0 to
    ''' 50. Handlers use fixed indexes, such as 1 for a duplicate code and 13 as a dialog title, so
    ''' each text depends on the row order in Dsitm.
    ''' </summary>
    Dim MSGS_FTRE(50) As String
    Dim J As Integer = 0
    ''' <summary>
    ''' Toggle read by expand: 0 means the next click expands every node, and 1 means it collapses
    ''' them.
    ''' </summary>
    Dim expnd_stat As Integer = 0
    'FORM LANGUAGE TO BE LOADED
    Dim FONT_NAME As String = ""
    Dim FONT_SIZE As Integer = 10
    ''' <summary>
    ''' Controls gathered by CONTROLS_COLLECTION. It must be filled before DESIGN_PROPERTIES runs,
    ''' which is why Ftree_Load calls the two in that order.
    ''' </summary>
    Dim CTR_COLL As New Collection
    Dim INDX_ARNG_COLL As New Collection
    Dim oldacc1 As Single = 0
    Dim oldacc2 As Single = 0
    ''' <summary>
    ''' Holds the level-1 nodes that loadtree builds, at indexes 0 to 10; the index restarts at 0 on
    ''' each call.
    ''' </summary>
    Dim Nodes(10) As TreeNode
    '=================================================================================
    'PROCEDURE NAME:   DESIGN_PROPERTIES
    'DISCRIPTION:      DESIGN OBJECTS FROM INITIALL FILE
    '=================================================================================
    Private Sub DESIGN_PROPERTIES()
        ' Styles every collected control from Dsitm. One TASK '002' row sets the font; then, for
        ' each control, the row whose FIELD equals the control's name supplies size, position,
        ' colours, visibility and, when LANG is 0, text and alignment. A single recordset is
        ' reused, so it is closed after each query before the next Open.
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            ' LANGUAGE MANIPULATION
            .Open("SELECT * FROM Dsitm WHERE TASK = '002' ORDER BY TASK", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic) 'Get NO. of applications
            ' BOF and EOF both true means no rows came back; the form uses this test for every
            ' emptiness check.
            If .BOF And .EOF Then
                FONT_NAME = "Tahoma"
            Else
                ' In the TASK '002' row, HEADA holds the font name and WIDTH the point size; a
                ' blank field keeps the default.
                If Trim(.Fields("HEADA").Value.ToString) <> "" Then
                    FONT_NAME = .Fields("HEADA").Value.ToString
                Else
                    FONT_NAME = "Tahoma"
                End If
                If Trim(.Fields("WIDTH").Value.ToString) <> "" Then
                    FONT_SIZE = .Fields("WIDTH").Value
                Else
                    FONT_SIZE = 10
                End If
            End If
            .Close()
            Dim OBJ_TYPE As Object
            ' OBJ_TYPE is Object, so each property below is bound at run time. A Dsitm row should
            ' only fill fields for properties the named control has, or the assignment raises.
            For Each OBJ_TYPE In CTR_COLL
                ' Quotes in the name are doubled for the SQL literal. When several rows share the
                ' FIELD, the first in TASK order is used.
                .Open("SELECT * FROM Dsitm WHERE FIELD = '" & Replace(OBJ_TYPE.Name, "'", "''") & "' ORDER BY TASK", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                If .BOF And .EOF Then
                Else ' ========= FORMAT PROPERTIES
                    ' The font is applied only to controls that have their own row; all others
                    ' keep their designer font.
                    OBJ_TYPE.Font = New System.Drawing.Font(FONT_NAME, FONT_SIZE, System.Drawing.FontStyle.Regular)
                    If Trim(.Fields("HEIGHT").Value.ToString) <> "" Then
                        OBJ_TYPE.Height = .Fields("HEIGHT").Value
                    End If
                    If OBJ_TYPE.Name = "MDIParent1.TPrg1" Then
                        MsgBox(OBJ_TYPE.Name)
                    End If
                    If Trim(.Fields("WIDTH").Value.ToString) <> "" Then
                        OBJ_TYPE.Width = .Fields("WIDTH").Value
                    End If
                    If Trim(.Fields("TOP").Value.ToString) <> "" Then
                        OBJ_TYPE.Top = .Fields("TOP").Value
                    End If
                    If Trim(.Fields("BAKCOLOR").Value.ToString) <> "" Then
                        ' Colour fields hold a number that is read with Val and passed to
                        ' FromKnownColor as a KnownColor value. For example, "12" becomes
                        ' KnownColor 12, and "12x" also gives 12 because Val stops at the first
                        ' non-numeric character.
                        OBJ_TYPE.BackColor = System.Drawing.Color.FromKnownColor(CInt(Val(.Fields("BAKCOLOR").Value)))
                    End If
                    If Trim(.Fields("FORCOLOR").Value.ToString) <> "" Then
                        OBJ_TYPE.ForeColor = System.Drawing.Color.FromKnownColor(CInt(Val(.Fields("FORCOLOR").Value)))
                    End If
                    If Trim(.Fields("SDIS").Value.ToString) <> "" Then
                        ' Val returns a Double, so 0 converts to False and any other number to
                        ' True: "0" hides the control and "1" shows it.
                        OBJ_TYPE.Visible = Val(.Fields("SDIS").Value)
                    End If
                    If Trim(.Fields("ENABLE").Value.ToString) <> "" Then
                        OBJ_TYPE.Enabled = Val(.Fields("ENABLE").Value)
                    End If
                    ' ================ CAPTION AND NAME AND WIDTH
                    If LANG = 0 Then 'arabic
                        ' Text, left position, right-to-left, alignment and maximum length are
                        ' applied only when the global LANG is 0; otherwise controls keep their
                        ' designer values for these.
                        If Trim(.Fields("HEADA").Value.ToString) <> "" Then
                            OBJ_TYPE.Text = .Fields("HEADA").Value.ToString
                        End If
                        If Trim(.Fields("LEFTA").Value.ToString) <> "" Then
                            OBJ_TYPE.Left = .Fields("LEFTA").Value
                        End If
                        If Trim(.Fields("RTLA").Value.ToString) <> "" Then
                            OBJ_TYPE.RightToLeft = .Fields("RTLA").Value
                        End If
                        If Trim(.Fields("TXTALIN").Value.ToString) <> "" Then
                            OBJ_TYPE.TEXTALIGN = .Fields("TXTALIN").Value
                        End If
                        If Trim(.Fields("MAXLEN").Value.ToString) <> "" Then
                            OBJ_TYPE.MaxLength = .Fields("MAXLEN").Value
                        End If
                    End If
                End If
                ' Closing here lets the same recordset be opened again for the next control,
                ' because ADO refuses Open on a recordset that is already open.
                .Close()
            Next
        End With
        rs = Nothing
        cn.Close()

    End Sub
    '=================================================================================
    'SUBROUTINE NAME:  MSGS
    'DISCRIPTION:      SET ALL SYSTEM MASSAGES
    '=================================================================================
    Private Sub msges()
        ' Copies the PIC field of each TASK '900' row into MSGS_FTRE in the order the rows arrive.
        ' The query has no ORDER BY, so the slot each message lands in follows the provider's
        ' return order.
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            .Open("SELECT PIC , TASK  , NO FROM Dsitm WHERE TASK= '900'", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            ' With no rows the array keeps its initial Nothing entries and the method leaves
            ' early.
            If .BOF And .EOF Then
                .Close()
                cn.Close()
                Exit Sub
            End If
            .MoveFirst()
            ' This local J shadows the class field, so the field is left untouched.
            Dim J As Integer = 0
            While Not .EOF
                ' A blank PIC leaves its slot unchanged, but J still advances, so later messages
                ' stay at their row positions.
                If Trim(.Fields("PIC").Value.ToString) <> "" Then
                    MSGS_FTRE(J) = .Fields("PIC").Value.ToString
                End If
                J = J + 1
                .MoveNext()
            End While
            .Close()
        End With
        rs = Nothing
        cn.Close()
    End Sub
    '=================================================================================
    'PROCEDURE NAME:   BtnRoot_Click
    'DISCRIPTION:      INSERT ROOT NEW NODE  TO TREE
    '=================================================================================
    Private Sub BtnRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoot.Click
        ' Starts adding a top-level group: it adds a "newacc" placeholder root, locks the tree,
        ' proposes the next root code and shows the entry panel. This guard stops a second
        ' placeholder while a root add is pending.
        If STAT = 1 Then
            Exit Sub
        End If
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        CLEARALL()
        If TrV1.SelectedNode IsNot Nothing Then
            Dim treeNodez() As TreeNode = TrV1.Nodes.Find(TrV1.SelectedNode.Name, True)
        End If
        ' The placeholder has no Itmtree row, so if the add is cancelled DEL_NODE removes it
        ' without a database delete.
        TrV1.Nodes.Add("newacc", "حساب جديد")

        TrV1.Enabled = True
        TrV1.Select()
        ' Find returns every node with that key and the first match is taken, so only one
        ' placeholder should exist at a time.
        Dim treeNode() As TreeNode = TrV1.Nodes.Find("newacc", True)
        treeNode(0).ForeColor = Color.Blue
        TrV1.SelectedNode = treeNode(0)
        ' A root placeholder has TreeView Level 0, which savee treats as not above 1, so no parent
        ' level is looked up.
        LEVLE.Text = TrV1.SelectedNode.Level
        Txtaccar.Text = ""
        ' The tree stays disabled until savee, DEL_NODE or PROCES_CAMCEL enables it again, so the
        ' selection cannot leave the placeholder during entry.
        TrV1.Enabled = False
        STAT = 1
        If Not BtnSave.Enabled Then
            BtnSave.Enabled = True
        End If
        Txtaccno.Select()
        With rs
            ' Roots are rows whose DCODE2 is empty, and sorting by val(DCODE1) puts the highest
            ' numeric code last. Example: roots "01", "02" and "10" give "11", and an empty table
            ' gives "01". Val drops leading zeros, so with "02" as the highest code the proposal
            ' is "3".
            .Open("SELECT DCODE1 from itmtree WHERE DCODE2 = '' ORDER BY val(DCODE1) ASC ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
                Txtaccno.Text = "01"
            Else
                .MoveLast()
                Txtaccno.Text = Val(.Fields("DCODE1").Value) + 1
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()
        ' Only the code and the two name boxes become editable; the parent boxes stay read-only
        ' because they come from the tree.
        UNLOCKED()

        If BtnEdit.Enabled Then
            BtnEdit.Enabled = False
        End If
        If BtnNew.Enabled Then
            BtnNew.Enabled = False
        End If
        If Not BtnSave.Enabled Then
            BtnSave.Enabled = True
        End If
        If BtnSearch.Enabled Then
            BtnSearch.Enabled = False
        End If
        If BtnTree.Enabled Then
            BtnTree.Enabled = False
        End If
        If Not GRB1.Visible Then
            GRB1.Visible = True
        End If
        If GRB2.Visible Then
            GRB2.Visible = False
        End If

    End Sub
    '=================================================================================
    'PROCEDURE NAME:   BtnNew_Click
    'DISCRIPTION:      INSERT NEW NODE  TO TREE
    '=================================================================================
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        '************************************ NEXT NODE **************************************
        '================================ ADD NEW NODE ==============================
        If TrV1.SelectedNode Is Nothing Then
            Exit Sub
        End If
        ' Starts adding a child group under the selected node. It refuses while a child add is
        ' pending (message 17), when the selected node has no Itmtree row, or when that row's
        ' DSECONDRY flag is false (message 27).
        If STAT = 2 Then
            MsgBox(MSGS_FTRE(17), MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim NodNam As String = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            ' The selected node's name is used as its DCODE1. The "newacc" placeholder has no row,
            ' so selecting it ends the method here.
            .Open("SELECT DCODE1 ,  DSECONDRY from Itmtree WHERE DCODE1 = '" + Replace(TrV1.SelectedNode.Name, "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
                .Close()
                cn.Close()
                Exit Sub
            Else
                ' Only groups flagged DSECONDRY may hold child groups; savee sets this flag on
                ' every group it writes.
                If .Fields("DSECONDRY").Value = False Then
                    MsgBox(MSGS_FTRE(27), MsgBoxStyle.Critical, "رساله تنبيــه")
                    BtnNew.Checked = False
                    .Close()
                    cn.Close()
                    Exit Sub
                End If
            End If
            .Close()
        End With
        CLEARALL()
        ' The placeholder is added under the first node whose key equals the selected name.
        Dim treeNodez() As TreeNode = TrV1.Nodes.Find(TrV1.SelectedNode.Name, True)
        NodNam = TrV1.SelectedNode.Name
        treeNodez(0).Nodes.Add("newacc", "حساب جديد")

        TrV1.Enabled = True
        TrV1.Select()
        Dim treeNode() As TreeNode = TrV1.Nodes.Find("newacc", True)
        treeNode(0).ForeColor = Color.Blue
        TrV1.SelectedNode = treeNode(0)
        LEVLE.Text = TrV1.SelectedNode.Level
        ' The parent code and name shown here are taken straight from the tree.
        Txtparaccno.Text = TrV1.SelectedNode.Parent.Name
        Txtparaccname.Text = TrV1.SelectedNode.Parent.Text
        Txtaccar.Text = ""
        TrV1.Enabled = False
        STAT = 2
        If Not BtnSave.Enabled Then
            BtnSave.Enabled = True
        End If
        Txtaccno.Select()
        '**************************** NEXT ACCOUNT NUMBER **********************************
        With rs
            ' Siblings are rows whose DCODE2 is the parent code, sorted as text. Example: parent
            ' "03" with no children gives "0301"; with children "0301" and "0302", the last is
            ' "0302", Val gives 302, and "303" is proposed.
            .Open("SELECT DCODE1 from Itmtree WHERE DCODE2 = '" + Replace(TrV1.SelectedNode.Parent.Name, "'", "''") + "' ORDER BY DCODE1 ASC ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
                Txtaccno.Text = Trim(TrV1.SelectedNode.Parent.Name) + "01"
            Else
                .MoveLast()
                Txtaccno.Text = Val(.Fields("DCODE1").Value) + 1
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()
        UNLOCKED()
        ' The placeholder's 0-based TreeView depth plus 1 gives the 1-based level. A child of a
        ' root has depth 1, so LEVLE shows 2, which makes savee look up the parent's DLEVEL.
        LEVLE.Text = Val(LEVLE.Text) + 1
        If BtnEdit.Enabled Then
            BtnEdit.Enabled = False
        End If
        If BtnRoot.Enabled Then
            BtnRoot.Enabled = False
        End If

        If Not BtnSave.Enabled Then
            BtnSave.Enabled = True
        End If
        If BtnSearch.Enabled Then
            BtnSearch.Enabled = False
        End If
        If BtnTree.Enabled Then
            BtnTree.Enabled = False
        End If
        If Not GRB1.Visible Then
            GRB1.Visible = True
        End If
        If GRB2.Visible Then
            GRB2.Visible = False
        End If

    End Sub
    '=================================================================================
    'PROCEDURE NAME:   DEL_NODE
    'DISCRIPTION:      DELETE NODE FROM ACCOUNT LINKAGE TREE
    '=================================================================================
    Private Sub DEL_NODE()
        ' When the selection is an unsaved placeholder, every query below finds nothing, so the
        ' node leaves the tree without a prompt; PROCES_CAMCEL relies on this to cancel an add.
        If TrV1.SelectedNode Is Nothing Then
            Exit Sub
        End If
        Dim subItmExists As Boolean
        ' The checks run on the selected node's name, which is the group code; the "newacc"
        ' placeholder has no row. The order is: items filed under the group, then child groups, then a Yes/No
        ' confirm. A group that has either items or children is never deleted.
        subItmExists = AccHasSubItms(Trim(TrV1.SelectedNode.Name))
        If subItmExists = True Then
            MsgBox(" < " + "الحساب يشمل علي اصناف فرعية .." + TrV1.SelectedNode.FullPath, MsgBoxStyle.Critical, MSGS_FTRE(21))
            Exit Sub
        End If
        Dim DelAcc As TreeNode = TrV1.SelectedNode
        ' The parent is kept so it can be selected and expanded after the removal; for a root it
        ' is Nothing, and the selection clears.
        Dim NxtParn As TreeNode = TrV1.SelectedNode.Parent

        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            ' A row that names this code in DCODE2 is a child group, and its presence blocks
            ' deletion with message 19.
            .Open("SELECT DCODE2 from Itmtree WHERE DCODE2 = '" + Replace(Trim(TrV1.SelectedNode.Name), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                MsgBox(" < " + MSGS_FTRE(19) + TrV1.SelectedNode.FullPath, MsgBoxStyle.Critical, MSGS_FTRE(21))
                .Close()
                cn.Close()
                Exit Sub
            End If
            .Close()
            .Open("SELECT * FROM Itmtree WHERE DCODE1 = '" + Replace(Trim(TrV1.SelectedNode.Name), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                ' Message 25 asks Yes or No, and only Yes deletes. Delete followed by Update
                ' writes the removal through the keyset cursor.
                Dim MSGBOXTYP As Integer = MsgBox(" < " + MSGS_FTRE(25) + TrV1.SelectedNode.FullPath, MsgBoxStyle.YesNo, MSGS_FTRE(13))
                If MSGBOXTYP = MsgBoxResult.Yes Then
                    .Delete()
                    .Update()
                Else
                    .Close()
                    cn.Close()
                    TrV1.Select()
                    Exit Sub
                End If
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()
        ' Reached both after a confirmed delete and when no row exists; a No answer has already
        ' returned above.
        TrV1.SelectedNode.Remove()
        If TrV1.Enabled = False Then
            TrV1.Enabled = True
        End If
        ' Clears a pending add: False converts to 0, and for a child add the BtnNew toggle is also
        ' unchecked.
        If STAT = 1 Then
            STAT = False
        End If
        If STAT = 2 Then
            BtnNew.Checked = False
            STAT = False
        End If
        TrV1.SelectedNode = NxtParn
        If TrV1.SelectedNode IsNot Nothing Then
            TrV1.SelectedNode.Expand()
        End If
        TrV1.Select()
        ' Refreshes the fields and the item grid for the parent now selected, or clears them when
        ' nothing is selected.
        NODE_DATA()
        If BtnSearch.Enabled = False Then
            BtnSearch.Enabled = True
        End If
        If BtnTree.Enabled = False Then
            BtnTree.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Returns True when at least one itms row has ItmParNo equal to the trimmed code. The value is
    ''' passed as a parameter, and Fill opens and closes the connection itself. The function
    ''' declares no type, so it returns Object, which DEL_NODE converts to Boolean.
    ''' </summary>
    Private Function AccHasSubItms(ByVal TAccNo As String)
        Dim chkExists As Boolean = False
        Dim MyConnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection()
        Dim MyCommand As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter()
        Dim dt1 As New DataTable
        MyConnection = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
        MyCommand = New System.Data.OleDb.OleDbDataAdapter("SELECT *  from itms WHERE ItmParNo = ?   ", MyConnection)
        MyCommand.SelectCommand.Parameters.AddWithValue("@ItmParNo", Trim(TAccNo))
        dt1 = New DataTable("CustTbl")
        MyCommand.Fill(dt1)
        If dt1.Rows.Count > 0 Then
            chkExists = True
        End If
        dt1.Clear()
        MyCommand.Dispose()
        Return chkExists
    End Function
    '=================================================================================
    'SUBROUTINE NAME:  DUPLICATE_BrnNo
    'DISCRIPTION:      PROTECT FROM DUPLICATING AN BRANCH NUMBER
    '=================================================================================
    Private Sub DUPLICATE_BrnNo()
        ' Warns with message 1 and selects the whole code when Txtaccno already exists as a
        ' DCODE1; it only warns and does not stop entry.
        Dim Baran As String = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            .Open("SELECT * FROM Itmtree WHERE DCODE1 = '" + Replace(Trim(Txtaccno.Text), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                MsgBox(MSGS_FTRE(1), MsgBoxStyle.Critical, MSGS_FTRE(13))
                Txtaccno.SelectionStart = 0
                Txtaccno.SelectionLength = Len(Txtaccno.Text)
                Txtaccno.Select()
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()
    End Sub

    Private Sub Txtaccno_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtaccno.LostFocus
        ' Runs only for new entries. It warns and reselects the text; savee checks again before
        ' inserting.
        If STAT = 2 Or STAT = 1 Then
            DUPLICATE_BrnNo()
        End If
    End Sub

    '=================================================================================
    'PROCEDURE NAME:   savee
    'DISCRIPTION:      SAVE NEW OR EDIT THE ACCCOUNT LINKAGE
    '=================================================================================
    Private Sub savee(ByVal LastNodNam As String)
        ' Writes the pending group. It inserts a root for STAT 1, inserts a child for STAT 2, or
        ' updates the row whose DCODE1 equals Txtaccno for STAT 3; then it rebuilds the whole
        ' tree, selects LastNodNam again and restores the idle toolbar. Any other STAT leaves with
        ' no effect.
        If (STAT = 2 Or STAT = 3) Or STAT = 1 Then
        Else
            Exit Sub
        End If
        ' Codes longer than 25 characters after trimming are refused before any database work.
        If Len(Trim(Txtaccno.Text)) > 25 Then
            MsgBox("كود الصنف لا يتعدي 25 رقم ", MsgBoxStyle.Information, "رسالة تنبيه")
            Exit Sub
        End If
        Dim GG As String = ""
        Dim BTLEV As Integer = 0
        Dim MyEXTCODE As String = ""
        Dim MyEXTSONNO1 As Integer = 0
        If Txtaccno.Text = "" Then
            MsgBox(MSGS_FTRE(21), MsgBoxStyle.Critical, MSGS_FTRE(11))
            Txtaccno.Select()
            Exit Sub
        End If
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        ' LEVLE above 1 marks a child, and the parent's DLEVEL plus 1 becomes the new level; for
        ' example, a parent at level 2 gives 3. Only STAT 2 writes that value, but in STAT 3 a
        ' missing parent row also stops the save.
        If Not TrV1.SelectedNode Is Nothing And CDbl(LEVLE.Text) > 1 Then
            With rs
                .Open("SELECT DLEVEL from Itmtree WHERE DCODE1 = '" + Replace(TrV1.SelectedNode.Parent.Name, "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                If .BOF And .EOF Then
                    MsgBox("المستوي الاب غير محدد")
                    .Close()
                    cn.Close()
                    Exit Sub
                Else
                    MyEXTSONNO1 = (.Fields("DLEVEL").Value) + 1
                End If
                .Close()
            End With
        End If
        If STAT = 1 Or STAT = 2 Then
            With rs
                ' Repeats the DUPLICATE_BrnNo check, but this time the save is aborted, because
                ' the LostFocus warning can simply be dismissed.
                .Open("SELECT DCODE1 from Itmtree WHERE DCODE1 = '" + Replace(Trim(Txtaccno.Text), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                If Not (.BOF And .EOF) Then
                    .Close()
                    cn.Close()
                    MsgBox(MSGS_FTRE(1), MsgBoxStyle.Critical, MSGS_FTRE(13))
                    Txtaccno.Select()
                    Exit Sub
                End If
                .Close()
            End With
        End If
        If STAT = 1 Then
            With rs
                .Open("SELECT * from Itmtree", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                .AddNew()
                .Fields("DCODE1").Value = Trim(Txtaccno.Text)
                ' An empty DCODE2 marks a root; BtnRoot_Click relies on this to find root codes.
                .Fields("DCODE2").Value = ""
                .Fields("DLEVEL").Value = 1
            End With
        ElseIf STAT = 2 Then 'new sub
            With rs
                .Open("SELECT * from Itmtree", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                .AddNew()
                .Fields("DCODE1").Value = Trim(Txtaccno.Text)
                Dim MyBTCOD As String = TrV1.SelectedNode.Parent.Name
                ' The child's DCODE2 is the parent's node name, which is the link that NODE_DATA
                ' and DEL_NODE follow.
                .Fields("DCODE2").Value = MyBTCOD
            End With
        ElseIf STAT = 3 Then 'edit
            With rs
                ' Txtaccno is read-only in edit mode, so this is the code of the group that was
                ' selected when editing began.
                .Open("SELECT * from Itmtree Where Dcode1 = '" + Replace(Trim(Txtaccno.Text), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            End With
        End If
        ' These assignments apply to whichever row the branch above positioned: the new row or the
        ' edited one.
        rs.Fields("DNAME").Value = Trim(Txtaccar.Text)
        rs.Fields("DNAME2").Value = Trim(Txtaccen.Text)
        If STAT = 2 Then
            rs.Fields("DLEVEL").Value = MyEXTSONNO1
        End If
        ' Both dates are stamped with today's date on every save, edits included.
        rs.Fields("DDATE").Value = Date.Today
        rs.Fields("DFDATE").Value = Date.Today
        ' Every saved group gets DSECONDRY 1, so BtnNew_Click later accepts children under it.
        rs.Fields("DSECONDRY").Value = 1
        GG = (Trim(rs.Fields("dcode1").Value.ToString))
        MyEXTCODE = Trim(rs.Fields("dcode1").Value.ToString)
        rs.Update()
        rs.Close()
        rs = Nothing
        cn.Close()
        LOCKED()
        ' The mode is kept in BTLEV because STAT is reset before the reselect step below needs it.
        BTLEV = STAT
        STAT = 0
        TrV1.Refresh()
        ' Clearing also drops the placeholder; the tree is then rebuilt from the table.
        TrV1.Nodes.Clear()

        MDIParent1.TPrg1.Minimum = 0
        MDIParent1.TPrg1.Maximum = Get_MaxLevel("itmtree" & Brn_NO, "itmtree")
        MDIParent1.TPrg1.Value = 1
        MDIParent1.TPrg1.Visible = True
        ' G_loadtree1 is called once for each level from 1 up to Get_MaxLevel's result, in
        ' ascending order, and the progress bar tracks the level reached.
        For I As Integer = 1 To Get_MaxLevel("Itmtree" & Brn_NO, "Itmtree")
            G_loadtree1(I, TrV1, "Itmtree", "Itmtree", Brn_NO)
            MDIParent1.TPrg1.Value = I
        Next
        If MDIParent1.TPrg1.Value >= MDIParent1.TPrg1.Maximum Then
            MDIParent1.TPrg1.Visible = False
        End If
        If TrV1.Enabled = False Then
            TrV1.Enabled = True
        End If
        Txtaccno.Text = ""
        ' GetAllNodes flattens the rebuilt tree, and the first node named LastNodNam (the saved
        ' code) is selected; this raises AfterSelect, which refreshes the panels.
        If BTLEV = 1 Or BTLEV = 2 Or BTLEV = 3 Then
            Dim lst1 As List(Of TreeNode) = GetAllNodes()
            For i As Integer = 0 To lst1.Count - 1
                Dim s1 As String = lst1(i).Name
                If s1 = LastNodNam Then
                    TrV1.SelectedNode = lst1(i)
                    Exit For
                End If
            Next
            TrV1.Select()
        Else
            TrV1.CollapseAll()
        End If
        If BtnSave.Enabled Then
            BtnSave.Enabled = False
        End If
        If Not BtnNew.Enabled Then
            BtnNew.Enabled = True
        End If
        If Not BtnEdit.Enabled Then
            BtnEdit.Enabled = True
        End If
        If Not BtnDelete.Enabled Then
            BtnDelete.Enabled = True
        End If
        If Not BtnRoot.Enabled Then
            BtnRoot.Enabled = True
        End If
        If Not BtnSearch.Enabled Then
            BtnSearch.Enabled = True
        End If
        If Not BtnTree.Enabled Then
            BtnTree.Enabled = True
        End If
        ' GRB1, the entry panel, is hidden again, and GRB2 with the item grid comes back.
        If GRB1.Visible Then
            GRB1.Visible = False
        End If
        If Not GRB2.Visible Then
            GRB2.Visible = True
        End If
    End Sub

    Private Sub BtnSave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.CheckedChanged

    End Sub


    ''' <summary>
    ''' Builds a fresh flattened list on each read; nothing is cached.
    ''' </summary>
    Public ReadOnly Property NodesCollection() As List(Of TreeNode)
        Get
            Return GetAllNodes()
        End Get
    End Property

    ''' <summary>
    ''' Walks each root through the recursive overload and produces a pre-order list: root A with
    ''' children B (which holds D) and C gives A, B, D, C.
    ''' </summary>
    Protected Function GetAllNodes() As List(Of TreeNode)
        Dim allNodes As New List(Of TreeNode)
        For i As Integer = 0 To TrV1.Nodes.Count - 1
            GetAllNodes(TrV1.Nodes(i), allNodes)
        Next
        Return allNodes
    End Function
    ''' <summary>
    ''' Adds the node, then recurses into its children in order; a Nothing argument adds nothing.
    ''' </summary>
    Protected Sub GetAllNodes(ByVal subRoot As TreeNode, ByVal allNodes As List(Of TreeNode))
        If subRoot Is Nothing Then
            Return
        End If
        allNodes.Add(subRoot)
        For i As Integer = 0 To subRoot.Nodes.Count - 1
            GetAllNodes(subRoot.Nodes(i), allNodes)
        Next
    End Sub
    ''' <summary>
    ''' Switches between expanding and collapsing every node, driven by expnd_stat. Errors go to
    ''' ERROR_CODE with the procedure name and a fixed code, and Resume L0 then leaves the sub.
    ''' </summary>
    Private Sub expand()
        On Error GoTo L1
        Dim MYERR As ErrorProvider
        If expnd_stat = 0 Then
            expand_all()
            expnd_stat = 1
        ElseIf expnd_stat = 1 Then
            disexpand_all()
            expnd_stat = 0
        End If
L0:     Exit Sub
L1:     Call ERROR_CODE(Err.GetException.ToString(), Name, "expand", Err.Number, "03-12")
        Resume L0
    End Sub
    Private Sub expand_all()
        On Error GoTo L1
        TrV1.ExpandAll()
L0:     Exit Sub
L1:     Call ERROR_CODE(Err.GetException.ToString(), Name, "expand_all", Err.Number, "03-13")
        Resume L0
    End Sub
    Private Sub disexpand_all()
        TrV1.CollapseAll()
    End Sub
    ''' <summary>
    ''' Cancels any pending add first, so the placeholder is gone before the tree is expanded or
    ''' collapsed, then refreshes the panels for the current selection.
    ''' </summary>
    Private Sub BtnTree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTree.Click

        PROCES_CAMCEL()
        Me.expand()
        NODE_DATA()
    End Sub
    ''' <summary>
    ''' Needs a selected node, because SelectedNode is read without a Nothing check.
    ''' </summary>
    Private Sub NODE_DATAPRIGINA()
        Me.Txtaccno.Text = ""
        Me.Txtaccar.Text = ""
        Me.Txtparaccno.Text = ""
        Me.Txtparaccname.Text = ""

        Me.Txtaccar.Text = TrV1.SelectedNode.Text
        Me.Txtaccno.Text = TrV1.SelectedNode.Name

    End Sub
    ''' <summary>
    ''' Fills the detail fields and the item grid for the selected node. It runs on every
    ''' AfterSelect, so any code that changes SelectedNode also refreshes the panels. With no
    ''' selection it only clears the fields.
    ''' </summary>
    Private Sub NODE_DATA()
        CLEARALL()
        Dim nodez As TreeNode
        nodez = TrV1.SelectedNode
        If nodez Is Nothing Then
            Txtaccno.Text = ""
            Exit Sub
        End If
        Txtaccar.Text = TrV1.SelectedNode.Text
        Txtaccno.Text = TrV1.SelectedNode.Name
        'Get GROUP
        Dim COUNT_SONS As Integer = 0
        LEVLE.Text = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            ' The placeholder has no row, so for it only the name, the code and the grid are
            ' filled.
            .Open("SELECT * from Itmtree WHERE DCODE1 = '" + Replace(TrV1.SelectedNode.Name, "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                ' DSECONDRY drives Chkgeneral. Level 1 shows no parent, and level 2 or more copies
                ' the parent's code and name from the tree.
                If .Fields("DSECONDRY").Value = True Then
                    Chkgeneral.Checked = True
                ElseIf .Fields("DSECONDRY").Value = False Then
                    Chkgeneral.Checked = False

                End If
                LEVLE.Text = (.Fields("DLEVEL").Value)
                If .Fields("DLEVEL").Value = 1 Then

                ElseIf .Fields("DLEVEL").Value >= 2 Then
                    Txtparaccno.Text = TrV1.SelectedNode.Parent.Name
                    Txtparaccname.Text = TrV1.SelectedNode.Parent.Text
                End If
                'get itm property
                If Trim(.Fields("Dcode2").Value.ToString) <> "" Then
                    TxtDcode2.Text = Trim(.Fields("Dcode2").Value.ToString)
                End If
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()

        ' Columns are cleared before the grid is bound again, so AutoGenerateColumns rebuilds
        ' exactly the five selected columns.
        DGV1.Columns.Clear()
        DGV1.DataSource = Nothing
        'GET ITMS FROMSELECTED to datagridview----------------------------------------------------------------------------------------
        Dim MyConnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection()
        Dim MyCommand As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter()
        MyConnection = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
        MyCommand = New System.Data.OleDb.OleDbDataAdapter("SELECT ItmNo , ItmName1 , ItmUNIT1 , ItmSPRICE1 , ITYPENAME from itms WHERE ItmParNo = ? order by Itmno", MyConnection)
        MyCommand.SelectCommand.Parameters.AddWithValue("@ItmParNo", Trim(TrV1.SelectedNode.Name))
        Dim dtA As DataTable = New DataTable("CustTbl")
        MyCommand.Fill(dtA)
        With DGV1
            .AutoGenerateColumns = True
            ' BindingSource1 is the bindingSource1 field declared at the end of the class; VB
            ' names ignore case.
            BindingSource1.DataSource = dtA
            .DataSource = BindingSource1

            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            .BorderStyle = BorderStyle.Fixed3D
            .EditMode = DataGridViewEditMode.EditOnEnter
        End With
        MyCommand.Dispose()
        MyConnection.Close()
        With DGV1
            ' Header texts are set by position and follow the SELECT list: ItmNo, ItmName1,
            ' ItmUNIT1, ItmSPRICE1, ITYPENAME. Changing that list means updating these indexes
            ' too.
            .Columns(0).HeaderText = "رقم الصنف"
            .Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns(1).HeaderText = " الوصف/1"
            .Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns(2).HeaderText = "وحدة/1"
            .Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns(3).HeaderText = "سعر وحده/1"
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .Columns(4).HeaderText = "نوع الصنف"
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            .AllowUserToResizeRows = False
        End With
        ' The form caption shows the selected code and replaces the title set at load.
        Text = TrV1.SelectedNode.Name
        DGV1.ColumnHeadersDefaultCellStyle.BackColor = Color.LightBlue
    End Sub

    ''' <summary>
    ''' Runs DEL_NODE, then returns the toolbar, tree and panels to idle, whether or not the node
    ''' was deleted.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        DEL_NODE()
        If BtnNew.Checked Then
            BtnNew.Checked = False
        End If
        If Not BtnNew.Enabled Then
            BtnNew.Enabled = True
        End If
        If BtnEdit.Checked Then
            BtnEdit.Checked = False

        End If
        If Not BtnEdit.Enabled Then
            BtnEdit.Enabled = True
        End If
        If Not BtnRoot.Enabled Then
            BtnRoot.Enabled = True
        End If
        If BtnDelete.Checked Then
            BtnDelete.Checked = False
        End If
        If Not BtnDelete.Enabled Then
            BtnDelete.Enabled = True
        End If
        If BtnSave.Checked Then
            BtnSave.Checked = False
        End If
        If BtnSave.Enabled Then
            BtnSave.Enabled = False
        End If
        STAT = 0
        If Not TrV1.Enabled Then
            TrV1.Enabled = True
        End If
        If BtnSave.Enabled Then
            BtnSave.Enabled = False
        End If
        If GRB1.Visible Then
            GRB1.Visible = False
        End If
        If Not GRB2.Visible Then
            GRB2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets LEVLE to 1 only for a level-1 group and leaves it blank for any other level. It needs a
    ''' selected node.
    ''' </summary>
    Private Sub DETECT_LEVEL()
        Dim STLEVEL As Integer = 0
        LEVLE.Text = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            .Open("SELECT DLEVEL from Itmtree WHERE DCODE1 = '" + Replace(TrV1.SelectedNode.Name, "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
                MsgBox("المستوي غير محدد")
                Exit Sub
            Else
                If .Fields("DLEVEL").Value = 1 Then
                    LEVLE.Text = 1
                Else
                    .Close()
                End If
            End If
        End With
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        'remove the windows no from array
        On Error GoTo L1
        ' Closing raises FormClosed, which calls HomePageShow.
        Me.Close()
L0:     Exit Sub
L1:     Call ERROR_CODE(Err.GetException.ToString(), Name, "BtnExit_Click", Err.Number, "03-18")
        Resume L0
    End Sub
    ''' <summary>
    ''' Txtaccno is not cleared here; callers set it right after calling this.
    ''' </summary>
    Private Sub CLEARALL()

        Me.Txtaccar.Text = ""
        Me.Txtaccen.Text = ""
        Me.Txtparaccno.Text = ""
        Me.Txtparaccname.Text = ""
    End Sub

    ''' <summary>
    ''' Makes all five entry boxes read-only; savee calls it after each write.
    ''' </summary>
    Private Sub LOCKED()
        Me.Txtaccno.ReadOnly = True
        Me.Txtaccar.ReadOnly = True
        Me.Txtaccen.ReadOnly = True
        Me.Txtparaccno.ReadOnly = True
        Me.Txtparaccname.ReadOnly = True
    End Sub

    ''' <summary>
    ''' Unlocks only the code and the two names; the parent boxes stay read-only because they mirror
    ''' the tree.
    ''' </summary>
    Private Sub UNLOCKED()
        Me.Txtaccno.ReadOnly = False
        Me.Txtaccar.ReadOnly = False
        Me.Txtaccen.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Enters edit mode for the selected group. Txtaccno is locked again right after UNLOCKED, so
    ''' the code that savee uses to find the row cannot change.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        If TrV1.SelectedNode Is Nothing Then
            Exit Sub
        End If
        STAT = 3
        UNLOCKED()
        Me.Txtaccno.ReadOnly = True

        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            .Open("SELECT DCODE2 , DSECONDRY from Itmtree WHERE DCODE2 = '" + Replace(Trim(Txtaccno.Text), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else

            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()

        If BtnNew.Enabled Then
            BtnNew.Enabled = False
        End If
        If Not BtnSave.Enabled Then
            BtnSave.Enabled = True
        End If
        If BtnRoot.Enabled Then
            BtnRoot.Enabled = False
        End If
        If BtnDelete.Enabled Then
            BtnDelete.Enabled = False
        End If
        If BtnSearch.Enabled Then
            BtnSearch.Enabled = False
        End If
        If BtnTree.Enabled Then
            BtnTree.Enabled = False
        End If
        ' The tree is disabled, so the selection, and with it the edited code, stays fixed until
        ' save or cancel.
        TrV1.Enabled = False
        If Not GRB1.Visible Then
            GRB1.Visible = True
        End If
        If GRB2.Visible Then
            GRB2.Visible = False
        End If

    End Sub

    'CALL TO CAMCELL IF STAT = 1 OR STAT = 2
    Private Sub PROCES_CAMCEL()
        ' Cancels an add in progress by letting DEL_NODE remove the placeholder, then resets the
        ' toolbar toggles and STAT. GRB1 and GRB2 are left as they are.
        If STAT = 1 Or STAT = 2 Then
            DEL_NODE()
        End If
        If BtnNew.Checked Then
            BtnNew.Checked = False
        End If
        If Not BtnNew.Enabled Then
            BtnNew.Enabled = True
        End If
        If BtnEdit.Checked Then
            BtnEdit.Checked = False

        End If
        If Not BtnEdit.Enabled Then
            BtnEdit.Enabled = True
        End If
        If BtnDelete.Checked Then
            BtnDelete.Checked = False
        End If
        If Not BtnDelete.Enabled Then
            BtnDelete.Enabled = True
        End If
        If BtnSave.Checked Then
            BtnSave.Checked = False
        End If
        If BtnSave.Enabled Then
            BtnSave.Enabled = False
        End If
        STAT = 0
        If Not TrV1.Enabled Then
            TrV1.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Writes each root node's 1-based display position into acc_arrang; child groups are not
    ''' numbered. Example: roots shown as "02" then "01" get 1 and 2. A root without a row ends the
    ''' loop early, and later roots stay unchanged.
    ''' </summary>
    Private Sub acc_arrangment()
        Dim NDCOD As String = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        MDIParent1.TPrg1.Minimum = 0
        MDIParent1.TPrg1.Maximum = TrV1.Nodes.Count
        MDIParent1.TPrg1.Value = 0
        With rs
            For I As Integer = 1 To TrV1.Nodes.Count
                NDCOD = TrV1.Nodes(I - 1).Name
                .Open("SELECT * FROM Itmtree where dcode1 = '" & Replace(NDCOD, "'", "''") & "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                If .BOF And .EOF Then
                    Exit Sub
                Else
                    .MoveFirst()

                    .Fields("acc_arrang").Value = I
                    .Update()
                End If
                .Close()
                MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
            Next
        End With
        rs = Nothing
        cn.Close()
    End Sub

    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        acc_arrangment()
    End Sub
    '=========================================================================
    'PROCEDURE NAME:   Form2_KeyDown
    'DISCRIPTION       PROCESS THE KEY TO PRESS ENTER=TAB KEY
    '=========================================================================
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Turns Enter into Tab so focus moves to the next control; this works across the form
        ' because Ftree_Load sets KeyPreview.
        Dim CKRT As Integer
        If e.KeyCode <> Keys.Enter Then Exit Sub
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' The order matters here: messages come first, then the controls are collected, then they are
    ''' styled from that collection, and only then is the tree built and its first root selected.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Get the messages Expires
        msges()
        'collect the form controls
        CONTROLS_COLLECTION()
        'design Objects
        DESIGN_PROPERTIES()
        Me.Refresh()
        'LOAD ACTIVE_TREE AS LAST WINDOWS VIEWED
        MDIParent1.TPrg1.Minimum = 0
        MDIParent1.TPrg1.Maximum = Get_MaxLevel("Itmtree" & Brn_NO, "Itmtree")
        MDIParent1.TPrg1.Value = 0
        MDIParent1.TPrg1.Visible = True
        For I As Integer = 1 To Get_MaxLevel("Itmtree" & Brn_NO, "Itmtree")
            G_loadtree1(I, TrV1, "itmtree", "itmtree", Brn_NO)
            MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
            If MDIParent1.TPrg1.Value >= MDIParent1.TPrg1.Maximum Then
                MDIParent1.TPrg1.Visible = False
            End If
        Next
        ' Selecting the first root raises AfterSelect, and NODE_DATA then runs once more
        ' explicitly.
        If TrV1.Nodes.Count > 0 Then
            TrV1.SelectedNode = TrV1.Nodes(0)
            NODE_DATA()
        End If
        KeyPreview = True
        Text = "دليل الاصناف"
        ' Sets slot 46 of the global windno array to 1.
        windno(46) = 1
        GRB1.Visible = False
        ' The grid fills GRB2 below FLP2. Example: GRB2 height 400 and FLP2 height 40 give DGV1
        ' Top 60 and Height 400 - (40 + 15) - 10 = 335.
        DGV1.Width = GRB2.Width - 10
        DGV1.Left = 5
        TxtDcode2.Visible = False
        FLP2.Width = GRB2.Width - 4
        FLP2.Top = 15
        FLP2.Left = 2
        DGV1.Top = FLP2.Height + 20
        DGV1.Height = GRB2.Height - (FLP2.Height + FLP2.Top) - 10
    End Sub
    ''' <summary>
    ''' Flattens the form's controls into CTR_COLL down to four levels: each top-level control, its
    ''' children, their children, and one more level. Anything nested deeper is not collected and so
    ''' is not styled. The progress bar counts only top-level controls.
    ''' </summary>
    Private Sub CONTROLS_COLLECTION()
        CTR_COLL.Clear()
        Dim I As New Object
        Dim J As New Object
        Dim K As New Object
        Dim L As New Object
        Dim M As New Object
        Dim N As New Object
        MDIParent1.TPrg1.Minimum = 0
        MDIParent1.TPrg1.Maximum = Me.Controls.Count
        MDIParent1.TPrg1.Value = 0
        If MDIParent1.TPrg1.Visible = False Then
            MDIParent1.TPrg1.Visible = True
        End If
        MDIParent1.Refresh()
        For X As Integer = 0 To Me.Controls.Count - 1
            I = Me.Controls(X)
            CTR_COLL.Add(I)
            '-----------------FIRST GROUP
            If I.Controls.COUNT = 0 Then
            ElseIf I.Controls.COUNT > 0 Then
                For Y As Integer = 0 To I.CONTROLS.COUNT - 1
                    J = I.CONTROLS(Y)
                    CTR_COLL.Add(J)
                    '------------------SECOND GROUP
                    If J.CONTROLS.COUNT = 0 Then
                    ElseIf J.CONTROLS.COUNT > 0 Then
                        For Z As Integer = 0 To J.CONTROLS.COUNT - 1
                            K = J.CONTROLS(Z)
                            CTR_COLL.Add(K)
                            '------------------THIRD GROUP
                            If K.CONTROLS.COUNT = 0 Then
                            ElseIf K.CONTROLS.COUNT > 0 Then
                                For W As Integer = 0 To K.CONTROLS.COUNT - 1
                                    L = K.CONTROLS(W)
                                    CTR_COLL.Add(L)
                                Next
                            End If
                        Next
                    End If
                Next
            End If
            MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
            If MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Maximum Then
                MDIParent1.TPrg1.Visible = False
            End If
        Next
    End Sub


    Private Sub Ftree_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()

    End Sub
    ''' <summary>
    ''' Adds every Itmtree row of one level to TrV1, with DCODE1 as the node key and DNAME as the
    ''' text. Level-1 rows become roots; other rows go under the first node keyed by their DCODE2,
    ''' so the parent level must already be loaded. DSECONDRY 1 picks image 3, and any other value
    ''' picks images 1 and 2.
    ''' </summary>
    Private Sub loadtree(ByVal Dlevel As Integer)
        Dim node As New TreeNode
        Dim I As Integer = 0
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            .Open("SELECT * FROM Itmtree where Dlevel = " & Dlevel & " ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If .BOF And .EOF Then
            Else
                .MoveFirst()
                Dim J As Integer = 0
                While Not .EOF
                    If Dlevel = 1 Then
                        Nodes(J) = New TreeNode(.Fields("dcode1").Value.ToString)
                        Nodes(J).Name = .Fields("dcode1").Value.ToString
                        Nodes(J).Tag = .Fields("dcode1").Value.ToString
                        Nodes(J).Text = .Fields("dname").Value.ToString
                        Nodes(J).ImageIndex = 0
                        Nodes(J).SelectedImageIndex = 0
                        TrV1.Nodes.Add(Nodes(J))
                        J = J + 1
                    Else
                        Dim FIShTR() As TreeNode = TrV1.Nodes.Find(.Fields("dcode2").Value.ToString, True)
                        If .Fields("DSECONDRY").Value = 1 Then
                            FIShTR(0).Nodes.Add(.Fields("dcode1").Value.ToString, .Fields("dname").Value.ToString, 3, 3)
                        Else
                            FIShTR(0).Nodes.Add(.Fields("dcode1").Value.ToString, .Fields("dname").Value.ToString, 1, 2)
                        End If
                    End If
                    .MoveNext()
                End While
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()
    End Sub

    Private Sub TrV1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TrV1.AfterSelect
        NODE_DATA()
    End Sub

    ''' <summary>
    ''' Checks the group name for duplicates each time the name box loses focus.
    ''' </summary>
    Private Sub Txtaccar_LostFocus(sender As Object, e As EventArgs) Handles Txtaccar.LostFocus
        DUPLICATE_AccName()
    End Sub
    ''' <summary>
    ''' Warns and selects the name when another group already uses it. A child add compares against
    ''' every row, while an edit excludes the row with the current code. Root adds and idle mode
    ''' skip the check, and the warning never blocks the save.
    ''' </summary>
    Private Sub DUPLICATE_AccName()
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        With rs
            If STAT = 2 Then
                .Open("SELECT * FROM Itmtree WHERE Dname = '" + Replace(Trim(Txtaccar.Text), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                If .BOF And .EOF Then
                Else
                    MsgBox("اسم الحساب موجود مسبقا .. برجاء احتيار رقم اخر", MsgBoxStyle.Critical, "رسالة تنبيه")
                    Txtaccar.SelectionStart = 0
                    Txtaccar.SelectionLength = Len(Txtaccar.Text)
                    Txtaccar.Select()
                End If
                .Close()
            Else
                If STAT = 3 Then
                    .Open("SELECT * FROM itmtree WHERE dcode1 <> '" + Replace(Trim(Txtaccno.Text), "'", "''") + "' and Dname = '" + Replace(Trim(Txtaccar.Text), "'", "''") + "' ", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                    If .BOF And .EOF Then
                    Else
                        MsgBox("اسم الحساب موجود مسبقا .. برجاء احتيار رقم اخر", MsgBoxStyle.Critical, "رسالة تنبيه")
                        Txtaccar.SelectionStart = 0
                        Txtaccar.SelectionLength = Len(Txtaccar.Text)
                        Txtaccar.Select()
                    End If
                    .Close()
                End If
            End If
        End With
        rs = Nothing
        cn.Close()
    End Sub

    ''' <summary>
    ''' A right click selects the node under the pointer, which raises AfterSelect, and the context
    ''' menu opens only for a node with no children. A click on blank space clears the selection and
    ''' returns.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TrV1.MouseDown
        Dim node As TreeNode = TrV1.GetNodeAt(e.X, e.Y)

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Select node if it is under cursor.
            TrV1.SelectedNode = node

            ' Make sure a node is selected.
            If TrV1.SelectedNode Is Nothing Then
                Return
            End If
            If TrV1.SelectedNode.Nodes.Count > 0 Then
                Exit Sub
            End If
            TreeContextMenu.Show(TrV1, New System.Drawing.Point(e.X, e.Y))

        End If
    End Sub

    Private Sub STMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles STMenu.Click
        ' Passes the selected group's name, its code and True to Form7.StatmentReport.
        Form7.StatmentReport(Trim(Txtaccar.Text), Trim(Txtaccno.Text), True)

    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' The current code is passed before savee clears Txtaccno, so savee can select the saved
        ' node again after the rebuild.
        savee(Trim(Txtaccno.Text))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        BtnRoot_Click(sender, e)
    End Sub

    Private Sub DGV1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ShowItmDetails(2)
    End Sub
    Private Sub BtnItmView_Click(sender As Object, e As EventArgs) Handles BtnItmView.Click
        ShowItmDetails(2)
    End Sub
    ''' <summary>
    ''' Stores the item number in the global ImportItmNo and the case in Form47Displaycase, then
    ''' disables MDIParent1. Cases 1 and 2 take the first cell of the current row, and leave early
    ''' without disabling when no row is selected; case 0 leaves ImportItmNo empty.
    ''' </summary>
    Private Sub ShowItmDetails(DisplayCase As Integer)

        ImportItmNo = ""
        Form47Displaycase = DisplayCase
        If DisplayCase = 1 Or DisplayCase = 2 Then

            If DGV1.SelectedRows.Count > 0 Then
                ImportItmNo = DGV1.Rows(DGV1.CurrentRow.Index).Cells(0).Value.ToString
            Else
                Exit Sub
            End If
        ElseIf DisplayCase = 0 Then
            'Get ItmNo from last iteration
            Dim MyConnection As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection()
            Dim MyCommand As System.Data.OleDb.OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter()
            Dim dtA As DataTable = New DataTable()
            MyConnection = New System.Data.OleDb.OleDbConnection(SqlProviderStr)
            MyCommand = New System.Data.OleDb.OleDbDataAdapter("SELECT Itmno  from itms WHERE ItmParNo = ? order by itmno ASC", MyConnection)
            MyCommand.SelectCommand.Parameters.AddWithValue("@ItmParNo", Trim(TrV1.SelectedNode.Name))
            dtA = New DataTable("CustTbl")
            MyCommand.Fill(dtA)
            If dtA.Rows.Count > 0 Then
                If Trim(dtA.Rows(dtA.Rows.Count - 1)("itmno").ToString) <> "" Then
                End If
            Else
            End If
            MyCommand.Dispose()
            MyConnection.Close()
        End If

        MDIParent1.Enabled = False
    End Sub
    '----END BtnItmView CLICK
    Private Sub BtnItmEdit_Click(sender As Object, e As EventArgs) Handles BtnItmEdit.Click
        ' Nothing happens when the current row is the grid's last row.
        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then : Exit Sub : End If
        ShowItmDetails(1)
    End Sub
    Private Sub BtnItmNew_Click(sender As Object, e As EventArgs) Handles BtnItmNew.Click
        ShowItmDetails(0)
    End Sub

    ''' <summary>
    ''' Binds the items DataTable built in NODE_DATA to DGV1; NODE_DATA refers to it as
    ''' BindingSource1.
    ''' </summary>
    Dim bindingSource1 As New BindingSource()

End Class
