Public Class Form65
    Inherits System.Windows.Forms.Form

End Class
