Public Class Form56
    Inherits System.Windows.Forms.Form

End Class
