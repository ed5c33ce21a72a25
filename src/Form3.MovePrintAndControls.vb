Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>The account a first press of BtnMove picked to move; "" when none.</summary>
    Dim MoveAccNo As String = ""
    ''' <summary>The tree's nodes being printed and the next one to print.</summary>
    Dim PrnNodes As New List(Of TreeNode)
    Dim PrnIndex As Integer = 0
    Private WithEvents PDocTree As New System.Drawing.Printing.PrintDocument

    ''' <summary>
    ''' The pressed mode button is shown in the pressed colours, the others in the idle ones, as
    ''' the cost centres tree (Form26) shows them; the buttons' row takes them when it is drawn.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnMove.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged, FLP1.Paint
        Try
            For Each Rb As RadioButton In FLP1.Controls.OfType(Of RadioButton)()
                If Rb.Checked = True Then
                    Rb.ForeColor = Color.White
                    Rb.BackColor = Color.FromArgb(202, 206, 200)
                Else
                    Rb.ForeColor = Color.Black
                    Rb.BackColor = Color.FromArgb(212, 226, 250)
                End If
            Next
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Moves a sub-account under another general account in two presses: the first takes the
    ''' selected sub-account (shown blue), the second the selected account as its new parent. The
    ''' account keeps its number; it and its own accounts go to the levels under the new parent,
    ''' and its opening balance and movements leave the old parents and join the new ones
    ''' (ADD_DOLDACC, ADD_MOVMENT). The account itself, one below it or its own parent end the
    ''' move; an individual account cannot be a parent (as BtnNew refuses).
    ''' </summary>
    Private Sub BtnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMove.Click
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            If MoveAccNo = "" Then
                If TrV1.SelectedNode.Parent Is Nothing Or STAT <> 0 Then
                    BtnMove.Checked = False
                    Exit Sub
                End If
                MoveAccNo = TrV1.SelectedNode.Name
                TrV1.SelectedNode.ForeColor = Color.Blue
                Exit Sub
            End If
            Dim TAccNo As String = MoveAccNo
            MoveAccNo = ""
            BtnMove.Checked = False
            Dim Nod() As TreeNode = TrV1.Nodes.Find(TAccNo, True)
            If Nod.Length = 0 Then Exit Sub
            Nod(0).ForeColor = Color.Empty
            Dim NewPar As TreeNode = TrV1.SelectedNode
            If Nod(0).Parent Is NewPar Then Exit Sub
            Dim N As TreeNode = NewPar
            Do While N IsNot Nothing
                If N Is Nod(0) Then Exit Sub
                N = N.Parent
            Loop
            Dim Par As DataTable = Qry("SELECT DLEVEL , DSECONDRY FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", NewPar.Name)
            Dim Acc As DataTable = Qry("SELECT * FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", TAccNo)
            If Par.Rows.Count = 0 Or Acc.Rows.Count = 0 Then Exit Sub
            If Not (Par.Rows(0).Item("DSECONDRY").ToString = "True" Or Val(Par.Rows(0).Item("DSECONDRY").ToString) <> 0) Then
                MsgBox(MSGS_FTRE(27), MsgBoxStyle.Critical, "رساله تنبيــه")
                Exit Sub
            End If
            Dim R As DataRow = Acc.Rows(0)
            Dim OpDb As Double = Val(R.Item("DOLDACC1").ToString), OpCr As Double = Val(R.Item("DOLDACC2").ToString)
            Dim MvDb As Double = Val(R.Item("DDACC").ToString), MvCr As Double = Val(R.Item("DCACC").ToString)
            If OpDb <> 0 Or OpCr <> 0 Then ADD_DOLDACC(TAccNo, -OpDb, -OpCr, 0)
            If MvDb <> 0 Or MvCr <> 0 Then ADD_MOVMENT(TAccNo, -MvDb, -MvCr, "Cod" & Brn_NO, "Cod" & Brn_NO, 0, 0)
            Dim Sons As New List(Of TreeNode)
            GetAllNodes(Nod(0), Sons)
            Dim Conn As New OleDb.OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As New OleDb.OleDbCommand("UPDATE Cod" & Brn_NO & " SET DCODE2 = ? WHERE DCODE1 = ?", Conn)
            comm.Parameters.AddWithValue("?", NewPar.Name)
            comm.Parameters.AddWithValue("?", TAccNo)
            comm.ExecuteNonQuery()
            comm.Dispose()
            For Each S As TreeNode In Sons
                comm = New OleDb.OleDbCommand("UPDATE Cod" & Brn_NO & " SET DLEVEL = DLEVEL + ? WHERE DCODE1 = ?", Conn)
                comm.Parameters.AddWithValue("?", Val(Par.Rows(0).Item("DLEVEL").ToString) + 1 - Val(R.Item("DLEVEL").ToString))
                comm.Parameters.AddWithValue("?", S.Name)
                comm.ExecuteNonQuery()
                comm.Dispose()
            Next
            Conn.Close()
            If OpDb <> 0 Or OpCr <> 0 Then ADD_DOLDACC(TAccNo, OpDb, OpCr, 0)
            If MvDb <> 0 Or MvCr <> 0 Then ADD_MOVMENT(TAccNo, MvDb, MvCr, "Cod" & Brn_NO, "Cod" & Brn_NO, 0, 0)
            ReLoadTree()
            Nod = TrV1.Nodes.Find(TAccNo, True)
            If Nod.Length > 0 Then TrV1.SelectedNode = Nod(0)
            TrV1.Select()
            NODE_DATA()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Prints the accounts tree in the print preview, as the vouchers are printed (Form12): one
    ''' line an account, its number and name, indented by its level.
    ''' </summary>
    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            PrnNodes = GetAllNodes()
            PrnIndex = 0
            Dim PrvDlg As New PrintPreviewDialog
            PrvDlg.Document = PDocTree
            PrvDlg.ShowDialog()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One page of the tree: the window's title, then the accounts from PrnIndex on while they fit,
    ''' right to left in Arabic (LANG 0). After the last page the next print starts again at the top.
    ''' </summary>
    Private Sub PDocTree_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PDocTree.PrintPage
        Try
            Dim F As New Font("Tahoma", 10)
            Dim Sf As New StringFormat
            If LANG = 0 Then Sf.Alignment = StringAlignment.Far
            Dim Y As Single = e.MarginBounds.Top
            e.Graphics.DrawString(Me.Text, New Font("Tahoma", 12, FontStyle.Bold), Brushes.Black, New RectangleF(e.MarginBounds.Left, Y, e.MarginBounds.Width, 24), Sf)
            Y += 30
            Do While PrnIndex < PrnNodes.Count AndAlso Y + F.Height <= e.MarginBounds.Bottom
                Dim N As TreeNode = PrnNodes(PrnIndex)
                Dim Indent As Single = N.Level * 20
                e.Graphics.DrawString(N.Name & "   " & N.Text, F, Brushes.Black, New RectangleF(e.MarginBounds.Left + If(LANG = 0, 0, Indent), Y, e.MarginBounds.Width - Indent, F.Height + 2), Sf)
                Y += F.Height + 4
                PrnIndex += 1
            Loop
            e.HasMorePages = PrnIndex < PrnNodes.Count
            If Not e.HasMorePages Then PrnIndex = 0
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The chosen currency's rate (PRICE of the branch's currencies table) is shown beside it, as
    ''' the individual account screen (Form28) shows it.
    ''' </summary>
    Private Sub CombCurr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombCurr.SelectedIndexChanged
        Try
            Dim dt As DataTable = Qry("SELECT PRICE FROM CURR" & Brn_NO & " WHERE CURR = ?", Trim(CombCurr.Text))
            TXTSARFPRICE.Text = If(dt.Rows.Count > 0, FormatNumber(Val(dt.Rows(0).Item("PRICE").ToString), DECIMAL_NO), "")
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Gives the account being added or edited the chosen currency (savee keeps it in DCURR): its
    ''' opening balance in that currency, at the currency's rate, becomes the opening balance.
    ''' </summary>
    Private Sub BtnCurr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCurr.Click
        Try
            If Not (STAT = 1 Or STAT = 2 Or STAT = 3) Or CombCurr.SelectedIndex < 0 Then Exit Sub
            Dim Rate As Double = Val(Replace(TXTSARFPRICE.Text, ",", ""))
            If Val(Replace(TxtOpBCurrDb.Text, ",", "")) <> 0 Or Val(Replace(TxtOpBCurrCr.Text, ",", "")) <> 0 Then
                TxtOpBDb.Text = FormatNumber(Val(Replace(TxtOpBCurrDb.Text, ",", "")) * Rate, DECIMAL_NO)
                TxtOpBCr.Text = FormatNumber(Val(Replace(TxtOpBCurrCr.Text, ",", "")) * Rate, DECIMAL_NO)
            End If
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The opening balance in the currency, as the local one (TxtOpBDb_LostFocus): debit and credit
    ''' are exclusive and shown to DECIMAL_NO places.
    ''' </summary>
    Private Sub TxtOpBCurr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBCurrDb.LostFocus, TxtOpBCurrCr.LostFocus
        Dim Other As TextBox = If(sender Is TxtOpBCurrDb, TxtOpBCurrCr, TxtOpBCurrDb)
        If Val(Replace(sender.Text, ",", "")) > 0 Then Other.Text = FormatNumber(0, DECIMAL_NO)
        sender.Text = FormatNumber(Val(Replace(sender.Text, ",", "")), DECIMAL_NO)
    End Sub

    ''' <summary>
    ''' Adds an operation of the fixed asset shown to its register (ARFix, through
    ''' Save_AddRem_asset, which the depreciation report reads): an addition with its yearly
    ''' depreciation rate, or a removal as a negative amount with none (as the asset exclusion,
    ''' Form36, writes one), then lists the register again.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Try
            Dim dt As DataTable = Qry("SELECT DCODE1 , DNAME , DCODE2 FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 And DCODE1 = ?", Trim(Txtaccno.Text))
            If dt.Rows.Count = 0 Or Val(Replace(TxtAddRemAmount.Text, ",", "")) = 0 Then Exit Sub
            If Not IsDate(Replace(TxtAddRemDate.Text, " ", "")) Then
                MsgBox("خطا بصيغة التاريخ" & vbCrLf & " Error in date format ", MsgBoxStyle.Critical, "رساله تنبيه .. Alarm Message")
                TxtAddRemDate.Select()
                Exit Sub
            End If
            Dim TRemove As Boolean = (CmbAddRemType.SelectedIndex = 1)
            Dim TAmount As Double = Val(Replace(TxtAddRemAmount.Text, ",", ""))
            Save_AddRem_asset("003", "", Trim(Txtaccno.Text), Trim(dt.Rows(0).Item("DNAME").ToString), Trim(dt.Rows(0).Item("DCODE2").ToString), Trim(Txtparaccname.Text),
                              If(TRemove, -TAmount, TAmount), DateValue(Replace(TxtAddRemDate.Text, " ", "")), If(TRemove, 0, CInt(Val(TxtAddRemPers.Text))), 0, "",
                              Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), USERNO, If(USERNAME, ""), Now, Now, Now, Now)
            TxtAddRemAmount.Text = ""
            AddRemRows()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the register row chosen in the grid, asked for as the vouchers ask before they drop
    ''' a line (Form39).
    ''' </summary>
    Private Sub BtnDelRecrd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelRecrd.Click
        Try
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            If MsgBox(If(LANG = 1, "Are you sure you want to delete the current record?", "هل تريد بالتاكيد حذف السجل الحالي"), MsgBoxStyle.OkCancel, If(LANG = 1, "confirmation message", "رسالة تاكيد")) <> MsgBoxResult.Ok Then Exit Sub
            Dim Conn As New OleDb.OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim comm As New OleDb.OleDbCommand("DELETE FROM ARFix" & Brn_NO & " WHERE DNUM = ?", Conn)
            comm.Parameters.AddWithValue("?", Val(DGV1.CurrentRow.Cells(0).Value.ToString))
            comm.ExecuteNonQuery()
            comm.Dispose() : Conn.Close()
            AddRemRows()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The register of the account shown (ARFix rows of its number) in date order; the row's key
    ''' DNUM stays hidden in the first column.
    ''' </summary>
    Private Sub AddRemRows()
        DGV1.DataSource = Qry("SELECT DNUM , FIXDATE , FIX_AMOUNT , DEP_PER FROM ARFix" & Brn_NO & " WHERE FIX_ACCNO = ? ORDER BY FIXDATE , DNUM", Trim(Txtaccno.Text))
        If DGV1.Columns.Count > 0 Then DGV1.Columns(0).Visible = False
    End Sub

    ''' <summary>
    ''' The reason of a stop and the notes are written only while their boxes are ticked.
    ''' </summary>
    Private Sub ChkAccStop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAccStop.CheckedChanged, ChkAccNotes.CheckedChanged
        TxtAccStop.Enabled = ChkAccStop.Checked
        TxtAccNotes.Enabled = ChkAccNotes.Checked
    End Sub

    ''' <summary>
    ''' The type lists share one place beside the kind caption: general shows the account type
    ''' (Combtype1), individual the kind (CmbSubtype1: customer, supplier, ...), however the box is
    ''' ticked (a click, a new account, the account shown).
    ''' </summary>
    Private Sub Chkgeneral_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chkgeneral.Click, Chkindivd.Click, Chkgeneral.CheckedChanged, Chkindivd.CheckedChanged
        Combtype1.Visible = Chkgeneral.Checked
        CmbSubtype1.Visible = Chkindivd.Checked
    End Sub

    Private Sub Combtype1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combtype1.VisibleChanged, CmbSubtype1.VisibleChanged
        LblSubType1.Visible = Combtype1.Visible Or CmbSubtype1.Visible
    End Sub

    ''' <summary>
    ''' The depreciation and register tabs serve the fixed assets only: main type 1 with type 2,
    ''' the accounts Get_Cplx_Account takes for assets.
    ''' </summary>
    Private Sub Combtype1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combtype1.SelectedIndexChanged, Combtype0.SelectedIndexChanged
        TabCtrl2.Enabled = (Combtype0.SelectedIndex = 0 And Combtype1.SelectedIndex = 1)
        ' An asset's register takes the place of the details tabs, in front of them.
        TabCtrl2.Bounds = TabCtrl1.Bounds
        If TabCtrl2.Enabled Then TabCtrl2.BringToFront() Else TabCtrl2.SendToBack()
    End Sub

    ''' <summary>
    ''' The accumulated depreciation and the depreciation expense accounts chosen by name put their
    ''' numbers beside them (ACCUMULATECODE, DDEP_CODE, which savee keeps).
    ''' </summary>
    Private Sub CmbCplxAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCplxAcc.SelectedIndexChanged, CmbDepAcc.SelectedIndexChanged
        Try
            Dim dt As DataTable = Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 And " & If(LANG = 1, "DNAME2", "DNAME") & " = ?", Trim(sender.Text))
            If dt.Rows.Count = 0 Then Exit Sub
            If sender Is CmbCplxAcc Then TxtCplxAcc.Text = Trim(dt.Rows(0).Item("DCODE1").ToString) Else TxtDepAcc.Text = Trim(dt.Rows(0).Item("DCODE1").ToString)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The yearly depreciation: the purchase value at the rate typed.
    ''' </summary>
    Private Sub TxtDepPrs_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDepPrs.LostFocus
        TxtDepVal.Text = FormatNumber(Val(Replace(TxtPrchVal.Text, ",", "")) * Val(TxtDepPrs.Text) / 100, DECIMAL_NO)
    End Sub

    ''' <summary>
    ''' A new account number already in Cod is warned about and selected for retyping, with the
    ''' message BtnSave gives, as the other trees (Form26, Form46) check it on leaving the box.
    ''' </summary>
    Private Sub Txtaccno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtaccno.LostFocus
        Try
            If Not (STAT = 1 Or STAT = 2) Or Trim(Txtaccno.Text) = "" Then Exit Sub
            If ChkDocNoDuplicat("", " Cod" & Brn_NO, " DCode1 ", Trim(Txtaccno.Text)) = True Then
                MsgBox(MSGS_FTRE(45), MsgBoxStyle.Critical, MSGS_FTRE(26))
                Txtaccno.SelectionStart = 0
                Txtaccno.SelectionLength = Len(Txtaccno.Text)
                Txtaccno.Select()
            End If
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A name another account already has is warned about and selected, as the item tree (Form46)
    ''' checks it: a new sub-account against every account, an edit against the others.
    ''' </summary>
    Private Sub Txtaccar_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtaccar.LostFocus
        Try
            If Not (STAT = 2 Or STAT = 3) Or Trim(Txtaccar.Text) = "" Then Exit Sub
            Dim dt As DataTable = Qry("SELECT DCODE1 FROM Cod" & Brn_NO & " WHERE DNAME = ?", Trim(Txtaccar.Text))
            For Each R As DataRow In dt.Rows
                If STAT = 2 Or Trim(R.Item("DCODE1").ToString) <> Trim(Txtaccno.Text) Then
                    MsgBox(If(LANG = 1, "This account name already exists", "اسم الحساب موجود مسبقا"), MsgBoxStyle.Critical, If(LANG = 1, "Alert", "رسالة تنبيه"))
                    Txtaccar.SelectionStart = 0
                    Txtaccar.SelectionLength = Len(Txtaccar.Text)
                    Txtaccar.Select()
                    Exit For
                End If
            Next
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then PopUpMenu.Show(MousePosition)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen (its design table EFIXTREE, which
    ''' DESIGN_PROPERTIES reads) and makes its controls movable, as the archives tree (Form51)
    ''' does; the mode buttons stay fixed.
    ''' </summary>
    Private Sub ReDesWindow03TSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow03TSM.Click
        If worker Is Nothing Then worker = New MoveResizeControl.controlHandler
        oList03.Clear()
        oList03 = FindAllChildren(Me)
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "EFIXTREE"
        Form85.TxtDsnTbl.Text = "EFIXTREE"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound03 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList03
            myObj.Enabled = True
            If Bound03 Then Continue For
            If Not (Trim(myObj.Name) = "BtnRoot" Or Trim(myObj.Name) = "BtnNew" Or Trim(myObj.Name) = "BtnEdit" Or Trim(myObj.Name) = "BtnDelete" Or Trim(myObj.Name) = "BtnSave" Or Trim(myObj.Name) = "BtnMove" Or Trim(myObj.Name) = "Btnprint" Or Trim(myObj.Name) = "BtnTree" Or Trim(myObj.Name) = "BtnExit") Then
                If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                    rc = New ResizeableControl(myObj)
                Else
                    worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
                End If
            End If
        Next
        worker.bindControls()
    End Sub

    ''' <summary>
    ''' A right-click selects the account under the cursor (raising AfterSelect) and offers its
    ''' statement for an account with no accounts under it, as the item tree (Form46) does.
    ''' </summary>
    Private Sub TrV1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles TrV1.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then Exit Sub
        TrV1.SelectedNode = TrV1.GetNodeAt(e.X, e.Y)
        If TrV1.SelectedNode Is Nothing Then Exit Sub
        If TrV1.SelectedNode.Nodes.Count > 0 Then Exit Sub
        TreeContextMenu.Show(TrV1, New System.Drawing.Point(e.X, e.Y))
    End Sub

    Private Sub STMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles STMenu.Click
        ' Uses the name and number boxes, which NODE_DATA filled from the selected node.
        Form7.StatmentReport(Trim(Txtaccar.Text), Trim(Txtaccno.Text), True)
    End Sub

    ''' <summary>
    ''' The tree shows when it has the focus in the pale yellow of the screen's labels.
    ''' </summary>
    Private Sub TrV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrV1.GotFocus, TrV1.LostFocus
        TrV1.BackColor = If(TrV1.Focused, Color.FromArgb(255, 255, 192), Color.White)
    End Sub

End Class
