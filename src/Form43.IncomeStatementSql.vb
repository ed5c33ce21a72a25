' Builds a branch income statement in the Form8 grid when BtnIncmLst is clicked. It copies the
' branch account table into a temporary table, has TrialBalanceRepSQL fill its balances for the
' whole period or for the typed date range, and copies the account groups with DACC_TYPE0 '3' and
' '4' into the IlData temporary table, each tagged to be added or deducted. When StokSys is 0 it
' also values the branch items and adds opening and closing goods rows to IlData. The grid columns
' come from the IlDes01 layout table, and each statement row is one sum over IlData. Those sums
' give sales cost, gross profit and net profit. Everything is keyed on shared globals such as
' Brn_NO, StokSys, LOC_TYPE and LANG, and each temporary table must be filled before the sums that
' read it.
Imports System.Data.OleDb
Imports System.IO
Partial Public Class Form43
    Inherits System.Windows.Forms.Form
#Region "Adjusted Trial Balance"
    Private Sub BtnIncmLst_Click(sender As Object, e As EventArgs) Handles BtnIncmLst.Click
        ' The name KillTempFileSql returns is used as the temporary copy of the branch table Cod
        ' plus Brn_NO. Only this name is checked for blank at the If below; a blank name stops the
        ' report before any table is created.
        Dim ITablesNamef As String = KillTempFileSql("Cod" & Brn_NO)
        ''''''''''''''''''''''
        Dim IImpTable As String = KillTempFileSql("IlData")
        ''''''''''''''''''''''
        Dim IImpDeps As String = KillTempFileSql("DepData")
        ''''''''''''''''''''''
        Dim IImpVou As String = KillTempFileSql("Vou")
        ''''''''''''''''''''''
        ImpPTRepName = ITablesNamef
        ' Each stage appends a timestamped line to the progress box, so a stalled run shows the
        ' last stage reached.
        TxtPrg.Text = TxtPrg.Text & vbCrLf & _
            "Creat Temp. File                    :" & Now
        If Trim(ITablesNamef) <> "" Then
            ' Builds the temporary account table from the definition held in CodWTN.txt under the
            ' SqlCreatFiles folder, giving it the name returned above.
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\CodWTN.txt").Trim, ITablesNamef.Trim)
            ''''''''''''''
            Dim ICodStr As String = ReadTblFielsInStr("Cod" & Brn_NO & " ")
            ' DNum is removed from the copied column list so the server does not copy the old
            ' numbers. For example, a list of "DNum,DCODE1,DNAME" becomes "DCODE1,DNAME". The
            ' Replace only matches when DNum is followed by a comma.
            ICodStr = ICodStr.Replace("DNum,", "")
            GeneralOleDbCommand01("Insert Into " & ITablesNamef.Trim & " ( " & ICodStr.Trim & " ) " & _
                                 "Select " & ICodStr.Trim & " from Cod" & Brn_NO & " ;", "")
            ' Dropping DNum and re-adding it as an identity primary key gives every copied row a
            ' fresh number starting at 1 and stepping by 1. The later inserts into IlData order
            ' their rows by this renumbered column.
            GeneralOleDbCommand01("ALter Table " & ITablesNamef.Trim & " Drop Column DNum;", "")
            GeneralOleDbCommand01("Alter table " & ITablesNamef.Trim & " Add DNum int primary key identity(1, 1);", "")

            ''''''''''''''''''''''''''''''''''''''''''''
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\IlData.txt").Trim, IImpTable.Trim)
            ' The IlData and DepData tables are created empty here. IlData is filled below, and
            ' its name and DepData's are handed to Form8 at the end.
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\DepData.txt").Trim, IImpDeps.Trim)
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\VouRep.txt").Trim, IImpVou.Trim)

        Else
            ' Style 0 + 16 is an OK-only box with the critical icon, followed by a full exit, so
            ' no temporary table is created.
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", 0 + 16, "رسالة تنبيه..Alert Message")
            Exit Sub
        End If
        ''''''''''''''''''''''''''''''''''''''
        If RdAll.Checked = True Then
            ' For the whole period, 0 and the current time are passed for both dates; for a range,
            ' 1 and the two masked dates are passed as typed. If neither radio button is checked,
            ' no balances are computed and the statement is built from the unfilled copy.
            TrialBalanceRepSQL(sender.name, ITablesNamef, DATA_PATH, Brn_NO, 0, 0, Date.Now(), Date.Now(), IImpVou.Trim, IImpDeps.Trim)
        ElseIf RdInd.Checked = True Then
            TrialBalanceRepSQL(sender.name, ITablesNamef, DATA_PATH, Brn_NO, 0, 1, MskFrom.Text, MskTo.Text, IImpVou.Trim, IImpDeps.Trim)

        End If


        ' Removing the type '1' and '2' accounts leaves the copy holding only the groups the
        ' inserts below can select.
        GeneralOleDbCommand01("DELETE  FROM " & ITablesNamef.Trim & " WHERE DACC_TYPE0 = '1' Or DACC_TYPE0 = '2' ", Temp_Path & "\" & ITablesNamef)
        '''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim SqlConnectionObj As New OleDbConnection
        ' This connection stays open across all six INSERT commands below. Each command is
        ' disposed after it runs.
        Dim SqlCommandObj As New OleDbCommand
        Dim MySqlStr As String = "", MyInsterFields As String = ""
        SqlConnectionObj = New OleDbConnection(SqlProviderStr)
        SqlConnectionObj.Open()
        ''''''''''''''''''''''''''''''''''''
        MyInsterFields = "DACC_TYPE0,DACC_TYPE,DLEVEL,DCODE2,DCODE1,DNAME,DNAME2,CurrNetBalance" & _
                                          "                 ,AbsCurrBlnce" & _
                                          "          ,DSECONDRY,DCREDIT_LIMT,DNUM"
        ''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        MySqlStr = "DACC_TYPE0  ,DACC_TYPE,DLEVEL,DCODE2,DCODE1,DNAME,DNAME2,DCACCDurPr-DbACCDurPr" & _
                           "          ,DCACCDurPr-DbACCDurPr" & _
                           " ,DSECONDRY,DCREDIT_LIMT,DNUM"
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim SqlTblStr As String = "INSERT INTO " & IImpTable.Trim & " (" & MyInsterFields & ",ILCase" & ") " & _
                               "SELECT " & MySqlStr & ",'اضافة'" & " " & _
                               "FROM " & Trim(ITablesNamef) & "  WHERE DLEVEL >= 2 And Dacc_type0 = '3' And Dacc_type = '1' order by DNum  "
        ' Only accounts at level 2 and below are copied. Type '3' rows carry the 'اضافة' tag and
        ' type '4' rows carry 'خصم'. The six inserts together cover subtypes 1 and 2 of type '3'
        ' and subtypes 1 to 4 of type '4'.
        SqlCommandObj = New OleDbCommand(SqlTblStr, SqlConnectionObj)
        SqlCommandObj.ExecuteNonQuery()
        SqlCommandObj.Dispose()

        SqlTblStr = "INSERT INTO " & IImpTable.Trim & " (" & MyInsterFields & ",ILCase" & ") " & _
                               "SELECT " & MySqlStr & ",'خصم'" & " " & _
                              "FROM " & Trim(ITablesNamef) & "  WHERE DLEVEL >= 2 And Dacc_type0 = '4' And Dacc_type = '2' order by DNum  "
        ' Type '4' subtype '2' rows are queried below only when StokSys is 1, where they become
        ' the sales cost line.
        SqlCommandObj = New OleDbCommand(SqlTblStr, SqlConnectionObj)
        SqlCommandObj.ExecuteNonQuery()
        SqlCommandObj.Dispose()

        SqlTblStr = "INSERT INTO " & IImpTable.Trim & " (" & MyInsterFields & ",ILCase" & ") " & _
                               "SELECT " & MySqlStr & ",'اضافة'" & " " & _
                             "FROM " & Trim(ITablesNamef) & "  WHERE DLEVEL >= 2 And Dacc_type0 = '3' And Dacc_type = '2' order by DNum  "
        SqlCommandObj = New OleDbCommand(SqlTblStr, SqlConnectionObj)
        SqlCommandObj.ExecuteNonQuery()
        SqlCommandObj.Dispose()

        ' Type '4' subtype '1' rows are summed as purchases when StokSys is 0. When StokSys is 1
        ' they fall into expenses instead.
        SqlTblStr = "INSERT INTO " & IImpTable.Trim & " (" & MyInsterFields & ",ILCase" & ") " & _
                           "SELECT " & MySqlStr & ",'خصم'" & " " & _
                           "FROM " & Trim(ITablesNamef) & "  WHERE DLEVEL >= 2 And Dacc_type0 = '4' And Dacc_type = '1' order by DNum  "
        SqlCommandObj = New OleDbCommand(SqlTblStr, SqlConnectionObj)
        SqlCommandObj.ExecuteNonQuery()
        SqlCommandObj.Dispose()

        SqlTblStr = "INSERT INTO " & IImpTable.Trim & " (" & MyInsterFields & ",ILCase" & ") " & _
                              "SELECT " & MySqlStr & ",'خصم'" & " " & _
                              "FROM " & Trim(ITablesNamef) & "  WHERE DLEVEL >= 2 And Dacc_type0 = '4' And Dacc_type = '3' order by DNum  "
        SqlCommandObj = New OleDbCommand(SqlTblStr, SqlConnectionObj)
        SqlCommandObj.ExecuteNonQuery()
        SqlCommandObj.Dispose()

        SqlTblStr = "INSERT INTO " & IImpTable.Trim & " (" & MyInsterFields & ",ILCase" & ") " & _
                                    "SELECT " & MySqlStr & ",'خصم'" & " " & _
                                    "FROM " & Trim(ITablesNamef) & "  WHERE DLEVEL >= 2 And Dacc_type0 = '4' And Dacc_type = '4' order by DNum  "
        SqlCommandObj = New OleDbCommand(SqlTblStr, SqlConnectionObj)
        SqlCommandObj.ExecuteNonQuery()
        SqlCommandObj.Dispose()

        ''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''
        ''''''''''''''''''''''''''''''''''''''''''''''''
        Dim IsLocation As List(Of String)
        ' Qty_OpnOrLast is used here only to hold the count of item rows. A zero count skips the
        ' whole goods valuation.
        Dim Qty_OpnOrLast As Double
        Dim ItmTempFNm As String
        Dim WhsTempFNm As String
        Dim MatOpnPr As Double
        Dim MatLastfPr As Double
        If StokSys = 0 Then ''ByItem
            ''''''''''''''''''''''''''''
            TxtPrg.Text = TxtPrg.Text & vbCrLf & _
                    "Get a list of business centers   " & Now
            IsLocation = New List(Of String)
            IsLocation.Clear()
            ' With LOC_TYPE 0 every warehouse of the branch is taken. With 4 or 5, one entry is
            ' built by putting the type digit before the number; for example, type 4 and warehouse
            ' "7" give "47". Any other LOC_TYPE leaves the list empty, and no goods rows are
            ' added.
            If LOC_TYPE = 0 Then
                IsLocation = GetAllWhsInBranch(Brn_NO, True)
            ElseIf LOC_TYPE = 4 Then
                IsLocation.Add(Trim(LOC_TYPE) & Trim(WrHouse_NO))
            ElseIf LOC_TYPE = 5 Then
                IsLocation.Add(Trim(LOC_TYPE) & Trim(ShRoom_NO))
            End If
            Qty_OpnOrLast = CDbl(GetGeneralDoble("", "Itms" & Brn_NO & " ", "Select Count(*) As ICt From Itms" & Brn_NO & " ", "ICt"))
            If IsLocation.Count > 0 And Qty_OpnOrLast > 0 Then
                '''''''''''''''''''''''''''''''''
                TxtPrg.Text = TxtPrg.Text & vbCrLf & _
                        "Temporary folder: Move the item file .. " & Now
                ' The file name carries day, 12-hour clock hour, minutes and seconds. For example,
                ' the 5th at 14:03:09 gives "05020309". A leftover file with the same name is
                ' deleted before the copy.
                ItmTempFNm = "\ItmsCalc" & Brn_NO & Date.Now.ToString("ddhhmmss") & ".Mdb"
                If File.Exists(Temp_Path & Trim(ItmTempFNm)) = True Then Kill(Temp_Path & Trim(ItmTempFNm))
                FileCopy(DATA_PATH & "\Itms" & Brn_NO & ".Mdb", Temp_Path & Trim(ItmTempFNm))
                ' The valuation works on the main database, so its copy of the branch's items is a temp table there.
                Dim ItmTempTbl As String = KillTempFileSql("Itms" & Brn_NO)
                GeneralOleDbCommand01("Select * Into " & ItmTempTbl & " from Itms" & Brn_NO & " ;", "")
                '''''''''''''''''''''''''''''''''
                TxtPrg.Text = TxtPrg.Text & vbCrLf & _
                       "Temporary folder: Move file balances .. " & Now
                ' The warehouse balances file gets its own timestamped copy in the same way, so
                ' the valuation works on copies of the data files.
                WhsTempFNm = "\WhsCalc" & Brn_NO & Date.Now.ToString("ddhhmmss") & ".Mdb"
                If File.Exists(Temp_Path & Trim(WhsTempFNm)) = True Then Kill(Temp_Path & Trim(WhsTempFNm))
                FileCopy(DATA_PATH & "\Whs" & Brn_NO & ".Mdb", Temp_Path & Trim(WhsTempFNm))
                ''''''''
                TxtPrg.Text = TxtPrg.Text & vbCrLf & _
                        "Processing temporary files   " & Now
                If RdAll.Checked = True Then
                    ' The range call passes a trailing 3 that the whole-period call leaves to its
                    ' default. Both calls work on the copied files and on ItmTempTbl, which the
                    ' sums below read.
                    FLGoods_PrepTempFile(Now, Now, IsLocation, _
                    DATA_PATH, Brn_NO, Temp_Path & Trim(WhsTempFNm), Temp_Path & Trim(ItmTempFNm), ItmTempTbl)
                ElseIf RdInd.Checked = True Then
                    FLGoods_PrepTempFile(MskFrom.Text, MskTo.Text, IsLocation, _
                       DATA_PATH, Brn_NO, Temp_Path & Trim(WhsTempFNm), Temp_Path & Trim(ItmTempFNm), ItmTempTbl, 3)
                End If

                ''''''''''''''''
                MatOpnPr = 0
                ' The opening value depends on the mode. The whole period uses ISOLDQ times
                ' ItmCPrice, and a date range uses QntOpenPr times CostOpenPr; for example, 10
                ' units at 4.5 add 45. If neither radio button is checked, the value stays 0.
                If RdAll.Checked = True Then
                    MatOpnPr = CDbl(GetGeneralDoble(Temp_Path & Trim(ItmTempFNm), "Itms", "Select Sum(ISOLDQ*ItmCPrice) AS M0FGV From " & ItmTempTbl, "M0FGV"))
                ElseIf RdInd.Checked = True Then
                    MatOpnPr = CDbl(GetGeneralDoble(Temp_Path & Trim(ItmTempFNm), "Itms", "Select Sum(QntOpenPr*CostOpenPr) AS M0FGV From " & ItmTempTbl, "M0FGV"))
                End If
                ''''''''''''''''
                MatLastfPr = CDbl(GetGeneralDoble(Temp_Path & Trim(ItmTempFNm), "Itms", "Select Sum(QntBlncLstPr*CostLstPr) AS M0LGV From " & ItmTempTbl, "M0LGV"))
                ' The two goods rows are stored with DACC_TYPE0 '11' and DLEVEL 2, which keeps
                ' them out of every type '3' and '4' sum. Subtype '11' holds the opening value and
                ' '12' holds the closing value, and the first and third sums below look for
                ' exactly these codes.
                GeneralOleDbCommand01("Insert Into " & IImpTable.Trim & " " & _
                      "(DACC_TYPE0,DACC_TYPE,DLEVEL,      DNAME      ,      DNAME2          ,CurrNetBalance      ,    AbsCurrBlnce    ,ILCase  ) " & _
                      "            Values (   '11'   ,   '11'  ,  2   ,'بضاعة اول المده','First - time goods'  ," & MatOpnPr & " ," & MatOpnPr & " ,'Addاضافة' ) ", Temp_Path & "\" & ITablesNamef)

                GeneralOleDbCommand01("Insert Into " & IImpTable.Trim & " " & _
                   "(DACC_TYPE0,DACC_TYPE,DLEVEL,      DNAME      ,     DNAME2           ,CurrNetBalance      ,    AbsCurrBlnce    ,ILCase  ) " & _
                   "            Values (   '11'   ,   '12'  ,  2   ,'بضاعة اخر المده','First - time goods'  ," & MatLastfPr & " ," & MatLastfPr & " ,'Disc.خصم' ) ", Temp_Path & "\" & ITablesNamef)
                ''''''''''''''''''''''''''''
                TxtPrg.Text = TxtPrg.Text & vbCrLf & _
                         "Migrate data to the screen... " & Now
            End If
        End If


        '''''''''''''''''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''
        Dim ssqlconnect As New OleDbConnection
        ' Both connections use the same provider string and are never opened explicitly here.
        ' DataAdapter.Fill opens a closed connection and closes it again after each query.
        Dim sqlconnect As New OleDbConnection
        Dim DataAdapterI As New OleDbDataAdapter
        Dim DataAdapterChild As New OleDbDataAdapter
        Dim DataTableI As New DataTable
        Dim DataTableChild As New DataTable
        '''''''''''''''''''''''''''''
        sqlconnect = New OleDbConnection(SqlProviderStr)
        ssqlconnect = New OleDbConnection(SqlProviderStr)


        '''''''''''''''''''''''''''''''''''''
        Form8.TxtDesFile.Text = "IlDes01"
        Form8.TxtDesTbl.Text = "IlDes"
        Form8.TXTCURRLEVEL.Text = 1
        ' The statement is built here, not by RepGridBuilt01 over account levels: Form8 offers no
        ' other level of it.
        Form8.TXTHLEVEL.Text = 0
        Form8.TXTMinLEVEL.Text = 1
        Form8.TxtTemp.Text = Trim(ITablesNamef)
        Form8.TxtTempIlData.Text = Trim(IImpTable)
        Form8.TxtTempDepData.Text = Trim(IImpDeps)

        ' Each IlDes01 row defines one grid column, taken in IndxNO order. ColumnCount is set to
        ' the number of rows, so row n of the layout configures column n.
        DataAdapterI = New OleDbDataAdapter("SELECT * FROM IlDes01 order by IndxNO asc ", ssqlconnect)
        DataTableI = New DataTable("CustTbl")
        DataAdapterI.Fill(DataTableI)
        If DataTableI.Rows.Count > 0 Then
            Form8.DGV1.Rows.Clear()
            Form8.DGV1.ColumnCount = DataTableI.Rows.Count
            ''''
            For iColIndx = 0 To DataTableI.Rows.Count - 1
                ' With LANG 0 the header comes from HEADA1, falling back to HEADA when it is
                ' blank. With LANG 1 it comes from HEADE1, falling back to HEADE. Any other LANG
                ' leaves the headers unset.
                If LANG = 0 Then
                    If Trim(DataTableI.Rows(iColIndx)("HEADA1").ToString) <> "" Then
                        Form8.DGV1.Columns(iColIndx).HeaderText = Trim(DataTableI.Rows(iColIndx)("HEADA1").ToString)
                    Else
                        Form8.DGV1.Columns(iColIndx).HeaderText = Trim(DataTableI.Rows(iColIndx)("HEADA").ToString)
                    End If
                ElseIf LANG = 1 Then
                    If Trim(DataTableI.Rows(iColIndx)("HEADE1").ToString) <> "" Then
                        Form8.DGV1.Columns(iColIndx).HeaderText = Trim(DataTableI.Rows(iColIndx)("HEADE1").ToString)
                    Else
                        Form8.DGV1.Columns(iColIndx).HeaderText = Trim(DataTableI.Rows(iColIndx)("HEADE").ToString)
                    End If
                End If
                ''''''
                If Trim(DataTableI.Rows(iColIndx)("Width").ToString) <> "" Then
                    Form8.DGV1.Columns(iColIndx).Width = DataTableI.Rows(iColIndx)("Width")
                End If
                ''''''
                If Trim(DataTableI.Rows(iColIndx)("SDIS").ToString) <> "" Then
                    ' SDIS is assigned straight to Visible, so a non-blank value must convert to a
                    ' Boolean.
                    Form8.DGV1.Columns(iColIndx).Visible = DataTableI.Rows(iColIndx)("SDIS")
                End If
                ''''''
                If Trim(DataTableI.Rows(iColIndx)("ObjNotes").ToString) <> "" Then
                    Form8.DGV1.Columns(iColIndx).ToolTipText = "معلومات توضيحيه" & vbNewLine & DataTableI.Rows(iColIndx)("ObjNotes")
                End If
                ''''''
                Form8.DGV1.Columns(iColIndx).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            ' Display order is applied in a second pass, after every column is configured. Setting
            ' one column's DisplayIndex shifts the others, so later layout rows take precedence.
            For iColIndx = 0 To DataTableI.Rows.Count - 1
                If Trim(DataTableI.Rows(iColIndx)("DisIndex").ToString) <> "" Then
                    Form8.DGV1.Columns(iColIndx).DisplayIndex = DataTableI.Rows(iColIndx)("DisIndex")
                End If
            Next
        End If
        ''''''''''''''''''''''''''''
        DataTableI.Clear()
        DataAdapterI.Dispose()
        ''''''''''''''''''''''''''''''''
        Dim X0 As Double = 0
        Dim X1 As Double = 0
        Dim X2 As Double = 0
        Dim X01 As Double = 0
        Dim X3 As Double
        Dim X4 As Double
        Dim X5 As Double
        If StokSys = 0 Then ''ByItem
            ' A SUM over no matching rows returns one row holding NULL. Its text is blank, so the
            ' row shows 0.00 and X0 stays 0.
            DataAdapterChild = New OleDbDataAdapter("SELECT Sum(CurrNetBalance) AS M10   FROM " & IImpTable.Trim & " " & _
                                            "Where DACC_TYPE0 = '11' And  DACC_TYPE = '11'  And DLEVEL = 2 ", sqlconnect)
            DataTableChild = New DataTable("MDataCust")
            DataAdapterChild.Fill(DataTableChild)
            If DataTableChild.Rows.Count > 0 Then
                If Trim(DataTableChild.Rows(0)("M10").ToString) <> "" Then
                    ' Components put their amount in the third cell and leave the fourth blank;
                    ' computed totals do the opposite. Only the first three cells of a component
                    ' row are shaded LightBlue.
                    Form8.DGV1.Rows.Add("**", FirstInveorystr, FormatNumber(DataTableChild.Rows(0)("M10"), DECIMAL_NO), "", AddStr, "1", "", "", "First - time goods")
                Else
                    Form8.DGV1.Rows.Add("**", FirstInveorystr, "0.00", "", AddStr, "1", "", "", "First - time goods")
                End If

                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(2).Style.BackColor = Color.LightBlue


                If Trim(DataTableChild.Rows(0)("M10").ToString) <> "" Then
                    X0 += DataTableChild.Rows(0)("M10")
                End If

            End If
            ''''''''''''''
            DataTableChild.Clear()
            DataAdapterChild.Dispose()
            ''''''''''''''''
            DataAdapterChild = New OleDbDataAdapter("SELECT Sum(CurrNetBalance) AS M11 FROM " & IImpTable.Trim & " " & _
                                            "Where DACC_TYPE0 = '4' And DACC_TYPE = '1' And DLEVEL = 2 ", sqlconnect)
            DataTableChild = New DataTable("CustTbl")
            DataAdapterChild.Fill(DataTableChild)
            If DataTableChild.Rows.Count > 0 Then
                If Trim(DataTableChild.Rows(0)("M11").ToString) <> "" Then
                    ' Purchases are debit-heavy, so their credit-minus-debit balance is negative
                    ' and is negated for display. For example, -1000 shows as 1000 and adds 1000
                    ' to X1.
                    Form8.DGV1.Rows.Add("**", PurStr, FormatNumber(-1 * DataTableChild.Rows(0)("M11"), DECIMAL_NO), "", AddStr, "1", "", "", "Purchase")
                Else
                    Form8.DGV1.Rows.Add("**", PurStr, "0.00", "", AddStr, "1", "", "", "Purchase")
                End If

                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(2).Style.BackColor = Color.LightBlue


                If Trim(DataTableChild.Rows(0)("M11").ToString) <> "" Then
                    X1 += -1 * DataTableChild.Rows(0)("M11")
                End If
            End If
            ''''''''''''''
            DataTableChild.Clear()
            DataAdapterChild.Dispose()
            ''''''''''''''
            DataAdapterChild = New OleDbDataAdapter("SELECT Sum(CurrNetBalance) As M12 FROM " & IImpTable.Trim & " " & _
                                                "Where DACC_TYPE0 = '11' And DACC_TYPE = '12' And DLEVEL = 2 ", sqlconnect)
            DataTableChild = New DataTable("CustTbl")
            DataAdapterChild.Fill(DataTableChild)
            If DataTableChild.Rows.Count > 0 Then
                If Trim(DataTableChild.Rows(0)("M12").ToString) <> "" Then
                    ' Closing goods come from the synthetic '11'/'12' row and are shown as a
                    ' deduction.
                    Form8.DGV1.Rows.Add("**", LastInveorystr, FormatNumber(DataTableChild.Rows(0)("M12"), DECIMAL_NO), "", DiscStr, "1", "", "", "Last - time goods")
                Else
                    Form8.DGV1.Rows.Add("**", LastInveorystr, "0.00", "", DiscStr, "1", "", "", "Last - time goods")
                End If

                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(2).Style.BackColor = Color.LightBlue


                If Trim(DataTableChild.Rows(0)("M12").ToString) <> "" Then
                    X2 += DataTableChild.Rows(0)("M12")
                End If

            End If
            ''''''''''''''
            DataTableChild.Clear()
            DataAdapterChild.Dispose()
            ''''''''''''''
            Form8.DGV1.Rows.Add("**", SalesCostStr, "", FormatNumber(X0 + X1 - X2, 2, TriState.False, TriState.False, TriState.True), CalcStr, "1", "", "", "Sales Cost")
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).DefaultCellStyle.BackColor = Color.LightSkyBlue
            ''''''''''''''
        ElseIf StokSys = 1 Then
            ''''''''''''''''''''''''''''''''''
            DataAdapterChild = New OleDbDataAdapter("SELECT ISNULL(Sum(CurrNetBalance) ,0)  AS M131 FROM " & IImpTable.Trim & " " & _
                                                "Where DACC_TYPE0 = '4' And DACC_TYPE = '2' And DLEVEL = 2 ", sqlconnect)
            DataTableChild = New DataTable("CustTbl")
            DataAdapterChild.Fill(DataTableChild)
            If DataTableChild.Rows.Count > 0 Then
                If Trim(DataTableChild.Rows(0)("M131").ToString) <> "" Then
                    Form8.DGV1.Rows.Add("**", SalesCostStr, FormatNumber(-1 * DataTableChild.Rows(0)("M131"), DECIMAL_NO), "", DiscStr, "1", "", "", "Sales Cost")
                Else
                    Form8.DGV1.Rows.Add("**", SalesCostStr, "0.00", "", DiscStr, "1", "", "", "Sales Cost")
                End If

                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = Color.LightBlue
                Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(2).Style.BackColor = Color.LightBlue


                If Trim(DataTableChild.Rows(0)("M131").ToString) <> "" Then
                    X01 += -1 * DataTableChild.Rows(0)("M131")
                End If

            End If
            ''''''''''''''
            DataTableChild.Clear()
            DataAdapterChild.Dispose()
            ''''''''''''''''''
        End If
        ''''''''''''
        X3 = 0
        ' Sales accounts are credit-heavy, so their sum is used without negation. X3 is reset
        ' first so each click starts from zero.
        DataAdapterChild = New OleDbDataAdapter("SELECT ISNull(Sum(CurrNetBalance) , 0) AS M14 FROM " & IImpTable.Trim & " " & _
                                                 "Where DACC_TYPE0 = '3' And DACC_TYPE = '1' And DLEVEL = 2 ", sqlconnect)
        DataTableChild = New DataTable("CustTbl")
        DataAdapterChild.Fill(DataTableChild)
        If DataTableChild.Rows.Count > 0 Then
            If Trim(DataTableChild.Rows(0)("M14").ToString) <> "" Then
                Form8.DGV1.Rows.Add("**", SalesStr, FormatNumber(DataTableChild.Rows(0)("M14"), DECIMAL_NO), "", AddStr, "1", "", "", "Sales")
            Else
                Form8.DGV1.Rows.Add("**", SalesStr, "0.00", "", AddStr, "1", "", "", "Sales")
            End If
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(2).Style.BackColor = Color.LightBlue
            ''''''
            If Trim(DataTableChild.Rows(0)("M14").ToString) <> "" Then
                X3 += DataTableChild.Rows(0)("M14")
            End If

        End If
        ''''''''''''''
        DataTableChild.Clear()
        DataAdapterChild.Dispose()
        If StokSys = 0 Then ''ByItem
            ' Gross profit subtracts whichever sales cost the StokSys mode produced; for example,
            ' 10000 - 6000 = 4000. If StokSys is neither 0 nor 1, no gross profit row is added.
            Form8.DGV1.Rows.Add("**", ProfitTotalStr, "", FormatNumber(X3 - (X0 + X1 - X2), 2, TriState.False, TriState.False, TriState.True), CalcStr, "1", "", "", "Gross profit")
        ElseIf StokSys = 1 Then
            Form8.DGV1.Rows.Add("**", ProfitTotalStr, "", FormatNumber(X3 - X01, 2, TriState.False, TriState.False, TriState.True), CalcStr, "1", "", "", "Gross profit")
        End If
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).DefaultCellStyle.BackColor = Color.LightSkyBlue
        ''''''''''''''
        X4 = 0
        ' All type '3' rows other than subtype '1' count as other revenue. Sales are already taken
        ' by the query above, so nothing is counted twice.
        DataAdapterChild = New OleDbDataAdapter("SELECT  IsNull(Sum(CurrNetBalance),0)  AS M15 FROM " & IImpTable.Trim & " " & _
                                    "Where DACC_TYPE0 = '3' And DACC_TYPE <> '1' And DLEVEL = 2  ", sqlconnect)
        DataTableChild = New DataTable("CustTbl")
        DataAdapterChild.Fill(DataTableChild)
        If DataTableChild.Rows.Count > 0 Then
            If Trim(DataTableChild.Rows(0)("M15").ToString) <> "" Then
                Form8.DGV1.Rows.Add("**", EradatStr, FormatNumber(DataTableChild.Rows(0)("M15"), DECIMAL_NO), "", AddStr, "1", "", "", "Revenue")
            Else
                Form8.DGV1.Rows.Add("**", "EradatStr", "0.00", "", AddStr, "1", "", "", "Revenue")
            End If

            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(2).Style.BackColor = Color.LightBlue
            '''''''''
            If Trim(DataTableChild.Rows(0)("M15").ToString) <> "" Then
                X4 += DataTableChild.Rows(0)("M15")
            End If
        End If
        ''''''''''''''
        DataTableChild.Clear()
        DataAdapterChild.Dispose()
        ''''''''''''''
        X5 = 0
        ' Expenses are all type '4' rows except the subtype already used in the cost line:
        ' purchases ('1') when StokSys is 0, and sales cost ('2') when it is 1. If StokSys is
        ' neither, the adapter from the previous query is reused.
        If StokSys = 0 Then ''ByItem
            DataAdapterChild = New OleDbDataAdapter("SELECT  IsNull(Sum(CurrNetBalance),0) AS M16 FROM " & IImpTable.Trim & " " & _
                                    "Where DACC_TYPE0 = '4' And DACC_TYPE <> '1' And DLEVEL = 2  ", sqlconnect)
        ElseIf StokSys = 1 Then
            DataAdapterChild = New OleDbDataAdapter("SELECT  IsNull(Sum(CurrNetBalance),0) AS M16 FROM " & IImpTable.Trim & " " & _
                                    "Where DACC_TYPE0 = '4' And DACC_TYPE <> '2' And DLEVEL = 2  ", sqlconnect)
        End If
        DataTableChild = New DataTable("CustTbl")
        DataAdapterChild.Fill(DataTableChild)
        If DataTableChild.Rows.Count > 0 Then
            If Trim(DataTableChild.Rows(0)("M16").ToString) <> "" Then
                Form8.DGV1.Rows.Add("**", MasrofatStr, FormatNumber(-1 * DataTableChild.Rows(0)("M16"), DECIMAL_NO), "", DiscStr, "1", "", "", "Expenses")
            Else
                Form8.DGV1.Rows.Add("**", X5, "0.00", "", DiscStr, "1", "", "", "Expenses")
            End If

            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(0).Style.BackColor = Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(1).Style.BackColor = Color.LightBlue
            Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).Cells(2).Style.BackColor = Color.LightBlue
            '''''''''
            If Trim(DataTableChild.Rows(0)("M16").ToString) <> "" Then
                X5 += -1 * DataTableChild.Rows(0)("M16")
            End If
        End If
        ''''''''''''''
        DataTableChild.Clear()
        DataAdapterChild.Dispose()
        ''''''''''''''''
        ''''''''''''''
        If StokSys = 0 Then ''ByItem
            ' Net profit is gross profit plus other revenue minus expenses; for example, 4000 +
            ' 500 - 1500 = 3000.
            Form8.DGV1.Rows.Add("**", NetProfitStr, "", FormatNumber(X3 - (X0 + X1 - X2) + X4 - X5, 2, TriState.False, TriState.False, TriState.True), CalcStr, "1", "", "", "Net Profit")
        ElseIf StokSys = 1 Then ''ByAVGBals
            Form8.DGV1.Rows.Add("**", NetProfitStr, "", FormatNumber(X3 - X01 + X4 - X5, 2, TriState.False, TriState.False, TriState.True), CalcStr, "1", "", "", "Net Profit")
        End If
        Form8.DGV1.Rows(Form8.DGV1.RowCount - 1).DefaultCellStyle.BackColor = Color.LightSkyBlue
        ''''''''''''''''''
        ssqlconnect.Close()
        sqlconnect.Close()
        Form8.LEVEL.Text = 1
        ' The title line follows the same period choice as the balances. The range version embeds
        ' the masked dates exactly as typed.
        If RdAll.Checked = True Then
            If LANG = 0 Then
                Form8.Lbl1.Text = " تقرير : قائمة الدخل عن كامل الفتره "
            Else
                Form8.Lbl1.Text = "Report: Income statement for the entire period"
            End If
        ElseIf RdInd.Checked = True Then
            If LANG = 0 Then
                Form8.Lbl1.Text = " تقرير : قائمة الدخل عن الفتره من " & MskFrom.Text & " الي الفتره " & MskTo.Text
            Else
                Form8.Lbl1.Text = " Report: Income statement for the period from " & MskFrom.Text & " To Date " & MskTo.Text
            End If
        End If
        ' The window caption is taken from the income list menu item on MDIParent1, so it matches
        ' the menu in the current language.
        Form8.Text = Trim(MDIParent1.IncomeListTSM.Text)
        ''''''''''''''''''
        Form8.WindowState = FormWindowState.Normal
        Form8.Refresh()
        ' Each control is refreshed before the form is parented, so the grid and labels repaint
        ' with the new rows.
        For Each C As Control In Form8.Controls
            C.Refresh()
        Next
        ' Form8 is made an MDI child of MDIParent1 before Show, so it opens inside the main
        ' window.
        Form8.MdiParent = MDIParent1
        Form8.Show()

    End Sub
#End Region

End Class
