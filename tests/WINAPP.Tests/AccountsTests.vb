Imports WINAPP

''' <summary>
''' The accounts jobs driven from the main window's menus on branch 1 (Wshow DNUM 2): the chart
''' of accounts, journal, receipt and payment vouchers, account statement and trial balance.
''' </summary>
Public Class AccountsTests
    Implements IDisposable

    ''' <summary>The main window's menu items as they were before the branch choice set them.</summary>
    Private Shared ReadOnly MenuStates As New Dictionary(Of ToolStripMenuItem, Boolean())

    ''' <summary>
    ''' Walks a menu strip's items depth first and yields each menu item before the items of its
    ''' drop-down, so submenus at any depth are reached. Entries that are not ToolStripMenuItem,
    ''' such as separators, are skipped, and so is anything under them.
    ''' </summary>
    Private Shared Iterator Function MenuItems(items As ToolStripItemCollection) As IEnumerable(Of ToolStripMenuItem)
        For Each i In items.OfType(Of ToolStripMenuItem)()
            Yield i
            ' The recursion builds one nested iterator per menu level. An item with no drop-down
            ' items yields nothing more here.
            For Each c In MenuItems(i.DropDownItems)
                Yield c
            Next
        Next
    End Function

    ''' <summary>
    ''' Closes this test's windows and gives the menu items back the state they had before the
    ''' branch choice and the user's rights set them, for the tests that open the main window
    ''' without choosing a branch.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Runs on the UI thread because the forms and menu items belong to it. xUnit creates and
        ' disposes the class instance once per test, so this runs after each test.
        OnUi(Sub()
                 ' Closing the children first means the next OpenBranch starts from a main window
                 ' with none of this test's screens left open.
                 CloseChildren(WINAPP.My.MyProject.Forms.MDIParent1)
                 ' MenuStates is shared and filled only on the first OpenBranch of the run, so
                 ' every test gets back that first recorded state. With nothing recorded, the loop
                 ' does nothing.
                 For Each kv In MenuStates
                     ' Index 0 of each stored pair is Enabled and index 1 is Available, in the
                     ' order OpenBranch writes them.
                     kv.Key.Enabled = kv.Value(0)
                     kv.Key.Available = kv.Value(1)
                 Next
             End Sub)
    End Sub

    ''' <summary>
    ''' A new database with the data folder saved (as the path window does), a user with every
    ''' right on branch 1 (as the users' rights screen writes them), the main window open with that
    ''' user logged in, and branch 1 chosen through the branches menu and the branch window.
    ''' </summary>
    Private Shared Function OpenBranch() As MDIParent1
        ' The database is made before any UI work and outside OnUi.
        NewDatabase()
        ' Assigned inside the delegate and read after OnUi returns, so the function relies on the
        ' delegate having run by then.
        Dim main As MDIParent1 = Nothing
        OnUi(Sub()
                 ' Any message box raised while logging in or choosing the branch is answered with
                 ' OK instead of waiting for a user.
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     ' The default instance from My.Forms, so every test reaches the same main
                     ' window object while it is not disposed.
                     main = WINAPP.My.MyProject.Forms.MDIParent1
                     LogIn()
                     ' States are recorded after the log-in but before AddBrnsMenus and
                     ' ChooseBranch change them. The Count check keeps later tests from recording
                     ' the already-changed states over the first ones.
                     If MenuStates.Count = 0 Then
                         For Each i In MenuItems(main.MainMenuStrip.Items)
                             ' The dictionary is keyed by the item, so an item reached twice would
                             ' only overwrite its own entry.
                             MenuStates(i) = {i.Enabled, i.Available}
                         Next
                     End If
                     AddBrnsMenus()
                     ChooseBranch(main)
                 End Using
             End Sub)
        Return main
    End Function

    ''' <summary>Cash and bank under assets, a customer under customers, written as the chart of accounts writes them.</summary>
    Private Shared Sub AddAccounts()
        ' Main accounts 1 and 2 are level 1 with DSECONDRY 1 and an empty DCODE2. Sub accounts 11,
        ' 12 and 21 are level 2 with DSECONDRY 0 and name their main account in DCODE2. The tests
        ' below save lines on the sub accounts and read totals on the main accounts.
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('1', 'Assets', 'Assets', '', 1, 1)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('11', 'Cash', 'Cash', '1', 2, 0)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('12', 'Bank', 'Bank', '1', 2, 0)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('2', 'Customers', 'Customers', '', 1, 1)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('21', 'Customer A', 'Customer A', '2', 2, 0)")
    End Sub

    ''' <summary>Types Text into a grid cell through the screen's cell editor C1 and leaves it with Down.</summary>
    Private Shared Sub Type(grid As DataGridView, editor As TextBox, row As Integer, col As Integer, text As String)
        ' Moving the current cell first makes the screen's handlers work on the row and column
        ' being typed. On the journal grid, column 1 is debit, 2 is credit and 3 is the account
        ' number.
        grid.CurrentCell = grid(col, row)
        editor.Text = text
        ' The Down key release makes the screen take the editor text into the cell and run its
        ' look-ups and totals, as the asserts after each call show.
        Raise(editor, "OnKeyUp", New KeyEventArgs(Keys.Down))
    End Sub

    ''' <summary>Raises a control's event as the user's action does (OnLostFocus, OnKeyUp, ...).</summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' Looks up Control's protected method by name and invokes it on c; the call reaches any
        ' override on the derived control or form. A name with no such method gives Nothing, and
        ' Invoke then throws NullReferenceException. A name with several overloads throws
        ' AmbiguousMatchException.
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {e})
        ' Pumping the message queue lets work posted during the handler run before the screen is
        ' read.
        Application.DoEvents()
    End Sub

    Private Shared Sub CloseChildren(main As MDIParent1)
        ' MdiChildren returns an array, so closing forms inside the loop does not change what is
        ' looped over. Children of type Form30 stay open.
        For Each f In main.MdiChildren
            If Not TypeOf f Is Form30 Then f.Close()
        Next
        ' Form8 is read through My.Forms in Shown, so it is closed here when visible and each
        ' report opens afresh.
        If WINAPP.My.MyProject.Forms.Form8.Visible Then WINAPP.My.MyProject.Forms.Form8.Close()
    End Sub

    <Fact>
    Public Sub JournalVoucherSavesBothLinesAndReviewsThemBack()
        ' Each test starts from a new database with the branch chosen, so voucher numbers start at
        ' 1.
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MnuJV.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form4)().Single()
                     ' The form's Tag is '018', the same code the query below finds the saved
                     ' lines under as OriFTYPE.
                     Assert.Equal("018", f.Tag)
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     ' Row 0 gets a debit of 150 on account 11 and row 1 a credit of 150 on
                     ' account 12. The entry balances: 150 − 150 gives the difference 0.00.
                     Type(f.DGV1, f.C1, 0, 1, "150")
                     Type(f.DGV1, f.C1, 0, 3, "11")
                     Type(f.DGV1, f.C1, 1, 2, "150")
                     Type(f.DGV1, f.C1, 1, 3, "12")
                     ' The name of account 11 is looked up into column 4 once its number is typed.
                     Assert.Equal("Cash", f.DGV1.Rows(0).Cells(4).Value)
                     Assert.Equal({"150.00", "150.00", "0.00"}, {f.TXTTOTDB.Text, f.TXTTOTCR.Text, f.TXTDFRNT.Text})
                     f.BtnSave.PerformClick()
                     ' A save with a balanced entry is expected to open no error window.
                     Assert.Empty(ErrorWindows())
                     ' Choosing number 1 in the number list reloads the saved voucher into the
                     ' grid, which the next two asserts check by account number.
                     f.CombNo.Text = "1"
                     f.CombNo.SelectedIndex = 0
                     Application.DoEvents()
                     Assert.Equal("11", f.DGV1.Rows(0).Cells(3).Value)
                     Assert.Equal("12", f.DGV1.Rows(1).Cells(3).Value)
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Each grid line is stored as its own Vou1 row, in VouArrangeNo order. The debit line
        ' keeps its account in FCODE and the credit line keeps its account in TCODE.
        Dim rows = Sql("SELECT FCODE, TCODE, AMOUNT FROM Vou1 WHERE OriFTYPE = '018' AND ONUMBER = 1 ORDER BY VouArrangeNo")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal("11", rows.Rows(0)("FCODE"))
        Assert.Equal("12", rows.Rows(1)("TCODE"))
        Assert.Equal(150.0, CDbl(rows.Rows(1)("AMOUNT")))
    End Sub

    <Fact>
    Public Sub ReceiptVoucherSavesItsLineAndPostsBothSides()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CmplxRecMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form38)().Single()
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     f.Combdbacc.Text = "Cash"
                     ' The account number is filled in from the typed name when the box loses
                     ' focus, as it is when the user leaves the box.
                     Raise(f.Combdbacc, "OnLostFocus", EventArgs.Empty)
                     Assert.Equal("11", f.Txtdbaccno.Text)
                     ' The line's amount goes in column 1 and its account in column 2. The
                     ' receipt's debit side is the header account, not a grid column.
                     Type(f.DGV1, f.C1, 0, 1, "200")
                     Type(f.DGV1, f.C1, 0, 2, "21")
                     Assert.Equal("Customer A", f.DGV1.Rows(0).Cells(3).Value)
                     ' The total credit shows the single line's 200 with two decimals.
                     Assert.Equal("200.00", f.TXTTOTCR.Text)
                     f.BtnSave.PerformClick()
                     ' A valid save is expected to raise no message at all; answers.Texts holds
                     ' the texts of the messages the answerer answered.
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Unlike the journal, the receipt stores one Vou1 row per line holding both sides. FCODE
        ' is the header's cash account and TCODE is the line's customer account.
        Dim rows = Sql("SELECT FCODE, TCODE, AMOUNT, REMARK FROM Vou1 WHERE OriFTYPE = '056' AND ONUMBER = 1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("11", rows.Rows(0)("FCODE"))
        Assert.Equal("21", rows.Rows(0)("TCODE"))
        Assert.Equal(200.0, CDbl(rows.Rows(0)("AMOUNT")))
        Assert.Equal("", rows.Rows(0)("REMARK"))
        ' The 200 is also posted to the main accounts: DDACC of Assets, parent of 11, and DCACC of
        ' Customers, parent of 21.
        Assert.Equal(200.0, CDbl(Sql("SELECT DDACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0)(0)))
        Assert.Equal(200.0, CDbl(Sql("SELECT DCACC FROM Cod1 WHERE DCODE1 = '2'").Rows(0)(0)))
    End Sub

    ''' <summary>One journal line pair of branch 1, as the voucher screens store it (debit row FCODE, credit row TCODE).</summary>
    Private Shared Sub AddVou(ftype As String, no As Integer, day As String, dbAcc As String, crAcc As String, amount As Double)
        ' Writes two rows per voucher. The first has the debit account in FCODE and an empty
        ' TCODE; the second has an empty FCODE and the credit account in TCODE. Each row carries
        ' the full amount.
        For Each side In {New String() {dbAcc, ""}, New String() {"", crAcc}}
            ' The ? placeholders are filled in order: OriFTYPE and FTYPE both get ftype, then
            ' ONUMBER, FDATE, FCODE, TCODE and AMOUNT, with CODE2 fixed to '01'. Only Vou1 is
            ' written, so Cod1 totals such as DDACC and DCACC keep their values.
            Sql("INSERT INTO Vou1 (OriFTYPE, FTYPE, ONUMBER, CODE2, FDATE, FCODE, TCODE, AMOUNT, DOCTYPENAME) VALUES (?, ?, ?, '01', ?, ?, ?, ?, 'Journal')",
                ftype, ftype, no, day, side(0), side(1), amount)
        Next
    End Sub

    ''' <summary>The rows the report window Form8 shows, as cell texts.</summary>
    Private Shared Function Shown() As List(Of String())
        Dim l As New List(Of String())
        For Each r As DataGridViewRow In WINAPP.My.MyProject.Forms.Form8.DGV1.Rows
            ' The grid's empty new-row placeholder is left out, so counts cover only the report's
            ' rows.
            If r.IsNewRow Then Continue For
            ' Null cell values become empty strings, so every row is a full array of texts indexed
            ' by column.
            l.Add(r.Cells.Cast(Of DataGridViewCell).Select(Function(c) If(c.Value Is Nothing, "", c.Value.ToString)).ToArray())
        Next
        Return l
    End Function

    <Fact>
    Public Sub StatementOfAccountListsTheLinesAfterTheOpeningBalance()
        Dim main = OpenBranch()
        AddAccounts()
        ' Account 21 gets an opening debit of 50 before its two lines: a debit of 100 on 5 January
        ' (journal 018) and a credit of 30 on 10 January (receipt 056).
        Sql("UPDATE Cod1 SET DOLDACC1 = 50 WHERE DCODE1 = '21'")
        AddVou("018", 1, "2024-01-05", "21", "12", 100)
        AddVou("056", 1, "2024-01-10", "11", "21", 30)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.SFAMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form7)().Single()
                     ' Choosing the name fills in the account number, which the next line checks.
                     f.Combaccname.SelectedItem = "Customer A"
                     Assert.Equal("21", f.Txtaccno.Text)
                     f.BtnShow.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     Dim rows = Shown()
                     ' Four rows: the opening balance, the two lines in date order, and the total.
                     Assert.Equal(4, rows.Count)
                     ' The opening row shows the account in column 3 and the 50 in debit column 5.
                     Assert.Equal({"21", "50.00", "0.00"}, {rows(0)(3), rows(0)(5), rows(0)(6)})
                     ' Dates come out day first: 2024-01-05 shows as 05/01/2024.
                     Assert.Equal({"05/01/2024", "100.00", "0.00"}, {rows(1)(0), rows(1)(5), rows(1)(6)})
                     Assert.Equal({"10/01/2024", "0.00", "30.00"}, {rows(2)(0), rows(2)(5), rows(2)(6)})
                     ' The *** total row adds the opening balance to the movements: debit 50 + 100
                     ' = 150, credit 30.
                     Assert.Equal({"***", "150.00", "30.00"}, {rows(3)(0), rows(3)(5), rows(3)(6)})
                     ' The balance label carries 150 − 30 = 120.
                     Assert.Contains("120.00", WINAPP.My.MyProject.Forms.Form8.Lbl1.Text)
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub TrialBalanceShowsTheMainAccountsMovementsAndBalances()
        Dim main = OpenBranch()
        AddAccounts()
        ' Sub account 21 is debited 100 and 12 credited 100; then 11 is debited 30 and 21 credited
        ' 30.
        AddVou("018", 1, "2024-01-05", "21", "12", 100)
        AddVou("056", 1, "2024-01-10", "11", "21", 30)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.PTBRMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form43)().Single()
                     f.BTNTrailRep.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     Dim rows = Shown()
                     ' Only the two main accounts and the total row are shown, so the report
                     ' starts at level 1.
                     Assert.Equal(3, rows.Count)
                     ' Assets gathers 11 and 12: debit 30, credit 100, and column 8 shows the 70
                     ' difference as 70.00.
                     Assert.Equal({"1", "Assets", "30.00", "100.00", "70.00"}, {rows(0)(0), rows(0)(1), rows(0)(4), rows(0)(5), rows(0)(8)})
                     ' Customers gathers 21: debit 100, credit 30, and the same 70 difference
                     ' shows in parentheses as (70.00).
                     Assert.Equal({"2", "Customers", "100.00", "30.00", "(70.00)"}, {rows(1)(0), rows(1)(1), rows(1)(4), rows(1)(5), rows(1)(8)})
                     ' The totals add only the main accounts: 30 + 100 = 130 on each side.
                     Assert.Equal({"***", "130.00", "130.00"}, {rows(2)(0), rows(2)(4), rows(2)(5)})
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ChartOfAccountsAddsAMainAccountAndAnAccountUnderIt()
        Dim main = OpenBranch()
        ' Four account types with TASK '0'. The account saved after choosing Combtype0 index 0
        ' gets DACC_TYPE0 1, as the final assert shows.
        For Each t In {"Assets", "Liabilities", "Revenues", "Expenses"}
            Sql("INSERT INTO AccTypes (TASK, ACC_TYPEAR, ACC_TYPEER) VALUES ('0', ?, ?)", t, t)
        Next
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.AccountsTreeMnu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form3)().Single()
                     ' On an empty chart, a new root account takes number 001.
                     f.BtnRoot.PerformClick()
                     Assert.Equal("001", f.Txtaccno.Text)
                     f.Txtaccar.Text = "Current assets"
                     f.Combtype0.SelectedIndex = 0
                     f.BtnSave.PerformClick()
                     ' After saving, the tree selects the new account's node, whose name is the
                     ' account number. BtnNew then adds under that selected node.
                     Assert.Equal("001", f.TrV1.SelectedNode.Name)
                     f.BtnNew.PerformClick()
                     ' A sub account's number is its parent's number followed by two digits: 001
                     ' then 01 gives 00101.
                     Assert.Equal("00101", f.Txtaccno.Text)
                     Assert.Equal("Current assets", f.Txtparaccname.Text)
                     f.Txtaccar.Text = "Cash"
                     ' An opening debit of 75 is typed for the sub account.
                     f.TxtOpBDb.Text = "75"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     Assert.Equal("00101", f.TrV1.SelectedNode.Name)
                     Assert.Equal("001", f.TrV1.SelectedNode.Parent.Name)
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Values are joined with InvariantCulture, so DSECONDRY reads True or False and numbers
        ' keep one form whatever the thread culture. The root's empty DCODE2 gives the empty field
        ' between two bars.
        Dim rows = Sql("SELECT DCODE1, DNAME, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DOLDACC1 FROM Cod1 ORDER BY DCODE1")
        ' The opening debit of the new account is carried to its main account (ADD_DOLDACC).
        Assert.Equal({"001|Current assets||1|True|1|75", "00101|Cash|001|2|False|1|75"}, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray())
    End Sub

    <Fact>
    Public Sub PaymentVoucherSavesItsLineAndPostsBothSides()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CmplxPeMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form39)().Single()
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     ' The payment's header account is the credit side, here Bank.
                     f.CombCrAcc.Text = "Bank"
                     Raise(f.CombCrAcc, "OnLostFocus", EventArgs.Empty)
                     Assert.Equal("12", f.TxtCrAccno.Text)
                     Type(f.DGV1, f.C1, 0, 1, "60")
                     Type(f.DGV1, f.C1, 0, 2, "21")
                     Assert.Equal("Customer A", f.DGV1.Rows(0).Cells(3).Value)
                     ' The one line's 60 shows as the total debit with two decimals.
                     Assert.Equal("60.00", f.TXTTOTDB.Text)
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Again one row per line, now with the line's account 21 in FCODE and the bank 12 in
        ' TCODE.
        Dim rows = Sql("SELECT FCODE, TCODE, AMOUNT, REMARK FROM Vou1 WHERE OriFTYPE = '067' AND ONUMBER = 1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal({"21", "12", "60", ""}, {rows.Rows(0)("FCODE"), rows.Rows(0)("TCODE"), CStr(rows.Rows(0)("AMOUNT")), rows.Rows(0)("REMARK")})
        ' Posting mirrors the receipt: DDACC of Customers and DCACC of Assets each get 60.
        Assert.Equal(60.0, CDbl(Sql("SELECT DDACC FROM Cod1 WHERE DCODE1 = '2'").Rows(0)(0)))
        Assert.Equal(60.0, CDbl(Sql("SELECT DCACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0)(0)))
    End Sub

    ''' <summary>
    ''' The stock count's line total (CurrCharge) and document total (TOT_DBCR) are worked out
    ''' from the cells typed; their own writes raise DGV1.CellValueChanged again, which must not
    ''' start them over without end.
    ''' </summary>
    <Fact>
    Public Sub StockCountTotalsATypedLineOnce()
        Dim main = OpenBranch()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.IvtStok() ' as the warehouse desktop's icon opens it
                     Dim f = main.MdiChildren.OfType(Of Form18)().Single()
                     f.BtnNew.PerformClick()
                     ' Typing 3 in column 6 and 5 in column 7 gives 3 × 5 = 15 in column 9, and
                     ' the same 15 as the document total. A recalculation that kept restarting
                     ' itself would keep these calls from returning.
                     Type(f.DGV1, f.C1, 0, 6, "3")
                     Type(f.DGV1, f.C1, 0, 7, "5")
                     Assert.Equal("15.00", f.DGV1.Rows(0).Cells(9).Value)
                     Assert.Equal("15.00", f.TxtAmntTot.Text)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    ''' <summary>Types Text into a grid cell in the grid's own editor, as the user does.</summary>
    Private Shared Sub EditCell(grid As DataGridView, row As Integer, col As Integer, text As String)
        grid.CurrentCell = grid(col, row)
        ' BeginEdit(True) opens the grid's own editing control with its text selected, so
        ' EditingControl exists for the next line.
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        ' EndEdit commits the text to the cell and raises the grid's value-changed events the
        ' screen listens to. This path does not go through the separate editor that Type uses.
        grid.EndEdit()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub OpeningEntrySetsTheOpeningBalancesOfTheAccountsAndTheirParents()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.OpnVouTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form47)().Single()
                     ' A debit of 500 on 11 and a credit of 500 on 21, in two rows, typed through
                     ' the grid's own editor.
                     EditCell(f.DGV1, 0, 1, "500")
                     EditCell(f.DGV1, 0, 3, "11")
                     EditCell(f.DGV1, 1, 2, "500")
                     EditCell(f.DGV1, 1, 3, "21")
                     Assert.Equal("Customer A", f.DGV1.Rows(1).Cells(4).Value)
                     f.BtnSave.PerformClick()
                     ' The save is expected to raise exactly one message, answered OK.
                     Assert.Single(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        Dim t = Sql("SELECT DCODE1, DOLDACC1, DOLDACC2, DOLDACC FROM Cod1 ORDER BY DCODE1")
        ' DOLDACC1 holds the opening debit, DOLDACC2 the opening credit, and DOLDACC their credit
        ' minus debit. That gives 0 − 500 = −500 for cash and 500 − 0 = 500 for the customer. Each
        ' main account carries the same figures as its one sub account, and bank 12 stays at 0.
        Assert.Equal({"1:500:0:-500", "11:500:0:-500", "12:0:0:0", "2:0:500:500", "21:0:500:500"}, t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray)).ToArray())
    End Sub

    <Fact>
    Public Sub OpeningEntryThatDoesNotBalanceIsKeptBackWhenTheUserSaysNo()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.No)
                     main.OpnVouTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form47)().Single()
                     ' Only a debit of 500 is entered, so the entry does not balance.
                     EditCell(f.DGV1, 0, 1, "500")
                     EditCell(f.DGV1, 0, 3, "11")
                     f.BtnSave.PerformClick()
                     ' The one message raised on save is answered No, which keeps the entry from
                     ' being stored.
                     Assert.Single(answers.Texts)
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Nothing reached Cod1: the sum of the opening debits is still 0.
        Assert.Equal(0.0, CDbl(Sql("SELECT SUM(DOLDACC1) FROM Cod1").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub AccountNumberChangeMovesTheAccountItsChildrenAndItsVoucherLines()
        Dim main = OpenBranch()
        AddAccounts()
        ' A debit line on 21, so the assert at the end can see whether the new number follows into
        ' Vou1.
        AddVou("018", 1, "2024-01-05", "21", "12", 100)
        OnUi(Sub()
                 ' Yes answers the confirmation the change asks for.
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     main.AccNoChangeMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form37)().Single()
                     f.Combaccname.SelectedItem = "Customers"
                     Assert.Equal("2", f.Txtaccno.Text)
                     ' Main account 2 is renumbered 3 first. Its child keeps number 21, but its
                     ' DCODE2 must follow to 3.
                     f.TxtNewNo.Text = "3"
                     f.BtnExe.PerformClick()
                     ' The first change raises exactly one message.
                     Assert.Single(answers.Texts)
                     f.Combaccname.SelectedItem = "Customer A"
                     ' Then the child itself becomes 31, under the main account now numbered 3.
                     f.TxtNewNo.Text = "31"
                     f.BtnExe.PerformClick()
                     Assert.Equal("31", f.Txtaccno.Text)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        Assert.Equal("3", Sql("SELECT DCODE2 FROM Cod1 WHERE DNAME = 'Customer A'").Rows(0)(0))
        Assert.Equal("31", Sql("SELECT DCODE1 FROM Cod1 WHERE DNAME = 'Customer A'").Rows(0)(0))
        ' The debit row that AddVou wrote with FCODE 21 now carries FCODE 31.
        Assert.Equal(1, Sql("SELECT * FROM Vou1 WHERE FCODE = '31'").Rows.Count)
    End Sub

    <Fact>
    Public Sub AccountNumberChangeRefusesANumberAnotherAccountHas()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     main.AccNoChangeMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form37)().Single()
                     f.Combaccname.SelectedItem = "Customer A"
                     ' 12 is already Bank's number, so the change is refused.
                     f.TxtNewNo.Text = "12"
                     f.BtnExe.PerformClick()
                     ' The refusal raises one message, and account 21 keeps its number, as checked
                     ' below.
                     Assert.Single(answers.Texts)
                     CloseChildren(main)
                 End Using
             End Sub)
        Assert.Equal(1, Sql("SELECT * FROM Cod1 WHERE DCODE1 = '21'").Rows.Count)
    End Sub

    <Fact>
    Public Sub AccountNumberChangeSearchFiltersTheAccountsAndHandsTheChosenOneBack()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using New MessageAnswerer(DialogResult.OK)
                     main.AccNoChangeMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form37)().Single()
                     ' The search opens Form45's default instance, which is read through My.Forms
                     ' below.
                     f.BtnSearch.PerformClick()
                     Dim q = WINAPP.My.MyProject.Forms.Form45
                     ' Typing "Ba" into searchTxt filters the list, leaving the bank account 12 in
                     ' the first row and a row count of 2.
                     q.searchTxt.Text = "Ba"
                     Assert.Equal({2, "12"}, {q.DGrid01.RowCount, q.DGrid01.Rows(0).Cells(0).Value})
                     ' The choice hands the first row's number back to the screen that opened the
                     ' search.
                     q.B3.PerformClick()
                     Assert.Equal("12", f.Txtaccno.Text)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub IncomeListShowsRevenuesExpensesAndTheNetProfit()
        Dim main = OpenBranch()
        AddAccounts()
        ' Revenues and Expenses carry DACC_TYPE0 3 and 4, and their sub accounts also carry a
        ' DACC_TYPE, unlike the accounts from AddAccounts.
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0) VALUES ('4', 'Revenues', 'Revenues', '', 1, 1, '3')")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DACC_TYPE) VALUES ('41', 'Sales', 'Sales', '4', 2, 0, '3', '1')")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0) VALUES ('5', 'Expenses', 'Expenses', '', 1, 1, '4')")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DACC_TYPE) VALUES ('51', 'Rent', 'Rent', '5', 2, 0, '4', '3')")
        ' Sales 41 is credited 300 and Rent 51 debited 120, both against cash 11.
        AddVou("018", 1, "2024-01-05", "11", "41", 300)
        AddVou("018", 2, "2024-01-06", "51", "11", 120)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.IncomeListTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form43)().Single()
                     f.BtnIncmLst.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     ' Rows are keyed by their column 8 text. ToDictionary throws if two rows
                     ' share that text, so each label asserted below must appear once.
                     Dim rows = Shown().ToDictionary(Function(r) r(8))
                     Assert.Equal("300.00", rows("Sales")(2))
                     Assert.Equal("120.00", rows("Expenses")(2))
                     ' Net profit is 300 − 120 = 180, shown in column 3, while the other two
                     ' amounts sit in column 2.
                     Assert.Equal("180.00", rows("Net Profit")(3))
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub JournalVoucherOnANewDatabaseShowsTheShippedColumnsAndMessage()
        Dim main = OpenBranch()
        AddAccounts()
        ' LANG is set outside OnUi before the screen opens; 1 gives the English headers and
        ' message asserted below.
        LANG = 1
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MnuJV.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form4)().Single()
                     Assert.Equal(24, f.DGV1.ColumnCount)
                     ' Only the first five of the 24 column headers are compared.
                     Assert.Equal({"No.", "Debit", "Credit", "Account No.", "Account name"}, f.DGV1.Columns.Cast(Of DataGridViewColumn)().Take(5).Select(Function(c) c.HeaderText))
                     f.BtnNew.PerformClick()
                     Type(f.DGV1, f.C1, 0, 1, "150")
                     Type(f.DGV1, f.C1, 0, 3, "11")
                     Type(f.DGV1, f.C1, 1, 2, "150")
                     Type(f.DGV1, f.C1, 1, 3, "12")
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     ' A second voucher under the number the first one took is refused with the shipped text.
                     f.BtnNew.PerformClick()
                     ' The new voucher's number is overwritten with 1, the number the first save
                     ' already took.
                     f.TXTNO.Text = "1"
                     f.BtnSave.PerformClick()
                     Assert.Contains("The journal entry number is already used, or the entry's number or date is not valid.", answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Still only the two rows of the first voucher: the refused save added nothing.
        Assert.Equal(2, Sql("SELECT * FROM Vou1 WHERE OriFTYPE = '018' AND ONUMBER = 1").Rows.Count)
    End Sub

    <Fact>
    Public Sub JournalVoucherRefusesAnUnbalancedEntryAndPostsTheAccountsOnSaveAndEdit()
        Dim main = OpenBranch()
        AddAccounts()
        ' Reads each account's DDACC and DCACC as "code:debit:credit"; it is called again at the
        ' end after the edit.
        Dim totals = Function() Sql("SELECT DCODE1, DDACC, DCACC FROM Cod1 ORDER BY DCODE1").Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray)).ToArray()
        OnUi(Sub()
                 ' No answerer is open here. One is opened only around the unbalanced save.
                 main.MnuJV.PerformClick()
                 Dim f = main.MdiChildren.OfType(Of Form4)().Single()
                 f.BtnNew.PerformClick()
                 ' Only a debit of 80 on cash, with no credit line yet.
                 Type(f.DGV1, f.C1, 0, 1, "80")
                 Type(f.DGV1, f.C1, 0, 3, "11")
                 Using answers As New MessageAnswerer(DialogResult.No)
                     f.BtnSave.PerformClick()
                     ' The one message is answered No, and no Vou1 row is written.
                     Assert.Single(answers.Texts)
                 End Using
                 Assert.Equal(0, Sql("SELECT * FROM Vou1").Rows.Count)
                 ' Adding the 80 credit on bank balances the entry, and the next save posts it.
                 Type(f.DGV1, f.C1, 1, 2, "80")
                 Type(f.DGV1, f.C1, 1, 3, "12")
                 f.BtnSave.PerformClick()
                 ' The 80 lands on 11's debit and 12's credit, and on both sides of their main
                 ' account 1; Customers is untouched.
                 Assert.Equal({"1:80:80", "11:80:0", "12:0:80", "2:0:0", "21:0:0"}, totals())
                 ' Edit mode, then number index 0 reloads the saved voucher.
                 f.BtnEdit.PerformClick()
                 f.CombNo.SelectedIndex = 0
                 Type(f.DGV1, f.C1, 0, 1, "50")
                 ' Both lines are changed to 50, so the entry still balances.
                 Type(f.DGV1, f.C1, 1, 2, "50")
                 f.BtnSave.PerformClick()
                 Assert.Empty(ErrorWindows())
                 CloseChildren(main)
             End Sub)
        ' Editing replaces the old posting: the totals are 50, not 80 + 50 = 130.
        Assert.Equal({"1:50:50", "11:50:0", "12:0:50", "2:0:0", "21:0:0"}, totals())
    End Sub

    <Fact>
    Public Sub AccountQueryFiltersTheAccountsAndHandsTheChosenOneToTheJournal()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 ' A message box that opens is answered, not left waiting under Xvfb (this test hung once without it).
                 Using New MessageAnswerer(DialogResult.OK)
                     main.AccQueryTSM.PerformClick()
                     Dim q = WINAPP.My.MyProject.Forms.Form45
                     Assert.Equal(4, q.DGrid01.RowCount)
                     ' The second search field is chosen before typing; "Ba" then leaves account
                     ' 12 in the first row.
                     q.cBoxParamets.SelectedIndex = 1
                     q.searchTxt.Text = "Ba"
                     Assert.Equal({2, "12"}, {q.DGrid01.RowCount, q.DGrid01.Rows(0).Cells(0).Value})
                     q.B4.PerformClick()
                     main.MnuJV.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form4)().Single()
                     f.BtnNew.PerformClick()
                     ' Typing part of a name into account-name column 4 leads to the same Form45
                     ' instance, whose B3 then fills row 0 with the match.
                     Type(f.DGV1, f.C1, 0, 4, "Cust")
                     WINAPP.My.MyProject.Forms.Form45.B3.PerformClick()
                     ' Both the number and the name of account 21 land in row 0.
                     Assert.Equal({"21", "Customer A"}, {f.DGV1.Rows(0).Cells(3).Value, f.DGV1.Rows(0).Cells(4).Value})
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ChartOfAccountsAddsAnAssetAdditionToItsRegister()
        Dim main = OpenBranch()
        AddAccounts()
        ' Cars, account 13 under Assets, with DACC_TYPE0 1 and DACC_TYPE 2; the addition below is
        ' entered on it.
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DACC_TYPE) VALUES ('13', 'Cars', 'Cars', '1', 2, 0, '1', '2')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.AccountsTreeMnu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form3)().Single()
                     ' Nodes.Find with True searches every level, and nodes are named by account
                     ' number, so (0) is the node of account 13.
                     f.TrV1.SelectedNode = f.TrV1.Nodes.Find("13", True)(0)
                     f.TabCtrl2.SelectedTab = f.TabPage5
                     ' The date is typed as eight digits, day then month then year: 01032024 is
                     ' stored as 1 March 2024, as the FIXDATE assert checks.
                     f.TxtAddRemDate.Text = "01032024"
                     f.TxtAddRemAmount.Text = "1200"
                     f.TxtAddRemPers.Text = "10"
                     f.BtnAdd.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     ' The register grid shows one entry besides the new-row placeholder.
                     Assert.Equal(1, f.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Single throws if ARFix1 has no row or more than one.
        Dim r0 = Sql("SELECT FTYPE, FIX_ACCNO, FIX_PARACCNO, FIX_AMOUNT, DEP_PER, FIXDATE FROM ARFix1").Rows.Cast(Of DataRow).Single()
        ' The row keeps FTYPE 003, account 13, its parent 1, the amount 1200 and the rate 10.
        Assert.Equal({"003", "13", "1", "1200", "10"}, r0.ItemArray.Take(5).Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)).ToArray())
        ' CDate(...).Date drops any time part, so only the day is compared.
        Assert.Equal(New Date(2024, 3, 1), CDate(r0("FIXDATE")).Date)
    End Sub

    <Fact>
    Public Sub ChartOfAccountsMovesASubAccountUnderAnotherParent()
        Dim main = OpenBranch()
        AddAccounts()
        ' Account 21 and its parent 2 both hold an opening debit of 40 and debit movements of 25,
        ' the figures the move must carry over.
        Sql("UPDATE Cod1 SET DOLDACC1 = 40, DDACC = 25 WHERE DCODE1 IN ('2', '21')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.AccountsTreeMnu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form3)().Single()
                     f.TrV1.SelectedNode = f.TrV1.Nodes.Find("21", True)(0)
                     ' The first BtnMove is pressed with node 21 selected and the second with node
                     ' 1 selected, which puts 21 under 1.
                     f.BtnMove.PerformClick()
                     f.TrV1.SelectedNode = f.TrV1.Nodes.Find("1", True)(0)
                     f.BtnMove.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     ' The moved node stays selected, now under node 1.
                     Assert.Equal("21", f.TrV1.SelectedNode.Name)
                     Assert.Equal("1", f.TrV1.SelectedNode.Parent.Name)
                     CloseChildren(main)
                 End Using
             End Sub)
        ' The opening debit and the movements leave the old parent and join the new one.
        Dim rows = Sql("SELECT DCODE1, DCODE2, DLEVEL, DOLDACC1, DDACC FROM Cod1 WHERE DCODE1 IN ('1', '2', '21') ORDER BY DCODE1")
        ' Account 1 gains 40 and 25, account 2 falls to 0 and 0, and 21 names 1 in DCODE2 while
        ' staying at level 2.
        Assert.Equal({"1||1|40|25", "2||1|0|0", "21|1|2|40|25"}, rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray())
    End Sub

    <Fact>
    Public Sub NewDatabaseJournalShowsItsButtonCaptions()
        Dim main = OpenBranch()
        ' LANG 0 gives the Arabic captions asserted next. The screen is then closed and opened
        ' again after LANG becomes 1.
        LANG = 0
        OnUi(Sub()
                 Using New MessageAnswerer(DialogResult.OK)
                     main.MnuJV.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form4)().Single()
                     Assert.Equal({"جديد", "تعديل", "حذف", "عرض", "حفظ", "طباعة", "خروج"}, {f.BtnNew.Text, f.BtnEdit.Text, f.BtnDelete.Text, f.BtnReview.Text, f.BtnSave.Text, f.Btnprint.Text, f.BtnExit.Text})
                     Assert.Equal({"رقم القيد", "تاريخ القيد"}, {f.L1.Text, f.Lbl2.Text})
                     CloseChildren(main)
                     LANG = 1
                     main.MnuJV.PerformClick()
                     f = main.MdiChildren.OfType(Of Form4)().Single()
                     ' After the reopen with LANG 1, the same controls carry English captions.
                     Assert.Equal({"New", "Save", "Entry No."}, {f.BtnNew.Text, f.BtnSave.Text, f.L1.Text})
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub MainAccountGivenATypeInTheChartShowsInTheCustomerCard()
        Dim main = OpenBranch()
        ' LANG 0 holds for the rest of this test, so the type lists are matched by their Arabic
        ' texts.
        LANG = 0
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.AccountsTreeMnu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form3)().Single()
                     f.BtnRoot.PerformClick()
                     f.Txtaccar.Text = "العملاء"
                     f.Txtaccen.Text = "Customers"
                     ' FindStringExact returns −1 when no item has exactly that text, and
                     ' SelectedIndex −1 clears the selection instead of choosing a type.
                     f.Combtype0.SelectedIndex = f.Combtype0.FindStringExact("الاصول")
                     f.Combtype1.SelectedIndex = f.Combtype1.FindStringExact("متداول / تشغيلي")
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                     ' The customer card is opened after the save, and its parent account list is
                     ' expected to hold the new main account.
                     main.CustCardTSM.PerformClick()
                     Dim card = main.MdiChildren.OfType(Of Form11)().Single()
                     ' Items are compared as strings, so the list must hold the name exactly as it
                     ' was saved.
                     Assert.Contains("العملاء", card.CmbParAccName.Items.Cast(Of Object)().Select(Function(i) CStr(i)))
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub AccrualsAndAssetExclusionMoveTheirAccounts()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.mturtyVouTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form90)().Single()
                     ' The accrual is entered by account names: debit Customer A, credit Cash, 300
                     ' over 3 months.
                     f.CmbDbAcc.Text = "Customer A"
                     f.CmbCrAcc.Text = "Cash"
                     f.TxtAmount.Text = "300"
                     f.TxtMonths.Text = "3"
                     f.MskFDATE.Text = "31/01/2024"
                     f.BtnSave.PerformClick()
                     ' Form90 is closed directly before the next screen opens.
                     f.Close()
                     ' The exclusion reads the asset's cost from the balance the accruals left.
                     main.ExcFix.PerformClick()
                     Dim x = main.MdiChildren.OfType(Of Form36)().Single()
                     x.Combaccname.Text = "Customer A"
                     x.CmbDbAccName2.Text = "Bank"
                     ' The cost shown is the 300 the accrual left on Customer A.
                     Assert.Equal("300.00", x.TxtAssetCost.Text)
                     x.TxtDbAmount2.Text = "300"
                     x.MskFDATE.Text = "30/06/2024"
                     ' The exclusion debits Bank and credits Customer A with 300.
                     x.BtnSave.PerformClick()
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Traced from the two saves: 11 is credited 300 and 12 debited 300, while 21 is debited
        ' 300 by the accrual and credited 300 by the exclusion. Each main account sums its subs,
        ' so Assets shows 300 on both sides.
        Assert.Equal({"1:300:300", "11:0:300", "12:300:0", "2:300:300", "21:300:300"}, Sql("SELECT DCODE1, DDACC, DCACC FROM Cod1 ORDER BY DCODE1").Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray)).ToArray())
    End Sub

    <Fact>
    Public Sub TrialBalanceGoesALevelDownAndBackWithItsTotals()
        Dim main = OpenBranch()
        AddAccounts()
        ' One line pair: 21 debited and 12 credited with 100.
        AddVou("018", 1, "2024-01-05", "21", "12", 100)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.PTBRMenu.PerformClick()
                     main.MdiChildren.OfType(Of Form43)().Single().BTNTrailRep.PerformClick()
                     Dim r = WINAPP.My.MyProject.Forms.Form8
                     ' Level up adds the sub accounts under each main account.
                     r.BtnLevelUp.PerformClick()
                     Assert.Equal({"1", "11", "12", "2", "21", "***"}, Shown().Select(Function(x) x(0)))
                     ' Row 5 is the total row. It still shows 100 on each side, so showing both
                     ' levels does not count a movement twice.
                     Assert.Equal({"100.00", "100.00"}, {Shown()(5)(4), Shown()(5)(5)})
                     ' With the sub accounts shown, the level-up button is turned off.
                     Assert.False(r.BtnLevelUp.Enabled)
                     r.BtnLevelDn.PerformClick()
                     Assert.Equal({"1", "2", "***"}, Shown().Select(Function(x) x(0)))
                     ' Back at level 1, the total row is row 2 and the totals are unchanged.
                     Assert.Equal({"100.00", "100.00"}, {Shown()(2)(4), Shown()(2)(5)})
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub AssetExclusionShowsAMillionsCostWithItsCents()
        Dim main = OpenBranch()
        AddAccounts()
        ' A balance in the millions with cents, set straight into cash's DDACC.
        Sql("UPDATE Cod1 SET DDACC = 1234567.89 WHERE DCODE1 = '11'")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.ExcFix.PerformClick()
                     Dim x = main.MdiChildren.OfType(Of Form36)().Single()
                     x.Combaccname.Text = "Cash"
                     ' The cost text keeps every digit and both cents, with no group separators.
                     Assert.Equal("1234567.89", x.TxtAssetCost.Text)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptVoucherDeletedWithAnAmountMistypedPostsNoReversal()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CmplxRecMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form38)().Single()
                     f.BtnNew.PerformClick()
                     f.Combdbacc.Text = "Cash"
                     Raise(f.Combdbacc, "OnLostFocus", EventArgs.Empty)
                     Type(f.DGV1, f.C1, 0, 1, "200")
                     Type(f.DGV1, f.C1, 0, 2, "21")
                     ' Saved first, so the voucher and its 200 posting exist before the edit.
                     f.BtnSave.PerformClick()
                     ' Editing loads the voucher; its amount is mistyped (a letter O for a zero).
                     f.BtnEdit.PerformClick()
                     Assert.Equal("Customer A", f.DGV1.Rows(0).Cells(3).Value)
                     ' "20O" cannot be read as a number.
                     Type(f.DGV1, f.C1, 0, 1, "20O")
                 End Using
                 ' A new answerer answers Yes to the delete question; the first one, which answers
                 ' OK, has already ended.
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     ' F7 deletes in any mode; the question is answered Yes.
                     Raise(main.MdiChildren.OfType(Of Form38)().Single(), "OnKeyDown", New KeyEventArgs(Keys.F7))
                 End Using
                 CloseChildren(main)
             End Sub)
        ' The voucher stays, and so do both of its postings: no half of it is reversed.
        Assert.Equal(1, Sql("SELECT * FROM Vou1 WHERE OriFTYPE = '056' AND ONUMBER = 1").Rows.Count)
        ' The 200 stays on Assets' debit and Customers' credit, as saved.
        Assert.Equal(200.0, CDbl(Sql("SELECT DDACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0)(0)))
        Assert.Equal(200.0, CDbl(Sql("SELECT DCACC FROM Cod1 WHERE DCODE1 = '2'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ReceiptVoucherEditedAndSavedKeepsAnAmountOfThousands()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CmplxRecMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form38)().Single()
                     f.BtnNew.PerformClick()
                     f.Combdbacc.Text = "Cash"
                     Raise(f.Combdbacc, "OnLostFocus", EventArgs.Empty)
                     Type(f.DGV1, f.C1, 0, 1, "1500")
                     Type(f.DGV1, f.C1, 0, 2, "21")
                     f.BtnSave.PerformClick()
                     ' Edit shows the amount as 1,500.00; only the notes are changed.
                     f.BtnEdit.PerformClick()
                     ' The edit shows the stored 1500 with a group separator and two decimals.
                     Assert.Equal("1,500.00", f.DGV1.Rows(0).Cells(1).Value)
                     f.TxtGNotes.Text = "Paid in cash"
                     ' Saving again must read 1,500.00 back as 1500.
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        ' The stored amount is still 1500 after the edit's save.
        Assert.Equal(1500.0, CDbl(Sql("SELECT AMOUNT FROM Vou1 WHERE OriFTYPE = '056' AND ONUMBER = 1").Rows(0)(0)))
        ' After two saves the posting is 1500, not 3000, so the edit's save does not add the
        ' amount again.
        Assert.Equal(1500.0, CDbl(Sql("SELECT DDACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0)(0)))
        Assert.Equal(1500.0, CDbl(Sql("SELECT DCACC FROM Cod1 WHERE DCODE1 = '2'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub PaymentVoucherEditedAndSavedKeepsAnAmountOfThousands()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CmplxPeMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form39)().Single()
                     f.BtnNew.PerformClick()
                     f.CombCrAcc.Text = "Bank"
                     Raise(f.CombCrAcc, "OnLostFocus", EventArgs.Empty)
                     Type(f.DGV1, f.C1, 0, 1, "1500")
                     Type(f.DGV1, f.C1, 0, 2, "21")
                     f.BtnSave.PerformClick()
                     ' Edit shows the amount as 1,500.00; only the notes are changed.
                     f.BtnEdit.PerformClick()
                     ' The same grouped form as on the receipt screen.
                     Assert.Equal("1,500.00", f.DGV1.Rows(0).Cells(1).Value)
                     f.TxtGNotes.Text = "Paid by bank"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        Assert.Equal(1500.0, CDbl(Sql("SELECT AMOUNT FROM Vou1 WHERE OriFTYPE = '067' AND ONUMBER = 1").Rows(0)(0)))
        ' Postings as in the payment case, Customers' debit and Assets' credit, each 1500 after
        ' both saves.
        Assert.Equal(1500.0, CDbl(Sql("SELECT DDACC FROM Cod1 WHERE DCODE1 = '2'").Rows(0)(0)))
        Assert.Equal(1500.0, CDbl(Sql("SELECT DCACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ClearanceImportTakesEveryInvoiceOfTheRangeInBothLayouts()
        Dim main = OpenBranch()
        ' Invoice 1 has no customer code and no expenses amount; invoice 2 has both.
        Sql("INSERT INTO Call (DOCID, MCNO, DCODE, CRACCNO, TXTAMOUNT, TXTCBEFORAMOUNT, TXTCOSTAMOUNT, TXTSUB2VATAMOUNT) VALUES (1, 3, NULL, '21', 1150, NULL, 100, 50)")
        Sql("INSERT INTO Call (DOCID, MCNO, DCODE, CRACCNO, TXTAMOUNT, TXTCBEFORAMOUNT, TXTCOSTAMOUNT, TXTSUB2VATAMOUNT) VALUES (2, 3, '21', '21', 1150, 100, 100, 50)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.ImportInvoicesTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form42)().Single()
                     ' The range is given by DOCID, 1 to 2, and both invoices are expected in it.
                     f.TxtFrom.Text = "1"
                     f.TxtTo.Text = "2"
                     f.BtnOk.PerformClick()
                     Assert.Empty(ErrorWindows())
                     ' Sales, custody, credit and sub VAT lines; the credit is the amount less expenses and sub VAT.
                     Assert.Equal({1100.0, 1000.0}, Sql("SELECT AMOUNT FROM Vou1 WHERE OriFTYPE = '018' AND TCODE = '21' ORDER BY ONUMBER").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray())
                     ' Four lines per invoice give 8. The expected value is a Long, so the count
                     ' must come back as a 64-bit integer to be equal.
                     Assert.Equal(8L, Sql("SELECT COUNT(*) FROM Vou1 WHERE OriFTYPE = '018' AND FTYPE = '017'").Rows(0)(0))
                     ' The old layout replaces them with expenses, custody, sales, credit and sub VAT lines.
                     f.BtnExeOld.PerformClick()
                     Assert.Empty(ErrorWindows())
                     ' Five lines per invoice give 10, and the earlier 8 are gone rather than
                     ' added to, which would make 18.
                     Assert.Equal(10L, Sql("SELECT COUNT(*) FROM Vou1 WHERE OriFTYPE = '018' AND FTYPE = '017'").Rows(0)(0))
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub AccountLookupSearchKeepsItsListsColumnsAndAccounts()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using New MessageAnswerer(DialogResult.OK)
                     ' The lookup opened for list 3201 as the program opens it; a search keeps its three columns and accounts.
                     form6list = 3201
                     Dim q = WINAPP.My.MyProject.Forms.Form41
                     q.Show()
                     q.TXTSEARCH.Text = "Ba"
                     ' Three columns and one matching row, with 12 in column 1.
                     Assert.Equal({3, 1, "12"}, {q.DGV1.ColumnCount, q.DGV1.RowCount, q.DGV1.Rows(0).Cells(1).Value})
                     q.Close()
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub AccountLookupReturnsTheClickedAccount()
        Dim main = OpenBranch()
        AddAccounts()
        ' "Customer", account 22, is the start of the names Customers, Customer A and Customer B,
        ' so the choice must land on exactly 22.
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('22', 'Customer', 'Customer', '2', 2, 0)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('23', 'Customer B', 'Customer B', '2', 2, 0)")
        OnUi(Sub()
                 Using New MessageAnswerer(DialogResult.OK)
                     main.CostStatmentTSI.PerformClick()
                     ' The screen opened from CostStatmentTSI receives the lookup's choice in its
                     ' Txtaccno.
                     Dim f = main.MdiChildren.OfType(Of Form32)().Single()
                     form6list = 3201
                     Dim q = WINAPP.My.MyProject.Forms.Form41
                     q.Show()
                     ' A click copies the name (search column 1): the fourth account, Customer, clicked and chosen.
                     q.CombBrn.SelectedIndex = 1
                     ' Cell column 2, row 3 is made current and then clicked through
                     ' DataGridView's protected OnCellClick, which raises CellClick as a mouse
                     ' click does.
                     q.DGV1.CurrentCell = q.DGV1(2, 3)
                     GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(q.DGV1, {New DataGridViewCellEventArgs(2, 3)})
                     q.B3.PerformClick()
                     ' Account 22 comes back, not 21 or 23, whose names also start with Customer.
                     Assert.Equal("22", f.Txtaccno.Text)
                     CloseChildren(main)
                 End Using
             End Sub)
    End Sub

End Class
