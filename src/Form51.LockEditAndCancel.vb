' Manages a chart-of-accounts editing form: it locks and unlocks the entry controls, enters edit
' mode, resets the toolbar on cancel, picks an account photo, flattens the control tree into
' CTR_COLL, filters numeric keys and formats opening balances. The shared field STAT carries the
' mode. BtnEdit_Click sets it to 3, PROCES_CAMCEL treats 1 or 2 as needing DEL_NODE, and then
' resets it to 0. The edit and cancel paths toggle BtnNew, BtnEdit, BtnSave and TrV1 in opposite
' directions. Every handler sends its exceptions to ERROR_CODE with the same argument pattern.
Imports System.Data.OleDb
Imports System.Diagnostics.CodeAnalysis
Imports ADODB
Imports System.IO
Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user choose a JPEG or bitmap, shows it in Pic1 and keeps its full path in LnkPhoto.
    ''' Cancelling the dialog leaves both unchanged.
    ''' </summary>
    Private Sub BtnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPhoto.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "JPEG|*.jpg|Bitmap|*.bmp"

        If ofd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Try
            If Trim(ofd.FileName.ToString) <> "" Then
                ' The path must stay under 250 characters: a 249-character path is loaded, while a
                ' 250-character one is refused and the current picture stays.
                If Len(Trim(ofd.FileName.ToString)) >= 250 Then
                    MsgBox("مسار الصوره طويل لا يمكن الاحتفاظ به" & vbNewLine & "The image path is too long to keep", MsgBoxStyle.Critical, "رسالة تنبيه..Alert Message")
                    Exit Sub
                Else
                    ' The old image is detached from Pic1 before it is disposed, so the box never
                    ' paints a disposed image. Disposing it also releases the file that an earlier
                    ' FromFile held open.
                    Dim oldImg As System.Drawing.Image = Pic1.Image
                    Pic1.Image = Nothing
                    If oldImg IsNot Nothing Then oldImg.Dispose()
                    LnkPhoto.Text = ""
                    ' Image.FromFile keeps the file open until the image is disposed. If loading
                    ' fails, LnkPhoto and Pic1 are both left empty.
                    Pic1.Image = System.Drawing.Image.FromFile(ofd.FileName.ToString)
                    LnkPhoto.Text = ofd.FileName.ToString
                End If

            End If
        Catch
            ' Every exception from the load lands here, including files that are not images.
            ' Unlike the other handlers, it shows a message and does not call ERROR_CODE.
            MsgBox("Not a valid image file.")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form in view mode. The account and parent-account text boxes become read-only, GBR3
    ''' and the photo button are disabled, and the inputs on TabPage1 and TabPage3 are frozen.
    ''' </summary>
    Private Sub LOCKED()
        Try
            Txtaccno.ReadOnly = True
            Txtaccar.ReadOnly = True
            Txtaccen.ReadOnly = True


            Txtparaccno.ReadOnly = True
            Txtparaccname.ReadOnly = True

                If GBR3.Enabled = True Then
                    GBR3.Enabled = False
                End If
                BtnPhoto.Enabled = False

            ' Only direct children of the tab page are visited, so inputs inside a panel or group
            ' box on the tab keep their state. Members are called late-bound on Object, so
            ' ReadOnly and Enabled resolve at run time.
            For Each lv As Object In TabPage1.Controls
                If TypeOf (lv) Is MaskedTextBox Then
                    lv.ReadOnly = True
                End If

                If TypeOf (lv) Is TextBox Then
                    lv.ReadOnly = True
                End If

                If TypeOf (lv) Is ComboBox Then
                    lv.Enabled = False
                End If

            Next

            For Each lv As Object In TabPage3.Controls
                If TypeOf (lv) Is MaskedTextBox Then
                    lv.ReadOnly = True
                End If

                If TypeOf (lv) Is TextBox Then
                    lv.ReadOnly = True
                End If

                If TypeOf (lv) Is ComboBox Then
                    lv.Enabled = False
                End If
                ' Check boxes are disabled on TabPage3 only; the TabPage1 loop has no check-box
                ' case.
                If TypeOf (lv) Is CheckBox Then
                    lv.Enabled = False
                End If


            Next

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try


    End Sub

    ''' <summary>
    ''' Mirrors LOCKED for edit mode, but Txtparaccno and Txtparaccname stay read-only. GBR3 is
    ''' enabled here whatever its earlier state, and callers may narrow that afterwards.
    ''' </summary>
    Private Sub UNLOCKED()
        Try
            Txtaccno.ReadOnly = False
            Txtaccar.ReadOnly = False
            Txtaccen.ReadOnly = False


                If GBR3.Enabled = False Then
                    GBR3.Enabled = True
                End If
                If Chkgeneral.Checked Then

                ElseIf Chkindivd.Checked Then

                End If

                For Each lv As Object In TabPage1.Controls
                    If TypeOf (lv) Is MaskedTextBox Then
                        lv.ReadOnly = False
                    End If

                    If TypeOf (lv) Is TextBox Then
                        lv.ReadOnly = False
                    End If

                    If TypeOf (lv) Is ComboBox Then
                        lv.Enabled = True
                    End If
                Next
                For Each lv As Object In TabPage3.Controls
                    If TypeOf (lv) Is MaskedTextBox Then
                        lv.ReadOnly = False
                    End If

                    If TypeOf (lv) Is TextBox Then
                        lv.ReadOnly = False
                    End If

                    If TypeOf (lv) Is ComboBox Then
                        lv.Enabled = True
                    End If
                    If TypeOf (lv) Is CheckBox Then
                        lv.Enabled = True
                    End If

                Next
                BtnPhoto.Enabled = True


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode and sets STAT to 3. The account number stays read-only because it is the
    ''' key used in the archive lookup below.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        Try


            STAT = 3
            UNLOCKED()
            ' This has to run after UNLOCKED, which would otherwise make the account number
            ' editable again.
            Txtaccno.ReadOnly = True

            Dim conn As New OleDbConnection()
            conn = New OleDbConnection(SqlProviderStr)
            conn.Open()
            Try
            Dim da As New OleDbDataAdapter()
            Dim dt As New DataTable()
            ' The table name is built by appending Brn_NO to "Archives". OleDb binds "?"
            ' placeholders by position, so the parameter name is only a label.
            da = New OleDbDataAdapter("SELECT DCODE2 , DSECONDRY from Archives" & Brn_NO & " WHERE DCODE2 = ? ", conn)
            da.SelectCommand.Parameters.AddWithValue("@DCODE2", Trim(Txtaccno.Text))
            dt = New DataTable("Cust5109bl")

            da.Fill(dt)
            ' When the account has one or more archive rows, GBR3 stays disabled for the edit.
            ' When it has none, GBR3 is enabled.
            If dt.Rows.Count > 0 Then
                If GBR3.Enabled = True Then
                    GBR3.Enabled = False
                End If
            Else
                If GBR3.Enabled = False Then
                    GBR3.Enabled = True
                End If
            End If
            dt.Clear()
            da.Dispose()
            Finally
                ' The connection closes even if Fill throws. The exception then reaches the outer
                ' Catch, so the button changes below are skipped and the form stays unlocked with
                ' STAT at 3.
                conn.Close()
            End Try
            If BtnNew.Enabled = True Then
                BtnNew.Enabled = False
            End If
            If BtnSave.Enabled = False Then
                BtnSave.Enabled = True
            End If

            TrV1.Enabled = False
            ' Keeps the opening debit as it was before editing, formatted to DECIMAL_NO decimals.
            ' With "1500" and 2 decimals, this gives "1,500.00" under a comma-grouping culture.
            ' Non-numeric text makes FormatNumber throw.
            oldacc1 = FormatNumber(TxtOpBDb.Text, DECIMAL_NO)

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub
    ''' <summary>
    ''' Returns the toolbar to its idle state. Save is disabled and New, Edit, Delete and the tree
    ''' are enabled. It does not relock the inputs itself.
    ''' </summary>
    Private Sub PROCES_CAMCEL()
        Try

            ' The STAT check has to come before STAT is reset below. Only modes 1 and 2 call
            ' DEL_NODE, and edit mode 3 does not.
            If STAT = 1 Or STAT = 2 Then
                DEL_NODE()
            End If

            If BtnNew.Checked = True Then
                BtnNew.Checked = False
            End If
            If BtnNew.Enabled = False Then
                BtnNew.Enabled = True
            End If

            If BtnEdit.Checked = True Then
                BtnEdit.Checked = False
            End If
            If BtnEdit.Enabled = False Then
                BtnEdit.Enabled = True
            End If

            If Me.BtnDelete.Checked = True Then
                Me.BtnDelete.Checked = False
            End If
            If Me.BtnDelete.Enabled = False Then
                Me.BtnDelete.Enabled = True
            End If

            If Me.BtnSave.Checked = True Then
                Me.BtnSave.Checked = False
            End If
            If Me.BtnSave.Enabled = True Then
                Me.BtnSave.Enabled = False
            End If

            STAT = 0

            If TrV1.Enabled = False Then
                TrV1.Enabled = True
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds CTR_COLL as a flat, depth-first list of the form's controls, each parent added
    ''' before its children. It goes four levels deep from Me.Controls, so controls nested deeper
    ''' are not added.
    ''' </summary>
    Private Sub CONTROLS_COLLECTION()
        Try
            CTR_COLL.Clear()

            Dim i As Object = New Object()
            Dim j As Object = New Object()
            Dim k As Object = New Object()
            Dim l As Object = New Object()
            Dim m As Object = New Object()
            Dim n As Object = New Object()


            ' The MDI parent's progress bar counts only top-level controls. It gains one step per
            ' direct child of the form, however many descendants that child has.
            MDIParent1.TPrg1.Minimum = 0
            MDIParent1.TPrg1.Maximum = Me.Controls.Count
            MDIParent1.TPrg1.Value = 0
            If MDIParent1.TPrg1.Visible = False Then
                MDIParent1.TPrg1.Visible = True
            End If

            MDIParent1.Refresh()

            For d As Integer = 0 To Me.Controls.Count - 1
                i = Me.Controls(d)
                CTR_COLL.Add(i)

                ' Each GoTo jumps to the end of its loop body, which is the same as having no
                ' children to visit.
                If i.Controls.COUNT = 0 Then
                    GoTo T1
                ElseIf i.Controls.COUNT > 0 Then

                    For x As Integer = 0 To i.CONTROLS.COUNT - 1
                        j = i.CONTROLS(x)
                        CTR_COLL.Add(j)

                        If j.CONTROLS.COUNT = 0 Then
                            GoTo T2
                        ElseIf j.CONTROLS.COUNT > 0 Then
                            For y As Integer = 0 To j.CONTROLS.COUNT - 1
                                k = j.CONTROLS(y)
                                CTR_COLL.Add(k)

                                If k.CONTROLS.COUNT = 0 Then
                                    GoTo T3
                                ElseIf k.CONTROLS.COUNT > 0 Then
                                    For z As Integer = 0 To k.CONTROLS.COUNT - 1
                                        l = k.CONTROLS(z)
                                        CTR_COLL.Add(l)
                                    Next
                                End If

T3:
                            Next
                        End If
T2:
                    Next
                End If
T1:

                MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
                ' The bar hides once the last top-level control is processed. With 5 controls,
                ' Value reaches Maximum 5 on the fifth pass.
                If MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Maximum Then
                    MDIParent1.TPrg1.Visible = False
                End If
            Next d


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' Allows only digits, backspace and "." through. Any other key is turned into Chr(0) and
    ''' marked Handled, so "a" is dropped and "7" passes. The filter does not limit how many periods
    ''' are typed.
    ''' </summary>
    Private Sub TxtLimtAm_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Try
            Dim KeyAscii As Short = CShort(Strings.Asc(eventArgs.KeyChar))
            Dim lng As String = Chr(KeyAscii)

            If ((lng < "0") Or (lng > "9")) And (lng <> vbBack) And (lng <> ".") Then
                KeyAscii = 0
            End If
            eventArgs.KeyChar = Chr(KeyAscii)


            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception

            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' The individual check box is usable only above level 1. Val returns 0 for empty or
    ''' non-numeric text, so "" and "x" disable it and "2" enables it.
    ''' </summary>
    Private Sub LEVLE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEVLE.TextChanged
        Try
            If Val(LEVLE.Text) <= 1 Then
                Chkindivd.Enabled = False
            Else
                Chkindivd.Enabled = True
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps at most one opening-balance side non-zero. An empty debit becomes zero and the credit
    ''' is reformatted, while a positive debit is formatted and the credit is zeroed. A debit of
    ''' zero or below that is not empty leaves both boxes untouched. Nothing happens while TabCtrl1
    ''' is disabled.
    ''' </summary>
    Private Sub TxtOpBDb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            If TabCtrl1.Enabled = False Then
                Exit Sub
            End If

            If Trim(TxtOpBDb.Text) = "" Then

                TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)
                ' An empty or non-numeric credit makes FormatNumber throw here, and the exception
                ' goes to ERROR_CODE.
                TxtOpBCr.Text = FormatNumber(TxtOpBCr.Text, DECIMAL_NO)

            ElseIf Trim(TxtOpBDb.Text) <> "" And Val(TxtOpBDb.Text) > 0 Then

                TxtOpBDb.Text = FormatNumber(TxtOpBDb.Text, DECIMAL_NO)
                TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), "", Err.Number.ToString, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


End Class
