Partial Class Form81
    Inherits System.Windows.Forms.Form

End Class
