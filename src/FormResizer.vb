' FormResizer: the program's own code, missing from the first commit, that fits a screen laid out
' for a 1024 x 768 display to the display it runs on (the screens call ResizeForm(Me, 1024, 768) in
' Load when ScreenFit is set in the settings). The form, every control on it (position and size)
' and every font are scaled by the ratio of this display's size to the design size.
Public Class FormResizer

    Public Sub ResizeForm(ByVal ObjForm As Form, ByVal DesignerWidth As Integer, ByVal DesignerHeight As Integer)
        Dim ScreenSize As Rectangle = Screen.PrimaryScreen.Bounds
        Dim RatioW As Single = CSng(ScreenSize.Width / DesignerWidth)
        Dim RatioH As Single = CSng(ScreenSize.Height / DesignerHeight)
        If RatioW = 1 AndAlso RatioH = 1 Then Exit Sub

        ' Fonts are read before any is changed, since a control without a font of its own shows
        ' its parent's.
        Dim Fonts As New List(Of KeyValuePair(Of Control, Font))
        CollectFonts(ObjForm, Fonts)

        ' A form that scales itself with its font (AutoScaleMode.Font) would scale its controls a
        ' second time when the fonts change: it is held at None meanwhile and then takes the new
        ' font's size as its own.
        Dim Mode As AutoScaleMode = ObjForm.AutoScaleMode
        ObjForm.AutoScaleMode = AutoScaleMode.None
        ObjForm.SuspendLayout()
        ObjForm.Scale(New SizeF(RatioW, RatioH))
        Dim RatioF As Single = Math.Min(RatioW, RatioH)
        For Each kv As KeyValuePair(Of Control, Font) In Fonts
            kv.Key.Font = New Font(kv.Value.FontFamily, kv.Value.Size * RatioF, kv.Value.Style, kv.Value.Unit, kv.Value.GdiCharSet, kv.Value.GdiVerticalFont)
        Next
        ObjForm.ResumeLayout()
        ObjForm.AutoScaleMode = Mode
        If Mode <> AutoScaleMode.None Then ObjForm.AutoScaleDimensions = ObjForm.CurrentAutoScaleDimensions
    End Sub

    Private Sub CollectFonts(ByVal Ctl As Control, ByVal Fonts As List(Of KeyValuePair(Of Control, Font)))
        Fonts.Add(New KeyValuePair(Of Control, Font)(Ctl, Ctl.Font))
        For Each Child As Control In Ctl.Controls
            CollectFonts(Child, Fonts)
        Next
    End Sub
End Class
