Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form38
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the multi-line receipt voucher as Form4 prepares the journal voucher: layout and
    ''' grid from the design table DsCplxRe, every box locked until a mode button is pressed.
    ''' </summary>
    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The whole load runs inside one Try, so if any step throws, the steps after it are
        ' skipped and the error is only logged; the form can then open with only part of its setup
        ' done.
        Try
            ' The screen's messages are the TASK '900' rows of its design table, as Form54's Load reads them.
            MSGS38 = GFilListStrngForMsgs(DES_PATH & "\DsCplxRe.MDB", " DsCplxRe", "SELECT PIC , TASK  , DNum , ObjNotes FROM DsCplxRe WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
            GForm_DESIGN("DsCplxRe", "DsCplxRe", Me, 1)
            GDataGV_PREPARE("DsCplxRe", "DsCplxRe", Me, DGV1, "تجهيز شبكة سند القبض المتعدد", "102")
            c1_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DsCplxRe.Mdb", "DsCplxRe").ToArray()
            C1.Visible = False
            CmbCurrency.Visible = False
            ' Delete and Save start disabled; BtnREVIEW_Click enables Delete when review mode
            ' starts.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            LOCK_OBJECTS()
            ' The number combo, its up and down buttons and the search button stay hidden until
            ' BtnREVIEW_Click shows them for review mode.
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            ' BtnCrSearch_Click later sets form6list to 3802, so the value set here holds only
            ' until an account search is opened.
            form6list = 6
            form15list = 401
            form27list = 4
            windno(38) = 1
            ' KeyPreview lets Form2_KeyDown see keys before the focused control does, and every
            ' shortcut below depends on that.
            KeyPreview = True
            curr_items(CmbCurrency)
            Fill_CostCenter()
            CombNoCopy01.Visible = False
            ' The form is scaled against a 1024 by 768 reference size only when ScreenFit is on.
            If ScreenFit Then
                Dim formresizer38 As New FormResizer
                formresizer38.ResizeForm(Me, 1024, 768)
            End If
            ' CheckChange hooks only the controls that exist at this moment, so it runs after the
            ' design and grid preparation above.
            CheckChange()
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
            ' C1 and CmbCurrency are hidden again as the last step, so they end up hidden whatever
            ' the steps in between did.
            C1.Visible = False
            CmbCurrency.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub SomethingChanged()
        ' Edits count only while a voucher is being entered or edited.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged38 = True
    End Sub

    Private Sub CheckChange()
        ' Only the form's direct children are walked, so a TextBox inside a container is not
        ' hooked. Calling CheckChange a second time would add each handler again.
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

    ''' <summary>
    ''' Enter moves to the next box; F4 new, F6 edit, F7 delete, F8 review, F9 save, F11 exit.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' The handler is attached to the form, so sender is the form. Focus moves forward
                ' in tab order from ActiveControl, includes nested controls, skips controls with
                ' TabStop off and wraps around at the end.
                Dim o As Control = DirectCast(sender, Control)
                o.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F4 Then
                ' Each shortcut runs only when its permission flag is set, and then marks the
                ' matching mode button as checked.
                If V38New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' Clearing the current cell and hiding C1 leaves no cell editor open in the
                    ' new mode.
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V38Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V38Del = True Then
                    ' The grid and editor are reset before the delete runs. BtnDelete is checked
                    ' only while BtnDelete_Click runs, because that handler finishes by checking
                    ' BtnReview.
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V38Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V38Sav = True Then
                    BtnSave.Checked = True
                    ' F9 saves through SAVEE(0) directly and does not go through a button click
                    ' handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                ' F11 needs no permission flag, and BtnExit_Click still asks ChangeCase38 before
                ' closing in modes 1 and 2.
                BtnExit_Click(sender, e)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the account search (Form45) for the debit account; list 3802 writes the chosen
    ''' account back into Combdbacc and Txtdbaccno.
    ''' </summary>
    Private Sub BtnCrSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCrSearch.Click
        Try
            ' The list code is set before Form45 opens. The main window stays disabled while
            ' Form45 is shown.
            form6list = 3802
            Form45.searchTxt.Text = ""
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        Try
            ' Each grid column's design is saved by index from 0 to ColumnCount − 1. A grid with
            ' no columns saves nothing.
            For ZX As Integer = 0 To DGV1.ColumnCount - 1
                Save_Grid_Des("DsCplxRe", "DsCplxRe", ZX, DGV1, 1, -1)
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
