' Closing this form also closes three other forms and shows the home page, and any exception is
' passed to ERROR_CODE with the form title and method name.
Partial Public Class Form73
    Inherits System.Windows.Forms.Form


    Private Sub Form73_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
    End Sub


    Private Sub Form73_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            ' Reached only if all three Close calls succeed, because an exception skips the
            ' remaining steps.
            HomePageShow()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
