Public Class Form94
    Inherits System.Windows.Forms.Form

End Class
