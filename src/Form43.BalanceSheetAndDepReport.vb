Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The balance sheet of the whole period (MDIParent1.FinancialCenter): the branch's trial
    ''' balance is built in a work table as BTNTrailRep builds it (data only, RepCase 1), each
    ''' account's balance put on its debit (DDACC) or credit (DCACC) side, and RepGridBuilt02
    ''' takes out the revenues and expenses (DACC_TYPE0 '3' and '4'), closes their
    ''' result (ILValue, credit less debit: a profit is a credit) into the branch's
    ''' profit-and-loss account (Wshow PL_Acc) and the accounts above it, and shows the rest with
    ''' the FcDes01 layout. Returns ILValue.
    ''' </summary>
    Public Function BalanceSheetRep() As Double
        Dim PtTbl As String = KillTempFileSql("Cod" & Brn_NO)
        Dim DepTbl As String = KillTempFileSql("IlData")
        If Trim(PtTbl) = "" Then Return 0
        CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\CodWTN.txt").Trim, PtTbl)
        Dim FlStr As String = ReadTblFielsInStr("Cod" & Brn_NO & " ").Replace("DNum,", "")
        GeneralOleDbCommand01("Insert Into " & PtTbl & " ( " & FlStr.Trim & " ) Select " & FlStr.Trim & " from Cod" & Brn_NO & " ;", "")
        CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\DepData.txt").Trim, DepTbl)
        RdAll.Checked = True
        TrialBalanceRepSQL("", PtTbl, DATA_PATH, Brn_NO, 1, 0, Date.Now, Date.Now, "", DepTbl)
        Dim ILValue As Double = Val(GetGeneralString("", PtTbl, "SELECT SUM(CurrNetBlnc) AS IL FROM " & PtTbl & " WHERE DSECONDRY = 0 And (DACC_TYPE0 = '3' Or DACC_TYPE0 = '4')", "IL"))
        GeneralOleDbCommand01("UPDATE " & PtTbl & " SET DDACC = CASE WHEN CurrNetBlnc < 0 THEN -CurrNetBlnc ELSE 0 END , DCACC = CASE WHEN CurrNetBlnc > 0 THEN CurrNetBlnc ELSE 0 END", "")
        Form8.MdiParent = MDIParent1
        RepGridBuilt02("FcDes", "FcDes01", "01", PtTbl & ".mdb", PtTbl, 99, ILValue)
        Form8.Lbl1.Text = If(LANG = 0, "تقرير : الميزانية العمومية", "Report: Balance sheet")
        Form8.Text = Form8.Lbl1.Text
        Return ILValue
    End Function

    ''' <summary>
    ''' The fixed assets' depreciation up to today (MDIParent1.DepRep): DepRpt fills DepData for the
    ''' branch, shown with the DepDes01 layout.
    ''' </summary>
    Public Sub DepReport()
        DepRpt("1", 0, "DepDes0", "", True, "", Now.Date, 0, 43, 0, Now.Date, Brn_NO)
        RepGridBuilt03("DepDes0", "DepDes01", "1", "DepData", "DepData", 0, " ORDER BY DCODE1")
        Form8.Lbl1.Text = If(LANG = 0, "تقرير : استهلاك الاصول الثابتة", "Report: Fixed assets depreciation")
        Form8.Text = Form8.Lbl1.Text
    End Sub

End Class
