' Maps keyboard shortcuts to the form's toolbar actions. Enter moves focus onward; F5 to F10 run
' new, edit, delete, review, save and print when the matching V71 flag is True, and F11 runs exit.
' Each action clears the grid's current cell and disables and hides C1. Errors go to ERROR_CODE
' with form title, method name, error number and stack-trace tail.
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Reflection
Partial Public Class Form71
    Inherits System.Windows.Forms.Form


    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        Try
            If e.KeyCode = Keys.Enter Then 'Push Enter key
                ' Under Handles Me.KeyDown the sender is the form, so focus moves forward through
                ' its tab order from the active control, stopping only on tab stops, including
                ' nested controls and wrapping at the end.
                Dim Moveto = CType(sender, Control)
                Moveto.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then 'Push F5 key 
                If V71New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then 'Push F6 key 
                If V71Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then 'Push F7 key 
                If V71Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    ' Delete is the one action that checks its button before running and unchecks
                    ' it after, so the button shows pressed only while deletion runs.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then 'Push F8 key 
                If V71Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then 'Push F9 key 
                If V71Sav = True Then
                    BtnSave.Checked = True
                    ' Save calls SAVEE(0) directly instead of a click handler, and BtnSave stays
                    ' checked afterward.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then 'Push F10 key 
                If V71Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then 'Push F11 key 
                ' Exit has no permission flag, so F11 always runs it.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False

            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' No Handles clause, so this runs only where attached with AddHandler; a sender that is not a
    ''' MaskedTextBox fails the cast and is logged.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            Dim txt = CType(sender, MaskedTextBox)
            txt.Selectall()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

End Class
