Imports System.Data.OleDb

''' <summary>
''' Copies the first worksheet of a chosen Excel workbook into the grid and then writes the grid's
''' rows as new items into the branch's Itms and Whs tables, whose names end in Brn_NO. The user
''' picks a file, reads it, then saves. Saving works only from what the grid holds, so edits made in
''' the grid after reading are what get stored. Saving looks up the parent once to get the level and
''' parent name shared by every new row, then checks and inserts row by row on one open connection.
''' Both handlers send exceptions through ShowErr.
''' </summary>
Public Class Form95
    ' Items imported from an Excel sheet. The sheet's columns are those of the grid: code, Arabic
    ' name, English name, cost, unit, price, lowest price and VAT percent; its first row holds
    ' the headings. Each new code becomes an item under the parent item group TxtItmParNo (with
    ' its row in Whs); codes that already exist are marked purple and left as they are.

    Private Sub Form95_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dgv1Prepare()
        Prg1.Visible = False
    End Sub

    ''' <summary>
    ''' Clearing the columns also drops any rows, so each read starts from an empty grid. Headings
    ''' are Arabic when LANG is 0 and English otherwise.
    ''' </summary>
    Private Sub Dgv1Prepare()
        DGV1.Columns.Clear()
        DGV1.ColumnCount = 8
        Dim Heads() As String = If(LANG = 0, New String() {"كود الصنف", "اسم الصنف/AR", "اسم الصنف/EN", "تكلفة", "وحدة مفرد", "سعر", "اقل سعر", "ضريبة"}, _
                                             New String() {"Item Code", "ItemName/AR", "ItemName/EN", "Cost", "Unit", "Price", "Min. Price", "VAT"})
        Dim Widths() As Integer = {80, 150, 150, 80, 80, 80, 80, 55}
        For c As Integer = 0 To 7
            DGV1.Columns(c).HeaderText = Heads(c)
            DGV1.Columns(c).Width = Widths(c)
        Next
    End Sub

    Private Sub BtnSelectXlsFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSelectXlsFile.Click
        With OpenFileDialog1
            .Filter = "Excel Office|*.xls;*.xlsx"
            ' Resetting the name means a cancelled dialog leaves the text box empty, and BtnRead
            ' then does nothing.
            .FileName = ""
            .ShowDialog()
            TxtSelectXlsFile.Text = .FileName
        End With
    End Sub

    Private Sub BtnRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRead.Click
        Try
            If Trim(TxtSelectXlsFile.Text) = "" Then Exit Sub
            LblInfo.Text = If(LANG = 0, "قراءة ملف الاكسل ... بداية ", "Read Excel file ... start ") & Now
            LblInfo.Refresh()
            Dgv1Prepare()
            ' Runs Excel itself through interop, so Excel must be installed on the machine.
            Dim oExcel As New Microsoft.Office.Interop.Excel.Application
            Dim oBooks As Microsoft.Office.Interop.Excel.Workbooks = oExcel.Workbooks
            Dim oBook As Microsoft.Office.Interop.Excel.Workbook = oBooks.Open(Trim(TxtSelectXlsFile.Text))
            Dim oSheet As Microsoft.Office.Interop.Excel.Worksheet = oBook.Worksheets(1)
            Dim oRange As Microsoft.Office.Interop.Excel.Range = oSheet.UsedRange
            If oRange.Rows.Count > 0 And oRange.Columns.Count > 0 Then
                ' The grid gets one row beyond the sheet's used rows. That row stays empty and is
                ' skipped on save because its code is blank.
                DGV1.RowCount = oRange.Rows.Count + 1
                Prg1.Visible = True
                Prg1.Maximum = oRange.Rows.Count
                Prg1.Value = 0
                For rowind As Integer = 1 To oRange.Rows.Count
                    ' Columns past the eighth are ignored. Missing columns leave cells empty,
                    ' which Val later turns into 0.
                    For colind As Integer = 1 To Math.Min(8, oRange.Columns.Count)
                        ' Text is the cell as Excel displays it, so formatted numbers arrive with
                        ' their display formatting.
                        DGV1.Rows(rowind - 1).Cells(colind - 1).Value = oSheet.Cells(rowind, colind).Text.ToString
                    Next
                    Prg1.Value += 1
                Next
            End If
            oBook.Close()
            oExcel.Quit()
            Prg1.Visible = False
            LblInfo.Text = If(LANG = 0, "قراءة ملف الاكسل ... نهاية ", "Read Excel file ... End ") & Now
        Catch ex As Exception
            Prg1.Visible = False
            ShowErr(ex, "BtnRead_Click")
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSave.Click
        Try
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            ' With no parent given, items go in at level 1 with an empty parent name.
            Dim ParName As String = "", TLevel As Integer = 1
            If Trim(TxtItmParNo.Text) <> "" Then
                Dim da As New OleDbDataAdapter("Select ItmName1 , DLevel From Itms" & Brn_NO & " Where ItmNo = ?", cn)
                da.SelectCommand.Parameters.AddWithValue("?", Trim(TxtItmParNo.Text))
                Dim dt As New DataTable("CustTbl")
                da.Fill(dt)
                da.Dispose()
                If dt.Rows.Count = 0 Then
                    MsgBox("الصنف الاب غير موجود" & vbCrLf & "The parent item does not exist", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                    cn.Close()
                    Exit Sub
                End If
                ParName = dt.Rows(0).Item("ItmName1").ToString
                ' A parent at DLevel 2 gives every imported item level 3.
                TLevel = Val(dt.Rows(0).Item("DLevel").ToString) + 1
            End If
            Dim Saved As Integer = 0, Dup As Integer = 0
            ' Row 0 is the sheet's heading row.
            For xro As Integer = 1 To DGV1.RowCount - 1
                Dim c() As String = New String(7) {}
                For k As Integer = 0 To 7
                    c(k) = Trim(Convert.ToString(DGV1.Rows(xro).Cells(k).Value))
                Next
                If c(0) = "" Then Continue For
                ' Each row is checked just before it is inserted. A code that appears twice in the
                ' sheet is saved the first time and counted as a duplicate the second time.
                Dim da As New OleDbDataAdapter("Select ItmNo From Itms" & Brn_NO & " Where ItmNo = ?", cn)
                da.SelectCommand.Parameters.AddWithValue("?", c(0))
                Dim dt As New DataTable("CustTbl")
                da.Fill(dt)
                da.Dispose()
                If dt.Rows.Count > 0 Then
                    DGV1.Rows(xro).DefaultCellStyle.BackColor = Color.Purple
                    Dup += 1
                    Continue For
                End If
                Dim cmd As New OleDbCommand("Insert Into Itms" & Brn_NO & " (ItmNo , DLevel , ItmName1 , ItmName2 , ItmType , ItmCost , ItmCPrice , ItmUNIT1 , ItmUNITF1 , ItmSPRICE1 , ItmLPRICE1 , ItmCode1 , ChkRVat , VatRPer , ItmParNo , ItmParName) Values (? , ? , ? , ? , 0 , ? , ? , ? , 1 , ? , ? , ? , ? , ? , ? , ?)", cn)
                ' OleDb binds parameters by position, so this list must follow the placeholder
                ' order. ItmType 0 and ItmUNITF1 1 are literals and take no parameter. The cost
                ' fills both ItmCost and ItmCPrice, and the code is reused as ItmCode1. A VAT cell
                ' of "15" stores ChkRVat 1 and VatRPer 15, while an empty or non-numeric cell
                ' stores 0 and 0.
                For Each v As Object In New Object() {c(0), TLevel, c(1), c(2), Val(c(3)), Val(c(3)), c(4), Val(c(5)), Val(c(6)), c(0), If(Val(c(7)) <> 0, 1, 0), Val(c(7)), Trim(TxtItmParNo.Text), ParName}
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
                ' Each new item also gets a Whs row with the same code and parent.
                cmd = New OleDbCommand("Insert Into Whs" & Brn_NO & " (ItmNo , ItmParNo , ItmParName , ItmName1 , ItmName2) Values (? , ? , ? , ? , ?)", cn)
                For Each v As Object In New Object() {c(0), Trim(TxtItmParNo.Text), ParName, c(1), c(2)}
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                Saved += 1
            Next
            cn.Close()
            ' The counts cover only this run. Rows with blank codes are in neither count.
            LblInfo.Text = If(LANG = 0, "تم حفظ " & Saved & " صنف ، مكرر " & Dup, Saved & " items saved, " & Dup & " duplicates") & "  " & Now
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnExt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExt.Click
        Me.Close()
    End Sub

    Private Sub Form95_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs however the form closes, not only from BtnExt.
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ' Passes the message in quotes, the form title joined to the procedure name, and the text
        ' of the trace after its last "e", trimmed.
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
