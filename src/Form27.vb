Partial Public Class Form27
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the Activated and Deactivate handlers give this box focus, so each of them relies on it
    ''' being set when the form's events fire.
    ''' </summary>
    Friend WithEvents TXTSEARCH As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Putting focus in the search box each time the form becomes active lets the user type a
    ''' search at once.
    ''' </summary>
    Private Sub Form6_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            TXTSEARCH.Select()
        Catch ex As Exception
            Dim ST As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Also selecting on deactivation leaves the cursor in the search box when focus returns.
    ''' </summary>
    Private Sub Form6_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        Try
            TXTSEARCH.Select()
        Catch ex As Exception
            Dim ST As New StackTrace(ex, True)
            ' The method name passed here tells a failure in this handler apart from one in the
            ' Activated handler.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    Private Sub Form6_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            ' Re-enables the main window so it takes input again once this window has closed.
            If MDIParent1.Enabled = False Then MDIParent1.Enabled = True
        Catch ex As Exception
            Dim ST As New StackTrace(ex, True)
            ' The error is only reported, so the form still closes even if the main window stays
            ' disabled.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
