Namespace Global.MoveResizeControl
    Public Class controlHandler
        Public Class boundControl
        End Class
    End Class
    Public Class ResizeableControl
    End Class
    Public Class clsResizeControl
    End Class
End Namespace
