Public Class Form44
    Inherits System.Windows.Forms.Form

End Class
