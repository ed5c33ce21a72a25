' Builds Form8's report grid from a data table after adjusting it. It removes the type '3' and '4'
' rows, adds IlValue to the account named in Wshow for the current branch, and reads the data rows
' up to a chosen level. A design table then supplies the columns, and each cell is formatted by
' field type before a totals row is added at the bottom. Two helper functions return the WShow
' codes of a branch for Ftype '4' or '5'. The code relies on Form8, SqlProviderStr, DATA_PATH,
' Brn_NO, LANG and REPORT_NO.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.IO.Packaging
Imports System.Text.ASCIIEncoding

Partial Module Module1

    ''' <summary>
    ''' Destbl is the column design table and Datatbl holds the report rows. An MLevel of 98 or 99
    ''' selects the lowest or highest DLEVEL found in Datatbl. Any other MLevel is used as the level
    ''' limit as given.
    ''' </summary>
    Public Sub RepGridBuilt02(ByVal DesDbName As String, ByVal Destbl As String, ByVal RDsnFileNo As String, ByVal DataDbName As String, ByVal Datatbl As String, ByVal MLevel As Integer, ByVal IlValue As Double)
        Form8.DGV1.Columns.Clear()
        Form8.DGV1.RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(System.Drawing.KnownColor.Blue)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.LightSkyBlue)
        Dim MinDlevel As Integer = 0
        Dim MaxDlevel As Integer = 0
        ' The design database name and the file number are joined with no separator, so "REP" and
        ' "07" show as "REP07".
        Form8.TxtDesFile.Text = DesDbName + RDsnFileNo
        Form8.TxtDesTbl.Text = Destbl
        Form8.TXTHLEVEL.Text = 0
        ' Clears rows with DACC_TYPE0 '3' or '4' of the data table before the profit or loss is
        ' posted. The name passed drops its last four characters, e.g. "ACC01.mdb" becomes "ACC01".
        GeneralOleDbCommand("DELETE  FROM " & Datatbl & " WHERE DACC_TYPE0 = '3' Or DACC_TYPE0 = '4' ", 3, Left(Trim(DataDbName), Len(DataDbName) - 4), "")
        ' FSTR is the PL_Acc value of the Wshow row with ftype '0' for the current branch. Quotes
        ' in the branch number are doubled so the SQL literal stays intact.
        Dim FSTR As String = GetGeneralString(DATA_PATH & "\wshow.mdb", "Wshow", "Select * from Wshow Where ftype= '0' And Bran = '" & Replace(Brn_NO, "'", "''") & "' ", "PL_Acc")
        ' IlValue is inserted as number text, so 250.5 gives "DcAcc = DcAcc + 250.5". Only rows
        ' whose Dcode1 equals FSTR change.
        GeneralOleDbCommand("update " & Datatbl & " set DcAcc = DcAcc + " & IlValue & "  WHere Dcode1 = '" & Replace(FSTR, "'", "''") & "' ", 3, Left(Trim(DataDbName), Len(DataDbName) - 4), "")
        ADD_MOVMENT(FSTR, 0, IlValue, Left(Trim(DataDbName), Len(DataDbName) - 4), Datatbl, 3, 5)

        Dim sconMain As New OleDbConnection
        Dim sconSubTract As New OleDbConnection
        Dim purSqlDataAdapter As New OleDbDataAdapter
        Dim purSqlDataAdapter2 As New OleDbDataAdapter
        Dim CustTbl As New DataTable
        Dim DCustTbl As New DataTable
        sconMain = New OleDbConnection(SqlProviderStr)
        sconSubTract = New OleDbConnection(SqlProviderStr)
        ' Both connections are left closed, and Fill opens and closes each one itself. Ordering
        ' DLEVEL ascending puts the minimum in the first row and the maximum in the last. On an
        ' empty table both stay 0.
        purSqlDataAdapter2 = New OleDbDataAdapter("SELECT DLEVEL FROM " + Datatbl + " order by DLEVEL asc ", sconSubTract)
        DCustTbl = New DataTable("DCustTbl")
        purSqlDataAdapter2.Fill(DCustTbl)
        If DCustTbl.Rows.Count > 0 Then
            MinDlevel = DCustTbl.Rows(0).Item("DLEVEL")
            MaxDlevel = DCustTbl.Rows(DCustTbl.Rows.Count - 1).Item("DLEVEL")
        End If
        DCustTbl.Clear()
        purSqlDataAdapter2.Dispose()

        ' With levels 1 through 4 in the table, 98 becomes 1 and 99 becomes 4.
        If MLevel = 98 Then MLevel = MinDlevel Else If MLevel = 99 Then MLevel = MaxDlevel
        Form8.TXTMinLEVEL.Text = MLevel
        Form8.TXTCURRLEVEL.Text = MLevel

        sconSubTract = New OleDbConnection(SqlProviderStr)
        ' The grid gets one row more than the data, and that last row is kept for totals. For
        ' example, 12 matching rows give 13 grid rows, with the totals at index 12.
        purSqlDataAdapter2 = New OleDbDataAdapter("SELECT * FROM " + Datatbl + " WHERE DLEVEL <= " & Val(MLevel) & " ", sconSubTract)
        DCustTbl = New DataTable("DCustTbl")
        purSqlDataAdapter2.Fill(DCustTbl)
        If DCustTbl.Rows.Count > 0 Then
            Form8.DGV1.RowCount = DCustTbl.Rows.Count + 1
        Else
            ' With no matching rows the grid keeps its cleared columns and the method ends before
            ' any layout or captions are set.
            MsgBox("لا توجد بيانات" & vbNewLine & "There is no data", vbCritical, "رسالة تنبيه  .. Alert Message")
            sconMain.Close()
            DCustTbl.Clear()
            purSqlDataAdapter2.Dispose()
            sconSubTract.Close()
            Exit Sub
        End If

        ' Each design row, ordered by IndxNO, defines one grid column. HEADA sets the column name,
        ' Width its width, SDIS its visibility and DisIndex its on-screen position. Blank values
        ' leave the grid default.
        purSqlDataAdapter = New OleDbDataAdapter("SELECT * FROM " + Destbl + " order by IndxNO asc ", sconMain)
        CustTbl = New DataTable("CustTbl")
        purSqlDataAdapter.Fill(CustTbl)
        If CustTbl.Rows.Count > 0 Then
            Form8.DGV1.ColumnCount = CustTbl.Rows.Count
            For i = 0 To CustTbl.Rows.Count - 1
                If Trim(CustTbl.Rows(i)("HEADA").ToString) <> "" Then Form8.DGV1.Columns(i).Name = Trim(CustTbl.Rows(i)("HEADA").ToString)
                If Trim(CustTbl.Rows(i)("Width").ToString) <> "" Then Form8.DGV1.Columns(i).Width = CustTbl.Rows(i)("Width")
                If Trim(CustTbl.Rows(i)("SDIS").ToString) <> "" Then Form8.DGV1.Columns(i).Visible = CustTbl.Rows(i)("SDIS")
            Next
            ' Assigning a DisplayIndex shifts other columns, so display order is applied only
            ' after every column exists.
            For k = 0 To CustTbl.Rows.Count - 1
                If Trim(CustTbl.Rows(k)("DisIndex").ToString) <> "" Then Form8.DGV1.Columns(k).DisplayIndex = CustTbl.Rows(k)("DisIndex")
            Next
        End If
        CustTbl.Clear()
        purSqlDataAdapter.Dispose()
        ' CustTbl was cleared just above, so the same design rows are reloaded here for the cell
        ' loop. Display order is applied again over the full set.
        purSqlDataAdapter = New OleDbDataAdapter("SELECT * FROM " + Destbl + " order by IndxNO asc ", sconMain)
        CustTbl = New DataTable("CustTbl")
        purSqlDataAdapter.Fill(CustTbl)
        If CustTbl.Rows.Count > 0 Then
            For k = 0 To CustTbl.Rows.Count - 1
                If Trim(CustTbl.Rows(k)("DisIndex").ToString) <> "" Then Form8.DGV1.Columns(k).DisplayIndex = CustTbl.Rows(k)("DisIndex")
            Next
        End If

        ' FTYPE chooses how a value is shown. C is text, N is FormatNumber with DEC decimals, P is
        ' the absolute value, D is a short date, Y is the raw value, B goes through FUN_BALNCE and
        ' Z through aCC_GorIType. The target cell is the design row's IndxNO, not B. Blank data
        ' leaves the cell empty, and unknown types are skipped.
        If DCustTbl.Rows.Count > 0 Then
            For M = 0 To DCustTbl.Rows.Count - 1
                For B = 0 To CustTbl.Rows.Count - 1
                    If Trim(CustTbl.Rows(B)("FIELD").ToString) <> "" Then
                        If Trim(CustTbl.Rows(B)("FTYPE").ToString) <> "" Then
                            If CustTbl.Rows(B)("FTYPE").ToString = "C" Then
                                If Trim(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(M).Cells(CustTbl.Rows(B)("IndxNO")).Value = DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString
                                End If
                            ElseIf CustTbl.Rows(B)("FTYPE").ToString = "N" Then
                                If Trim(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString) <> "" Then
                                    ' Under an en-US culture, 1234.5 with DEC 2 shows as
                                    ' "1,234.50".
                                    Form8.DGV1.Rows(M).Cells(CustTbl.Rows(B)("IndxNO")).Value = Space(0) & FormatNumber(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString), CustTbl.Rows(B)("DEC"))
                                End If
                            ElseIf CustTbl.Rows(B)("FTYPE").ToString = "P" Then
                                If Trim(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString) <> "" Then
                                    ' A value of -75 with DEC 2 shows as "75.00", so the sign is
                                    ' dropped.
                                    Form8.DGV1.Rows(M).Cells(CustTbl.Rows(B)("IndxNO")).Value = Space(0) & FormatNumber(Math.Abs(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD"))), CustTbl.Rows(B)("DEC"))
                                End If
                            ElseIf CustTbl.Rows(B)("FTYPE").ToString = "D" Then
                                If Trim(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(M).Cells(CustTbl.Rows(B)("IndxNO")).Value = FormatDateTime(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString), DateFormat.ShortDate)
                                End If
                            ElseIf CustTbl.Rows(B)("FTYPE").ToString = "Y" Then
                                If Trim(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(M).Cells(CustTbl.Rows(B)("IndxNO")).Value = DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString)
                                End If
                            ElseIf CustTbl.Rows(B)("FTYPE").ToString = "B" Then
                                If Trim(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(M).Cells(CustTbl.Rows(B)("IndxNO")).Value = FUN_BALNCE(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString))
                                End If
                            ElseIf CustTbl.Rows(B)("FTYPE").ToString = "Z" Then
                                If Trim(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString).ToString) <> "" Then
                                    Form8.DGV1.Rows(M).Cells(CustTbl.Rows(B)("IndxNO")).Value = aCC_GorIType(DCustTbl.Rows(M)(CustTbl.Rows(B)("FIELD").ToString))
                                End If
                            End If
                        End If
                    End If
                Next
            Next
        End If

        ' Each design row with TOT = 1 adds a sum aliased as its field name plus "7". Two such
        ' fields, DcAcc and X, give " sum(DcAcc) as DcAcc7,sum(X) as X7".
        Dim SumStr As String = ""
        For i = 0 To CustTbl.Rows.Count - 1
            If Trim(CustTbl.Rows(i)("TOT").ToString) <> "" Then
                If Val(CustTbl.Rows(i)("TOT")) = 1 Then
                    If SumStr <> "" Then
                        SumStr = SumStr & ",sum(" & CustTbl.Rows(i)("FIELD").ToString & ") as " & CustTbl.Rows(i)("FIELD").ToString & "7"
                    Else
                        SumStr = " sum(" & CustTbl.Rows(i)("FIELD").ToString & ") as " & CustTbl.Rows(i)("FIELD").ToString & "7"
                    End If
                End If
            End If
        Next
        DCustTbl.Clear()
        purSqlDataAdapter2.Dispose()
        ' The sums cover every row with DSECONDRY = 0 and are not limited by MLevel. When no
        ' column has TOT = 1, Fill is skipped, the table stays empty and the totals loop does not
        ' run.
        purSqlDataAdapter2 = New OleDbDataAdapter("SELECT " & SumStr & " FROM " + Datatbl + " Where DSECONDRY = 0 ", sconSubTract)
        DCustTbl = New DataTable("CustTbl")
        If SumStr <> "" Then purSqlDataAdapter2.Fill(DCustTbl)
        If DCustTbl.Rows.Count > 0 Then
            For i = 0 To CustTbl.Rows.Count - 1
                If Val(CustTbl.Rows(i)("TOT").ToString) = 1 Then
                    ' Balance-type totals are first formatted to DEC decimals and then passed to
                    ' FUN_BALNCE.
                    If CustTbl.Rows(i)("Ftype") = "B" Then
                        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(CustTbl.Rows(i)("IndxNO")).Value = FUN_BALNCE(FormatNumber(DCustTbl.Rows(0)(CustTbl.Rows(i)("FIELD").ToString & "7"), CustTbl.Rows(i)("DEC")))
                    Else
                        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(CustTbl.Rows(i)("IndxNO")).Value = FormatNumber(DCustTbl.Rows(0)(CustTbl.Rows(i)("FIELD").ToString & "7"), CustTbl.Rows(i)("DEC"))
                    End If
                End If
            Next
        End If
        ' Cells 0 and 1 of the totals row are overwritten with the marker and the label, Arabic
        ' when LANG = 0, even if a sum was placed there.
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Value = "***"
        If LANG = 0 Then Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "الاجمــألي" Else Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Value = "Total"
        purSqlDataAdapter.Dispose()
        CustTbl.Clear()
        sconSubTract.Close()
        sconMain.Close()

        ' Only REPORT_NO 5 and 1 set a caption, and any other number keeps the form's current
        ' title and label.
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

        Form8.Show()
        Form8.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Returns the CODE of each WShow row with Ftype '4' in the branch. When LoctypePlusLocNo is
    ''' True, each code is prefixed with its FType, so code "12" becomes "412". A Nothing branch is
    ''' queried as an empty string.
    ''' </summary>
    Function GetAllWhsInBranch(ByVal TBrnchno As String, ByVal LoctypePlusLocNo As Boolean)
        Dim LIST As New List(Of String)
        Dim sconMain As New OleDbConnection
        sconMain = New OleDbConnection(SqlProviderStr)
        sconMain.Open()
        Dim purSqlDataAdapter As New OleDbDataAdapter
        Dim CustTbl As New DataTable
        ' OleDb binds "?" by position, so the parameter name is not used in matching.
        purSqlDataAdapter = New OleDbDataAdapter("SELECT * FROM WShow Where Ftype = '4' And Bran = ? ", sconMain)
        purSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@Bran", If(TBrnchno, ""))
        purSqlDataAdapter.Fill(CustTbl)
        For i = 0 To CustTbl.Rows.Count - 1
            If LoctypePlusLocNo = False Then
                LIST.Add(CustTbl.Rows(i).Item("CODE").ToString)
            End If
            If LoctypePlusLocNo = True Then
                LIST.Add(CustTbl.Rows(i).Item("FType").ToString & CustTbl.Rows(i).Item("CODE").ToString)
            End If
        Next
        purSqlDataAdapter.Dispose()
        sconMain.Close()
        Return LIST
    End Function

    ''' <summary>
    ''' Works like GetAllWhsInBranch with Ftype '5' and returns codes only. Here Fill opens and
    ''' closes the connection itself.
    ''' </summary>
    Function GetAllShrInBranch(ByVal TBrnchno As String)
        Dim LIST As New List(Of String)
        Dim sconMain As New OleDbConnection
        sconMain = New OleDbConnection(SqlProviderStr)
        Dim purSqlDataAdapter As New OleDbDataAdapter
        Dim CustTbl As New DataTable
        purSqlDataAdapter = New OleDbDataAdapter("SELECT * FROM WShow Where Ftype = '5' And Bran = ? ", sconMain)
        purSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@Bran", If(TBrnchno, ""))
        purSqlDataAdapter.Fill(CustTbl)
        For i = 0 To CustTbl.Rows.Count - 1
            LIST.Add(CustTbl.Rows(i).Item("CODE").ToString)
        Next
        purSqlDataAdapter.Dispose()
        sconMain.Close()
        Return LIST
    End Function

End Module
