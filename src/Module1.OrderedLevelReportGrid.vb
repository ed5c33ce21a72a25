' Builds an on-screen report grid on Form8 from two tables: a design table whose rows describe
' each column (header, width, visibility, display position, source field, type code, decimals,
' total flag) and a data table whose rows fill the grid. RepGridBuilt03 reads the data first and
' stops early when it is empty, then creates one grid column per design row, copies every data row
' through the type formatting, and writes column totals from a SUM query into an extra last row.
' The status strip label and progress bar on MDIParent1 report each stage, and the finished form
' opens inside MDIParent1.
Imports System
Imports System.Data
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Zen.Barcode


Partial Module Module1

    'SPECIAL VARIABLES
    'REPORTS DATABASE CONNECTION STRING + PROVIDER

    '*########################################################################################
    Public Sub RepGridBuilt03(ByVal DesDbName As String, ByVal Destbl As String, ByVal RDsnFileNo As String, ByVal DataDbName As String, ByVal Datatbl As String, ByVal MLevel As Integer, ByVal T3DataOrdr As String)
        ' SET FROM GO LABLE FOR REPORT
        Form8.DGV1.Columns.Clear()
        Form8.DGV1.RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, System.Drawing.FontStyle.Bold)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromKnownColor(KnownColor.LightSkyBlue)
        Form8.TxtDesFile.Text = DesDbName & RDsnFileNo
        Form8.TxtDesTbl.Text = Destbl
        Form8.TXTHLEVEL.Text = 0
        '################################################################################
        Dim desconn As New OleDbConnection
        Dim dataconn As New OleDbConnection
        Dim Descmd As New OleDbDataAdapter
        Dim datacmd As New OleDbDataAdapter
        Dim DesignTbl As New DataTable
        Dim DataACCtbl As New DataTable
        desconn = New OleDbConnection(SqlProviderStr)
        dataconn = New OleDbConnection(SqlProviderStr)
        ' T3DataOrdr is appended straight after the table name, so it must carry its own leading
        ' space and clause, for example " order by AccNo".
        datacmd = New OleDbDataAdapter("SELECT * FROM " & Datatbl & T3DataOrdr & " ", dataconn)
        DataACCtbl = New DataTable("DCustTbl")
        datacmd.Fill(DataACCtbl)
        If DataACCtbl.Rows.Count > 0 Then
            ' One grid row per data row plus one spare row at the end for totals; with 10 data
            ' rows RowCount is 11 and row index 10 receives the totals.
            Form8.DGV1.RowCount = DataACCtbl.Rows.Count + 1
        Else
            ' On an empty data set the user is alerted and the routine leaves before any column is
            ' built, so the grid stays cleared.
            MsgBox("لا توجد بيانات" + vbNewLine + "There is no data", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "رسالة تنبيه  .. Alert Message")
            desconn.Close()
            DataACCtbl.Clear()
            datacmd.Dispose()
            dataconn.Close()
            Exit Sub
        End If
        '######################################################################################

        MDIParent1.StatusStrip.Items("TlSp9").Visible = True
        MDIParent1.StatusStrip.Items("TlSp9").Text = ""
        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Transfer data to the table .."
        MDIParent1.StatusStrip.Refresh()
        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. table Design .."
        ' Design rows are read in IndxNO order, so the grid column at position i comes from the
        ' i-th design row.
        Descmd = New OleDbDataAdapter("SELECT * FROM " & Destbl & " order by IndxNO asc ", desconn)
        DesignTbl = New DataTable("CustTbl")
        Descmd.Fill(DesignTbl)
        MDIParent1.StatusStrip.Items("TPrg1").Visible = True
        MDIParent1.TPrg1.Minimum = 0
        MDIParent1.TPrg1.Maximum = DesignTbl.Rows.Count
        MDIParent1.TPrg1.Value = 0
        MDIParent1.StatusStrip.Refresh()
        ' CREATE FIELDS IN GRID
        If DesignTbl.Rows.Count > 0 Then
            ' ColumnCount creates all columns at once; the loop below then styles column i1 from
            ' design row i1.
            Form8.DGV1.ColumnCount = DesignTbl.Rows.Count
            ' LANG 0 takes the header from HEADA and LANG 1 from HEADE; a blank header value
            ' leaves the column's default name in place.
            LANG = Abs(TestLANG)
            For i1 = 0 To DesignTbl.Rows.Count - 1
                If LANG = 0 Then
                    If Trim(DesignTbl.Rows(i1).Item("HEADA").ToString) <> "" Then Form8.DGV1.Columns(i1).Name = Trim(DesignTbl.Rows(i1).Item("HEADA").ToString)
                ElseIf LANG = 1 Then
                    If Trim(DesignTbl.Rows(i1).Item("HEADE").ToString) <> "" Then Form8.DGV1.Columns(i1).Name = Trim(DesignTbl.Rows(i1).Item("HEADE").ToString)
                End If
                If Trim(DesignTbl.Rows(i1).Item("Width").ToString) <> "" Then Form8.DGV1.Columns(i1).Width = DesignTbl.Rows(i1).Item("Width")
                ' SDIS is converted to a Boolean, so a design row can hide its column while its
                ' cells are still filled.
                If Trim(DesignTbl.Rows(i1).Item("SDIS").ToString) <> "" Then Form8.DGV1.Columns(i1).Visible = DesignTbl.Rows(i1).Item("SDIS")
                Form8.DGV1.Columns(i1).SortMode = DataGridViewColumnSortMode.NotSortable
                MDIParent1.TPrg1.Value += 1
            Next

            MDIParent1.TPrg1.Value = 0
            '#----------------------------
            ' REPORT ORDER FROM HERE
            '#----------------------------
            For I = 0 To DesignTbl.Rows.Count - 1
                ' DisplayIndex changes only the on-screen order; cells are still addressed by
                ' their creation index.
                If Trim(DesignTbl.Rows(I).Item("DisIndex").ToString) <> "" Then Form8.DGV1.Columns(I).DisplayIndex = DesignTbl.Rows(I).Item("DisIndex")
                MDIParent1.TPrg1.Value += 1
            Next
        End If
        DesignTbl.Clear()
        Descmd.Dispose()
        ' The design is read again and the display positions reapplied, since assigning one
        ' column's DisplayIndex shifts the others already placed.
        Descmd = New OleDbDataAdapter("SELECT * FROM " & Destbl & " order by IndxNO asc ", desconn)
        DesignTbl = New DataTable("CustTbl")
        Descmd.Fill(DesignTbl)
        If DesignTbl.Rows.Count > 0 Then
            MDIParent1.TPrg1.Maximum = DesignTbl.Rows.Count
            MDIParent1.TPrg1.Value = 0
            For I = 0 To DesignTbl.Rows.Count - 1
                If Trim(DesignTbl.Rows(I).Item("DisIndex").ToString) <> "" Then Form8.DGV1.Columns(I).DisplayIndex = DesignTbl.Rows(I).Item("DisIndex")
                MDIParent1.TPrg1.Value += 1
            Next
        End If

        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Data Transfer .."
        MDIParent1.TPrg1.Maximum = DataACCtbl.Rows.Count
        MDIParent1.TPrg1.Value = 0
        MDIParent1.StatusStrip.Refresh()
        If DataACCtbl.Rows.Count > 0 Then
            For i1 = 0 To DataACCtbl.Rows.Count - 1
                For I = 0 To DesignTbl.Rows.Count - 1
                    ' Design rows without a FIELD or FTYPE get no data; type codes other than C,
                    ' N, P, D, Y and B also leave their cells empty.
                    If Trim(DesignTbl.Rows(I).Item("FIELD").ToString) <> "" Then
                        If Trim(DesignTbl.Rows(I).Item("FTYPE").ToString) <> "" Then
                            If DesignTbl.Rows(I).Item("FTYPE").ToString = "C" Then
                                If Trim(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString).ToString) <> "" Then
                                    ' IndxNO is used as the column index here, so values land in
                                    ' the column built from the same design row only while IndxNO
                                    ' runs 0, 1, 2, … in step with the row order.
                                    Form8.DGV1.Rows(i1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString).ToString
                                End If
                            ElseIf DesignTbl.Rows(I).Item("FTYPE").ToString = "N" Then
                                If Trim(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString).ToString) <> "" Then
                                    ' N formats with DEC decimals in the current culture, for
                                    ' example -1234.5 with DEC 2 shows as -1,234.50; a blank
                                    ' source value shows 0 instead.
                                    Form8.DGV1.Rows(i1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = Space(0) & FormatNumber(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString), DesignTbl.Rows(I).Item("DEC"))
                                Else
                                    Form8.DGV1.Rows(i1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = 0
                                End If
                            ElseIf DesignTbl.Rows(I).Item("FTYPE").ToString = "P" Then
                                If Trim(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString).ToString) <> "" Then
                                    ' P shows the magnitude only: -1234.5 with DEC 2 becomes
                                    ' 1,234.50, and a blank value leaves the cell empty.
                                    Form8.DGV1.Rows(i1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = Space(0) & FormatNumber(Abs(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD"))), DesignTbl.Rows(I).Item("DEC"))
                                End If
                            ElseIf DesignTbl.Rows(I).Item("FTYPE").ToString = "D" Then
                                If Trim(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString).ToString) <> "" Then
                                    ' D keeps only the short date part of the value.
                                    Form8.DGV1.Rows(i1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = FormatDateTime(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString), DateFormat.ShortDate)
                                End If
                            ElseIf DesignTbl.Rows(I).Item("FTYPE").ToString = "Y" Then
                                If Trim(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString).ToString) <> "" Then
                                    ' Y copies the raw value with no formatting.
                                    Form8.DGV1.Rows(i1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString)
                                End If
                            ElseIf DesignTbl.Rows(I).Item("FTYPE").ToString = "B" Then
                                ' FOR BALANCE COLUMNS
                                If Trim(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString).ToString) <> "" Then
                                    ' B hands the raw value to FUN_BALNCE and shows whatever it
                                    ' returns.
                                    Form8.DGV1.Rows(i1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = FUN_BALNCE(DataACCtbl.Rows(i1).Item(DesignTbl.Rows(I).Item("FIELD").ToString))
                                End If
                            End If
                        End If
                    End If
                Next
                MDIParent1.TPrg1.Value += 1
            Next
        End If
        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Calculating totals .."
        MDIParent1.StatusStrip.Refresh()
        MDIParent1.TPrg1.Value = 0
        MDIParent1.TPrg1.Maximum = DesignTbl.Rows.Count
        ' qtury collects one SUM expression per design row whose TOT is 1; the first entry has no
        ' leading comma.
        Dim qtury As String = ""
        For I = 0 To DesignTbl.Rows.Count - 1
            If Trim(DesignTbl.Rows(I).Item("TOT").ToString) <> "" Then
                If Val(DesignTbl.Rows(I).Item("TOT")) = 1 Then
                    If qtury <> "" Then
                        ' Each sum is aliased as its field name plus "7", for example fields Debit
                        ' and Credit give " sum(Debit) as Debit7,sum(Credit) as Credit7", and the
                        ' lookups below read back the same aliases.
                        qtury += ",sum(" & DesignTbl.Rows(I).Item("FIELD").ToString & ") as " & DesignTbl.Rows(I).Item("FIELD").ToString & "7"
                    Else
                        qtury = " sum(" & DesignTbl.Rows(I).Item("FIELD").ToString & ") as " & DesignTbl.Rows(I).Item("FIELD").ToString & "7"
                    End If
                End If
            End If
            MDIParent1.TPrg1.Value += 1
        Next
        DataACCtbl.Clear()
        datacmd.Dispose()
        ' The totals query names only the table, without T3DataOrdr.
        datacmd = New OleDbDataAdapter("SELECT " & qtury & " FROM " & Datatbl & "  ", dataconn)
        DataACCtbl = New DataTable("CustTbl")
        ' When no design row asks for a total, qtury is empty and the query is never run, so the
        ' table keeps zero rows and the totals loop is skipped.
        If qtury <> "" Then datacmd.Fill(DataACCtbl)
        If DataACCtbl.Rows.Count > 0 Then
            For I = 0 To DesignTbl.Rows.Count - 1
                If Val(DesignTbl.Rows(I).Item("TOT").ToString) = 1 Then
                    ' Balance totals are formatted to DEC decimals first and then passed through
                    ' FUN_BALNCE, matching how B cells are shown in the data rows.
                    If DesignTbl.Rows(I).Item("Ftype") = "B" Then
                        ' FOR BALANCE COLUMNS
                        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = FUN_BALNCE(FormatNumber(DataACCtbl.Rows(0).Item(DesignTbl.Rows(I).Item("FIELD").ToString & "7"), DesignTbl.Rows(I).Item("DEC")))
                    Else
                        ' All totals go to the last grid row, the spare row added when RowCount
                        ' was set.
                        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells.Item(DesignTbl.Rows(I).Item("IndxNO")).Value = FormatNumber(DataACCtbl.Rows(0).Item(DesignTbl.Rows(I).Item("FIELD").ToString & "7"), DesignTbl.Rows(I).Item("DEC"))
                    End If

                End If
            Next
        End If
        ' The first two columns of the last row are always overwritten with the totals label, so
        ' the design must define at least two columns and should keep them free of totals.
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Value = "***"
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "الاجمــألي"
        Descmd.Dispose()
        DesignTbl.Clear()
        dataconn.Close()
        desconn.Close()
        ' Only report numbers 5 and 1 set a title; any other number leaves the label and window
        ' caption as they were.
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
        ElseIf REPORT_NO = 1 Then
            If LANG = 0 Then
                Form8.Lbl1.Text = "تقرير  : ميزان المراجعة التفصيلي "
            Else
                Form8.Lbl1.Text = "Report: Detailed Review Balance"
            End If
            If LANG = 0 Then
                Form8.Text = "تقرير  : ميزان المراجعة التفصلي "
            Else
                Form8.Text = "Report: Detailed Review Balance"
            End If
        End If
        ' Each control is redrawn so the new grid and titles appear before the form is shown.
        For Each ct As Control In Form8.Controls
            ct.Refresh()
        Next
        ' MdiParent is set before Show so the report opens as a child window of MDIParent1.
        Form8.MdiParent = MDIParent1
        MDIParent1.StatusStrip.Items("TlSp9").Text = "End .. Report Ends .."
        ' The status label and progress bar are hidden again once the report is ready.
        MDIParent1.StatusStrip.Items("TlSp9").Visible = False
        MDIParent1.TPrg1.Visible = False
        Form8.Show()
        Form8.WindowState = FormWindowState.Normal
    End Sub

End Module
