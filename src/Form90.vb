Public Class Form90
    Inherits System.Windows.Forms.Form

End Class
