Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Imaging
Imports MoveResizeControl

Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drops rows whose first cell is blank from DGV1. The delete button calls it before it returns
    ''' a removed box's text to DGV1 or DGV2.
    ''' </summary>
    Private Sub DGV1_Refresh()
        Try
            Dim I As Integer

            ' Stopping at RowCount - 2 leaves out the last row. With AllowUserToAddRows at its
            ' default, that row is the uncommitted new row, and it cannot be removed.
            For I = 0 To (DGV1.RowCount) - 2
                ' Trim turns a cell value of Nothing into an empty string, so a row whose first
                ' cell was never set also counts as blank here.
                If Trim(DGV1.Rows(I).Cells(0).Value) = "" Then DGV1.Rows.RemoveAt(I)
                DGV1.Refresh()
            Next
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to this form's own FormClosed event. HomePageShow
    ''' therefore runs however the form closes: the close button, the title-bar close, or code
    ''' calling Close.
    ''' </summary>
    Private Sub Form85_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Call HomePageShow()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
