Imports ADODB

Partial Public Class Form22
    Inherits System.Windows.Forms.Form

    Private Sub FJVC_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Brn_NO is cleared before RepValidty and HomePageShow run, so both calls see it
            ' empty.
            Brn_NO = ""
            Call RepValidty()
            Call HomePageShow()
        Catch ex As Exception
            ' Passing True makes the trace capture file and line details where they are available.
            Dim st As New StackTrace(ex, True)
            ' Logs the error with the form title, method name and the trace text after its last
            ' "e", then exits without rethrowing.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))) : Exit Sub
        End Try
    End Sub

End Class
