Public Class Form24
    Inherits System.Windows.Forms.Form

End Class
