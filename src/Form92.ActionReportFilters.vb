' Drives the filter controls of a report-filter form. The two masked boxes select their whole text
' on focus, and Enter in the From box moves focus to the To box. Each check box clears its paired
' input and makes it editable only while checked. The card search stores two shared values, shows
' Form27 and disables MDIParent1. Exceptions go to ERROR_CODE.
Imports System.Data.OleDb
Imports Zen.Barcode
Imports MoveResizeControl.MoveResizeControl

Imports System.IO.StringWriter
Partial Public Class Form92
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both masked boxes share this handler, and sender.name picks which one was focused. Selecting
    ''' from position 0 through the full text length means typing replaces the old value instead of
    ''' inserting into it.
    ''' </summary>
    Private Sub Msk05From_GotFocus(sender As Object, e As System.EventArgs) Handles Msk05To.GotFocus, Msk05From.GotFocus
        Try
            Select Case Trim(sender.name)
                Case "Msk05From"
                    Msk05From.Focus()
                    Msk05From.SelectionStart = 0
                    Msk05From.SelectionLength = Len(Msk05From.Text)
                Case "Msk05To"
                    Msk05To.Focus()
                    Msk05To.SelectionStart = 0
                    Msk05To.SelectionLength = Len(Msk05To.Text)
            End Select
        Catch ex As Exception
            ' The last argument is the trimmed text after the last lowercase "e" in the stack
            ' trace string. It is passed with the error text, the form caption joined to the
            ' method name, and Err.Number.
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Msk05From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Msk05From.KeyDown
        Try


            ' Only the From box has this Enter handling. Enter in the To box does nothing here.
            If e.KeyCode = Keys.Enter Then
                Msk05To.Focus()
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub Btn4exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn05exit.Click
        Call Me.Close()
    End Sub

    Private Sub TxtSearchCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSearchCard.Click
        Try
            ' Stores 9210 and this form's trimmed Tag in shared variables before Form27 is shown.
            ' MDIParent1 stays disabled, since nothing in this handler re-enables it.
            form27list = 9210
            form2701list = Trim(Me.Tag)
            Call Form27.Show()
            MDIParent1.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ChkMaintcard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk05EngName.CheckedChanged, Chk05TechName.CheckedChanged, Chk05EvtName.CheckedChanged, ChkMaintcard.CheckedChanged
        ' Each case first clears its input, whether the box was checked or unchecked, so the input
        ' always starts empty. A SelectedIndex of -1 leaves a combo with no selection.
        Select Case Trim(sender.name)
            Case "ChkMaintcard"
                TxtCardNo.Text = ""
                Txt03CustName.Text = ""
                If ChkMaintcard.Checked = True Then
                    ' Checked makes the card number and customer name editable, and unchecked
                    ' locks them again.
                    TxtCardNo.ReadOnly = False
                    Txt03CustName.ReadOnly = False
                ElseIf ChkMaintcard.Checked = False Then
                    TxtCardNo.ReadOnly = True
                    Txt03CustName.ReadOnly = True
                End If
            Case "Chk05EvtName"
                Cmb05Event.SelectedIndex = -1
                If Chk05EvtName.Checked = True Then
                    Cmb05Event.Enabled = True
                ElseIf Chk05EvtName.Checked = False Then
                    Cmb05Event.Enabled = False
                End If
            Case "Chk05TechName"
                Cmb05TechName.SelectedIndex = -1
                If Chk05TechName.Checked = True Then
                    Cmb05TechName.Enabled = True
                ElseIf Chk05TechName.Checked = False Then
                    Cmb05TechName.Enabled = False
                End If
            Case "Chk05EngName"
                Cmb05EngName.SelectedIndex = -1
                If Chk05EngName.Checked = True Then
                    Cmb05EngName.Enabled = True
                ElseIf Chk05EngName.Checked = False Then
                    Cmb05EngName.Enabled = False
                End If

        End Select
    End Sub

End Class
