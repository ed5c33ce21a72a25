' Enforces per-button rights on the toolbar and maps function keys to toolbar actions. When any of
' the six buttons changes its Enabled state, one shared handler disables it again if its V70 flag
' is false, so other code cannot enable a denied button. The KeyDown handler checks the same flags
' before calling the click handlers or SAVEE, then clears DGV1's current cell and hides C1. Each
' handler reports exceptions through ERROR_CODE with the form caption, the method name and the
' tail of the stack trace.
Imports System.Windows.Forms
Imports ADODB 
Imports System.Data.OleDb, System.Data

Partial Public Class Form70
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Setting Enabled to False here raises EnabledChanged once more, and that second pass only
    ''' reassigns False, which raises no further event, so the handler does not loop.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnREVIEW.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' The match uses the sender's late-bound Name, so each button is found by its control
            ' name as a string.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If Not V70New Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If Not V70Edit Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If Not V70Del Then BtnDelete.Enabled = False
                Case "BtnReview"
                    If Not V70Rev Then BtnReview.Enabled = False
                Case "BtnSave"
                    If Not V70Sav Then BtnSave.Enabled = False
                Case "Btnprint"
                    If Not V70Prt Then Btnprint.Enabled = False
            End Select

        Catch ex As Exception
            Dim ST As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter moves focus forward in tab order among tab-stop controls, including nested
            ' ones, and wraps back to the first control after the last.
            If e.KeyCode = Keys.Enter Then
                Dim MYT As Control
                MYT = sender
                MYT.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then 'News
                ' Each function key checks the same right as its button, so a denied action cannot
                ' be reached from the keyboard either.
                If V70New Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False

                End If
            ElseIf e.KeyCode = Keys.F6 Then 'EDit 
                If V70Edit Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then 'Delete    

                If V70Del Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False

                    ' Delete is the only action here that sets Checked before calling its handler
                    ' and clears it again afterwards.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If

            ElseIf e.KeyCode = Keys.F8 Then 'REVIEW   
                If V70Rev Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then 'save
                If V70Sav Then
                    BtnSave.Checked = True
                    ' F9 calls SAVEE(0) directly instead of going through a save button click
                    ' handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then 'Print
                If V70Prt Then
                    BtnPrint_Click(sender, e)
                    BtnPrint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False : C1.Visible = False

                End If
            ElseIf e.KeyCode = Keys.F11 Then
                ' F11 closes through the exit handler and needs no rights flag.
                Btnexit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False : C1.Visible = False
            End If

        Catch ex As Exception
            Dim ST As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub


    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim txttxt As Object
            ' A sender that is not a MaskedTextBox makes the cast throw, and the Catch below logs
            ' the error. Otherwise all of the box's text is selected, so new typing replaces it.
            txttxt = CType(sender, MaskedTextBox)
            txttxt.Selectall()
        Catch Ex As Exception
            Dim ST As Object = New StackTrace(Ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ST.ToString, Len(ST.ToString) - ST.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
