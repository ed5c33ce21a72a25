' Handles the order screen's toolbar and its item grid DGV1. The arrow buttons step through the
' order numbers in CombNo. The search and import buttons open Form27, or Form45 for customers, and
' disable the MDI parent while it is shown, and Save runs SAVEE. Grid keys delete and renumber
' lines, move to the next cell and open the floating editor C1 through mouse_Dclick_dgv1, and any
' cell change reruns TOT_DBCR. Focus handlers switch the form's tab stops off while the grid or C1
' has focus and back on when the grid loses it.
Imports System
Imports ADODB
Imports System.Type
Imports System.Reflection
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Drawing2D
Imports MoveResizeControl
Imports System.IO.StringReader
Imports System.ComponentModel

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    Private Sub ButonsSize()
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Try
        End Try
    End Sub

    ''' <summary>
    ''' Steps CombNo to the next order number. Nothing happens on an empty list or at the last item.
    ''' With nothing selected (-1), the first item is chosen instead of moving; for example, with 3
    ''' items: -1 → 0, 0 → 1, and 2 stays.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of BDN_Click: steps back one item and stops at the first. With nothing selected, it
    ''' jumps to the last item; for example, with 3 items: -1 → 2, 2 → 1, and 0 stays.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Also runs on a double-click of GRB3. form15list is set on both paths. form6list is set,
    ''' Form45's search box is cleared and focused, and MDIParent1 is disabled only when
    ''' StockSearchType is not 1.
    ''' </summary>
    Private Sub BtnCustSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnCustSearch.Click, GRB3.DoubleClick
        Try

            'Code to call SELECTION SCREEN
            form15list = 5406
            If StockSearchType = 1 Then
            Else

                form6list = 5406

                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()

                MDIParent1.Enabled = False
                Form45.Show()

            End If
            ' The parent stays disabled after this handler returns only when a search window was opened.
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the five mode buttons. The checked one turns bold 12-point white on olive, and an
    ''' unchecked one turns regular 10-point black on light blue. A new Font is built on every
    ''' change, keeping the current face name.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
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

    ''' <summary>
    ''' Opens Form27 after storing 5411 and this form's trimmed Tag in the shared Form27list and
    ''' Form2701list.
    ''' </summary>
    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            Form27list = 5411
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            ' The MDI parent stays disabled after this returns, while Form27 is shown.
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' SAVEE does nothing unless BTN_STAT is 1 or 2; after a save it reviews the stored order.
        SAVEE(0)
    End Sub

    ''' <summary>
    ''' Same steps as BtnImpData_Click but with 5410. VB names are case-insensitive, so form27list
    ''' here and Form27list there are one variable.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Try
            form27list = 5410
            form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps BtnImpData visible exactly when BtnSearch is hidden, so only one of the two Form27
    ''' openers shows at a time.
    ''' </summary>
    Private Sub BtnSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.VisibleChanged
        Try
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when C1 gets focus. Every direct child of the form, and every child of a GroupBox
    ''' or FlowLayoutPanel, loses its tab stop, so Tab cannot move focus into those controls while
    ''' the grid or editor has it; DGV1_LostFocus turns them back on.
    ''' </summary>
    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.GotFocus, C1.GotFocus
        Try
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

    ''' <summary>
    ''' Shared by TXTNO and CombNo. Only digits, Backspace and '.' get through; any other key is
    ''' turned into character 0 and marked handled, so it never reaches the box.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                KeyAscii = 0
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Any cell change, including the copies F3 makes and the renumbering after a delete, reruns
    ''' TOT_DBCR.
    ''' </summary>
    Private Sub DGV1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged

        Try
            TOT_DBCR()
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            ' Records the index of the row being edited in m_EditingRow each time an editing
            ' control appears.
            m_EditingRow = Me.DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            ' Ctrl+Tab empties and hides the editor C1 without writing anything to the grid.
            If (DGV1.CurrentCell Is Nothing) Then Return
            If (e.Control And e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            Dim ColCol As DataGridViewColumnCollection = DGV1.Columns
            Dim FristCol As DataGridViewColumn = ColCol.GetFirstColumn(DataGridViewElementStates.Visible)
            Dim LastCol As DataGridViewColumn = ColCol.GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
            Dim MRes As Integer
            ' Ctrl+Delete asks for confirmation before removing the current line, in Arabic when
            ' LANG is 0 and English when it is 1; the message shows the current row index and the
            ' last row index. MsgBox returns 1 only for OK, so Cancel, or any other LANG value,
            ' leaves the grid unchanged.
            If e.Control And e.KeyCode = Keys.Delete Then
                If LANG = 0 Then MRes = MsgBox("هل تريد بالتاكيد الغاء السطر الحالي - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "اضغط نعم للاستمرار او اضغط لا لالغاء العملية", MsgBoxStyle.OkCancel, "رسالة تاكيد")
                If LANG = 1 Then MRes = MsgBox("Are you sure you want to cancel the current line? - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "Click Yes to continue or Press No to cancel the operation", MsgBoxStyle.OkCancel, "confirmation message")
                If MRes = 1 Then
                    ' The new row cannot be removed, so the grid's last row is blanked cell by
                    ' cell instead.
                    If DGV1.CurrentRow.IsNewRow Then
                        For X1 As Integer = 0 To DGV1.ColumnCount - 1
                            DGV1.Rows(DGV1.RowCount - 1).Cells(X1).Value = ""
                        Next
                    Else
                        If Not DGV1.CurrentRow.IsNewRow Then
                            DGV1.Rows.Remove(DGV1.CurrentRow)
                        End If
                    End If
                    ' When column 0 is visible, its numbers are rewritten from 1; for example,
                    ' deleting the second of four rows leaves 1, 2, 3.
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
                ' Handles any key other than Backspace, the arrows, Home, End, Page Up/Down, F3,
                ' F4, Ctrl, Delete or Escape. From the last column, the current cell first moves
                ' to the first visible column of the next row if there is one; otherwise it stays
                ' put. The key is then marked handled and mouse_Dclick_dgv1 shows C1 over that
                ' cell.
                Dim columnCount As Integer = DGV1.ColumnCount
                Dim rowCount As Integer = DGV1.RowCount
                Dim currCell As DataGridViewCell = DGV1.CurrentCell
                If currCell.ColumnIndex = columnCount - 1 Then
                    If currCell.RowIndex < rowCount - 1 Then DGV1.CurrentCell = DGV1(FristCol.Index, currCell.RowIndex + 1)
                Else
                    DGV1.CurrentCell = DGV1(currCell.ColumnIndex, currCell.RowIndex)
                End If
                e.Handled = True
                mouse_Dclick_dgv1()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Restores tab stops when the grid loses focus. Every direct child gets one back, and so does
    ''' each GroupBox child except buttons. Children of a FlowLayoutPanel keep the value
    ''' DGV1_GotFocus gave them.
    ''' </summary>
    Private Sub DGV1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.LostFocus
        Try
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

    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Before a row is validated, column 0 of the grid's last row is set to RowCount; for
        ' example, 5 rows give the last row the number 5.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            ' Focus returns to DGV1 on every scroll, taking it from C1 if the editor had it.
            Me.DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form60_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, GRB1.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV1.HitTest(e.X, e.Y)
            ' A right-click on the form or GRB1 clears the grid's selection and opens PopUpMenu at
            ' the mouse's screen position.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.DGV1.ClearSelection()
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.GotFocus
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
            ' An invalid date brings up the warning and puts focus back in the date box each time
            ' it is left; SAVEE also rejects an invalid date with its own message.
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

    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' Selects the whole order number on entry so typing replaces it; an empty or blank box
            ' is left as it is.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
