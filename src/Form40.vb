''' <summary>
''' Handles its own Load event with an empty handler, so loading adds no behavior.
''' </summary>
Public Class Form40

    Private Sub Form40_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
