Namespace Global.ADODB
    Public Class Connection
    End Class
    Public Class Recordset
    End Class
    Public Class Command
    End Class
    Public Class Parameter
    End Class
End Namespace
