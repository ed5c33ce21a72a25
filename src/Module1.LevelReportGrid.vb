' Builds a report grid on Form8 from two tables: a layout table (Destbl) that describes one grid
' column per row, and a data table (Datatbl) whose rows become grid rows. RepGridBuilt first works
' out the level range, then loads the data rows up to the chosen level, then creates and formats
' the columns from the layout. It fills the cells according to each layout row's FTYPE code and
' appends a totals row from a SUM query. Last, it sets the window title from the shared REPORT_NO
' and LANG values and shows the form. The two helpers at the top switch the grid's non-public
' DoubleBuffered property through reflection.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Linq
Imports System.Data
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms
Partial Module Module1
    ''' <summary>
    ''' DoubleBuffered is a protected member of DataGridView, so it can only be reached through
    ''' reflection with NonPublic and Instance binding flags.
    ''' </summary>
    Public Sub DisableDoubleBuffered(ByVal dgv As DataGridView)
        Dim dgvType As Type = dgv.[GetType]()
        Dim pi As Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        pi.SetValue(dgv, False, Nothing)
    End Sub


    Public Sub EnableDoubleBuffered(ByVal dgv As DataGridView)
        Dim dgvType As Type = dgv.[GetType]()
        Dim pi As Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        pi.SetValue(dgv, True, Nothing)
    End Sub
    ''' <summary>
    ''' MLevel is either a real level or one of two codes: 98 selects the lowest DLEVEL present and
    ''' 99 selects the highest. Data rows with DLEVEL at or below the result are shown.
    ''' </summary>
    Sub RepGridBuilt(ByVal DesDbName As String, ByVal Destbl As String, ByVal RDsnFileNo As String, ByVal DataDbName As String, ByVal Datatbl As String, ByVal MLevel As Integer)
        ' Old columns are removed first, so a second call rebuilds the grid from scratch.
        Form8.DGV1.Columns.Clear()
        Form8.DGV1.RowsDefaultCellStyle.ForeColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Blue)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font("TAHOMA", 9, System.Drawing.FontStyle.Bold)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.LightSkyBlue)

        Dim Fromlvl As Integer = 0
        Dim Tolvl As Integer = 0

        Form8.TxtDesFile.Text = DesDbName & RDsnFileNo
        Form8.TxtDesTbl.Text = Destbl

        Dim TmPcon As OleDbConnection = New OleDbConnection
        Dim Comd As OleDbConnection = New OleDbConnection
        Dim TmpDA As OleDbDataAdapter = New OleDbDataAdapter
        Dim Comd1 As OleDbDataAdapter = New OleDbDataAdapter
        Dim DesTable As DataTable = New DataTable
        Dim DesTbl1 As DataTable = New DataTable

        TmPcon = New OleDbConnection(SqlProviderStr)
        Comd = New OleDbConnection(SqlProviderStr)
        ' The rows are sorted ascending, so the first row holds the smallest level and the last
        ' row the largest. On an empty table both bounds stay 0.
        Comd1 = New OleDbDataAdapter("SELECT DLEVEL FROM " & Datatbl & " order by DLEVEL asc ", Comd)
        DesTbl1 = New DataTable("DCustTbl")
        Comd1.Fill(DesTbl1)
        If DesTbl1.Rows.Count > 0 Then
            Fromlvl = DesTbl1.Rows(0).Item("DLEVEL")
            Tolvl = DesTbl1.Rows(DesTbl1.Rows.Count - 1).Item("DLEVEL")
        End If
        DesTbl1.Clear()
        Comd1.Dispose()
        ' For example, with levels 1 to 5 in Datatbl, 98 becomes 1 and 99 becomes 5. Any other
        ' value is used unchanged.
        If MLevel = 98 Then
            MLevel = Fromlvl
        ElseIf MLevel = 99 Then
            MLevel = Tolvl
        End If
        Form8.TXTMinLEVEL.Text = MLevel
        Form8.TXTCURRLEVEL.Text = MLevel
        Comd = New OleDbConnection(SqlProviderStr)
        Comd1 = New OleDbDataAdapter("SELECT * FROM " & Datatbl & " WHERE DLEVEL <= " & Val(MLevel) & " ", Comd)

        DesTbl1 = New DataTable("DCustTbl")
        Comd1.Fill(DesTbl1)
        ' One extra row is reserved past the data rows. It becomes the totals row filled below.
        If DesTbl1.Rows.Count > 0 Then
            Form8.DGV1.RowCount = DesTbl1.Rows.Count + 1
        Else
            MsgBox("لا توجد بيانات" & vbCrLf & "There is no data", MsgBoxStyle.Critical, "رسالة تنبيه  .. Alert Message")
            TmPcon.Close()
            DesTbl1.Clear()
            Comd1.Dispose()
            Comd.Close()
            Exit Sub
        End If

        TmpDA = New OleDbDataAdapter("SELECT * FROM " & Destbl & " order by IndxNO asc ", TmPcon)
        DesTable = New DataTable("CustTbl")
        TmpDA.Fill(DesTable)

        If DesTable.Rows.Count > 0 Then
            ' Layout row i, in IndxNO order, configures grid column i. Blank Width, SDIS or HEADA
            ' values keep the column defaults.
            Form8.DGV1.ColumnCount = DesTable.Rows.Count
            For i = 0 To DesTable.Rows.Count - 1

                If Trim(DesTable.Rows(i).Item("HEADA").ToString) <> "" Then
                    Form8.DGV1.Columns(i).Name = Trim(DesTable.Rows(i).Item("HEADA").ToString)
                End If

                If Trim(DesTable.Rows(i).Item("Width").ToString) <> "" Then
                    Form8.DGV1.Columns(i).Width = DesTable.Rows(i).Item("Width")
                End If

                If Trim(DesTable.Rows(i).Item("SDIS").ToString) <> "" Then
                    Form8.DGV1.Columns(i).Visible = DesTable.Rows(i).Item("SDIS")
                End If

            Next
            ' Display order is applied in a separate pass after every column exists, because a
            ' DisplayIndex can only refer to a position that already exists.
            For i = 0 To DesTable.Rows.Count - 1
                If Trim(DesTable.Rows(i).Item("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(i).DisplayIndex = DesTable.Rows(i).Item("DisIndex")
                End If
            Next
        End If
        DesTable.Clear()
        TmpDA.Dispose()
        ' The layout is read again and the display indexes are applied a second time. Assigning
        ' one column's DisplayIndex can shift the positions of other columns, so a second pass
        ' settles on the values from the table.
        TmpDA = New OleDbDataAdapter("SELECT * FROM " & Destbl & " order by IndxNO asc ", TmPcon)
        DesTable = New DataTable("CustTbl")
        TmpDA.Fill(DesTable)
        If DesTable.Rows.Count > 0 Then

            For i = 0 To DesTable.Rows.Count - 1
                If Trim(DesTable.Rows(i).Item("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(i).DisplayIndex = DesTable.Rows(i).Item("DisIndex")
                End If
            Next
        End If

        ' Each data row j maps to grid row j. For every layout row with a FIELD and an FTYPE, the
        ' source value goes into the cell at the column numbered by IndxNO, not by loop position.
        ' Blank source values leave the cell empty.
        If DesTbl1.Rows.Count > 0 Then
            For j = 0 To DesTbl1.Rows.Count - 1
                For i = 0 To DesTable.Rows.Count - 1
                    If Trim(DesTable.Rows(i).Item("FIELD").ToString) <> "" Then
                        If Trim(DesTable.Rows(i).Item("FTYPE").ToString) <> "" Then
                            ' FTYPE codes: C copies the text, N formats with DEC decimals, P
                            ' formats the absolute value, D shows a short date, Y copies the raw
                            ' value, and B passes the value through FUN_BALNCE. Any other code
                            ' leaves the cell empty.
                            If DesTable.Rows(i).Item("FTYPE").ToString = "C" Then
                                If Trim(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(j).Cells(DesTable.Rows(i).Item("IndxNO")).Value = DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString).ToString
                                End If
                            ElseIf DesTable.Rows(i).Item("FTYPE").ToString = "N" Then
                                If Trim(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(j).Cells(DesTable.Rows(i).Item("IndxNO")).Value = Space(0) & FormatNumber(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString), DesTable.Rows(i).Item("DEC"))
                                End If
                            ElseIf DesTable.Rows(i).Item("FTYPE").ToString = "P" Then
                                If Trim(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(j).Cells(DesTable.Rows(i).Item("IndxNO")).Value = Space(0) & FormatNumber(Math.Abs(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD"))), DesTable.Rows(i).Item("DEC"))
                                End If
                            ElseIf DesTable.Rows(i).Item("FTYPE").ToString = "D" Then
                                If Trim(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(j).Cells(DesTable.Rows(i).Item("IndxNO")).Value = FormatDateTime(CDate(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString)), DateFormat.ShortDate)
                                End If
                            ElseIf DesTable.Rows(i).Item("FTYPE").ToString = "Y" Then
                                If Trim(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(j).Cells(DesTable.Rows(i).Item("IndxNO")).Value = (DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString))
                                End If
                            ElseIf DesTable.Rows(i).Item("FTYPE").ToString = "B" Then
                                If Trim(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(j).Cells(DesTable.Rows(i).Item("IndxNO")).Value = FUN_BALNCE(DesTbl1.Rows(j).Item(DesTable.Rows(i).Item("FIELD").ToString))
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        End If


        '''''''''     HEADER SECTION    ''''''''''''
        Dim St As String
        St = ""
        ' Builds a select list with one SUM per layout row whose TOT is 1, aliased as the field
        ' name plus "7". For example, DEBIT and CREDIT give " sum(DEBIT) as DEBIT7,sum(CREDIT) as
        ' CREDIT7".
        For i = 0 To DesTable.Rows.Count - 1
            If Trim(DesTable.Rows(i).Item("TOT").ToString) <> "" Then
                If Val(DesTable.Rows(i).Item("TOT")) = 1 Then
                    If St <> "" Then
                        St = St & ",sum(" & DesTable.Rows(i).Item("FIELD").ToString & ") as " & DesTable.Rows(i).Item("FIELD").ToString & "7"
                    Else
                        St = " sum(" & DesTable.Rows(i).Item("FIELD").ToString & ") as " & DesTable.Rows(i).Item("FIELD").ToString & "7"
                    End If
                End If
            End If
        Next
        DesTbl1.Clear()
        Comd1.Dispose()
        ' The totals query filters only on DSECONDRY = 0, not on the level chosen above.
        Comd1 = New OleDbDataAdapter("SELECT " & St & " FROM " & Datatbl & " Where DSECONDRY = 0 ", Comd)

        DesTbl1 = New DataTable("CustTbl")
        ' With no TOT columns the select list is empty, so the query is skipped. DesTbl1 then has
        ' no rows and no total cells are written.
        If St <> "" Then Comd1.Fill(DesTbl1)
        If DesTbl1.Rows.Count > 0 Then
            For i = 0 To DesTable.Rows.Count - 1
                If Val(DesTable.Rows(i).Item("TOT")) = 1 Then
                    ' For B columns the sum is formatted to DEC decimals before being passed to
                    ' FUN_BALNCE. Other columns only get the formatting. A NULL sum leaves its
                    ' cell empty.
                    If DesTable.Rows(i).Item("Ftype") = "B" Then
                        If Not IsDBNull(DesTbl1.Rows(0).Item(DesTable.Rows(i).Item("FIELD").ToString & "7")) Then Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(DesTable.Rows(i).Item("IndxNO")).Value = FUN_BALNCE(FormatNumber(DesTbl1.Rows(0).Item(DesTable.Rows(i).Item("FIELD").ToString & "7"), DesTable.Rows(i).Item("DEC")))
                    Else
                        If Not IsDBNull(DesTbl1.Rows(0).Item(DesTable.Rows(i).Item("FIELD").ToString & "7")) Then
                            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(DesTable.Rows(i).Item("IndxNO")).Value = FormatNumber(DesTbl1.Rows(0).Item(DesTable.Rows(i).Item("FIELD").ToString & "7"), DesTable.Rows(i).Item("DEC"))
                        End If
                    End If
                End If
            Next
        End If
        ' The last grid row is marked as the totals row in its first two cells and shaded light
        ' blue. This happens even when no sums were written.
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Value = "***"
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "الاجمــألي"
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).DefaultCellStyle.BackColor = Drawing.Color.LightBlue
        TmpDA.Dispose()
        DesTable.Clear()
        Comd.Close()
        TmPcon.Close()

        ' Only report numbers 5 and 1 set a title. LANG 0 picks the Arabic text and any other
        ' value picks the English. Other report numbers keep the previous label and caption.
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
                Form8.Text = "Report: Detailed Trial Balance"
            End If
        End If
        Form8.Show()
        Form8.WindowState = FormWindowState.Normal

    End Sub
End Module
