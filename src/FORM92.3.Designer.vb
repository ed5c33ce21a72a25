Partial Class Form92
    Inherits System.Windows.Forms.Form

End Class
