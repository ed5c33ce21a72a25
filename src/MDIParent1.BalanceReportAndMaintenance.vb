' Builds the analytical account balance report into the Form8 grid, and opens a few MDI child
' windows from the main parent form. IAIREPORT works through ADODB in three passes. It lays out
' the grid columns from the IAIDES description rows, copies every non-secondary account of the
' branch table COD<Brn_NO> into IAIDATA while summing its balance columns into the shared M1SC
' fields, then reads IAIDATA back into grid rows followed by one total row. IAIREPORTSql does the
' same job on the database server: it creates a temporary table, fills it with one INSERT…SELECT
' and leaves layout and filling to RepGridBuilt01. The remaining handlers show Form44 or Form10 as
' children and send any exception to ERROR_CODE.
Imports System.ComponentModel
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' No return value is ever assigned, so callers get Nothing; the results are the filled Form8
    ''' grid, the M1SC sums and REPORT_NO.
    ''' </summary>
    Public Function IAIREPORT() As Object
        ' KillTempFile supplies the temp file name. A blank name stops the report before Form8 or
        ' any connection is touched.
        Dim i As String = KillTempFile("IAIDATA")
        If Trim(i) <> "" Then
            FileCopy(DATA_PATH & "\IAIDATA.mdb", Temp_Path & "\" & i)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.Critical, "رسالة تنبيه .. ALert Message")
            Exit Function
        End If
        ' Form8 stays minimized while it is being filled and is restored only once the grid is
        ' complete.
        Form8.TxtTemp.Text = i
        Form8.MdiParent = Me
        Form8.WindowState = FormWindowState.Minimized
        Form8.DGV1.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.White)
        Form8.DGV1.RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
        Form8.DGV1.ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold)
        Dim con As New ADODB.Connection
        con.Open(SqlProviderStr)
        Form8.TxtDesFile.Text = "IAIDES01"
        Form8.TxtDesTbl.Text = "IAIDES"
        Dim rsDes As New ADODB.Recordset
        With rsDes
            .Open("SELECT COUNT(*) AS COLNO  FROM IAIDES", con, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            ' The column count equals the number of IAIDES rows, so the n-th description row
            ' returned by the next query configures column n; the loop below depends on this
            ' pairing.
            Form8.DGV1.ColumnCount = CInt(Val(.Fields("COLNO").Value))
            .Close()
            .Open("SELECT * FROM IAIDES", con, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            Dim colIdx As Integer
            If .BOF And .EOF Then
            Else
                .MoveFirst()
                colIdx = 0
                Do While Not .EOF
                    ' LANG 0 uses the Arabic header HEADA1 and falls back to HEADA when it is
                    ' blank; LANG 1 uses the English pair HEADE1/HEADE. Any other LANG keeps the
                    ' default header.
                    If LANG = 0 Then
                        If Trim(.Fields("HEADA1").Value.ToString) <> "" Then
                            Form8.DGV1.Columns(colIdx).HeaderText = Trim(.Fields("HEADA1").Value)
                        Else
                            Form8.DGV1.Columns(colIdx).HeaderText = Trim(.Fields("HEADA").Value.ToString)
                        End If
                    ElseIf LANG = 1 Then
                        If Trim(.Fields("HEADE1").Value.ToString) <> "" Then
                            Form8.DGV1.Columns(colIdx).HeaderText = Trim(.Fields("HEADE1").Value)
                        Else
                            Form8.DGV1.Columns(colIdx).HeaderText = Trim(.Fields("HEADE").Value.ToString)
                        End If
                    End If
                    If Trim(.Fields("WIDTH").Value.ToString) <> "" Then Form8.DGV1.Columns(colIdx).Width = CInt(Val(.Fields("WIDTH").Value))
                    ' A nonzero SDIS shows the column and zero hides it; a blank SDIS or WIDTH
                    ' keeps the grid default.
                    If Trim(.Fields("SDIS").Value.ToString) <> "" Then Form8.DGV1.Columns(colIdx).Visible = Val(.Fields("SDIS").Value) <> 0
                    colIdx += 1
                    .MoveNext()
                Loop
            End If
            .Close()
        End With
        con.Close()
        Dim con2 As New ADODB.Connection
        Dim rsData As New ADODB.Recordset
        Dim con3 As New ADODB.Connection
        Dim rsCod As New ADODB.Recordset
        Try
        con2.Open(SqlProviderStr)
        rsData.Open("SELECT * FROM IAIDATA", con2, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
        Dim total1 As Single
        Dim total2 As Single
        total1 = 0
        total2 = 0
        con3.Open(SqlProviderStr)
        With rsCod
            ' The DSECONDRY = 0 filter is used for the count, the copy and the sums, so the total
            ' row covers exactly the rows listed. The count only sizes the progress bar.
            .Open("SELECT COUNT(*) AS EDR FROM COD" & Brn_NO & " WHERE DSECONDRY = 0", con3, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            Dim recNo As Integer
            Dim colNo As Integer
            If .BOF And .EOF Then
            Else
                TPrg1.Minimum = 0
                TPrg1.Maximum = CInt(Val(.Fields("EDR").Value))
                TPrg1.Value = 0
                TPrg1.Visible = True
                .Close()
                .Open("SELECT * FROM COD" & Brn_NO & " WHERE DSECONDRY = 0  ORDER BY DCODE1", con3, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                If Not .EOF Then .MoveFirst()
                recNo = 1
                colNo = 0
                Do While Not .EOF
                    rsData.AddNew()
                    ' Source fields that are blank are left unset on the new IAIDATA row rather
                    ' than written as empty text.
                    If Trim(.Fields("DCODE1").Value) <> "" Then rsData.Fields("DCODE1").Value = .Fields("DCODE1").Value.ToString
                    If Trim(.Fields("DCODE2").Value.ToString) <> "" Then rsData.Fields("DCODE2").Value = .Fields("DCODE2").Value.ToString
                    If Trim(.Fields("DNAME").Value) <> "" Then rsData.Fields("DNAME").Value = .Fields("DNAME").Value
                    If Trim(.Fields("DOLDACC").Value) <> "" Then rsData.Fields("DOLDACC").Value = .Fields("DOLDACC").Value
                    If Trim(.Fields("DDACC").Value) <> "" Then rsData.Fields("DDACC").Value = .Fields("DDACC").Value
                    If Trim(.Fields("DCACC").Value) <> "" Then rsData.Fields("DCACC").Value = .Fields("DCACC").Value
                    rsData.Update()
                    recNo += 1
                    .MoveNext()
                    TPrg1.Value += 1
                    ' The bar hides once Value reaches Maximum; with 3 accounts it hides right
                    ' after the third row is copied.
                    If Not (TPrg1.Value < TPrg1.Maximum) Then TPrg1.Visible = False
                Loop
            End If
            .Close()
            ' The totals are summed from the source table with the same filter rather than added
            ' up from the grid. The globals are reset to 0 first, so a NULL sum (no matching rows)
            ' leaves them at zero.
            .Open("SELECT  SUM(DOLDACC) AS S2 , SUM(DDACC) AS S3 , SUM(DCACC) AS S4 , SUM(DOLDACC1) AS S6 ,  SUM(DOLDACC2) AS S7 FROM COD" & Brn_NO & " WHERE DSECONDRY = 0  ", con3, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            M1SC2 = 0
            M1SC3 = 0
            M1SC4 = 0
            M1SC6 = 0
            M1SC7 = 0
            If Not IsDBNull(.Fields("S2").Value) Then M1SC2 = CDbl(.Fields("S2").Value)
            If Not IsDBNull(.Fields("S3").Value) Then M1SC3 = CDbl(.Fields("S3").Value)
            If Not IsDBNull(.Fields("S4").Value) Then M1SC4 = CDbl(.Fields("S4").Value)
        End With
        Finally
            ' State is nonzero while a recordset or connection is open, so these lines close
            ' whatever was opened, even when the copy throws part way through.
            If rsCod.State <> 0 Then rsCod.Close()
            If rsData.State <> 0 Then rsData.Close()
            If con2.State <> 0 Then con2.Close()
            If con3.State <> 0 Then con3.Close()
        End Try
        Dim con4 As New ADODB.Connection
        con4.Open(SqlProviderStr)
        Dim rsRep As New ADODB.Recordset
        With rsRep
            .Open("SELECT COUNT(*) AS RONO FROM IAIDATA", con4, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            ' With no rows in IAIDATA, Form8 is closed and no report is shown.
            If Val(.Fields("RONO").Value) = 0 Then
                MsgBox("لا توجد بيانات", MsgBoxStyle.Critical)
                Form8.Close()
                .Close()
                con4.Close()
            Else
                TPrg1.Minimum = 0
                TPrg1.Maximum = CInt(Val(.Fields("RONO").Value))
                TPrg1.Value = 0
                TPrg1.Visible = True
                ' One extra row holds the totals. For example, 4 records give 5 rows: indices 0–3
                ' for data and 4 for the total.
                Form8.DGV1.RowCount = CInt(Val(.Fields("RONO").Value) + 1)
                .Close()
                .Open("SELECT * FROM IAIDATA", con4, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                .MoveFirst()
                Dim rowIdx As Integer = 0
                Do While Not .EOF
                    ' Cells 0–5 are hard-coded as code, name, opening balance, debit, credit and
                    ' current balance, so the IAIDES layout must define at least six columns.
                    If Trim(.Fields("DCODE1").Value.ToString) <> "" Then Form8.DGV1.Rows(rowIdx).Cells(0).Value = .Fields("DCODE1").Value
                    If Trim(.Fields("DNAME").Value.ToString) <> "" Then Form8.DGV1.Rows(rowIdx).Cells(1).Value = .Fields("DNAME").Value
                    If Trim(.Fields("DOLDACC").Value) <> "" Then Form8.DGV1.Rows(rowIdx).Cells(2).Value = FUN_BALNCE(CDbl(.Fields("DOLDACC").Value))
                    If Trim(.Fields("DDACC").Value) <> "" Then Form8.DGV1.Rows(rowIdx).Cells(3).Value = FormatNumber(Val(.Fields("DDACC").Value), CInt(DECIMAL_NO))
                    If Trim(.Fields("DCACC").Value) <> "" Then Form8.DGV1.Rows(rowIdx).Cells(4).Value = FormatNumber(Val(.Fields("DCACC").Value), CInt(DECIMAL_NO))
                    ' Current balance is opening + credit − debit. For example, 100 + (50 − 30) =
                    ' 120 is passed to FUN_BALNCE.
                    Form8.DGV1.Rows(rowIdx).Cells(5).Value = FUN_BALNCE(CDbl(.Fields("DOLDACC").Value + (.Fields("DCACC").Value - .Fields("DDACC").Value)))
                    rowIdx += 1
                    .MoveNext()
                    TPrg1.Value += 1
                    If Not (TPrg1.Value < TPrg1.Maximum) Then TPrg1.Visible = False
                Loop
                ' After the loop, rowIdx equals the record count and points at the spare row
                ' reserved above.
                Form8.DGV1.Rows(rowIdx).Cells(0).Value = "****"
                If LANG = 0 Then
                    Form8.DGV1.Rows(rowIdx).Cells(1).Value = "الاجمــــالي"
                Else
                    Form8.DGV1.Rows(rowIdx).Cells(1).Value = "Total"
                End If
                Form8.DGV1.Rows(rowIdx).Cells(2).Value = FUN_BALNCE(M1SC2)
                Form8.DGV1.Rows(rowIdx).Cells(3).Value = FormatNumber(M1SC3, CInt(DECIMAL_NO))
                Form8.DGV1.Rows(rowIdx).Cells(4).Value = FormatNumber(M1SC4, CInt(DECIMAL_NO))
                ' The total balance uses the same opening + credit − debit formula, applied to the
                ' column sums.
                Form8.DGV1.Rows(rowIdx).Cells(5).Value = FUN_BALNCE(M1SC2 + M1SC4 - M1SC3)
                .Close()
                con4.Close()
                ' FORMZ is hidden and Form8 restored only on the path where data exists; REPORT_NO
                ' is set only here.
                FORMZ.Hide()
                Form8.WindowState = FormWindowState.Normal
                If LANG = 0 Then
                    If LANG = 0 Then
                        Form8.Lbl1.Text = "ارصدة الحسابات التحليلية"
                    Else
                        Form8.Lbl1.Text = "Analytical account balances"
                    End If
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = "individual Accounts Details"
                End If
                If LANG = 0 Then
                    Form8.Text = "ارصدة الحسابات التحليلية"
                Else
                    Form8.Text = "Analytical account balances"
                End If
                Form8.Show()
                REPORT_NO = 2
            End If
        End With
    End Function

    Public Function IAIREPORTSql() As Object
        ' KillTempFileSql supplies the temp table name. The table is created from the script in
        ' SqlCreatFiles\IAIDATA.txt under Sfiles_PATH.
        Dim i As String = KillTempFileSql("IAIDATA")
        If Trim(i) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim(), SqlUserName.Trim(), SqlPwd.Trim(), ReadTotStringFromTxtFile(Sfiles_PATH.Trim() & "\SqlCreatFiles\IAIDATA.txt").Trim(), i.Trim())
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.Critical, "رسالة تنبيه .. ALert Message")
            Exit Function
        End If
        Dim con As New OleDbConnection
        con = New OleDbConnection(SqlProviderStr)
        con.Open()
        Dim cmd As New OleDbCommand
        Dim sql As String = ""
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Form8.TxtDesFile.Text = "IAIDES01"
        Form8.TxtDesTbl.Text = "IAIDES01"
        Form8.TXTHLEVEL.Text = 0
        ' A single server-side statement copies the non-secondary accounts and computes CURBAL
        ' with the same opening + credit − debit rule as the ADODB path.
        sql = "Insert Into " & i.Trim() & " (DCODE1,DCODE2,DNAME,DOLDACC,DDACC,DCACC,        CURBAL     ,DLEVEL)  Select                              DCODE1,DCODE2,DNAME,DOLDACC,DDACC,DCACC,DoldAcc+DcAcc-DdAcc,DLEVEL From Cod" & Brn_NO & " WHERE DSECONDRY = 0 Order By DCode1 ASC "
        cmd = New OleDbCommand(sql, con)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        ' DNum is added after the insert so that every copied row gets a number. The grid below is
        ' read in DCode1 order.
        cmd = New OleDbCommand("Alter table " & i.Trim() & " add DNum int primary key identity(1,1);", con)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        con.Close()
        ' RepGridBuilt01 lays out the grid from the IAIDes description and fills it from the temp
        ' table, ordered by DCode1 and then DNum. The window title is then copied from the menu
        ' item text.
        RepGridBuilt01("IAIDes", "IAIDes", "01", i.Trim(), i.Trim(), 2, "", " ORDER BY DCode1 Asc, DNum Asc")
        Form8.Lbl1.Text = Trim(IAIMenu.Text)
        Form8.Text = Form8.Lbl1.Text
    End Function

    Public Sub DbMaintenance()
        Try
            ' Returns silently while SYS_ENTER_OK is 0. Otherwise each call opens a new Form44
            ' titled from the RecRevSTM menu entry.
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim NewMDIChild As New Form44
            FORMZ.Hide()
            NewMDIChild.Text = GetDocTitleByMrnuName("RecRevSTM")
            NewMDIChild.MdiParent = Me
            NewMDIChild.WindowState = FormWindowState.Normal
            NewMDIChild.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The last argument keeps only the stack-trace text after its final lowercase "e",
            ' trimmed; a trace ending in "ne 57" yields "57".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Two menu items share this handler. DbMaintenance catches its own exceptions, so this catch
    ''' is reached only if something escapes that handler.
    ''' </summary>
    Private Sub مراجعةالتسجيلاتToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RecRevSTM.Click, RecoredRevTSM.Click
        Try
            DbMaintenance()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub SEARCHToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SEARCHToolStripMenuItem1.Click
        Try

            ' Each click creates a new Form10, so several search windows can be open at once.
            Dim NewMDIChild As New Form10
            NewMDIChild.MdiParent = Me
            NewMDIChild.WindowState = FormWindowState.Normal

            NewMDIChild.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
