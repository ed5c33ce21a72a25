Public Class Form32
    Inherits System.Windows.Forms.Form

End Class
