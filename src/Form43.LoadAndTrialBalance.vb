' Prepares a trial-balance report window whose captions follow LANG and whose option group follows
' REPORT_NO. Clicking either report button builds temporary SQL Server tables and passes them to
' TrialBalanceRepSQL for the whole history or a date range, then shows the elapsed time. The first
' is a copy of the branch account table with a fresh identity key, the second an empty
' depreciation table. TrialBalanceRep does similar work on a Jet file: it zeroes balance columns,
' copies vouchers, and sums debits and credits per account before and during the period. It then
' adds depreciation, derives opening and current balances, and sets Form8 up to show the result.
' Module-wide state such as LANG, REPORT_NO, Brn_NO and ImpPTRepName carries values between these
' steps.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data.OleDb
Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    Private Sub Form43_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Marks slot 43 of the shared windno array before any layout runs.
        windno(43) = 1
        If LANG = 0 Then
            Me.Text = "ميزان المراجعة"
        Else
            Me.Text = "Trial Balance"
        End If
        RdAll.Checked = True
        MskFrom.Text = "01/02/2018"
        MskTo.Text = "28/02/2018"
        ' GRB5 is placed exactly over GBR4 so both groups share one spot; the REPORT_NO check
        ' below decides which one is shown.
        GRB5.Top = GBR4.Top
        GRB5.Left = GBR4.Left
        ' The date fields are emptied, so the window opens with no range and a range report needs
        ' the user to type both dates.
        MskFrom.Text = ""
        MskTo.Text = ""

        ' After this layout call the caption is taken from Lbl1, so Lbl1 rather than the language
        ' branch above decides the final title.
        Call GForm_DESIGN("DesWinRep", "Win43Rep", Me, 1)
        Me.Text = Lbl1.Text
        worker = New MoveResizeControl.controlHandler()
        worker.bindControls()

        ' Right after binding, every control is deselected so none starts out selected for moving
        ' or resizing.
        worker.deselectAll()
        ' Report 4302 shows GBR4 and 4303 shows GRB5; any other number leaves both groups as the
        ' designer set them.
        If REPORT_NO = 4302 Then
            GRB5.Visible = False
            GBR4.Visible = True
        ElseIf REPORT_NO = 4303 Then
            GBR4.Visible = False
            GRB5.Visible = True
        End If

        ' These shared strings label the report rows; only LANG 0 and 1 assign them, so any other
        ' value keeps whatever they held before.
        If LANG = 0 Then
            FirstInveorystr = "بضاعة اول المدة"
            LastInveorystr = "بضاعة اخر المدة"
            SalesStr = "المبيعات"
            PurStr = "مشتريات"
            DiscStr = "خضم"
            AddStr = "اضافة"
            LostStr = "خسائر"
            ProfitStr = "ارباح"
            ProfitTotalStr = "مجمل الربح"
            SalesCostStr = "تكلفة المبيعات"
            CalcStr = "احتساب"
            EradatStr = "ايرادات"
            MasrofatStr = "مصروفات"
            NetProfitStr = "صافي الربح"
        ElseIf LANG = 1 Then
            FirstInveorystr = "First - time goods"
            LastInveorystr = "Last goods"
            SalesStr = "Sales"
            PurStr = "Purchase"
            DiscStr = "Discount"
            AddStr = "Add"
            LostStr = "Lost"
            ProfitStr = "Profit"
            ProfitTotalStr = "Gross profit"
            SalesCostStr = "Sales Cost"
            CalcStr = "Calc."
            EradatStr = "Revenues"
            MasrofatStr = "Expenses"
            NetProfitStr = "Net profit"
        End If

    End Sub

    ''' <summary>
    ''' Both report buttons share this handler; the clicked button's name is passed on and picks the
    ''' report layout.
    ''' </summary>
    Public Sub BTNOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTNDetRep.Click, BTNTrailRep.Click
        start_time = Now
        ' A blank name back from KillTempFileSql means no temp table can be used, and the run
        ' stops in the Else branch below.
        Dim CodTmpName As String = KillTempFileSql("Cod" + Brn_NO)
        Dim DepDataTmpName As String = KillTempFileSql("IlData")

        ImpPTRepName = CodTmpName
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Creat Temp. File                    :" & Now
        If Trim(CodTmpName) <> "" Then
            ' The account table is created from the CodWTN.txt script under the temp name.
            Call CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\CodWTN.txt").Trim, CodTmpName.Trim)
            Dim FlStr As String = ReadTblFielsInStr("Cod" + Brn_NO + " ")
            ' DNum is removed from the field list so the copy moves every column except the key.
            ' For example, "DNum,Dcode1,..." becomes "Dcode1,...".
            FlStr = FlStr.Replace("DNum,", "")
            Call GeneralOleDbCommand01("Insert Into " & CodTmpName.Trim & " ( " & FlStr.Trim & " ) Select " & FlStr.Trim & " from Cod" + Brn_NO + " ;", "")
            ' The drop must come before the add because the new column reuses the name DNum. The
            ' new identity key numbers the copied rows 1, 2, 3 in insert order.
            Call GeneralOleDbCommand01("ALter Table " & CodTmpName.Trim & " Drop Column DNum;", "")
            Call GeneralOleDbCommand01("Alter table " & CodTmpName.Trim & " Add DNum int primary key identity(1, 1);", "")

            ' The depreciation table is only created when the account copy succeeded.
            Call CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\DepData.txt").Trim, DepDataTmpName.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.Critical, "رسالة تنبيه..Alert Message")
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.Critical, "رسالة تنبيه..Alert Message")
            Exit Sub
        End If

        ' "All" runs period case 0 with the current time as both dates. "Individual" runs case 1
        ' with dates parsed by CDate, which throws on empty or invalid text.
        If RdAll.Checked Then
            Call TrialBalanceRepSQL(sender.name, CodTmpName, DATA_PATH, Brn_NO, 0, 0, Date.Now, Date.Now, "", DepDataTmpName.Trim)
        ElseIf RdInd.Checked Then
            Call TrialBalanceRepSQL(sender.name, CodTmpName, DATA_PATH, Brn_NO, 0, 1, CDate(MskFrom.Text), CDate(MskTo.Text), "", DepDataTmpName.Trim)
        End If
        ' The elapsed seconds replace the whole progress log, rounded to two places: 3.456 s shows
        ' as "3.46".
        stop_time = Now
        elapsed_time = stop_time.Subtract(start_time)
        TxtPrg.Text = elapsed_time.TotalSeconds.ToString("0.00")

    End Sub

    ''' <summary>
    ''' Works on a Jet file named PTRepName in Temp_Path. RepCase 1 stops after the totals; TPrdCase
    ''' 0 covers all vouchers, and 1 splits them into before and during the StartDate to EndDate
    ''' range.
    ''' </summary>
    Public Sub TrialBalanceRep(ByVal SnderName As String, ByVal PTRepName As String, ByVal TDataFolderFullPath As String, ByVal TBrn_No As String, ByVal RepCase As Integer, ByVal TPrdCase As Byte, ByVal tStartDate As Date, ByVal TEndDate As Date)
        ImpPTRepName = ""
        ' The sender name sets REPORT_NO: trail 5, detailed 4, income list 4303; any other name
        ' keeps the previous value.
        If SnderName = "BTNTrailRep" Then
            REPORT_NO = 5
        ElseIf SnderName = "BTNDetRep" Then
            REPORT_NO = 4
        ElseIf SnderName = "BtnIncmLst" Then
            REPORT_NO = 4303
        End If
        If RdInd.Checked Then
        End If
        TxtPrg.Text = ""
        TxtPrg.Text = "Start                        :" & Now
        TxtPrg.Text = "Delete Temp. file "
        ' Form8 receives the temp file name so its report grid can open the same data.
        Form8.TxtTemp.Text = PTRepName
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Copy Accounts To Temp. File  :" & Now
        Dim FinalDbAccExpr As String = ""
        Dim DepAccConn As New OleDbConnection
        Dim DepAccComm As New OleDbCommand
        Dim Fname, Sname As String
        Fname = ""
        Sname = ""

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Creat Temp. Depreciation file  :" & Now
        If TPrdCase = 0 Then
        ElseIf TPrdCase = 1 Then
        End If
        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Copy Dep.Amount To PT. File  :" & Now

        Dim mSqlAcUp As String = ""

        Dim PTConnect As OleDbConnection
        ' The Jet provider opens the temporary Access file; every UPDATE below runs on this one
        ' connection.
        PTConnect = New OleDbConnection("PROVIDER = MICROSOFT.JET.OLEDB.4.0 ; DATA SOURCE =" & Temp_Path & "\" & PTRepName)
        PTConnect.Open()

        ' Every balance column is zeroed first because the later updates add to the current value,
        ' so rerunning on the same file would otherwise double the figures.
        mSqlAcUp = "UPDATE Cod set DoldAcc = 0 , DbAccBfPr = 0 , DcAccBfPr = 0 , DOldAcc1Pr = 0 , DOldAcc2Pr = 0, DOldAccPr = 0 , DbAccDurPr = 0 , DcAccDurPr = 0 , CurrDbBlnc = 0 , CurrCrBlnc = 0 , CurrNetBlnc = 0"
        DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
        DepAccComm.ExecuteNonQuery()
        DepAccComm.Dispose()

        ' Opening amounts are cleared only for DSECONDRY = -1 rows. Other rows keep their own
        ' opening figures, which feed the formulas at the end.
        mSqlAcUp = "UPDATE Cod set DoldAcc1 = 0 , DoldAcc2 = 0 Where DSECONDRY = -1 "
        DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
        DepAccComm.ExecuteNonQuery()
        DepAccComm.Dispose()

        Dim Amtfldstr As String = "OriFTYPE,FTYPE,CODE2,FDATE,FCODE,TCODE,AMOUNT"
        Dim OriVouAmtfldstr As String = "OriFTYPE,FTYPE,CODE2,FDATE,FCODE,TCODE,AMOUNT"
        ' The branch's vouchers are appended from the Vou file in the data folder, using Jet's
        ' path-qualified table syntax, into the temp Vou table.
        mSqlAcUp = "INSERT INTO Vou (" & Amtfldstr & ") SELECT " & OriVouAmtfldstr & " FROM " & TDataFolderFullPath & "\Vou" & TBrn_No & ".Vou "
        DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
        DepAccComm.ExecuteNonQuery()
        DepAccComm.Dispose()

        Dim ConstrDura As String = ""
        ' With an empty condition, the during-period sums below take in every voucher.
        If TPrdCase = 0 Then
            ConstrDura = ""
        ElseIf TPrdCase = 1 Then
            ' FCode is the debit side and goes to DbAccBfPr; TCode is the credit side and goes to
            ' DcAccBfPr. Only vouchers strictly before the start go here. Jet date literals need
            ' month first, so 5 March 2018 becomes # 03/05/2018 #.
            mSqlAcUp = "UPDATE Cod inner join Vou on Cod.Dcode1 = Vou.FCode set Cod.DbAccBfPr = Cod.DbAccBfPr + Vou.Amount  Where  Cod.DSECONDRY = 0 And Vou.FDate < # " + Format(DateValue(tStartDate), "MM/dd/yyyy") + " # "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            mSqlAcUp = "UPDATE Cod inner join Vou on Cod.Dcode1 = Vou.TCode set Cod.DcAccBfPr = Cod.DcAccBfPr + Vou.Amount  Where  Cod.DSECONDRY = 0 And Vou.FDate < # " + Format(DateValue(tStartDate), "MM/dd/yyyy") + " # "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            ' The period range is inclusive at both ends, so a voucher dated on the start day
            ' counts in the period and not in the before-period sums.
            ConstrDura = " And Vou.FDate >= # " + Format(DateValue(tStartDate), "MM/dd/yyyy") + " # And Vou.FDate <= # " + Format(DateValue(TEndDate), "MM/dd/yyyy") + " # "

        End If

        ' Voucher sums go only to DSECONDRY = 0 rows; other rows get no voucher amounts here.
        mSqlAcUp = "UPDATE Cod inner join Vou on Cod.Dcode1 = Vou.FCode set Cod.DbAccDurPr = Cod.DbAccDurPr + Vou.Amount  Where  Cod.DSECONDRY = 0 " & ConstrDura
        DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
        DepAccComm.ExecuteNonQuery()
        DepAccComm.Dispose()
        mSqlAcUp = "UPDATE Cod inner join Vou on Cod.Dcode1 = Vou.TCode set Cod.DcAccDurPr = Cod.DcAccDurPr + Vou.Amount  Where  Cod.DSECONDRY = 0 " & ConstrDura
        DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
        DepAccComm.ExecuteNonQuery()
        DepAccComm.Dispose()

        TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish        "

        ' For the whole history, DepRpt runs up to today. The depreciation account is debited, and
        ' the accumulation account is credited, or the asset's own account when it has no
        ' accumulation code. DepAmount holds the last matched DepBal.
        If TPrdCase = 0 Then
            Call DepRpt("1", 0, "DepDes0", PTRepName, False, "", Now.Date, 0, 43, 0, Now.Date, TBrn_No)
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.DDep_Code set Cod.DbAccDurPr = Cod.DbAccDurPr + depData.DepBal  , Cod.DepAmount = depData.DepBal   Where DepData.DDep_Code <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()

            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Dep.Finish                          :" & Now
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.accumulatecode set Cod.DcAccDurPr = Cod.DcAccDurPr + depData.DepBal , Cod.DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0 "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Accum.Finish                       :" & Now
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.Dcode1 set Cod.DcAccDurPr = Cod.DcAccDurPr + depData.DepBal , Cod.DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode is null And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now

        ElseIf TPrdCase = 1 Then
            ' A first DepRpt up to the start date feeds the before-period columns. A second run
            ' from the start date to the end date feeds the during-period columns, with the same
            ' three debit and credit rules.
            Call DepRpt("1", 0, "DepDes0", PTRepName, False, "", tStartDate, 0, 43, 0, Now.Date, TBrn_No)
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.DDep_Code set Cod.DbAccBfPr = Cod.DbAccBfPr + depData.DepBal  , Cod.DepAmount = depData.DepBal   Where DepData.DDep_Code <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Dep.Finish                          :" & Now
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.accumulatecode set Cod.DcAccBfPr = Cod.DcAccBfPr + depData.DepBal , Cod.DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0 "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Accum.Finish                       :" & Now
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.Dcode1 set Cod.DcAccBfPr = Cod.DcAccBfPr + depData.DepBal , Cod.DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode is null And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Finish : " & Now
            Call DepRpt("1", 0, "DepDes0", PTRepName, False, "", TEndDate, 0, 43, 1, tStartDate, TBrn_No)
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.DDep_Code set Cod.DbAccDurPr = Cod.DbAccDurPr + depData.DepBal  , Cod.DepAmount = depData.DepBal   Where DepData.DDep_Code <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Dep.Finish                          :" & Now
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.accumulatecode set Cod.DcAccDurPr = Cod.DcAccDurPr + depData.DepBal , Cod.DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode <> '' And depData.DepBal <> 0 And depData.DSECONDRY = 0 "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
            TxtPrg.Text = TxtPrg.Text & vbCrLf & "Accum.Finish                       :" & Now
            mSqlAcUp = "UPDATE Cod inner join DepData on Cod.Dcode1 = DepData.Dcode1 set Cod.DcAccDurPr = Cod.DcAccDurPr + depData.DepBal , Cod.DepAmount = depData.DepBal Where DepData.DDep_Code <> '' And depData.accumulatecode is null And depData.DepBal <> 0 And depData.DSECONDRY = 0  "
            DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
            DepAccComm.ExecuteNonQuery()
            DepAccComm.Dispose()
        End If
        ' Net values are credit minus debit, so a negative result is a debit balance. For example,
        ' DoldAcc1=100, DoldAcc2=40, DbAccBfPr=30, DcAccBfPr=10, DbAccDurPr=50 and DcAccDurPr=20
        ' give DoldAccPr=-80, CurrDbBlnc=180, CurrCrBlnc=70 and CurrNetBlnc=-110. Each expression
        ' reads only columns this statement does not set, so their order does not matter.
        mSqlAcUp = "UPDATE Cod Set DoldAcc = DoldAcc2 - DoldAcc1 ,  DoldAcc1Pr = DoldAcc1 + DbAccBfPr , DoldAcc2Pr = DoldAcc2 + DcAccBfPr , DoldAccPr = (DoldAcc2 + DcAccBfPr) - (DoldAcc1 + DbAccBfpr) , CurrDbBlnc = DoldAcc1 + DbAccBfPr + DbAccDurPr , CurrCrBlnc = DoldAcc2 + DcAccBfPr + DcAccDurPr  , CurrNetBlnc = (DOLDACC2+DcAccBfPr+DcAccDurPr) - (DOLDACC1+DbAccBfPr+DbAccDurPr)"
        DepAccComm = New OleDbCommand(mSqlAcUp, PTConnect)
        DepAccComm.ExecuteNonQuery()
        DepAccComm.Dispose()
        ' The connection is closed before TotalsEffectsSql, which is given only the file name.
        PTConnect.Close()
        Call TotalsEffectsSql(PTRepName.Trim)

        ' RepCase 1 returns with the computed table only, leaving Form8 untouched.
        If RepCase = 1 Then
            Exit Sub
        End If
        ' The highest DLEVEL in the table tells Form8 how deep the account levels go.
        Form8.TXTHLEVEL.Text = GetGeneralString("", PTRepName.Trim & " ", "SELECT MAX(DLEVEL) AS HL FROM " & PTRepName.Trim & " ", "HL")  ' FIND AUTO MAX HIGH LEVEL
        If Trim(SnderName) = "BTNTrailRep" Then
            ' The trail report uses the PTdes layout and starts at level 1. The detailed report
            ' below uses ABdes over the Cod table and also resets Txtsmn and the parent account.
            Call RepGridBuilt01("PTdes", "Ptdes", "01", PTRepName.Trim & " ", PTRepName.Trim & " ", 0, "", "")
            Form8.TXTCURRLEVEL.Text = 1
            If TPrdCase = 0 Then
                If LANG = 0 Then
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة الشامل عن كامل الفتره "
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = "Report: Trail balance for the FULL period"
                End If
            ElseIf TPrdCase = 1 Then
                If LANG = 0 Then
                    ' The dates appear in the title in VB's default date-to-string format.
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة الشامل عن الفتره من " & tStartDate & " الي الفتره " & TEndDate & ""
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = "Report: Trail balance for the period" & tStartDate & " TO Date " & TEndDate & ""
                End If
            End If
        ElseIf Trim(SnderName) = "BTNDetRep" Then
            Call RepGridBuilt01("ABdes", "ABdes", "01", PTRepName, "Cod", 0, "", "")
            Form8.TXTCURRLEVEL.Text = 1
            Form8.Txtsmn.Text = 0
            Form8.TxtPARENTACC.Text = P_PARENT_ACCNO("")
            If TPrdCase = 0 Then
                If LANG = 0 Then
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة التفصيلي عن كامل الفتره "
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = " Report: Detailed Trial Balance for the entire Period'"
                End If
            ElseIf TPrdCase = 1 Then
                If LANG = 0 Then
                    Form8.Lbl1.Text = " تقرير : ميزان المراجعة التفصيلي عن الفتره من " & tStartDate & " الي الفتره " & TEndDate & ""
                ElseIf LANG = 1 Then
                    Form8.Lbl1.Text = "Report: Detailed Trial Balance on the Period from" & tStartDate & " To Date " & TEndDate & ""
                End If
            End If
        End If
    End Sub
End Class
