Public Class Form31
    Inherits System.Windows.Forms.Form

End Class
