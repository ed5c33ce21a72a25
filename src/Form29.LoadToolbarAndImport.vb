Imports System.Data.OleDb
Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Private Sub Ftree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' MSGS29 is filled first because BtnDelete_Click reads its entries 0, 5, 7 and 12 by
        ' position, so the IndxNO order of the design rows decides which text each prompt shows.
        Try
            ' The screen's messages are the TASK '900' rows of its design table, as Form54's Load reads them.
            MSGS29 = GFilListStrngForMsgs(DES_PATH & "\DesDelvVou.MDB", " DesDelvVou", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesDelvVou WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
            GForm_DESIGN("DesDelvVou", "DesDelvVou", Me, 1)
            '===============================================================================================
            GDataGV_PREPARE("DesDelvVou", "DesDelvVou", Me, DGV1, "تجهيز شبكة التحويل المحلي", "102")

            '========================DataGridView =========================================
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Without this, the grid draws its headers in the system visual style and ignores the
            ' BackColor set just below.
            DGV1.EnableHeadersVisualStyles = False
            ' The loop covers the columns GDataGV_PREPARE has just created, so this block must
            ' stay after that call.
            Dim col_Header_Style As New DataGridViewCellStyle
            col_Header_Style.BackColor = Color.LightBlue
            For K = 0 To Me.DGV1.ColumnCount - 1
                DGV1.Columns(K).HeaderCell.Style = col_Header_Style
            Next
            '================================================================================
            c1_29_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesDelvVou.Mdb", "DesDelvVou")
            ' C1 is the grid's entry box. It stays hidden until a cell is being edited.
            C1.Visible = False
            '(البدء  ادخال البيانات  (عمود الكود
            CmbCurrency.Visible = False
            ' Save and Delete start off and the mode handlers switch them: New and Edit turn Save
            ' on and Delete off, and Review does the reverse.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            ' LOCK_OBJECTS makes the number, notes, reference and cost boxes read-only and
            ' disables CombNo and the grid, so nothing can be typed until a mode is chosen.
            LOCK_OBJECTS()
            ' The number combo, its BDN and BUP arrows, BtnSearch and BtnImpData start hidden.
            ' BtnNew_Click shows TXTNO and BtnImpData, while BtnEdit_Click and BtnREVIEW_Click
            ' show the combo group instead.
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            ' These fields are shared with code outside this form. ItmName_info01 sets form6list
            ' to 7304 just before it opens Form45, and nothing shown here sets it back to 6.
            form6list = 6
            form15list = 401
            form27list = 4
            '============================================================================

            '============================================================================
            windno(29) = 1
            ' Lets the form's KeyDown see Enter and the function keys before the focused control
            ' does.
            KeyPreview = True
            ButonsSize()
            curr_items(Me.CmbCurrency)
            ' CmbCostCenter and CmbSalesMan, like CmbStorName below, are later set by Text in
            ' IMPORTDATA from a stored voucher.
            FillCostCenters(CmbCostCenter)
            FILL_SalesMan(CmbSalesMan, Brn_NO)
            ' The target stores: the branch's other warehouses (Wshow FTYPE '4'), read as IMPORTDATA reads.
            Dim WhsDa As New OleDbDataAdapter("SELECT Name FROM Wshow WHERE FTYPE = '4' And BRAN = ? And CODE <> ? ORDER BY CODE", New OleDbConnection(SqlProviderStr))
            ' OLE DB binds the two markers in order, so the branch number must be added before the
            ' warehouse code that is left out of the list.
            WhsDa.SelectCommand.Parameters.AddWithValue("?", Trim(Brn_NO))
            WhsDa.SelectCommand.Parameters.AddWithValue("?", Trim(WrHouse_NO))
            Dim WhsDt As New DataTable("WhsTbl")
            ' Fill opens the connection when it is closed and closes it again afterwards, so no
            ' explicit Open is needed.
            WhsDa.Fill(WhsDt)
            WhsDa.Dispose()
            ' Store names are added as trimmed strings. IMPORTDATA later sets CmbStorName.Text
            ' from the trimmed BANK_NAME field, so a stored name matches an entry only when the
            ' texts are identical.
            For Each R As DataRow In WhsDt.Rows
                CmbStorName.Items.Add(Trim(R.Item("Name").ToString))
            Next
            ' CLEAR_ALL does not touch this option, so the choice carries over from one voucher to
            ' the next.
            RdDlvryOk.Checked = True
            '=========================================================================================
            Dim LOC_No = ""
            '========================================================
            If ScreenFit Then
                Dim r As New FormResizer
                r.ResizeForm(Me, 1024, 768)
            End If

            ' Change tracking is wired only after every box and the grid have been filled, so
            ' these initial assignments raise no SomethingChanged calls.
            CheckChange()
            Cursor = Cursors.Arrow
            ' Form29 is a copy of the delivery voucher screen (Form73) and uses its layout tables.
            ' Created last, so it binds the controls in their final layout after resizing.
            worker = New controlHandler()
            worker.bindControls()
            worker.deselectAll()

        Catch ex As Exception
            ' Every handler in this form reports failures the same way. ERROR_CODE gets the quoted
            ' message, the form title and method name joined by a colon, the error number and the
            ' tail of the stack trace, and the exception goes no further.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the toolbar. Enter acts like Tab, and F5 to F11 run New, Edit,
    ''' Delete, Review, Save, Print and Exit, each only when its V73 flag is True.
    ''' </summary>
    Private Sub Form2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The sender here is the form. Focus moves to the next tab stop after the active
            ' control, going into containers and wrapping at the end.
            If e.KeyCode = Keys.Enter Then
                ' e.Handled is left False, so after focus moves, the key still reaches the control
                ' that had it, such as CombNo, whose own KeyDown reloads on Enter.
                Dim tb As Control
                tb = CType(sender, Control)
                tb.SelectNextControl(ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                ' Checked is set after BtnNew_Click returns, even when ChangeCase29 made that
                ' handler exit without changing the mode.
                If V73New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' Clearing CurrentCell and hiding C1 stops the grid's editing box from staying
                    ' over a cell after the mode changes.
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V73Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                ' The Delete button is checked only while the delete runs, then cleared so it does
                ' not stay selected.
                If V73Del = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    BtnDelete.Checked = True
                    ' BtnDelete_Click ends by running the Review handler and checking BtnReview,
                    ' unless CombNo was empty. So after F7 the form is in review mode whatever the
                    ' answer was.
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                ' For delete and review, the grid cell is cleared and the C1 editor hidden before
                ' the action runs. For the other keys this happens after.
                If V73Rev = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V73Sav = True Then
                    ' The key calls SAVEE with 0 directly rather than going through a button
                    ' handler. The grid cell and editor are cleared only after it returns.
                    BtnSave.Checked = True
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V73Prt = True Then
                    ' The preview dialog is modal, so Checked is set and the editor hidden only
                    ' after the preview window closes.
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                ' Exit is the only key not gated by a permission flag.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enters new mode. It asks ChangeCase29 first and stops if that returns False. It then unlocks
    ''' the fields, swaps CombNo for TXTNO, shows the import button, empties the form and puts in
    ''' the number SERIAL_VOU returns.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase29()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged73 = False
            ' BTN_STAT is the mode the other handlers read: 1 is new, 2 edit and 3 review.
            ' SomethingChanged counts edits only in 1 and 2, IMPORTDATA and the two number combos
            ' pick their source by it, and TXTNO_LostFocus checks duplicates only in 1.
            BTN_STAT = 1 '1 means new addition
            UNLOCK_OBJECTS()
            If TXTNO.Visible = False Then
                TXTNO.Text = ""
                TXTNO.Visible = True
            End If
            If CombNo.Visible = True Then
                CombNo.Text = ""
                CombNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
                BtnSearch.Visible = False
            End If
            ' Only new mode offers the import. In this mode CombNoCopy01 is the combo whose
            ' selection loads a stored transfer's lines into the emptied form.
            BtnImpData.Visible = True
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The location key LOC_TYPE & GetLocNo(LOC_TYPE), the type 029 and the form Tag are
            ' the same keys that FIL_BRNNO_LIST, IMPORTDATA, DELETE_INV and the print filter use.
            ' A voucher numbered here is therefore found again by them.
            TXTNO.Text = SERIAL_VOU("SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            TXTNO.Select()
            ' The flag is reset again at the end. BTN_STAT is already 1 when CLEAR_ALL and the new
            ' number change the text boxes, and their TextChanged handlers would otherwise leave
            ' the flag set on a form the user has not touched.
            SmethngChnged73 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode with the same gate and flag handling as New. Here the number is picked from
    ''' CombNo, which FIL_BRNNO_LIST fills with the stored numbers; choosing one loads it through
    ''' CombNo_SelectedIndexChanged.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase29()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged73 = False
            BTN_STAT = 2 ' 2 means Editing
            UNLOCK_OBJECTS()
            If TXTNO.Visible = True Then
                TXTNO.Visible = False : TXTNO.Text = ""
            End If
            If CombNo.Visible = False Then
                CombNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
                CombNo.Text = ""
            End If
            BtnImpData.Visible = False
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The list is filled after CLEAR_ALL. Binding a non-empty list can select its first
            ' number, which raises CombNo_SelectedIndexChanged and loads that voucher at once.
            FIL_BRNNO_LIST()
            CombNo.Select()
            SmethngChnged73 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enters review mode. The fields stay locked and edits are not counted, Delete is enabled and
    ''' Save disabled, and a chosen number loads into the disabled grid.
    ''' </summary>
    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase29()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged73 = False
            BTN_STAT = 3
            LOCK_OBJECTS()
            ' LOCK_OBJECTS has just disabled CombNo. It is the one control reopened, so a voucher
            ' can still be chosen.
            If CombNo.Enabled = False Then CombNo.Enabled = True
            If TXTNO.Visible = True Then
                TXTNO.Visible = False : TXTNO.Text = ""
            End If
            If CombNo.Visible = False Then
                CombNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
                CombNo.Text = ""
            End If
            BtnImpData.Visible = False
            CLEAR_ALL()
            If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            FIL_BRNNO_LIST()
            CombNo.Select()
            SmethngChnged73 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the voucher shown in CombNo after a Yes/No prompt. Whether the answer is Yes or No,
    ''' it then returns to review mode, which clears the form and reloads the number list, so a
    ''' deleted number no longer appears.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If CombNo.Text.Trim = "" Then Exit Sub
            Dim ASD As Integer = MsgBox(MSGS29(5), MsgBoxStyle.YesNo, MSGS29(7))
            ' MsgBox returns 7 (MsgBoxResult.No) when the user answers No. Any other result goes
            ' on to the delete.
            If ASD = 7 Then
                MsgBox(MSGS29(12), MsgBoxStyle.Information, MSGS29(0))
            Else
                ' Both deletes take Val of the combo text, so "12" followed by other characters is
                ' read as 12. The transfer-in entry is removed before the voucher rows.
                DelTransferIn(Val(CombNo.Text))
                DELETE_INV("SecSalInv" & Brn_NO, "029", Trim(Me.Tag), Val(CombNo.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), 1)
                If CombNo.Visible Then CombNo.Text = ""
            End If
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A number is needed in either box. The preview renders pdocCoreSample, whose PrintPage
    ''' handler below reads the number again from whichever box is visible.
    ''' </summary>
    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            If Trim(CombNo.Text) = "" And Trim(TXTNO.Text) = "" Then Exit Sub
            Dim PrvDlg As New PrintPreviewDialog
            PrvDlg.Document = pdocCoreSample
            PrvDlg.ShowDialog()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub UNLOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = True Then TXTNO.ReadOnly = False
            If CombNo.Enabled = False Then CombNo.Enabled = True
            TxtNotes.ReadOnly = False
            If DGV1.Enabled = False Then DGV1.Enabled = True
            TxtRef.ReadOnly = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Empties the form. Dropping all columns also drops every grid row, and GDataGV_PREPARE
    ''' rebuilds the columns from the design table as Load did. Dates and user fields are set to now
    ''' and the current user; IMPORTDATA overwrites them except in new mode.
    ''' </summary>
    Private Sub CLEAR_ALL()
        Try
            DGV1.Columns.Clear()
            GDataGV_PREPARE("DesDelvVou", "DesDelvVou", Me, DGV1, "تجهيز شبكة التحويل المحلي", "102")
            TxtAmntTot.Text = ""
            TxtNotes.Text = ""
            TxtRef.Text = ""
            TxtGregNo.Text = ""
            CmbCostCenter.Text = ""
            MskFDATE.Text = Date.Now
            ' Both statements after Then belong to the If, so C1 is emptied and hidden only when
            ' it was showing.
            If C1.Visible = True Then C1.Text = "" : C1.Visible = False
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Fills CombNo with the distinct numbers of the stored 029 vouchers for this form's Tag and
    ''' the current location key, in ascending order.
    ''' </summary>
    Private Sub FIL_BRNNO_LIST()
        Try
            ' Unbinding first drops the previous list before the members and the new table are
            ' set.
            CombNo.DataSource = Nothing
            Dim CntN As OleDbConnection = New OleDbConnection
            Dim COM = New OleDbDataAdapter
            Dim DT As New DataTable
            CntN = New OleDbConnection(SqlProviderStr)
            COM = New OleDbDataAdapter("SELECT distinct  Onumber  FROM SecSalInv" & Brn_NO & " WHERE CODE2 = ? AND OriFTYPE = '029' AND  FTYPE = ?  order by Onumber", CntN)
            ' OLE DB ignores these parameter names. What counts is that CODE2 is added before
            ' FTYPE, matching the order of the markers in the query.
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            COM.SelectCommand.Parameters.AddWithValue("@FTYPE", Trim(Me.Tag))
            DT = New DataTable("CustTbl")
            COM.Fill(DT)
            ' The members are set before DataSource, so the list shows and returns Onumber from
            ' the moment it is bound.
            CombNo.ValueMember = "Onumber"
            CombNo.DisplayMember = "Onumber"
            CombNo.DataSource = DT
            COM.Dispose() : CntN.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ButonsSize()

    End Sub

    Private Sub SomethingChanged()
        ' Changes count only in mode 1 or 2, which the buttons below tie to New and Edit.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged73 = True
    End Sub

    ''' <summary>
    ''' Hooks SomethingChanged to TextChanged on each TextBox placed directly on the form and to
    ''' CellValueChanged on any grid there. Check boxes, radio buttons and controls inside
    ''' containers are not watched.
    ''' </summary>
    Private Sub CheckChange()
        For Each objControl As Control In Me.Controls
            If TypeOf (objControl) Is CheckBox Then
            ElseIf TypeOf (objControl) Is RadioButton Then
            ElseIf TypeOf (objControl) Is TextBox Then
                ' SomethingChanged takes no parameters. VB accepts it as the handler through
                ' relaxed delegate conversion.
                AddHandler DirectCast(objControl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf (objControl) Is DataGridView Then
                AddHandler DirectCast(objControl, DataGridView).CellValueChanged, AddressOf SomethingChanged
            Else

            End If
        Next
        ' The grid DGV1 sits in GRB8, out of the loop's reach, so it is watched by name.
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    ''' <summary>
    ''' Puts the form in its view state at load and in review mode. UNLOCK_OBJECTS undoes it for new
    ''' and edit.
    ''' </summary>
    Private Sub LOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = False Then TXTNO.ReadOnly = True
            If CombNo.Enabled = True Then CombNo.Enabled = False
            TxtNotes.ReadOnly = True
            TxtNotes.ReadOnly = True
            ' Disabling the grid, rather than making it read-only, also blocks selection and
            ' scrolling.
            If DGV1.Enabled = True Then DGV1.Enabled = False
            TxtRef.ReadOnly = True
            ' TxtInvCost is locked here but UNLOCK_OBJECTS does not reopen it, so it stays
            ' read-only after an unlock.
            TxtInvCost.ReadOnly = True
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows a stored local transfer (029): the one chosen in CombNo, or in new mode the one
    ''' chosen in CombNoCopy01 to copy (its lines). Its rows are read from SecSalInv the way SAVEE
    ''' writes them (SaveInvLines: grid columns 1 to 38, the header on every row).
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            ' New mode copies from the voucher picked in CombNoCopy01; every other mode loads the
            ' one in CombNo.
            Dim DocNo As String = If(BTN_STAT = 1, Trim(CombNoCopy01.Text), Trim(CombNo.Text))
            If DocNo = "" Then Exit Sub
            ' Entry C names the field loaded into grid column C. Entry 0 is empty because column 0
            ' gets the line number instead, so a change to the grid layout must change this array
            ' in step.
            Dim Cols() As String = {"", "ItmNo", "ItmName1", "ItmName2", "ItmName3", "UNITName", "QUAN", "Price", "ItmDISC", "AMOUNT", "CostCenter", "CurrName", "SarfPrice", "AMOUNT2", "DocNotes", "DocRef",
                                    "Itmlength", "Itmwidth", "ItmHight", "Itmweight", "AddQuan", "ItmTxt1", "ItmTxt2", "ItmTxt3", "ItmTxt4", "OrderNo", "ItmShad", "EXPDATE", "ItmTxt5",
                                    "totAmntBfDisc", "ItmDiscAmount", "VatPer", "VatAmnt", "TotAmntAfVat", "VatAccNo", "VatAccNAme", "VatClassNo", "VatClassName", "ItmCost"}
            ' These are indexes into Cols whose values are shown as formatted numbers; all other
            ' columns are copied as trimmed text. With DECIMAL_NO at 2, a stored QUAN of 3 becomes
            ' 3.00.
            Dim NumCols() As Integer = {6, 7, 8, 9, 12, 13, 16, 17, 18, 19, 20, 29, 30, 31, 32, 33, 38}
            ' The markers bind in order: the form Tag, the number as a Val result, then the
            ' location key. ORDER BY DNum keeps the lines in their stored order.
            Dim da As New OleDbDataAdapter("SELECT * FROM SecSalInv" & Brn_NO & " WHERE OriFTYPE = '029' And FTYPE = ? And ONUMBER = ? And CODE2 = ? ORDER BY DNum", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            da.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim dt As New DataTable("InvTbl")
            da.Fill(dt)
            da.Dispose()
            ' With no match, the form stays as CLEAR_ALL left it.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            TxtNotes.Text = Trim(R0.Item("GDocNotes").ToString)
            TxtRef.Text = Trim(R0.Item("GDocRef").ToString)
            CmbCostCenter.Text = Trim(R0.Item("GCostCenter").ToString)
            CmbSalesMan.Text = Trim(R0.Item("SELLER").ToString)
            CmbStorName.Text = Trim(R0.Item("BANK_NAME").ToString)
            ' A copy in new mode keeps the date and user that CLEAR_ALL set. Only a voucher opened
            ' by its own number shows its stored dates and creator.
            If BTN_STAT <> 1 Then
                ' IsDate skips an empty or null field, which leaves the date CLEAR_ALL set.
                If IsDate(R0.Item("FDATE")) Then MskFDATE.Text = Format(CDate(R0.Item("FDATE")), "dd/MM/yyyy")
                If IsDate(R0.Item("UDATEA")) Then MskUDateA.Text = Format(CDate(R0.Item("UDATEA")), "dd/MM/yyyy")
                TxtEstUserNo.Text = R0.Item("USER_NO").ToString
                TxtEstUserName.Text = Trim(R0.Item("USERNAME").ToString)
            End If
            For I As Integer = 0 To dt.Rows.Count - 1
                If I >= DGV1.Rows.Count - If(DGV1.AllowUserToAddRows, 1, 0) Then DGV1.Rows.Add()
                Dim Row As DataGridViewRow = DGV1.Rows(I)
                ' A row with fewer than 39 cells cannot hold every field, so filling stops there;
                ' lines written before it stay filled.
                If Row.Cells.Count < Cols.Length Then Exit For
                ' Lines are numbered from 1 in grid order, not read from the table.
                Row.Cells(0).Value = I + 1
                For C As Integer = 1 To Cols.Length - 1
                    If Array.IndexOf(NumCols, C) >= 0 Then
                        Row.Cells(C).Value = FormatNumber(Val(dt.Rows(I).Item(Cols(C)).ToString), DECIMAL_NO)
                    Else
                        Row.Cells(C).Value = Trim(dt.Rows(I).Item(Cols(C)).ToString)
                    End If
                Next
            Next
            ' TOT_DBCR is called once, after every line is in the grid.
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loads the chosen voucher in edit and review mode. In new mode TXTNO holds the number and
    ''' this combo is hidden.
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        ' Pressing Enter after typing a number loads it even when typing changed no selection.
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CombNocopy1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        If e.KeyCode = Keys.Enter Then CombNocopy01_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Works only in new mode. If the number typed in TXTNO already exists for this type, Tag and
    ''' location, the user is told, and the box gets a fresh number from SERIAL_VOU with focus put
    ''' back.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            If vou_DUPLICATE_NO(" SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), Val(TXTNO.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE))) = True Then
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1)) : TXTNO.Text = ""
                TXTNO.Text = SERIAL_VOU("SecSalInv" & Brn_NO & " ", "029", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                TXTNO.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            ' In edit and review mode CombNo is visible and holds the number; in new mode TXTNO
            ' does.
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            ' The print layout name is PDes followed by the PFileNo of the PrntPrep row for type
            ' 029.
            Dim PFile As String = "PDes" & Trim(GetGeneralString("", " PrntPrep ", "Select * From PrntPrep Where DesType = '029' ", "PFileNo"))
            ' The filter is passed as text, so single quotes in the Tag and location key are
            ' doubled: a Tag of A'B goes in as 'A''B'. The number goes in through Val without
            ' quotes, so an empty box gives 0.
            g_pdocCoreSample_PrintPage(PFile, PFile, "SecSalInv" & Brn_NO, "SecSalInv" & Brn_NO, "OriFType = '029' And FType = '" & Replace(Trim(Me.Tag), "'", "''") & "' And ONumber = " & Val(PDocNo) & " And CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' ", e)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Passes each column index in turn to Save_Grid_Des, together with the grid and the DesDelvVou
    ''' table.
    ''' </summary>
    Private Sub SaveDsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        Try
            For ZX As Integer = 0 To Me.DGV1.ColumnCount - 1
                Save_Grid_Des("DesDelvVou", "DesDelvVou", ZX, Me.DGV1, 1, -1)
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
