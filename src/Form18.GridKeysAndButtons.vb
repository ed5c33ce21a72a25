' Keyboard and button handling for Form18's grid DGV1, its companion control C1 and the toolbar.
' Keystrokes in the grid drive C1: KeyPress puts the typed character into it, KeyDown moves the
' current cell and then calls mouse_Dclick_dgv1, and Tab or scrolling hides it. KeyUp adds F3
' copy-from-row-above, a new trailing row on Down and opening Form66 on F4, while Ctrl+Delete
' removes or blanks a row, renumbers column 0 and calls TOT_DBCR. The search and import buttons
' pass a code and the form's Tag to Form27 through shared variables, then show it and disable the
' MDI parent. Focus handlers switch TabStop off on the surrounding controls while the grid or C1
' has focus, and back on when focus leaves.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            ' C1 is hidden and disabled on every scroll, and focus goes back to the grid, so C1 is
            ' not left showing while the rows move under it.
            C1.Visible = False
            C1.Enabled = False
            DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            ' Tab clears and hides C1 and skips all character handling below.
            If (e.KeyChar = Convert.ToChar(Keys.Tab)) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' Column 11 is excluded. For the other columns, Enter or Backspace selects all of
                ' C1's current text instead of replacing it.
                If (DGV1.CurrentCell.ColumnIndex = 11) Then
                Else
                    C1.Text = (C1.Text)
                    C1.SelectionLength = Strings.Len(C1.Text)
                End If
            Else
                If Not e.KeyChar = Convert.ToChar(Keys.Enter) Then
                    ' A printable key typed in column 11 sends focus to CmbCurrency. In any other
                    ' column, that key replaces C1's text and the caret is placed after it, so the
                    ' typed character starts a fresh entry.
                    If (DGV1.CurrentCell.ColumnIndex = 11) Then
                        CmbCurrency.Select()
                    Else
                        C1.Text = e.KeyChar
                        C1.SelectionStart = Strings.Len(C1.Text) + Strings.Len(e.KeyChar)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            ' Every branch below reads CurrentCell or CurrentRow, so nothing is done while the
            ' grid has no current cell.
            If (DGV1.CurrentCell Is Nothing) Then Return
            ' Ctrl+Tab clears and hides C1, matching plain Tab in KeyPress.
            If (e.Control And e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            Dim ColCol As DataGridViewColumnCollection = DGV1.Columns
            ' The first visible column is where the cursor lands when it wraps from the last
            ' column onto the next row.
            Dim FristCol As DataGridViewColumn = ColCol.GetFirstColumn(DataGridViewElementStates.Visible)
            Dim LastCol As DataGridViewColumn = ColCol.GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
            Dim MRes As Integer
            ' Ctrl+Delete asks for confirmation in Arabic when LANG is 0 and in English when LANG
            ' is 1, showing the current row index and RowCount−1. For any other LANG value MRes
            ' stays 0, so nothing is deleted.
            If e.Control And e.KeyCode = Keys.Delete Then
                If LANG = 0 Then MRes = MsgBox("هل تريد بالتاكيد الغاء السطر الحالي - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "اضغط نعم للاستمرار او اضغط لا لالغاء العملية", MsgBoxStyle.OkCancel, "رسالة تاكيد")
                If LANG = 1 Then MRes = MsgBox("Are you sure you want to cancel the current line? - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "Click Yes to continue or Press No to cancel the operation", MsgBoxStyle.OkCancel, "confirmation message")
                ' With OkCancel, MsgBox returns 1 only for OK. Cancel leaves the grid unchanged
                ' but still exits.
                If MRes = 1 Then
                    ' The new-row placeholder cannot be removed, so instead every cell of the last
                    ' row is set to an empty string.
                    If DGV1.CurrentRow.IsNewRow Then
                        For X1 As Integer = 0 To DGV1.ColumnCount - 1
                            DGV1.Rows(DGV1.RowCount - 1).Cells(X1).Value = ""
                        Next
                    Else
                        If Not DGV1.CurrentRow.IsNewRow Then
                            DGV1.Rows.Remove(DGV1.CurrentRow)
                        End If
                    End If
                    ' Column 0 is renumbered from 1 only when it is visible. For example, deleting
                    ' the second of rows 1,2,3,4 leaves the numbers 1,2,3.
                    If DGV1.Columns(0).Visible = True Then
                        For I = 0 To DGV1.RowCount - 1
                            DGV1.Rows(I).Cells(0).Value = I + 1
                        Next
                    End If
                    TOT_DBCR()
                End If
                Exit Sub
            ElseIf Not e.KeyCode > 48 AndAlso Not e.KeyCode < 57 Then
            ElseIf Not e.KeyCode > 96 AndAlso Not e.KeyCode < 105 Then
            ElseIf e.KeyCode = Keys.Back Then
            ElseIf Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then
                ' Ctrl+Delete returns above, and Backspace lands in an empty branch. Any key not
                ' in the navigation, F3, F4, Control, Delete and Escape list reaches this point.
                Dim columnCount As Integer = DGV1.ColumnCount
                Dim rowCount As Integer = DGV1.RowCount
                Dim currCell As DataGridViewCell = DGV1.CurrentCell
                ' The test compares against ColumnCount−1, not the last visible column. From that
                ' column the cursor moves to the first visible column of the next row; in the last
                ' row it stays put. In any other column, the current cell is reassigned to itself.
                If currCell.ColumnIndex = columnCount - 1 Then
                    If currCell.RowIndex < rowCount - 1 Then DGV1.CurrentCell = DGV1(FristCol.Index, currCell.RowIndex + 1)
                Else
                    DGV1.CurrentCell = DGV1(currCell.ColumnIndex, currCell.RowIndex)
                End If
                ' The key is marked handled so the grid does not process it as well, and control
                ' goes to mouse_Dclick_dgv1. Backspace in KeyUp calls the same routine.
                e.Handled = True
                mouse_Dclick_dgv1()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyUp

        Try
            If e.KeyCode = Keys.F4 Then
                ' F4 needs a non-empty value in column 1 of the current row; Nothing, DBNull and
                ' "" all exit without opening anything.
                If (DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value IsNot Nothing AndAlso _
                         DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value IsNot System.DBNull.Value AndAlso _
                         Not String.IsNullOrEmpty(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString)) = False Then Exit Sub

                ' Form66.DGV1 is prepared for the branch first, then filled from the Mdb built as
                ' DATA_PATH & "\WHS" & Brn_NO & ".Mdb", keyed by column 1's text. Branch 3 gives
                ' DATA_PATH\WHS3.Mdb.
                Call DGVItmOpPrepare(Form66.DGV1, Brn_NO)
                GetItmOpenBalanceForDgv(DATA_PATH & "\WHS" & Brn_NO & ".Mdb", DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString, Form66.DGV1)
                ' The MDI parent is disabled before Form66 is shown modelessly, the same sequence
                ' the search and import buttons use with Form27.
                Me.MdiParent.Enabled = False
                Form66.Show()

                Exit Sub
            End If
            ' Backspace moves C1's caret to the end of its text before mouse_Dclick_dgv1 runs.
            If e.KeyCode = Keys.Back Then
                If (e.KeyCode = Keys.Back) Then
                    C1.Text = (C1.Text)
                    C1.SelectionStart = Strings.Len(C1.Text)
                End If
                mouse_Dclick_dgv1()
            Else
                If e.KeyCode = Keys.F3 Then

                    ' F3 copies values down from the row above, and does nothing in the first row.
                    ' Columns after 4 copy just the current cell. Columns 1 and 2 copy as a pair
                    ' and then call TOT_DBCR. Columns 3 and 4 copy as a pair without
                    ' recalculating. Column 0 is not copied.
                    If DGV1.CurrentCell.ColumnIndex > 4 Then
                        If DGV1.CurrentRow.Index > 0 Then DGV1.CurrentCell.Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                    ElseIf DGV1.CurrentCell.ColumnIndex = 1 Or DGV1.CurrentCell.ColumnIndex = 2 Then
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(1).Value
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(2).Value
                        TOT_DBCR()
                    ElseIf DGV1.CurrentCell.ColumnIndex = 3 Or DGV1.CurrentCell.ColumnIndex = 4 Then
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(3).Value
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(4).Value
                    End If

                Else
                    If e.KeyCode = Keys.F4 Then
                    ElseIf e.KeyCode = Keys.Down Then
                        '-----------چود لاضافه سطر جديد اذا كان اخر سطر
                        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 And Not Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value) = "" Then
                            ' A row is appended only when the cursor is already on the last row
                            ' and that row has something in column 1.
                            DGV1.Rows.Add()
                        End If
                        ' If the last row is filled in column 1 but the row above it is blank in
                        ' columns 1 and 2, the last row's cells move up one row and the last row
                        ' is blanked. For rows A, blank, X this gives A, X, blank, so a blank row
                        ' does not sit above a filled one.
                        If Not Trim(DGV1.Rows(DGV1.RowCount - 1).Cells(1).Value) = "" Then
                            If Trim(DGV1.Rows(DGV1.RowCount - 2).Cells(1).Value) = "" And Trim(DGV1.Rows(DGV1.RowCount - 2).Cells(2).Value) = "" Then
                                For I = 0 To DGV1.ColumnCount - 1
                                    DGV1.Rows(DGV1.RowCount - 2).Cells(I).Value = DGV1.Rows(DGV1.RowCount - 1).Cells(I).Value
                                    DGV1.Rows(DGV1.RowCount - 1).Cells(I).Value = ""
                                Next
                            End If
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim a As Boolean
    End Sub

    Private Sub MskFDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.GotFocus

    End Sub
    Private Sub ButonsSize()

    End Sub

    Private Sub TxtGregNo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        Try
            ' Save_Grid_Des is called once per column index, from 0 to ColumnCount−1, with the
            ' same fixed remaining arguments.
            For I = 0 To DGV1.ColumnCount - 1
                Save_Grid_Des("DesIvt", " DesIvt ", I, DGV1, 1, -1)
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Try
            ' Form27list (1810 here, 1811 for import) and Form2701list (this form's Tag) are set
            ' before Form27.Show, so they already hold these values when Form27 opens.
            Form27list = 1810
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' One handler styles six radio buttons used as toolbar buttons. When one in a group is
    ''' checked, the previously checked one is unchecked, so this runs for both: the checked button
    ''' gets white bold 12pt text on olive, the unchecked one black regular 10pt on light blue.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnSave.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim rb As System.Windows.Forms.RadioButton
            rb = CType(sender, RadioButton)
            If rb.Checked = True Then
                rb.ForeColor = Color.White
                rb.Font = New Font(rb.Font.Name, 12, FontStyle.Bold)
                rb.BackColor = Color.Olive
            ElseIf rb.Checked = False Then
                rb.ForeColor = Color.Black
                rb.Font = New Font(rb.Font.Name, 10, FontStyle.Regular)
                rb.BackColor = Color.LightBlue
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            Form27list = 1811
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.VisibleChanged
        Try
            ' BtnImpData is shown exactly when BtnSearch is hidden, so only one of the two is
            ' visible at a time.
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
            ' IsDate parses with the current culture. On failure, focus is put back in MskFDATE,
            ' so the user cannot leave the field with an invalid date.
            If Not IsDate(MskFDATE.Text) Then
                MsgBox("خطا بصيغة التاريخ" & vbCrLf & " Error in date format ", MsgBoxStyle.Critical, "رساله تنبيه .. Alarm Message")
                MskFDATE.Select()
                Exit Sub
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbSalesAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = Keys.F2 Then
                If Trim(sender.name) = "CmbCustName" Then
                ElseIf Trim(sender.name) = "CmbSalesAcc" Then
                ElseIf Trim(sender.name) = "CmbCostCenter" Then
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.GotFocus, C1.GotFocus
        Try
            ' While DGV1 or C1 has focus, TabStop is cleared on every top-level control and on the
            ' children of GroupBoxes and FlowLayoutPanels, so Tab cannot move focus to another
            ' control.
            For Each ctrl As Control In Me.Controls

                ctrl.TabStop = False
                If TypeOf (ctrl) Is GroupBox Or TypeOf (ctrl) Is FlowLayoutPanel Then

                    For Each ctrl1 As Control In ctrl.Controls
                        ctrl1.TabStop = False
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub DGV1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.LostFocus, C1.LostFocus
        Try
            ' Top-level controls and GroupBox children get TabStop back, except Buttons inside
            ' GroupBoxes, which stay out of the tab order. FlowLayoutPanel children are not reset
            ' here, so they keep TabStop False once the grid has had focus.
            For Each ctrl As Control In Me.Controls
                ctrl.TabStop = True
                If TypeOf (ctrl) Is GroupBox Then
                    For Each ctrl1 As Control In ctrl.Controls
                        If TypeOf (ctrl1) Is Button Then
                            ctrl1.TabStop = False
                        Else
                            ctrl1.TabStop = True
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub



End Class
