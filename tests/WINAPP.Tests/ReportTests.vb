Imports WINAPP

''' <summary>
''' The report screens opened from the main window's menus, run on data stored as the voucher and
''' card screens store it, checked by the rows the report window (Form8) shows.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' A new database, the shipped admin logged in and the main window shown, at the location whose
    ''' menus hold the report, reached as a user does: branch 1's accounts (0) through the branches
    ''' menu and Form23, then (-1) its control session (File, Control); a warehouse (4) or workshop
    ''' (5) of branch 1 as WorkshopTests.AtWorkshop sets it up; none (Nothing) for a menu item with
    ''' no rights row, which is on only until a location is chosen.
    ''' </summary>
    Private Shared Function Start(Optional at As Integer? = 0) As MDIParent1
        If at >= 4 Then
            Dim m = WorkshopTests.AtWorkshop(at)
            LANG = 0
            Return m
        End If
        NewDatabase()
        LANG = 0
        Dim main As MDIParent1 = Nothing
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main = WINAPP.My.MyProject.Forms.MDIParent1
                     For Each f In main.MdiChildren
                         If Not TypeOf f Is Form30 Then f.Close()
                     Next
                     If WINAPP.My.MyProject.Forms.Form8.Visible Then WINAPP.My.MyProject.Forms.Form8.Close()
                     main.Enabled = True
                     LogIn()
                     If at Is Nothing Then Exit Sub
                     ChooseBranch(main)
                     If at = -1 Then main.ControlTSM.PerformClick()
                 End Using
             End Sub)
        Return main
    End Function

    Private Shared Function Child(Of T As Form)(main As MDIParent1) As T
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>An account of branch 1: customers are DACC_TYPE0 '1' and DACC_TYPE '1'.</summary>
    Private Shared Sub AddAcc(no As String, name As String, parent As String, Optional secondary As Boolean = False, Optional type0 As String = "", Optional type As String = "", Optional oldDb As Double = 0, Optional oldCr As Double = 0, Optional type2 As String = "")
        Sql("INSERT INTO Cod1 (DCODE1, DCODE2, DNAME, DNAME2, DSECONDRY, DACC_TYPE0, DACC_TYPE, DACC_TYPE2, DOLDACC1, DOLDACC2, DOLDACC, DLEVEL) VALUES (?,?,?,?,?,?,?,?,?,?,?,?)",
            no, parent, name, name, If(secondary, 1, 0), type0, type, type2, oldDb, oldCr, oldCr - oldDb, If(parent = "", 1, 2))
    End Sub

    ''' <summary>A voucher of branch 1 as the voucher screens store it: one row with the debit (FCODE) and one with the credit (TCODE) side.</summary>
    Private Shared Sub AddVou(ftype As String, no As Integer, day As String, dbAcc As String, crAcc As String, amount As Double, Optional cost As String = "")
        For Each side In {New String() {dbAcc, ""}, New String() {"", crAcc}}
            Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, FCODE, FNAME, TCODE, TNAME, AMOUNT, COST_CENTER, DOCTYPENAME, REMARK) VALUES (?,?,?,'0',?,?,?,?,?,?,?,?,?)",
                ftype, ftype, no, day, side(0), If(side(0) = "", "", "Acc " & side(0)), side(1), If(side(1) = "", "", "Acc " & side(1)), amount, cost, "Journal", "r" & no)
        Next
    End Sub

    ''' <summary>The rows the report window shows, cell texts.</summary>
    Private Shared Function Shown() As List(Of String())
        Dim l As New List(Of String())
        For Each r As DataGridViewRow In WINAPP.My.MyProject.Forms.Form8.DGV1.Rows
            If r.IsNewRow Then Continue For
            l.Add(r.Cells.Cast(Of DataGridViewCell).Select(Function(c) If(c.Value Is Nothing, "", c.Value.ToString)).ToArray())
        Next
        Return l
    End Function

    <Fact>
    Public Sub CostCentreStatementListsItsVoucherLinesWithARunningBalance()
        Dim main = Start()
        Sql("INSERT INTO CostCod (DCODE1, DNAME, DNAME2, DSECONDRY) VALUES ('11', 'Workshop', 'Workshop', 0)")
        AddVou("007", 1, "2024-01-05", "101", "201", 100, "Workshop")
        AddVou("007", 2, "2024-02-05", "102", "202", 30, "Workshop")
        AddVou("007", 3, "2024-02-06", "103", "203", 999)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CostStatmentTSI.PerformClick()
                     Dim f = Child(Of Form32)(main)
                     f.Combaccname.Text = "Workshop"
                     Assert.Equal("11", f.Txtaccno.Text)
                     f.RdInd.Checked = True
                     f.MskFROM.Text = "01/02/2024"
                     f.MskTO.Text = "29/02/2024"
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"05/02/2024", "102", "30.00", "", "30.00"}, {rows(0)(0), rows(0)(3), rows(0)(5), rows(0)(6), rows(0)(7)})
                 Assert.Equal({"202", "", "30.00", "0.00"}, {rows(1)(3), rows(1)(5), rows(1)(6), rows(1)(7)})
                 Assert.Equal("***", rows(2)(0))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub CostCentreStatementRefusesWithoutACentre()
        Dim main = Start()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CostStatmentTSI.PerformClick()
                     Child(Of Form32)(main).BtnExe.PerformClick()
                     Assert.Single(answers.Texts)
                 End Using
                 Assert.False(WINAPP.My.MyProject.Forms.Form8.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub DebtAgeSpreadsACustomersBalanceOverThePeriods()
        Dim main = Start()
        AddAcc("1", "Customers", "", secondary:=True, type0:="1", type:="1")
        AddAcc("11", "Ali", "1", type0:="1", type:="1", oldDb:=50)
        AddAcc("12", "Omar", "1", type0:="1", type:="1")
        AddAcc("40", "Sales", "")
        AddVou("001", 1, "2024-03-01", "11", "40", 200)   ' 30 days before the report date
        AddVou("001", 2, "2024-03-25", "11", "40", 100)   ' 6 days before
        AddVou("002", 3, "2024-03-28", "40", "11", 120)   ' a payment
        AddVou("001", 4, "2024-03-20", "12", "40", 70)
        AddVou("002", 5, "2024-03-21", "40", "12", 70)    ' settled: not listed
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.DebtReconstTSM.PerformClick()
                     Dim f = Child(Of Form83)(main)
                     f.MskTO.Text = "31/03/2024"
                     f.TxtDays.Text = "15"
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(2, rows.Count)
                 Assert.Equal({"11", "Ali", "230.00", "100.00", "130.00", "0.00", "0.00"}, rows(0))
                 Assert.Equal("***", rows(1)(0))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub MonthlyBalancesShowEachCustomersBalanceAtEveryMonthEnd()
        Dim main = Start()
        AddAcc("11", "Ali", "", type0:="1", type:="1", oldDb:=10)
        AddAcc("40", "Sales", "")
        AddVou("001", 1, "2024-02-10", "11", "40", 100)
        AddVou("002", 2, "2024-04-01", "40", "11", 60)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MonthCustBlncRepTSM.PerformClick()
                     Dim f = Child(Of Form83)(main)
                     f.TxtYear.Text = "2024"
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Single(rows)
                 Assert.Equal({"11", "Ali", "10.00", "110.00", "110.00", "50.00"}, rows(0).Take(6).ToArray())
                 Assert.Equal("50.00", rows(0)(13))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub SalesmenListSavesANewSalesmanAndRenamesHim()
        Dim main = Start(-1)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.SalManTSM.PerformClick()
                     Dim f = Child(Of form86)(main)
                     Assert.Equal("1", f.TxtSmanNo.Text)
                     f.TxtSmanName.Text = "Hassan"
                     f.BtnSave.PerformClick()
                     Assert.Equal("2", f.TxtSmanNo.Text)
                     f.TxtSmanNo.Text = "1"
                     f.TxtSmanName.Text = "Hassan Ali"
                     f.ChkSecond.Checked = True
                     f.BtnSave.PerformClick()
                     Assert.Equal(1, f.DGV1.Rows.Count)
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
        Dim t = Sql("SELECT DNUM, NAME, WORKTYPE, BRNNO FROM DefCard1 WHERE FTYPE = '001'")
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal({"1", "Hassan Ali", "1", "1"}, t.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub SalesmensSalesReportListsTheChosenSalesmansInvoices()
        Dim main = Start()
        Sql("INSERT INTO DefCard1 (FTYPE, BRNNO, DNUM, NAME, WORKTYPE) VALUES ('001', '1', '1', 'Hassan', 0), ('001', '1', '2', 'Samir', 0)")
        For Each v In {New Object() {"003", 1, "Hassan", 100.0}, New Object() {"004", 2, "Samir", 40.0}, New Object() {"003", 3, "Hassan", 25.0}}
            Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, FDATE, FCODE, FNAME, AMOUNT, SELLERNAME, VOUARRANGENO, DOCTYPENAME) VALUES (?, ?, ?, '2024-05-01', '11', 'Ali', ?, ?, '0', 'Sales')",
                v(0), v(0), v(1), v(3), v(2))
        Next
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.SManSalesTSM.PerformClick()
                     Dim f = Child(Of Form87)(main)
                     f.ChkCashSale.Checked = True
                     f.ChkCreditSale.Checked = True
                     f.RdSelect.Checked = True
                     f.CmbSmanName.Text = "Hassan"
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Contains("100.00", rows(0))
                 Assert.Contains("25.00", rows(1))
                 Assert.Equal("***", rows(2)(0))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub AccrualsSaveOneJournalVoucherPerMonth()
        Dim main = Start(Nothing)
        AddAcc("51", "Rent", "")
        AddAcc("21", "Prepaid rent", "")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CarlineTSM.PerformClick()
                     Dim f = Child(Of Form90)(main)
                     f.CmbDbAcc.Text = "Rent"
                     f.CmbCrAcc.Text = "Prepaid rent"
                     Assert.Equal("51", f.TxtDbAccNo.Text)
                     f.TxtAmount.Text = "100"
                     f.TxtMonths.Text = "3"
                     f.MskFDATE.Text = "31/01/2024"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
        Dim t = Sql("SELECT ONUMBER, FDATE, FCODE, TCODE, AMOUNT FROM Vou1 WHERE OriFTYPE = '018' ORDER BY ONUMBER, DNUM")
        Assert.Equal(6, t.Rows.Count)
        Assert.Equal("51", t.Rows(0)("FCODE"))
        Assert.Equal("21", t.Rows(1)("TCODE"))
        Assert.Equal(33.33, CDbl(t.Rows(0)("AMOUNT")), 2)
        Assert.Equal(33.34, CDbl(t.Rows(5)("AMOUNT")), 2)
        Assert.Equal(New Date(2024, 2, 29), CDate(t.Rows(2)("FDATE")).Date)
        Assert.Equal(3L, CLng(t.Rows(5)("ONUMBER")))
    End Sub

    <Fact>
    Public Sub YearlyBalancingSetsTheTotalsUpToTheDateThroughTheParents()
        Dim main = Start(-1)
        AddAcc("1", "Assets", "", secondary:=True)
        AddAcc("11", "Cash", "1", oldDb:=5)
        AddAcc("4", "Income", "", secondary:=True)
        AddAcc("41", "Sales", "4")
        AddVou("018", 1, "2024-06-01", "11", "41", 80)
        AddVou("018", 2, "2025-01-02", "11", "41", 1000)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.Tarseed01TSM.PerformClick()
                     Dim f = Child(Of Form56)(main)
                     Assert.StartsWith("1 - ", f.CmbFromBrn.Text)
                     f.MskTO.Text = "31/12/2024"
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
        Dim t = Sql("SELECT DCODE1, DDACC, DCACC FROM Cod1 ORDER BY DCODE1")
        Assert.Equal({"1:80:0", "11:80:0", "4:0:80", "41:0:80"}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)).ToArray())
    End Sub

    <Fact>
    Public Sub JournalReportListsTheChosenDocumentsLines()
        Dim main = Start()
        AddVou("018", 1, "2024-01-05", "11", "41", 80)
        AddVou("055", 2, "2024-01-06", "11", "12", 15)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.RepJeTSM.PerformClick()
                     Dim f = Child(Of Form16)(main)
                     CType(f.GRB2.Controls("018"), CheckBox).Checked = True
                     f.B4.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Contains("11", rows(0))
                 Assert.Contains("41", rows(1))
                 Assert.Equal("***", rows(2)(0))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub PrintingAReportWhosePageHoldsAllButOneRowPrintsTheLastRowOnASecondPage()
        Dim main = Start()
        AddVou("018", 1, "2024-01-05", "11", "41", 80)
        Dim pages As Integer = 0
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.RepJeTSM.PerformClick()
                     Dim f = Child(Of Form16)(main)
                     CType(f.GRB2.Controls("018"), CheckBox).Checked = True
                     f.B4.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim r = WINAPP.My.MyProject.Forms.Form8
                 Assert.Equal(3, r.DGV1.RowCount)
                 ' The pages as Form8's print page handler draws them for the preview, portrait
                 ' (this machine has no printer, whose page settings the handler reads); rows are
                 ' 30 high below the heading, so a margin ending at 240 holds the two lines and
                 ' leaves the total row for the next page.
                 Using page As New System.Drawing.Bitmap(1100, 1200), g = System.Drawing.Graphics.FromImage(page)
                     Dim more As Boolean = True
                     While more And pages < 5
                         Dim args As New System.Drawing.Printing.PrintPageEventArgs(g, New System.Drawing.Rectangle(0, 0, 1100, 240), New System.Drawing.Rectangle(0, 0, 1100, 1200), New System.Drawing.Printing.PageSettings())
                         G_PrintReport01(Trim(r.Lbl1.Text), r, r.DGV1, r.pdocCoreSample, args, 0)
                         pages += 1
                         more = args.HasMorePages
                     End While
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
        Assert.Equal(2, pages)
    End Sub

    ''' <summary>A document's total row in Vou1 (VouArrangeNo '1'), as the invoice screens store it.</summary>
    Private Shared Sub AddInvoiceTotal(ftype As String, no As Integer, day As String, cust As String, amount As Double, vat As Double, cost As Double)
        Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, FDATE, FCODE, FNAME, AMOUNT, VATAMNT, INVCOST, CUST2NAME, VOUARRANGENO, DOCTYPENAME) VALUES (?, ?, ?, ?, '11', 'Ali', ?, ?, ?, ?, '1', 'Invoice')",
            ftype, ftype, no, day, amount, vat, cost, cust)
    End Sub

    <Fact>
    Public Sub SalesActivityShowsTheChosenInvoicesOfThePeriodWithTheirProfit()
        Dim main = Start()
        AddInvoiceTotal("003", 1, "2024-05-10", "Ali", 115, 15, 60)
        AddInvoiceTotal("004", 2, "2024-07-01", "Omar", 50, 0, 10)
        AddInvoiceTotal("011", 3, "2024-05-11", "Supplier", 80, 0, 0)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CommActivityTSM.PerformClick()
                     Dim f = Child(Of Form80)(main)
                     f.ChkCashSales.Checked = True
                     f.ChkCreditSales.Checked = True
                     f.RdInd.Checked = True
                     f.MskFrom.Text = "01/05/2024"
                     f.MskTo.Text = "31/05/2024"
                     f.BtnSaleExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(2, rows.Count)
                 Assert.Equal({"10/05/2024", "1", "Ali", "100.00", "15.00", "115.00", "60.00", "40.00"}, {rows(0)(0), rows(0)(2), rows(0)(3), rows(0)(6), rows(0)(8), rows(0)(9), rows(0)(10), rows(0)(11)})
                 Assert.Equal({"***", "40.00"}, {rows(1)(0), rows(1)(11)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseActivityShowsOnlyThePurchaseDocuments()
        Dim main = Start(4)
        AddInvoiceTotal("003", 1, "2024-05-10", "Ali", 115, 15, 60)
        AddInvoiceTotal("011", 3, "2024-05-11", "Supplier", 80, 0, 0)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.PurActivityTSM.PerformClick()
                     Dim f = Child(Of Form80)(main)
                     f.ChkPurCa.Checked = True
                     f.ChkPurCr.Checked = True
                     f.BtnPurExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(2, rows.Count)
                 Assert.Equal({"Supplier", "80.00"}, {rows(0)(3), rows(0)(6)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub ItemsMovementListsTheChosenItemsSalesAndPurchases()
        Dim main = Start()
        Dim line = "INSERT INTO {0} (OriFTYPE, FTYPE, ONUMBER, FDATE, ITMNO, ITMNAME1, QUAN, PRICE, AMOUNT, CUST2NAME, DOCTYPENAME) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 'Doc')"
        Sql(String.Format(line, "SalInv1"), "003", "003", 7, "2024-05-02", "A1", "Bolt", 3, 10, 30, "Ali")
        Sql(String.Format(line, "SalInv1"), "003", "003", 8, "2024-05-03", "B2", "Nut", 1, 5, 5, "Ali")
        Sql(String.Format(line, "PurInv1"), "011", "011", 4, "2024-05-01", "A1", "Bolt", 10, 6, 60, "")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MovItmTSM.PerformClick()
                     Dim f = Child(Of Form81)(main)
                     f.ChkCashSales.Checked = True
                     f.ChkCashPur.Checked = True
                     f.RdAll.Checked = True
                     f.Chk02.Checked = True
                     f.TxtItmNo.Text = "A1"
                     f.B4.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"01/05/2024", "4", "A1", "60.00", "10.00", "0.00"}, {rows(0)(0), rows(0)(2), rows(0)(3), rows(0)(7), rows(0)(8), rows(0)(9)})
                 Assert.Equal({"02/05/2024", "7", "30.00", "0.00", "3.00"}, {rows(1)(0), rows(1)(2), rows(1)(7), rows(1)(8), rows(1)(9)})
                 Assert.Equal({"***", "90.00", "10.00", "3.00"}, {rows(2)(0), rows(2)(7), rows(2)(8), rows(2)(9)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub ReportConditionWindowFiltersTheJournalReport()
        Dim main = Start()
        AddVou("018", 1, "2024-01-05", "11", "41", 80)
        AddVou("018", 2, "2024-01-06", "12", "41", 15)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.RepJeTSM.PerformClick()
                     Dim f = Child(Of Form16)(main)
                     CType(f.GRB2.Controls("018"), CheckBox).Checked = True
                     f.ChkCond.Checked = True
                     f.BtnCond.PerformClick()
                     Dim c = WINAPP.My.MyProject.Forms.Form62
                     Assert.True(c.Visible)
                     c.CmbFields.SelectedIndex = c.CmbFields.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = "مدين")
                     c.CmbFun.SelectedIndex = 2
                     c.TxtValue.Text = "50"
                     c.BtnAddCond.PerformClick()
                     c.BtnCondExe.PerformClick()
                     Assert.Empty(ErrorWindows())
                     Assert.False(c.Visible)
                     Assert.Equal("DEBITE > 50", f.TxtSqlCond.Text.Trim())
                     f.B4.PerformClick()
                     Assert.Single(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(2, rows.Count)
                 Assert.Equal({"11", "80.00"}, {rows(0)(3), rows(0)(5)})
                 Assert.Empty(ErrorWindows())
             End Sub)
        Assert.Equal("DEBITE > 50", Sql("SELECT CONDSYNTAX FROM AddCond WHERE DESDBNAME = 'JeDes01'").Rows(0)(0).ToString().Trim())
    End Sub


    <Fact>
    Public Sub CustomersDataReportListsTheWorkshopCustomersWithTheirBalances()
        Dim main = Start()
        AddAcc("11", "Ali", "", type0:="1", type:="1", type2:="3", oldDb:=20)
        AddAcc("12", "Omar", "", type0:="1", type:="1", type2:="1")
        Sql("UPDATE Cod1 SET DDACC = 100, DCACC = 30, DPHONE = '5550' WHERE DCODE1 = '11'")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CustInfoRepTSM.PerformClick()
                     Dim f = Child(Of Form92)(main)
                     f.Btn02Exe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(2, rows.Count)
                 Assert.Equal({"11", "Ali", "5550", "20.00", "100.00", "30.00", "-90.00"}, {rows(0)(0), rows(0)(1), rows(0)(2), rows(0)(6), rows(0)(8), rows(0)(9), rows(0)(10)})
                 Assert.Equal("***", rows(1)(0))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub AssetExclusionPostsTheDisposalVoucherAndTheRegisterRow()
        Dim main = Start()
        AddAcc("15", "Car", "")
        AddAcc("16", "Car depreciation", "")
        AddAcc("11", "Cash", "")
        AddAcc("45", "Profit and loss", "")
        Sql("UPDATE Cod1 SET DDACC = 1000 WHERE DCODE1 = '15'")
        Sql("UPDATE Cod1 SET DCACC = 300 WHERE DCODE1 = '16'")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.ExcFix.PerformClick()
                     Dim f = Child(Of Form36)(main)
                     f.Combaccname.Text = "Car"
                     f.CmbDbAccName1.Text = "Car depreciation"
                     f.CmbDbAccName2.Text = "Cash"
                     f.CmbPLAccName.Text = "Profit and loss"
                     Assert.Equal({"15", "1000.00", "16", "300.00"}, {f.Txtaccno.Text, f.TxtAssetCost.Text, f.CmbDbAccNo1.Text, f.TxtDbAmount1.Text})
                     f.TxtDbAmount2.Text = "500"
                     Assert.Equal("200.00", f.TxtPLAmount.Text)
                     f.MskFDATE.Text = "30/06/2024"
                     f.BtnSave.PerformClick()
                     Assert.Single(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
        Dim t = Sql("SELECT FCODE, TCODE, AMOUNT FROM Vou1 WHERE OriFTYPE = '018' AND ONUMBER = 1 ORDER BY DNUM")
        Assert.Equal({"16::300", "11::500", "45::200", ":15:1000"}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2)).ToArray())
        Dim a = Sql("SELECT FTYPE, FIX_ACCNO, FIX_AMOUNT, DEP_AMOUNT FROM ARFix1")
        Assert.Equal({"036", "15", "-1000", "300"}, a.Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
    End Sub


    <Fact>
    Public Sub TrialBalanceBooksTheAssetsDepreciationToTheExpenseAndAccumulatedAccounts()
        Dim main = Start()
        AddAcc("15", "Car", "")
        AddAcc("16", "Car depreciation", "")
        AddAcc("52", "Depreciation expense", "")
        Sql("UPDATE Cod1 SET DDEP_CODE = '52', ACCUMULATECODE = '16', DOLDACC1 = 1000, DOLDACC = -1000 WHERE DCODE1 = '15'")
        Sql("INSERT INTO ARFix1 (FTYPE, FIX_ACCNO, FIX_AMOUNT, FIXDATE, DEP_PER) VALUES ('035', '15', 1000, ?, 10)", Date.Today.AddDays(-365).ToString("yyyy-MM-dd"))
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.PTBRMenu.PerformClick()
                     Dim f = Child(Of Form43)(main)
                     f.RdAll.Checked = True
                     f.BTNTrailRep.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
                 Dim rows = Shown()
                 Assert.Equal({"0.00", "100.00"}, rows.Single(Function(r) r(0) = "16").Skip(4).Take(2).ToArray())
                 Assert.Equal({"100.00", "0.00"}, rows.Single(Function(r) r(0) = "52").Skip(4).Take(2).ToArray())
                 Assert.Equal({"0.00", "0.00"}, rows.Single(Function(r) r(0) = "15").Skip(4).Take(2).ToArray())
             End Sub)
    End Sub


    <Fact>
    Public Sub ReceptionsReportListsTheReceptionsOfThePeriod()
        Dim main = Start(5)
        Dim rec = "INSERT INTO RecCar1 (DocNo, CODE2, DocDate, CarLwhano, CustName, MaintName, CarProblem) VALUES (?, '0', ?, ?, ?, 'Normal', ?)"
        Sql(rec, "1", "2024-03-01", "ABC 1", "Ali", "Noise")
        Sql(rec, "2", "2024-04-10", "XYZ 2", "Omar", "Brakes")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.RecRepTSM.PerformClick()
                     Dim f = Child(Of Form92)(main)
                     f.Rd03Ind.Checked = True
                     f.Msk03From.Text = "01/04/2024"
                     f.Msk03To.Text = "30/04/2024"
                     f.Btn03Exe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal({"2", "10/04/2024", "XYZ 2", "", "Omar"}, rows(0).Take(5).ToArray())
                 Assert.Equal("Brakes", rows(0)(7))
                 Assert.True(rows.Skip(1).All(Function(r) r.All(Function(c) c = "")))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub MaintenanceOrdersReportListsTheOrdersWithTheirTotal()
        Dim main = Start(5)
        Dim ord = "INSERT INTO MntOrd1 (DocNo, CODE2, DocDate, CarLwhano, CustName, EngName, TotalAmount) VALUES (?, '0', ?, ?, ?, 'Sami', ?)"
        Sql(ord, "1", "2024-03-01", "ABC 1", "Ali", 250)
        Sql(ord, "2", "2024-03-05", "XYZ 2", "Omar", 100)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MntOrdRepTSM.PerformClick()
                     Dim f = Child(Of Form92)(main)
                     f.Btn04Exe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"1", "01/03/2024", "ABC 1", "Ali"}, rows(0).Take(4).ToArray())
                 Assert.Equal({"Sami", "250.00"}, {rows(0)(6), rows(0)(9)})
                 Assert.Equal({"***", "350.00"}, {rows(2)(0), rows(2)(9)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub MaintenanceOrdersReportOfAPeriodNamesThatPeriodInItsTitle()
        Dim main = Start(5)
        Dim ord = "INSERT INTO MntOrd1 (DocNo, CODE2, DocDate, CarLwhano, CustName, EngName, TotalAmount) VALUES (?, '0', ?, ?, ?, 'Sami', ?)"
        Sql(ord, "1", "2024-03-01", "ABC 1", "Ali", 250)
        Sql(ord, "2", "2024-04-05", "XYZ 2", "Omar", 100)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MntOrdRepTSM.PerformClick()
                     Dim f = Child(Of Form92)(main)
                     f.Rd04Ind.Checked = True
                     f.Msk04From.Text = "01/03/2024"
                     f.Msk04To.Text = "31/03/2024"
                     f.Btn04Exe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal({"1", "***"}, {rows(0)(0), rows(1)(0)})
                 Dim f4 = Child(Of Form92)(main)
                 Assert.EndsWith("الفترة : من " & Trim(f4.Msk04From.Text) & " الي " & Trim(f4.Msk04To.Text), WINAPP.My.MyProject.Forms.Form8.Lbl1.Text)
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub EventsReportListsTheChosenOrdersEvents()
        Dim main = Start(5)
        Dim evt = "INSERT INTO MaintEvents1 (DocNo, DocDate, CarLwhano, EventName, TechName, ItmName, DGV4Quntity, DGV4Price, DGV4Amount) VALUES (?, '2024-03-01', 'ABC 1', ?, 'Sami', ?, ?, ?, ?)"
        Sql(evt, "1", "Oil change", "Oil", 4, 10, 40)
        Sql(evt, "2", "Inspection", "Check", 1, 50, 50)
        Sql(evt, "1", "Filter", "Filter", 1, 25, 25)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.EvtRepTSM.PerformClick()
                     Dim f = Child(Of Form92)(main)
                     f.ChkMaintcard.Checked = True
                     f.TxtCardNo.Text = "1"
                     f.Btn05Exe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"1", "Oil change", "40.00"}, {rows(0)(0), rows(0)(3), rows(0)(9)})
                 Assert.Equal({"Filter", "25.00"}, {rows(1)(3), rows(1)(9)})
                 Assert.Equal({"***", "65.00"}, {rows(2)(0), rows(2)(9)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub VatStatementShowsTheSalesAndPurchaseTaxAndTheNet()
        Dim main = Start()
        Sql("INSERT INTO VatPrep1 (VATCLASS, VATACCNO, VATACCNAME) VALUES (101, '2301', 'Output VAT'), (201, '2302', 'Input VAT')")
        Dim line = "INSERT INTO {0} (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, AMOUNT, VATAMNT, VATCLASSNO, VATCLASSNAME) VALUES (?, ?, ?, '0', ?, ?, ?, ?, 'Standard')"
        Sql(String.Format(line, "SalInv1"), "003", "003", 5, "2024-05-02", 200, 30, "101")
        Sql(String.Format(line, "PurInv1"), "011", "011", 2, "2024-05-01", 100, 15, "201")
        Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, FCODE, FNAME, AMOUNT, VOUARRANGENO) VALUES ('003', '003', 5, '0', '2024-05-02', '11', 'Ali', 230, '1')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.DetailVatStatmentTSM.PerformClick()
                     Dim f = Child(Of Form88)(main)
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"01/05/2024", "2", "100.00", "15.00", "-15.00"}, {rows(0)(0), rows(0)(2), rows(0)(6), rows(0)(8), rows(0)(10)})
                 Assert.Equal({"5", "Ali", "200.00", "30.00", "30.00"}, {rows(1)(2), rows(1)(3), rows(1)(7), rows(1)(9), rows(1)(10)})
                 Assert.Equal({"***", "15.00"}, {rows(2)(0), rows(2)(10)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub TrialBalanceStopsTheDepreciationOfAnExcludedAssetAtItsExclusion()
        Dim main = Start()
        AddAcc("15", "Car", "")
        AddAcc("16", "Car depreciation", "")
        AddAcc("52", "Depreciation expense", "")
        Sql("UPDATE Cod1 SET DDEP_CODE = '52', ACCUMULATECODE = '16' WHERE DCODE1 = '15'")
        Sql("INSERT INTO ARFix1 (FTYPE, FIX_ACCNO, FIX_AMOUNT, FIXDATE, DEP_PER) VALUES ('035', '15', 1000, ?, 10)", Date.Today.AddDays(-730).ToString("yyyy-MM-dd"))
        Sql("INSERT INTO ARFix1 (FTYPE, FIX_ACCNO, FIX_AMOUNT, FIXDATE, DEP_PER) VALUES ('036', '15', -1000, ?, 0)", Date.Today.AddDays(-365).ToString("yyyy-MM-dd"))
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.PTBRMenu.PerformClick()
                     Child(Of Form43)(main).BTNTrailRep.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Equal("100.00", Shown().Single(Function(r) r(0) = "52")(4))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub BranchTransferCarriesTheClosingBalancesIntoTheOtherBranchesOpeningBalances()
        Dim main = Start(-1)
        AddAcc("1", "Assets", "", secondary:=True)
        AddAcc("11", "Cash", "1", oldDb:=5)
        AddAcc("41", "Sales", "")
        AddVou("018", 1, "2024-06-01", "11", "41", 80)
        Sql("INSERT INTO Wshow (DNUM, FTYPE, BRAN, CODE, NAME) VALUES (3, '0', '2', '2', 'Branch 2')")
        Sql("CREATE TABLE Cod2 AS SELECT * FROM Cod1")
        Sql("UPDATE Cod2 SET DOLDACC1 = 0, DOLDACC2 = 0, DOLDACC = 0")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MovedataTSM.PerformClick()
                     Dim f = Child(Of Form56)(main)
                     f.CmbToBrn.SelectedIndex = f.CmbToBrn.Items.IndexOf("2 - Branch 2")
                     f.MskTO.Text = "31/12/2024"
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
        Dim t = Sql("SELECT DCODE1, DOLDACC1, DOLDACC2, DOLDACC FROM Cod2 ORDER BY DCODE1")
        Assert.Equal({"1:85:0:-85", "11:85:0:-85", "41:0:80:80"}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & r(1) & ":" & r(2) & ":" & r(3)).ToArray())
    End Sub


    <Fact>
    Public Sub RenamingTheReportsColumnsChangesTheHeadingsShown()
        Dim main = Start()
        AddVou("018", 1, "2024-01-05", "11", "41", 80)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.RepJeTSM.PerformClick()
                     Dim f = Child(Of Form16)(main)
                     CType(f.GRB2.Controls("018"), CheckBox).Checked = True
                     f.B4.PerformClick()
                     WINAPP.My.MyProject.Forms.Form8.BtnColNames.PerformClick()
                     Dim r = WINAPP.My.MyProject.Forms.Form62
                     Assert.True(r.Visible)
                     Assert.Equal("نوع السند", r.DGV1.Rows(1).Cells(1).Value)
                     r.DGV1.Rows(1).Cells(2).Value = "Voucher kind"
                     r.BtnOKk.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim heads = WINAPP.My.MyProject.Forms.Form8.DGV1.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText).ToArray()
                 Assert.Equal({"التاريخ", "Voucher kind", "رقم السند"}, heads.Take(3).ToArray())
                 Assert.True(main.Enabled)
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub VatStatementDetailsListEachInvoiceOnItsSide()
        Dim main = Start()
        Sql("INSERT INTO VatPrep1 (VATCLASS, VATACCNO, VATACCNAME) VALUES (101, '2301', 'Output VAT'), (201, '2302', 'Input VAT')")
        Dim line = "INSERT INTO {0} (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, AMOUNT, VATAMNT, VATCLASSNO, VATCLASSNAME) VALUES (?, ?, ?, '0', ?, ?, ?, ?, 'Standard')"
        Sql(String.Format(line, "SalInv1"), "003", "003", 5, "2024-05-02", 200, 30, "101")
        Sql(String.Format(line, "PurInv1"), "011", "011", 2, "2024-05-01", 100, 15, "201")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.DetailVatStatmentTSM.PerformClick()
                     Dim f = Child(Of Form88)(main)
                     f.RdDetails.Checked = True
                     f.BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown().Where(Function(r) r(0) <> "" And r(0) <> "***").ToList()
                 Assert.Equal(2, rows.Count)
                 Assert.Equal({"2", "100.00", "15.00"}, {rows(0)(2), rows(0)(6), rows(0)(8)})
                 Assert.Equal({"5", "200.00", "30.00"}, {rows(1)(2), rows(1)(7), rows(1)(9)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub CarCardShowsTheCarsBookValueAfterDepreciation()
        Dim main = Start()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CarsTSM.PerformClick()
                     Dim f = Child(Of Form89)(main)
                     f.BtnNew.PerformClick()
                     f.TxtPurAmount.Text = "12000"
                     f.TxtcarDep.Text = "10"
                     f.MskPurDate.Text = Date.Today.AddDays(-730).ToString("dd/MM/yyyy")
                     f.TxtPurAmount.Focus()
                     f.TxtcarDep.Focus()
                     Assert.Equal(FormatNumber(9600, 2), f.TxtCarCurrAmount.Text)
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub ItemAnalysisShowsEachItemsOpeningMovementsAndClosingQuantity()
        Dim main = Start(4)
        Sql("INSERT INTO Whs1 (ITMNO, OPENQNT41) VALUES ('A1', 5)")
        Sql("INSERT INTO Itms1 (ITMNO, ITMNAME1, ITMTYPE, ITMCPRICE) VALUES ('A1', 'Bolt', 0, 4)")
        Dim line = "INSERT INTO {0} (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, ITMNO, ITMNAME1, QUAN, ITMSHAD, PRICE, AMOUNT, INOUTCASE) VALUES (?, ?, 1, '41', '2024-05-01', 'A1', 'Bolt', ?, '1', ?, ?, ?)"
        Sql(String.Format(line, "PurInv1"), "011", "011", 10, 6, 60, 0)
        Sql(String.Format(line, "SalInv1"), "003", "003", 2, 9, 18, 1)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.IARepTSM.PerformClick()
                     Dim f = Child(Of Form81)(main)
                     f.RdAll.Checked = True
                     f.BtnIARep.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim row = Shown().Single(Function(r) r(0) = "A1")
                 Assert.Equal({"Bolt", "5.00", "10.00", "0.00", "2.00", "0.00", "0.00", "0.00", "13.00", "5.33"}, row.Skip(1).ToArray())
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub


    <Fact>
    Public Sub AccrualsRefuseToSaveWithoutTheMonths()
        Dim main = Start(Nothing)
        AddAcc("51", "Rent", "")
        AddAcc("21", "Prepaid rent", "")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CarlineTSM.PerformClick()
                     Dim f = Child(Of Form90)(main)
                     f.CmbDbAcc.Text = "Rent"
                     f.CmbCrAcc.Text = "Prepaid rent"
                     f.TxtAmount.Text = "100"
                     f.TxtMonths.Text = ""
                     f.BtnSave.PerformClick()
                     Assert.Single(answers.Texts)
                 End Using
             End Sub)
        Assert.Equal(0, Sql("SELECT * FROM Vou1").Rows.Count)
    End Sub


    <Fact>
    Public Sub VatReturnTemplatePutsTheSalesAndPurchasesOnTheirClassRows()
        Dim main = Start()
        Sql("INSERT INTO VatPrep1 (VATCLASS, VATACCNO, VATACCNAME) VALUES (101, '2301', 'Output VAT'), (201, '2302', 'Input VAT')")
        Dim line = "INSERT INTO {0} (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, AMOUNT, VATAMNT, VATCLASSNO, VATCLASSNAME) VALUES (?, ?, ?, '0', ?, ?, ?, ?, 'Standard')"
        Sql(String.Format(line, "SalInv1"), "003", "003", 5, "2024-05-02", 200, 30, "101")
        Sql(String.Format(line, "PurInv1"), "011", "011", 2, "2024-05-01", 100, 15, "201")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.DetailVatStatmentTSM.PerformClick()
                     Child(Of Form88)(main).BtnVatTemp.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal({"200.00", "30.00"}, {rows(0)(1), rows(0)(2)})
                 Assert.Equal({"100.00", "15.00"}, {rows(7)(1), rows(7)(2)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub PartialAccountsDataShowsTheIndividualAccountsMovementsAndBalances()
        Dim main = Start()
        AddAcc("1", "Assets", "", secondary:=True)
        AddAcc("11", "Cash", "1", oldDb:=50)
        AddAcc("12", "Bank", "1")
        Sql("UPDATE Cod1 SET DDACC = 80 WHERE DCODE1 IN ('1', '11')")
        Sql("UPDATE Cod1 SET DCACC = 80 WHERE DCODE1 IN ('1', '12')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.IAIMenu.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"11", "Cash", "(50.00)", "80.00", "0.00", "(130.00)"}, rows(0))
                 Assert.Equal({"12", "Bank", "0.00", "0.00", "80.00", "80.00"}, rows(1))
                 Assert.Equal({"***", "80.00", "80.00"}, {rows(2)(0), rows(2)(3), rows(2)(4)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub MainCostCentresTakeTheirMovementsFromTheVoucherLinesOfTheirSubCentres()
        Dim main = Start()
        Sql("INSERT INTO CostCod (DCODE1, DCODE2, DNAME, DNAME2, DLEVEL, DSECONDRY) VALUES ('1', '', 'Services', '', 1, 1), ('11', '1', 'Workshop', '', 2, 0), ('2', '', 'Admin', '', 1, 0)")
        AddVou("007", 1, "2024-01-05", "101", "201", 100, "Workshop")
        AddVou("007", 2, "2024-01-06", "102", "202", 30)
        Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, FCODE, AMOUNT, COST_CENTER) VALUES ('007', '007', 3, '103', 40, 'Admin')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MainCost.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal({"1", " Services", "0.00", "100", "100", "0.00"}, rows(0).Take(6))
                 Assert.Equal({"2", " Admin", "0.00", "40", "0", "(40.00)"}, rows(1).Take(6))
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub BalanceSheetClosesTheProfitIntoTheAccountChosenForIt()
        Dim main = Start()
        AddAcc("1", "Assets", "", True, "1")
        AddAcc("11", "Cash", "1", False, "1", "1")
        AddAcc("2", "Equity", "", True, "2")
        AddAcc("21", "Capital", "2", False, "2", "1")
        AddAcc("22", "Profit and loss", "2", False, "2", "2", type2:="13")
        AddAcc("4", "Revenues", "", True, "3")
        AddAcc("41", "Sales", "4", False, "3", "1")
        AddAcc("5", "Expenses", "", True, "4")
        AddAcc("51", "Rent", "5", False, "4", "3")
        AddVou("018", 1, "2024-01-05", "11", "21", 1000)
        AddVou("018", 2, "2024-01-06", "11", "41", 300)
        AddVou("018", 3, "2024-01-07", "51", "11", 120)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.FinancialCenterMenu.PerformClick()
                     Dim f = Child(Of Form58)(main)
                     f.CmbPlAccs.SelectedIndex = 0
                     f.Button2.PerformClick()
                     f.Close()
                     main.FinancialCenterMenu.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
                 Dim rows = Shown().ToDictionary(Function(r) r(0))
                 Assert.Equal({"1,180.00", "0.00"}, rows("11").Skip(2).Take(2).ToArray())
                 Assert.Equal({"0.00", "180.00"}, rows("22").Skip(2).Take(2).ToArray())
                 Assert.Equal({"1,180.00", "1,180.00"}, rows("***").Skip(2).Take(2).ToArray())
                 Assert.False(rows.ContainsKey("41"))
             End Sub)
        Assert.Equal("22", Sql("SELECT PL_ACC FROM Wshow WHERE DNUM = 2").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub VatStatementRowsCarryTheirOwnDocumentsAccounts()
        Dim main = Start()
        Sql("INSERT INTO VatPrep1 (VATCLASS, VATACCNO, VATACCNAME) VALUES (101, '2301', 'Output VAT'), (201, '2302', 'Input VAT')")
        Dim line = "INSERT INTO {0} (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, AMOUNT, VATAMNT, VATCLASSNO, VATCLASSNAME) VALUES (?, ?, ?, '0', ?, ?, ?, ?, 'Standard')"
        ' Sale 1 and purchase 2 are each the first row of their table (both DNum 1).
        Sql(String.Format(line, "SalInv1"), "003", "003", 1, "2024-05-02", 200, 30, "101")
        Sql(String.Format(line, "PurInv1"), "011", "011", 2, "2024-05-01", 100, 15, "201")
        Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, FCODE, FNAME, TCODE, TNAME, AMOUNT, VOUARRANGENO) VALUES ('003', '003', 1, '0', '2024-05-02', '11', 'Ali', '', '', 230, '1'), ('011', '011', 2, '0', '2024-05-01', '', '', '22', 'Omar', 115, '1')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.DetailVatStatmentTSM.PerformClick()
                     Child(Of Form88)(main).BtnExe.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal({"2", "", "Omar"}, {rows(0)(2), rows(0)(3), rows(0)(4)})
                 Assert.Equal({"1", "Ali", ""}, {rows(1)(2), rows(1)(3), rows(1)(4)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub AStatementAfterATrialBalanceOffersNoLevelAndTheIncomeListShowsOnlyItsRows()
        Dim main = Start()
        AddAcc("1", "Assets", "", secondary:=True)
        AddAcc("11", "Cash", "1")
        AddAcc("2", "Customers", "", secondary:=True)
        AddAcc("21", "Customer A", "2")
        AddVou("018", 1, "2024-01-05", "21", "11", 100)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.PTBRMenu.PerformClick()
                     Child(Of Form43)(main).BTNTrailRep.PerformClick()
                     Dim r = WINAPP.My.MyProject.Forms.Form8
                     Assert.True(r.BtnLevelUp.Enabled)
                     main.SFAMenu.PerformClick()
                     Dim f = Child(Of Form7)(main)
                     f.Combaccname.SelectedItem = "Customer A"
                     f.BtnShow.PerformClick()
                     Assert.Equal({"05/01/2024", "100.00"}, {Shown()(1)(0), Shown()(1)(5)})
                     Assert.False(r.BtnLevelUp.Enabled)
                     Assert.False(r.BtnLevelDn.Enabled)
                     main.IncomeListTSM.PerformClick()
                     Child(Of Form43)(main).BtnIncmLst.PerformClick()
                     Assert.Equal(9, Shown().Count)
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub IncomeStatementValuesTheClosingStockOfAWarehousesPurchases()
        Dim main = Start(4)
        For Each no In {"100", "101"}
            Sql("INSERT INTO Itms1 (ITMNO, ITMNAME1, ITMNAME2, ITMUNIT1, ITMUNITF1, ITMTYPE) VALUES (?, ?, ?, 'PC', '1', 0)", no, "Item " & no, "Item " & no)
            Sql("INSERT INTO Whs1 (ITMNO, ITMNAME1, ITMNAME2) VALUES (?, ?, ?)", no, "Item " & no, "Item " & no)
        Next
        AddAcc("1", "Assets", "", True, "1")
        AddAcc("11", "Cash", "1", True, "1", "1")
        AddAcc("1101", "Cash Box", "11", False, "1", "1", type2:="1")
        AddAcc("4", "Expenses", "", True, "4")
        AddAcc("41", "Purchases", "4", False, "4", "1")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     ' Two cash purchases in the warehouse: 100: 4 at 2.5 and 101: 2 at 1, then 100: 4 at 3.5 and 101: 2 at 2.
                     For Each prices In {New String() {"2.5", "1"}, New String() {"3.5", "2"}}
                         main.PurCashTSM.PerformClick()
                         Dim f = Child(Of Form74)(main)
                         f.BtnNew.PerformClick()
                         f.CmbVendorName.SelectedIndex = f.CmbVendorName.FindStringExact("Cash Box")
                         f.CmbPurAcc.SelectedIndex = f.CmbPurAcc.FindStringExact("Purchases")
                         StockTests.TypeCell(f, 0, 1, "100") : StockTests.TypeCell(f, 0, 6, "4") : StockTests.TypeCell(f, 0, 7, prices(0))
                         StockTests.TypeCell(f, 1, 1, "101") : StockTests.TypeCell(f, 1, 6, "2") : StockTests.TypeCell(f, 1, 7, prices(1))
                         f.BtnSave.PerformClick()
                         f.Close()
                     Next
                     ChooseBranch(main)
                     main.IncomeListTSM.PerformClick()
                     Dim r = Child(Of Form43)(main)
                     r.RdAll.Checked = True
                     r.BtnIncmLst.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
                 ' At the average purchase cost: 8 of 100 at 3.0 and 4 of 101 at 1.5.
                 Dim rows = Shown().ToDictionary(Function(x) x(8))
                 Assert.Equal("30.00", rows("Purchase")(2))
                 Assert.Equal("30.00", rows("Last - time goods")(2))
             End Sub)
        Assert.Equal(4, Sql("SELECT * FROM PurInv1 WHERE OriFTYPE = '011' And CODE2 = '41'").Rows.Count)
    End Sub

    <Fact>
    Public Sub IncomeStatementOfAPeriodTakesAnEarlierDeliveryOffTheOpeningStock()
        Dim main = Start(4)
        Sql("INSERT INTO Itms1 (ITMNO, ITMNAME1, ITMNAME2, ITMUNIT1, ITMUNITF1, ITMTYPE, ITMCPRICE) VALUES ('100', 'Bolt', 'Bolt', 'PC', '1', 0, 2)")
        Sql("INSERT INTO Whs1 (ITMNO, ITMNAME1, ITMNAME2, OPENQNT41) VALUES ('100', 'Bolt', 'Bolt', 10)")
        AddAcc("4", "Expenses", "", True, "4")
        AddAcc("41", "Purchases", "4", False, "4", "1")
        ' A stock balance adjustment (as Form84 writes it) took 4 of the 10 opening units out in January, before the period.
        Sql("INSERT INTO ItmMov1 (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, ITMNO, ITMNAME1, QUAN, ITMSHAD, INOUTCASE) VALUES ('033', '033', 1, '41', '2024-01-10', '100', 'Bolt', 4, '1', 1)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     ChooseBranch(main)
                     main.IncomeListTSM.PerformClick()
                     Dim r = Child(Of Form43)(main)
                     r.RdInd.Checked = True
                     r.MskFrom.Text = "01/02/2024"
                     r.MskTo.Text = "29/02/2024"
                     r.BtnIncmLst.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Assert.Empty(ErrorWindows())
                 ' 6 units at the item's cost of 2.
                 Assert.Equal("12.00", Shown().Single(Function(x) x(8) = "First - time goods")(2))
             End Sub)
    End Sub

    <Fact>
    Public Sub ReportConditionOnTheDateKeepsThatDaysDocuments()
        Dim main = Start()
        AddVou("018", 1, "2024-01-05", "11", "41", 80)
        AddVou("018", 2, "2024-01-06", "12", "41", 15)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.RepJeTSM.PerformClick()
                     Dim f = Child(Of Form16)(main)
                     CType(f.GRB2.Controls("018"), CheckBox).Checked = True
                     f.ChkCond.Checked = True
                     f.BtnCond.PerformClick()
                     Dim c = WINAPP.My.MyProject.Forms.Form62
                     c.CmbFields.SelectedIndex = c.CmbFields.Items.Cast(Of Object).ToList().FindIndex(Function(i) i.ToString() = "التاريخ")
                     c.CmbFun.SelectedIndex = 0
                     c.MskValue.Text = "06 /01 /2024"
                     c.BtnAddCond.PerformClick()
                     c.BtnCondExe.PerformClick()
                     f.B4.PerformClick()
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"12", "15.00"}, {rows(0)(3), rows(0)(5)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub PrintingAGridWithGPrintReportWhosePageHoldsAllButOneRowPrintsTheLastRowOnASecondPage()
        Dim main = Start()
        AddVou("018", 1, "2024-01-05", "11", "41", 80)
        Dim pages As Integer = 0
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.RepJeTSM.PerformClick()
                     Dim f = Child(Of Form16)(main)
                     CType(f.GRB2.Controls("018"), CheckBox).Checked = True
                     f.B4.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim r = WINAPP.My.MyProject.Forms.Form8
                 Assert.Equal(3, r.DGV1.RowCount)
                 ' The pages of Form8's grid as G_PrintReport draws them, portrait; rows are 30 high
                 ' below the heading (from 230), so a margin ending at 300 holds the two lines and
                 ' leaves the total row for the next page.
                 Using page As New System.Drawing.Bitmap(1100, 1200), g = System.Drawing.Graphics.FromImage(page)
                     Dim more As Boolean = True
                     While more And pages < 5
                         Dim args As New System.Drawing.Printing.PrintPageEventArgs(g, New System.Drawing.Rectangle(0, 0, 1100, 300), New System.Drawing.Rectangle(0, 0, 1100, 1200), New System.Drawing.Printing.PageSettings())
                         G_PrintReport(Trim(r.Lbl1.Text), r, r.DGV1, r.pdocCoreSample, args, 0)
                         pages += 1
                         more = args.HasMorePages
                     End While
                 End Using
                 Assert.Empty(ErrorWindows())
             End Sub)
        Assert.Equal(2, pages)
    End Sub

    <Fact>
    Public Sub ItemsMovementCountsAReceiptInAndADeliveryOut()
        Dim main = Start()
        ' As the goods receipt (Form79, PurInv '031') and delivery (Form73, SalInv '032') screens store them.
        Dim line = "INSERT INTO {0} (OriFTYPE, FTYPE, ONUMBER, FDATE, ITMNO, ITMNAME1, QUAN, PRICE, AMOUNT, DOCTYPENAME) VALUES (?, ?, 1, ?, 'A1', 'Bolt', ?, 6, ?, 'Doc')"
        Sql(String.Format(line, "PurInv1"), "031", "031", "2024-05-01", 7, 42)
        Sql(String.Format(line, "SalInv1"), "032", "032", "2024-05-02", 3, 18)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MovItmTSM.PerformClick()
                     Dim f = Child(Of Form81)(main)
                     f.ChkReceiptDoc.Checked = True
                     f.ChkDelvryDoc.Checked = True
                     f.RdAll.Checked = True
                     f.B4.PerformClick()
                     Assert.Empty(answers.Texts)
                 End Using
                 Dim rows = Shown()
                 Assert.Equal(3, rows.Count)
                 Assert.Equal({"01/05/2024", "7.00", "0.00"}, {rows(0)(0), rows(0)(8), rows(0)(9)})
                 Assert.Equal({"02/05/2024", "0.00", "3.00"}, {rows(1)(0), rows(1)(8), rows(1)(9)})
                 Assert.Equal({"***", "7.00", "3.00"}, {rows(2)(0), rows(2)(8), rows(2)(9)})
                 Assert.Empty(ErrorWindows())
             End Sub)
    End Sub

    <Fact>
    Public Sub SalesmensSalesReportTakesAnInvoiceWithNoPaidValue()
        Dim main = Start()
        Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, FDATE, FCODE, FNAME, AMOUNT, PAID, SELLERNAME, VOUARRANGENO, DOCTYPENAME) VALUES ('003', '003', 1, '2024-05-01', '11', 'Ali', 100, NULL, 'Hassan', '0', 'Sales')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.SManSalesTSM.PerformClick()
                     Dim f = Child(Of Form87)(main)
                     f.ChkCashSale.Checked = True
                     f.BtnExe.PerformClick()
                 End Using
                 Assert.Empty(ErrorWindows())
                 Dim rows = Shown()
                 Assert.Equal(2, rows.Count)
                 Assert.Contains("100.00", rows(0))
             End Sub)
    End Sub

End Class
