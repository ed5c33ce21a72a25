' Form18's change tracking, toolbar permission rules, exit confirmation and grid-editing helpers.
' CheckChange hooks SomethingChanged to text boxes and grids, so any edit made while BTN_STAT is 1
' or 2 sets SmethngChnged18; ChangeCase18 reads that flag when BtnExit asks whether to leave.
' C1_KeyUp commits the floating editor C1 into DGV1 on Up or Down, runs that column's lookup (item
' code, item name, unit, or cost name through CostName_info) and recomputes the row. Each cell
' write also reaches DGV1_CellValueChanged, which reruns TOT_DBCR behind a guard flag. CombNo is
' stepped by BUP and BDN and, like TXTNO, takes only digits and a dot.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ADODB
Imports System.Resources
Imports System.Reflection
Imports MoveResizeControl
Imports System.IO.StringReader
Imports System.ComponentModel
Imports System
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Reflection.BindingFlags
Imports Zen.Barcode
Imports System.Data.Sql
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments, so VB's relaxed delegates let it serve as both a TextChanged and a
    ''' CellValueChanged handler. Edits in any other mode, such as review (3), leave the flag
    ''' unchanged.
    ''' </summary>
    Private Sub SomethingChanged()

        If BTN_STAT = 1 Or BTN_STAT = 2 Then
            SmethngChnged18 = True
        End If
    End Sub

    Private Sub CheckChange()
        ' Walks only the form's direct children, so a box inside a group box or panel is not
        ' watched. Check boxes and radio buttons are matched but get no handler.
        For Each ctrl As Control In Me.Controls

            If TypeOf ctrl Is CheckBox Then
            ElseIf TypeOf ctrl Is RadioButton Then
            ElseIf TypeOf ctrl Is TextBox Then
                AddHandler DirectCast(ctrl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf ctrl Is DataGridView Then
                AddHandler DirectCast(ctrl, DataGridView).CellValueChanged, AddressOf SomethingChanged
            Else
            End If
        Next
        ' The grid DGV1 sits in GRB8, out of the loop's reach, so it is watched by name.
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    ''' <summary>
    ''' Any sender that is not a MaskedTextBox makes the CType throw, and the failure goes to
    ''' ERROR_CODE instead of the caller.
    ''' </summary>
    Private Sub txtTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim txt As Object
            txt = CType(sender, MaskedTextBox)
            txt.Selectall()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' Steps the number list down by one. For example, with 5 items, index 2 goes to 3 and
            ' index 4 stays. With nothing selected (-1) the first test fails even for a single
            ' item, so the next line picks the first entry.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            ' The mirror of BDN_Click: index 0 stays put. With nothing selected, the last entry is
            ' chosen, so with 5 items -1 becomes 4.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Whenever one of the six toolbar buttons changes Enabled, it is switched back off if its V18
    ''' permission flag is False. Setting Enabled to False raises this event once more, but the
    ''' value is then unchanged, so it stops there.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As System.Object, e As EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' Late-bound on sender, so the Case strings must match the controls' Name properties
            ' exactly.
            Dim whichBut = Trim(sender.name)
            Select Case whichBut
                Case "BtnNew"
                    If V18New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V18Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V18Del = False Then BtnDelete.Enabled = False
                Case "BtnReview" 'اظهر
                    If V18Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V18Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V18Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Returns True (go ahead) unless change prompting is on (DocSavChng), something was edited,
    ''' and the user answers No. On No, the button for the current mode is checked again so the
    ''' toolbar still shows that mode.
    ''' </summary>
    Private Function ChangeCase18()
        ChangeCase18 = True

        If DocSavChng Then
            If SmethngChnged18 = True Then
                If MsgBox(MSGS18(22) & vbNewLine & MSGS18(23), vbYesNo, MSGS18(1)) = vbNo Then
                    ChangeCase18 = False
                    If BTN_STAT = 1 Then
                        BtnNew.Checked = True
                    ElseIf BTN_STAT = 2 Then
                        BtnEdit.Checked = True
                    ElseIf BTN_STAT = 3 Then
                        BtnReview.Checked = True
                    End If
                End If
            End If
        Else
        End If

        Return ChangeCase18
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            ' Only new (1) and edit (2) modes can hold unsaved edits, so only they go through the
            ' confirmation. Any other mode closes at once.
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                Dim TOREXIT As Boolean = ChangeCase18()
                If TOREXIT = True Then Me.Close()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub

    Public Function CostName_info(ByVal CostName As String, ByVal Costform27list As Integer)

        Try

            ' A blank or all-space name does nothing. In every path the function returns Nothing,
            ' and its effects are on the grid and on Form27.
            If Not Trim(CostName) = "" Then

                Dim SqlConnection1 As New OleDb.OleDbConnection
                SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
                Using SqlConnection1
                SqlConnection1.Open()
                ''البحث عن  I 
                Dim DataAdapter1 As New OleDb.OleDbDataAdapter
                Dim DataTable1 As New DataTable
                DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * FROM cod" & Brn_NO & " WHERE " & _
                            "dNAME = ? AND DSECONDRY = 0 ORDER BY dcode1", SqlConnection1)
                ' OleDb binds parameters by position, so the single ? takes CostName whatever name
                ' is given here.
                DataAdapter1.SelectCommand.Parameters.AddWithValue("?", CostName)
                DataTable1 = New DataTable("Cust27303bl")
                DataAdapter1.Fill(DataTable1)

                If DataTable1.Rows.Count > 0 Then

                    ' Column 10 gets the name as stored in the table, which matters when the
                    ' database comparison ignores case.
                    If Not Trim(DataTable1.Rows(0).Item("dNAME").ToString) = "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = DataTable1.Rows(0).Item("dname").ToString
                    End If
                Else
                    ' No matching account: the grid position is stored in QS_ROWNO and QS_COLNO,
                    ' and Form27 opens with the caller's code (7303 from C1_KeyUp). The MDI parent
                    ' is disabled so the user must finish there, and the cell is emptied until a
                    ' name comes back.
                    QS_ROWNO = DGV1.CurrentRow.Index
                    QS_COLNO = DGV1.CurrentCell.ColumnIndex
                    C1.Visible = False
                    ''ضافة الاسناد
                    form27list = Costform27list
                    Form27.Show()
                    Me.MdiParent.Enabled = False
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = ""
                End If

                DataTable1.Clear()
                DataAdapter1.Dispose()

                SqlConnection1.Close()
                ' Leaving from inside the Using block still disposes the connection.
                Exit Function
                End Using

            End If
            Exit Function
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
            Exit Function

        End Try

    End Function

    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try


            ' Tab throws away what was typed: the editor is hidden without writing to the cell,
            ' and TOT_DBCR is skipped.
            If (e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            ElseIf (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                ' Up or Down commits the typed text first, so the lookups below and CalAmount see
                ' the new value. This write also raises DGV1_CellValueChanged.
                DGV1.CurrentCell.Value = C1.Text
                If DGV1.CurrentCell.ColumnIndex = 1 And Trim(C1.Text) <> "" Then
                    Itm_No(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 3 And Trim(C1.Text) <> "" Then
                    ItmName_info(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 10 And Trim(C1.Text) <> "" Then
                    CostName_info(C1.Text, 7303)

                End If
                ' The unit lookup needs the item code from column 1 of the same row, so it is
                ' skipped while that cell is blank.
                If DGV1.CurrentCell.ColumnIndex = 5 And Trim(C1.Text) <> "" And Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value) <> "" Then
                    UnitInfo(Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value), C1.Text)
                End If

                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                CalAmount(DGV1.CurrentRow.Index)
                ' Only these columns change the row's charge, so CurrCharge is not rerun after
                ' edits to code, name or unit cells.
                If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
                Or DGV1.CurrentCell.ColumnIndex = 13 Then
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                DGV1.Select()
            ElseIf e.KeyCode = Keys.F3 Then
                ' F3 copies the cell above in the same column into the editor. On the first row
                ' the editor keeps its text.
                If DGV1.CurrentRow.Index > 0 Then
                    C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                End If
                If DGV1.CurrentCell.ColumnIndex = 1 Or DGV1.CurrentCell.ColumnIndex = 2 Then
                    TOT_DBCR()
                End If

            End If
            ' Runs after every key except Tab. After F3 on column 1 or 2 this means a second
            ' TOT_DBCR call.
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            ' Anything but 0-9, backspace and "." is swallowed, including Enter and the minus
            ' sign. For example, "7" and "." pass and "-" does not. The same rule covers CombNo.
            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                KeyAscii = 0
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>True while TOT_DBCR runs from here: the cells it fills in raise this event again.</summary>
    Private InTotDbCr As Boolean = False

    Private Sub DGV1_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        ' TOT_DBCR (and CurrCharge under it) write cells, and each write raises this event again;
        ' without this check it would call itself without end.
        If InTotDbCr Then Exit Sub
        Try
            ' The flag is raised before the call and lowered after it. The catch lowers it too,
            ' because a stuck flag would stop every later total from being recomputed.
            InTotDbCr = True
            TOT_DBCR()
            InTotDbCr = False
        Catch ex As Exception
            InTotDbCr = False

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Numbers only the grid's last row, whichever row is being validated: with 4 rows, row
        ' index 3 gets 4. The write reaches DGV1_CellValueChanged and so TOT_DBCR.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    Private Sub Form60_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV1.HitTest(e.X, e.Y)
            ' Handles clicks on the form's own surface, not on its child controls. MousePosition
            ' is in screen coordinates, the same ones the menu's Show takes.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.DGV1.ClearSelection()
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' Selecting the whole number lets the next keystroke replace it.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TxtAmntTot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmntTot.TextChanged
        Try
            ' Skipped during import. Otherwise, writing 0 into a blank box raises this event
            ' again, but the text is then "0" and the second pass changes nothing.
            If ImpoerdataCase Then Exit Sub
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString()), , Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - (New System.Diagnostics.StackTrace(ex, True).ToString()).LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
