Public Class Form8
    Inherits System.Windows.Forms.Form

End Class
