Imports System.Reflection
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Resources
Imports MoveResizeControl
Imports System.IO
Imports System.Data.SqlClient
Imports ADODB
Imports System.IO.StringReader
Imports System.ComponentModel
Imports System
Imports System.Security
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Public Class Form48
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the CombNo selection one item down, and stops at the last item.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' An empty list or a selection already on the last item does nothing. SelectedIndex -1
            ' passes this test whenever the list has items, which is why the next line handles it.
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
    ''' Moves the CombNo selection one item up, and stops at the first item.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            ' An empty list or a selection already on item 0 does nothing.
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
    ''' One handler serves the six mode buttons, so each of them is styled the same way.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnSave.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim rb As System.Windows.Forms.RadioButton
            rb = CType(sender, RadioButton)
            ' In a radio group, CheckedChanged fires for both the newly checked and the unchecked
            ' button, so both are restyled. Checked is bold 12pt white on olive; unchecked is
            ' regular 10pt black on light blue.
            If rb.Checked = True Then
                rb.ForeColor = Color.White
                ' A new Font is built from the current family name, so only the size and style
                ' change.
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
    ''' One handler for the six mode buttons. Whenever a button is enabled elsewhere, it is switched
    ''' straight back off if its V48 flag is False. That switch raises EnabledChanged once more, but
    ''' setting False again is no change and raises nothing, so the loop stops.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As System.Object, e As EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' sender is an Object, so Name is read late-bound. Matching is on the trimmed control
            ' name, and a name not listed here is ignored.
            Dim whichBut = Trim(sender.name)
            Select Case whichBut
                Case "BtnNew"
                    If V48New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V48Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V48Del = False Then BtnDelete.Enabled = False
                Case "BtnReview" 'اظهر
                    If V48Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V48Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V48Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the Form27 list in mode 4803 and passes this form's Tag. Form27 is then worked alone
    ''' while the MDI parent is disabled. BtnSearch uses 4802 and BtnCarSearch uses 4804 in the same
    ''' way.
    ''' </summary>
    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            ' Both globals must be set before Form27.Show so that Form27 reads them when it opens.
            Form27list = 4803
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            ' The parent stays disabled until something turns it back on. If MdiParent is Nothing,
            ' Form27 is already shown when the Catch runs.
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Saving is handed to SAVEE with argument 0, and this handler has no error reporting of its
    ''' own.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub

    ''' <summary>
    ''' Runs only when BtnSearch's visibility changes, and BtnImpData follows it.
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
    ''' CombNo shares this digit filter, so its typed text is limited in the same way as TXTNO.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            ' Only digits, "." and backspace get through. Any other key is set to Chr(0) and
            ' marked handled, so nothing is inserted. CombNo shares this handler.
            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                KeyAscii = 0
            End If

            ' The key is written back even when it is kept, and then it passes unchanged.
            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ' The same error report as above, with the stack trace built three times instead of
            ' once.
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Every cell edit re-totals the grid. TOT_DBCR writes 0 into blank column 6 cells, which
    ''' raises this event again. The nested pass finds no blanks, so the recursion ends there.
    ''' </summary>
    Private Sub DGV1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged

        Try
            ' The total is recomputed from all rows, not only from the edited cell.
            TOT_DBCR()
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Writing the number raises CellValueChanged, so leaving a row also refreshes the totals
    ''' through TOT_DBCR.
    ''' </summary>
    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Numbers rows from 1: the last row's first cell gets the row count, so with 3 rows the
        ' last row shows 3. It always writes the last row, whichever row is being validated.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    Private Sub Form73_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click

    End Sub

    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
            ' IsDate parses with the current culture. Focus is pulled back, so the field keeps
            ' asking until the text is a valid date.
            If Not IsDate(MskFDATE.Text) Then
                MsgBox("خطا بصيغة التاريخ" & vbCrLf & " Error in date format ", MsgBoxStyle.Critical, "رساله تنبيه .. Alarm Message")
                ' Select puts focus back on the date field, so the user cannot leave it until the
                ' date parses.
                MskFDATE.Select()
                Exit Sub
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Selects all of TXTNO's text on focus, so that typing replaces the old number.
    ''' </summary>
    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' Empty or whitespace-only text is left unselected.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ' The same error report, with the stack trace built three times.
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
