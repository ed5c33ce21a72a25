Imports System.Data.OleDb
Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens. It loads the screen's messages and design, builds the item
    ''' grid, and fills the currency, cost centre, salesman and vendor lists. It then leaves the
    ''' form with no mode chosen: entry is locked, Delete and Save are off, and the number picker is
    ''' hidden until F5, F6 or F8 (or their buttons) picks a mode.
    ''' </summary>
    Private Sub Ftree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The screen's messages are the TASK '900' rows of its design table, as Form54's Load reads them.
            MSGS79 = GFilListStrngForMsgs(DES_PATH & "\DesDelvVou.MDB", " DesDelvVou", "SELECT PIC , TASK  , DNum , ObjNotes FROM DesDelvVou WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
            GForm_DESIGN("DesDelvVou", "DesDelvVou", Me, 1)
            '===============================================================================================
            GDataGV_PREPARE("DesDelvVou", "DesDelvVou", Me, DGV1, "تجهيز شبكة اذن الاستلام", "102")

            '========================DataGridView =========================================
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Header colours set through HeaderCell.Style show only when visual styles are turned
            ' off for the headers, so this must stay False for the light blue to appear.
            DGV1.EnableHeadersVisualStyles = False
            ' One style object is shared by every header cell. CLEAR_ALL removes the columns and
            ' builds them again, and the rebuilt columns do not get this style unless it is set
            ' again.
            Dim col_Header_Style As New DataGridViewCellStyle
            col_Header_Style.BackColor = Color.LightBlue
            For K = 0 To Me.DGV1.ColumnCount - 1
                DGV1.Columns(K).HeaderCell.Style = col_Header_Style
            Next
            '================================================================================
            c1_79_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesDelvVou.Mdb", "DesDelvVou")
            ' C1 is the grid's entry box. It stays hidden until a cell is being edited.
            C1.Visible = False
            '(البدء  ادخال البيانات  (عمود الكود
            CmbCurrency.Visible = False
            ' The starting state matches neither New nor Edit: nothing can be typed, saved or
            ' deleted until a mode button runs.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            LOCK_OBJECTS()
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            ' These shared list selectors start with fixed values here. Itm_No01 and
            ' ItmName_info01 set form6list again, to 7901 or 7904, before they open Form45, so
            ' this value lasts only until a lookup finds no match.
            form6list = 6
            form15list = 401
            form27list = 4
            '============================================================================

            '============================================================================
            windno(79) = 1
            ' Lets the form's KeyDown see Enter and the function keys before the focused control
            ' does.
            KeyPreview = True
            ButonsSize()
            curr_items(Me.CmbCurrency)
            FillCostCenters(CmbCostCenter)
            FILL_SalesMan(CmbSalesMan, Brn_NO)
            ' The vendors, as the purchase screens list them (Form78).
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '2' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '4' ) And DSECONDRY = 0 Order by DNum Asc ", If(LANG = 1, "Dname2", "Dname"), CmbCustName)
            ' Delivery OK is the default choice each time the form opens.
            RdDlvryOk.Checked = True
            '=========================================================================================
            Dim LOC_No = ""
            '========================================================
            If ScreenFit Then
                Dim r As New FormResizer
                r.ResizeForm(Me, 1024, 768)
            End If

            ' The handlers are attached only after the lists and defaults above are filled, so
            ' filling them at load never reaches SomethingChanged.
            CheckChange()
            Cursor = Cursors.Arrow
            ' Form79 is a copy of the delivery voucher screen (Form73) and uses its layout tables.
            ' Created last, so it binds the controls in their final layout after resizing.
            worker = New controlHandler()
            worker.bindControls()
            worker.deselectAll()

        Catch ex As Exception
            ' Every handler here reports errors the same way. It passes the form title and method
            ' name, and, as the last argument, the trimmed stack trace text after its final letter
            ' "e".
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Maps F5 to F11 onto the mode buttons. Each key except F11 acts only when its V79 permission
    ''' flag is True. For example, F6 with V79Edit False does nothing, and no error is shown.
    ''' </summary>
    Private Sub Form2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The sender here is the form. Focus moves to the next tab stop after the active
            ' control, going into containers and wrapping at the end.
            If e.KeyCode = Keys.Enter Then
                Dim tb As Control
                tb = CType(sender, Control)
                tb.SelectNextControl(ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                If V79New = True Then
                    BtnNew_Click(sender, e)
                    ' Checked is set after BtnNew_Click returns, whether or not ChangeCase79 let
                    ' the mode change go ahead.
                    BtnNew.Checked = True
                    ' Clearing CurrentCell and hiding C1 stops the grid's editing box from staying
                    ' over a cell after the mode changes.
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V79Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                ' The Delete button is checked only while the delete runs, then cleared so it does
                ' not stay selected.
                If V79Del = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                ' For delete and review, the grid cell is cleared and the C1 editor hidden before
                ' the action runs. For the other keys this happens after.
                If V79Rev = True Then
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 saves through SAVEE(0) directly. It checks only V79Sav, not whether BtnSave
                ' is enabled in the current mode.
                If V79Sav = True Then
                    BtnSave.Checked = True
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing : C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V79Prt = True Then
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
    ''' Starts a new voucher. ChangeCase79 is asked first, and a False answer leaves the form as it
    ''' was. After that, BTN_STAT becomes 1, fields unlock, TXTNO replaces the CombNo picker, the
    ''' grid is rebuilt and the next serial number is fetched.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            ' The same gate opens BtnEdit_Click and BtnREVIEW_Click, so every mode change goes
            ' through ChangeCase79 before it clears anything.
            Dim CH_CHANGE As Boolean = ChangeCase79()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged79 = False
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
            ' Import is offered only while a new voucher is being entered. Edit and Review hide
            ' it.
            BtnImpData.Visible = True
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The table, the "031" type, the form Tag and the location code are the same values
            ' FIL_BRNNO_LIST filters on, so a saved number later shows up in the Edit and Review
            ' list.
            TXTNO.Text = SERIAL_VOU("PurInv" & Brn_NO & " ", "031", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            TXTNO.Select()
            ' This second reset is needed because BTN_STAT is already 1 here. CLEAR_ALL and the
            ' serial written to TXTNO raise TextChanged, and SomethingChanged would have marked
            ' the fresh voucher as changed.
            SmethngChnged79 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens an existing voucher for changes. BTN_STAT becomes 2, fields unlock, and the CombNo
    ''' picker with its arrows and search button is shown and filled. Delete stays off in this mode.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase79()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged79 = False
            BTN_STAT = 2 ' 2 means Editing
            UNLOCK_OBJECTS()
            If TXTNO.Visible = True Then
                TXTNO.Visible = False : TXTNO.Text = ""
            End If
            ' CombNo.Text is cleared only when the picker was hidden. If it was already visible,
            ' CLEAR_ALL and the list reload that follow decide what it shows.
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
            ' Runs after CLEAR_ALL, so the number list is fresh for the picker this mode uses.
            FIL_BRNNO_LIST()
            CombNo.Select()
            SmethngChnged79 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Review mode (BTN_STAT 3) shows a voucher read-only. It is the only mode that enables Delete
    ''' and disables Save.
    ''' </summary>
    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase79()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged79 = False
            BTN_STAT = 3
            LOCK_OBJECTS()
            ' LOCK_OBJECTS has just disabled CombNo. It is turned back on so a voucher number can
            ' still be picked while every other field stays locked.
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
            SmethngChnged79 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the voucher whose number is in CombNo, after a Yes/No prompt. With either answer it
    ''' ends by running Review again, which asks ChangeCase79, clears the screen and reloads the
    ''' number list.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If CombNo.Text.Trim = "" Then Exit Sub
            Dim ASD As Integer = MsgBox(MSGS79(5), MsgBoxStyle.YesNo, MSGS79(7))
            ' A MsgBox Yes/No answer of 7 is No. Any other answer goes on to the delete.
            If ASD = 7 Then
                MsgBox(MSGS79(12), MsgBoxStyle.Information, MSGS79(0))
            Else
                ' Val reads the leading number of the text, so "105" gives 105, and text that does
                ' not start with a digit gives 0.
                DELETE_INV("PurInv" & Brn_NO, "031", Trim(Me.Tag), Val(CombNo.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), 0)
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Returning to Review also refreshes CombNo, so after a delete the list is read again
            ' from the table.
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Needs a number in either box: TXTNO holds it in New mode, CombNo in Edit and Review. The
    ''' preview window is modal, so the form waits until it is closed.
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

    ''' <summary>
    ''' Unlike LOCK_OBJECTS, this also enables CombNo. In New mode CombNo is enabled but hidden.
    ''' </summary>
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
    ''' Removing every column also removes every row. GDataGV_PREPARE then builds the grid again
    ''' from its design table, so the grid is empty after each mode change.
    ''' </summary>
    Private Sub CLEAR_ALL()
        Try
            DGV1.Columns.Clear()
            GDataGV_PREPARE("DesDelvVou", "DesDelvVou", Me, DGV1, "تجهيز شبكة اذن الاستلام", "102")
            TxtAmntTot.Text = ""
            TxtNotes.Text = ""
            TxtRef.Text = ""
            TxtGregNo.Text = ""
            CmbCostCenter.Text = ""
            ' The date and time boxes take the current date and time, converted to text by the
            ' culture's format.
            MskFDATE.Text = Date.Now
            ' In a one-line If, every statement after Then that is joined by colons belongs to the
            ' If. C1 is cleared and hidden only when it was showing.
            If C1.Visible = True Then C1.Text = "" : C1.Visible = False
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            ' Each mode change stamps the voucher with the user now logged in.
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Fills CombNo with the distinct voucher numbers of this branch's table for this location, the
    ''' "031" type and this form's Tag, in Onumber order. The two "?" placeholders are bound by
    ''' position: CODE2 first, FTYPE second.
    ''' </summary>
    Private Sub FIL_BRNNO_LIST()
        Try
            ' Unbinding first lets ValueMember and DisplayMember be set before the new table is
            ' attached, so the combo binds once with its members already set.
            CombNo.DataSource = Nothing
            Dim CntN As OleDbConnection = New OleDbConnection
            Dim COM = New OleDbDataAdapter
            Dim DT As New DataTable
            CntN = New OleDbConnection(SqlProviderStr)
            COM = New OleDbDataAdapter("SELECT distinct  Onumber  FROM PurInv" & Brn_NO & " WHERE CODE2 = ? AND OriFTYPE = '031' AND  FTYPE = ?  order by Onumber", CntN)
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            COM.SelectCommand.Parameters.AddWithValue("@FTYPE", Trim(Me.Tag))
            DT = New DataTable("CustTbl")
            COM.Fill(DT)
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

    ''' <summary>
    ''' Shared handler for TextChanged and CellValueChanged. Its empty parameter list is accepted by
    ''' Visual Basic's relaxed delegate binding. In Review or before any mode is chosen, BTN_STAT is
    ''' not 1 or 2, so changes are not counted.
    ''' </summary>
    Private Sub SomethingChanged()
        ' Changes count only in mode 1 or 2, which the buttons below tie to New and Edit.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged79 = True
    End Sub

    ''' <summary>
    ''' Walks only the form's direct children. Check boxes, radio buttons and other control types
    ''' get no handler, so changing them never marks the voucher as changed.
    ''' </summary>
    Private Sub CheckChange()
        For Each objControl As Control In Me.Controls
            If TypeOf (objControl) Is CheckBox Then
            ElseIf TypeOf (objControl) Is RadioButton Then
            ElseIf TypeOf (objControl) Is TextBox Then
                AddHandler DirectCast(objControl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf (objControl) Is DataGridView Then
                AddHandler DirectCast(objControl, DataGridView).TextChanged, AddressOf SomethingChanged
            Else

            End If
        Next
        ' The item grid sits in a group box, out of the loop's reach, and its cell edits do not
        ' raise TextChanged, so they are watched here.
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    ''' <summary>
    ''' Makes every entry field read-only or disabled. The Load handler and BtnREVIEW_Click call it,
    ''' and Review then turns CombNo back on by itself.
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

            ' Same error report as the other handlers. Here the error number is passed as a string
            ' through CStr.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
