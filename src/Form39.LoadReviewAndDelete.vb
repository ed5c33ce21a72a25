Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the multi-line payment voucher as Form38 prepares the receipt voucher: layout and
    ''' grid from the design table DsCplxPe, every box locked until a mode button is pressed.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The screen's messages are the TASK '900' rows of its design table, as Form54's Load reads them.
            MSGS39 = GFilListStrngForMsgs(DES_PATH & "\DsCplxPe.MDB", " DsCplxPe", "SELECT PIC , TASK  , DNum , ObjNotes FROM DsCplxPe WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
            ' Places and sizes the form's controls from the DsCplxPe design table before the grid
            ' is prepared from the same table.
            GForm_DESIGN("DsCplxPe", "DsCplxPe", Me, 1)
            GDataGV_PREPARE("DsCplxPe", "DsCplxPe", Me, DGV1, "تجهيز شبكة سند الصرف المتعدد", "102")
            ' One entry per grid column, indexed by column number; C1_KeyPress stops typing at
            ' this length, and a column with no entry or 0 is unlimited.
            c1_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DsCplxPe.Mdb", "DsCplxPe").ToArray()
            C1.Visible = False
            CmbCurrency.Visible = False
            ' Delete and Save stay off until Review or another mode button turns them on.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            ' These shared list codes tell the common search forms what to fill; AccNo_info and
            ' BtnCrSearch_Click overwrite form6list before each account search.
            form6list = 6
            form15list = 401
            form27list = 4
            windno(39) = 1
            ' With KeyPreview on, Form2_KeyDown sees Enter and the function keys before the
            ' focused box does.
            KeyPreview = True
            curr_items(CmbCurrency)
            Fill_CostCenter()
            CombNoCopy01.Visible = False
            If ScreenFit Then
                Dim formresizer39 As New FormResizer
                ' Scales the layout from its 1024x768 design size to the current screen.
                formresizer39.ResizeForm(Me, 1024, 768)
            End If
            ' Handlers are added on each call, so CheckChange must run only once, here in Load.
            CheckChange()
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
            C1.Visible = False
            CmbCurrency.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for both TextChanged and CellValueChanged, whose argument lists it simply
    ''' drops.
    ''' </summary>
    Private Sub SomethingChanged()
        ' Edits count only while a voucher is being entered or edited.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged39 = True
    End Sub

    Private Sub CheckChange()
        ' Only the form's top-level controls are walked; boxes inside group boxes are not watched
        ' by this loop.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Then
                AddHandler DirectCast(ctrl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf ctrl Is DataGridView Then
                AddHandler DirectCast(ctrl, DataGridView).CellValueChanged, AddressOf SomethingChanged
            End If
        Next
        ' The grid DGV1 sits in GRB3, out of the loop's reach, so it is watched by name.
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        Try
            ' A False answer leaves the form in its current mode with nothing cleared.
            Dim TorF As Boolean = ChangeCase39()
            If Not TorF Then Exit Sub
            SmethngChnged39 = False
            ' Mode 3 is review, so from here SomethingChanged ignores the text set by CLEAR_ALL
            ' and by loading a voucher.
            BTN_STAT = 3
            If CombNo.Enabled = False Then CombNo.Enabled = True
            ' A single-line If with colons runs every statement after Then only when the condition
            ' holds, so the text is cleared only when TXTNO was visible.
            If TXTNO.Visible Then TXTNO.Visible = False : TXTNO.Text = ""
            If CombNo.Visible = False Then CombNo.Visible = True : BDN.Visible = True : BUP.Visible = True : BtnSearch.Visible = True
            CLEAR_ALL()
            If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            FIL_BRNNO_LIST()
            Me.CombNo.Select()
            ' Loads the voucher whose number is already showing by calling the list's handler
            ' directly.
            If Trim(CombNo.Text) <> "" Then CombNo_SelectedIndexChanged(sender, e)
            SmethngChnged39 = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Reverses the postings of the shown payment voucher (the credit account's total and each
    ''' row's debit), then deletes it, as Form38 does for the receipt voucher.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            ' With no voucher number shown there is nothing to reverse or delete.
            If CombNo.Text.Trim = "" Then Exit Sub
            ' MSGS39 is indexed in IndxNO order of the TASK '900' rows read in Load.
            Dim ASD As Integer = MsgBox(MSGS39(5), MsgBoxStyle.YesNo, MSGS39(7))
            ' 7 is the No answer of a Yes/No message box: the user is told nothing was deleted,
            ' and the form still returns to review below.
            If ASD = 7 Then
                MsgBox(MSGS39(12), MsgBoxStyle.Information, MSGS39(0))
            Else
                ' Each line's amount is converted before anything is posted: one that is not a
                ' number throws here, and nothing is reversed or deleted.
                Dim TAmnt As Double
                For I = 0 To DGV1.RowCount - 1
                    If Val(DGV1.Rows(I).Cells(1).Value) > 0 Then TAmnt = DGV1.Rows(I).Cells(1).Value
                Next
                ' The credit account is reversed by the negated total in the third argument; a
                ' total of 150 posts -150, while each row below is reversed in the second
                ' argument.
                ADD_ACC_MOVMENT(Trim(TxtCrAccno.Text), 0, -1 * TXTTOTDB.Text, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
                For I = 0 To DGV1.RowCount - 1
                    ' Rows whose amount is 0, empty or not numeric were never counted and are
                    ' skipped, so blank trailing rows post nothing.
                    If Val(DGV1.Rows(I).Cells(1).Value) > 0 Then
                        ADD_ACC_MOVMENT(Trim(DGV1.Rows(I).Cells(2).Value), -1 * DGV1.Rows(I).Cells(1).Value, 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
                    End If
                Next
                ' The voucher is deleted only after every reversal above has been posted.
                DELETE_VOU(" Vou" & Brn_NO & " ", "067", Trim(Me.Tag), Trim(CombNo.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Either answer ends in review mode, which clears the screen and refills the number
            ' list.
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            ' Only modes 1 and 2 (new or edit) ask ChangeCase39 first; a False answer keeps the
            ' form open.
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                Dim TOREXIT As Boolean = ChangeCase39()
                If TOREXIT = True Then Me.Close()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves to the next box; F4 new, F6 edit, F7 delete, F8 review, F9 save, F11 exit.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The handler belongs to the form, so sender is the form itself, and focus moves
                ' forward through tab stops, nested controls included, wrapping at the end.
                Dim o As Control = DirectCast(sender, Control)
                o.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F4 Then
                ' Each function key works only when its V39 flag allows that action; otherwise the
                ' key does nothing.
                If V39New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' Each mode key clears the current cell and hides C1 so no editor is left open
                    ' over the grid in the new mode.
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V39Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V39Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                    ' Delete is checked only while it runs and unchecked afterwards, whereas the
                    ' other mode buttons stay checked.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V39Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V39Sav = True Then
                    BtnSave.Checked = True
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                BtnExit_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the account search (Form45) for the credit account; list 3902 writes the chosen
    ''' account back into CombCrAcc and TxtCrAccno.
    ''' </summary>
    Private Sub BtnCrSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCrSearch.Click
        Try
            ' 3902 marks the credit-account search, apart from the row searches 3901 and 3903 that
            ' AccNo_info opens.
            form6list = 3902
            ' Clears any text an earlier row search left in Form45's search box.
            Form45.searchTxt.Text = ""
            ' The main window is disabled while Form45 is shown.
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        Try
            ' Writes each column's current layout back to the DsCplxPe design table, one call per
            ' column index from 0 to ColumnCount - 1.
            For ZX As Integer = 0 To DGV1.ColumnCount - 1
                Save_Grid_Des("DsCplxPe", "DsCplxPe", ZX, DGV1, 1, -1)
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
