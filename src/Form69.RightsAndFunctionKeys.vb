' Reads the current user's rights for this form from the UserValdty table, keeps six of them in
' the V69 flags, and turns off the toolbar buttons the user may not use. F69Validty has to run
' first, because the other handlers only consult the flags it sets. The EnabledChanged handler
' turns a denied button off again whenever anything re-enables it. The KeyDown handler maps F5 to
' F11 onto the same actions and checks the same flags, so function keys offer no way round a
' denied right.
Imports System.Data.OleDb

Partial Public Class Form69
    Inherits System.Windows.Forms.Form

#Region "Validty"

    ''' <summary>
    ''' The row is keyed by user, location type, location code and branch. Columns Chk019 to Chk024
    ''' feed the six flags and Chk129 hides the cost field. If no row matches, nothing changes, and
    ''' the flags and buttons keep their earlier state.
    ''' </summary>
    Private Sub F69Validty()
        Try
            Dim ConSm30 As New OleDbConnection
            Dim SDAsm30 As New OleDbDataAdapter
            Dim DsSm30 As New DataTable

            ConSm30 = New OleDbConnection(SqlProviderStr)
            ' OleDb fills the ? placeholders by position, not by name, so the four AddWithValue
            ' calls below must stay in this order.
            SDAsm30 = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", ConSm30)
            SDAsm30.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            SDAsm30.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            SDAsm30.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            SDAsm30.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            DsSm30 = New DataTable("CustTbl")
            SDAsm30.Fill(DsSm30)
            ' Only the first matching row is read, and any further rows are ignored.
            If DsSm30.Rows.Count > 0 Then
                ' A DBNull field gives "" from ToString, so a null or blank column leaves the
                ' flag's current value as it was.
                If Trim(DsSm30.Rows(0).Item("Chk019").ToString) <> "" Then
                    V69New = DsSm30.Rows(0).Item("Chk019")
                End If
                If Trim(DsSm30.Rows(0).Item("Chk020").ToString) <> "" Then
                    V69Edit = DsSm30.Rows(0).Item("Chk020")
                End If
                If Trim(DsSm30.Rows(0).Item("Chk021").ToString) <> "" Then
                    V69Del = DsSm30.Rows(0).Item("Chk021")
                End If
                If Trim(DsSm30.Rows(0).Item("Chk022").ToString) <> "" Then
                    V69Rev = DsSm30.Rows(0).Item("Chk022")
                End If
                If Trim(DsSm30.Rows(0).Item("Chk023").ToString) <> "" Then
                    V69Sav = DsSm30.Rows(0).Item("Chk023")
                End If
                If Trim(DsSm30.Rows(0).Item("Chk024").ToString) <> "" Then
                    V69Prt = DsSm30.Rows(0).Item("Chk024")
                End If
                ' The cost box and its label are hidden only when Chk129 is True; a False or blank
                ' value leaves their visibility untouched.
                If Trim(DsSm30.Rows(0).Item("Chk129").ToString) <> "" AndAlso DsSm30.Rows(0).Item("Chk129") = True Then
                    TxtInvCost.Visible = False
                    Label17.Visible = False
                End If

                ' These checks only ever disable a button and never re-enable one, so a button
                ' that other code has turned off stays off even when its flag is True.
                If V69New = False Then
                    BtnNew.Enabled = False
                End If
                If V69Edit = False Then
                    BtnEdit.Enabled = False
                End If
                If V69Del = False Then
                    BtnDelete.Enabled = False
                End If
                If V69Rev = False Then
                    BtnReview.Enabled = False
                End If
                If V69Sav = False Then
                    BtnSave.Enabled = False
                End If
                If V69Prt = False Then
                    Btnprint.Enabled = False
                End If

            End If
            DsSm30.Clear()
            SDAsm30.Dispose()
            ConSm30.Close()

        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V69New = False : V69Edit = False : V69Del = False
            V69Rev = False : V69Sav = False : V69Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' When a denied button is re-enabled, it is disabled again here. That raises this event once
    ''' more, but the second pass sets False on a button already off, so nothing changes and the
    ''' loop stops.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.EnabledChanged, BtnReview.EnabledChanged, BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, Btnprint.EnabledChanged
        Try

            ' The name is read late-bound from sender, and it must match the designer names
            ' exactly, for example "Btnprint" with a lower-case p.
            Select Case Trim(sender.name)

                Case "BtnNew"
                    If V69New = False Then
                        BtnNew.Enabled = False
                    End If
                Case "BtnEdit"
                    If V69Edit = False Then
                        BtnEdit.Enabled = False
                    End If
                Case "BtnDelete"
                    If V69Del = False Then
                        BtnDelete.Enabled = False
                    End If
                Case "BtnReview"
                    If V69Rev = False Then
                        BtnReview.Enabled = False
                    End If
                Case "BtnSave"
                    If V69Sav = False Then
                        BtnSave.Enabled = False
                    End If
                Case "Btnprint"
                    If V69Prt = False Then
                        Btnprint.Enabled = False
                    End If
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Disabled buttons do not stop key presses, so each function key checks its flag before
    ''' acting. F11 (exit) has no check.
    ''' </summary>
    Private Sub Form2_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            If e.KeyCode = Keys.Enter Then
                ' The sender is the form itself, so SelectNextControl moves forward from the
                ' active control through tab stops and nested controls, wrapping at the end.
                Dim ctrl As Control = DirectCast(sender, Control)
                ctrl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then 'fn5 NEW
                If V69New = True Then
                    Call BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    ' After each action the grid's current cell is cleared and C1 is disabled and
                    ' hidden. For New this happens after the click handler; for Delete and Review
                    ' it happens before.
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then ' fn6 EDIT
                If V69Edit = True Then
                    Call BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then 'FN7 delete
                If V69Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    ' Delete is marked checked only while its click handler runs and is unchecked
                    ' afterwards. The other keys leave their button checked.
                    BtnDelete.Checked = True
                    Call BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then 'fn8 review
                If V69Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    Call BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then 'FN9 Save
                If V69Sav = True Then
                    BtnSave.Checked = True
                    ' F9 calls SAVEE(0) directly rather than going through a save button click.
                    Call SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then 'FN10 Print
                If V69Prt = True Then
                    Call Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If

            ElseIf e.KeyCode = Keys.F11 Then 'FN11 exit
                Call BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False

            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only for boxes wired to it with AddHandler. A sender that
    ''' is not a MaskedTextBox makes DirectCast throw, and that error is logged below.
    ''' </summary>
    Private Sub txtTextChanged(sender As Object, e As EventArgs)
        Try

            Dim TXT As MaskedTextBox = DirectCast(sender, MaskedTextBox)
            TXT.Selectall()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
