' When the form loads, it sets up the delivery grid and the on-screen controls, then reads the
' current user's rights and stores them in six flags. The flags control the New, Edit, Delete,
' Review, Save and Print buttons. They are applied at three points: F73Validty turns buttons off
' when it reads them, the EnabledChanged handler turns a button back off whenever it is enabled
' without its right, and the function-key handler checks the same flag before running a button's
' action. Every method sends exceptions to ERROR_CODE with the form title, the method name and the
' tail of the stack trace.
Imports System.Data.OleDb
Imports System.Resources
Imports System.Reflection
Imports MoveResizeControl
Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    Private Sub Ftree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            msges()
            GForm_DESIGN("DesDelvVou", "DesDelvVou", Me, 1)
            '===============================================================================================
            GDataGV_PREPARE("DesDelvVou", "DesDelvVou", Me, DGV1, "تجهيز شبكة اذن التسليم", "102")

            '========================DataGridView =========================================
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Header visual styles must be off, or the shared LightBlue header style set below
            ' would not show.
            DGV1.EnableHeadersVisualStyles = False
            ' One style object is shared by every header cell, so a later change to it affects all
            ' columns at once.
            Dim col_Header_Style As New DataGridViewCellStyle
            col_Header_Style.BackColor = Color.LightBlue
            For K = 0 To Me.DGV1.ColumnCount - 1
                DGV1.Columns(K).HeaderCell.Style = col_Header_Style
            Next
            '================================================================================
            c1_73_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesDelvVou.Mdb", "DesDelvVou")
            C1.Visible = False
            '(البدء  ادخال البيانات  (عمود الكود
            CmbCurrency.Visible = False
            ' Setting these to False raises the EnabledChanged handler, which can only turn
            ' buttons off, so this cannot re-enable anything.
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
            '============================================================================

            '============================================================================
            windno(73) = 1
            ' KeyPreview lets Form2_KeyDown see Enter and F5–F11 before the focused control
            ' handles them.
            KeyPreview = True
            ButonsSize()
            curr_items(Me.CmbCurrency)
            FillCostCenters(CmbCostCenter)
            FILL_SalesMan(CmbSalesMan, Brn_NO)
            RdDlvryOk.Checked = True
            '=========================================================================================
            Dim LOC_No = ""
            '========================================================
            For Each c As Control In Me.Controls
                If TypeOf c Is GroupBox Then
                    For Each ctxt As Control In c.Controls
                        If TypeOf ctxt Is MaskedTextBox Then
                            AddHandler ctxt.GotFocus, AddressOf Me.txtTextChanged
                        End If
                    Next
                End If
            Next
            ' The form is rescaled only when ScreenFit is set, and 1024 by 768 is passed as the
            ' size to fit to.
            If ScreenFit Then
                Dim r As New FormResizer
                r.ResizeForm(Me, 1024, 768)
            End If

            ' Rights are read after the initial button setup above, so any button the user lacks
            ' rights for is turned off on top of that setup.
            F73Validty()
            CheckChange()
            Cursor = Cursors.Arrow
            worker = New controlHandler()
            worker.bindControls()
            worker.deselectAll()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loads the user's rights for the current user, location type, location code and branch, then
    ''' copies them into the V73 flags and disables each matching button that is not allowed.
    ''' </summary>
    Private Sub F73Validty()
        Try
            Dim dscmd1 As New OleDbDataAdapter
            Dim cn As New OleDbConnection
            Dim dsrec1 As New DataTable
            cn = New OleDbConnection(SqlProviderStr)
            ' OleDb binds "?" placeholders by position, so the four AddWithValue calls must stay
            ' in this order; their names are not used for matching.
            dscmd1 = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", cn)
            dscmd1.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            dscmd1.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            dscmd1.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            dscmd1.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            dsrec1 = New DataTable("CustTbl")
            dscmd1.Fill(dsrec1)
            ' If no row matches, the flags keep their earlier values and no button is changed
            ' here.
            If dsrec1.Rows.Count > 0 Then
                ' A DBNull or blank column leaves the flag untouched, because DBNull.ToString
                ' gives an empty string.
                If Trim(dsrec1.Rows(0)("Chk099").ToString) <> "" Then V73New = dsrec1.Rows(0)("Chk099")
                If Trim(dsrec1.Rows(0)("Chk100").ToString) <> "" Then V73Edit = dsrec1.Rows(0)("Chk100")
                If Trim(dsrec1.Rows(0)("Chk101").ToString) <> "" Then V73Del = dsrec1.Rows(0)("Chk101")
                If Trim(dsrec1.Rows(0)("Chk102").ToString) <> "" Then V73Rev = dsrec1.Rows(0)("Chk102")
                If Trim(dsrec1.Rows(0)("Chk103").ToString) <> "" Then V73Sav = dsrec1.Rows(0)("Chk103")
                If Trim(dsrec1.Rows(0)("Chk104").ToString) <> "" Then V73Prt = dsrec1.Rows(0)("Chk104")
                ' A true Chk129 hides the cost box and its label. A null or false value leaves
                ' them as they are.
                If Not IsDBNull(dsrec1.Rows(0)("Chk129")) AndAlso dsrec1.Rows(0)("Chk129") = True Then 'sales cost 
                    Me.TxtInvCost.Visible = False
                    Me.Label17.Visible = False
                End If
                ' These lines only ever disable buttons; a true flag does not switch a button on.
                If V73New = False Then BtnNew.Enabled = False
                If V73Edit = False Then BtnEdit.Enabled = False
                If V73Del = False Then BtnDelete.Enabled = False
                If V73Rev = False Then BtnReview.Enabled = False
                If V73Sav = False Then BtnSave.Enabled = False
                If V73Prt = False Then Btnprint.Enabled = False
            End If
            dsrec1.Clear()
            dscmd1.Dispose()
            cn.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V73New = False : V73Edit = False : V73Del = False
            V73Rev = False : V73Sav = False : V73Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Catches any attempt to enable one of the six guarded buttons and turns it straight back off
    ''' if its flag is False. Setting False on a button that is already disabled fires no further
    ''' event, so this handler does not loop.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As System.Object, e As EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' The sender's name is read late-bound, and only these six exact names are acted on.
            Dim whichBut = Trim(sender.name)
            Select Case whichBut
                Case "BtnNew"
                    If V73New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V73Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V73Del = False Then BtnDelete.Enabled = False
                Case "BtnReview" 'اظهر
                    If V73Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V73Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V73Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Maps keyboard shortcuts to the toolbar actions. Each function key from F5 to F10 checks its
    ''' V73 flag first, so a shortcut cannot bypass a missing right; F11 (exit) has no check.
    ''' </summary>
    Private Sub Form2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim tb As Control
                tb = CType(sender, Control)
                ' The arguments mean forward order, tab stops only, nested controls included, and
                ' wrap to the first control after the last.
                tb.SelectNextControl(ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                If V73New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' After the action, clearing the current cell and hiding C1 leaves no grid
                    ' cell or code entry active.
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V73Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V73Del = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    ' Delete is shown as checked only while its click handler runs and is
                    ' unchecked again afterwards.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V73Rev = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V73Sav = True Then
                    BtnSave.Checked = True
                    ' F9 calls SAVEE(0) directly rather than the Save button's click handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V73Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Attached to GotFocus on the masked text boxes, despite its name. It selects the whole text
    ''' so that typing replaces the old value.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim txt As Object
            txt = CType(sender, MaskedTextBox)
            ' SelectAll is called late-bound on an Object variable; the CType above throws first
            ' if the sender is not a MaskedTextBox.
            txt.Selectall()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
