Imports System.Reflection
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports System.Math
Imports MoveResizeControl.controlHandler
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Bitmap
Imports Zen.Barcode
Imports System.IO
Imports MoveResizeControl
Imports System.IO.StringReader
Imports System.ComponentModel
Imports System
Imports System.Security
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The currency amount of one voucher line, in the columns the screen saves and reviews: the
    ''' amount (column 1) divided by the line's rate (column 10) into the currency amount (11). A
    ''' line with no rate keeps what column 11 holds.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            Dim Rate As Double = Val(Replace(DGV1.Rows(CurrRowNo).Cells(10).Value & "", ",", ""))
            If Rate = 0 Then Exit Function
            DGV1.Rows(CurrRowNo).Cells(11).Value = FormatNumber(Val(Replace(DGV1.Rows(CurrRowNo).Cells(1).Value & "", ",", "")) / Rate, DECIMAL_NO)
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Function

    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            ' With no selection, moving down starts at the first item.
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            ' SelectedIndex is -1 when the typed text matches no item, so moving up then starts
            ' from the last item.
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged
        Try
            ' The case labels must match the designer control names exactly, including the
            ' lowercase "p" in Btnprint.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V39New = False Then
                        BtnNew.Enabled = False
                    End If

                Case "BtnEdit"
                    If V39Edit = False Then
                        BtnEdit.Enabled = False
                    End If

                Case "BtnDelete"
                    If V39Del = False Then
                        BtnDelete.Enabled = False
                    End If

                Case "BtnReview"
                    If V39Rev = False Then
                        BtnReview.Enabled = False
                    End If

                Case "BtnSave"
                    If V39Sav = False Then
                        BtnSave.Enabled = False
                    End If

                Case "Btnprint"
                    If V39Prt = False Then
                        Btnprint.Enabled = False
                    End If
            End Select

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            Form27list = 3902
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Try
            ' Search and import both open Form27 and differ only by the list code, 3901 here and
            ' 3902 for import.
            Form27list = 3901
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
            ' Keeps exactly one of BtnSearch and BtnImpData visible.
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCurrency.SelectedIndexChanged
        Try
            ' Cell 10 gets the rate for the selected currency before CurrCharge runs on the same
            ' row. With no current row the error is logged and nothing changes.
            DGV1.CurrentRow.Cells(10).Value = GetChangePrice(Trim(CmbCurrency.Text))
            CurrCharge(DGV1.CurrentRow.Index)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            mouse_Dclick_dgv1()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>True while TOT_DBCR runs from here: the cells it fills in raise this event again.</summary>
    Private InTotDbCr As Boolean = False

    Private Sub DGV1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        ' TOT_DBCR (and CurrCharge under it) write cells, and each write raises this event again;
        ' without this check it would call itself without end.
        If InTotDbCr Then Exit Sub
        Try
            InTotDbCr = True
            TOT_DBCR()
            InTotDbCr = False
        Catch ex As Exception
            InTotDbCr = False

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub DGV1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Click
        Try
            ' Hides both inline editors, disables C1 and clears its text, so a click on the grid
            ' ends any edit still in progress.
            If C1.Visible = True Then C1.Visible = False
            If CmbCurrency.Visible = True Then CmbCurrency.Visible = False
            If C1.Enabled = True Then C1.Enabled = False
            C1.Text = ""
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            ' Remembers the row whose cell editor is being shown.
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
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
            If e.Control And e.KeyCode = Keys.Delete Then
                If LANG = 0 Then MRes = MsgBox("هل تريد بالتاكيد الغاء السطر الحالي - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "اضغط نعم للاستمرار او اضغط لا لالغاء العملية", MsgBoxStyle.OkCancel, "رسالة تاكيد")
                If LANG = 1 Then MRes = MsgBox("Are you sure you want to cancel the current line? - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "Click Yes to continue or Press No to cancel the operation", MsgBoxStyle.OkCancel, "confirmation message")
                ' OkCancel returns 1 for OK. If LANG is neither 0 nor 1, no box is shown, MRes
                ' stays 0 and nothing is deleted.
                If MRes = 1 Then
                    ' The grid's new row can't be passed to Rows.Remove, so its cells are blanked
                    ' instead.
                    If DGV1.CurrentRow.IsNewRow Then
                        For X1 As Integer = 0 To DGV1.ColumnCount - 1
                            DGV1.Rows(DGV1.RowCount - 1).Cells(X1).Value = ""
                        Next
                    Else
                        If Not DGV1.CurrentRow.IsNewRow Then
                            DGV1.Rows.Remove(DGV1.CurrentRow)
                        End If
                    End If
                    ' Renumber column 0 as a 1-based serial, e.g. after deleting the second of
                    ' four rows the rest read 1, 2, 3.
                    If DGV1.Columns(0).Visible = True Then
                        For I = 0 To DGV1.RowCount - 1
                            DGV1.Rows(I).Cells(0).Value = I + 1
                        Next
                    End If
                    ' Totals depend on every row, so they are recomputed after a removal.
                    TOT_DBCR()
                End If
                ' Ctrl+Delete never goes on to the editing branch, whether or not the delete was
                ' confirmed.
                Exit Sub
            ElseIf Not e.KeyCode > 48 AndAlso Not e.KeyCode < 57 Then
            ElseIf Not e.KeyCode > 96 AndAlso Not e.KeyCode < 105 Then
            ElseIf e.KeyCode = Keys.Back Then
            ElseIf Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then
                Dim columnCount As Integer = DGV1.ColumnCount
                Dim rowCount As Integer = DGV1.RowCount
                Dim currCell As DataGridViewCell = DGV1.CurrentCell
                ' On the last column the cell moves to the first visible column of the next row.
                ' On the last row it stays put.
                If currCell.ColumnIndex = columnCount - 1 Then
                    If currCell.RowIndex < rowCount - 1 Then DGV1.CurrentCell = DGV1(FristCol.Index, currCell.RowIndex + 1)
                Else
                    DGV1.CurrentCell = DGV1(currCell.ColumnIndex, currCell.RowIndex)
                End If
                ' Handled only stops the grid's own handling of this key; KeyPress still fires and
                ' puts the typed character into C1.
                e.Handled = True
                mouse_Dclick_dgv1()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            ' Tab leaves cell editing: C1 is cleared and hidden.
            If (e.KeyChar = Convert.ToChar(Keys.Tab)) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' Column 11 is edited through CmbCurrency rather than C1.
                If (DGV1.CurrentCell.ColumnIndex = 11) Then
                Else
                    C1.Text = (C1.Text)
                    ' Selects all of C1's text, so the next typed character replaces it.
                    C1.SelectionLength = Strings.Len(C1.Text)
                End If
            Else
                If Not e.KeyChar = Convert.ToChar(Keys.Enter) Then
                    If (DGV1.CurrentCell.ColumnIndex = 11) Then
                        CmbCurrency.Select()
                    Else
                        C1.Text = e.KeyChar
                        ' Puts the caret after the typed character so that later keys append to
                        ' it.
                        C1.SelectionStart = Strings.Len(C1.Text) + Strings.Len(e.KeyChar)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Numbers rows from 1: the last row's first cell gets the row count, so with 3 rows the
        ' last row shows 3. It always writes the last row, whichever row is being validated.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            ' Scrolling hides and disables C1 and gives focus back to the grid.
            C1.Visible = False
            C1.Enabled = False
            DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form73_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub FJVC_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' The helper forms FORM, FORMT and FORMC are closed before the home page is shown
            ' again.
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            Call HomePageShow()
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim a As Boolean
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
            ' IsDate parses with the current culture. Focus is pulled back, so the field keeps
            ' asking until the text is a valid date.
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

End Class
