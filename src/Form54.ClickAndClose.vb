' When this form closes, it closes three other forms and calls HomePageShow, sending any exception
' to ERROR_CODE.
Imports System.Data.OleDb
Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    Private Sub Form4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub


    Private Sub FJVC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try

            ' If any Close throws, the remaining closes and HomePageShow are skipped.
            FORM.Close()
            FORMT.Close()
            FORMC.Close()

            Call HomePageShow()

        Catch ex As Exception

            ' The last argument keeps the trimmed stack-trace text after its last lowercase "e",
            ' or the whole trace if there is none.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub

End Class
