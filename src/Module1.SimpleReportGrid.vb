' Fills a report grid on Form8 from two tables: a layout table that defines one grid column per
' row, and a data table whose rows become grid rows. The layout is read first to build the
' columns. Its FIELD, FTYPE and IndxNO values then steer how each data value is formatted and
' which cell it goes in. Layout rows with TOT = 1 drive a SUM query that appends a totals row.
' Form8 is then captioned by REPORT_NO and shown inside MDIParent1 while FORMZ is hidden.
Imports System.Data.OleDb
Partial Module Module1


    ''' <summary>
    ''' Destbl is the layout table and Datatbl is the data table. DesDbName and Destbl only feed the
    ''' text boxes after RDsnFileNo is appended; the queries use Destbl and Datatbl as passed.
    ''' </summary>
    Public Sub RepGridBuilt02(ByVal DesDbName As String, ByVal Destbl As String, ByVal RDsnFileNo As String, ByVal DataDbName As String, ByVal Datatbl As String)
        Dim I As Integer = Nothing
        Dim J As Integer = Nothing

        Form8.DGV1.Columns.Clear()
        Form8.DGV1.RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromKnownColor(KnownColor.LightSkyBlue)
        Form8.TxtDesFile.Text = DesDbName & RDsnFileNo
        Form8.TxtDesTbl.Text = Destbl & RDsnFileNo
        Dim TblSql As New OleDbConnection
        Dim DTblSql As New OleDbConnection
        Dim TblAdp, DtblAdp As New OleDbDataAdapter
        Dim TblDT, DtblDT As New DataTable
        TblSql = New OleDbConnection(SqlProviderStr)
        DTblSql = New OleDbConnection(SqlProviderStr)
        ' Data rows are read in ID order, so grid row Z matches the Z-th data row. Fill opens and
        ' closes the connection itself.
        DtblAdp = New OleDbDataAdapter(("SELECT * FROM " & Datatbl & " order by ID asc "), DTblSql)
        DtblDT = New DataTable("DCustTbl")
        DtblAdp.Fill(DtblDT)

        TblAdp = New OleDbDataAdapter(("SELECT * FROM " & Destbl & " order by IndxNO asc "), TblSql)
        TblDT = New DataTable("CustTbl")
        TblAdp.Fill(TblDT)

        ' With an empty layout table no columns are created, and the cell writes below would have
        ' nowhere to go.
        If TblDT.Rows.Count > 0 Then
            Form8.DGV1.ColumnCount = TblDT.Rows.Count
            For I = 0 To TblDT.Rows.Count - 1
                ' HEADA1 is preferred as the header, and HEADA is the fallback when HEADA1 is
                ' blank.
                If Trim(TblDT.Rows(I)("HEADA1").ToString) <> "" Then
                    Form8.DGV1.Columns(I).HeaderText = Trim(TblDT.Rows(I)("HEADA1").ToString)
                Else
                    Form8.DGV1.Columns(I).HeaderText = Trim(TblDT.Rows(I)("HEADA").ToString)
                End If
                If Trim(TblDT.Rows(I)("Width").ToString) <> "" Then
                    Form8.DGV1.Columns(I).Width = TblDT.Rows(I)("Width")
                End If
                ' A non-blank SDIS is converted to Boolean for Visible. Blank Width or SDIS keeps
                ' the grid defaults.
                If (Trim(TblDT.Rows(I)("SDIS").ToString) <> "") Then
                    Form8.DGV1.Columns(I).Visible = TblDT.Rows(I)("SDIS")
                End If
            Next
            ' Display order is applied only after every column exists, because DisplayIndex refers
            ' to the other columns.
            For J = 0 To TblDT.Rows.Count - 1
                If Trim(TblDT.Rows(J)("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(J).DisplayIndex = TblDT.Rows(J)("DisIndex")
                End If
            Next J
        End If
        TblDT.Clear()
        TblAdp.Dispose()
        ' The layout is reloaded and the display-order pass is repeated. This fresh TblDT is the
        ' one the fill, totals and query-building loops read.
        TblAdp = New OleDbDataAdapter(("SELECT * FROM " & Destbl & " order by IndxNO asc "), TblSql)
        TblDT = New DataTable("CustTbl")
        TblAdp.Fill(TblDT)
        If TblDT.Rows.Count > 0 Then
            For J = 0 To TblDT.Rows.Count - 1
                If Trim(TblDT.Rows(J)("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(J).DisplayIndex = TblDT.Rows(J)("DisIndex")
                End If
            Next J
        End If
        ' With no data rows the grid stays empty, but a totals row can still be added below.
        If DtblDT.Rows.Count > 0 Then
            Form8.DGV1.RowCount = DtblDT.Rows.Count
            '***********************
            MDIParent1.TPrg1.Visible = True
            ' Maximum equals the data row count and the value rises once per row, so the bar ends
            ' at Maximum.
            MDIParent1.TPrg1.Minimum = 0
            MDIParent1.TPrg1.Maximum = DtblDT.Rows.Count
            MDIParent1.TPrg1.Value = 0
            '***************************
            For Z = 0 To DtblDT.Rows.Count - 1
                ' Cells are addressed by the layout row's IndxNO value, not by K, so IndxNO must
                ' lie within 0 to ColumnCount - 1. Rows with a blank FIELD or FTYPE, or an
                ' unlisted FTYPE, leave their cell empty.
                For K = 0 To TblDT.Rows.Count - 1
                    If Trim(TblDT.Rows(K)("FIELD").ToString) <> "" Then
                        If (Trim(TblDT.Rows(K)("FTYPE").ToString) <> "") Then
                            If TblDT.Rows(K)("FTYPE").ToString = "C" Then
                                ' Blank source values are skipped for every type, so those cells
                                ' stay empty rather than showing zero or a date.
                                If Trim(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()).ToString) <> "" Then
                                    Form8.DGV1.Rows(Z).Cells(TblDT.Rows(K)("IndxNO")).Value = DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()).ToString
                                End If
                            ElseIf TblDT.Rows(K)("FTYPE").ToString = "N" Then
                                If Trim(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()).ToString) <> "" Then
                                    ' FormatNumber rounds to the layout's DEC digits. For example,
                                    ' 1234.5 with DEC = 2 gives "1,234.50" under common regional
                                    ' settings.
                                    Form8.DGV1.Rows(Z).Cells(TblDT.Rows(K)("IndxNO")).Value = Space(0) & FormatNumber(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()), TblDT.Rows(K)("DEC"))
                                End If
                            ElseIf TblDT.Rows(K)("FTYPE").ToString = "D" Then
                                If Trim(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()).ToString) <> "" Then
                                    ' Type D shows the value as a short date in the current
                                    ' culture's format.
                                    Form8.DGV1.Rows(Z).Cells(TblDT.Rows(K)("IndxNO")).Value = FormatDateTime(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()), DateFormat.ShortDate)
                                End If

                            ElseIf TblDT.Rows(K)("FTYPE").ToString = "Y" Then
                                If Trim(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()).ToString) <> "" Then
                                    Form8.DGV1.Rows(Z).Cells(TblDT.Rows(K)("IndxNO")).Value = Val(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD")))
                                End If
                            ElseIf TblDT.Rows(K)("FTYPE").ToString = "B" Then
                                If Trim(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()).ToString) <> "" Then
                                    Form8.DGV1.Rows(Z).Cells(TblDT.Rows(K)("IndxNO")).Value = FUN_BALNCE(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()))
                                End If
                            ElseIf TblDT.Rows(K)("FTYPE").ToString = "Z" Then
                                If Trim(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD").ToString()).ToString) <> "" Then
                                    Form8.DGV1.Rows(Z).Cells(TblDT.Rows(K)("IndxNO")).Value = aCC_GorIType(Val(DtblDT.Rows(Z)(TblDT.Rows(K)("FIELD"))))
                                End If

                            End If
                        End If
                    End If
                Next K
                ' The progress bar moves once per data row, after all its columns are filled.
                MDIParent1.TPrg1.Value += 1

            Next Z
        End If
        Dim SqlFldStr As String = ""
        ' Builds the SELECT list for totals. Only TOT values equal to 1 count. For FIELD values
        ' Amount then Qty, the list becomes " sum(Amount) as Amount7,sum(Qty) as Qty7".
        For J = 0 To TblDT.Rows.Count - 1
            If Trim(TblDT.Rows(J)("TOT").ToString) <> "" Then

                If Val(TblDT.Rows(J)("TOT")) = 1 Then
                    If SqlFldStr <> "" Then
                        SqlFldStr = SqlFldStr & ",sum(" & TblDT.Rows(J)("FIELD").ToString() & ") as " & TblDT.Rows(J)("FIELD").ToString() & "7"
                    Else
                        SqlFldStr = " sum(" & TblDT.Rows(J)("FIELD").ToString() & ") as " & TblDT.Rows(J)("FIELD").ToString() & "7"
                    End If

                End If
            End If
        Next J

        DtblDT.Clear()
        DtblAdp.Dispose()
        If Trim(SqlFldStr) <> "" Then
            DtblAdp = New OleDbDataAdapter(("SELECT " & SqlFldStr & " FROM " & Datatbl & " "), DTblSql)
            DtblDT = New DataTable("CustTbl")
            DtblAdp.Fill(DtblDT)
            ' The totals row is added after the data rows, so RowCount - 1 points at it.
            Form8.DGV1.RowCount += 1
            If DtblDT.Rows.Count > 0 Then
                For K = 0 To TblDT.Rows.Count - 1
                    If Val(TblDT.Rows(K)("TOT").ToString) = 1 Then
                        ' Totals are formatted with the same DEC digits as the column's data
                        ' cells.
                        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(TblDT.Rows(K)("IndxNO")).Value = FormatNumber(DtblDT.Rows(0)(TblDT.Rows(K)("FIELD").ToString() & "7"), TblDT.Rows(K)("DEC"))
                    End If
                Next K
            End If
            ' Cells 0 and 1 are written last, so they overwrite any totals that fall in the first
            ' two columns.
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Value = "***"
            If LANG = 0 Then
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "الاجمــألي"
            Else
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "Total"
            End If
        End If
        TblAdp.Dispose()
        TblDT.Clear()
        DTblSql.Close()
        TblSql.Close()

        ' Only REPORT_NO 121, 122 and 123 set a caption. For 123 the label follows LANG, while the
        ' window title is set to the same text in every case.
        If REPORT_NO = 123 Then
            If LANG = 0 Then
                Form8.Lbl1.Text = "تقرير  : بيانات السيارات "
            Else
                Form8.Lbl1.Text = "Report: Auto Data"
            End If
            Form8.Text = "تقرير  : بيانات السيارات "
        ElseIf REPORT_NO = 121 Then
            Form8.Lbl1.Text = "تقرير  : بيانات التفاويض "
            Form8.Text = "تقرير  : بيانات التفاويض "
        ElseIf REPORT_NO = 122 Then
            Form8.Lbl1.Text = "تقرير  : بيانات المخالفات "
            Form8.Text = "تقرير  : بيانات المخالفات "
        End If

        Form8.WindowState = FormWindowState.Normal
        Form8.Refresh()
        For Each C As Control In Form8.Controls
            C.Refresh()
        Next
        ' The form is attached to MDIParent1 before Show, so it opens as a child window.
        Form8.MdiParent = MDIParent1
        FORMZ.Hide()
        Form8.Show()
    End Sub



End Module
