' Event handlers for a data-entry child form of an MDI window. The mode radio buttons restyle
' themselves and record their mode in BTN_STAT (1 new, 2 edit, 3 review), and that value decides
' whether edits mark the form dirty and whether closing asks for confirmation. CheckChange must be
' called before editing starts. It wires SomethingChanged to text boxes and to DGV1, which sets
' SmethngChnged73, and ChangeCase73 reads that flag on exit. The search and import buttons set
' shared list codes, show another form and disable the MDI parent. The grid handlers delete and
' renumber rows and call TOT_DBCR after every cell change.
Imports MoveResizeControl
Imports System.Reflection
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.IO
Imports ADODB
Imports System.Drawing.Bitmap
Imports Zen.Barcode
Imports System
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the form may be left and False when the user declines to discard changes.
    ''' The function has no As clause, so it returns an Object holding a Boolean, and callers
    ''' compare that value with True. It asks the user only when both DocSavChng and SmethngChnged73
    ''' are set; otherwise it returns True at once.
    ''' </summary>
    Private Function ChangeCase73()
        ChangeCase73 = True
        If Not DocSavChng Then Exit Function
        If Not SmethngChnged73 Then Exit Function
        Dim intResponse As Integer
        ' The prompt text and caption come from the MSGS73 array, entries 24 and 25 for the body
        ' and 0 for the title. Answering Yes falls through with the True that was already
        ' assigned.
        intResponse = MsgBox(MSGS73(24) & vbNewLine & MSGS73(25), MsgBoxStyle.YesNo, MSGS73(0))
        If intResponse = vbNo Then
            ChangeCase73 = False
            ' Re-checking the button that matches BTN_STAT raises its CheckedChanged event, so
            ' BtnNew_CheckedChanged restyles it as the active mode again. A BTN_STAT outside 1 to
            ' 3 leaves every button as it is.
            If BTN_STAT = 1 Then
                BtnNew.Checked = True
            ElseIf BTN_STAT = 2 Then
                BtnEdit.Checked = True
            ElseIf BTN_STAT = 3 Then
                BtnReview.Checked = True
            End If
            Exit Function
        End If
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            ' Only the new and edit modes can hold unsaved work, so only they go through the
            ' confirmation. Every other mode closes at once.
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                Dim TOREXIT As Boolean = ChangeCase73()
                If TOREXIT = True Then Me.Close()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ButonsSize()

    End Sub

    ''' <summary>
    ''' The sub takes no parameters. Visual Basic's relaxed delegate conversion still lets AddressOf
    ''' attach it to TextChanged and CellValueChanged.
    ''' </summary>
    Private Sub SomethingChanged()
        ' The dirty flag is raised only in new or edit mode. Text loaded while reviewing therefore
        ' does not count as a change.
        If BTN_STAT = 1 Or BTN_STAT = 2 Then SmethngChnged73 = True
    End Sub

    ''' <summary>
    ''' Only the form's direct children are walked, so controls inside containers are not reached.
    ''' The CheckBox and RadioButton branches attach nothing. Each call adds the handlers again.
    ''' Duplicates only set the same flag twice.
    ''' </summary>
    Private Sub CheckChange()
        For Each objControl As Control In Me.Controls
            If TypeOf (objControl) Is CheckBox Then
            ElseIf TypeOf (objControl) Is RadioButton Then
            ElseIf TypeOf (objControl) Is TextBox Then
                AddHandler DirectCast(objControl, TextBox).TextChanged, AddressOf SomethingChanged
            ElseIf TypeOf (objControl) Is DataGridView Then
                AddHandler DirectCast(objControl, DataGridView).TextChanged, AddressOf SomethingChanged
            Else

            End If
        Next
        ' The item grid sits in a group box, out of the loop's reach, and its cell edits do not
        ' raise TextChanged, so they are watched here.
        AddHandler DGV1.CellValueChanged, AddressOf SomethingChanged
    End Sub

    ''' <summary>
    ''' Puts the form into a view-only state. The number box, notes, reference and cost fields
    ''' become read-only, and the number combo and the item grid are disabled.
    ''' </summary>
    Private Sub LOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = False Then TXTNO.ReadOnly = True
            If CombNo.Enabled = True Then CombNo.Enabled = False
            TxtNotes.ReadOnly = True
            TxtNotes.ReadOnly = True
            If DGV1.Enabled = True Then DGV1.Enabled = False
            TxtRef.ReadOnly = True
            TxtInvCost.ReadOnly = True
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Moves CombNo one item forward and stops at the last item. With no selection it picks the
    ''' first item. With three items, index 1 becomes 2, and index 2 stays where it is. With one
    ''' item and no selection, -1 &gt;= 0 is false, so the second line selects index 0.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of BDN_Click, moving one item backward. Index 0 stays put, and no selection jumps to
    ''' the last item. With three items and index -1, it selects 2.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Sets the shared list code 7304 before showing Form27, which is how the shown form is told
    ''' what to list. The MDI parent stays disabled after this handler returns, and nothing here
    ''' enables it again.
    ''' </summary>
    Private Sub BtnCCSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCCSearch.Click
        Try
            form27list = 7304
            Form27.Show()
            MdiParent.Enabled = False
        Catch ex As Exception
            ' Builds the stack trace three times and applies the same extraction as the other
            ' handlers.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all six mode buttons. Checking a radio button unchecks its checked
    ''' sibling in the same container, so both fire and swap styles. The checked button gets white
    ''' bold 12-point text on olive, and the unchecked one gets black regular 10-point text on light
    ''' blue. The font is rebuilt from the current font name, so the family stays the same.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnSave.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim rb As System.Windows.Forms.RadioButton
            rb = CType(sender, RadioButton)
            If rb.Checked = True Then
                rb.ForeColor = Color.White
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

    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            ' List code 7311 opens Form27 for import. The form's trimmed Tag goes with it in
            ' Form2701list.
            Form27list = 7311
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Saving is delegated to SAVEE with argument 0. This handler has no error trap of its own.
        SAVEE(0)
    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Try
            ' Search and import both open Form27 and differ only by the list code, 7310 here and
            ' 7311 for import.
            Form27list = 7310
            ' The form's Tag travels with the search request, as in the import handler.
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps exactly one of the two buttons visible. Import is shown only while search is hidden,
    ''' and the two If lines cannot both apply.
    ''' </summary>
    Private Sub BtnSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.VisibleChanged
        Try
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs when DGV1 or C1 receives focus. It clears TabStop on every direct child of the form and
    ''' on the children of GroupBox and FlowLayoutPanel containers, so the Tab key no longer moves
    ''' to those controls. DGV1_LostFocus sets TabStop back.
    ''' </summary>
    Private Sub DGV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.GotFocus, C1.GotFocus
        Try
            For Each ctrl As Control In Me.Controls

                ctrl.TabStop = False
                If TypeOf (ctrl) Is GroupBox Or TypeOf (ctrl) Is FlowLayoutPanel Then

                    For Each ctrl1 As Control In ctrl.Controls
                        ctrl1.TabStop = False
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' There is no Handles clause here; CmbSalesAcc_KeyDown calls this sub directly. form15list is
    ''' set to 7807 in every case. When StockSearchType is 1, nothing else happens. Otherwise Form45
    ''' is prepared with a blank search box and shown, and both MDIParent1 and this form's MdiParent
    ''' are disabled.
    ''' </summary>
    Private Sub BtnSalesSearch_Click(sender As System.Object, e As System.EventArgs)
        Try
            'Code to call SELECTION SCREEN
            form15list = 7807
            If StockSearchType = 1 Then
            Else

                form6list = 7807

                ' The search text is cleared before Show, so an earlier search term is not carried
                ' into the new lookup.
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()

                MDIParent1.Enabled = False
                Form45.Show()

            End If
            ' This repeats the test from the Else branch, so the parent is disabled only when
            ' Form45 was shown.
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as BtnSalesSearch_Click with list code 7806. It is also reached only through the
    ''' F2 dispatcher.
    ''' </summary>
    Private Sub BtnCustSearch_Click(sender As System.Object, e As System.EventArgs)
        Try

            'Code to call SELECTION SCREEN
            form15list = 7806
            If StockSearchType = 1 Then
            Else

                form6list = 7806

                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()

                MDIParent1.Enabled = False
                Form45.Show()

            End If
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False

        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Sends F2 to a search handler chosen by the sender's Name property, which is read late-bound
    ''' from Object. The Handles clause attaches it to CmbCostCenter, whose name selects
    ''' BtnCCSearch_Click. Other keys are ignored.
    ''' </summary>
    Private Sub CmbSalesAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyDown
        Try
            If e.KeyCode = Keys.F2 Then
                If Trim(sender.name) = "CmbCustName" Then
                    Call BtnCustSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbSalesAcc" Then
                    Call BtnSalesSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbCostCenter" Then
                    Call BtnCCSearch_Click(sender, e)
                End If
            End If
        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbCostCenter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCostCenter.SelectedIndexChanged
        Try
            ' The label is cleared first, so an empty combo or a failed lookup leaves no stale
            ' code on screen.
            LblCostCenterNo.Text = ""
            If Trim(CmbCostCenter.Text) = "" Then Exit Sub
            ' The table name carries the branch number Brn_NO. Single quotes in the name are
            ' doubled before they go into the SQL literal, so A'B is sent as 'A''B'. The label
            ' receives the Dcode1 column returned through GetGeneralString.
            LblCostCenterNo.Text = GetGeneralString("", "CCCod", "Select dcode1 , Dname from Cod" & Brn_NO & " Where DName = '" & Replace(Trim(CmbCostCenter.Text), "'", "''") & "' ", "Dcode1")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbSalesMan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.SelectedIndexChanged
        Try
            LblSalesManNo.Text = ""
            If Trim(CmbSalesMan.Text) = "" Then Exit Sub
            ' Same lookup pattern against DefCard plus the branch number, limited to Ftype '001'.
            ' It returns the DNum column for the selected name.
            LblSalesManNo.Text = GetGeneralString("", "defcard", "Select ftype , name , Dnum From DefCard" & Brn_NO & " Where Ftype = '001' And Name = '" & Replace(Trim(CmbSalesMan.Text), "'", "''") & "' ", "DNum")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Limits TXTNO and CombNo to digits, backspace (character 8) and the period. A rejected key
    ''' becomes character 0 and is marked Handled, so it never reaches the control. Typing "a" is
    ''' dropped and typing "5" passes.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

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

    ''' <summary>
    ''' Totals are recalculated by TOT_DBCR after every cell edit. CheckChange attaches
    ''' SomethingChanged to this same event, so an edit also marks the form dirty.
    ''' </summary>
    Private Sub DGV1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellValueChanged
        Try
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            ' Records which row owns the editing control. If there is no current row, the access
            ' throws and is reported.
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            ' Every branch below reads the current cell or row, so nothing is done while the grid
            ' has none.
            If (DGV1.CurrentCell Is Nothing) Then Return
            If (e.Control And e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            Dim ColCol As DataGridViewColumnCollection = DGV1.Columns
            Dim FristCol As DataGridViewColumn = ColCol.GetFirstColumn(DataGridViewElementStates.Visible)
            Dim LastCol As DataGridViewColumn = ColCol.GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
            Dim MRes As Integer
            ' "=" binds tighter than And here, so this tests Control together with KeyCode =
            ' Delete. LANG 0 shows the Arabic prompt and LANG 1 the English one. Both show the
            ' current row index and RowCount - 1.
            If e.Control And e.KeyCode = Keys.Delete Then
                If LANG = 0 Then MRes = MsgBox("هل تريد بالتاكيد الغاء السطر الحالي - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "اضغط نعم للاستمرار او اضغط لا لالغاء العملية", MsgBoxStyle.OkCancel, "رسالة تاكيد")
                If LANG = 1 Then MRes = MsgBox("Are you sure you want to cancel the current line? - " & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & "Click Yes to continue or Press No to cancel the operation", MsgBoxStyle.OkCancel, "confirmation message")
                ' OkCancel returns 1 for OK. A placeholder new row cannot be removed, so its cells
                ' are blanked instead, and any committed row is removed.
                If MRes = 1 Then
                    If DGV1.CurrentRow.IsNewRow Then
                        For X1 As Integer = 0 To DGV1.ColumnCount - 1
                            DGV1.Rows(DGV1.RowCount - 1).Cells(X1).Value = ""
                        Next
                    Else
                        If Not DGV1.CurrentRow.IsNewRow Then
                            DGV1.Rows.Remove(DGV1.CurrentRow)
                        End If
                    End If
                    ' Column 0 is renumbered from 1 only when it is visible. The loop also numbers
                    ' the new row. With three data rows plus the new row, deleting the second
                    ' leaves numbers 1, 2 and 3, with 3 on the new row.
                    If DGV1.Columns(0).Visible = True Then
                        For I = 0 To DGV1.RowCount - 1
                            DGV1.Rows(I).Cells(0).Value = I + 1
                        Next
                    End If
                    TOT_DBCR()
                End If
                Exit Sub
            ElseIf Not e.KeyCode > 48 AndAlso Not e.KeyCode < 57 Then
            ElseIf Not e.KeyCode > 96 AndAlso Not e.KeyCode < 105 Then
            ElseIf e.KeyCode = Keys.Back Then
            ElseIf Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then
                ' Backspace and the listed navigation, function, Escape and Control keys skip this
                ' block. For any other key, the last column moves the focus to the first visible
                ' column of the next row when one exists. Other cells reassign the same cell. The
                ' key is then marked Handled and mouse_Dclick_dgv1 is called.
                Dim columnCount As Integer = DGV1.ColumnCount
                Dim rowCount As Integer = DGV1.RowCount
                Dim currCell As DataGridViewCell = DGV1.CurrentCell
                If currCell.ColumnIndex = columnCount - 1 Then
                    If currCell.RowIndex < rowCount - 1 Then DGV1.CurrentCell = DGV1(FristCol.Index, currCell.RowIndex + 1)
                Else
                    DGV1.CurrentCell = DGV1(currCell.ColumnIndex, currCell.RowIndex)
                End If
                e.Handled = True
                mouse_Dclick_dgv1()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            ' Keys.Tab converts to character 9. A Tab clears C1, disables it and hides it,
            ' mirroring the Ctrl+Tab case in DGV1_KeyDown.
            If (e.KeyChar = Convert.ToChar(Keys.Tab)) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            End If
            ' Enter (13) and backspace (8) leave C1's text as it is and select its full length,
            ' except in column 11, where nothing happens.
            If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Then
                If (DGV1.CurrentCell.ColumnIndex = 11) Then
                Else
                    C1.Text = (C1.Text)
                    C1.SelectionLength = Strings.Len(C1.Text)
                End If
            Else
                If Not e.KeyChar = Convert.ToChar(Keys.Enter) Then
                    ' Column 11 sends other typed characters to CmbCurrency instead of C1. In any
                    ' other column, C1 starts fresh with the typed character and the caret is
                    ' placed after it. Typing "7" gives C1.Text "7".
                    If (DGV1.CurrentCell.ColumnIndex = 11) Then
                        CmbCurrency.Select()
                    Else
                        C1.Text = e.KeyChar
                        C1.SelectionStart = Strings.Len(C1.Text) + Strings.Len(e.KeyChar)
                    End If
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.LostFocus
        Try
            ' Undoes DGV1_GotFocus for the form's direct children and for GroupBox children.
            ' Buttons inside group boxes are kept out of the tab order.
            For Each ctrl As Control In Me.Controls
                ctrl.TabStop = True
                If TypeOf (ctrl) Is GroupBox Then
                    For Each ctrl1 As Control In ctrl.Controls
                        If TypeOf (ctrl1) Is Button Then
                            ctrl1.TabStop = False
                        Else
                            ctrl1.TabStop = True
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGV1.RowValidating
        ' Writes RowCount into column 0 of the last row. With two data rows plus the new row,
        ' RowCount is 3, so the new row shows 3. This runs outside any Try, so an exception here
        ' is not reported through ERROR_CODE.
        DGV1.Rows(DGV1.RowCount - 1).Cells(0).Value = DGV1.RowCount
    End Sub

    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            ' On every scroll, C1 is hidden and disabled and focus returns to DGV1.
            C1.Visible = False
            C1.Enabled = False
            DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form60_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV1.HitTest(e.X, e.Y)
            ' A right click anywhere on the form clears the grid selection and opens PopUpMenu at
            ' the cursor's screen position, which is what MousePosition gives.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.DGV1.ClearSelection()
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim a As Boolean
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
            ' A date that fails IsDate shows a bilingual alert and selects the field again, so the
            ' user is sent back to correct it.
            If Not IsDate(MskFDATE.Text) Then
                MsgBox("خطا بصيغة التاريخ" & vbCrLf & " Error in date format ", MsgBoxStyle.Critical, "رساله تنبيه .. Alarm Message")
                MskFDATE.Select()
                Exit Sub
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' Selects all of a non-blank number when the field is entered, so typing replaces it.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TxtAmntTot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmntTot.TextChanged
        Try
            ' While ImpoerdataCase is set, blank totals are left alone.
            If ImpoerdataCase = True Then Exit Sub
            ' Assigning 0 stores the text "0". Setting TxtAmntTot.Text here raises this event once
            ' more. The second pass finds "0", which is not blank, so it stops there.
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
