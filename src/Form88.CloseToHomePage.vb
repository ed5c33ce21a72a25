' Calls HomePageShow after this form has closed, whatever caused the close.
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    Private Sub Form87_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub
End Class
