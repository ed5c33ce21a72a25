Partial Public Class Form38
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True to let the caller go on. Only a No answer to the prompt returns False.
    ''' </summary>
    Private Function ChangeCase38()
        ChangeCase38 = True
        ' No prompt is shown when the DocSavChng setting is off or nothing changed.
        If Not DocSavChng Then Exit Function
        If Not SmethngChnged38 Then Exit Function
        Dim intResponse As Integer
        intResponse = MsgBox(MSGS38(24) & vbNewLine & MSGS38(25), MsgBoxStyle.YesNo, MSGS38(0))
        If intResponse = vbNo Then
            ChangeCase38 = False
            ' After a No, the button for the current mode is checked again, so the selected mode
            ' stays as it was.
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
