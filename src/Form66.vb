Public Class Form66
    Inherits System.Windows.Forms.Form

End Class
