Public Class Form37
    Inherits System.Windows.Forms.Form

End Class
