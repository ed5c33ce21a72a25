Public Class Form82
    Inherits System.Windows.Forms.Form

End Class
