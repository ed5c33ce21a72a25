' Closing the form also closes the forms FORM, FORMT and FORMC, then calls HomePageShow; any
' exception goes to ERROR_CODE instead.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    Public WithEvents VatClassName As System.Windows.Forms.ToolStripMenuItem

    Private Sub Form72_Click(sender As Object, e As EventArgs) Handles Me.Click

    End Sub
    Private Sub Form72_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()

        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' The last argument keeps only the stack-trace text after its final lowercase "e",
            ' trimmed of surrounding spaces.
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
