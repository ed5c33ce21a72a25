Imports System.Math
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports ADODB 'Microsoft ActiveX Data Objects 2.1 .. #2.8 Library


Imports System.Drawing
Imports System.Drawing.Printing
Imports Zen.Barcode


Partial Module Module1

    ''' <summary>
    ''' Builds a report grid on Form8.DGV1 from a design table and a data table, then shows the form
    ''' inside MDIParent1. The design rows (Task '102', ordered by IndxNO) set the grid's columns,
    ''' one column per row, and say which data field fills each column and how it is formatted. The
    ''' data rows are picked by Root: top-level rows, the children of one parent account, or a
    ''' caller-supplied clause. An extra last row holds column sums for design rows flagged in TOT.
    ''' The status strip label TlSp9 and the progress bar TPrg1 report each phase as it runs.
    ''' </summary>
    Sub RepGridBuilt01(ByVal DesDbName As String, ByVal Destbl As String, ByVal RDsnFileNo As String, ByVal DataDbName As String, ByVal Datatbl As String, ByVal Root As Integer, ByVal PARENT_ACC_NO As String, ByVal TDataOrdr As String)
        Form8.DGV1.Columns.Clear()
        Form8.DGV1.RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromKnownColor(KnownColor.LightSkyBlue)
        Dim DLEVEL1 As Integer = 0
        Dim DLEVEL2 As Integer = 0
        ' The design table that is queried later is named DesDbName followed by RDsnFileNo, the
        ' same text shown in TxtDesFile. The Destbl argument only reaches TxtDesTbl.
        Form8.TxtDesFile.Text = DesDbName & RDsnFileNo
        Form8.TxtDesTbl.Text = Destbl & RDsnFileNo

        '****************
        Destbl = DesDbName & RDsnFileNo


        '****LOOK FOR LEVEL
        '#########################DES TBL###########################
        Dim ConDes As New OleDbConnection
        Dim COND As New OleDbConnection
        Dim DaDes As New OleDbDataAdapter
        Dim DaD As New OleDbDataAdapter
        Dim DsDes As New DataTable
        Dim DsD As New DataTable
        ConDes = New OleDbConnection(SqlProviderStr)
        COND = New OleDbConnection(SqlProviderStr)
        ' Reads the lowest and highest DLEVEL from the ascending list. Both stay 0 when the table
        ' is empty or its first DLEVEL is null.
        DaD = New OleDbDataAdapter("SELECT DLEVEL FROM " & Datatbl & " order by DLEVEL asc ", COND)
        DsD = New DataTable("DCustTbl")
        DaD.Fill(DsD)
        If DsD.Rows.Count > 0 Then
            If Not (DsD.Rows(0)("DLEVEL").GetType Is GetType(System.DBNull)) Then
                DLEVEL1 = DsD.Rows(0)("DLEVEL")
                DLEVEL2 = DsD.Rows(DsD.Rows.Count - 1)("DLEVEL")
            End If
        End If
        DsD.Clear()
        DaD.Dispose()
        '*********************

        COND = New OleDbConnection(SqlProviderStr)
        ' Root 0 takes level-1 rows, Root 1 takes rows whose Dcode2 equals the trimmed
        ' PARENT_ACC_NO, and Root 2 appends TDataOrdr as the rest of the statement. Rows 0 and 1
        ' are ordered by DNUM.
        If Root = 0 Then
            DaD = New OleDbDataAdapter("SELECT * FROM " & Datatbl & " WHERE DLEVEL = 1 order by DNUM ", COND)
        ElseIf Root = 1 Then
            DaD = New OleDbDataAdapter("SELECT * FROM " & Datatbl & " WHERE Dcode2 = ? order by DNUM ", COND)
            ' OleDb binds the ? placeholder by position, so the parameter name does not matter,
            ' only that it is added once.
            DaD.SelectCommand.Parameters.AddWithValue("@Dcode2", Trim(PARENT_ACC_NO))
        ElseIf Root = 2 Then
            DaD = New OleDbDataAdapter("SELECT * FROM " & Datatbl & " " & TDataOrdr, COND)
        End If

        DsD = New DataTable("DCustTbl")
        DaD.Fill(DsD)
        If DsD.Rows.Count > 0 Then

        Else
            ' With no data rows the method stops here. The columns were already cleared, so the
            ' grid stays empty and the form is not shown.
            MsgBox("لا توجد بيانات" & vbNewLine & _
                   "There is no data", MsgBoxStyle.Critical, "رسالة تنبيه  .. Alert Message")
            ConDes.Close()
            DsD.Clear()
            DaD.Dispose()
            COND.Close()
            Exit Sub

        End If


        MDIParent1.StatusStrip.Items("TlSp9").Visible = True
        MDIParent1.StatusStrip.Items("TlSp9").Text = ""
        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Transfer data to the table .."
        MDIParent1.StatusStrip.Refresh()

        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. table Design .."

        ' Each design row i becomes grid column i. This query must return rows in IndxNO order,
        ' because later cell writes address columns by IndxNO.
        DaDes = New OleDbDataAdapter("SELECT * FROM " & Destbl & " Where Task  = '102' order by IndxNO asc ", ConDes)
        DsDes = New DataTable("CustTbl")
        DaDes.Fill(DsDes)
        MDIParent1.StatusStrip.Items("TPrg1").Visible = True
        MDIParent1.TPrg1.Minimum = 0
        MDIParent1.TPrg1.Maximum = DsDes.Rows.Count
        MDIParent1.TPrg1.Value = 0
        MDIParent1.StatusStrip.Refresh()
        '*****Designe Table Name
        If DsDes.Rows.Count > 0 Then

            ' Setting ColumnCount creates all columns at once, so the loop below can index
            ' Columns(i) directly.
            Form8.DGV1.ColumnCount = DsDes.Rows.Count


            For i = 0 To DsDes.Rows.Count - 1
                '*****Designe Table Name
                If LANG = 0 Then  'ARABIC Title
                    ' LANG 0 uses the Arabic header and LANG 1 the English one. The "1" variant
                    ' wins when it is not blank, else the base header is used. Any other LANG
                    ' keeps the default header.
                    If Trim(DsDes.Rows(i)("HEADA1").ToString) <> "" Then
                        Form8.DGV1.Columns(i).HeaderText = Trim(DsDes.Rows(i)("HEADA1").ToString)
                    Else

                        Form8.DGV1.Columns(i).HeaderText = Trim(DsDes.Rows(i)("HEADA").ToString)
                    End If
                ElseIf LANG = 1 Then 'English Title
                    If Trim(DsDes.Rows(i)("HEADE1").ToString) <> "" Then

                        Form8.DGV1.Columns(i).HeaderText = Trim(DsDes.Rows(i)("HEADE1").ToString)
                    Else
                        Form8.DGV1.Columns(i).HeaderText = Trim(DsDes.Rows(i)("HEADE").ToString)
                    End If

                End If
                '***************************
                If Trim(DsDes.Rows(i)("Width").ToString) <> "" Then

                    Form8.DGV1.Columns(i).Width = (DsDes.Rows(i)("Width"))
                End If
                '*****Designe Hid  / Vis
                If Trim(DsDes.Rows(i)("SDIS").ToString) <> "" Then

                    ' SDIS must convert to a Boolean, so a stored -1 or True shows the column and
                    ' 0 or False hides it.
                    Form8.DGV1.Columns(i).Visible = (DsDes.Rows(i)("SDIS"))
                End If
                '*****Designe Help Notes
                If Trim(DsDes.Rows(i)("ObjNotes").ToString) <> "" Then
                    Form8.DGV1.Columns(i).ToolTipText = "معلومات توضيحيه" & vbNewLine & _
                    DsDes.Rows(i)("ObjNotes")
                End If

                ' With sorting disabled, rows stay in query order and the totals row stays last.
                Form8.DGV1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable

                MDIParent1.TPrg1.Value += 1

            Next


            ' Changing one column's DisplayIndex shifts its neighbours, so display order is set
            ' only after every column exists.
            MDIParent1.TPrg1.Value = 0

            For i = 0 To DsDes.Rows.Count - 1
                '*****Designe Table Name
                If Trim(DsDes.Rows(i)("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(i).DisplayIndex = (DsDes.Rows(i)("DisIndex"))
                End If
                MDIParent1.TPrg1.Value += 1
            Next

        End If

        DsDes.Clear()
        DaDes.Dispose()

        ' The design rows are loaded again and the display order is applied a second time. This
        ' copy of DsDes drives the cell fill and the totals below.
        DaDes = New OleDbDataAdapter("SELECT * FROM " & Destbl & " Where Task  = '102' order by IndxNO asc ", ConDes)
        DsDes = New DataTable("CustTbl")
        DaDes.Fill(DsDes)
        If DsDes.Rows.Count > 0 Then

            '*****Designe DisIndex
            MDIParent1.TPrg1.Maximum = DsDes.Rows.Count
            MDIParent1.TPrg1.Value = 0
            For i = 0 To DsDes.Rows.Count - 1
                '*****Designe Table Name
                If Trim(DsDes.Rows(i)("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(i).DisplayIndex = (DsDes.Rows(i)("DisIndex"))
                End If
                MDIParent1.TPrg1.Value += 1
            Next
        End If

        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Data Transfer .."
        MDIParent1.TPrg1.Maximum = DsD.Rows.Count
        MDIParent1.TPrg1.Value = 0

        MDIParent1.StatusStrip.Refresh()
        Form8.DGV1.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Form8.DGV1.RowHeadersVisible = False

        ' Autosizing is switched off during the fill so the grid does not re-measure after every
        ' cell write. Resizing is turned back on once the fill ends.
        Form8.DGV1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        Form8.DGV1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        DisableDoubleBuffered(Form8.DGV1)
        If DsD.Rows.Count > 0 Then

            ' One row more than the data gives the last row for totals. For example, 10 accounts
            ' give 11 rows, and row index 10 holds the sums.
            Form8.DGV1.RowCount = DsD.Rows.Count + 1

            For i = 0 To DsD.Rows.Count - 1
                For K = 0 To DsDes.Rows.Count - 1
                    ' Design rows with a blank FIELD or FTYPE write nothing. Blank data values are
                    ' also skipped, so their cells stay empty.
                    If Trim(DsDes.Rows(K)("FIELD").ToString) <> "" Then
                        If Trim(DsDes.Rows(K)("FTYPE").ToString) <> "" Then 'FOR TEXT BOX (Desing From Data)
                            If DsDes.Rows(K)("FTYPE").ToString = "C" Then
                                If Trim(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString).ToString) <> "" Then
                                    ' The target column is the design row's IndxNO, not K. IndxNO
                                    ' must therefore lie between 0 and the design row count minus
                                    ' 1, or the cell lookup fails.
                                    Form8.DGV1.Rows(i).Cells(DsDes.Rows(K)("IndxNO")).Value = DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString).ToString
                                End If
                            ElseIf DsDes.Rows(K)("FTYPE").ToString = "N" Then 'FOR TEXT BOX (Desing From Data)
                                If Trim(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString).ToString) <> "" Then
                                    ' "N" fields use FormatNumber with DEC decimals. For example,
                                    ' 1234.5 with DEC 2 becomes "1,234.50" under common en-US
                                    ' settings. Prefixing Space(0) makes the cell value a string.
                                    Form8.DGV1.Rows(i).Cells(DsDes.Rows(K)("IndxNO")).Value = Space(0) & FormatNumber(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString), CInt(DsDes.Rows(K)("DEC")))
                                End If
                            ElseIf DsDes.Rows(K)("FTYPE").ToString = "D" Then 'FOR TEXT BOX (Desing From Data)
                                If Trim(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString).ToString) <> "" Then
                                    ' "D" fields show as a short date in the system's regional
                                    ' format.
                                    Form8.DGV1.Rows(i).Cells(DsDes.Rows(K)("IndxNO")).Value = FormatDateTime(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString), DateFormat.ShortDate)
                                End If
                            ElseIf DsDes.Rows(K)("FTYPE").ToString = "Y" Then 'FOR COMBO BOX (Desing From Data)
                                If Trim(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString).ToString) <> "" Then
                                    ' "Y" stores the numeric Val of the field, so non-numeric text
                                    ' becomes 0.
                                    Form8.DGV1.Rows(i).Cells(DsDes.Rows(K)("IndxNO")).Value = Val(DsD.Rows(i)(DsDes.Rows(K)("FIELD")))

                                End If
                            ElseIf DsDes.Rows(K)("FTYPE").ToString = "B" Then 'FOR BALANCE TEXT BOX (Desing From Data)
                                If Trim(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString).ToString) <> "" Then
                                    ' "B" and "Z" pass the value through FUN_BALNCE and
                                    ' aCC_GorIType. "Z" first turns it into an Integer with Val
                                    ' and CInt.
                                    Form8.DGV1.Rows(i).Cells(DsDes.Rows(K)("IndxNO")).Value = FUN_BALNCE(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString))
                                End If
                            ElseIf DsDes.Rows(K)("FTYPE").ToString = "Z" Then 'FOR BALANCE TEXT BOX (Desing From Data)
                                If Trim(DsD.Rows(i)(DsDes.Rows(K)("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(i).Cells(DsDes.Rows(K)("IndxNO")).Value = aCC_GorIType(CInt(Val(DsD.Rows(i)(DsDes.Rows(K)("FIELD"))))) 'FOR BALANCE TEXT BOX (Desing From Data)
                                End If
                            End If
                        End If
                        ' This lookup throws if the data table has no RowBColor column, so every
                        ' data source must provide one. The color is set again for each design
                        ' column with a FIELD.
                        If Trim(DsD.Rows(i)("RowBColor").ToString) <> "" Then
                            ' The trimmed text converts to an ARGB integer. For example, -65536 is
                            ' 0xFFFF0000, which is opaque red.
                            Form8.DGV1.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(Trim(DsD.Rows(i)("RowBColor")))

                        End If
                    End If
                Next

                MDIParent1.TPrg1.Value += 1

            Next
        End If


        Form8.DGV1.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing

        MDIParent1.StatusStrip.Items("TlSp9").Text = "Start .. Calculating totals .."
        MDIParent1.StatusStrip.Refresh()
        MDIParent1.TPrg1.Value = 0

        MDIParent1.TPrg1.Maximum = DsDes.Rows.Count
        '-------------------------


        Dim TotalNo As String = ""
        For i = 0 To DsDes.Rows.Count - 1
            If Trim(DsDes.Rows(i)("TOT").ToString) <> "" Then
                If Val(DsDes.Rows(i)("TOT")) = -1 Then
                    If TotalNo <> "" Then
                        TotalNo = TotalNo & ", IsNull(sum(" & DsDes.Rows(i)("FIELD").ToString & "),0) as " & DsDes.Rows(i)("FIELD").ToString & "7"
                    Else
                        ' IsNull turns a sum over no rows or only nulls into 0. The data source
                        ' must accept the SQL Server IsNull syntax.
                        TotalNo = " IsNull(sum(" & DsDes.Rows(i)("FIELD").ToString & "),0) as " & DsDes.Rows(i)("FIELD").ToString & "7"
                    End If
                End If

            End If
            MDIParent1.TPrg1.Value += 1

        Next

        DsD.Clear()
        DaD.Dispose()


        ' Without any TOT column, no totals query runs and the last row stays blank.
        If Trim(TotalNo) <> "" Then
            '#########################TARNS TBL###########################
            '####FOR Reports with sorting and filtering and Create New table Temp

            If Root = 0 Then
                ' The filters match the row query for Root 0 and 1. For Root 2 the sum runs over
                ' the whole table, without TDataOrdr.
                DaD = New OleDbDataAdapter("SELECT " & TotalNo & " FROM " & Datatbl & " Where Dlevel = 1  ", COND)

            ElseIf Root = 1 Then
                DaD = New OleDbDataAdapter("SELECT " & TotalNo & " FROM " & Datatbl & " Where Dcode2 = ?  ", COND)
                DaD.SelectCommand.Parameters.AddWithValue("@Dcode2", Trim(PARENT_ACC_NO))
            ElseIf Root = 2 Then
                DaD = New OleDbDataAdapter("SELECT " & TotalNo & " FROM " & Datatbl & " ", COND)
            End If


            DsD = New DataTable("CustTbl")
            DaD.Fill(DsD)

            If DsD.Rows.Count > 0 Then
                For i = 0 To DsDes.Rows.Count - 1
                    If Val(DsDes.Rows(i)("TOT")) = -1 Then


                        ' Each sum goes into the last row at the column's IndxNO, formatted with
                        ' the same DEC as its data cells.
                        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(DsDes.Rows(i)("IndxNO")).Value = FormatNumber(DsD.Rows(0).Item(DsDes.Rows(i)("FIELD").ToString & "7"), CInt(DsDes.Rows(i)("DEC")))

                    End If

                Next

            End If

            ' The marker and label overwrite columns 0 and 1 of the totals row, including any sum
            ' placed there. This needs at least two columns.
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Value = "***"

            If LANG = 0 Then  'ARABIC Title
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "الاجمــألي"
            Else
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "Total"
            End If


        End If

        DaDes.Dispose()
        DsDes.Clear()
        COND.Close()
        ConDes.Close()

        ' Only report numbers 4 and 5 set the label and window title. Any other REPORT_NO keeps
        ' the current text.
        If REPORT_NO = 5 Then

            If LANG = 0 Then  'ARABIC Title
                Form8.Lbl1.Text = "تقرير  : ميزان المراجعة الشامل "
            Else
                Form8.Lbl1.Text = "Report: Comprehensive Review Balance"
            End If

            If LANG = 0 Then  'ARABIC Title
                Form8.Text = "تقرير  : ميزان المراجعة الشامل "
            Else
                Form8.Text = "Report: Comprehensive Review Balance"
            End If
        ElseIf REPORT_NO = 4 Then
            If LANG = 0 Then  'ARABIC Title
                Form8.Lbl1.Text = "تقرير  : ميزان المراجعة التفصيلي "
            Else
                Form8.Lbl1.Text = "Report: Detailed Review Balance"
            End If

            If LANG = 0 Then  'ARABIC Title
                Form8.Text = "تقرير  : ميزان المراجعة التفصلي "
            Else
                Form8.Text = "Report: Detailed Trial Balance"
            End If

        End If

        Form8.WindowState = FormWindowState.Normal
        Form8.Refresh()

        For Each a As Control In Form8.Controls
            a.Refresh()
        Next

        ' MdiParent is set before Show, so Form8 opens as a child window inside MDIParent1.
        Form8.MdiParent = MDIParent1
        MDIParent1.StatusStrip.Items("TlSp9").Text = "End .. Report Ends .."
        MDIParent1.StatusStrip.Items("TlSp9").Visible = False
        MDIParent1.TPrg1.Visible = False

        Form8.Show()

    End Sub

End Module
