' Loads the first worksheet of a chosen Excel workbook into grid DGV1 through Excel interop, then
' checks the grid's first column against a database table, painting rows whose value is already
' stored purple. BtnSelectXlsFile_Click fills the path box and Button1_Click reads that path.
' Button1_Click also rebuilds the columns through Dgv1Prepare before copying. BtnSave_Click runs
' the check that later works on the loaded rows. DGV1, the status label LblInfo, the progress bar
' Prg1 and the global LANG (0 Arabic, 1 English) are shared by all handlers. Button2_Click fills
' blank cells in two columns, and BtnExcel_Click passes the grid to TransToExc.
Imports System.Data.OleDb
Public Class Form97
    ''' <summary>
    ''' Clearing FileName first means a cancelled dialog leaves the text box empty, and
    ''' Button1_Click then stops at once.
    ''' </summary>
    Private Sub BtnSelectXlsFile_Click(sender As Object, e As EventArgs) Handles BtnSelectXlsFile.Click
        With OpenFileDialog1
            .Filter = "Excel Office|*.xls;*.xlsx"
            .FileName = ""
            .ShowDialog()
            TxtSelectXlsFile.Text = .FileName
        End With
    End Sub
    ''' <summary>
    ''' Sets 18 columns but gives headers and widths to the first eight only, picked by LANG; a LANG
    ''' other than 0 or 1 leaves default headers. The column count also caps how many sheet columns
    ''' Button1_Click copies.
    ''' </summary>
    Private Sub Dgv1Prepare()
        DGV1.ColumnCount = 18
        If LANG = 0 Then ' ARABIC
            DGV1.Columns(0).HeaderText = "كود الصنف"
            DGV1.Columns(0).Width = 80
            DGV1.Columns(1).HeaderText = "اسم الصنف/AR"
            DGV1.Columns(1).Width = 150
            DGV1.Columns(2).HeaderText = "اسم الصنف/EN"
            DGV1.Columns(2).Width = 150
            DGV1.Columns(3).HeaderText = "تكلفة"
            DGV1.Columns(3).Width = 80
            DGV1.Columns(4).HeaderText = "وحدة مفرد"
            DGV1.Columns(4).Width = 80
            DGV1.Columns(5).HeaderText = "سعر"
            DGV1.Columns(5).Width = 80
            DGV1.Columns(6).HeaderText = "اقل سعر"
            DGV1.Columns(6).Width = 80
            DGV1.Columns(7).HeaderText = "ضريبة"
            DGV1.Columns(7).Width = 55
        ElseIf LANG = 1 Then ' English
            DGV1.Columns(0).HeaderText = "Item Code"
            DGV1.Columns(0).Width = 80
            DGV1.Columns(1).HeaderText = "ItemName/AR"
            DGV1.Columns(1).Width = 150
            DGV1.Columns(2).HeaderText = "ItemName/EN"
            DGV1.Columns(2).Width = 150
            DGV1.Columns(3).HeaderText = "Cost"
            DGV1.Columns(3).Width = 80
            DGV1.Columns(4).HeaderText = "Unit"
            DGV1.Columns(4).Width = 80
            DGV1.Columns(5).HeaderText = "Price"
            DGV1.Columns(5).Width = 80
            DGV1.Columns(6).HeaderText = "Min. Price"
            DGV1.Columns(6).Width = 80
            DGV1.Columns(7).HeaderText = "VAT"
            DGV1.Columns(7).Width = 55
        End If
    End Sub
    ''' <summary>
    ''' Win32 call that writes the id of the process owning a window into lpdwProcessId by
    ''' reference; used to find the Excel process started below so it can be ended afterwards.
    ''' </summary>
    Private Declare Function GetWindowThreadProcessId Lib "user32.dll" (hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer

    ''' <summary>
    ''' Runs in a fixed order: status, progress reset, columns rebuilt, Excel started and its
    ''' process id recorded, workbook opened and cells copied, workbook closed and Excel quit in
    ''' Finally, then that process killed by id.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Trim(TxtSelectXlsFile.Text) = "" Then
            Exit Sub
        End If
        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "قراءة ملف الاكسل ... بداية " & Now
        Else
            LblInfo.Text = "Read Excel file ... start " & Now
        End If
        ' The copy loop runs on the UI thread, so Refresh is needed to paint the label before the
        ' work starts.
        LblInfo.Refresh()
        Prg1.Visible = True
        Prg1.Minimum = 0
        Prg1.Value = 0

        Dim rFile As String = Trim(TxtSelectXlsFile.Text)
        Dim rowind, colind As Integer
        Dim strval As String
        With DGV1
            .Columns.Clear()
            Dgv1Prepare()
            If rFile <> "" Then
                Dim oExcel As New Microsoft.Office.Interop.Excel.Application
                Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks
                Dim oBook As Microsoft.Office.Interop.Excel.Workbook
                Dim oSheets As Microsoft.Office.Interop.Excel.Sheets
                Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet
                Dim oRange As Microsoft.Office.Interop.Excel.Range
                'Start Excel and get Application object.
                Dim excelPid As Integer = 0
                Try
                    ' The Excel main window handle leads to its process id; if this fails,
                    ' excelPid stays 0 and the kill step below is skipped.
                    GetWindowThreadProcessId(New IntPtr(oExcel.Hwnd), excelPid)
                Catch ex As Exception
                End Try

                'Open existing workbook and static cell values
                oBooks = oExcel.Workbooks
                Try
                oBook = oBooks.Open(rFile)
                'Taking the first sheet, assuming that data you need is in it 
                oSheet = oBook.Worksheets(1)
                'Get the whole used data range in the worksheet
                oRange = oSheet.UsedRange
                ' Only the counts of the used range are taken; cells are then read by position
                ' starting from A1.
                If oRange.Columns.Count > 0 Then
                    If oRange.Rows.Count > 0 Then
                        ' One grid row per sheet row besides the grid's new row, which keeps no
                        ' value set on it.
                        .RowCount = oRange.Rows.Count + 1
                        ' Value rises by one per sheet row, so it ends exactly at Maximum.
                        Prg1.Maximum = oRange.Rows.Count
                        For rowind = 1 To oRange.Rows.Count
                            ' The grid has 18 columns from Dgv1Prepare, so sheet columns past
                            ' the 18th are not copied.
                            For colind = 1 To Math.Min(oRange.Columns.Count, .ColumnCount)
                                ' Text is the cell's displayed, formatted text, so a cell showing
                                ' 1,250.00 arrives as the string "1,250.00" and a blank cell as an
                                ' empty string.
                                strval = oSheet.Cells(rowind, colind).Text
                                ' Excel indexes from 1 and the grid from 0, so sheet cell (1,1)
                                ' lands in grid row 0, cell 0.
                                DGV1.Rows(rowind - 1).Cells(colind - 1).Value = strval.ToString
                            Next
                            Prg1.Refresh()
                            Prg1.Value += 1
                            Prg1.Refresh()
                        Next
                    End If
                End If
                Finally
                ' Runs even when Open or the copy loop throws; oBook is still Nothing if Open
                ' failed, so Close is skipped.
                If oBook IsNot Nothing Then oBook.Close()
                'Releases the variables
                oExcel.Quit()
                End Try
                ' Dropping the references lets the COM objects go, but the kill below is what ends
                ' the process.
                oSheet = Nothing
                oBooks = Nothing
                oBook = Nothing
                oExcel = Nothing
                ' This ends only the Excel process started above, if it is still running.
                If excelPid <> 0 Then
                    Try
                        ' Throws if the process has already exited, which is why errors are
                        ' swallowed.
                        System.Diagnostics.Process.GetProcessById(excelPid).Kill()
                    Catch ex As Exception
                    End Try
                End If
            Else
                MessageBox.Show("Pls. input correct attributes", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End With

        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "قراءة ملف الاكسل ... نهاية " & Now
        Else
            LblInfo.Text = "Read Excel file ... End " & Now
        End If
        LblInfo.Refresh()
        Exit Sub
    End Sub
    ''' <summary>
    ''' Runs on any close of this form, including the one from BtnExt_Click.
    ''' </summary>
    Private Sub Form95_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub Form97_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
    End Sub
    ''' <summary>
    ''' The light blue header style goes only to the columns that exist at load; columns that
    ''' Button1_Click rebuilds later do not get it from here.
    ''' </summary>
    Private Sub Form95_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        windno(95) = 1
        Dim DGV1STYL As New DataGridViewCellStyle
        DGV1STYL.BackColor = Color.LightBlue
        For scol As Integer = 0 To DGV1.ColumnCount - 1
            DGV1.Columns(scol).HeaderCell.Style = DGV1STYL
        Next
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The Save button only runs BtnSave_Click01.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        BtnSave_Click01()
    End Sub
    ''' <summary>
    ''' For each row with a non-empty first cell, looks up that trimmed value in the table named
    ''' "COD" plus Brn_NO. Each match paints the row purple, and one message covers all matches.
    ''' </summary>
    Private Sub CustomerMove01()
        Dim Dname As String = ""
        Dim TCHR01 As String = ""
        Dim aname As String = ""
        Dim UNITES2 As String = ""
        Dim UNITES3 As String = ""
        Dim sprice As String = ""
        Dim tprice As String = ""
        Dim VAT As String = ""
        Dim Fprice As String = ""
        Dim flagsave As Boolean = False
        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "حفظ الاصنــاف ... بداية " & Now
        Else
            LblInfo.Text = "Save items ... start" & Now
        End If
        LblInfo.Refresh()
        Dim cn As New OleDbConnection
        Dim cmdd As New System.Data.OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim Tb1 As New DataTable
        cn = New OleDb.OleDbConnection(SqlProviderStr)
        cn.Open()
        ' The grid's new row has Nothing in its cells, so the checks below skip it.
        For xro As Integer = 0 To DGV1.RowCount - 1
            If DGV1.Rows(xro).Cells(0).Value IsNot Nothing Then
                If DGV1.Rows(xro).Cells(0).Value IsNot System.DBNull.Value Then
                    If String.IsNullOrEmpty(DGV1.Rows(xro).Cells(0).Value.ToString) = False Then
                        ' OleDb binds "?" by position, so "@Dname" is only a label; the single
                        ' AddWithValue fills the single placeholder.
                        da = New System.Data.OleDb.OleDbDataAdapter("SELECT Dname FROM COD" & Brn_NO & " WHERE Dname = ? ", cn)
                        da.SelectCommand.Parameters.AddWithValue("@Dname", Trim(DGV1.Rows(xro).Cells(0).Value))
                        Tb1 = New DataTable("CustTbl")
                        da.Fill(Tb1)
                        If Tb1.Rows.Count > 0 Then
                            DGV1.Rows(xro).DefaultCellStyle.BackColor = Color.Purple
                            flagsave = True
                        End If
                        Tb1.Clear()
                        da.Dispose()
                    End If
                End If
            End If
        Next
        ' One alert for the whole scan, however many rows matched.
        If flagsave Then
            MsgBox("ارقام حسابات مكرره " & vbCrLf & "Duplicate account numbers", MsgBoxStyle.OkOnly, "رسالة تنبيه .. Alert Message")
        End If
        ' This closing status is written whether or not any match was found.
        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "حفظ الاصنــاف ... خطأ " & Now
        Else
            LblInfo.Text = "Save Item ... Error" & Now
        End If
        LblInfo.Refresh()
    End Sub
    Private Sub BtnExt_Click(sender As Object, e As EventArgs) Handles BtnExt.Click
        Me.Close()
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.Click
        Dim BBN As String = Trim(Lbl1.Text)
        TransToExc(DGV1, BBN)
    End Sub
    ''' <summary>
    ''' Checks each grid row's first cell against DefCars.CarLwhaNo and paints matching rows purple.
    ''' The scan starts at row 2, so the first two sheet rows are never checked. If a query throws,
    ''' Finally still disposes the connection, but the exception then leaves the method, so neither
    ''' the alert nor the closing status is shown.
    ''' </summary>
    Private Sub BtnSave_Click01()
        Dim Dname As String = ""
        Dim TCHR01 As String = ""
        Dim aname As String = ""
        Dim UNITES2 As String = ""
        Dim UNITES3 As String = ""
        Dim sprice As String = ""
        Dim tprice As String = ""
        Dim VAT As String = ""
        Dim Fprice As String = ""
        Dim spricedS As String = ""
        Dim spriceC As String = ""
        Dim tpricecoll As String = ""
        Dim FpriceColll As String = ""
        Dim flagsave As Boolean = False
        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "حفظ الاصنــاف ... بداية " & Now
        Else
            LblInfo.Text = "Save items ... start" & Now
        End If
        LblInfo.Refresh()
        Dim cn As New OleDbConnection
        Dim cmdd As New System.Data.OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim Tb1 As New DataTable
        cn = New OleDb.OleDbConnection(SqlProviderStr)
        cn.Open()
        Try
        ' Index 2 is the third grid row; with a header in sheet row 1, sheet rows 1 and 2 are both
        ' skipped.
        For xro As Integer = 2 To DGV1.RowCount - 1
            If DGV1.Rows(xro).Cells(0).Value IsNot Nothing Then
                If DGV1.Rows(xro).Cells(0).Value IsNot System.DBNull.Value Then
                    If String.IsNullOrEmpty(DGV1.Rows(xro).Cells(0).Value.ToString) = False Then
                        da = New System.Data.OleDb.OleDbDataAdapter("SELECT CarLwhaNo FROM DefCars where CarLwhaNo = ? ", cn)
                        ' Trim turns the cell's Object value into a string before it is bound to
                        ' the "?" placeholder.
                        da.SelectCommand.Parameters.AddWithValue("@CarLwhaNo", Trim(DGV1.Rows(xro).Cells(0).Value))
                        Tb1 = New DataTable("CustTbl")
                        da.Fill(Tb1)
                        ' Any returned row means the value already exists in DefCars.
                        If Tb1.Rows.Count > 0 Then
                            DGV1.Rows(xro).DefaultCellStyle.BackColor = Color.Purple
                            flagsave = True
                        End If
                        Tb1.Clear()
                        da.Dispose()
                    End If
                End If
            End If
        Next
        Finally
            ' Disposing also closes the connection opened above, on both the normal and the
            ' failing path.
            cn.Dispose()
        End Try
        If flagsave Then
            MsgBox("ارقام لوحات مكرره " & vbCrLf & "Duplicate number plates", MsgBoxStyle.OkOnly, "رسالة تنبيه .. Alert Message")
        End If
        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "حفظ الاصنــاف ... خطأ " & Now
        Else
            LblInfo.Text = "Save Item ... Error " & Now
        End If
        LblInfo.Refresh()
    End Sub

    ''' <summary>
    ''' Same scan as CustomerMove01, against the "COD" plus Brn_NO table, with the same single alert
    ''' and closing status.
    ''' </summary>
    Private Sub BtnSavee()
        Dim Dname As String = ""
        Dim TCHR01 As String = ""
        Dim aname As String = ""
        Dim UNITES2 As String = ""
        Dim UNITES3 As String = ""
        Dim sprice As String = ""
        Dim tprice As String = ""
        Dim VAT As String = ""
        Dim Fprice As String = ""
        Dim flagsave As Boolean = False
        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "حفظ الاصنــاف ... بداية " & Now
        Else
            LblInfo.Text = "Save items ... start " & Now
        End If
        LblInfo.Refresh()
        Dim cn As New OleDbConnection
        Dim cmdd As New System.Data.OleDb.OleDbCommand
        Dim da As New OleDb.OleDbDataAdapter
        Dim Tb1 As New DataTable
        cn = New OleDb.OleDbConnection(SqlProviderStr)
        cn.Open()
        For xro As Integer = 0 To DGV1.RowCount - 1
            If DGV1.Rows(xro).Cells(0).Value IsNot Nothing Then
                If DGV1.Rows(xro).Cells(0).Value IsNot System.DBNull.Value Then
                    If String.IsNullOrEmpty(DGV1.Rows(xro).Cells(0).Value.ToString) = False Then
                        da = New System.Data.OleDb.OleDbDataAdapter("SELECT Dname FROM COD" & Brn_NO & " WHERE Dname = ? ", cn)
                        da.SelectCommand.Parameters.AddWithValue("@Dname", Trim(DGV1.Rows(xro).Cells(0).Value))
                        Tb1 = New DataTable("CustTbl")
                        da.Fill(Tb1)
                        If Tb1.Rows.Count > 0 Then
                            DGV1.Rows(xro).DefaultCellStyle.BackColor = Color.Purple
                            flagsave = True
                        End If
                        Tb1.Clear()
                        da.Dispose()
                    End If
                End If
            End If
        Next
        If flagsave Then
            MsgBox("ارقام حسابات مكرره " & vbCrLf & "Duplicate account numbers", MsgBoxStyle.OkOnly, "رسالة تنبيه .. Alert Message")
        End If
        LblInfo.Text = ""
        If LANG = 0 Then
            LblInfo.Text = "حفظ الاصنــاف ... خطأ " & Now
        Else
            LblInfo.Text = "Save Item ... Error " & Now
        End If
        LblInfo.Refresh()
    End Sub

    ''' <summary>
    ''' Walks every row and puts fixed text into cells 4 and 5 only when they hold an empty string.
    ''' Blank sheet cells copied by Button1_Click are stored as "" and get filled, while the new
    ''' row's cells hold Nothing and are left alone.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Any failing statement is skipped and the loop goes on with the next one, so a bad row
        ' does not stop the pass.
        On Error Resume Next
        For XXB As Integer = 0 To DGV1.RowCount - 1
            Button2.Text = ""
            ' The row index is converted to text and shown on the button as progress; Refresh
            ' paints it during the loop.
            Button2.Text = XXB
            Button2.Refresh()
            If DGV1.Rows(XXB).Cells(4).Value IsNot Nothing Then
                If DGV1.Rows(XXB).Cells(4).Value IsNot System.DBNull.Value Then
                    If String.IsNullOrEmpty(DGV1.Rows(XXB).Cells(4).Value.ToString) = False Then
                    Else
                        DGV1.Rows(XXB).Cells(4).Value = "01/01/2000"
                    End If
                End If
            End If

            If DGV1.Rows(XXB).Cells(5).Value IsNot Nothing Then
                If DGV1.Rows(XXB).Cells(5).Value IsNot System.DBNull.Value Then
                    If String.IsNullOrEmpty(DGV1.Rows(XXB).Cells(5).Value.ToString) = False Then
                    Else
                        DGV1.Rows(XXB).Cells(5).Value = "01/01/2000"
                    End If
                End If
            End If
        Next
    End Sub
End Class
