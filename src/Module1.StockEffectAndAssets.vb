' Holds data helpers that run over OleDb connections built from SqlProviderStr: reversing the
' stock effect of a document's item lines and then deleting those lines, inserting one fixed-asset
' row, exporting a grid to a new Excel workbook, and reading single values such as an account's
' cost-center flag, a document's creation date or time, or one field from any query. Each method
' opens and closes its own connection, and several table names are built by appending the global
' Brn_NO. TransToExc reports its progress on MDIParent1's status strip and progress bar, and it
' calls GetGeneralString to find the export folder.
Imports System.Data.OleDb
Imports System.IO
Imports System
Imports System.Data
Imports System.Data.Odbc
Imports Zen.Barcode

Partial Module Module1

	''' <summary>
	''' Reads the document's lines, ordered by Dnum, where CODE2, OriFTYPE, FTYPE and Onumber match
	''' the arguments. For each line that has a quantity, it takes that quantity back out of the In
	''' or Out column for the location (case 0 or 1) and recomputes the balance. Only after that
	''' does it delete the lines, because the quantities come from the rows being deleted. Rflag is
	''' never set, so the function returns False.
	''' </summary>
	Public Function DellEffect_Itm(ByVal Dgv As DataGridView, ByVal OriFTYPE As String, ByVal FTYPE As String, ByVal DOCNO As Integer, ByVal LOCINFO As String, ByVal TLocation As Integer, ByVal InOutItmCase As Byte, ByVal TFileName As String, ByVal TTblName As String)
		'if InOutItmCase = 0 then Dell In_QNT else if InOutItmCase = 1 then Dell Out_QNT
		Dim ConNew As New OleDbConnection
		Dim DA As New OleDbDataAdapter
		Dim Dt As New DataTable
		ConNew = New OleDbConnection(SqlProviderStr)
		DA = New OleDbDataAdapter("SELECT * FROM " & TTblName & " WHERE CODE2 = ? AND OriFTYPE = ? AND FTYPE = ? AND  Onumber= ? ORDER BY Dnum ASC", ConNew)
		DA.SelectCommand.Parameters.AddWithValue("?", Trim(LOCINFO))
		DA.SelectCommand.Parameters.AddWithValue("?", Trim(OriFTYPE))
		DA.SelectCommand.Parameters.AddWithValue("?", Trim(FTYPE))
		DA.SelectCommand.Parameters.AddWithValue("?", DOCNO)
		Dim CmdNew As New OleDbCommand
		Dt = New DataTable("CustTbl")
		DA.Fill(Dt)

		Dim NewConnection As New OleDbConnection
		NewConnection = New OleDbConnection(SqlProviderStr)
		NewConnection.Open()
		Dim SqlStr As String
		Dim CmdNewTotcq As New OleDbCommand
		Dim Rflag As Boolean = False
		Try
		For I As Integer = 0 To Dt.Rows.Count - 1
			' DBNull.ToString gives an empty string, so lines with no quantity leave stock as it
			' is.
			If Dt.Rows(I)("Quan").ToString = "" Then
				Continue For
			Else
				If TLocation = 4 Then
					If InOutItmCase = 0 Then
						' The updated column names are built as prefix & LOC_TYPE & location
						' number, in table WHS & Brn_NO; Blnc is recomputed as OpenQnt + InQnt -
						' OutQnt in the same statement, with the quantity taken off there too, as the
						' SET reads the old values.
						SqlStr = " Update WHS" & Brn_NO & " set InQnt" & LOC_TYPE & WrHouse_NO & "  = InQnt" & LOC_TYPE & WrHouse_NO & " -  ? , Blnc" & LOC_TYPE & "" & WrHouse_NO & " = OpenQnt" & LOC_TYPE & "" & WrHouse_NO & " + InQnt" & LOC_TYPE & "" & WrHouse_NO & " - ? - OutQnt" & LOC_TYPE & "" & WrHouse_NO & "  Where ItmNO = ?  "
					ElseIf InOutItmCase = 1 Then
						' Example for case 0 with Quan 5, OpenQnt 10, InQnt 20 and OutQnt 8: InQnt
						' becomes 15 and Blnc = 10 + 20 - 5 - 8 = 17. Here, with OutQnt 8 and Quan
						' 3, OutQnt becomes 5 and Blnc = 10 + 20 - 8 + 3 = 25, which equals 10 +
						' 20 - 5.
						SqlStr = " Update WHS" & Brn_NO & " set OutQnt" & LOC_TYPE & WrHouse_NO & "  = OutQnt" & LOC_TYPE & WrHouse_NO & " -  ? , Blnc" & LOC_TYPE & "" & WrHouse_NO & " = OpenQnt" & LOC_TYPE & "" & WrHouse_NO & " + InQnt" & LOC_TYPE & "" & WrHouse_NO & " - OutQnt" & LOC_TYPE & "" & WrHouse_NO & " + ? Where ItmNO = ?   "
                    End If
                ElseIf TLocation = 5 Then
                    If InOutItmCase = 0 Then
                        SqlStr = " Update WHS" & Brn_NO & " set InQnt" & LOC_TYPE & ShRoom_NO & "  = InQnt" & LOC_TYPE & ShRoom_NO & " -  ? , Blnc" & LOC_TYPE & "" & ShRoom_NO & " = OpenQnt" & LOC_TYPE & "" & ShRoom_NO & " + InQnt" & LOC_TYPE & "" & ShRoom_NO & " - ? - OutQnt" & LOC_TYPE & "" & ShRoom_NO & " Where ItmNO = ?  "
                    ElseIf InOutItmCase = 1 Then
                        SqlStr = " Update WHS" & Brn_NO & " set OutQnt" & LOC_TYPE & ShRoom_NO & "  = OutQnt" & LOC_TYPE & ShRoom_NO & " -  ? , Blnc" & LOC_TYPE & "" & ShRoom_NO & " = OpenQnt" & LOC_TYPE & "" & ShRoom_NO & " + InQnt" & LOC_TYPE & "" & ShRoom_NO & " - OutQnt" & LOC_TYPE & "" & ShRoom_NO & " + ? Where ItmNO = ?   "
                    End If
                End If
                CmdNewTotcq = New OleDbCommand(SqlStr, NewConnection)
                ' Positional order: the quantity fills the first two ?, the item number the last.
                CmdNewTotcq.Parameters.AddWithValue("?", Dt.Rows(I)("Quan"))
                CmdNewTotcq.Parameters.AddWithValue("?", Dt.Rows(I)("Quan"))
                CmdNewTotcq.Parameters.AddWithValue("?", Trim(Dt.Rows(I)("Itmno").ToString))
                ' Each update runs as a separate command. If one throws, the updates already run
                ' stay applied, and the exception leaves the function before the delete, so the
                ' lines remain.
                CmdNewTotcq.ExecuteNonQuery()
                CmdNewTotcq.Dispose()
            End If
        Next I
        Finally
            ' The connection is closed even when an update throws.
            NewConnection.Close()
        End Try
        Dt.Clear()
        DA.Dispose()

		ConNew.Open()
		Try
		If TLocation = 4 Then
			CmdNew = New OleDbCommand("delete  from " & TTblName & " Where Code2 = ? And ONUMBER = ? And OriFtype  = ? And Ftype  = ? ", ConNew)
			' The delete matches Code2 against the location digit followed by the global warehouse
			' number, not against LOCINFO.
			CmdNew.Parameters.AddWithValue("?", "4" & WrHouse_NO)
		ElseIf TLocation = 5 Then
			CmdNew = New OleDbCommand("delete  from " & TTblName & "   Where Code2 = ? And ONUMBER = ?  And OriFtype  = ? And Ftype  = ? ", ConNew)
			CmdNew.Parameters.AddWithValue("?", "5" & ShRoom_NO)
		End If
		CmdNew.Parameters.AddWithValue("?", DOCNO)
		CmdNew.Parameters.AddWithValue("?", If(OriFTYPE, ""))
		CmdNew.Parameters.AddWithValue("?", If(FTYPE, ""))
		CmdNew.ExecuteNonQuery()
		CmdNew.Dispose()
		Finally
			ConNew.Close()
		End Try
		Return Rflag
	End Function

    ''' <summary>
    ''' Inserts one row into ARFix &amp; Brn_NO. A Nothing string argument is written as an empty
    ''' string. The user and timestamp arguments are not part of the insert.
    ''' </summary>
    Public Function Save_AddRem_asset(ByVal FTYPE As String, ByVal FTYPENo As String, ByVal Dcode1 As String, ByVal Dname As String, ByVal PDcode1 As String, ByVal PDname As String, ByVal AMOUNT As Double, ByVal FDATE As Date, ByVal DepPer As Integer, ByVal DepAMNT As Double, ByVal REMARK As String, ByVal LOCINFO As String, ByVal USERNO As Int32, ByVal USERNAME As String, ByVal EstDate As Date, ByVal EstTime As Date, ByVal LEditDate As Date, ByVal LEdittime As Date)
        Dim NewConnection As New OleDbConnection
        NewConnection = New OleDbConnection(SqlProviderStr)
        NewConnection.Open()
        Try
        Dim SqlStr As String
        ' OleDb binds ? by position, so the eleven AddWithValue calls below must follow the order
        ' of ItemsFields exactly. Reordering either list would put values into the wrong columns.
        Dim ItemsValues As String = " ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ?  "
        Dim ItemsFields As String = "      Ftype      ,      FtypeNo      ,     Fix_AccNo    ,    Fix_AccName  ,   Fix_ParAccNo    ,  Fix_ParAccName  ,  Fix_Amount    ,   FixDate     ,  Dep_Per       ,    Dep_Amount   ,      Notes        "
        SqlStr = "INSERT INTO ARFix" & Brn_NO & " (" & ItemsFields & ") values (" & ItemsValues & ") "
        Dim CmdWrite As New OleDbCommand
        CmdWrite = New OleDbCommand(SqlStr, NewConnection)
        CmdWrite.Parameters.AddWithValue("?", If(FTYPE, ""))
        CmdWrite.Parameters.AddWithValue("?", If(FTYPENo, ""))
        CmdWrite.Parameters.AddWithValue("?", If(Dcode1, ""))
        CmdWrite.Parameters.AddWithValue("?", If(Dname, ""))
        CmdWrite.Parameters.AddWithValue("?", If(PDcode1, ""))
        CmdWrite.Parameters.AddWithValue("?", If(PDname, ""))
        CmdWrite.Parameters.AddWithValue("?", AMOUNT)
        CmdWrite.Parameters.AddWithValue("?", FDATE)
        CmdWrite.Parameters.AddWithValue("?", DepPer)
        CmdWrite.Parameters.AddWithValue("?", DepAMNT)
        CmdWrite.Parameters.AddWithValue("?", If(REMARK, ""))
        CmdWrite.ExecuteNonQuery()
        CmdWrite.Dispose()
        Finally
            NewConnection.Close()
        End Try
    End Function

	''' <summary>
	''' Copies the visible columns and visible rows of the grid into a DataTable, then writes that
	''' table to a new Excel workbook. Row 1 holds the merged title, row 2 holds the headers and
	''' data starts at row 3. The workbook is saved with a timestamped name and then shown to the
	''' user.
	''' </summary>
	Public Sub TransToExc(EDgv As DataGridView, ELblTxt As String)
		MDIParent1.StatusStrip.Items.Item("TlSp9").Visible = True
		MDIParent1.StatusStrip.Items("TlSp9").Text = "verfying the datagridview having data or not"
		' An empty grid ends the export here, with the status label still visible and no workbook
		' created.
		If EDgv.Columns.Count = 0 Or EDgv.Rows.Count = 0 Then Exit Sub

		Dim ColList As New List(Of Integer)
		' The progress bar gets two steps per column and two per row, one while filling the
		' DataTable and one while writing to Excel. Example: 3 columns and 10 rows give a maximum
		' of 26, which is reached only when every column and row is visible.
		Dim ProgBarCount As Integer = (EDgv.Columns.Count + EDgv.Rows.Count) * 2
		MDIParent1.StatusStrip.Items("TPrg1").Visible = True
		MDIParent1.TPrg1.Minimum = 0
		MDIParent1.TPrg1.Maximum = ProgBarCount
		MDIParent1.TPrg1.Value = 0

		MDIParent1.StatusStrip.Items("TlSp9").Text = "Creating dataset to export"
		MDIParent1.StatusStrip.Refresh()
		Dim DSetExp As New DataSet
		MDIParent1.StatusStrip.Items("TlSp9").Text = "add table to dataset"
		DSetExp.Tables.Add()
		MDIParent1.StatusStrip.Items("TlSp9").Text = "add column to that table"

		For Cl As Integer = 0 To EDgv.ColumnCount - 1
			If EDgv.Columns(Cl).Visible = True Then
				' ColList maps each DataTable column to the grid column it came from, so hidden
				' columns are skipped when the cells are read.
				ColList.Add(Cl)
				DSetExp.Tables(0).Columns.Add(EDgv.Columns(Cl).HeaderText)
				MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
			End If
		Next
		MDIParent1.StatusStrip.Items("TlSp9").Text = "add rows to the table"

		Dim Dtrw As DataRow
		For R As Integer = 0 To EDgv.RowCount - 1
			If EDgv.Rows(R).Visible = True Then
				Dtrw = DSetExp.Tables(0).NewRow()
				For C As Integer = 0 To ColList.Count - 1
					Dtrw(C) = EDgv.Rows(R).Cells(ColList.Item(C)).Value
				Next
				DSetExp.Tables(0).Rows.Add(Dtrw)
				MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
			End If

		Next

		MDIParent1.StatusStrip.Items("TlSp9").Text = "Creat Excel Compunent "
		Dim oExcel As Object
		Dim oBook As Object
		Dim oSheet As Object
		oExcel = CreateObject("Excel.Application")
		oBook = oExcel.Workbooks.Add
		oSheet = oBook.ActiveSheet()
		Dim dt As DataTable = DSetExp.Tables(0)
		Dim ColIndex = 0
		Dim RowIndex = 0
		MDIParent1.StatusStrip.Items("TlSp9").Text = "Add ColumnName Data To Excel Sheet"
		For Each dc As DataColumn In dt.Columns
			ColIndex = ColIndex + 1
			oExcel.Cells(2, ColIndex) = dc.ColumnName
			MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
		Next
		MDIParent1.StatusStrip.Items("TlSp9").Text = "Add Row Data Data To Excel Sheet"
		oExcel.Cells(1, 1) = Trim(ELblTxt)

		' The title cell is merged across as many columns as were exported.
		oExcel.Range(oExcel.Cells(1, 1), oExcel.Cells(1, ColList.Count)).Merge()
		oExcel.Cells(1, 1).HorizontalAlignment = -4152 ' Excel xlRight
		RowIndex = RowIndex + 1

		For Each dr As DataRow In dt.Rows
			' RowIndex starts at 1 and is incremented before use, and cells are written at
			' RowIndex + 1. So the first data row lands on sheet row 3, below the header row.
			RowIndex = RowIndex + 1
			ColIndex = 0
			For Each dc As DataColumn In dt.Columns
				ColIndex = ColIndex + 1
				oExcel.Cells(RowIndex + 1, ColIndex) = dr(dc.ColumnName)
			Next
			MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
		Next
		MDIParent1.StatusStrip.Items("TlSp9").Text = "Creat Excel File On Specific Path"
		Dim ExlExpPath As String
		oSheet.Columns.AutoFit()
		' The folder is taken from the XlsExpPath field of the first row returned by the query. If
		' it is blank or missing, BAk_PATH is used, and if that folder does not exist either, C:
		' is used.
		ExlExpPath = GetGeneralString(ProgFolder_PATH & "\Path.Mdb", " Path ", "Select * From Path ", "XlsExpPath")
		If Trim(ExlExpPath) = "" Or Directory.Exists(Trim(ExlExpPath)) = False Then
			ExlExpPath = BAk_PATH
		End If
		If Directory.Exists(Trim(ExlExpPath)) = False Then ExlExpPath = "C:"
		' The name changes each second; HH is a 24-hour clock, so morning and afternoon
		' readings give different names.
		Dim FNam As String = ExlExpPath & "\Exp" & Format(Now(), "ddMMyyyyHHmmss") & ".xls"
		Dim Rflag As Boolean = False
		Try
			' Opening the file for writing and closing it creates it as an empty file. A failure
			' is caught, and the export still goes on to SaveAs.
			Dim fs As FileStream = File.OpenWrite(FNam)
			fs.Close()

		Catch Ex As Exception
			Rflag = False
        End Try
		MDIParent1.StatusStrip.Items("TlSp9").Text = "Kill Excel File On Specific Path If Found"
		' Deletes any file at that path, including the empty one just created, so nothing exists
		' there before SaveAs writes the workbook.
		If File.Exists(FNam) Then
			File.Delete(FNam)
		End If
		oBook.SaveAs(FNam)
		' The saved workbook is reopened in the same Excel instance, which is then made visible,
		' and Excel is left running for the user.
		oExcel.Workbooks.Open(FNam)
		oExcel.Visible = True
		MDIParent1.TPrg1.Visible = False
		MDIParent1.StatusStrip.Items("TlSp9").Text = "The Process Finish Completley At" & Format(Now(), "dd-MM-yyyy_hh-mm-ss")
	End Sub

	''' <summary>
	''' Returns True only when the first cod &amp; Brn_NO row whose Dcode1 matches has a non-blank
	''' CostCRelate equal to 1. If no row matches, or the value is blank or different, it returns
	''' False.
	''' </summary>
	Public Function AccNeedCostCenter(ByVal AccNo As String)
		Dim CostCRelate As Boolean = False
		Dim ConNew As New OleDbConnection
		Dim DA As New OleDbDataAdapter
		Dim DT As New DataTable
		ConNew = New OleDbConnection(SqlProviderStr)
		DA = New OleDbDataAdapter("SELECT dcode1 , CostCRelate  FROM cod" & Brn_NO & " where Dcode1 = ? ", ConNew)
		DA.SelectCommand.Parameters.AddWithValue("?", If(AccNo, ""))
		DT = New DataTable("CustTbl")
		DA.Fill(dt)
		If DT.Rows.Count > 0 Then
			' A DBNull value becomes an empty string here, so it is rejected before the comparison
			' with 1.
			If Trim(dt.Rows(0)("CostCRelate").ToString) <> "" Then
				If dt.Rows(0)("CostCRelate") = 1 Then
					CostCRelate = True
				End If
			End If
		End If
		DT.Clear()
		DA.Dispose()
		ConNew.Close()
		Return CostCRelate
	End Function

	''' <summary>
	''' Takes U_DATE_A from the first matching line, ordered by Dnum. If that value is blank, it
	''' uses the current date and time. If no line matches, the Date default is returned. CDate
	''' parses the text using the current culture.
	''' </summary>
	Public Function GetEstDocDate(ByVal DBname As String, ByVal TblName As String, ByVal OriFtype As String, ByVal DocType As String, ByVal DocNo As String)
		Dim ConNew As New OleDbConnection
		Dim DA As New OleDbDataAdapter
		Dim DT As New DataTable
		Dim EstDate As Date
		ConNew = New OleDbConnection(SqlProviderStr)
		DA = New OleDbDataAdapter("SELECT * FROM " & TblName & " where Oriftype = ? and ftype = ? and Onumber = ?  order by Dnum ASC", ConNew)
		DA.SelectCommand.Parameters.AddWithValue("?", If(OriFtype, ""))
		DA.SelectCommand.Parameters.AddWithValue("?", If(DocType, ""))
		DA.SelectCommand.Parameters.AddWithValue("?", If(DocNo, ""))
		DT = New DataTable("CustTbl")
		DA.Fill(DT)
		If DT.Rows.Count > 0 Then
			If Trim(DT.Rows(0)("U_DATE_A").ToString) <> "" Then
				EstDate = CDate(DT.Rows(0)("U_DATE_A").ToString)
			Else
				EstDate = Date.Now
			End If
		End If
		DT.Clear()
		DA.Dispose()
		ConNew.Close()
		Return EstDate
	End Function

	''' <summary>
	''' Works like GetEstDocDate but reads U_time_A. When the field is blank, the current time of
	''' day is formatted as text and parsed back with CDate.
	''' </summary>
	Public Function GetEstDocTime(ByVal DBname As String, ByVal TblName As String, ByVal OriFtype As String, ByVal DocType As String, ByVal DocNo As String)
		Dim ConNew As New OleDbConnection
		Dim DA As New OleDbDataAdapter
		Dim DT As New DataTable
		Dim EstTime As Date
		ConNew = New OleDbConnection(SqlProviderStr)
		DA = New OleDbDataAdapter("SELECT * FROM " & TblName & " where Oriftype = ? and ftype = ? and Onumber = ?  order by Dnum ASC", ConNew)
		DA.SelectCommand.Parameters.AddWithValue("?", If(OriFtype, ""))
		DA.SelectCommand.Parameters.AddWithValue("?", If(DocType, ""))
		DA.SelectCommand.Parameters.AddWithValue("?", If(DocNo, ""))
		DT = New DataTable("CustTbl")
		DA.Fill(DT)
		If DT.Rows.Count > 0 Then
			If Trim(DT.Rows(0)("U_time_A").ToString) <> "" Then
				EstTime = CDate(DT.Rows(0)("U_time_A").ToString)
			Else
				EstTime = CDate(Date.Now.ToString("HH:mm:ss tt"))
			End If
		End If
		DT.Clear()
		DA.Dispose()
		ConNew.Close()
		Return EstTime
	End Function

	''' <summary>
	''' Runs the caller's SQL text unchanged against the SqlProviderStr connection. It returns the
	''' named field of the first row as text, or an empty string when there are no rows.
	''' DataAdapter.Fill opens and closes the connection itself.
	''' </summary>
	Public Function GetGeneralString(ByVal DBnameFull As String, ByVal TblName As String, ByVal SqlStr As String, ByVal ReturnField As String)
		Dim RetString As String = ""
		Dim ConNew As New OleDbConnection
		Dim DA As New OleDbDataAdapter
		Dim Dt As New DataTable
        ConNew = New OleDbConnection(SqlProviderStr)
        DA = New OleDbDataAdapter(SqlStr, ConNew)
        Dt = New DataTable("CustTbl")
        DA.Fill(Dt)
        If Dt.Rows.Count > 0 Then
            RetString = Dt.Rows(0).Item(Trim(ReturnField)).ToString
        End If
        Dt.Clear()
        DA.Dispose()
        ConNew.Close()
        Return RetString
    End Function

End Module
