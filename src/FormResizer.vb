Public Class FormResizer
End Class
