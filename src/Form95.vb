Public Class Form95
    Inherits System.Windows.Forms.Form

End Class
