Public Class Form61
    Inherits System.Windows.Forms.Form

End Class
