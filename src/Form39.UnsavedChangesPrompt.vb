Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    Private Function ChangeCase39()
        ChangeCase39 = True
        ' No prompt is shown when the DocSavChng setting is off or nothing changed.
        If Not DocSavChng Then Exit Function
        If Not SmethngChnged39 Then Exit Function
        Dim intResponse As Integer
        intResponse = MsgBox(MSGS39(24) & vbNewLine & MSGS39(25), MsgBoxStyle.YesNo, MSGS39(0))
        If intResponse = vbNo Then
            ChangeCase39 = False
            If BTN_STAT = 1 Then
                BtnNew.Checked = True
            ElseIf BTN_STAT = 2 Then
                BtnEdit.Checked = True
            ElseIf BTN_STAT = 3 Then
                BtnReview.Checked = True
            End If
            Exit Function
        End If
    End Function

End Class
