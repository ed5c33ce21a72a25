Imports System.Reflection
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports ADODB
Imports MoveResizeControl.controlHandler
Imports System
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form52
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps the number list one item down. Each change of SelectedIndex raises
    ''' CombNo_SelectedIndexChanged, which outside new mode clears the boxes and loads that
    ''' reception, so these arrows browse the stored receptions.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' Nothing happens on an empty list or at the last item: with 5 items, index 4 equals
            ' Count - 1 and the sub exits. An index of -1 passes this test whenever the list has
            ' items, because -1 is below Count - 1.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            ' With no selection, moving down starts at the first item.
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of BDN_Click: steps the number list one item up, and each reception it lands on is
    ''' loaded.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            ' At index 0 there is nothing above, so the click does nothing; index -1 is handled by
            ' the next line.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            ' SelectedIndex is -1 when the typed text matches no item, so moving up then starts
            ' from the last item.
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Restyles whichever of the six mode buttons changed its Checked state. BtnDelete_Click also
    ''' reaches this handler by setting BtnReview.Checked in code.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnSave.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim rb As System.Windows.Forms.RadioButton
            ' The cast throws for a sender that is not a RadioButton, and the Catch reports it.
            rb = CType(sender, RadioButton)
            ' In a radio group, CheckedChanged fires for both the newly checked and the unchecked
            ' button, so both are restyled. Checked is bold 12pt white on olive; unchecked is
            ' regular 10pt black on light blue.
            If rb.Checked = True Then
                rb.ForeColor = Color.White
                ' A new Font keeps the family name but replaces the size and style, so each toggle
                ' switches between 12pt bold and 10pt regular and the sizes never build up.
                rb.Font = New Font(rb.Font.Name, 12, FontStyle.Bold)
                rb.BackColor = Color.Olive
            ElseIf rb.Checked = False Then
                rb.ForeColor = Color.Black
                rb.Font = New Font(rb.Font.Name, 10, FontStyle.Regular)
                rb.BackColor = Color.LightBlue
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Enforces the per-button permissions. Whenever one of the six mode buttons changes its
    ''' Enabled state, a False V52 flag turns it off again. So when BtnNew_Click or BtnEdit_Click
    ''' enables Save or Delete, a user without that right still finds the button disabled.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, Btnprint.EnabledChanged, BtnSave.EnabledChanged, BtnReview.EnabledChanged, BtnDelete.EnabledChanged, BtnEdit.EnabledChanged
        Try
            ' The case labels must match the designer control names exactly, including the
            ' lowercase "p" in Btnprint.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    ' Setting Enabled to False here raises EnabledChanged once more. On that pass
                    ' the flag is still False and Enabled is already False, so nothing changes and
                    ' no further event is raised.
                    If V52New = False Then
                        BtnNew.Enabled = False
                    End If

                Case "BtnEdit"
                    If V52Edit = False Then
                        BtnEdit.Enabled = False
                    End If

                Case "BtnDelete"
                    If V52Del = False Then
                        BtnDelete.Enabled = False
                    End If

                Case "BtnReview"
                    If V52Rev = False Then
                        BtnReview.Enabled = False
                    End If

                Case "BtnSave"
                    If V52Sav = False Then
                        BtnSave.Enabled = False
                    End If

                Case "Btnprint"
                    If V52Prt = False Then
                        Btnprint.Enabled = False
                    End If
            End Select

        Catch ex As Exception
            ' Same report as the other Catch blocks, except the error number is passed as text and
            ' the stack trace is built three times.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the shared search window Form27 with code 1811 and this form's Tag in the two globals,
    ''' then disables the MDI parent. Form27list here and form27list in B2_Click are the same
    ''' global, because Visual Basic ignores case. BtnImpData is visible only in new mode.
    ''' </summary>
    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            Form27list = 1811
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Saving goes through SAVEE with argument 0. The button is enabled only in new and edit mode,
    ''' and only when V52Sav allows it.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub

    ''' <summary>
    ''' Handles BtnSearch despite its name. BtnSearch is shown only in edit and review mode, next to
    ''' the number list.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Try
            ' Both globals are set before Form27.Show, so they hold these values by the time
            ' Form27 opens.
            form27list = 5202
            form2701list = Trim(Me.Tag)
            Form27.Show()
            ' The whole MDI parent stays disabled after this line until something turns it back
            ' on. If MdiParent is Nothing, Form27 is already shown when the Catch runs.
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when BtnSearch.Visible actually changes. For that reason BtnNew_Click and
    ''' BtnEdit_Click also set BtnImpData.Visible themselves afterwards, and their setting is the
    ''' one that stays.
    ''' </summary>
    Private Sub BtnSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.VisibleChanged
        Try
            ' Keeps exactly one of BtnSearch and BtnImpData visible.
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Limits TXTNO and CombNo to numeric input. Enter is blocked here too, because its character
    ''' sorts below "0"; it is used instead by Form2_KeyDown and CombNo_KeyDown, which see KeyDown
    ''' before KeyPress.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            ' Only digits, "." and backspace get through. Any other key is set to Chr(0) and
            ' marked handled, so nothing is inserted. CombNo shares this handler.
            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                ' Examples: "5" lies between "0" and "9" and passes; "a" sorts above "9" and
                ' becomes 0; Chr(8) passes, so backspace still deletes.
                KeyAscii = 0
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                ' Handled stops the control from inserting the blocked key.
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' A right click on the form's own surface clears the grid selection and opens PopUpMenu at the
    ''' cursor. A click on a child control raises that control's MouseDown instead, not this one.
    ''' </summary>
    Private Sub Form60_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV1.HitTest(e.X, e.Y)
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.DGV1.ClearSelection()
                ' MousePosition is in screen coordinates, which is what
                ' ContextMenuStrip.Show(Point) takes. The selection is cleared before the menu
                ' opens.
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.GotFocus
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
            ' IsDate parses with the current culture. Focus is pulled back, so the field keeps
            ' asking until the text is a valid date.
            If Not IsDate(MskFDATE.Text) Then
                MsgBox("خطا بصيغة التاريخ" & vbCrLf & " Error in date format ", MsgBoxStyle.Critical, "رساله تنبيه .. Alarm Message")
                ' Select puts focus back in the box, so LostFocus fires again when the user next
                ' leaves it and the check repeats.
                MskFDATE.Select()
                Exit Sub
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Selecting the whole number lets the next keystroke replace it. BtnNew_Click and
    ''' TXTNO_LostFocus both end with TXTNO.Select, so a freshly given serial arrives already
    ''' selected.
    ''' </summary>
    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' An empty or blank box gets no selection.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
