Public Class form68
    Inherits System.Windows.Forms.Form

End Class
