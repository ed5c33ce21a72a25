Public Class Form25
    Inherits System.Windows.Forms.Form

End Class
