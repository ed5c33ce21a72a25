' Loads twelve aging periods into this form's numeric and masked-date controls, and lets the user
' assign stock accounts to locations in the DGV5 grid. IportRepsData reads rows 1–12 of DrPeriodes
' and finds each target control by a name built from the row position. The CmbStkSysType/ChkOneAcc
' handler rebuilds DGV5's eight columns and its rows. A double-click then fills the floating
' CmbAccSselect with codes or names from the branch's Cod<Brn_NO>.Mdb and lays it over the current
' cell. Picking an entry writes it into that cell and looks up the paired code or name for the
' neighbouring column. Click, scroll and selection hide the combo again, so everything hinges on
' DGV5.CurrentCell and the combo's Visible state.
Imports System.Data.OleDb

Partial Public Class Form84
    Inherits System.Windows.Forms.Form

    '================================================================================================================================

    Private Sub IportRepsData()

        Dim CNNUSER As New OleDbConnection
        Dim ADDUSER As New OleDbDataAdapter
        Dim DSTUSER As New DataTable

        CNNUSER = New OleDbConnection(SqlProviderStr)

        ADDUSER = New OleDbDataAdapter("Select * from DrPeriodes Where ID >= 1 And ID  <= 12 order by ID ASC ", CNNUSER)
        DSTUSER = New DataTable("CustRep")
        ADDUSER.Fill(DSTUSER)

        ' An empty table leaves every period control unchanged.
        If DSTUSER.Rows.Count > 0 Then

            Dim NUD As New NumericUpDown
            Dim I As Integer
            For I = 0 To DSTUSER.Rows.Count - 1
                ' Blank values are skipped so the control keeps its current value. There is no Try
                ' here, so a non-numeric DayEnd makes CDec throw out to the caller. A value
                ' outside the control's Minimum/Maximum makes the NumericUpDown.Value setter
                ' throw.
                If Trim(DSTUSER.Rows(I)("DayEnd").ToString) <> "" Then
                    NUD = New NumericUpDown
                    ' The name is "NUD" + two-digit period + "02" for the end day, e.g. I = 0
                    ' gives "NUD0102". Controls(key) looks only at direct children of GRB0501 and
                    ' returns Nothing when no child has that name.
                    NUD = GRB0501.Controls(("NUD" & (I + 1).ToString("00") & "02"))
                    NUD.Value = CDec(DSTUSER.Rows(I)("DayEnd"))
                End If
                If Trim(DSTUSER.Rows(I)("DayStart").ToString) <> "" Then
                    NUD = New NumericUpDown
                    ' Suffix "01" holds the start day, e.g. I = 11 gives "NUD1201".
                    NUD = GRB0501.Controls(("NUD" & (I + 1).ToString("00") & "01"))
                    NUD.Value = CDec(DSTUSER.Rows(I)("DayStart"))
                End If
            Next

            Dim MSK As New MaskedTextBox
            For I = 0 To DSTUSER.Rows.Count - 1
                If Trim(DSTUSER.Rows(I)("DateEnd").ToString) <> "" Then
                    MSK = New MaskedTextBox
                    ' The same naming scheme is used for the date boxes in GRB0502, e.g. I = 4
                    ' gives "MSK0502" for DateEnd. The text is still filtered through the
                    ' control's mask.
                    MSK = GRB0502.Controls(("MSK" & (I + 1).ToString("00") & "02"))
                    MSK.Text = CStr(DSTUSER.Rows(I)("DateEnd"))
                End If
                If Trim(DSTUSER.Rows(I)("DateStart").ToString) <> "" Then
                    MSK = New MaskedTextBox
                    MSK = GRB0502.Controls(("MSK" & (I + 1).ToString("00") & "01"))
                    MSK.Text = CStr(DSTUSER.Rows(I)("DateStart"))
                End If

            Next

        End If
        ' Fill opens and closes the connection itself when it starts closed, so Close here only
        ' releases what is left.
        DSTUSER.Clear()
        ADDUSER.Dispose()
        CNNUSER.Close()

    End Sub

    '================================================================================================================================

    Private Sub MSK0101_MaskInputRejected(ByVal sender As Object, ByVal e As EventArgs) Handles MSK0101.GotFocus, MSK0102.GotFocus, MSK0201.GotFocus, MSK0202.GotFocus, MSK0301.GotFocus, MSK0302.GotFocus, MSK0401.GotFocus, MSK0402.GotFocus, MSK0501.GotFocus, MSK0502.GotFocus, MSK0601.GotFocus, MSK0602.GotFocus, MSK0701.GotFocus, MSK0702.GotFocus, MSK0801.GotFocus, MSK0802.GotFocus, MSK0901.GotFocus, MSK0902.GotFocus, MSK1001.GotFocus, MSK1002.GotFocus, MSK1101.GotFocus, MSK1102.GotFocus, MSK1201.GotFocus, MSK1202.GotFocus
        ' The sender is typed Object, so these member calls are late-bound. The handler serves the
        ' GotFocus event of all 24 date boxes and selects their whole text, so typing replaces the
        ' date.
        sender.SelectionStart = 0
        sender.SelectionLength = Len(sender.Text)
        sender.select()
    End Sub

    '================================================================================================================================ 

    Private Sub mouse_Dclick_dgv5()
        Try
            ' Old items are removed first so the list never mixes codes and names from a previous
            ' column.
            CmbAccSselect.Items.Clear()
            ' The cell rectangle is relative to the grid; False asks for the full cell even when
            ' it is only partly scrolled into view.
            Dim rec As Rectangle = DGV5.GetCellDisplayRectangle(DGV5.CurrentCell.OwningColumn.Index, DGV5.CurrentCell.OwningRow.Index, False)
            ' Column 0 (the location) never gets the combo, and neither do columns past 4, whose
            ' list stays empty.
            If DGV5.CurrentCell.ColumnIndex > 0 Then
                ' The account filter is chosen by stock system type. Type 0 uses DAcc_Type2 '14'
                ' for columns 1–2 and '15' for columns 3–4. Type 1 uses '16' for columns 1–2 and
                ' DAcc_Type0 '4' with DAcc_Type '2' for columns 3–4. Odd columns list DCode1 and
                ' even columns list DName, matching the pairing used in
                ' CmbAccSselect_SelectedIndexChanged.
                If CmbStkSysType.SelectedIndex = 0 Then
                    If DGV5.CurrentCell.ColumnIndex = 1 Then
                        ' The database path and table both carry the branch number, e.g. Brn_NO
                        ' "3" gives DATA_PATH\Cod3.Mdb and table COD3. Only rows with DSECONDRY =
                        ' 0 are offered.
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DCode1 From COD" & Brn_NO & " WHERE DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2 = '14' And DSECONDRY = 0 ", "DCode1", CmbAccSselect)
                    ElseIf DGV5.CurrentCell.ColumnIndex = 2 Then
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DName From COD" & Brn_NO & " WHERE DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2 = '14' And DSECONDRY = 0 ", "DName", CmbAccSselect)
                    ElseIf DGV5.CurrentCell.ColumnIndex = 3 Then
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DCode1 From COD" & Brn_NO & " WHERE DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2 = '15' And DSECONDRY = 0 ", "DCode1", CmbAccSselect)
                    ElseIf DGV5.CurrentCell.ColumnIndex = 4 Then
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DName From COD" & Brn_NO & " WHERE DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2 = '15' And DSECONDRY = 0 ", "DName", CmbAccSselect)
                    End If
                ElseIf CmbStkSysType.SelectedIndex = 1 Then
                    If DGV5.CurrentCell.ColumnIndex = 1 Then
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DCode1 From COD" & Brn_NO & " WHERE DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2 = '16' And DSECONDRY = 0 ", "DCode1", CmbAccSselect)
                    ElseIf DGV5.CurrentCell.ColumnIndex = 2 Then
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DName From COD" & Brn_NO & " WHERE DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2 = '16' And DSECONDRY = 0 ", "DName", CmbAccSselect)
                    ElseIf DGV5.CurrentCell.ColumnIndex = 3 Then
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DCode1 From COD" & Brn_NO & " WHERE DAcc_Type0 = '4' And DAcc_Type = '2'  And DSECONDRY = 0 ", "DCode1", CmbAccSselect)
                    ElseIf DGV5.CurrentCell.ColumnIndex = 4 Then
                        Call GFILL_cmbbox(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), "Select DName From COD" & Brn_NO & " WHERE DAcc_Type0 = '4' And DAcc_Type = '2'  And DSECONDRY = 0 ", "DName", CmbAccSselect)
                    End If
                End If
                ' Clearing or resetting the selection can raise SelectedIndexChanged, whose
                ' handler always hides the combo. The Visible test below then reopens it.
                CmbAccSselect.SelectedIndex = -1
                ' The grid's own offset is added so the combo sits exactly over the cell, sized to
                ' its column width and row height.
                CmbAccSselect.Left = DGV5.Left + rec.X
                CmbAccSselect.Top = DGV5.Top + rec.Y
                CmbAccSselect.Width = DGV5.CurrentCell.OwningColumn.Width
                CmbAccSselect.Height = DGV5.CurrentCell.OwningRow.Height
                ' The font is one point larger than the grid's.
                CmbAccSselect.Font = New Font(DGV5.Font.Name, DGV5.Font.Size + 1)
                If CmbAccSselect.Visible = False Then
                    CmbAccSselect.Visible = True
                    ' DroppedDown opens the list at once, so one double-click is enough to choose.
                    CmbAccSselect.DroppedDown = True
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    '================================================================================================================================ 

    Private Sub DGV5_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV5.CellDoubleClick
        Try
            ' Every double-clicked cell is passed on; the column checks inside decide whether the
            ' combo appears.
            mouse_Dclick_dgv5()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    '================================================================================================================================

    Private Sub DGV5_Click(sender As Object, e As EventArgs) Handles DGV5.Click
        Try
            ' Resetting the index after hiding also discards any highlighted entry, so the next
            ' double-click starts unselected.
            If CmbAccSselect.Visible Then CmbAccSselect.Visible = False
            CmbAccSselect.SelectedIndex = -1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    '================================================================================================================================

    Private Sub DGV5_Scroll(sender As Object, e As ScrollEventArgs) Handles DGV5.Scroll
        Try
            ' The combo is hidden because it would no longer line up with its cell after
            ' scrolling.
            CmbAccSselect.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    '================================================================================================================================  

    Private Sub DGV5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DGV5.KeyPress
        Try
            ' Any key other than Enter on an account column shows the combo and gives it focus.
            ' The list keeps whatever the last double-click loaded into it.
            If e.KeyChar <> Convert.ToChar(Keys.Return) Then
                If DGV5.CurrentCell.ColumnIndex > 0 Then CmbAccSselect.Visible = True : CmbAccSselect.Select()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    '================================================================================================================================

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbStkSysType.SelectedIndexChanged, ChkOneAcc.CheckedChanged
        ' This handler also runs when ChkOneAcc toggles, and each run rebuilds the grid from
        ' nothing, so account values already entered are lost.
        If CmbStkSysType.SelectedIndex = -1 Then
            DGV5.Visible = False
            ChkOneAcc.Visible = False
            ChkStokRelate.Visible = False

        ElseIf CmbStkSysType.SelectedIndex = 0 Then
            DGV5.Visible = True
            ' Clearing the columns also drops every row; ColumnCount = 8 then recreates plain text
            ' columns.
            DGV5.Columns.Clear()
            DGV5.ColumnCount = 8
            ' LANG 0 gives Arabic headers and 1 gives English. Any other value leaves default
            ' headers but the same column layout is still applied in width and flags only for 0/1.
            If LANG = 0 Then
                ' Columns 0–4 and 7 are ReadOnly, so account cells change only through
                ' CmbAccSselect. Columns 5–6 stay hidden.
                DGV5.Columns(0).HeaderText = "الموقع" : DGV5.Columns(0).Width = 150 : DGV5.Columns(0).ReadOnly = True
                DGV5.Columns(1).HeaderText = "ح بضاعة اول المدة" : DGV5.Columns(1).Width = 110 : DGV5.Columns(1).ReadOnly = True
                DGV5.Columns(2).HeaderText = "اسم ح بضاعة اول المدة" : DGV5.Columns(2).Width = 150 : DGV5.Columns(2).ReadOnly = True
                DGV5.Columns(3).HeaderText = "ح بضاعة اخر المدة" : DGV5.Columns(3).Width = 110 : DGV5.Columns(3).ReadOnly = True
                DGV5.Columns(4).HeaderText = "اسم ح بضاعة اخر المدة" : DGV5.Columns(4).Width = 150 : DGV5.Columns(4).ReadOnly = True
                DGV5.Columns(5).HeaderText = "ح المصاريف " : DGV5.Columns(5).Width = 70 : DGV5.Columns(5).Visible = False
                DGV5.Columns(6).HeaderText = "اسم ح المصاريف" : DGV5.Columns(6).Width = 95 : DGV5.Columns(6).Visible = False
                DGV5.Columns(7).HeaderText = "الرمز" : DGV5.Columns(7).Width = 50 : DGV5.Columns(7).ReadOnly = True
            ElseIf LANG = 1 Then
                DGV5.Columns(0).HeaderText = "Location" : DGV5.Columns(0).Width = 150 : DGV5.Columns(0).ReadOnly = True
                DGV5.Columns(1).HeaderText = "first goods Acc." : DGV5.Columns(1).Width = 110 : DGV5.Columns(1).ReadOnly = True
                DGV5.Columns(2).HeaderText = "first goods Acc. Name" : DGV5.Columns(2).Width = 150 : DGV5.Columns(2).ReadOnly = True
                DGV5.Columns(3).HeaderText = "Last goods Acc." : DGV5.Columns(3).Width = 110 : DGV5.Columns(3).ReadOnly = True
                DGV5.Columns(4).HeaderText = "Last goods Acc. Name" : DGV5.Columns(4).Width = 150 : DGV5.Columns(4).ReadOnly = True
                DGV5.Columns(5).HeaderText = "Expenses Acc." : DGV5.Columns(5).Width = 70 : DGV5.Columns(5).Visible = False
                DGV5.Columns(6).HeaderText = "Expenses Acc. Name" : DGV5.Columns(6).Width = 95 : DGV5.Columns(6).Visible = False
                DGV5.Columns(7).HeaderText = "Sign" : DGV5.Columns(7).Width = 50 : DGV5.Columns(7).ReadOnly = True
            End If
            ' Type 0 always gets a single whole-branch row, and only type 0 shows ChkStokRelate.
            DGV5.RowCount = 1
            If LANG = 0 Then
                DGV5.Rows(0).Cells(0).Value = "كامل الفرع"
            Else
                DGV5.Rows(0).Cells(0).Value = "Full Branch"
            End If
            ChkOneAcc.Visible = False
            ChkStokRelate.Visible = True
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ElseIf CmbStkSysType.SelectedIndex = 1 Then
            DGV5.Visible = True
            DGV5.Columns.Clear()
            DGV5.ColumnCount = 8
            If LANG = 0 Then
                DGV5.Columns(0).HeaderText = "الموقع" : DGV5.Columns(0).Width = 150 : DGV5.Columns(0).ReadOnly = True
                DGV5.Columns(1).HeaderText = "ح المخزون " : DGV5.Columns(1).Width = 110 : DGV5.Columns(1).ReadOnly = True
                DGV5.Columns(2).HeaderText = "اسم ح المخزون" : DGV5.Columns(2).Width = 150 : DGV5.Columns(2).ReadOnly = True
                DGV5.Columns(3).HeaderText = "ح تكلفة الايرادات" : DGV5.Columns(3).Width = 110 : DGV5.Columns(3).ReadOnly = True
                DGV5.Columns(4).HeaderText = "اسم ح تكلفة الايرادات" : DGV5.Columns(4).Width = 150 : DGV5.Columns(4).ReadOnly = True
                DGV5.Columns(5).HeaderText = "ح المصاريف " : DGV5.Columns(5).Width = 70 : DGV5.Columns(5).Visible = False
                DGV5.Columns(6).HeaderText = "اسم ح المصاريف" : DGV5.Columns(6).Width = 95 : DGV5.Columns(6).Visible = False
                DGV5.Columns(7).HeaderText = "الرمز" : DGV5.Columns(7).Width = 50 : DGV5.Columns(7).ReadOnly = True
            ElseIf LANG = 1 Then
                DGV5.Columns(0).HeaderText = "Location" : DGV5.Columns(0).Width = 150 : DGV5.Columns(0).ReadOnly = True
                DGV5.Columns(1).HeaderText = "Inventory Acc." : DGV5.Columns(1).Width = 110 : DGV5.Columns(1).ReadOnly = True
                DGV5.Columns(2).HeaderText = "Inventory Acc. Name" : DGV5.Columns(2).Width = 150 : DGV5.Columns(2).ReadOnly = True
                DGV5.Columns(3).HeaderText = "Cost of Revenue Acc." : DGV5.Columns(3).Width = 110 : DGV5.Columns(3).ReadOnly = True
                DGV5.Columns(4).HeaderText = "Cost of Revenue Acc. Name" : DGV5.Columns(4).Width = 150 : DGV5.Columns(4).ReadOnly = True
                DGV5.Columns(5).HeaderText = "Expenses Acc." : DGV5.Columns(5).Width = 70 : DGV5.Columns(5).Visible = False
                DGV5.Columns(6).HeaderText = "Expenses Acc. Name" : DGV5.Columns(6).Width = 95 : DGV5.Columns(6).Visible = False
                DGV5.Columns(7).HeaderText = "Sign" : DGV5.Columns(7).Width = 50 : DGV5.Columns(7).ReadOnly = True
            End If
            ChkStokRelate.Visible = False
            ChkOneAcc.Visible = True
            ' Unchecked gives one whole-branch row; checked gives one row per location read from
            ' Wshow.
            If ChkOneAcc.Checked = False Then
                DGV5.RowCount = 1
                If LANG = 0 Then
                    DGV5.Rows(0).Cells(0).Value = "كامل الفرع"
                Else
                    DGV5.Rows(0).Cells(0).Value = "Full Branch"
                End If
            ElseIf ChkOneAcc.Checked = True Then
                Dim CNNUSER As New OleDbConnection
                Dim ADDUSER As New OleDbDataAdapter
                Dim DSTUSER As New DataTable
                CNNUSER = New OleDbConnection(SqlProviderStr)
                ' OleDb binds "?" by position, so the parameter name "@Bran" has no effect. Only
                ' rows with ftype '4' or '5' for this branch are read, ordered by Dnum.
                ADDUSER = New OleDbDataAdapter("SELECT ftype ,Name , Code , bran from Wshow WHERE Bran = ? And ( ftype = '4' or Ftype = '5' ) order by Dnum Asc", CNNUSER)
                ' Brn_NO is trimmed to match the Bran column.
                ADDUSER.SelectCommand.Parameters.AddWithValue("@Bran", Trim(Brn_NO))
                DSTUSER = New DataTable("CustTbl")
                ADDUSER.Fill(DSTUSER)
                ' When the query returns no rows, the grid keeps only what the column rebuild
                ' left.
                If DSTUSER.Rows.Count > 0 Then
                    DGV5.Rows.Clear()

                    For I As Integer = 0 To DSTUSER.Rows.Count - 1
                        ' A row is added only when bran, Code and Name are all non-blank. Name
                        ' goes to column 0, Code to column 7, and the account columns start empty.
                        If Trim(DSTUSER.Rows(I)("bran").ToString) <> "" Then
                            If Trim(DSTUSER.Rows(I)("Code").ToString) <> "" Then
                                If Trim(DSTUSER.Rows(I)("name").ToString) <> "" Then
                                    DGV5.Rows.Add(Trim(DSTUSER.Rows(I).Item("Name")), "", "", "", "", "", "", Trim(DSTUSER.Rows(I).Item("Code")))
                                End If
                            End If
                        End If
                    Next
                End If
                DSTUSER.Clear()
                ADDUSER.Dispose()
                CNNUSER.Close()
            End If
        End If
    End Sub

    '================================================================================================================================ 

    Private Sub CmbAccSselect_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbAccSselect.SelectedIndexChanged
        ' Index -1 comes from clearing or resetting the list, so nothing is written in that case
        ' and the combo is only hidden.
        If CmbAccSselect.SelectedIndex <> -1 Then
            ' The chosen text is written into the cell the combo was laid over.
            DGV5.Rows(DGV5.CurrentRow.Index).Cells(DGV5.CurrentCell.ColumnIndex).Value = Trim(CmbAccSselect.Text)
            ' Columns form code/name pairs, 1↔2 and 3↔4. Choosing a code in column 1 looks up its
            ' DName for column 2. Choosing a name in column 4 looks up its DCode1 for column 3.
            ' Single quotes are doubled so names containing an apostrophe stay valid SQL literals.
            If DGV5.CurrentCell.ColumnIndex = 1 Or DGV5.CurrentCell.ColumnIndex = 3 Then
                DGV5.Rows(DGV5.CurrentRow.Index).Cells(DGV5.CurrentCell.ColumnIndex + 1).Value = GetGeneralString(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), " Cod ", " Select DName from COD" & Brn_NO & " WHERE DCode1 = '" & Replace(Trim(CmbAccSselect.Text), "'", "''") & "' And DSECONDRY = 0 ", "DName")
            ElseIf DGV5.CurrentCell.ColumnIndex = 2 Or DGV5.CurrentCell.ColumnIndex = 4 Then
                DGV5.Rows(DGV5.CurrentRow.Index).Cells(DGV5.CurrentCell.ColumnIndex - 1).Value = GetGeneralString(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), " Cod ", " Select DCode1 from COD" & Brn_NO & " WHERE DName = '" & Replace(Trim(CmbAccSselect.Text), "'", "''") & "' And DSECONDRY = 0 ", "DCode1")
            Else
            End If
        End If
        ' The combo is hidden whatever was picked, which is why the double-click code must re-show
        ' it.
        CmbAccSselect.Visible = False
    End Sub

    '================================================================================================================================ 

    Private Sub CmbLosPrftAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbLosPrftAcc.SelectedIndexChanged
        ' The label is cleared first, so deselecting leaves it empty. Otherwise it shows the
        ' DCode1 of the non-secondary account whose DName equals the chosen text.
        LblLosPrftAcc.Text = ""
        If CmbLosPrftAcc.SelectedIndex <> -1 Then LblLosPrftAcc.Text = GetGeneralString(Trim(DATA_PATH & "\Cod" & Brn_NO & ".Mdb"), " Cod ", " Select DCode1 from COD" & Brn_NO & " WHERE DName = '" & Replace(Trim(CmbLosPrftAcc.Text), "'", "''") & "' And DSECONDRY = 0 ", "DCode1")
    End Sub

End Class
