Imports System.Reflection

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the account search (Form45) for the second party; list 7412 writes the chosen
    ''' account, mobile and address back, as BtnCustSearch does for the first.
    ''' </summary>
    Private Sub BtnVndr2Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVndr2Search.Click
        Try
            form15list = 7412
            If StockSearchType = 1 Then
            Else
                form6list = 7412
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            If StockSearchType <> 1 Then MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
