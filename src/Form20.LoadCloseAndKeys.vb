Partial Public Class Form20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The car delegation screen: Enter moves on through the boxes (KeyPreview).
    ''' </summary>
    Private Sub Form20_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            windno(20) = 1
            Me.KeyPreview = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form20_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus the way Tab does; the form sees the keys first because Load sets
        ' KeyPreview.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        SendKeys.Send("{TAB}")
    End Sub

End Class
