' Enforces per-action permission flags on the form's toolbar buttons and maps function keys F5–F11
' to those same actions. When a button's Enabled state changes, it is switched back off if its
' matching V74 flag is False, so a denied button cannot stay enabled. The key handler checks the
' same flags before calling the click handlers, then clears the grid's current cell and hides C1.
' Each handler sends exceptions to ERROR_CODE with the form caption, the method name and a trimmed
' slice of the stack trace.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting Enabled to False here raises EnabledChanged once more, but the value is then already
    ''' False, so the re-entry makes no further change and the chain stops.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' sender is late-bound, so the trimmed name must match the designer names exactly,
            ' including the lowercase "p" in "Btnprint".
            Select Case Trim(sender.name)
                Case "BtnNew" : If V74New = False Then BtnNew.Enabled = False
                Case "BtnEdit" : If V74Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete" : If V74Del = False Then BtnDelete.Enabled = False
                Case "BtnReview" : If V74Rev = False Then BtnReview.Enabled = False
                Case "BtnSave" : If V74Sav = False Then BtnSave.Enabled = False
                Case "Btnprint" : If V74Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Form2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter moves focus forward in tab order, skipping controls without a tab stop,
            ' entering nested controls and wrapping past the last one.
            If e.KeyCode = Keys.Enter Then
                Dim form As Control = CType(sender, Control)
                form.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf (e.KeyCode = Keys.F5) Then
                If V74New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf (e.KeyCode = Keys.F6) Then
                If V74Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf (e.KeyCode = Keys.F7) Then
                ' Delete is checked only while its click handler runs and is unchecked right
                ' after. New and Edit are left checked.
                If V74Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf (e.KeyCode = Keys.F8) Then
                If V74Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf (e.KeyCode = Keys.F9) Then
                If V74Sav = True Then
                    ' F9 calls SAVEE(0) directly instead of going through a save click handler.
                    BtnSave.Checked = True : SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf (e.KeyCode = Keys.F10) Then
                If V74Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf (e.KeyCode = Keys.F11) Then
                ' F11 has no permission flag, so exit is always available from the keyboard.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False : C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' There is no Handles clause, so this runs only for boxes wired with AddHandler. A sender that
    ''' is not a MaskedTextBox makes the cast throw, and the error is logged.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim qtxt As Object = CType(sender, MaskedTextBox)
            qtxt.Selectall()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
