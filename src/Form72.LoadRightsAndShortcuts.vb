' Prepares an entry form when it loads and controls its toolbar by the current user's rights. The
' Load handler designs the form and grid, hides and locks controls, and fills the combo boxes in
' the chosen language. It then calls F72Validty, which reads the user's rights into six shared
' flags (V72New to V72Prt) and disables the matching buttons. The EnabledChanged handler and the
' F5–F10 shortcuts check those same flags, so a disallowed action stays off whether it is reached
' by code, by mouse or by key.
Imports System.Data.OleDb

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in order: the grid is prepared before its headers are styled, and the rights
    ''' are read only after the buttons have been set up. Any failure goes to ERROR_CODE, and the
    ''' steps after it are skipped.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            msges()
            Call GForm_DESIGN("DesQut", "DesQut", Me, 1)
            Call GDataGV_PREPARE("DesQut", "DesQut", Me, DGV1, "تجهيز شبكة عرض السعر", "102")
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV1.EnableHeadersVisualStyles = False
            ' One style object is shared by every header cell, so a later change to CellStyle
            ' recolours all headers at once. Only the columns that exist at this point get it.
            Dim CellStyle = New DataGridViewCellStyle()
            CellStyle.BackColor = Color.LightBlue
            For r = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(r).HeaderCell.Style = CellStyle
            Next
            c1_72_MaxLen = DGV_Coln_MaxLen01(DES_PATH + "\DesQut.Mdb", "DesQut")
            C1.Visible = False
            CmbCurrency.Visible = False
            ' Setting Enabled to False raises EnabledChanged. That handler can only turn buttons
            ' off, so these lines cannot be undone by it.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            LOCK_OBJECTS()
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            PrepareDGVPopMenu(0)
            form6list = 6
            form15list = 401
            form27list = 4
            windno(72) = 1
            KeyPreview = True
            ButonsSize()
            curr_items(CmbCurrency)
            CombNoCopy01.Visible = False
            If LANG = 0 Then
                ' Both language branches use the same filters and differ only in the display
                ' column (Dname or Dname2). The table name is "Cod" plus the branch number, so
                ' branch 2 reads Cod2. A LANG other than 0 or 1 leaves both combos empty.
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbCustName)
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbSalesAcc)
            ElseIf LANG = 1 Then
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbCustName)
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbSalesAcc)
            End If
            FillCostCenters(CmbCostCenter)
            FILL_SalesMan(CmbSalesMan, Brn_NO)
            RdDlvryOk.Checked = True
            Dim strr As String = ""
            ' Only MaskedTextBoxes placed directly inside a GroupBox that sits directly on the
            ' form get the select-on-focus handler. Boxes nested deeper, or placed elsewhere, do
            ' not.
            For Each c As Control In Me.Controls
                If TypeOf c Is GroupBox Then
                    For Each co As System.Windows.Forms.Control In c.Controls
                        If TypeOf co Is MaskedTextBox Then
                            AddHandler co.GotFocus, AddressOf txtTextChanged
                        End If
                    Next
                End If
            Next
            ' Items are appended, so the first entry is index 0 and the second is index 1. A LANG
            ' other than 0 or 1 leaves the list empty.
            If LANG = 0 Then
                CmbDiscType.Items.Add("نسبة الخصم ")
                CmbDiscType.Items.Add("مبلغ الخصم ")
            ElseIf LANG = 1 Then
                CmbDiscType.Items.Add("Disc. percentage")
                CmbDiscType.Items.Add("Disc. amount")
            End If

            If ScreenFit = True Then
                Dim rz As New FormResizer
                ' Scales the form from a 1024×768 layout to the current screen.
                rz.ResizeForm(Me, 1024, 768)
            End If
            ' Runs after every button above has been configured, so the rights are applied last
            ' and the buttons stay disabled where a right is missing.
            F72Validty()
            CheckChange()
            Me.Cursor = Cursors.Arrow
            ' Both flags are cleared first, so afterwards they depend only on the returned string.
            Fix721Acc = False : Fix722Acc = False
            Dim ACC_Fix_Str As String = ""
            ACC_Fix_Str = Module1.AccUserFix(4, Fix721Acc, TxtCustNo, CmbCustName, Fix722Acc, LblSalesAccNo, CmbSalesAcc, False)
            ' Each of the first two characters of the string is a 0/1 switch: "10" sets only
            ' Fix721Acc and "01" sets only Fix722Acc. A string that is too short gives Val("") =
            ' 0, which leaves the flag False.
            If Val(Mid(Trim(ACC_Fix_Str), 1, 1)) = 1 Then Fix721Acc = True
            If Val(Mid(Trim(ACC_Fix_Str), 2, 1)) = 1 Then Fix722Acc = True
            ' Created at the end of loading so that all controls already exist when they are
            ' bound.
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Reads the current user's rights for this form from UserValdty. The match is by user,
    ''' location type, location code and branch.
    ''' </summary>
    Private Sub F72Validty()
        Try
            Dim comm As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            comm = New OleDbConnection(SqlProviderStr)
            da = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", comm)
            ' OleDb binds "?" markers by position, not by name, so these four AddWithValue calls
            ' must stay in the same order as the placeholders.
            da.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(Module1.USERNO))
            da.SelectCommand.Parameters.AddWithValue("@ftype", Trim(Module1.LOC_TYPE))
            da.SelectCommand.Parameters.AddWithValue("@code", Trim(Module1.GetLocNo(Module1.LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            dt = New DataTable("CustTbl")
            da.Fill(dt)

            ' Only the first matching row is used. With no row, the flags keep their earlier
            ' values and no button is changed. An empty Chk column likewise leaves its flag as it
            ' was.
            If dt.Rows.Count > 0 Then
                If Trim(dt.Rows(0)("Chk075").ToString) <> "" Then V72New = dt.Rows(0)("Chk075")
                If Trim(dt.Rows(0)("Chk076").ToString) <> "" Then V72Edit = dt.Rows(0)("Chk076")
                If Trim(dt.Rows(0)("Chk077").ToString) <> "" Then V72Del = dt.Rows(0)("Chk077")
                If Trim(dt.Rows(0)("Chk078").ToString) <> "" Then V72Rev = dt.Rows(0)("Chk078")
                If Trim(dt.Rows(0)("Chk079").ToString) <> "" Then V72Sav = dt.Rows(0)("Chk079")
                If Trim(dt.Rows(0)("Chk080").ToString) <> "" Then V72Prt = dt.Rows(0)("Chk080")
                ' Unlike the other columns, Chk129 being True removes something: it hides the cost
                ' box and its label.
                If Trim(dt.Rows(0)("Chk129").ToString) <> "" AndAlso dt.Rows(0)("Chk129") = True Then TxtInvCost.Visible = False : Label17.Visible = False
                If V72New = False Then BtnNew.Enabled = False
                If V72Edit = False Then BtnEdit.Enabled = False
                If V72Del = False Then BtnDelete.Enabled = False
                If V72Rev = False Then BtnReview.Enabled = False
                If V72Sav = False Then BtnSave.Enabled = False
                If V72Prt = False Then Btnprint.Enabled = False
            End If
            ' Fill opens the connection itself when it is closed and closes it afterwards, so it
            ' is already closed when Close runs here.
            dt.Clear()
            da.Dispose()
            comm.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V72New = False : V72Edit = False : V72Del = False
            V72Rev = False : V72Sav = False : V72Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Any code that re-enables one of the six buttons triggers this handler, which switches the
    ''' button back off when its flag is False. The second change (True to False) raises the event
    ''' again, but setting Enabled to False once more changes nothing, so the handler does not loop.
    ''' Sender names are matched exactly, including "Btnprint".
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged _
                                                                                                  , BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V72New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V72Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V72Del = False Then BtnDelete.Enabled = False
                Case "BtnReview"
                    If V72Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V72Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V72Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' KeyPreview, set during Load, lets the form see keys before the focused control does. e is
    ''' never marked Handled, so the key still reaches that control too.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim control As Control = CType(sender, Control)
                ' The last True wraps focus from the last control back to the first.
                control.SelectNextControl(Me.ActiveControl, True, True, True, True)
                '''''''''Shortcut Keys
            ElseIf e.KeyCode = Keys.F5 Then  'New-مستند جديد
                If V72New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' After each shortcut the grid's current cell is cleared, and C1 is disabled
                    ' and hidden.
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then  'Edit-تعديل
                If V72Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then  'Delete-حذف
                ' F7, F8 and F9 set Checked before acting, while F5, F6 and F10 set it afterwards.
                ' Only F7 clears Checked again once it is done.
                If V72Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then  'Query-إستعلام
                If V72Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then  'Save-حفظ
                If V72Sav = True Then
                    BtnSave.Checked = True
                    ' Saves by calling SAVEE(0) directly rather than through a button click
                    ' handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then  'Print-طباعة
                If V72Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then  'Exit-خروج
                ' F11 is the only shortcut that does not check a rights flag.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is attached to GotFocus in Load. Selecting all the text means
    ''' that typing replaces the whole value.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' A sender that is not a MaskedTextBox fails this cast and goes to the error handler.
            ' Load attaches this handler only to MaskedTextBoxes.
            Dim TX As Object = CType(sender, System.Windows.Forms.MaskedTextBox)
            TX.Selectall()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
