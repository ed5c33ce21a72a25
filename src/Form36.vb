Public Class Form36
    Inherits System.Windows.Forms.Form

End Class
