' Maps keyboard shortcuts on the form to its toolbar actions. Enter moves focus to the next
' control, and F5 to F11 run the New, Edit, Delete, Review, Save, Print and Exit actions. After
' each action the grid's current cell is cleared and C1 is disabled and hidden. Any exception is
' passed to ERROR_CODE with the form's caption and the method name.
Imports ADODB
Imports System.Data.OleDb
Imports System.Data.Sql

Partial Public Class Form77
    Inherits System.Windows.Forms.Form
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Key code 13 is Enter. It moves focus forward through tab stops, including nested
            ' controls, and wraps from the last control back to the first.
            If e.KeyCode = 13 Then
                Dim objf As Control
                objf = sender
                objf.SelectNextControl(ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                ' F5 to F10 act only when their V77 flag is True. F11 (Exit) is not gated by a
                ' flag.
                If V77New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V77Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V77Del = True Then
                    ' Delete and Review clear the grid and hide C1 before running their handlers.
                    ' Delete also unchecks its button afterwards, so the button stays checked only
                    ' while the handler runs.
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V77Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V77Sav = True Then
                    BtnSave.Checked = True
                    ' Save calls SAVEE(0) directly instead of going through a button click
                    ' handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V77Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub txtTextChanged(sender As Object, e As EventArgs)
        Try
            Dim m As Object
            ' A sender that is not a MaskedTextBox throws here, and the Catch block reports it.
            m = CType(sender, MaskedTextBox)
            m.Selectall()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
