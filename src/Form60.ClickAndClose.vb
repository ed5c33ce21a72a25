' When this form closes, it closes three other forms and calls HomePageShow, and reports any
' exception through ERROR_CODE.
Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Interaction
Partial Public Class Form60
    Inherits System.Windows.Forms.Form


    Private Sub Form4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click

    End Sub


    Private Sub FJVC_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try
            ' If any Close call throws, the remaining Close calls and HomePageShow are skipped.
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString()), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
