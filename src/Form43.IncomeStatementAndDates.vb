' Builds an income statement for the current branch and shows it in Form8's grid. The button
' handler copies the account and income-list databases into the temp folder and runs the trial
' balance over either all dates or the From/To range. It then drops account types 1 and 2 and
' copies the remaining level-2-and-deeper rows into IlData through Fill_ILData. When there are
' locations and items, it also values opening and closing stock from temporary item and balance
' copies and adds them as two IlData rows. Finally it lays out grid columns from IlDes, sums
' IlData by account type and adds cost of sales, gross profit and net profit rows, while the radio
' handler keeps the date boxes in line with the chosen period.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class Form43
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' sender.name is late-bound, so the sender must expose a Name member; it is passed on to
    ''' TrialBalanceRep.
    ''' </summary>
    Private Sub BtnIncmLst_Click01(ByVal sender As System.Object, _
                   ByVal e As System.EventArgs)

        Dim DesNamePTDATA As String
        Dim DesNameILDATA As String

        ' KillTempFile returns the name for the temp copy or a blank string; a blank name means no
        ' working copy, so the report stops with a bilingual alert before anything is computed.
        DesNamePTDATA = KillTempFile("PTData1v")
        ImpPTRepName = DesNamePTDATA
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Creat Temp. File                    :" & Now
        If Trim(DesNamePTDATA) <> "" Then
            FileCopy(DATA_PATH & "\PTData1v.mdb", Temp_Path & "\" & DesNamePTDATA & "")
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.Critical, "رسالة تنبيه..Alert Message")
            Exit Sub
        End If
        If RdAll.Checked Then
            ' With All selected, TrialBalanceRep gets mode argument 0 and today's date for both
            ' ends; with Individual it gets mode 1 and the text of the masked date boxes. If
            ' neither is checked, no trial balance runs and the steps below work on the
            ' unprocessed copy.
            TrialBalanceRep(sender.name, DesNamePTDATA, DATA_PATH, Brn_NO, 0, 0, Date.Now, Date.Now)
        ElseIf RdInd.Checked Then
            TrialBalanceRep(sender.name, DesNamePTDATA, DATA_PATH, Brn_NO, 0, 1, MskFrom.Text, MskTo.Text)
        End If
        ' Removes account types 1 and 2 from the temp copy only, so the Fill_ILData calls below
        ' see just the remaining types; the file in DATA_PATH is untouched.
        GeneralOleDbCommand01("DELETE * FROM PtData WHERE DACC_TYPE0 = '1' Or DACC_TYPE0 = '2' ", Temp_Path & "\" & DesNamePTDATA & "")


        ' Same guard as the PTData copy: a blank name ends the report, though by then the PTData
        ' temp copy has already been made and processed.
        DesNameILDATA = KillTempFile("ILDATA")
        If Trim(DesNameILDATA) <> "" Then
            FileCopy(DATA_PATH & "\ILDATA.mdb", Temp_Path & "\" & DesNameILDATA & "")
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.Critical, "رسالة تنبيه..Alert Message")
            Exit Sub
        End If


        ' Each call copies one DACC_TYPE0/DACC_TYPE pair from the trimmed PTData copy into IlData,
        ' tagging the rows with AddStr or DiscStr in ILCase; the pairs are 3/1, 4/2, 3/2, 4/1, 4/3
        ' and 4/4. The summary queries below only read first codes 3, 4 and 11, so any other pair
        ' added here would not reach the statement.
        Fill_ILData(DesNamePTDATA, " PTData", Brn_NO, "3", "1", AddStr, DesNameILDATA)
        'Get the fi & sales discount
        Fill_ILData(DesNamePTDATA, " PTData", Brn_NO, "4", "2", DiscStr, DesNameILDATA)
        'Get the Purches Returns
        Fill_ILData(DesNamePTDATA, " PTData", Brn_NO, "3", "2", AddStr, DesNameILDATA)
        'Get the Purches Discount
        Fill_ILData(DesNamePTDATA, " PTData", Brn_NO, "4", "1", DiscStr, DesNameILDATA)
        'Sales tax higher administration
        Fill_ILData(DesNamePTDATA, " PTData", Brn_NO, "4", "3", DiscStr, DesNameILDATA)
        'Sales tax lolaity
        Fill_ILData(DesNamePTDATA, " PTData", Brn_NO, "4", "4", DiscStr, DesNameILDATA)


        '*************************************************
        '*************************************************
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Get a list of business centers   " & Now
        Dim MLocationNoList As New List(Of String)
        MLocationNoList.Clear()
        ' Location codes join the location type digit with its number, e.g. LOC_TYPE 4 and
        ' WrHouse_NO "7" give "47"; any LOC_TYPE other than 0, 4 or 5 leaves the list empty, which
        ' skips the stock valuation block.
        If LOC_TYPE = 0 Then
            MLocationNoList = GetAllWhsInBranch(Brn_NO, True)
        ElseIf LOC_TYPE = 4 Then
            MLocationNoList.Add(Trim(LOC_TYPE) & Trim(WrHouse_NO))
        ElseIf LOC_TYPE = 5 Then
            MLocationNoList.Add(Trim(LOC_TYPE) & Trim(ShRoom_NO))
        End If

        ' Zero items also skips stock valuation; the opening and closing stock rows then never
        ' reach IlData and their sums below come back empty.
        Dim MITMNO As Double = GetGeneralDoble(DATA_PATH & "\Itms" & Brn_NO & ".Mdb", "Itms", "Select Count(*) As ICt From Itms ", "ICt")
        Dim ItmsBalancCn As OleDbConnection
        Dim ItmsBalancAdpt As OleDbDataAdapter
        Dim ItmsBalancDtTbl As DataTable
        Dim WhsBalnceCn As OleDbConnection
        Dim WhsBalnceAdpt As OleDbDataAdapter
        Dim WhsBalnceDtTbl As DataTable
        If MLocationNoList.Count > 0 And MITMNO > 0 Then

            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Temporary folder: Move the item file .. " & Now
            ' Names carry the branch and a ddhhmmss timestamp with a 12-hour hh, e.g. branch "2"
            ' at 14:03:30 on the 5th gives "\ItmsCalc205020330.Mdb"; the leading backslash is why
            ' the path is built as Temp_Path & name with no separator. A leftover file of the same
            ' name is deleted before the copy.
            Dim ItmFileNmCalc As String = "\ItmsCalc" & Brn_NO & Date.Now.ToString("ddhhmmss") & ".Mdb"
            If File.Exists(Temp_Path & Trim(ItmFileNmCalc)) Then
                Kill(Temp_Path & Trim(ItmFileNmCalc))
            End If
            FileCopy(DATA_PATH & "\Itms" & Brn_NO & ".Mdb", Temp_Path & Trim(ItmFileNmCalc))
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Temporary folder: Move file balances .. " & Now
            Dim WhsFileNmCalc As String = "\WhsCalc" & Brn_NO & Date.Now.ToString("ddhhmmss") & ".Mdb"
            If File.Exists(Temp_Path & Trim(WhsFileNmCalc)) Then
                Kill(Temp_Path & Trim(WhsFileNmCalc))
            End If
            FileCopy(DATA_PATH & "\Whs" & Brn_NO & ".Mdb", Temp_Path & Trim(WhsFileNmCalc))

            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Processing temporary files   " & Now
            If RdAll.Checked Then

                ' All passes Now for both dates and mode 0, Individual passes the From/To text and
                ' mode 3; the two sums below are read from the item copy after this call, so it
                ' must run first.
                FLGoods_PrepTempFile(Now, Now, MLocationNoList, DATA_PATH, Brn_NO, Temp_Path & Trim(WhsFileNmCalc), Temp_Path & Trim(ItmFileNmCalc), "Itms", 0, 0, Nothing)

            ElseIf RdInd.Checked Then
                FLGoods_PrepTempFile(MskFrom.Text, MskTo.Text, MLocationNoList, DATA_PATH, Brn_NO, Temp_Path & Trim(WhsFileNmCalc), Temp_Path & Trim(ItmFileNmCalc), "Itms", 3, 0, Nothing)

            End If

            ' Opening stock is the sum of ISOLDQ × ItmCPrice and closing stock the sum of
            ' QntBlncLstPr × CostLstPr over all items, e.g. items 10 × 5 and 4 × 20 give 130.
            Dim MFgvBlnce As Double = GetGeneralDoble(Temp_Path & Trim(ItmFileNmCalc), "Itms", "Select Sum(ISOLDQ*ItmCPrice) AS M0FGV From Itms ", "M0FGV")
            Dim MLstBlnce As Double = GetGeneralDoble(Temp_Path & Trim(ItmFileNmCalc), "Itms", "Select Sum(QntBlncLstPr*CostLstPr) AS M0LGV From Itms ", "M0LGV")
            ' Both stock rows use DACC_TYPE0 '11' at level 2, with DACC_TYPE '11' for opening and
            ' '12' for closing; the summary queries below select them by exactly these codes. The
            ' Arabic labels name opening and closing goods, and ILCase marks them as addition and
            ' deduction.
            GeneralOleDbCommand01("Insert Into IlData (DACC_TYPE0,DACC_TYPE,DLEVEL,      DNAME      ,DNAME2,CurrNetBalance      ,    AbsCurrBlnce    ,ILCase  )             Values (   '11'   ,   '11'  ,  2   ,'بضاعة اول المده',  ''  ," & MFgvBlnce & " ," & MFgvBlnce & " ,'اضافة' ) ", Temp_Path & "\" & DesNameILDATA & "")

            GeneralOleDbCommand01("Insert Into IlData (DACC_TYPE0,DACC_TYPE,DLEVEL,      DNAME      ,DNAME2,CurrNetBalance      ,    AbsCurrBlnce    ,ILCase  )             Values (   '11'   ,   '12'  ,  2   ,'بضاعة اخر المده',  ''  ," & MLstBlnce & " ," & MLstBlnce & " ,'خصم' ) ", Temp_Path & "\" & DesNameILDATA & "")

            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Migrate data to the screen... " & Now
        End If


        ' The adapters open and close their connection themselves for each Fill, so these
        ' connections are never opened explicitly; the first New objects are replaced right away.
        ItmsBalancCn = New OleDbConnection
        WhsBalnceCn = New OleDbConnection
        ItmsBalancAdpt = New OleDbDataAdapter
        WhsBalnceAdpt = New OleDbDataAdapter
        ItmsBalancDtTbl = New DataTable
        WhsBalnceDtTbl = New DataTable

        WhsBalnceCn = New OleDbConnection(Module1.SqlProviderStr)
        ItmsBalancCn = New OleDbConnection(Module1.SqlProviderStr)
        Dim Str As String
        Str = "SELECT * FROM IlDes order by IndxNO asc "
        ' Form8 is told the description file and table, the current, highest and lowest level, and
        ' the IlData temp file name before its grid is filled.
        Form8.TxtDesFile.Text = "IlDes01"
        Form8.TxtDesTbl.Text = "IlDes"
        Form8.TXTCURRLEVEL.Text = 1
        Form8.TXTHLEVEL.Text = 3
        Form8.TXTMinLEVEL.Text = 1
        Form8.TxtTemp.Text = Trim(DesNameILDATA)
        ' Each IlDes row, in IndxNO order, describes one grid column: row i sets column i's header
        ' (HEADA1, else HEADA), width, visibility from SDIS and tooltip from ObjNotes, and turns
        ' sorting off so the statement rows keep their order. Blank fields leave the column's
        ' defaults.
        ItmsBalancAdpt = New OleDbDataAdapter(Str, ItmsBalancCn)
        ItmsBalancDtTbl = New DataTable("CustTbl")
        ItmsBalancAdpt.Fill(ItmsBalancDtTbl)
        '*********************************************************
        If ItmsBalancDtTbl.Rows.Count > 0 Then
            Form8.DGV1.ColumnCount = ItmsBalancDtTbl.Rows.Count
            For i As Integer = 0 To ItmsBalancDtTbl.Rows.Count - 1
                If Trim(ItmsBalancDtTbl.Rows(i).Item("HEADA1").ToString) <> "" Then
                    Form8.DGV1.Columns(i).HeaderText = Trim(ItmsBalancDtTbl.Rows(i).Item("HEADA1").ToString)
                Else
                    Form8.DGV1.Columns(i).HeaderText = Trim(ItmsBalancDtTbl.Rows(i).Item("HEADA").ToString)
                End If
                '******************
                If Trim(ItmsBalancDtTbl.Rows(i).Item("Width").ToString) <> "" Then
                    Form8.DGV1.Columns(i).Width = ItmsBalancDtTbl.Rows(i).Item("Width")
                End If
                '******************
                If Trim(ItmsBalancDtTbl.Rows(i).Item("SDIS").ToString) <> "" Then
                    Form8.DGV1.Columns(i).Visible = ItmsBalancDtTbl.Rows(i).Item("SDIS")
                End If
                '******************
                If Trim(ItmsBalancDtTbl.Rows(i).Item("ObjNotes").ToString) <> "" Then
                    Form8.DGV1.Columns(i).ToolTipText = "معلومات توضيحيه" & vbCrLf & ItmsBalancDtTbl.Rows(i).Item("ObjNotes")
                End If
                '******************
                Form8.DGV1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            'DisplayIndex
            For i As Integer = 0 To ItmsBalancDtTbl.Rows.Count - 1
                ' DisplayIndex only changes where a column appears; the cell positions used by
                ' Rows.Add below still follow IlDes order.
                If Trim(ItmsBalancDtTbl.Rows(i).Item("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(i).DisplayIndex = ItmsBalancDtTbl.Rows(i).Item("DisIndex")
                End If
            Next
        End If
        ItmsBalancDtTbl.Clear()

        ItmsBalancAdpt.Dispose()
        ' Accumulators for the statement totals; each stays 0 when its sum comes back empty.
        Dim BlncSalcCost As Double = 0
        Dim BlncPur As Double = 0
        '*****************************81. Begining of the period: Sell Cost********************************************************************
        '***********************************************************************
        Str = "SELECT Sum(CurrNetBalance) AS M10   FROM IlData Where DACC_TYPE0 = '11' And  DACC_TYPE = '11'  And DLEVEL = 2 "
        ' Sum over no matching rows still returns one row holding Null, so a grid row is added
        ' with an empty amount, while the blank-text test keeps Null out of the accumulator. Grid
        ' rows are "**", label, amount, total, AddStr/DiscStr/CalcStr tag and "1".
        WhsBalnceAdpt = New OleDbDataAdapter(Str, WhsBalnceCn)
        WhsBalnceDtTbl = New DataTable("MDataCust")
        WhsBalnceAdpt.Fill(WhsBalnceDtTbl)
        If WhsBalnceDtTbl.Rows.Count > 0 Then
            Form8.DGV1.Rows.Add("**", FirstInveorystr, WhsBalnceDtTbl.Rows(0).Item("M10"), "", AddStr, "1")
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = System.Drawing.Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = System.Drawing.Color.LightBlue
            If Trim(WhsBalnceDtTbl.Rows(0).Item("M10").ToString) <> "" Then
                BlncSalcCost = BlncSalcCost + (WhsBalnceDtTbl.Rows(0).Item("M10"))
            End If
        End If
        WhsBalnceDtTbl.Clear()
        WhsBalnceAdpt.Dispose()
        '******************************** 82.Purchases**************************************************************************
        '***********************************************************************
        Str = "SELECT Sum(CurrNetBalance) AS M11 FROM IlData Where DACC_TYPE0 = '4' And DACC_TYPE = '1' And DLEVEL = 2 "
        WhsBalnceAdpt = New OleDbDataAdapter(Str, WhsBalnceCn)
        WhsBalnceDtTbl = New DataTable("CustTbl")
        WhsBalnceAdpt.Fill(WhsBalnceDtTbl)
        If WhsBalnceDtTbl.Rows.Count > 0 Then
            ' Type 4 balances are stored as DOLDACC+DCACC-DDACC, so debit-side purchases come out
            ' negative; negating shows and adds them as positive, e.g. a stored -500 becomes 500.
            ' A Null sum is passed through unnegated.
            Form8.DGV1.Rows.Add("**", PurStr, If(IsDBNull(WhsBalnceDtTbl.Rows(0).Item("M11")), WhsBalnceDtTbl.Rows(0).Item("M11"), (-1 * WhsBalnceDtTbl.Rows(0).Item("M11"))), "", AddStr, "1")
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = System.Drawing.Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = System.Drawing.Color.LightBlue
            If Trim(WhsBalnceDtTbl.Rows(0).Item("M11").ToString) <> "" Then
                BlncPur = BlncPur + (-1 * WhsBalnceDtTbl.Rows(0).Item("M11"))
            End If
        End If
        WhsBalnceDtTbl.Clear()
        WhsBalnceAdpt.Dispose()
        '******************************* 83,The end of the period: Sell Cost *************************************************************************
        '**********************************************************************
        Dim BlncSalcCostEnd As Double = 0
        Str = "SELECT Sum(CurrNetBalance) As M12 FROM IlData Where DACC_TYPE0 = '11' And DACC_TYPE = '12' And DLEVEL = 2 "
        ' Closing stock is taken from the '11'/'12' row inserted above and is subtracted in the
        ' cost of sales.
        WhsBalnceAdpt = New OleDbDataAdapter(Str, WhsBalnceCn)
        WhsBalnceDtTbl = New DataTable("CustTbl")
        WhsBalnceAdpt.Fill(WhsBalnceDtTbl)
        If WhsBalnceDtTbl.Rows.Count > 0 Then
            Form8.DGV1.Rows.Add("**", LastInveorystr, WhsBalnceDtTbl.Rows(0).Item("M12"), "", AddStr, "1")
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = System.Drawing.Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = System.Drawing.Color.LightBlue
            If Trim(WhsBalnceDtTbl.Rows(0).Item("M12").ToString) <> "" Then
                BlncSalcCostEnd = BlncSalcCostEnd + (WhsBalnceDtTbl.Rows(0).Item("M12"))
            End If
        End If
        WhsBalnceDtTbl.Clear()
        WhsBalnceAdpt.Dispose()
        '*********************************84,Cost of sales*************************************************************************
        '***********************************************************************
        Form8.DGV1.Rows.Add("**", SalesCostStr, "", FormatNumber((BlncSalcCost + BlncPur - BlncSalcCostEnd), 2, TriState.False, TriState.False, TriState.True), CalcStr, "1")
        ' The row just added holds cost of sales = opening + purchases − closing, e.g. 1000 + 500
        ' − 300 = 1200. FormatNumber gives two decimals, no leading zero, a minus sign instead of
        ' parentheses, and grouping, so 1234.5 becomes "1,234.50".
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).DefaultCellStyle.BackColor = Color.LightSkyBlue
        '*******************85,Sales*****************************************************
        Dim BlncIncom As Double = 0
        ' Sales take only DACC_TYPE '1' under type 3; the other type-3 rows copied above fall into
        ' the other revenues sum further down.
        Str = "SELECT Sum(CurrNetBalance) AS M14 FROM IlData Where DACC_TYPE0 = '3' And DACC_TYPE = '1' And DLEVEL = 2 "
        WhsBalnceAdpt = New OleDbDataAdapter(Str, WhsBalnceCn)
        WhsBalnceDtTbl = New DataTable("CustTbl")
        WhsBalnceAdpt.Fill(WhsBalnceDtTbl)
        If WhsBalnceDtTbl.Rows.Count > 0 Then
            Form8.DGV1.Rows.Add("**", SalesStr, WhsBalnceDtTbl.Rows(0).Item("M14"), "", AddStr, "1")
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = System.Drawing.Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = System.Drawing.Color.LightBlue
            If Trim(WhsBalnceDtTbl.Rows(0).Item("M14").ToString) <> "" Then
                BlncIncom = BlncIncom + (WhsBalnceDtTbl.Rows(0).Item("M14"))
            End If
        End If
        WhsBalnceDtTbl.Clear()
        WhsBalnceAdpt.Dispose()
        ' Gross profit = sales − cost of sales, e.g. 2000 − 1200 = 800.
        Form8.DGV1.Rows.Add("**", ProfitTotalStr, "", FormatNumber(((BlncIncom) - (BlncSalcCost + BlncPur - BlncSalcCostEnd)), 2, TriState.False, TriState.False, TriState.True), CalcStr, "1")
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).DefaultCellStyle.BackColor = Color.LightSkyBlue
        Dim BlncEradat As Double = 0
        ' Other revenues: every type 3 row whose DACC_TYPE is not '1', which includes the 3/2 rows
        ' copied above.
        Str = "SELECT Sum(CurrNetBalance) AS M15 FROM IlData Where DACC_TYPE0 = '3' And DACC_TYPE <> '1' And DLEVEL = 2 "
        WhsBalnceAdpt = New OleDbDataAdapter(Str, WhsBalnceCn)
        WhsBalnceDtTbl = New DataTable("CustTbl")
        WhsBalnceAdpt.Fill(WhsBalnceDtTbl)
        If WhsBalnceDtTbl.Rows.Count > 0 Then
            Form8.DGV1.Rows.Add("**", EradatStr, WhsBalnceDtTbl.Rows(0).Item("M15"), "", AddStr, "1")
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = System.Drawing.Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = System.Drawing.Color.LightBlue
            If Trim(WhsBalnceDtTbl.Rows(0).Item("M15").ToString) <> "" Then
                BlncEradat = BlncEradat + (WhsBalnceDtTbl.Rows(0).Item("M15"))
            End If
        End If
        WhsBalnceDtTbl.Clear()
        WhsBalnceAdpt.Dispose()
        Dim BlncMasrofat As Double = 0
        ' Expenses: type 4 rows other than '1', so it also takes the 4/2, 4/3 and 4/4 rows; it is
        ' negated like purchases.
        Str = "SELECT Sum(CurrNetBalance) AS M16 FROM IlData Where DACC_TYPE0 = '4' And DACC_TYPE <> '1' And DLEVEL = 2 "
        WhsBalnceAdpt = New OleDbDataAdapter(Str, WhsBalnceCn)
        WhsBalnceDtTbl = New DataTable("CustTbl")
        WhsBalnceAdpt.Fill(WhsBalnceDtTbl)
        If WhsBalnceDtTbl.Rows.Count > 0 Then
            Form8.DGV1.Rows.Add("**", MasrofatStr, If(IsDBNull(WhsBalnceDtTbl.Rows(0).Item("M16")), WhsBalnceDtTbl.Rows(0).Item("M16"), (-1 * WhsBalnceDtTbl.Rows(0).Item("M16"))), "", DiscStr, "1")
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = System.Drawing.Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = System.Drawing.Color.LightBlue
            If Trim(WhsBalnceDtTbl.Rows(0).Item("M16").ToString) <> "" Then
                BlncMasrofat = BlncMasrofat + (-1 * WhsBalnceDtTbl.Rows(0).Item("M16"))
            End If
        End If
        WhsBalnceDtTbl.Clear()
        WhsBalnceAdpt.Dispose()
        ' Net profit = gross profit + other revenues − expenses, e.g. 800 + 100 − 250 = 650; the
        ' totals use the accumulators, so an empty sum counts as 0.
        Form8.DGV1.Rows.Add("**", NetProfitStr, "", FormatNumber(((BlncIncom) - (BlncSalcCost + BlncPur - BlncSalcCostEnd) + BlncEradat - BlncMasrofat), 2, TriState.False, TriState.False, TriState.True), CalcStr, "1")
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).DefaultCellStyle.BackColor = Color.LightSkyBlue
        ItmsBalancCn.Close()
        WhsBalnceCn.Close()
        ' LANG 0 gives the Arabic title, any other value the English one.
        Form8.LEVEL.Text = 1
        If LANG = 0 Then
            Form8.Lbl1.Text = "تقرير : قائمة الدخـــل"
        Else
            Form8.Lbl1.Text = "Report: Income Statement"
        End If
        Form8.WindowState = FormWindowState.Normal
        Form8.Refresh()
        For Each ctrl As Control In Form8.Controls
            ctrl.Refresh()
        Next
        ' Form8 is shown as a child of MDIParent1 after its controls have been refreshed.
        Form8.MdiParent = MDIParent1
        Form8.Show()
    End Sub

    ''' <summary>
    ''' Appends to IlData every row of the PTDATA table in the temp copy named by ILSourceDB whose
    ''' DLEVEL is at least 2 and whose type pair matches, reading that copy through a path-qualified
    ''' FROM clause. CurrNetBalance and AbsCurrBlnce both receive DOLDACC+DCACC-DDACC, e.g. 100 +
    ''' 300 − 50 = 350, and ILCase gets ILStatus as a literal.
    ''' </summary>
    Private Sub Fill_ILData(ByVal ILSourceDB As String, ByVal ILSourceTBL As String, _
                                ByVal IBrNo As String, ByVal Dacctype0 As String, _
                                ByVal Dacctype As String, ByVal ILStatus As String, ByVal ILTempFile As String)
        Dim ILhoDbConnPTDATA As New OleDbConnection
        Dim ILhoDbConnILDATA As New OleDbConnection
        ILhoDbConnPTDATA = New OleDbConnection(SqlProviderStr)
        ILhoDbConnPTDATA.Open()
        ILhoDbConnILDATA = New OleDbConnection(SqlProviderStr)
        ILhoDbConnILDATA.Open()
        Dim ILstrSQL As String
        Dim ILstrSQLVALUES As String
        Dim ILstrSQLSELCT As String
        ILstrSQLVALUES = "DACC_TYPE0,DACC_TYPE,DLEVEL,DCODE2,DCODE1,DNAME,DNAME2,CurrNetBalance     ,AbsCurrBlnce        ,DSECONDRY,DCREDIT_LIMT,DNUM,     ILCase      "
        ' Single quotes in the string arguments are doubled so they cannot end the SQL literals
        ' early.
        ILstrSQLSELCT = "DACC_TYPE0  ,DACC_TYPE,DLEVEL,DCODE2,DCODE1,DNAME,DNAME2,DOLDACC+DCACC-DDACC,DOLDACC+DCACC-DDACC ,DSECONDRY,DCREDIT_LIMT,DNUM,'" & Replace(ILStatus, "'", "''") & "' "
        ILstrSQL = "INSERT INTO IlData (" & ILstrSQLVALUES & ") SELECT " & ILstrSQLSELCT & " FROM " & Temp_Path & "\" & Trim(ILSourceDB) & ".PTDATA where DLEVEL >= 2 And Dacc_type0 = '" & Replace(Dacctype0, "'", "''") & "' And Dacc_type = '" & Replace(Dacctype, "'", "''") & "'  "
        Dim ILhoDbDataAdptr As New OleDbCommand
        ILhoDbDataAdptr = New OleDbCommand(ILstrSQL, ILhoDbConnILDATA)
        ' The insert runs on the connection built from SqlProviderStr, so IlData is the table that
        ' connection reaches.
        ILhoDbDataAdptr.ExecuteNonQuery()
        ILhoDbDataAdptr.Dispose()

        ILhoDbConnPTDATA.Close()
        ILhoDbConnILDATA.Close()
    End Sub

    ''' <summary>
    ''' Errors from Close are not rethrown; ERROR_CODE gets the description, the form title and
    ''' method name, the error number and the stack-trace text after its last lowercase "e".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) + ":" + Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so the state comes from whichever is checked now, not from the
    ''' sender. All clears and locks the date boxes, which the report handler reads only under
    ''' Individual; Individual fills both with today's date and focuses From.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) _
                    Handles RdInd.CheckedChanged, RdAll.CheckedChanged

        If RdAll.Checked Then
            MskFrom.Enabled = False
            MskTo.Enabled = False
            MskFrom.Text = ""
            MskTo.Text = ""
        ElseIf RdInd.Checked Then
            MskFrom.Enabled = True
            MskTo.Enabled = True
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
            MskFrom.Focus()
        End If

    End Sub

End Class
