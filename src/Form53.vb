Public Class Form53
    Inherits System.Windows.Forms.Form

End Class
