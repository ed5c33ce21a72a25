Imports System.Reflection

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the shown document (032) with the print layout (PDes), as Form50 prints its
    ''' record: the rows of SalInv for this number, type and location.
    ''' </summary>
    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            ' The layout chosen for this document type in the print settings (PrntPrep.PFileNo, the
            ' type followed by the design number) names its table, "PDes" + PFileNo.
            Dim PFile As String = "PDes" & Trim(GetGeneralString("", " PrntPrep ", "Select * From PrntPrep Where DesType = '032' ", "PFileNo"))
            g_pdocCoreSample_PrintPage(PFile, PFile, "SalInv" & Brn_NO, "SalInv" & Brn_NO, "OriFType = '032' And FType = '" & Replace(Trim(Me.Tag), "'", "''") & "' And ONumber = " & Val(PDocNo) & " And CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' ", e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
