Imports System.Data.OleDb

Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared GotFocus handler for both date boxes: it selects the whole text of the box that got
    ''' focus, so the first key typed replaces the old date.
    ''' </summary>
    Private Sub MskFrom_GotFocus(sender As System.Object, e As System.EventArgs) Handles MskFrom.GotFocus, MskTo.GotFocus
        Try
            ' The case is chosen by the control's Name, so a box renamed in the designer falls to
            ' Case Else and nothing gets selected.
            Select Case Trim(sender.name)
                Case "MskFrom"
                    MskFrom.Focus()
                    MskFrom.SelectionStart = 0
                    MskFrom.SelectionLength = Len(MskFrom.Text)
                Case "MskTo"
                    MskTo.Focus()
                    MskTo.SelectionStart = 0
                    MskTo.SelectionLength = Len(MskTo.Text)
                Case Else
            End Select
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the from-date box moves focus to the to-date box, whose GotFocus then selects its
    ''' text.
    ''' </summary>
    Private Sub MskFrom_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MskFrom.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                MskTo.Focus()
            End If
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

End Class
