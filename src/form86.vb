Public Class form86
    Inherits System.Windows.Forms.Form

End Class
