Public Class Form98
    Inherits System.Windows.Forms.Form

End Class
