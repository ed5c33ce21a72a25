Public Class AboutBox1
    Inherits System.Windows.Forms.Form

End Class
