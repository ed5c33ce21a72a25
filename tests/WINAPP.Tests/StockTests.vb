Imports System.Reflection
Imports WINAPP

''' <summary>
''' Purchases and stock, driven from the main window's menus as a user does: purchase invoices,
''' returns, orders and receipts, transfers between stores, stocktake, the stock reports and the
''' stock balance recompute.
''' </summary>
Public Class StockTests

    ''' <summary>
    ''' Branch 1 with warehouses 2 and 3 made as a user does (MakeLocations), one item
    ''' (Itms1 and its Whs1 row), a cash box, a vendor and a purchases account with their parents
    ''' (Cod1); then the user chooses warehouse 2 at its menu item (ChooseLocation).
    ''' </summary>
    Private Sub NewWarehouse()
        Dim main = SalesTests.OpenBranch()
        ' The stores are numbered 2 and 3. Opening joins the 4 with a store number to build the
        ' Whs1 column suffixes the tests read, so store 2 is read through columns such as Blnc42
        ' and store 3 through Blnc43.
        OnUi(Sub() MakeLocations(main, 4, {"2", "Store 2"}, {"3", "Store 3"}))
        ' Item 100 has unit factor 1 and both VAT flags at 0. Under these settings the tests
        ' expect document totals of plain quantity times price, e.g. 4 × 2.5 = 10.
        Sql("Insert Into Itms1 (ItmNo, ItmName1, ItmName2, ItmUnit1, ItmUnitF1, ItmSPrice1, ItmType, ChkPVat, ChkRVat, ItmCost) Values ('100', 'Bolt', 'Bolt', 'PC', '1', 5, 0, 0, 0, 0)")
        ' The item's Whs1 row holds its per-store quantity columns. Whs reads Rows(0) of this row,
        ' so without it every stock assertion would throw.
        Sql("Insert Into Whs1 (ItmNo, ItmName1, ItmName2) Values ('100', 'Bolt', 'Bolt')")
        ' The arguments are the account number, the parent number (empty at the top), the name and
        ' three type columns. The fifth argument is 1 on the leaves 1101, 2101 and 41 and 0 on
        ' their parents.
        Account("1", "", "Assets", "1", "0", "0")
        ' The tests read DCACC on 11 after posting to 1101, so a posting to a leaf is expected to
        ' reach its parents as well.
        Account("11", "1", "Cash", "1", "0", "1")
        Account("1101", "11", "Cash Box", "1", "1", "1")
        Account("2", "", "Liabilities", "2", "0", "0")
        Account("21", "2", "Vendors", "2", "0", "4")
        ' Credit documents post to 2101. The return test then checks the debit on its parent 21.
        Account("2101", "21", "Vendor A", "2", "1", "4")
        Account("4", "", "Expenses", "4", "0", "0")
        Account("41", "4", "Purchases", "4", "1", "0")
        LANG = 1
        ' With Store 2 chosen, the purchase tests find CODE2 "42" on saved lines and stock
        ' movement in the 42 columns.
        OnUi(Sub() ChooseLocation(main, 4, "Store 2"))
    End Sub

    Private Sub Account(no As String, parent As String, name As String, type0 As String, type As String, type2 As String)
        ' The values bind to the placeholders in order. DNAME and DNAME2 both get the name, so a
        ' combo filled from either column lists it.
        Sql("Insert Into Cod1 (DCODE1, DCODE2, DNAME, DNAME2, DACC_TYPE0, DACC_TYPE, DACC_TYPE2, DSECONDRY) Values (?, ?, ?, ?, ?, ?, ?, 0)", no, parent, name, name, type0, type, type2)
    End Sub

    ''' <summary>
    ''' Types a value into a cell of an invoice grid: double-click opens the cell editor (C1), the
    ''' text is typed and the Down key writes it back (and looks up the item on column 1).
    ''' </summary>
    Friend Shared Sub TypeCell(f As Form, row As Integer, col As Integer, text As String)
        ' Find searches the whole control tree by name and returns an array. Index 0 throws if the
        ' form has no such control.
        Dim g = CType(f.Controls.Find("DGV1", True)(0), DataGridView)
        Dim c1 = CType(f.Controls.Find("C1", True)(0), TextBox)
        ' The current cell is set before the double-click, so the grid's own handling sees the
        ' same cell the event arguments name.
        g.CurrentCell = g.Rows(row).Cells(col)
        ' OnCellDoubleClick is protected, so reflection raises the grid's double-click as a user
        ' would. DataGridViewCellEventArgs takes the column first, then the row.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
        Assert.True(c1.Visible, "cell editor opens on " & col)
        c1.Text = text
        ' OnKeyUp is protected as well. Invoking it with Down raises KeyUp on the editor, which
        ' the form handles to write the text back into the cell.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c1, {New KeyEventArgs(Keys.Down)})
    End Sub

    ''' <summary>The steps a test has reached, named when it stops.</summary>
    Private Shared ReadOnly Steps As New List(Of String)
    Private Shared Sub Stepp(s As String)
        ' Stepp runs on the UI thread, while Ui reads the list from the waiting thread after a
        ' timeout.
        SyncLock Steps
            Steps.Add(s)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Runs the test body on the UI thread; a screen that stops there (a dialog nobody answers)
    ''' fails the test after two minutes, naming the last step reached and the open windows.
    ''' </summary>
    Private Sub Ui(action As Action)
        ' The list is cleared before each body, so a timeout names only this test's steps.
        Steps.Clear()
        ' OnUi runs the action on the UI thread. Task.Run keeps this thread free to time the wait.
        Dim t = Threading.Tasks.Task.Run(Sub() OnUi(action))
        ' Wait returns False once 120 seconds pass without completion. The body is left running on
        ' the UI thread.
        If Not t.Wait(TimeSpan.FromSeconds(120)) Then
            Dim names As New List(Of String)
            ' ToList copies the open forms before they are walked.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If TypeOf f Is FRMERR Then
                    Dim e = CType(f, FRMERR)
                    ' For an error window, the second cell of its first two grid rows gives the
                    ' two texts, joined with "@".
                    names.Add("ERR " & e.DGV1.Rows(0).Cells(1).Value & " @ " & e.DGV1.Rows(1).Cells(1).Value)
                Else
                    names.Add(f.GetType().Name)
                End If
            Next
            ' Distinct and Take(8) keep the message short when many windows of one type are open.
            ' An example message is "stopped after PurCashTSM > line Form74 ; open: MDIParent1,
            ' Form74".
            Throw New TimeoutException("stopped after " & String.Join(" > ", Steps) & " ; open: " & String.Join(", ", names.Distinct().Take(8)))
        End If
        ' GetResult rethrows the body's own exception, such as an assertion failure, without the
        ' AggregateException wrapping that Wait would add.
        t.GetAwaiter().GetResult()
    End Sub

    Private Function Child(Of T As Form)() As T
        ' Last gives the most recently opened form of that type, the one a menu click just opened.
        ' It throws when none is open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Function Whs(col As String) As Double
        ' The column name is joined into the SQL text. CDbl fails on a null value, so a column
        ' never written makes the test fail.
        Return CDbl(Sql("Select " & col & " From Whs1 Where ItmNo = '100'").Rows(0)(0))
    End Function

    Private Function Ctl(Of T As Control)(f As Form, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Sub Pick(f As Form, combo As String, text As String)
        Dim c = Ctl(Of ComboBox)(f, combo)
        ' FindStringExact returns -1 when nothing matches, and setting SelectedIndex to -1 clears
        ' the selection without an error. A misspelt name therefore shows only in later
        ' assertions.
        c.SelectedIndex = c.FindStringExact(text)
    End Sub

    Private Sub Click(f As Form, button As String)
        ' Declaring b As Object makes PerformClick late-bound, so it works on whatever control
        ' type carries the name. Control itself has no PerformClick.
        Dim b As Object = Ctl(Of Control)(f, button)
        b.PerformClick()
    End Sub

    ''' <summary>Opens a document screen from its menu item and starts a new document.</summary>
    Private Function NewDoc(Of T As Form)(menu As ToolStripMenuItem) As T
        ' The step is recorded before the click, so a window that hangs while opening is named in
        ' the timeout message.
        Stepp(menu.Name)
        menu.PerformClick()
        Dim f = Child(Of T)()
        ' Each test starts from empty tables, so the first new document gets number 1, which
        ' Review later picks.
        Click(f, "BtnNew")
        Return f
    End Function

    ''' <summary>One grid line of item 100: the item number, the quantity and the price.</summary>
    Private Sub OneLine(f As Form, qty As String, price As String)
        Stepp("line " & f.Name)
        ' Column 1 is the item number. The Down key triggers the lookup, which fills the name in
        ' column 2, asserted next.
        TypeCell(f, 0, 1, "100")
        Assert.Equal("Bolt", Ctl(Of DataGridView)(f, "DGV1").Rows(0).Cells(2).Value)
        ' Column 6 is the quantity and column 7 the price. For example, 4 and 2.5 give the total
        ' of 10 that the purchase test asserts.
        TypeCell(f, 0, 6, qty)
        TypeCell(f, 0, 7, price)
    End Sub

    Private Sub Save(f As Form)
        Stepp("save " & f.Name)
        Click(f, "BtnSave")
        ' An error window left open by the save fails the test at once. A message box answered by
        ' MessageAnswerer does not count here.
        Assert.Empty(ErrorWindows())
    End Sub

    ''' <summary>Review mode, then the document chosen by its number.</summary>
    Private Sub Review(f As Form, no As String)
        Stepp("review " & f.Name)
        Click(f, "BtnReview")
        ' Choosing a number in CombNo while in review mode loads that saved document back into the
        ' same form.
        Pick(f, "CombNo", no)
    End Sub

    Private Function Rows(table As String, oriFtype As String) As DataTable
        ' Documents are told apart by OriFTYPE. In these tests 011 comes from the cash purchase
        ' menu, 012 from credit purchase, 013 and 014 from cash and credit returns, 052 from
        ' orders, 031 from receipts, 029 from transfers and 033 from stock counts. Ordering by
        ' DNUM makes row 0 the first line.
        Return Sql("Select * From " & table & " Where OriFTYPE = ? Order By DNUM", oriFtype)
    End Function

    ''' <summary>Opening stock of item 100 in a store, as the opening-stock entry stores it.</summary>
    Private Sub Opening(store As String, qty As Double)
        ' Store "2" builds OpenQnt42 and Blnc42. Both are set, so the balance already agrees with
        ' the opening quantity before any document moves stock.
        Sql("Update Whs1 Set OpenQnt4" & store & " = ?, Blnc4" & store & " = ? Where ItmNo = '100'", qty, qty)
    End Sub

    <Fact>
    Public Sub PurchaseInvoiceSavesStockAndPostingReviewsAndDeletes()
        NewWarehouse()
        Ui(Sub()
               ' Every message box is answered Yes and its text collected. An empty Texts later
               ' means no message was shown.
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form74)(main.PurCashTSM)
                   ' No purchase exists yet, so the new invoice is numbered 1.
                   Assert.Equal("1", f.TXTNO.Text)
                   Pick(f, "CmbVendorName", "Cash Box")
                   Pick(f, "CmbPurAcc", "Purchases")
                   ' Choosing the vendor and purchase account by name fills their numbers, which
                   ' these lines assert.
                   Assert.Equal("1101", f.TxtVendorNo.Text)
                   Assert.Equal("41", f.LblPurAccNo.Text)
                   OneLine(f, "4", "2.5")
                   Assert.Equal(10, INV_NUM(f.TxtAmntTot.Text))
                   Save(f)
                   Assert.Empty(answers.Texts)

                   Dim inv = Rows("PurInv1", "011")
                   Assert.Equal(1, inv.Rows.Count)
                   ' The saved line keeps quantity 4 and store code 42. Stock in and balance both
                   ' rise from 0 to 4.
                   Assert.Equal(4.0, CDbl(inv.Rows(0)("QUAN")))
                   Assert.Equal("42", inv.Rows(0)("CODE2"))
                   Assert.Equal(4.0, Whs("InQnt42"))
                   Assert.Equal(4.0, Whs("Blnc42"))
                   Dim vou = Rows("Vou1", "011")
                   Assert.Equal(1, vou.Rows.Count)
                   ' The one voucher runs from purchases 41 to cash box 1101 for the line total 4
                   ' × 2.5 = 10.
                   Assert.Equal("41", vou.Rows(0)("FCODE"))
                   Assert.Equal("1101", vou.Rows(0)("TCODE"))
                   Assert.Equal(10.0, CDbl(vou.Rows(0)("AMOUNT")))
                   ' The credit on group 11 and the debit on root 4 show that the amount reached
                   ' the parents of 1101 and 41.
                   Assert.Equal(10.0, CDbl(Sql("Select DCACC From Cod1 Where DCODE1 = '11'").Rows(0)(0)))
                   Assert.Equal(10.0, CDbl(Sql("Select DDACC From Cod1 Where DCODE1 = '4'").Rows(0)(0)))

                   Review(f, "1")
                   Assert.Equal("1101", f.TxtVendorNo.Text)
                   Assert.Equal("100", f.DGV1.Rows(0).Cells(1).Value)
                   Assert.Equal(4, INV_NUM(f.DGV1.Rows(0).Cells(6).Value))
                   Assert.Equal(10, INV_NUM(f.TxtAmntTot.Text))

                   Stepp("delete")
                   ' The delete confirmation is answered Yes by the answerer.
                   f.BtnDelete.PerformClick()
                   Assert.Empty(ErrorWindows())
                   f.Close()
               End Using
           End Sub)
        ' After the delete, both tables are empty and stock and the cash group total are back to
        ' 0, so delete undoes every effect of the save.
        Assert.Equal(0, Sql("Select * From PurInv1").Rows.Count)
        Assert.Equal(0, Sql("Select * From Vou1").Rows.Count)
        Assert.Equal(0.0, Whs("InQnt42"))
        Assert.Equal(0.0, Whs("Blnc42"))
        Assert.Equal(0.0, CDbl(Sql("Select DCACC From Cod1 Where DCODE1 = '11'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub PurchaseInvoiceWithoutVendorIsRefused()
        NewWarehouse()
        Ui(Sub()
               ' Answering OK, the test expects exactly one message, the refusal, while the save
               ' leaves no error window open.
               Using answers As New MessageAnswerer(DialogResult.OK)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form74)(main.PurCashTSM)
                   Pick(f, "CmbPurAcc", "Purchases")
                   OneLine(f, "4", "2.5")
                   Save(f)
                   Assert.Single(answers.Texts)
                   f.Close()
               End Using
           End Sub)
        ' A refused save writes no lines and moves no stock.
        Assert.Equal(0, Sql("Select * From PurInv1").Rows.Count)
        Assert.Equal(0.0, Whs("InQnt42"))
    End Sub

    <Fact>
    Public Sub PurchaseReturnsTakeStockOutAndDebitTheVendor()
        NewWarehouse()
        ' An opening stock of 10 in store 2 gives the returns something to take out.
        Opening("2", 10)
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form76)(main.PurReCashTSM)
                   Pick(f, "CmbVendorName", "Cash Box")
                   Pick(f, "CmbPurAcc", "Purchases")
                   ' The cash return is 3 at 2, worth 6. The credit return below is 2 at 2, worth
                   ' 4.
                   OneLine(f, "3", "2")
                   Save(f)
                   f.Close()
                   Dim g = NewDoc(Of Form77)(main.PurReCreditTSM)
                   Pick(g, "CmbVendorName", "Vendor A")
                   Pick(g, "CmbPurAcc", "Purchases")
                   OneLine(g, "2", "2")
                   Save(g)
                   Review(g, "1")
                   Assert.Equal(2, INV_NUM(g.DGV1.Rows(0).Cells(6).Value))
                   g.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Assert.Equal(3.0, CDbl(Rows("PurInv1", "013").Rows(0)("QUAN")))
        Assert.Equal(2.0, CDbl(Rows("PurInv1", "014").Rows(0)("QUAN")))
        ' Out is 3 + 2 = 5, so the balance is 10 − 5 = 5.
        Assert.Equal(5.0, Whs("OutQnt42"))
        Assert.Equal(5.0, Whs("Blnc42"))
        Dim cash = Rows("Vou1", "013")
        ' The cash return's voucher runs from 1101 to 41, the reverse of a cash purchase.
        Assert.Equal("1101", cash.Rows(0)("FCODE"))
        Assert.Equal("41", cash.Rows(0)("TCODE"))
        Assert.Equal(6.0, CDbl(cash.Rows(0)("AMOUNT")))
        Dim credit = Rows("Vou1", "014")
        Assert.Equal("2101", credit.Rows(0)("FCODE"))
        Assert.Equal(4.0, CDbl(credit.Rows(0)("AMOUNT")))
        ' The credit return debits the vendor group 21 by 4 through its leaf 2101.
        Assert.Equal(4.0, CDbl(Sql("Select DDACC From Cod1 Where DCODE1 = '21'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub PurchaseOrderKeepsItsLinesWithoutStockOrPosting()
        NewWarehouse()
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form78)(main.PurOrderTSM)
                   Pick(f, "CmbVendorName", "Vendor A")
                   OneLine(f, "6", "2")
                   Save(f)
                   Review(f, "1")
                   Assert.Equal("2101", f.TxtVendorNo.Text)
                   Assert.Equal(6, INV_NUM(f.DGV1.Rows(0).Cells(6).Value))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        ' The order's line is kept under 052, but stock in stays 0 and the vendor group gets no
        ' credit.
        Assert.Equal(6.0, CDbl(Rows("PurInv1", "052").Rows(0)("QUAN")))
        Assert.Equal(0.0, Whs("InQnt42"))
        Assert.Equal(0.0, CDbl(Sql("Select DCACC From Cod1 Where DCODE1 = '21'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub GoodsReceiptPutsStockInWithoutPosting()
        NewWarehouse()
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form79)(main.ReceiveVouTSM)
                   ' The receipt form's vendor is set by typing its number and name into the
                   ' customer fields, not by picking from the combo.
                   f.TxtCustNo.Text = "2101"
                   f.CmbCustName.Text = "Vendor A"
                   OneLine(f, "7", "1")
                   Save(f)
                   Review(f, "1")
                   Assert.Equal("2101", f.TxtCustNo.Text)
                   Assert.Equal(7, INV_NUM(f.DGV1.Rows(0).Cells(6).Value))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Assert.Equal(7.0, CDbl(Rows("PurInv1", "031").Rows(0)("QUAN")))
        ' The receipt alone adds 7 to stock in and balance.
        Assert.Equal(7.0, Whs("InQnt42"))
        Assert.Equal(7.0, Whs("Blnc42"))
        ' A voucher row is written, since Rows(0) would throw otherwise, but its FCODE is empty,
        ' and group 21 stays at 0.
        Assert.Equal("", Rows("Vou1", "031").Rows(0)("FCODE"))
        Assert.Equal(0.0, CDbl(Sql("Select DCACC From Cod1 Where DCODE1 = '21'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub LocalTransferTakesStockOutOfTheStore()
        NewWarehouse()
        Opening("2", 10)
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form29)(main.LTPTSM)
                   ' Store 3 is typed as the combo's text to name the transfer's target.
                   f.CmbStorName.Text = "Store 3"
                   OneLine(f, "3", "1")
                   Save(f)
                   Review(f, "1")
                   Assert.Equal("Store 3", f.CmbStorName.Text)
                   Assert.Equal(3, INV_NUM(f.DGV1.Rows(0).Cells(6).Value))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Dim t = Rows("SecSalInv1", "029")
        Assert.Equal(3.0, CDbl(t.Rows(0)("QUAN")))
        ' Transfer lines go to SecSalInv1, with the target store's name kept in BANK_NAME.
        Assert.Equal("Store 3", t.Rows(0)("BANK_NAME"))
        Assert.Equal(3.0, Whs("OutQnt42"))
        ' Store 2 drops from 10 to 10 − 3 = 7.
        Assert.Equal(7.0, Whs("Blnc42"))
    End Sub

    <Fact>
    Public Sub StocktakeKeepsTheCountedLines()
        NewWarehouse()
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form18)(main.IvtStokTSM)
                   ' The count's name is saved into GDOCREF on its lines.
                   f.TxtIvtName.Text = "Year end"
                   OneLine(f, "9", "1")
                   Save(f)
                   Review(f, "1")
                   Assert.Equal("100", f.DGV1.Rows(0).Cells(1).Value)
                   Assert.Equal(9, INV_NUM(f.DGV1.Rows(0).Cells(6).Value))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Dim t = Rows("SecPurInv1", "033")
        ' The count writes one SecPurInv1 line with FTYPE equal to its OriFTYPE 033.
        Assert.Equal(1, t.Rows.Count)
        Assert.Equal(9.0, CDbl(t.Rows(0)("QUAN")))
        Assert.Equal("033", t.Rows(0)("FTYPE"))
        Assert.Equal("Year end", t.Rows(0)("GDOCREF"))
    End Sub

    ''' <summary>The report window's row for item 100, as Form32.ShowRep fills Form8.</summary>
    Private Function ReportRow() As DataGridViewRow
        Dim g = WINAPP.My.MyProject.Forms.Form8.DGV1
        ' The row is found by any cell holding the string "100", skipping the grid's new row.
        ' First throws if the report left the item out.
        Return g.Rows.Cast(Of DataGridViewRow)().First(Function(r) Not r.IsNewRow AndAlso r.Cells.Cast(Of DataGridViewCell)().Any(Function(c) "100".Equals(c.Value)))
    End Function

    <Fact>
    Public Sub StockCountReportShowsTheBalancesOfTheChosenStores()
        NewWarehouse()
        Opening("2", 10)
        Opening("3", 4)
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.OK)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   main.InvRepTSM.PerformClick()
                   Dim f = Child(Of Form63)()
                   f.BtnExe.PerformClick()
                   Assert.Empty(ErrorWindows())
                   ' With all stores chosen, the balance column shows 10 + 4 = 14.
                   Assert.Equal(14, INV_NUM(ReportRow().Cells(4).Value))
                   f.ChkAllLocs.Checked = False
                   ' After all stores are unticked, store 3's box, named "43" in GRB3, is also
                   ' cleared. That leaves store 2's 10.
                   CType(f.GRB3.Controls("43"), CheckBox).Checked = False
                   f.BtnExe.PerformClick()
                   Assert.Equal(10, INV_NUM(ReportRow().Cells(4).Value))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
    End Sub

    <Fact>
    Public Sub TradeMovementReportNetsPurchasesAndReturns()
        NewWarehouse()
        For Each l In {New Object() {"011", 4, 10}, New Object() {"013", 3, 6}}
            ' Two rows are inserted directly for today in store 42: a cash purchase (011) of 4
            ' worth 10 and a cash return (013) of 3 worth 6.
            Sql("Insert Into PurInv1 (OriFTYPE, FTYPE, ONUMBER, CODE2, ItmNo, ItmName1, QUAN, ItmShad, AMOUNT, FDATE) Values (?, ?, 1, '42', '100', 'Bolt', ?, 1, ?, ?)", l(0), l(0), l(1), l(2), Now.Date)
        Next
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.OK)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   main.ComMovVarTSM.PerformClick()
                   Dim f = Child(Of Form82)()
                   f.BtnExe.PerformClick()
                   Assert.Empty(ErrorWindows())
                   Dim r = ReportRow()
                   Assert.Equal(4, INV_NUM(r.Cells(2).Value))
                   Assert.Equal(3, INV_NUM(r.Cells(4).Value))
                   ' The report shows purchases 4 in column 2 and returns 3 in column 4, with the
                   ' net 4 − 3 = 1 in column 10.
                   Assert.Equal(1, INV_NUM(r.Cells(10).Value))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
    End Sub

    <Fact>
    Public Sub StockBalanceRecomputeRebuildsEveryStore()
        NewWarehouse()
        ' The stored Blnc42 of 99 disagrees with its parts on purpose. The recompute must rebuild
        ' it as 10 + 5 − 2 = 13, and Blnc43 as 1 + 0 − 0 = 1.
        Sql("Update Whs1 Set OpenQnt42 = 10, InQnt42 = 5, OutQnt42 = 2, Blnc42 = 99, OpenQnt43 = 1, Blnc43 = 0 Where ItmNo = '100'")
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.OK)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   ChooseBranch(main)  ' the recompute is on the branch's accounts menus
                   main.RecRevSTM.PerformClick()
                   Dim f = Child(Of Form44)()
                   f.BtnExe.PerformClick()
                   Assert.Empty(ErrorWindows())
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Assert.Equal(13.0, Whs("Blnc42"))
        Assert.Equal(1.0, Whs("Blnc43"))
    End Sub

    <Fact>
    Public Sub ItemMovementListsPurchasesAndTransfersAfterTheOpeningStock()
        NewWarehouse()
        Opening("2", 10)
        ' A purchase of 4 (InOutCase 0) and a transfer out of 3 (InOutCase 1), both in store 42
        ' and dated today, follow the opening stock of 10.
        Sql("Insert Into PurInv1 (OriFTYPE, FTYPE, ONUMBER, CODE2, ItmNo, QUAN, ItmShad, InOutCase, FDATE) Values ('011', '011', 1, '42', '100', 4, 1, 0, ?)", Now.Date)
        Sql("Insert Into SecSalInv1 (OriFTYPE, FTYPE, ONUMBER, CODE2, ItmNo, QUAN, ItmShad, InOutCase, FDATE) Values ('029', '029', 1, '42', '100', 3, 1, 1, ?)", Now.Date)
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.OK)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   main.ItmMovTSM.PerformClick()
                   Dim f = Child(Of Form65)()
                   ' Choosing the item by name fills its number, asserted next.
                   f.CombItmname.SelectedIndex = f.CombItmname.FindStringExact("Bolt")
                   Assert.Equal("100", f.TxtItmNo.Text)
                   f.BtnShow.PerformClick()
                   Assert.Empty(ErrorWindows())
                   Dim g = WINAPP.My.MyProject.Forms.Form8.DGV1
                   ' The total row is marked "***" in column 0. It holds in 4, out 3 and balance
                   ' 10 + 4 − 3 = 11.
                   Dim total = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) "***".Equals(r.Cells(0).Value))
                   Assert.Equal(4, INV_NUM(total.Cells(5).Value))
                   Assert.Equal(3, INV_NUM(total.Cells(6).Value))
                   Assert.Equal(11, INV_NUM(total.Cells(7).Value))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
    End Sub

    <Fact>
    Public Sub StockCountMovesNoStockUntilItIsApplied()
        NewWarehouse()
        Opening("2", 10)
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   Dim f = NewDoc(Of Form18)(main.IvtStokTSM)
                   OneLine(f, "7", "2")
                   Save(f)
                   f.Close()
                   ' Saving a count of 7 leaves store 2 untouched: out 0, balance 10.
                   Assert.Equal(0.0, Whs("OutQnt42"))
                   Assert.Equal(10.0, Whs("Blnc42"))
                   Stepp("apply")
                   main.IvtExeTSM.PerformClick()
                   Dim g = Child(Of Form84)()
                   g.TabControl01.SelectedIndex = 1
                   g.TabControl01.SelectedTab = g.TP7  ' the user clicks the apply page's tab
                   ' Box "1" in GRB71 and store 2 choose what the apply page works on. Saving
                   ' there sets store 2's opening quantity to the counted 7.
                   CType(g.GRB71.Controls("1"), CheckBox).Checked = True
                   Pick(g, "CmbWhsName", "Store 2")
                   g.Btn07Save.PerformClick()
                   Assert.Empty(ErrorWindows())
                   g.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Assert.Equal(7.0, Whs("OpenQnt42"))
    End Sub

    <Fact>
    Public Sub CreditPurchaseOfTwoLinesIsSavedAndReviewed()
        NewWarehouse()
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   Dim f = NewDoc(Of Form75)(main.PurCreditTSM)
                   Pick(f, "CmbVendorName", "Vendor A")
                   Pick(f, "CmbPurAcc", "Purchases")
                   OneLine(f, "4", "2.5")
                   ' OneLine fills only row 0, so the second line is typed cell by cell. The total
                   ' is 4 × 2.5 + 2 × 3 = 16.
                   TypeCell(f, 1, 1, "100")
                   TypeCell(f, 1, 6, "2")
                   TypeCell(f, 1, 7, "3")
                   Assert.Equal(16, INV_NUM(f.TxtAmntTot.Text))
                   Save(f)
                   Review(f, "1")
                   Assert.Equal("2101", f.TxtVendorNo.Text)
                   Assert.Equal(2, INV_NUM(f.DGV1.Rows(1).Cells(6).Value))
                   Assert.Equal(16, INV_NUM(f.TxtAmntTot.Text))
                   f.Close()
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Assert.Equal(2, Rows("PurInv1", "012").Rows.Count)
        ' Both lines enter store 2, 4 + 2 = 6, under one voucher from 41 to 2101 for 16.
        Assert.Equal(6.0, Whs("InQnt42"))
        Dim vou = Rows("Vou1", "012")
        Assert.Equal("41", vou.Rows(0)("FCODE"))
        Assert.Equal("2101", vou.Rows(0)("TCODE"))
        Assert.Equal(16.0, CDbl(vou.Rows(0)("AMOUNT")))
    End Sub

    <Fact>
    Public Sub VendorSearchWithTheUserDefinedSearchTypeLeavesTheMainWindowUsable()
        NewWarehouse()
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   Dim f = NewDoc(Of Form75)(main.PurCreditTSM)
                   ' Search type 1 (user defined, read from the Path table at the start) opens no
                   ' search window.
                   StockSearchType = 1
                   Try
                       Click(f, "BtnCustSearch")
                   Finally
                       StockSearchType = 0
                   End Try
                   ' No visible search window and an enabled main window mean the click left no
                   ' screen blocking the user.
                   Assert.False(Application.OpenForms.OfType(Of Form45)().Any(Function(x) x.Visible))
                   Assert.True(main.Enabled)
                   f.Close()
               End Using
           End Sub)
    End Sub

    <Fact>
    Public Sub TransferOfTwoLinesMovesStockIntoTheOtherStoreAndBackOnDelete()
        NewWarehouse()
        Opening("2", 10)
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   main.Show()
                   Dim f = NewDoc(Of Form29)(main.LTPTSM)
                   ' The current store, Store 2, is not offered as a transfer target.
                   Assert.Equal(-1, f.CmbStorName.FindStringExact("Store 2"))
                   Pick(f, "CmbStorName", "Store 3")
                   OneLine(f, "3", "1")
                   TypeCell(f, 1, 1, "100")
                   TypeCell(f, 1, 6, "2")
                   Save(f)
                   ' The two lines move 3 + 2 = 5. Store 2 falls to 10 − 5 = 5, and store 3 gains
                   ' 5 in and in balance.
                   Assert.Equal(5.0, Whs("Blnc42"))
                   Assert.Equal(5.0, Whs("InQnt43"))
                   Assert.Equal(5.0, Whs("Blnc43"))
                   Review(f, "1")
                   Stepp("delete")
                   Click(f, "BtnDelete")
                   Assert.Empty(ErrorWindows())
                   f.Close()
                   ' The delete's only message is its confirmation, answered Yes.
                   Assert.Equal({"Delete this voucher?"}, answers.Texts)
               End Using
           End Sub)
        Assert.Equal(0, Rows("SecSalInv1", "029").Rows.Count)
        Assert.Equal(0, Rows("SecPurInv1", "029").Rows.Count)
        ' The delete removes both sides of the transfer, SecSalInv1 out of store 2 and SecPurInv1
        ' into store 3, and restores the earlier quantities.
        Assert.Equal({0.0, 10.0, 0.0, 0.0}, {Whs("OutQnt42"), Whs("Blnc42"), Whs("InQnt43"), Whs("Blnc43")})
    End Sub

    <Fact>
    Public Sub StockBalanceAdjustmentBringsTheClosingStockToTheCount()
        NewWarehouse()
        Ui(Sub()
               Using answers As New MessageAnswerer(DialogResult.Yes)
                   Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                   Dim f = NewDoc(Of Form74)(main.PurCashTSM)
                   Pick(f, "CmbVendorName", "Cash Box")
                   Pick(f, "CmbPurAcc", "Purchases")
                   OneLine(f, "4", "2.5")
                   Save(f)
                   f.Close()
                   Dim c = NewDoc(Of Form18)(main.IvtStokTSM)
                   OneLine(c, "3", "2.5")
                   Save(c)
                   c.Close()
                   Stepp("adjust")
                   main.IvtExeTSM.PerformClick()
                   Dim g = Child(Of Form84)()
                   g.TabControl01.SelectedTab = g.TP7
                   CType(g.GRB71.Controls("1"), CheckBox).Checked = True
                   Pick(g, "CmbWhsName", "Store 2")
                   ' Choosing the current balance compares the count of 3 with the purchased 4.
                   ' The difference page then shows 4 − 3 = 1 in column 5.
                   g.RdCurrBlnce.Checked = True
                   g.Btn07Save.PerformClick()
                   g.TabControl01.SelectedTab = g.TP9
                   Assert.Equal(1.0, CDbl(g.DGV901.Rows(0).Cells(5).Value))
                   ' Btn9Exe applies the difference as stock taken out.
                   g.Btn9Exe.PerformClick()
                   Assert.Empty(ErrorWindows())
                   g.Close()
                   Stepp("item movement")
                   main.ItmMovTSM.PerformClick()
                   Dim s = Child(Of Form65)()
                   s.CombItmname.SelectedIndex = s.CombItmname.FindStringExact("Bolt")
                   s.BtnShow.PerformClick()
                   Dim total = WINAPP.My.MyProject.Forms.Form8.DGV1.Rows.Cast(Of DataGridViewRow)().First(Function(x) "***".Equals(x.Cells(0).Value))
                   ' Item movement shows in 4, out 1 and balance 4 − 1 = 3.
                   Assert.Equal({4, 1, 3}, {INV_NUM(total.Cells(5).Value), INV_NUM(total.Cells(6).Value), INV_NUM(total.Cells(7).Value)})
                   s.Close()
                   WINAPP.My.MyProject.Forms.Form8.Close()
                   Stepp("income statement")
                   ChooseBranch(main)
                   main.IncomeListTSM.PerformClick()
                   Dim r = Child(Of Form43)()
                   r.RdAll.Checked = True
                   r.BtnIncmLst.PerformClick()
                   Assert.Empty(ErrorWindows())
                   Dim closing = WINAPP.My.MyProject.Forms.Form8.DGV1.Rows.Cast(Of DataGridViewRow)().Single(Function(x) "Last - time goods".Equals(x.Cells(8).Value))
                   ' Closing stock on the income statement is 3 × 2.5 = 7.50.
                   Assert.Equal("7.50", closing.Cells(2).Value)
                   Assert.Empty(answers.Texts)
               End Using
           End Sub)
        Dim mov = Sql("Select CODE2, INOUTCASE, QUAN From ItmMov1 Where OriFTYPE = '033'")
        Assert.Equal(1, mov.Rows.Count)
        ' The adjustment is one ItmMov1 row in store 42 with INOUTCASE 1 and quantity 1, the
        ' counted shortfall.
        Assert.Equal({"42", "1", "1"}, {mov.Rows(0)("CODE2").ToString, mov.Rows(0)("INOUTCASE").ToString, mov.Rows(0)("QUAN").ToString})
        Assert.True(CBool(Rows("SecPurInv1", "033").Rows(0)("POSTED")))  ' the count is marked applied
    End Sub

End Class
