Public Class Form47
    Inherits System.Windows.Forms.Form

End Class
