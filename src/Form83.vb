Public Class Form83
    Inherits System.Windows.Forms.Form

End Class
