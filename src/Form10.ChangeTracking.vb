' Marks the point-of-sale screen as changed and keeps its totals and row numbers current.
' CheckChange wires SomethingChanged to the form's text boxes and grids. SomethingChanged sets
' SmethngChnged10, and ChangeCase10 reads that flag before any mode switch. Grid edits also
' recompute the totals through TOT_DBCR. A new discount type reruns the discount box's lost-focus
' handler, and a right-click on the form opens the pop-up menu.
Imports MoveResizeControl
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports Zen.Barcode

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    Private Sub SomethingChanged()
        ' The flag is set only while BTN_STAT is 1 (new) or 2 (edit), so text written into the
        ' boxes in review mode (3) never counts as a change.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged10 = True
    End Sub

    Private Sub CheckChange()
        ' Only controls placed straight on the form are visited. The CheckBox and RadioButton
        ' branches add nothing, so only TextBox and DataGridView changes reach SomethingChanged.
        ' Each call adds the handlers again, and a repeated call only makes the same flag get set
        ' more than once.
        For Each objControl As Control In Me.Controls
            If TypeOf (objControl) Is CheckBox Then
            ElseIf TypeOf (objControl) Is RadioButton Then
            ElseIf TypeOf (objControl) Is TextBox Then
                AddHandler DirectCast(objControl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf (objControl) Is DataGridView Then
                AddHandler DirectCast(objControl, DataGridView).CellValueChanged, AddressOf SomethingChanged
            Else

            End If
        Next
        ' The grid DGV1 sits in Pnl02, out of the loop's reach, so it is watched by name.
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    Private Sub CmbDiscType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbDiscType.SelectedIndexChanged
        Try
            ' A change of discount type is applied by calling the discount box's own lost-focus
            ' handler with this event's sender and arguments.
            TxtDiscVar_lostFocus(sender, e)
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        Try
            ' Any edited cell makes TOT_DBCR work out all the totals again from the grid.
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Numbers the grid's last row with the row count, whichever row is being validated. For
        ' example, with four rows the fourth row gets 4 in its first cell.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    Private Sub Form93_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The menu opens at the pointer's screen position, and only for the right button.
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
