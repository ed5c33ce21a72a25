' Builds trial balance tables for Form8 by running a chain of SQL statements over OLE DB
' connections, then passes the finished table to TotalsEffectsSql and the grid builder.
' TrialBalanceRepSQL works on the table named by PTRepName: it zeroes its accumulator columns,
' adds branch voucher amounts before and during the chosen period, and adds depreciation that
' DepRptSql leaves in a second table. It then derives opening, movement and current balances in
' one final UPDATE. TrialBalanceRep01 copies account rows from a branch .cod file into PTData,
' splits signed balances into debit and credit columns, and adds depreciation read from DepData
' after DepRpt runs. Both methods set REPORT_NO from the sender's name first, and when RepCase is
' 1 both stop after the totals step, leaving Form8's grid and captions as they were.
Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TPrdCase 0 treats every voucher as inside the period, and 1 splits vouchers and depreciation
    ''' at tStartDate into before-period and during-period columns. With any other value the
    ''' depreciation blocks are skipped, and the during-period voucher updates still run with no
    ''' date filter because CondStr stays empty.
    ''' </summary>
    Sub TrialBalanceRepSQL(ByVal SnderName As String, ByVal PTRepName As String, ByVal TDataFolderFullPath As String, ByVal TBrn_No As String, ByVal RepCase As Integer, ByVal TPrdCase As Byte, ByVal tStartDate As Date, ByVal TEndDate As Date, ByVal GTempVou As String, ByVal GTempDeptData As String)
        ImpPTRepName = ""
        ' REPORT_NO is chosen by the clicked button's name; any other sender leaves it at its
        ' previous value.
        If SnderName = "BTNTrailRep" Then
            REPORT_NO = 5
        ElseIf SnderName = "BTNDetRep" Then
            REPORT_NO = 4
        ElseIf SnderName = "BtnIncmLst" Then
            REPORT_NO = 4303
        End If
        If RdInd.Checked = True Then
        End If

        TxtPrg.Text = ""
        TxtPrg.Text = "Start                        :" & Now
        TxtPrg.Text = "Delete Temp. file "
        ' Form8.TxtTemp carries the working table name over to the report form.
        Form8.TxtTemp.Text = PTRepName

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Copy Accounts To Temp. File  :" & Now

        Dim StrSqlqrystring As String = ""
        Dim StrSqlcnnstring As New OleDb.OleDbConnection
        Dim StrSqlcmd As String
        Dim StrSqlcmndcmd As New OleDb.OleDbCommand
        Dim strsqlcfld As String = ""
        Dim strsqlcvalue As String = ""

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Creat Temp. Depreciation file  :" & Now
        If TPrdCase = 0 Then  'Full Period
        ElseIf TPrdCase = 1 Then  'On Date
        End If
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now

        'Copy Depreciation Amount From Temp. Dep. file
102:
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Copy Dep.Amount To PT. File  :" & Now

        StrSQlQrystring = ""
        ' This one connection is reused for every UPDATE below and is closed just before
        ' TotalsEffectsSql.
        StrSqlcnnstring = New OleDb.OleDbConnection(SqlProviderStr)
        StrSqlcnnstring.Open()

        ' Resets every column the later steps add into, so a second run on the same table starts
        ' from zero instead of stacking amounts. DoldAcc1 and DoldAcc2 are kept because the final
        ' UPDATE builds on them.
        StrSQlQrystring = "UPDATE " & (PTRepName).Trim & " set DoldAcc = 0 , DbAccBfPr = 0 , DcAccBfPr = 0 , DOldAcc1Pr = 0 , DOldAcc2Pr = 0, DOldAccPr = 0 , DbAccDurPr = 0 , DcAccDurPr = 0 , CurrDbBlnc = 0 , CurrCrBlnc = 0 , CurrNetBlnc = 0"
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

        ' Rows flagged DSECONDRY = 1 also lose their opening debit and credit, while the voucher
        ' updates below only touch rows with DSECONDRY = 0.
        StrSQlQrystring = "UPDATE " & (PTRepName).Trim & " set DoldAcc1 = 0 , DoldAcc2 = 0 Where DSECONDRY = 1 "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()


        ' For the full period CondStr stays empty, so the two during-period updates take voucher
        ' rows of any date.
        Dim CondStr As String = ""
        If TPrdCase = 0 Then  'Full Period
            CondStr = ""
        ElseIf TPrdCase = 1 Then  'On Date
            ' Before-period debits add the Amount of voucher rows whose FCode equals the account's
            ' Dcode1 and whose FDate is earlier than the start date. DateValue drops the time
            ' part, so the literal always ends in 00:00:00 and compares against midnight of the
            ' start day. The voucher table name is built from Brn_NO.
            StrSQlQrystring = " UPDATE C  SET C.DbAccBfPr = C.DbAccBfPr + V.Amount   FROM  " & (PTRepName).Trim & " AS C  INNER JOIN vou" & Brn_NO & " AS V  ON C.Dcode1 = V.FCode WHere   C.DSECONDRY = 0 And V.FDate < '" & Format(DateValue(tStartDate), "MM/dd/yyyy HH:mm:ss") & "'  "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()

            ' Credit side of the same step: rows matched on TCode feed DcAccBfPr.
            StrSQlQrystring = " UPDATE C  SET C.DcAccBfPr = C.DcAccBfPr + V.Amount   FROM  " & (PTRepName).Trim & " AS C  INNER JOIN vou" & Brn_NO & " AS V  ON C.Dcode1 = V.TCode WHere   C.DSECONDRY = 0 And V.FDate < '" & Format(DateValue(tStartDate), "MM/dd/yyyy HH:mm:ss") & "'  "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()


            ' Window for the during-period updates: FDate from midnight of the start day up to and
            ' including midnight of the end day, both written as MM/dd/yyyy strings.
            CondStr = " And V.FDate >= '" & Format(DateValue(tStartDate), "MM/dd/yyyy HH:mm:ss") & "' And V.FDate <= '" & Format(DateValue(TEndDate), "MM/dd/yyyy HH:mm:ss") & "' "

        End If


        ' During-period debit movement matched on FCode; CondStr limits the dates only when
        ' TPrdCase is 1.
        StrSQlQrystring = " UPDATE C  SET C.DbAccDurPr = C.DbAccDurPr + V.Amount   FROM  " & (PTRepName).Trim & " AS C  INNER JOIN vou" & Brn_NO & " AS V  ON C.Dcode1 = V.FCode WHere   C.DSECONDRY = 0 " & CondStr
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

        ' Credit counterpart into DcAccDurPr, matched on TCode.
        StrSQlQrystring = " UPDATE C  SET C.DcAccDurPr = C.DcAccDurPr + V.Amount   FROM  " & (PTRepName).Trim & " AS C  INNER JOIN vou" & Brn_NO & " AS V  ON C.Dcode1 = V.TCode WHere   C.DSECONDRY = 0 " & CondStr
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

101:

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish        "


        ' Each depreciation group joins the table named by GTempDeptData, which DepRptSql is given
        ' just before it. DDep_Code receives DepBal as a debit, accumulatecode receives it as a
        ' credit, and a null accumulatecode sends the credit to the row's own Dcode1. DepAmount is
        ' overwritten rather than added, so an account hit by more than one join keeps the last
        ' DepBal written.
        If TPrdCase = 0 Then  'Full Period
            'Creat Temp. Depreciation file 
            DepRptSql("1", 0, "DepDes0", PTRepName, False, "", Now.Date, 0, 43, 0, Now.Date, TBrn_No, GTempDeptData.Trim)

            ' For the full period all depreciation goes into the during-period debit column of the
            ' asset account.
            StrSQlQrystring = " UPDATE C  SET C.DbAccDurPr = C.DbAccDurPr + D.DepBal  , C.DepAmount = D.DepBal   FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.DDep_Code WHere   D.DDep_Code <> '' And D.DepBal <> 0 And D.DSECONDRY = 0    "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Dep.Finish                          :" & Now

            ' Credit side on the accumulated depreciation account; rows need a non-empty
            ' accumulatecode to match here.
            StrSQlQrystring = " UPDATE C  SET C.DcAccDurPr = C.DcAccDurPr + D.DepBal , C.DepAmount = D.DepBal   FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.accumulatecode WHere   D.DDep_Code <> '' And D.accumulatecode <> '' And D.DepBal <> 0 And D.DSECONDRY = 0  "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Accum.Finish                       :" & Now

            ' For depreciation rows without an accumulated code, the credit lands on the Dcode1
            ' carried by the row.
            StrSQlQrystring = " UPDATE C  SET C.DcAccDurPr = C.DcAccDurPr + D.DepBal , C.DepAmount = D.DepBal   FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.Dcode1 WHere   D.DDep_Code <> '' And D.accumulatecode is null And D.DepBal <> 0 And D.DSECONDRY = 0"
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()

            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now

        ElseIf TPrdCase = 1 Then  'On Date
            'Creat Temp. Depreciation file 
            DepRptSql("1", 0, "DepDes0", PTRepName, False, "", tStartDate, 0, 43, 0, Now.Date, TBrn_No, GTempDeptData.Trim)
            ' In On Date mode, DepRptSql first runs up to tStartDate, and its DepBal is booked to
            ' the before-period columns.
            StrSQlQrystring = " UPDATE C  SET C.DbAccBfPr = C.DbAccBfPr + D.DepBal  , C.DepAmount = D.DepBal  FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.DDep_Code WHere   D.DDep_Code <> '' And D.DepBal <> 0 And D.DSECONDRY = 0 "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Dep.Finish                          :" & Now

            ' Before-period credit on the accumulated depreciation account.
            StrSQlQrystring = " UPDATE C  SET C.DcAccBfPr = C.DcAccBfPr + D.DepBal  , C.DepAmount = D.DepBal  FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.accumulatecode WHere   D.DDep_Code <> '' And D.DepBal <> 0 And D.DSECONDRY = 0 "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Accum.Finish                       :" & Now

            ' Before-period credit to the row's own Dcode1 when accumulatecode is null.
            StrSQlQrystring = " UPDATE C  SET C.DcAccBfPr = C.DcAccBfPr + D.DepBal , C.DepAmount = D.DepBal  FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.Dcode1 WHere   D.DDep_Code <> '' And D.accumulatecode is null And D.DepBal <> 0 And D.DSECONDRY = 0 "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()

            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now

            'Creat Temp. Depreciation file 
            DepRptSql("1", 0, "DepDes0", PTRepName, False, "", TEndDate, 0, 43, 1, tStartDate, TBrn_No, GTempDeptData.Trim)
            ' The second DepRptSql call is given TEndDate, flag 1 and tStartDate with the same
            ' table name, so the before-period joins above must run first. These joins book its
            ' DepBal into the during-period columns.
            StrSQlQrystring = " UPDATE C  SET C.DbAccDurPr = C.DbAccDurPr + D.DepBal  , C.DepAmount = D.DepBal  FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.DDep_Code WHere   D.DDep_Code <> '' And D.DepBal <> 0 And D.DSECONDRY = 0 "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Dep.Finish                          :" & Now

            StrSQlQrystring = " UPDATE C  SET C.DcAccDurPr = C.DcAccDurPr + D.DepBal  , C.DepAmount = D.DepBal  FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.accumulatecode WHere   D.DDep_Code <> '' And D.DepBal <> 0 And D.DSECONDRY = 0 "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Accum.Finish                       :" & Now

            StrSQlQrystring = " UPDATE C  SET C.DcAccDurPr = C.DcAccDurPr + D.DepBal , C.DepAmount = D.DepBal  FROM  " & (PTRepName).Trim & " AS C  INNER JOIN " & GTempDeptData.Trim & " AS D  ON C.Dcode1 = D.Dcode1 WHere   D.DDep_Code <> '' And D.accumulatecode is null And D.DepBal <> 0 And D.DSECONDRY = 0 "
            StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
            StrSqlcmndcmd.ExecuteNonQuery()
            StrSqlcmndcmd.Dispose()
        End If


        'Current Balances Calculations 
        ' Note : to reverse sign just do * (-1) or -1*

        'Updates Debit Balance Before Period 
100:


        ' One statement derives every balance, and each SET reads the row's values as they were
        ' before the update. Net figures are credit minus debit, so a negative result means a
        ' debit balance. Example: DoldAcc1 100, DoldAcc2 40, DbAccBfPr 30, DcAccBfPr 10,
        ' DbAccDurPr 50, DcAccDurPr 20 give DoldAcc -60, DoldAcc1Pr 130, DoldAcc2Pr 50, DoldAccPr
        ' -80, CurrDbBlnc 180, CurrCrBlnc 70 and CurrNetBlnc -110.
        StrSQlQrystring = "UPDATE " & (PTRepName).Trim & " Set DoldAcc = DoldAcc2 - DoldAcc1 ,  DoldAcc1Pr = DoldAcc1 + DbAccBfPr , DoldAcc2Pr = DoldAcc2 + DcAccBfPr , DoldAccPr = (DoldAcc2 + DcAccBfPr) - (DoldAcc1 + DbAccBfpr) , CurrDbBlnc = DoldAcc1 + DbAccBfPr + DbAccDurPr , CurrCrBlnc = DoldAcc2 + DcAccBfPr + DcAccDurPr  , CurrNetBlnc = (DOLDACC2+DcAccBfPr+DcAccDurPr) - (DOLDACC1+DbAccBfPr+DbAccDurPr)"
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

        ' The connection is closed before TotalsEffectsSql, which is passed only the table name.
        StrSqlcnnstring.Close()
        'Set all totals Effects
        TotalsEffectsSql(PTRepName.Trim)

        ' RepCase 1 builds the table only; Form8's grid, level fields and caption are not touched.
        If RepCase = 1 Then GoTo 201

        ' The highest DLEVEL in the working table goes to Form8.TXTHLEVEL.
        Form8.TXTHLEVEL.Text = GetGeneralString("", PTRepName.Trim & " ", "SELECT MAX(DLEVEL) AS HL FROM " & PTRepName.Trim & " ", "HL")

        ' Only BTNTrailRep and BTNDetRep get a grid. BtnIncmLst sets REPORT_NO above but passes
        ' through here with no display.
        If Trim(SnderName) = "BTNTrailRep" Then
            'Show Grid
            RepGridBuilt01("PTdes", "Ptdes", "01", PTRepName.Trim, PTRepName.Trim, 0, "", "")

            Form8.TXTCURRLEVEL.Text = 1

            If TPrdCase = 0 Then  'Full Period
                ' LANG 0 gives the Arabic caption and 1 the English one; any other value leaves
                ' Lbl1 unchanged.
                If LANG = 0 Then
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة الشامل عن كامل الفتره "
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = "Report: Trail balance for the FULL period"

                End If
            ElseIf TPrdCase = 1 Then  'On Date
                If LANG = 0 Then
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة الشامل عن الفتره من " & tStartDate & " الي الفتره " & TEndDate
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = "Report: Trail balance for the period" & tStartDate & " TO Date " & TEndDate
                End If

            End If
        ElseIf Trim(SnderName) = "BTNDetRep" Then
            'Show Grid
            RepGridBuilt01("ABdes", "ABdes", "01", PTRepName.Trim & " ", PTRepName.Trim & " ", 0, "", "")
            ' The detailed view starts at level 1 with Txtsmn 0 and the parent account that
            ' P_PARENT_ACCNO returns for an empty string.
            Form8.TXTCURRLEVEL.Text = 1
            Form8.Txtsmn.Text = 0
            Form8.TxtPARENTACC.Text = P_PARENT_ACCNO("")

            If TPrdCase = 0 Then  'Full Period
                If LANG = 0 Then
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة التفصيلي عن كامل الفتره "
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = " Report: Detailed Trial Balance for the entire Period'"
                End If
            ElseIf TPrdCase = 1 Then  'On Date
                If LANG = 0 Then
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة التفصيلي عن الفتره من " & tStartDate & " الي الفتره " & TEndDate
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = "Report: Detailed Trial Balance on the Period from" & tStartDate & " To Date " & TEndDate
                End If

            End If
        End If

201:
    End Sub

    ''' <summary>
    ''' Full-period variant with no date parameters: account rows are copied fresh into PTData, and
    ''' depreciation is computed with today's date.
    ''' </summary>
    Sub TrialBalanceRep01(ByVal SnderName As String, ByVal PTRepName As String, ByVal TDataFolderFullPath As String, ByVal TBrn_No As String, ByVal RepCase As Integer)
        ImpPTRepName = ""
        If SnderName = "BTNTrailRep" Then
            REPORT_NO = 5
        ElseIf SnderName = "BTNDetRep" Then
            REPORT_NO = 4
        ElseIf SnderName = "BtnIncmLst" Then
            REPORT_NO = 4303
        End If
        If RdInd.Checked = True Then
        End If

        TxtPrg.Text = ""
        TxtPrg.Text = "Start                        :" & Now
        TxtPrg.Text = "Delete Temp. file "
        Form8.TxtTemp.Text = PTRepName

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Copy Accounts To Temp. File  :" & Now

        Dim StrSqlqrystring As String = ""
        Dim StrSqlcnnstring As New OleDb.OleDbConnection
        ' Two connections are opened. The INSERT runs on StrSqlappcnn, and both are closed right
        ' after it.
        Dim StrSqlappcnn As New OleDb.OleDbConnection

        'Copying Accounts To The Temporary File  

        StrSqlcnnstring = New OleDb.OleDbConnection(SqlProviderStr)
        StrSqlcnnstring.Open()

        StrSqlappcnn = New OleDb.OleDbConnection(SqlProviderStr)
        StrSqlappcnn.Open()

        Dim strcreate As String
        ' Columns in strsqlFd pair with strsqlva by position, so both lists must change together.
        ' DoldAcc1, DoldAcc2, CurrDbBalance, CurrCRBalance and DepAmount start at 0, and
        ' CurrNetBalance starts as DoldAcc + DcAcc - DDacc. For example, DOLDACC 500, DCACC 200
        ' and DDACC 300 give 400.
        Dim strsqlFd As String = "DACC_TYPE0      ,DACC_TYPE     ,  DLEVEL   , DCODE2     , DCODE1           ,DNAME          ,    DNAME2     ,    DOLDACC      ,    DOLDACC1      ,    DOLDACC2      ,    DCACC      ,    DDACC     ,   CurrDbBalance                     , CurrCRBalance                       , CurrNetBalance                                            ,DSECONDRY          ,DCREDIT_LIMT          ,DNUM          ,DepAmount    "

        Dim strsqlva As String = "Cod.DACC_TYPE0,Cod.DACC_TYPE ,Cod.DLEVEL , Cod.DCODE2 , Cod.DCODE1       ,Cod.DNAME      ,Cod.DNAME2     ,Cod.DOLDACC      ,           0      ,        0         ,Cod.DCACC      , Cod.DDACC    ,              0                      ,           0                         ,Cod.DoldAcc+Cod.DcACC-Cod.DDACC                            ,Cod.DSECONDRY      ,Cod.DCREDIT_LIMT      ,Cod.DNUM      , 0           "

        ' The source is the branch file TDataFolderFullPath\Cod<TBrn_No>.cod, read directly in the
        ' FROM clause. StrSqlqrystring is empty here, so every account row is copied, and the
        ' target is PTData whatever PTRepName holds.
        strcreate = "INSERT INTO PTData (" & strsqlFd & ") SELECT " & strsqlva & " FROM " & TDataFolderFullPath & "\Cod" & TBrn_No & ".cod " & StrSqlqrystring & ""


        Dim StrSqlcmndcmd As New OleDb.OleDbCommand
        StrSqlcmndcmd = New OleDb.OleDbCommand(strcreate, StrSqlappcnn)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()
        StrSqlcnnstring.Close()
        StrSqlappcnn.Close()

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish                                    :" & Now

100:

        'Creat Temp. Depreciation file 

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Creat Temp. Depreciation file  :" & Now

        'Calculates All Depreciation Values Related To The Selected Period
        DepRpt("1", 0, "DepDes0", PTRepName, False, "", Now.Date, 0, 43, 0, Now.Date, TBrn_No)

        ' DepRpt was given Now.Date for both of its date arguments, and its DepBal values are read
        ' from DepData below.
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now

        'Copy Depreciation Amount From Temp. Dep. file
102:
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Copy Dep.Amount To PT. File  :" & Now

        StrSQlQrystring = ""
        StrSqlcnnstring = New OleDb.OleDbConnection(SqlProviderStr)
        StrSqlcnnstring.Open()

        ' Splits the signed opening balance: a negative value goes to DoldAcc1 as a debit, a
        ' positive value goes to DoldAcc2 as a credit, and zero leaves both at the 0 the INSERT
        ' wrote. For example, DoldAcc -250 gives DoldAcc1 250 and DoldAcc2 0.
        StrSQlQrystring = "UPDATE Ptdata set DoldAcc1 = Abs(DoldAcc) , DoldAcc2 = 0   Where DoldAcc  < 0  "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

        StrSQlQrystring = "UPDATE Ptdata set DoldAcc2 = Abs(DoldAcc) , DoldAcc1 = 0   Where DoldAcc  > 0  "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

        ' Same split for CurrNetBalance into CurrDbBalance and CurrCrBalance. It runs before the
        ' depreciation joins because those add onto the split columns.
        StrSQlQrystring = "UPDATE Ptdata set CurrDbBalance = Abs(CurrNetBalance) , CurrCrBalance = 0   Where CurrNetBalance  < 0  "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

        StrSQlQrystring = "UPDATE Ptdata set CurrCrBalance = Abs(CurrNetBalance) , CurrDbBalance = 0   Where CurrNetBalance  > 0  "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()

        ' On the asset account, DepBal raises DdAcc and CurrDbBalance and lowers CurrNetBalance,
        ' so net stays credit minus debit.
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Fisr Blnc                                :" & Now
        'Current Period
        StrSQlQrystring = "UPDATE Ptdata inner join DepData on PtData.Dcode1 = DepData.DDep_Code set PtData.DdAcc = PtData.DdAcc + depData.DepBal  , CurrDbBalance = CurrDbBalance + depData.DepBal , CurrNetBalance = CurrNetBalance - depData.DepBal , DepAmount = depData.DepBal   Where DepData.DDep_Code <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Dep.Finish                          :" & Now

        ' On the accumulated depreciation account, DepBal raises DcAcc, CurrCrBalance and
        ' CurrNetBalance.
        StrSQlQrystring = "UPDATE Ptdata inner join DepData on PtData.Dcode1 = DepData.accumulatecode set PtData.DcAcc = PtData.DcAcc + depData.DepBal , CurrCrBalance = CurrCrBalance + depData.DepBal , CurrNetBalance = CurrNetBalance + depData.DepBal , DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0 "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Accum.Finish                       :" & Now
        ' When accumulatecode is null, the credit goes to the Dcode1 named on the depreciation
        ' row.
        StrSQlQrystring = "UPDATE Ptdata inner join DepData on PtData.Dcode1 = DepData.Dcode1 set PtData.DcAcc = PtData.DcAcc + depData.DepBal , CurrCrBalance = CurrCrBalance + depData.DepBal , CurrNetBalance = CurrNetBalance + depData.DepBal  , DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode is null And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
        StrSqlcmndcmd = New OleDb.OleDbCommand(StrSQlQrystring, StrSqlcnnstring)
        StrSqlcmndcmd.ExecuteNonQuery()
        StrSqlcmndcmd.Dispose()
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now

        ' No connection stays open past this point; TotalsEffectsSql is passed PTRepName.
        StrSqlcnnstring.Close()

        'Set all totals Effects
        TotalsEffectsSql(PTRepName.Trim)

        ' RepCase 1 stops after the totals step, leaving Form8's grid and captions as they were.
        If RepCase = 1 Then GoTo 201

        If Trim(SnderName) = "BTNTrailRep" Then

            'Show Grid
            RepGridBuilt01("PTdes", "Ptdes", "01", PTRepName, "PTData", 0, "", "")

            ' The trial view starts at level 1 in TXTCURRLEVEL.
            Form8.TXTCURRLEVEL.Text = 1
            ' LANG 0 gives the Arabic caption, and any other value gives the English one.
            If LANG = 0 Then
                Form8.Lbl1.Text = "تقرير : ميزان المراجعة الشامل"
            Else
                Form8.Lbl1.Text = "Report: Comprehensive Review Balance"

            End If
        ElseIf Trim(SnderName) = "BTNDetRep" Then
            'Show Grid
            RepGridBuilt01("ABdes", "ABdes", "01", PTRepName, "PTData", 0, "", "")
            ' The detailed view sets Form8.LEVEL rather than TXTCURRLEVEL, then Txtsmn 0 and the
            ' parent account for an empty string.
            Form8.LEVEL.Text = 1
            Form8.Txtsmn.Text = 0
            Form8.TxtPARENTACC.Text = P_PARENT_ACCNO("")

            If LANG = 0 Then
                Form8.Lbl1.Text = "تقرير : ميزان المراجعة التفصيلي"
            Else
                Form8.Lbl1.Text = "Report: Detailed Trial Balance"

            End If
        End If

201:

    End Sub


End Class
