Namespace Global.Microsoft.VisualBasic.PowerPacks
    Public Class Shape
    End Class
    Public Class RectangleShape
        Inherits Shape
    End Class
    Public Class ShapeContainer
    End Class
End Namespace
