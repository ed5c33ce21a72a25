Namespace Global.Zen.Barcode
    Public Class Code128BarcodeDraw
    End Class
    Public Class BarcodeDrawFactory
    End Class
End Namespace
