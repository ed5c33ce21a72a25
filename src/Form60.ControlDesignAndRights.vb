' Applies per-control fonts and per-user rights to Form60 and routes function keys to its toolbar
' actions. The font pass and the rights load each read an OleDb table through SqlProviderStr. The
' shared V60 flags (New, Edit, Delete, Review, Save, Print) are set by F60Validty and then read by
' the EnabledChanged guard and the KeyDown handler. F60Validty therefore has to run before the
' other two can do anything useful with the flags.
Imports Zen.Barcode
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.Common

Partial Public Class Form60
    Inherits System.Windows.Forms.Form

#Region "Form Setting Varible"

#End Region

#Region "Form Setting_ Font_Control_Datagridview"

    ''' <summary>
    ''' Runs one DesSalCa query per control name, restricted to Task '101'. A matching row sets that
    ''' control's font to TFONTNAME at FONTZ points, and controls with no row keep their font. The
    ''' time the pass takes is stored in elapsed_time.
    ''' </summary>
    Private Sub Form60CtrlDsn01()
        start_time = Now()
        Dim font_n As System.Drawing.FontStyle = FontStyle.Regular
        Dim FONT_SIZE As Integer = 10
        Dim MyCtrlColl As New List(Of Control)
        MyCtrlColl.Clear()
        MyCtrlColl = Module1.FindAllChildren(Me)

        Dim ConAcc As New OleDbConnection
        Dim LtaCmd As New OleDbDataAdapter
        Dim LtaDt As New DataTable

        ' The connection is never opened here; DataAdapter.Fill opens a closed connection for each
        ' query and closes it again afterwards.
        ConAcc = New OleDbConnection(SqlProviderStr)

        MDIParent1.TPrg1.Minimum = 0
        ' Maximum counts every control found, but Value rises only for controls with a matching
        ' row. The bar can therefore stop short of full.
        MDIParent1.TPrg1.Maximum = MyCtrlColl.Count
        MDIParent1.TPrg1.Value = 0

        For Fg As Integer = 0 To MyCtrlColl.Count - 1
            LtaCmd = New OleDbDataAdapter("SELECT * FROM DesSalCa where Field = ? And Task = '101'   ", ConAcc)
            LtaCmd.SelectCommand.Parameters.AddWithValue("@Field", Trim(MyCtrlColl(Fg).Name.ToString))
            LtaDt = New DataTable("CustTbl")
            LtaCmd.Fill(LtaDt)
            If LtaDt.Rows.Count > 0 Then
                ' The Trim check turns a DBNull FONTZ into an empty string before the numeric
                ' comparison. For example, FONTZ 12 gives size 12, while blank or 0 falls back to
                ' 10.
                If Trim(LtaDt.Rows(0)("FONTZ").ToString) <> "" AndAlso LtaDt.Rows(0)("FONTZ") > 0 Then
                    FONT_SIZE = LtaDt.Rows(0)("FONTZ")
                Else
                    FONT_SIZE = 10
                End If
                MyCtrlColl(Fg).Font = New System.Drawing.Font(LtaDt.Rows(0)("TFONTNAME").ToString, FONT_SIZE, FontStyle.Regular)
                MDIParent1.TPrg1.Value += 1
            End If
            LtaDt.Clear()
            LtaCmd.Dispose()
        Next
        ConAcc.Close()
        stop_time = Now()
        elapsed_time = stop_time.Subtract(start_time)
    End Sub

    ''' <summary>
    ''' Reads the first UserValdty row for the current user, location type, location code and
    ''' branch. Chk011 to Chk016 feed the six V60 flags, and a blank column leaves its flag
    ''' unchanged. Buttons are only ever disabled here, never re-enabled. A true Chk129 hides the
    ''' invoice cost box and its label.
    ''' </summary>
    Private Sub F60Validty()
        Try
            Dim ConAccT As New OleDbConnection
            Dim LtaCmd As New OleDbDataAdapter
            Dim LtaDt As New DataTable
            ConAccT = New OleDbConnection(SqlProviderStr)

            LtaCmd = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code =  ? And bran = ? ", ConAccT)
            LtaCmd.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            LtaCmd.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            LtaCmd.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            LtaCmd.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            LtaDt = New DataTable("CustTbl")
            LtaCmd.Fill(LtaDt)
            If LtaDt.Rows.Count > 0 Then
                If Trim(LtaDt.Rows(0)("Chk011").ToString) <> "" Then V60New = LtaDt.Rows(0)("Chk011")
                If Trim(LtaDt.Rows(0)("Chk012").ToString) <> "" Then V60Edit = LtaDt.Rows(0)("Chk012")
                If Trim(LtaDt.Rows(0)("Chk013").ToString) <> "" Then V60Del = LtaDt.Rows(0)("Chk013")
                If Trim(LtaDt.Rows(0)("Chk014").ToString) <> "" Then V60Rev = LtaDt.Rows(0)("Chk014")
                If Trim(LtaDt.Rows(0)("Chk015").ToString) <> "" Then V60Sav = LtaDt.Rows(0)("Chk015")
                If Trim(LtaDt.Rows(0)("Chk016").ToString) <> "" Then V60Prt = LtaDt.Rows(0)("Chk016")

                If Trim(LtaDt.Rows(0)("Chk129").ToString) <> "" AndAlso LtaDt.Rows(0)("Chk129") = True Then
                    TxtInvCost.Visible = False
                    Label17.Visible = False
                End If
                ' When no row matches, neither the flags nor the buttons are touched.
                If V60New = False Then BtnNew.Enabled = False
                If V60Edit = False Then BtnEdit.Enabled = False
                If V60Del = False Then BtnDelete.Enabled = False
                If V60Rev = False Then BtnReview.Enabled = False
                If V60Sav = False Then BtnSave.Enabled = False
                If V60Prt = False Then Btnprint.Enabled = False
            End If
            LtaDt.Clear()
            LtaCmd.Dispose()
            ConAccT.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V60New = False : V60Edit = False : V60Del = False
            V60Rev = False : V60Sav = False : V60Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As Object = New StackTrace(ex, True)
            ' Takes the text after the last letter e of the trace. With file info, that text is
            ' the trailing number of the ":line N" entry.
            Dim currentLine As String = Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))
            ' The logged location is the form caption joined to the method name by a colon. Inside
            ' this Catch, Err.Number and Err.Description describe the caught exception.
            ERROR_CODE("'" & Err.Description & "'", (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, currentLine)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only for buttons attached with AddHandler, and it picks
    ''' the flag by the sender's name. Setting Enabled to False raises EnabledChanged once more, but
    ''' the second pass finds it already False, so the events do not loop.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As Object, e As EventArgs)
        Try
            ' sender.name is resolved late-bound. The Case names are compared exactly, so
            ' "Btnprint" must keep its lower-case p.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V60New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V60Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V60Del = False Then BtnDelete.Enabled = False
                Case "BtnReview"
                    If V60Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V60Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V60Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            Dim currentLine As String = Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))
            ERROR_CODE("'" & Err.Description & "'", (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, currentLine)
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Handles form-level keys, which reach it ahead of child controls only when KeyPreview is on.
    ''' Enter moves focus on, F5 to F10 run an action only if its flag is True, and F11 exits
    ''' unconditionally. After each action the grid's current cell is cleared and C1 is disabled and
    ''' hidden.
    ''' </summary>
    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If (e.KeyCode = Keys.Enter) Then
                Dim ctrl As Control = CType(sender, Control)
                ' sender is the form here, so focus moves forward from the active control across
                ' all children, including nested ones, and wraps around at the end.
                ctrl.SelectNextControl(Me.ActiveControl, True, True, True, True)
            ElseIf e.KeyCode = Keys.F5 Then
                If V60New = True Then
                    BtnNew_Click(sender, e)
                    BtnNew.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F6 Then
                If V60Edit = True Then
                    BtnEdit_Click(sender, e)
                    BtnEdit.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F7 Then
                If V60Del = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    ' Delete is the only key whose Checked state is set before the click handler
                    ' runs and cleared straight after it.
                    BtnDelete.Checked = True
                    BtnDelete_Click(sender, e)
                    BtnDelete.Checked = False
                End If
            ElseIf e.KeyCode = Keys.F8 Then
                If V60Rev = True Then
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                    BtnReview.Checked = True
                    BtnREVIEW_Click(sender, e)
                End If
            ElseIf e.KeyCode = Keys.F9 Then
                If V60Sav = True Then
                    BtnSave.Checked = True
                    ' F9 calls SAVEE(0) directly rather than going through a Save click handler.
                    SAVEE(0)
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F10 Then
                If V60Prt = True Then
                    Btnprint_Click(sender, e)
                    Btnprint.Checked = True
                    DGV1.CurrentCell = Nothing
                    C1.Enabled = False
                    C1.Visible = False
                End If
            ElseIf e.KeyCode = Keys.F11 Then
                ' Exit is not gated by any rights flag.
                BtnExit_Click(sender, e)
                DGV1.CurrentCell = Nothing
                C1.Enabled = False
                C1.Visible = False
            End If
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            Dim currentLine As String = Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))
            ERROR_CODE("'" & Err.Description & "'", (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, currentLine)
            Err.Clear()
        End Try
    End Sub

    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Selects the whole content of the MaskedTextBox that raised the event. Any other
            ' sender type fails the cast and ends up in the Catch.
            Dim txtCtr As Object = CType(sender, MaskedTextBox)
            txtCtr.Selectall()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            Dim currentLine As String = Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))
            ERROR_CODE("'" & Err.Description & "'", (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, currentLine)
            Err.Clear()
        End Try
    End Sub

    Private Sub DGV_Coln_MaxLen()
        Try
        Catch ex As Exception
            ' Logs through ERROR_CODE in the same way as the other handlers in this class.
            Dim st As Object = New StackTrace(ex, True)
            Dim currentLine As String = Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1))
            ERROR_CODE("'" & Err.Description & "'", (Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, currentLine)
            Err.Clear()
        End Try
    End Sub

#End Region

End Class
