Imports System.Reflection
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports System.Math
Imports MoveResizeControl.controlHandler
Imports System
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves CombNo one item down the list; changing SelectedIndex raises the combo's own selection
    ''' events, which do the actual loading.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' Nothing happens on an empty list or when the last item is already selected; with 5
            ' items and SelectedIndex 4, it stops here.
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
    ''' Mirror of BDN_Click, moving one item up instead of down.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            ' At the first item (SelectedIndex 0) there is nothing above, so the click is ignored.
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
    ''' Whenever one of the six buttons becomes enabled, its matching V12 flag is checked and, if it
    ''' is False, the button is switched off again. Setting Enabled to False raises this event once
    ''' more, but the flag is still False and Enabled is already False, so no further change or
    ''' event follows.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, Btnprint.EnabledChanged, BtnSave.EnabledChanged, BtnReview.EnabledChanged, BtnDelete.EnabledChanged, BtnEdit.EnabledChanged
        Try
            ' The case labels must match the designer control names exactly, including the
            ' lowercase "p" in Btnprint.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V12New = False Then
                        BtnNew.Enabled = False
                    End If

                Case "BtnEdit"
                    If V12Edit = False Then
                        BtnEdit.Enabled = False
                    End If

                Case "BtnDelete"
                    If V12Del = False Then
                        BtnDelete.Enabled = False
                    End If

                Case "BtnReview"
                    If V12Rev = False Then
                        BtnReview.Enabled = False
                    End If

                Case "BtnSave"
                    If V12Sav = False Then
                        BtnSave.Enabled = False
                    End If

                Case "Btnprint"
                    If V12Prt = False Then
                        Btnprint.Enabled = False
                    End If
            End Select

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Save is handed to SAVEE with the argument 0.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub

    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            ' The key is turned into its code and back into a one-character string, so the range
            ' test below compares single characters: "7" passes, "a" fails.
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            ' Only digits, "." and backspace get through. Any other key is set to Chr(0) and
            ' marked handled, so nothing is inserted. CombNo shares this handler.
            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                KeyAscii = 0
            End If

            ' The key is written back before Handled is set; a rejected key becomes Chr(0) and
            ' Handled = True, so the box receives nothing.
            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.GotFocus
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Selecting all the text on entry means the first keystroke replaces the whole number instead
    ''' of adding to it.
    ''' </summary>
    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' Empty or all-space text is left as it is, with no selection made.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
