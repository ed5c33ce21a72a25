''' <summary>
''' Form that sets windno(49) to 1 when it loads and calls HomePageShow when it closes.
''' </summary>
Public Class prog

    Private Sub prog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub prog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        windno(49) = 1
    End Sub
End Class
