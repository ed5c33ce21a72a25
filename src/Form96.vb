Public Class Form96
    Inherits System.Windows.Forms.Form

End Class
