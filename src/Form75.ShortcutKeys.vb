' Handles keyboard shortcuts for the form: Enter moves focus forward, and F5 to F11 run the new,
' edit, delete, review, save, print and exit actions. F5 to F10 each act only when their matching
' V75 flag is True, while F11 always acts. After most actions the grid's current cell is cleared
' and C1 is disabled and hidden. Any exception is reported through ERROR_CODE with the form text,
' the method name and the tail of the stack trace.
Imports ADODB
Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' The handler is bound to Me.KeyDown, so sender is the form. Keys pressed inside child
            ' controls reach it only when the form's KeyPreview is on.
            If e.KeyCode = Keys.Enter Then 'User presses Enter key
                Dim C As Control = DirectCast(sender, Control)  'Control that raised KeyDown event is found
                ' Moves forward from the active control, counting only tab stops and nested
                ' controls, and wraps past the last one.
                C.SelectNextControl(Me.ActiveControl, True, True, True, True)         'and used to select next control 
            ElseIf e.KeyCode = Keys.F5 Then
                If V75New = True Then
                    Call BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V75Edit = True Then
                    Call BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V75Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                    ' Unlike F5 and F6, the button is checked before the handler runs and
                    ' unchecked afterwards, so Delete does not stay marked.
                    BtnDelete.Checked = True
                    Call BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V75Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                    BtnReview.Checked = True
                    Call BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V75Sav = True Then
                    BtnSave.Checked = True
                    ' Save calls SAVEE(0) directly instead of a button click handler.
                    Call SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V75Prt = True Then
                    Call Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                ' Exit has no flag check.
                Call BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False : C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' C12 is declared Object, so SelectAll is late-bound. A sender that is not a
            ' MaskedTextBox fails the cast, and the Catch reports it.
            Dim C12 As Object = DirectCast(sender, MaskedTextBox)
            Call C12.Selectall()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    End Class
