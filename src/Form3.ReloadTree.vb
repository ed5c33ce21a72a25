Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the accounts tree from the branch's accounts table, one level at a time, as the
    ''' other tree screens load theirs.
    ''' </summary>
    Public Sub ReLoadTree()
        Try
            TrV1.Nodes.Clear()
            For I As Integer = 1 To Get_MaxLevel("Cod" & Brn_NO, "Cod" & Brn_NO)
                G_loadtree1(I, TrV1, "Cod" & Brn_NO, "Cod" & Brn_NO, Brn_NO)
            Next
            TrV1.Refresh()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
