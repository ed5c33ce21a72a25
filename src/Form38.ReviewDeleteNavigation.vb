' Event handlers for a form's review, delete, exit and record-stepping buttons. Review mode
' unlocks the number combo, refills its list and reloads the record whose number it holds. Delete
' posts reversing account movements for the shown voucher, then deletes it and returns to review
' mode. The up and down buttons move the combo's selection, and Enter in a second combo runs the
' same loading routine.
Imports System.Reflection
Partial Public Class Form38
    Inherits System.Windows.Forms.Form

#Region "FUNCTION AREA"
    ''' <summary>
    ''' Pressing Enter here runs CombNo's selection-changed loader, passing the KeyEventArgs on as
    ''' its EventArgs.
    ''' </summary>
    Private Sub CombNocopy1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                CombNo_SelectedIndexChanged(sender, e)
            End If
        Catch ex As Exception
            ' Every handler logs errors the same way: the message, the form caption with the
            ' method name, the error number, and the stack trace text after its last lowercase
            ' "e".
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

#End Region
    Private Sub BtnREVIEW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnREVIEW.Click
        Try
            ' If ChangeCase38 returns False, the form is left exactly as it was.
            Dim TorF As Boolean = ChangeCase38()
            If Not TorF Then Exit Sub
            SmethngChnged38 = False
            ' State 3 marks review mode, and BtnExit asks ChangeCase38 only in states 1 and 2, so
            ' leaving from review closes the form at once.
            BTN_STAT = 3
            LOCK_OBJECTS()
            If CombNo.Enabled = False Then CombNo.Enabled = True
            If TXTNO.Visible Then TXTNO.Visible = False : TXTNO.Text = ""
            ' In a single-line If, every statement joined by colons belongs to Then, so all four
            ' controls are shown only when CombNo was hidden.
            If CombNo.Visible = False Then CombNo.Visible = True : BDN.Visible = True : BUP.Visible = True : BtnSearch.Visible = True
            CLEAR_ALL()
            If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
            If BtnSave.Enabled = True Then BtnSave.Enabled = False

            ' The list is refilled before the combo is focused; a record is loaded only if the
            ' combo still holds text afterwards.
            FIL_BRNNO_LIST()
            Me.CombNo.Select()
            If Trim(CombNo.Text) <> "" Then CombNo_SelectedIndexChanged(sender, e)
            ' The flag is cleared again after loading, so review mode always ends with it False,
            ' whatever the load did.
            SmethngChnged38 = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim RDO As RadioButton = DirectCast(sender, RadioButton)
            If RDO.Checked = True Then
                RDO.ForeColor = Color.White
                RDO.BackColor = Color.FromArgb(202, 206, 200)
            ElseIf RDO.Checked = False Then
                RDO.ForeColor = Color.Black
                RDO.BackColor = Color.FromArgb(212, 226, 250)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If CombNo.Text.Trim = "" Then Exit Sub
            ' MsgBox returns 7 for No, so declining only shows a notice and skips all posting.
            Dim ASD As Integer = MsgBox(MSGS38(5), MsgBoxStyle.YesNo, MSGS38(7))
            If ASD = 7 Then
                MsgBox(MSGS38(12), MsgBoxStyle.Information, MSGS38(0))
            Else
                ' Each line's amount is converted before anything is posted: one that is not a
                ' number throws here, and nothing is reversed or deleted.
                Dim TAmnt As Double
                For I = 0 To DGV1.RowCount - 1
                    If Val(DGV1.Rows(I).Cells(1).Value) > 0 Then TAmnt = DGV1.Rows(I).Cells(1).Value
                Next
                ' The voucher's total is reversed as a negative debit on the debit account; for
                ' example, a TXTTOTCR of "500" posts a debit of -500 and a credit of 0.
                ADD_ACC_MOVMENT(Trim(Txtdbaccno.Text), -1 * TXTTOTCR.Text, 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
                ' Each grid line whose Val is positive posts a negative credit on the account in
                ' column 2; an amount of 200 posts -200. Lines that are zero or blank are skipped.
                For I = 0 To DGV1.RowCount - 1
                    If Val(DGV1.Rows(I).Cells(1).Value) > 0 Then
                        ADD_ACC_MOVMENT(Trim(DGV1.Rows(I).Cells(2).Value), 0, -1 * DGV1.Rows(I).Cells(1).Value, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
                    End If
                Next
                ' The voucher is deleted only after all the reversals are posted, using type
                ' "056", the form's Tag, the voucher number and the location code.
                DELETE_VOU(" Vou" & Brn_NO & " ", "056", Trim(Me.Tag), Trim(CombNo.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Whether or not deletion was confirmed, the form goes back to review mode with its
            ' list refilled.
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                Dim TOREXIT As Boolean = ChangeCase38()
                If TOREXIT = True Then Me.Close()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            ' When nothing is selected, Up jumps to the last item. Otherwise it steps back one,
            ' for example from index 3 to 2, and stops at index 0.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' When nothing is selected, Down jumps to index 0. Otherwise it steps forward and
            ' stops at the last index; with 5 items, index 4 stays put.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
