Partial Module Module1

    ''' <summary>
    ''' Fills Form8.DGV1 from two tables: design rows with Task '102' in Destbl define the columns,
    ''' and rows of Datatbl supply the values. It then adds a totals row and shows Form8 inside
    ''' MDIParent1. Root chooses the data filter: 0 takes level 1 rows, 1 takes the children whose
    ''' Dcode2 equals PARENT_ACC_NO, and 2 uses the caller's TWhere and TDataOrdr. The same filter
    ''' drives the totals query, so the totals cover exactly the rows listed.
    ''' </summary>
    Public Sub RepGridBuiltSql(ByVal DesDbName As String, ByVal Destbl As String, ByVal RDsnFileNo As String, ByVal DataDbName As String, ByVal Datatbl As String, ByVal Root As Integer, ByVal PARENT_ACC_NO As String, ByVal TWhere As String, ByVal TDataOrdr As String)
        Dim ArrayCount As Integer
        Dim ArrayCount2 As Integer
        With Form8.DGV1
            .Columns.Clear()
            .RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
            .ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold)
            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromKnownColor(KnownColor.LightSkyBlue)
        End With

        Dim FirstLevel As Integer
        Dim LastLevel As Integer
        Form8.TxtDesFile.Text = DesDbName & RDsnFileNo
        Form8.TxtDesTbl.Text = Destbl & RDsnFileNo
        Form8.TXTHLEVEL.Text = 0
        ' Destbl is replaced here, so the Destbl argument only affects the TxtDesTbl text. For
        ' example, DesDbName "Rep" with RDsnFileNo "7" reads the design table Rep7.
        Destbl = DesDbName & RDsnFileNo

        Dim CN As New OleDb.OleDbConnection
        Dim CN1 As New OleDb.OleDbConnection
        Dim DA As New OleDb.OleDbDataAdapter
        Dim DA1 As New OleDb.OleDbDataAdapter
        Dim DT As New DataTable
        Dim DT1 As New DataTable

        CN = New OleDb.OleDbConnection(SqlProviderStr)
        CN1 = New OleDb.OleDbConnection(SqlProviderStr)
        ' The rows are sorted ascending, so row 0 holds the lowest DLEVEL and the last row holds
        ' the highest. If the lowest value is null, both levels stay at 0.
        DA1 = New OleDb.OleDbDataAdapter("SELECT DLEVEL FROM " & Datatbl & " order by DLEVEL asc ", CN1)
        DT1 = New DataTable("DCustTbl")
        DA1.Fill(DT1)
        If DT1.Rows.Count > 0 Then
            If Not DT1.Rows.Item(0).Item("DLEVEL").GetType Is GetType(System.DBNull) Then
                FirstLevel = DT1.Rows.Item(0).Item("DLEVEL")
                LastLevel = DT1.Rows.Item(DT1.Rows.Count - 1).Item("DLEVEL")
            End If
        End If

        DT1.Clear()
        DA1.Dispose()
        CN1 = New OleDb.OleDbConnection(SqlProviderStr)
        If Root = 0 Then
            DA1 = New OleDb.OleDbDataAdapter("SELECT * FROM " & Datatbl & " WHERE DLEVEL = 1 order by DNUM ", CN1)
        ElseIf Root = 1 Then
            ' OleDb binds "?" marks by position, so the name "@Dcode2" is only a label. The
            ' trimmed parent number fills the single mark.
            DA1 = New OleDb.OleDbDataAdapter("SELECT * FROM " & Datatbl & " WHERE Dcode2 = ? order by DNUM ", CN1)
            DA1.SelectCommand.Parameters.AddWithValue("@Dcode2", Trim(PARENT_ACC_NO))
        ElseIf Root = 2 Then
            ' TWhere and TDataOrdr are appended verbatim after the table name, so each must carry
            ' its own keyword. For example, "Where DLEVEL <= 3" and "order by DNUM".
            DA1 = New OleDb.OleDbDataAdapter("SELECT * FROM " & Datatbl & " " & TWhere.Trim & " " & TDataOrdr, CN1)
        End If

        DT1 = New DataTable("DCustTbl")
        DA1.Fill(DT1)
        ' An empty result shows the alert, closes the connections and leaves the grid with its
        ' columns cleared but no rows.
        If DT1.Rows.Count > 0 Then
        Else
            MsgBox("لا توجد بيانات" & vbNewLine & "There is no data", MsgBoxStyle.Critical, "رسالة تنبيه  .. Alert Message")
            CN.Close()
            DT1.Clear()
            DA1.Dispose()
            CN1.Close()
            Exit Sub
        End If
        With MDIParent1
            .StatusStrip.Items("TlSp9").Visible = True
            .StatusStrip.Items("TlSp9").Text = ""
            .StatusStrip.Items("TlSp9").Text = "Start .. Transfer data to the table .."
            .StatusStrip.Refresh()
            .StatusStrip.Items("TlSp9").Text = "Start .. table Design .."
        End With

        ' Each design row becomes one grid column, in IndxNO order. The progress bar counts one
        ' step per design row.
        DA = New OleDb.OleDbDataAdapter("SELECT * FROM " & Destbl & " Where Task  = '102' order by IndxNO asc ", CN)
        DT = New DataTable("CustTbl")
        DA.Fill(DT)
        With MDIParent1
            .StatusStrip.Items("TPrg1").Visible = True
            .TPrg1.Minimum = 0
            .TPrg1.Maximum = DT.Rows.Count
            .TPrg1.Value = 0
            .StatusStrip.Refresh()
        End With
        If DT.Rows.Count > 0 Then
            With Form8.DGV1
                ' Column k takes the settings of the k-th design row. Values are later placed by
                ' the IndxNO field itself, so headers and data line up only when IndxNO runs 0, 1,
                ' 2 and so on.
                .ColumnCount = DT.Rows.Count
                For ArrayCount = 0 To DT.Rows.Count - 1
                    ' LANG 0 uses the Arabic headers HEADA1, falling back to HEADA. LANG 1 uses
                    ' the English headers HEADE1, falling back to HEADE. Any other LANG leaves the
                    ' headers blank.
                    If LANG = 0 Then
                        If Trim(DT.Rows(ArrayCount).Item("HEADA1").ToString) <> "" Then
                            .Columns(ArrayCount).HeaderText = Trim(DT.Rows(ArrayCount).Item("HEADA1").ToString)
                        Else
                            .Columns(ArrayCount).HeaderText = Trim(DT.Rows(ArrayCount).Item("HEADA").ToString)
                        End If
                    ElseIf LANG = 1 Then
                        If Trim(DT.Rows(ArrayCount).Item("HEADE1").ToString) <> "" Then
                            .Columns(ArrayCount).HeaderText = Trim(DT.Rows(ArrayCount).Item("HEADE1").ToString)
                        Else
                            .Columns(ArrayCount).HeaderText = Trim(DT.Rows(ArrayCount).Item("HEADE").ToString)
                        End If
                    End If

                    If Trim(DT.Rows(ArrayCount).Item("Width").ToString) <> "" Then .Columns(ArrayCount).Width = DT.Rows(ArrayCount).Item("Width")
                    ' SDIS is converted to Boolean, so it must hold a value that reads as True or
                    ' False.
                    If Trim(DT.Rows(ArrayCount).Item("SDIS").ToString) <> "" Then .Columns(ArrayCount).Visible = DT.Rows(ArrayCount).Item("SDIS")
                    If Trim(DT.Rows(ArrayCount).Item("ObjNotes").ToString) <> "" Then .Columns(ArrayCount).ToolTipText = "معلومات توضيحيه" & vbNewLine & DT.Rows(ArrayCount).Item("ObjNotes")
                    .Columns(ArrayCount).SortMode = DataGridViewColumnSortMode.NotSortable
                    MDIParent1.TPrg1.Value += 1
                Next

                MDIParent1.TPrg1.Value = 0
                For ArrayCount = 0 To DT.Rows.Count - 1
                    ' Display order is applied in a second pass, after every column has its
                    ' header, width and visibility.
                    If Trim(DT.Rows(ArrayCount).Item("DisIndex").ToString) <> "" Then .Columns(ArrayCount).DisplayIndex = DT.Rows(ArrayCount).Item("DisIndex")
                    MDIParent1.TPrg1.Value += 1
                Next
            End With
        End If
        ' Clearing DT empties the design rows, which the data and totals passes below still need.
        ' The query is therefore run again here to refill DT.
        DT.Clear()
        DA.Dispose()


        DA = New OleDb.OleDbDataAdapter("SELECT * FROM " & Destbl & " Where Task  = '102' order by IndxNO asc ", CN)
        DT = New DataTable("CustTbl")
        DA.Fill(DT)
        If DT.Rows.Count > 0 Then
            With MDIParent1
                .TPrg1.Maximum = DT.Rows.Count
                .TPrg1.Value = 0
            End With
            For ArrayCount = 0 To DT.Rows.Count - 1
                If Trim(DT.Rows(ArrayCount).Item("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(ArrayCount).DisplayIndex = DT.Rows(ArrayCount).Item("DisIndex")
                End If
                MDIParent1.TPrg1.Value += 1
            Next
        End If

        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Data Transfer .."
        With MDIParent1
            ' The progress bar now counts data rows instead of design rows.
            .TPrg1.Maximum = DT1.Rows.Count
            .TPrg1.Value = 0
            .StatusStrip.Refresh()
        End With

        With Form8.DGV1
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .RowHeadersVisible = False
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        End With
        DisableDoubleBuffered(Form8.DGV1)

        If DT1.Rows.Count > 0 Then
            ' One row more than the data holds; the extra last row receives the totals.
            Form8.DGV1.RowCount = DT1.Rows.Count + 1

            For ArrayCount = 0 To DT1.Rows.Count - 1
                For ArrayCount2 = 0 To DT.Rows.Count - 1
                    ' Design rows with a blank FIELD fill no cell and also skip the row colour
                    ' step. Blank source values, including nulls, leave the cell empty, so they
                    ' never reach the formatting calls.
                    If Trim(DT.Rows(ArrayCount2).Item("FIELD").ToString) <> "" Then
                        If Trim(DT.Rows(ArrayCount2).Item("FTYPE").ToString) <> "" Then
                            If DT.Rows(ArrayCount2).Item("FTYPE").ToString = "C" Then
                                If Trim(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(ArrayCount).Cells(DT.Rows(ArrayCount2).Item("IndxNO")).Value = DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString).ToString
                                End If
                            ElseIf DT.Rows(ArrayCount2).Item("FTYPE").ToString = "N" Then
                                If Trim(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString).ToString) <> "" Then
                                    ' FormatNumber uses the design row's DEC. With DEC 2, 1234.5
                                    ' becomes a string such as "1,234.50", depending on regional
                                    ' settings.
                                    Form8.DGV1.Rows(ArrayCount).Cells(DT.Rows(ArrayCount2).Item("IndxNO")).Value = Space(0) & FormatNumber(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString), DT.Rows(ArrayCount2).Item("DEC"))
                                End If
                            ElseIf DT.Rows(ArrayCount2).Item("FTYPE").ToString = "D" Then
                                If Trim(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString).ToString) <> "" Then
                                    ' The value 2 selects the short date format.
                                    Form8.DGV1.Rows(ArrayCount).Cells(DT.Rows(ArrayCount2).Item("IndxNO")).Value = FormatDateTime(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString), 2)
                                End If
                            ElseIf DT.Rows(ArrayCount2).Item("FTYPE").ToString = "Y" Then
                                If Trim(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString).ToString) <> "" Then
                                    ' Val reads only the leading number, so "12abc" gives 12 and
                                    ' text with no digits gives 0.
                                    Form8.DGV1.Rows(ArrayCount).Cells(DT.Rows(ArrayCount2).Item("IndxNO")).Value = Val(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD")))
                                End If
                            ElseIf DT.Rows(ArrayCount2).Item("FTYPE").ToString = "B" Then
                                If Trim(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(ArrayCount).Cells(DT.Rows(ArrayCount2).Item("IndxNO")).Value = FUN_BALNCE(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString))
                                End If
                            ElseIf DT.Rows(ArrayCount2).Item("FTYPE").ToString = "Z" Then
                                If Trim(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(ArrayCount).Cells(DT.Rows(ArrayCount2).Item("IndxNO")).Value = aCC_GorIType(Val(DT1.Rows(ArrayCount).Item(DT.Rows(ArrayCount2).Item("FIELD"))))
                                End If
                            End If
                        End If

                        ' The data table must have a RowBColor column. A nonblank value is
                        ' converted to an integer ARGB colour for the whole row.
                        If Trim(DT1.Rows(ArrayCount).Item("RowBColor").ToString) <> "" Then
                            Form8.DGV1.Rows(ArrayCount).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(Trim(DT1.Rows(ArrayCount).Item("RowBColor")))
                        End If
                    End If
                Next

                MDIParent1.TPrg1.Value += 1
            Next
        End If
        Form8.DGV1.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing

        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Calculating totals .." : MDIParent1.StatusStrip.Refresh()
        MDIParent1.TPrg1.Value = 0
        MDIParent1.TPrg1.Maximum = DT.Rows.Count
        Dim TotalsFld As String
        TotalsFld = ""
        ' Each design row whose TOT is -1 adds a sum to one aggregate query. For example, FIELD
        ' DEBIT gives "IsNull(sum(DEBIT),0) as DEBIT7", and the "7" suffix keeps the alias apart
        ' from the column name. IsNull turns an empty sum into 0.
        For ArrayCount = 0 To DT.Rows.Count - 1
            If Trim(DT.Rows(ArrayCount).Item("TOT").ToString) <> "" Then
                If Val(DT.Rows(ArrayCount).Item("TOT")) = -1 Then
                    If TotalsFld <> "" Then
                        TotalsFld = TotalsFld & ", IsNull(sum(" & DT.Rows(ArrayCount).Item("FIELD").ToString & "),0) as " & DT.Rows(ArrayCount).Item("FIELD").ToString & "7"
                    Else
                        TotalsFld = " IsNull(sum(" & DT.Rows(ArrayCount).Item("FIELD").ToString & "),0) as " & DT.Rows(ArrayCount).Item("FIELD").ToString & "7"
                    End If
                End If
            End If
            MDIParent1.TPrg1.Value += 1
        Next

        ' The data rows are already copied into the grid, so DT1 can be cleared before it is
        ' reused for the totals.
        DT1.Clear()
        DA1.Dispose()

        If Trim(TotalsFld) <> "" Then
            If Root = 0 Then
                DA1 = New OleDb.OleDbDataAdapter("SELECT " & TotalsFld & " FROM " & Datatbl & " Where Dlevel = 1  ", CN1)
            ElseIf Root = 1 Then
                DA1 = New OleDb.OleDbDataAdapter("SELECT " & TotalsFld & " FROM " & Datatbl & " Where Dcode2 = ?  ", CN1)
                DA1.SelectCommand.Parameters.AddWithValue("@Dcode2", Trim(PARENT_ACC_NO))
            ElseIf Root = 2 Then
                ' The order clause is left off because the aggregate returns a single row.
                DA1 = New OleDb.OleDbDataAdapter("SELECT " & TotalsFld & " FROM " & Datatbl & " " & TWhere.Trim & " ", CN1)
            End If

            DT1 = New DataTable("CustTbl")
            DA1.Fill(DT1)

            If DT1.Rows.Count > 0 Then
                For ArrayCount2 = 0 To DT.Rows.Count - 1
                    If Val(DT.Rows(ArrayCount2).Item("TOT")) = -1 Then
                        ' Sums land in the extra last row, in the cell named by IndxNO, and are
                        ' formatted with DEC.
                        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(DT.Rows(ArrayCount2).Item("IndxNO")).Value = FormatNumber(DT1.Rows(0).Item(DT.Rows(ArrayCount2).Item("FIELD").ToString & "7"), DT.Rows(ArrayCount2).Item("DEC"))
                    End If
                Next

            End If

            ' The marker and the label overwrite cells 0 and 1, so any sum placed in those columns
            ' is replaced. Without a TOT column this step is skipped and the last row stays blank.
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Value() = "***"
            If LANG = 0 Then
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value() = "الاجمــألي"
            Else
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value() = "Total"
            End If
        End If

        DA.Dispose()
        DT.Clear()

        CN1.Close()
        CN.Close()

        ' Only report numbers 5 and 4 set the label and the caption. Any other number keeps the
        ' texts Form8 already has.
        If REPORT_NO = 5 Then
            If LANG = 0 Then
                Form8.Lbl1.Text = "تقرير  : ميزان المراجعة الشامل "
            Else
                Form8.Lbl1.Text = "Report: Comprehensive Review Balance"
            End If
            If LANG = 0 Then
                Form8.Text = "تقرير  : ميزان المراجعة الشامل "
            Else
                Form8.Text = "Report: Comprehensive Review Balance"
            End If


        ElseIf REPORT_NO = 4 Then
            If LANG = 0 Then
                Form8.Lbl1.Text = "تقرير  : ميزان المراجعة التفصيلي "
            Else
                Form8.Lbl1.Text = "Report: Detailed Review Balance"
            End If

            If LANG = 0 Then
                Form8.Text = "تقرير  : ميزان المراجعة التفصلي "
            Else
                Form8.Text = "Report: Detailed Trial Balance"
            End If
        End If

        Form8.WindowState = FormWindowState.Normal
        Form8.Refresh()
        For Each ctl As Control In Form8.Controls
            ctl.Refresh()
        Next
        ' MdiParent is set before Show, so Form8 opens inside MDIParent1. The status text and
        ' progress bar are hidden once the report is built.
        Form8.MdiParent = MDIParent1
        With MDIParent1
            .StatusStrip.Items("TlSp9").Text = "End .. Report Ends .."
            .StatusStrip.Items("TlSp9").Visible = False
            .TPrg1.Visible = False
        End With
        Form8.Show()

    End Sub

End Module
