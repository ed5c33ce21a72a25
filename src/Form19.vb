Public Class Form19
    Inherits System.Windows.Forms.Form

End Class
