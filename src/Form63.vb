Public Class Form63
    Inherits System.Windows.Forms.Form

End Class
