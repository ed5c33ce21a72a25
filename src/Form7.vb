Public Class Form7
    Inherits System.Windows.Forms.Form

End Class
