' When this form closes, it closes three other forms and then shows the home page, sending any
' failure to ERROR_CODE.
#Region "Imports"

Imports System
Imports System.Security
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

#End Region

Partial Public Class Form29
    Inherits System.Windows.Forms.Form

    Private Sub Form73_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub Form73_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            ' The three closes run in order, so one that throws skips the rest and HomePageShow.
            FORM.Close()
            FORMT.Close()
            FORMC.Close()

            HomePageShow()

        Catch ex As Exception
            ' The location passed is the form title joined to the method name by a colon, and the
            ' last argument is the trimmed stack-trace text after its final "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

End Class
