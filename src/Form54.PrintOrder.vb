Imports System.Reflection

Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the shown maintenance order (its MntOrd row) with the print layout (PDes), as Form50
    ''' prints its record.
    ''' </summary>
    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            g_pdocCoreSample_PrintPage("PDes", "PDes", "MntOrd" & Brn_NO, "MntOrd" & Brn_NO, "CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' And DocNo = '" & CStr(Val(PDocNo)) & "' ", e)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
