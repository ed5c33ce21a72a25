' Stand-in for Zen.Barcode (Zen Barcode Rendering Framework), which cannot be had here: the
' Code 128 drawing that the item-label printing (Form93) calls. The bar pattern (with its check
' character and the quiet zone) comes from the ZXing.Net package's Code 128 encoder; this file
' draws it as black bars on white, Scale pixels per module and MaxBarHeight pixels high.
Imports ZXing
Imports ZXing.OneD

Namespace Global.Zen.Barcode

    Public Class Code128BarcodeDraw

        Public Function Draw(ByVal Text As String, ByVal MaxBarHeight As Integer, ByVal Scale As Integer) As Image
            If Scale < 1 Then Scale = 1
            If MaxBarHeight < 1 Then MaxBarHeight = 1
            Dim Bars As ZXing.Common.BitMatrix = New Code128Writer().encode(Text, BarcodeFormat.CODE_128, 0, 1)
            Dim Img As New Bitmap(Bars.Width * Scale, MaxBarHeight)
            Using g As Graphics = Graphics.FromImage(Img)
                g.Clear(Color.White)
                For X As Integer = 0 To Bars.Width - 1
                    If Bars(X, 0) Then g.FillRectangle(Brushes.Black, X * Scale, 0, Scale, MaxBarHeight)
                Next
            End Using
            Return Img
        End Function
    End Class

    Public Class BarcodeDrawFactory
        Private Shared ReadOnly mCode128 As New Code128BarcodeDraw

        ' Code 128 always carries its modulo-103 check character.
        Public Shared ReadOnly Property Code128WithChecksum As Code128BarcodeDraw
            Get
                Return mCode128
            End Get
        End Property
    End Class

End Namespace
