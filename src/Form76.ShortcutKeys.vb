' Maps keys pressed on the form to its toolbar actions. Enter moves focus, F5 to F10 run new,
' edit, delete, review, save and print, each only when its V76 flag is True, and F11 exits. Every
' function-key branch also clears DGV1's current cell and disables and hides C1. Exceptions in
' either handler go to ERROR_CODE with the form caption, the method name and a trimmed tail of the
' stack trace.
Imports System.Reflection

Partial Public Class Form76
    Inherits System.Windows.Forms.Form


    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Dim sss As Control = CType(sender, Control)
                ' Moves forward from the active control to the next tab stop, including nested
                ' controls, and wraps to the first one after the last.
                sss.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                If V76New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' The grid selection is cleared after the action runs, so no cell stays
                    ' current once the mode changes.
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False

                End If
            ElseIf e.KeyCode = Keys.F6 Then

                If V76Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V76Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    ' Delete is the only button that is checked before its handler runs and
                    ' unchecked right after, so it does not stay shown as active.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V76Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)

                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V76Sav = True Then
                    BtnSave.Checked = True
                    ' Unlike the other keys, F9 calls SAVEE directly instead of a button click
                    ' handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False

                End If
            ElseIf e.KeyCode = Keys.F10 Then

                If V76Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False

                End If
            ElseIf e.KeyCode = Keys.F11 Then
                Call BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False

            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' No Handles clause is shown, so this runs only for controls wired to it elsewhere.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim objt As Object
            ' A sender that is not a MaskedTextBox fails this cast, and the Catch block reports it
            ' instead of selecting text.
            objt = CType(sender, MaskedTextBox)
            objt.Selectall()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
End Class
