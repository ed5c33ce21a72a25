' Maps keyboard shortcuts on Form78 to its toolbar actions, and makes Enter move focus to the next
' control. F5 to F10 each act only when the matching V78 flag is True. Each runs the same routine
' as its button, marks that button checked, clears the grid's current cell, and disables and hides
' C1. Failures in either handler are reported through ERROR_CODE with the form caption, the method
' name and part of the stack trace.
Imports ADODB
Partial Public Class Form78
    Inherits System.Windows.Forms.Form

    'F5=new
    'F6=edit
    'F7=delete
    'F8=review
    'F9=save
    'f10=print
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Since the handler is bound to Me.KeyDown, sender is the form itself.
            ' SelectNextControl then moves forward through tab-stop controls, including nested
            ' ones, and wraps after the last.
            If e.KeyCode = Keys.Enter Then
                Dim control As Control
                control = DirectCast(sender, Control)
                control.SelectNextControl(Me.ActiveControl, True, True, True, True)

            ElseIf e.KeyCode = Keys.F5 Then
                If V78New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V78Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                ' Unlike F5 and F6, F7 clears the grid and hides C1 before deleting, and it sets
                ' the button's Checked back to False afterwards.
                If V78Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V78Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                ' F9 saves by calling SAVEE(0) directly instead of going through a button click
                ' handler.
                If V78Sav = True Then
                    BtnSave.Checked = True
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V78Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                ' F11 has no permission flag, so exit stays reachable from the keyboard.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The final argument is the trimmed text after the last lowercase "e" in the stack
            ' trace string.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Without a Handles clause this runs only for controls it is attached to at run time. A sender
    ''' that is not a MaskedTextBox fails the cast and is reported.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim txt = DirectCast(sender, MaskedTextBox)
            txt.Selectall()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
