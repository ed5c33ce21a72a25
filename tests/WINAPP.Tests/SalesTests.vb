Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection
Imports WINAPP

''' <summary>
''' Items and sales from the main window: warehouse setup (form68), the item card (Form93), the
''' sales invoice (Form69), sales return, quotation and delivery voucher, on branch 1.
''' </summary>
Public Class SalesTests

    ''' <summary>A new database, the shipped user admin logged in, and branch 1 chosen (ChooseBranch).</summary>
    Friend Shared Function OpenBranch() As MDIParent1
        ' OpenBranch is the common start for every test here; OpenWarehouse builds on it, and
        ' VatRateIsAddedAndShownAgain uses it alone because it needs no warehouse.
        NewDatabase()
        Dim main = LogIn()
        ' Only the branch choice is passed to OnUi here. The database and log-in steps run
        ' directly on the caller's side.
        OnUi(Sub() ChooseBranch(main))
        Return main
    End Function

    ''' <summary>
    ''' Branch 1 with warehouse 1 made and chosen as a user does (MakeLocations, ChooseLocation),
    ''' item 100 with 10 in stock there (Itms1, Whs1), a customer and a sales account (Cod1).
    ''' </summary>
    Private Shared Function OpenWarehouse() As MDIParent1
        Dim main = OpenBranch()
        ' The 4 passed here is the FTYPE that WarehouseSetupAddsTheWarehouseAndItsStockColumns
        ' later reads back from Wshow, and the same 4 is passed to ChooseLocation.
        MakeLocations(main, 4, {"1", "Main store"})
        ' Item 100 costs 2 and sells at 5. Its ChkPVat and ChkRVat are both 0, so it carries no
        ' VAT, which the VAT test below relies on when it switches a line back to this item.
        Sql("Insert Into Itms1 (ItmNo, ItmName1, ItmName2, ItmUnit1, ItmUnitF1, ItmSPrice1, ItmType, ChkPVat, ChkRVat, ItmCost) Values ('100', 'Bolt', 'Bolt', 'PC', '1', 5, 0, 0, 0, 2)")
        ' OpenQnt41 and Blnc41 both start at 10. Every stock assertion below is measured against
        ' this: 10 − 4 = 6 after a sale, 10 + 4 = 14 after a return.
        Sql("Insert Into Whs1 (ItmNo, ItmName1, ItmName2, OpenQnt41, Blnc41) Values ('100', 'Bolt', 'Bolt', 10, 10)")
        Account("1", "", "Assets", "1", "0", "0")
        Account("12", "1", "Customers", "1", "0", "3")
        ' Customer A gets number 1201, which the credit sale expects in TxtCustNo and as FCODE of
        ' the voucher.
        Account("1201", "12", "Customer A", "1", "1", "3")
        Account("3", "", "Revenue", "3", "0", "0")
        ' Account 31 is the one picked as "Sales" on the document screens. The assertions expect
        ' 31 in LblSalesAccNo and as TCODE of the sale's voucher.
        Account("31", "3", "Sales", "3", "1", "0")
        ' The cash customer differs from Customer A only in the last type column (2 instead of 3).
        ' The quotation and cash-sale tests pick it by this name.
        Account("1202", "12", "Cash customer", "1", "1", "2")
        ' LANG 1 makes the screens show their English captions, as
        ' CreditSaleOpensWithItsButtonCaptions checks. The English names matched by
        ' FindStringExact below depend on it.
        LANG = 1
        ChooseLocation(main, 4, "Main store")
        Return main
    End Function

    Private Shared Sub Account(no As String, parent As String, name As String, type0 As String, type As String, type2 As String)
        ' The values go in as ? parameters in the order of the column list. The same name fills
        ' both DNAME and DNAME2, so a lookup in either language finds the account, and DSECONDRY
        ' is always 0.
        Sql("Insert Into Cod1 (DCODE1, DCODE2, DNAME, DNAME2, DACC_TYPE0, DACC_TYPE, DACC_TYPE2, DSECONDRY) Values (?, ?, ?, ?, ?, ?, ?, 0)", no, parent, name, name, type0, type, type2)
    End Sub

    ''' <summary>
    ''' Types a value into a cell of an invoice grid: double-click opens the cell editor (C1), the
    ''' text is typed and the Down key writes it back (and looks up the item on column 1).
    ''' </summary>
    Private Shared Sub TypeCell(f As Form, row As Integer, col As Integer, text As String)
        ' Controls.Find with True also searches nested containers. The (0) throws if the form has
        ' no control of that name, so the screen must have both DGV1 and C1.
        Dim g = CType(f.Controls.Find("DGV1", True)(0), DataGridView)
        Dim c1 = CType(f.Controls.Find("C1", True)(0), TextBox)
        ' The current cell is set first so the double-click handler and the later write-back act
        ' on this row and column.
        g.CurrentCell = g.Rows(row).Cells(col)
        ' OnCellDoubleClick is protected, so it is called through reflection. This raises the
        ' grid's CellDoubleClick event exactly as a real double-click on cell (col, row) would.
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
        ' Failing here stops the test at the cell whose editor did not open, instead of letting
        ' the typed text go nowhere.
        Assert.True(c1.Visible, "cell editor opens on " & col)
        c1.Text = text
        ' OnKeyUp is also protected. Raising KeyUp with Keys.Down on the editor is what the screen
        ' takes as the end of typing, so the value reaches the grid only after this call.
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c1, {New KeyEventArgs(Keys.Down)})
    End Sub

    ''' <summary>
    ''' On a document screen (Form69 to Form73, its controls found by name): New, the customer (and the sales
    ''' account where there is one), one line of 4 of item 100 at 5, then Save.
    ''' </summary>
    Private Shared Sub SaveOneLine(f As Form, cust As String, Optional salesAcc As String = "")
        ' The lambda returns Object, so calls such as PerformClick and FindStringExact on its
        ' result are bound at run time by member name. This lets the same steps drive Form60,
        ' Form69, Form71, Form72 and Form73 although they share no declared type.
        Dim c = Function(name As String) CObj(f.Controls.Find(name, True)(0))
        c("BtnNew").PerformClick()
        ' On a new database the first document of each screen is numbered 1; the later SQL checks
        ' read ONUMBER = 1 on that basis.
        Assert.Equal("1", c("TXTNO").Text)
        ' When the customer list is filled, the customer is picked from it by exact name.
        ' Otherwise the name is typed and the number copied from Cod1; Rows(0) throws if no
        ' account has that name.
        If c("CmbCustName").Items.Count > 0 Then
            c("CmbCustName").SelectedIndex = c("CmbCustName").FindStringExact(cust)
        Else
            c("CmbCustName").Text = cust
            c("TxtCustNo").Text = CStr(Sql("Select DCODE1 From Cod1 Where DNAME = ?", cust).Rows(0)(0))
        End If
        ' With the default empty salesAcc the sales account is left as the screen sets it, as the
        ' quotation and delivery voucher tests need.
        If salesAcc <> "" Then c("CmbSalesAcc").SelectedIndex = c("CmbSalesAcc").FindStringExact(salesAcc)
        ' Column 1 takes the item number, column 6 the quantity and column 7 the price. Typing the
        ' item first lets the lookup fill the line before quantity and price are written.
        TypeCell(f, 0, 1, "100")
        TypeCell(f, 0, 6, "4")
        TypeCell(f, 0, 7, "5")
        ' 4 units at 5 give 20. The total is read back through INV_NUM before saving, so a wrong
        ' line fails here rather than in the database checks.
        Assert.Equal(20, INV_NUM(c("TxtAmntTot").Text))
        c("BtnSave").PerformClick()
    End Sub

    Private Shared Function Whs(col As String) As Double
        ' col is put into the query text as a column name, so callers pass only fixed column
        ' names. CDbl throws if the value is DBNull or item 100 has no Whs1 row.
        Return CDbl(Sql("Select " & col & " From Whs1 Where ItmNo = '100'").Rows(0)(0))
    End Function

    Private Shared Function Child(Of T As Form)() As T
        ' Last() takes the most recently opened form of type T, so a screen opened again in a loop
        ' is the new instance. It throws if none is open.
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Closes each program window opened modally (ShowDialog) while in use, and keeps their names.</summary>
    Private Class ModalCloser
        Implements IDisposable
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread's message loop. ShowDialog runs such a
        ''' loop, so the ticks still arrive while a modal window blocks the code that opened it.
        ''' </summary>
        Private WithEvents Ticker As New System.Windows.Forms.Timer With {.Interval = 200}
        ''' <summary>
        ''' Tests assert this list is empty when no dialog should appear. The POS test expects
        ''' exactly two PrintPreviewDialog entries, one per Print.
        ''' </summary>
        Public ReadOnly Names As New List(Of String)
        Public Sub New()
            Ticker.Start()
        End Sub
        Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
            ' ToList takes a copy of OpenForms first, so windows closing during the loop do not
            ' change the collection being walked.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' Only visible modal windows are closed, and those whose type name is
                ' MessageBoxForm are skipped, so message boxes are not recorded or closed by this
                ' class.
                If f.Modal AndAlso f.Visible AndAlso f.GetType().Name <> "MessageBoxForm" Then
                    Names.Add(f.GetType().Name)
                    ' Setting DialogResult on a modal form ends its ShowDialog with Cancel, which
                    ' returns control to the code under test.
                    f.DialogResult = DialogResult.Cancel
                End If
            Next
        End Sub
        ''' <summary>
        ''' Stop and Dispose end the ticks when the Using block ends, so no later window in another
        ''' test is closed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Ticker.Stop()
            Ticker.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub WarehouseSetupAddsTheWarehouseAndItsStockColumns()
        OnUi(Sub()
                 Dim main = OpenBranch()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     ' The screen is opened through the menu clicks rather than by creating form68
                     ' directly.
                     main.ControlTSM.PerformClick()
                     main.WhsMenu.PerformClick()
                     Dim f = Child(Of form68)()
                     ' On an empty database the code box proposes 1 for the first warehouse.
                     Assert.Equal("1", f.TxtCode.Text)
                     f.TxtName.Text = "Main store"
                     f.BtnSave.PerformClick()
                     Assert.Equal(1, f.DGV1.Rows.Count)
                     ' After the save the grid lists the one warehouse and the code box moves on
                     ' to the next free code, 2.
                     Assert.Equal("2", f.TxtCode.Text)
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        ' The row is looked up with FTYPE '4', BRAN '1' and CODE '1', the type passed to
        ' MakeLocations, branch 1 and the code shown before saving.
        Assert.Equal("Main store", Sql("SELECT NAME FROM Wshow WHERE FTYPE = '4' AND BRAN = '1' AND CODE = '1'").Rows(0)(0))
        ' These two queries assert nothing. They throw if the per-warehouse columns named here do
        ' not exist, which is how the test checks that saving the warehouse added them.
        Sql("SELECT OpenQnt41, InQnt41, OutQnt41, Blnc41, RackNo41 FROM Whs1")
        Sql("SELECT Sal0Price41 FROM Itms1")
    End Sub

    <Fact>
    Public Sub CreditSaleSavesStockOutAndPostingReviewsAndDeletes()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' Messages are answered Yes, so any confirmation, such as one on delete, goes
                 ' ahead. ModalCloser closes other modal windows and records their names.
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.SalesCreditTSM.PerformClick()
                     Dim f = Child(Of Form69)()
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     f.CmbCustName.SelectedIndex = f.CmbCustName.FindStringExact("Customer A")
                     f.CmbSalesAcc.SelectedIndex = f.CmbSalesAcc.FindStringExact("Sales")
                     ' Choosing the customer and sales account by name fills their numbers, 1201
                     ' and 31, from the accounts made in OpenWarehouse.
                     Assert.Equal("1201", f.TxtCustNo.Text)
                     Assert.Equal("31", f.LblSalesAccNo.Text)
                     TypeCell(f, 0, 1, "100")
                     ' Typing 100 in column 1 and pressing Down looks up the item, so its name
                     ' Bolt appears in column 2.
                     Assert.Equal("Bolt", f.DGV1.Rows(0).Cells(2).Value)
                     TypeCell(f, 0, 6, "4")
                     TypeCell(f, 0, 7, "5")
                     Assert.Equal(20, INV_NUM(f.TxtAmntTot.Text))
                     f.BtnSave.PerformClick()
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     Assert.Empty(answers.Texts)

                     ' OriFTYPE '004' is the value the credit sale is expected to save its lines
                     ' under, with ONUMBER 1 as the first document.
                     Dim inv = Sql("Select ItmNo, QUAN, PRICE, CODE2, FCODE, TCODE, InOutCase From SalInv1 Where OriFTYPE = '004' And ONUMBER = 1")
                     Assert.Equal(1, inv.Rows.Count)
                     Assert.Equal(4.0, CDbl(inv.Rows(0)("QUAN")))
                     ' The line's CODE2 is expected to be "41", the same suffix as the Whs1
                     ' columns that the sale changes.
                     Assert.Equal("41", inv.Rows(0)("CODE2"))
                     ' 4 units out of the 10 opened leave OutQnt41 at 4 and Blnc41 at 10 − 4 = 6.
                     Assert.Equal(4.0, Whs("OutQnt41"))
                     Assert.Equal(6.0, Whs("Blnc41"))
                     ' The sale posts one voucher row for the full 20, with the customer 1201 as
                     ' FCODE and the sales account 31 as TCODE.
                     Dim vou = Sql("Select FCODE, TCODE, AMOUNT From Vou1 Where OriFTYPE = '004' And ONUMBER = 1")
                     Assert.Equal(1, vou.Rows.Count)
                     Assert.Equal("1201", vou.Rows(0)("FCODE"))
                     Assert.Equal("31", vou.Rows(0)("TCODE"))
                     Assert.Equal(20.0, CDbl(vou.Rows(0)("AMOUNT")))

                     ' Review: the saved invoice comes back by its number.
                     f.BtnReview.PerformClick()
                     ' Picking number 1 in CombNo after Review loads the saved invoice back into
                     ' the header and the grid.
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("1")
                     Assert.Equal("1201", f.TxtCustNo.Text)
                     Assert.Equal("100", f.DGV1.Rows(0).Cells(1).Value)
                     Assert.Equal(4, INV_NUM(f.DGV1.Rows(0).Cells(6).Value))
                     Assert.Equal(20, INV_NUM(f.TxtAmntTot.Text))

                     ' Delete: the rows go and the stock and posting are taken back.
                     f.BtnDelete.PerformClick()
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        ' These checks run after OnUi returns and the form is closed. Delete must leave no SalInv1
        ' or Vou1 rows and restore OutQnt41 to 0 and Blnc41 to 10.
        Assert.Equal(0, Sql("Select * From SalInv1").Rows.Count)
        Assert.Equal(0, Sql("Select * From Vou1").Rows.Count)
        Assert.Equal(0.0, Whs("OutQnt41"))
        Assert.Equal(10.0, Whs("Blnc41"))
    End Sub

    <Fact>
    Public Sub CreditSaleLineChangedToAnItemWithoutVatSavesNoVatAccount()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' Item 200 has ChkRVat 1 with a 15% rate, account 2301 and class 101, while item
                 ' 100 has no VAT. Switching one line between them checks that the VAT fields of
                 ' the first item do not stay behind.
                 Sql("Insert Into Itms1 (ItmNo, ItmName1, ItmName2, ItmUnit1, ItmUnitF1, ItmSPrice1, ItmType, ChkPVat, ChkRVat, VatRPer, VatRAccNo, VatRAccName, VatRNo, VatRName, ItmCost) Values ('200', 'Nut', 'Nut', 'PC', '1', 5, 0, 0, 1, 15, '2301', 'Output VAT', '101', 'Tax bill', 2)")
                 Sql("Insert Into Whs1 (ItmNo, ItmName1, ItmName2, OpenQnt41, Blnc41) Values ('200', 'Nut', 'Nut', 10, 10)")
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.SalesCreditTSM.PerformClick()
                     Dim f = Child(Of Form69)()
                     f.BtnNew.PerformClick()
                     f.CmbCustName.SelectedIndex = f.CmbCustName.FindStringExact("Customer A")
                     f.CmbSalesAcc.SelectedIndex = f.CmbSalesAcc.FindStringExact("Sales")
                     ' The line first gets item 200 (with VAT), then item 100 (without VAT).
                     TypeCell(f, 0, 1, "200")
                     ' Column 34 of the line takes the item's sales VAT account when an item with
                     ' VAT is looked up.
                     Assert.Equal("2301", f.DGV1.Rows(0).Cells(34).Value)
                     ' Retyping column 1 on the same row replaces item 200 with item 100, whose
                     ' VAT columns are empty.
                     TypeCell(f, 0, 1, "100")
                     TypeCell(f, 0, 6, "4")
                     TypeCell(f, 0, 7, "5")
                     Assert.Equal(20, INV_NUM(f.TxtAmntTot.Text))
                     f.BtnSave.PerformClick()
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Dim inv = Sql("Select ItmNo, VatAccNo, VatAccNAme, VatClassNo, VatClassName From SalInv1 Where OriFTYPE = '004' And ONUMBER = 1")
        Assert.Equal(1, inv.Rows.Count)
        Assert.Equal("100", inv.Rows(0)("ItmNo"))
        ' ToString turns DBNull into "", so both null and empty VAT fields pass, but any value
        ' left from item 200 fails.
        Assert.Equal({"", "", "", ""}, {inv.Rows(0)("VatAccNo").ToString, inv.Rows(0)("VatAccNAme").ToString, inv.Rows(0)("VatClassNo").ToString, inv.Rows(0)("VatClassName").ToString})
    End Sub

    <Fact>
    Public Sub CreditSaleReturnBringsTheStockBackAndPostsTheOtherWay()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.SalesReCreditTSM.PerformClick()
                     ' The return uses the same steps as a sale: one line of 4 of item 100 at 5
                     ' for Customer A, to the Sales account.
                     SaveOneLine(Child(Of Form71)(), "Customer A", "Sales")
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     Assert.Empty(answers.Texts)
                 End Using
             End Sub)
        ' Return lines are expected under OriFTYPE '006'.
        Assert.Equal(4.0, CDbl(Sql("Select QUAN From SalInv1 Where OriFTYPE = '006' And ONUMBER = 1").Rows(0)(0)))
        ' A return adds stock: InQnt41 becomes 4 and Blnc41 becomes 10 + 4 = 14, with OutQnt41
        ' untouched.
        Assert.Equal(4.0, Whs("InQnt41"))
        Assert.Equal(14.0, Whs("Blnc41"))
        Dim vou = Sql("Select FCODE, TCODE, AMOUNT From Vou1 Where OriFTYPE = '006' And ONUMBER = 1")
        ' The voucher runs the other way from the sale: FCODE is the sales account 31 and TCODE
        ' the customer 1201, again for 20.
        Assert.Equal("31", vou.Rows(0)("FCODE"))
        Assert.Equal("1201", vou.Rows(0)("TCODE"))
        Assert.Equal(20.0, CDbl(vou.Rows(0)("AMOUNT")))
    End Sub

    <Fact>
    Public Sub QuotationKeepsItsLinesButMovesNoStockAndPostsNothing()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.QutationTSM.PerformClick()
                     ' No sales account is passed, so SaveOneLine leaves CmbSalesAcc as the
                     ' quotation screen has it.
                     SaveOneLine(Child(Of Form72)(), "Cash customer")
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     Assert.Empty(answers.Texts)
                 End Using
             End Sub)
        ' The quotation keeps its line under OriFTYPE '051', yet OutQnt41 stays 0 and Blnc41 stays
        ' 10.
        Assert.Equal(4.0, CDbl(Sql("Select QUAN From SalInv1 Where OriFTYPE = '051' And ONUMBER = 1").Rows(0)(0)))
        Assert.Equal(0.0, Whs("OutQnt41"))
        Assert.Equal(10.0, Whs("Blnc41"))
        ' Only voucher rows with a non-empty FCODE or TCODE count. A row whose codes are both
        ' empty or NULL would not fail this check, because NULL <> '' is not true in SQL.
        Assert.Equal(0, Sql("Select * From Vou1 Where FCODE <> '' Or TCODE <> ''").Rows.Count)
    End Sub

    <Fact>
    Public Sub DeliveryVoucherTakesTheStockOutWithoutPosting()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.DeliveryVouTSM.PerformClick()
                     SaveOneLine(Child(Of Form73)(), "Customer A")
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     Assert.Empty(answers.Texts)
                 End Using
             End Sub)
        ' The delivery voucher keeps the customer number 1201 as FCODE of its line under OriFTYPE
        ' '032'.
        Assert.Equal("1201", Sql("Select FCODE From SalInv1 Where OriFTYPE = '032' And ONUMBER = 1").Rows(0)(0))
        ' Stock moves as in a sale: 10 − 4 = 6. The Vou1 check that follows requires no posting
        ' with any account code.
        Assert.Equal(4.0, Whs("OutQnt41"))
        Assert.Equal(6.0, Whs("Blnc41"))
        Assert.Equal(0, Sql("Select * From Vou1 Where FCODE <> '' Or TCODE <> ''").Rows.Count)
    End Sub

    <Fact>
    Public Sub ItemCardSavesTheItemWithUnitPriceAndVatAndShowsItBack()
        ' f is declared outside the lambdas so the second OnUi block can review the item on the
        ' same still-open card.
        Dim f As Form93 = Nothing
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' The two VatPrep1 rows give a VatType 0 rate with class 101 "Tax bill" and
                 ' account 2301, and a VatType 1 rate with class 201 "Tax purchases" and account
                 ' 1301. The card's two VAT lists pick them by these class names.
                 Sql("Insert Into VatPrep1 (VatArName, VatEnName, VatAccNo, VatAccName, VatPer, VatType, VatClass, VatClassName) Values ('VAT out', 'VAT out', '2301', 'Output VAT', 15, 0, 101, 'Tax bill')")
                 Sql("Insert Into VatPrep1 (VatArName, VatEnName, VatAccNo, VatAccName, VatPer, VatType, VatClass, VatClassName) Values ('VAT in', 'VAT in', '1301', 'Input VAT', 15, 1, 201, 'Tax purchases')")
                 LANG = 1
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.ItmCardTSM.PerformClick()
                     f = Child(Of Form93)()
                     f.BtnNew.PerformClick()
                     f.TxtCode.Text = "200"
                     f.TxtDesc1.Text = "Nut"
                     f.TxtDesc2.Text = "Nut"
                     ' Index 0 is chosen in the type and cost-method lists, whatever their first
                     ' entries are.
                     f.CmbType.SelectedIndex = 0
                     f.CmbCostWay.SelectedIndex = 0
                     f.CmbU1Name.Text = "PC"
                     f.TxtU1Price.Text = "7.5"
                     f.TxtU1LPrice.Text = "6"
                     f.ChkRVat.Checked = True
                     f.ChkPVat.Checked = True
                     f.CmbRVatName.SelectedIndex = f.CmbRVatName.FindStringExact("Tax bill")
                     f.CmbPVatName.SelectedIndex = f.CmbPVatName.FindStringExact("Tax purchases")
                     ' Picking "Tax bill" fills LblVatRNo with that rate's class, 101.
                     Assert.Equal("101", f.LblVatRNo.Text)
                     f.BtnSave.PerformClick()
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     Assert.Empty(answers.Texts)
                 End Using
             End Sub)
        Dim itm = Sql("Select ItmName1, ItmUNIT1, ItmSPRICE1, ItmType, VatRNo, VatPAccNo From Itms1 Where ItmNo = '200'")
        Assert.Equal(1, itm.Rows.Count)
        Assert.Equal("PC", itm.Rows(0)("ItmUNIT1"))
        Assert.Equal(7.5, CDbl(itm.Rows(0)("ItmSPRICE1")))
        ' ToString is used because the class number may come back as a number rather than text.
        ' The purchase side is expected to save account 1301 of the "Tax purchases" rate.
        Assert.Equal("101", itm.Rows(0)("VatRNo").ToString)
        Assert.Equal("1301", itm.Rows(0)("VatPAccNo"))
        ' Saving a new item also gives it one Whs1 row.
        Assert.Equal(1, Sql("Select * From Whs1 Where ItmNo = '200'").Rows.Count)
        OnUi(Sub()
                 f.BtnReview.PerformClick()
                 ' Review lists items by number; picking 200 loads the saved item's name and first
                 ' unit price back onto the card.
                 f.CombNo.SelectedIndex = f.CombNo.FindStringExact("200")
                 Assert.Equal("Nut", f.TxtDesc1.Text)
                 Assert.Equal(7.5, INV_NUM(f.TxtU1Price.Text))
                 Assert.Empty(ErrorWindows())
                 f.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub ItemLabelDrawsTheItemCodeAsACode128Barcode()
        ' The label is drawn into this 400 by 100 bitmap, which ZXing reads after OnUi returns.
        Dim label As New Bitmap(400, 100)
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' Item 200 is inserted directly, with only number, names, unit and price, so the
                 ' card can open it by Review.
                 Sql("Insert Into Itms1 (ItmNo, ItmName1, ItmName2, ItmUnit1, ItmSPrice1) Values ('200', 'Nut', 'Nut', 'PC', 7.5)")
                 Using answers As New MessageAnswerer(DialogResult.OK), modals As New ModalCloser
                     main.ItmCardTSM.PerformClick()
                     Dim f = Child(Of Form93)()
                     f.BtnReview.PerformClick()
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("200")
                     ' The shipped label design, listed on the card as Form84 lists the label designs.
                     f.CmbBrcList.SelectedIndex = f.CmbBrcList.FindStringExact("Item label - plain")
                     ' The label page as the print button prints it for unit 1 (BrcPrntCase 1: the
                     ' item number); this machine has no printer, which the print dialog needs.
                     GetType(Form93).GetField("BrcPrntCase", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, CByte(1))
                     ' DocToPrint02 is a non-public property read by reflection to get the
                     ' PrintDocument the label is drawn through.
                     Dim doc = CType(GetType(Form93).GetProperty("DocToPrint02", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), PrintDocument)
                     Using g = Graphics.FromImage(label)
                         g.Clear(Color.White)
                         Dim page As New Rectangle(0, 0, label.Width, label.Height)
                         ' Calling the protected OnPrintPage raises PrintPage with a Graphics of
                         ' the bitmap and the whole bitmap as both margin and page bounds, so the
                         ' label is drawn without a printer or print dialog.
                         GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).
                             Invoke(doc, New Object() {New PrintPageEventArgs(g, page, page, doc.DefaultPageSettings)})
                     End Using
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        Dim reader As New ZXing.BarcodeReader()
        ' Limiting the reader to CODE_128 means only that symbology is tried, so a barcode drawn
        ' in another format does not decode.
        reader.Options.PossibleFormats = New List(Of ZXing.BarcodeFormat) From {ZXing.BarcodeFormat.CODE_128}
        ' Decode returns Nothing when it finds no barcode, so NotNull is checked before Text.
        Dim found = reader.Decode(label)
        Assert.NotNull(found)
        Assert.Equal("200", found.Text)
    End Sub

    <Fact>
    Public Sub VatRateIsAddedAndShownAgain()
        OnUi(Sub()
                 Dim main = OpenBranch()
                 ' The VAT account 2301 is created so the rate's account number and name refer to
                 ' an existing account.
                 Account("2301", "", "Output VAT", "2", "1", "0")
                 LANG = 1
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.VatPrepTSM.PerformClick()
                     Dim f = Child(Of Form84)()
                     f.TxtVatArName.Text = "ضريبة المبيعات"
                     f.TxtVatEnName.Text = "Sales VAT"
                     f.TxtVatPer.Text = "15"
                     f.CmbVatType.SelectedIndex = 0
                     ' "Tax bill" is the class that the saved row is expected to hold as 101.
                     f.CmbVatClass.SelectedIndex = f.CmbVatClass.FindStringExact("Tax bill")
                     ' The account as the account search returns it.
                     f.TxtCustNo.Text = "2301"
                     f.CmbCustName.Text = "Output VAT"
                     ' BtnAdd writes the rate. Closing and opening the screen again makes the grid
                     ' come from the database rather than from what was typed.
                     f.BtnAdd.PerformClick()
                     f.Close()
                     main.VatPrepTSM.PerformClick()
                     Dim again = Child(Of Form84)()
                     ' NotSame proves the grid checked below belongs to a fresh Form84 instance.
                     Assert.NotSame(f, again)
                     Assert.Equal("Sales VAT", again.DGV1.Rows(0).Cells(1).Value)
                     ' Column 8 of the grid shows the class number, 101 for "Tax bill".
                     Assert.Equal("101", again.DGV1.Rows(0).Cells(8).Value)
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     again.Close()
                 End Using
             End Sub)
        Dim vat = Sql("Select VatAccNo, VatPer, VatType, VatClass From VatPrep1")
        Assert.Equal(1, vat.Rows.Count)
        Assert.Equal("2301", vat.Rows(0)("VatAccNo"))
        Assert.Equal(15.0, CDbl(vat.Rows(0)("VatPer")))
        ' CLng accepts whatever numeric type the VatClass column returns, so only the value 101 is
        ' compared.
        Assert.Equal(101L, CLng(vat.Rows(0)("VatClass")))
    End Sub

    <Fact>
    Public Sub SavedCashSalePrintsWithTheShippedLayout()
        Dim page As New Bitmap(850, 1100)
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.SalesCashTSM.PerformClick()
                     Dim f = Child(Of Form60)()
                     ' The cash sale is saved through SaveOneLine, so the page drawn below holds
                     ' document 1, the cash customer and one line of 4 at 5.
                     SaveOneLine(f, "Cash customer", "Sales")
                     Assert.Empty(modals.Names)
                     Assert.Empty(answers.Texts)
                     ' The page as the print button's preview draws it (this machine has no printer).
                     Using g = Graphics.FromImage(page)
                         g.Clear(Color.White)
                         Dim area As New Rectangle(0, 0, page.Width, page.Height)
                         ' OnPrintPage is protected and is raised on the form's pdocCoreSample
                         ' with a 850 by 1100 area, the same drawing the preview would get.
                         GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).
                             Invoke(f.pdocCoreSample, New Object() {New PrintPageEventArgs(g, area, area, f.pdocCoreSample.DefaultPageSettings)})
                     End Using
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        ' Text where the shipped layout puts the number, the customer and the line.
        Dim ink = Function(r As Rectangle) Enumerable.Range(r.Left, r.Width).Sum(Function(x) Enumerable.Range(r.Top, r.Height).Count(Function(y) page.GetPixel(x, y).GetBrightness() < 0.5))
        ' The three rectangles cover the number, the customer and the first line of the shipped
        ' layout. Each needs at least one dark pixel, and the rectangle is named in the failure
        ' message.
        For Each r In {New Rectangle(175, 90, 150, 24), New Rectangle(175, 125, 450, 24), New Rectangle(40, 205, 700, 24)}
            Assert.True(ink(r) > 0, r.ToString())
        Next
    End Sub

    <Fact>
    Public Sub PointOfSaleSaleIsSavedReviewedEditedPrintedAndDeleted()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' Item 101 has no Whs1 row, so only item 100's sales move OutQnt41 in this test.
                 Sql("Insert Into Itms1 (ItmNo, ItmName1, ItmName2, ItmUnit1, ItmUnitF1, ItmType, ChkPVat, ChkRVat, ItmCost) Values ('101', 'Nut', 'Nut', 'PC', '1', 0, 0, 0, 1)")
                 ' The location price Sal0Price41 is 5 for item 100 and 3 for every other item,
                 ' here item 101.
                 Sql("Update Itms1 Set Sal0Price41 = CASE ItmNo WHEN '100' THEN 5 ELSE 3 END")
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     ' As the menu item POsDemoTSM opens it.
                     DocTypeNo = "021" : main.POSDemo() : DocTypeNo = ""
                     Dim f = Child(Of Form10)()
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     f.CmbCustName.SelectedIndex = f.CmbCustName.FindStringExact("Cash customer")
                     ' Each code goes in the barcode box and BtnBarcodeItm adds one line of it, so
                     ' the total is 5 + 3 = 8.
                     For Each code In {"100", "101"}
                         f.TxtBarcodeNo.Text = code
                         f.BtnBarcodeItm.PerformClick()
                     Next
                     Assert.Equal(8, INV_NUM(f.TxtAmntTot.Text))
                     ' Print saves the sale and previews its receipt.
                     f.Btnprint.PerformClick()
                     ' The first Print saves two lines, one per item, under OriFTYPE '003' and
                     ' FTYPE '021'.
                     Assert.Equal(2, Sql("Select * From SalInv1 Where OriFTYPE = '003' And FTYPE = '021' And ONUMBER = 1").Rows.Count)
                     ' One unit of item 100 went out, so OutQnt41 is 1.
                     Assert.Equal(1.0, Whs("OutQnt41"))

                     f.BtnReview.PerformClick()
                     ' Review with number 1 brings back both lines, with item 101 in the second
                     ' row and the total 8.
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("1")
                     Assert.Equal("101", f.DGV1.Rows(1).Cells(1).Value)
                     Assert.Equal(8, INV_NUM(f.TxtAmntTot.Text))

                     ' Edit: the first line's quantity becomes 3 on the key pad, and Print saves it.
                     f.BtnEdit.PerformClick()
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("1")
                     ' The current cell is on the first line so the key pad changes item 100's
                     ' quantity.
                     f.DGV1.CurrentCell = f.DGV1.Rows(0).Cells(1)
                     f.BtnThree.PerformClick()
                     f.Button1.PerformClick()
                     f.Btnprint.PerformClick()
                     ' With 3 of item 100, OutQnt41 becomes 3, and the voucher amount is 3 × 5 + 1
                     ' × 3 = 18.
                     Assert.Equal(3.0, Whs("OutQnt41"))
                     Assert.Equal(18.0, CDbl(Sql("Select AMOUNT From Vou1 Where OriFTYPE = '003' And FTYPE = '021' And ONUMBER = 1").Rows(0)(0)))
                     ' Each of the two Prints opened a print preview, which ModalCloser closed and
                     ' recorded.
                     Assert.Equal({"PrintPreviewDialog", "PrintPreviewDialog"}, modals.Names)

                     f.BtnDelete.PerformClick()
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        ' After Delete both lines and the voucher are gone and the 3 units are back, leaving
        ' OutQnt41 at 0.
        Assert.Equal(0, Sql("Select * From SalInv1").Rows.Count)
        Assert.Equal(0, Sql("Select * From Vou1").Rows.Count)
        Assert.Equal(0.0, Whs("OutQnt41"))
    End Sub

    <Fact>
    Public Sub ItemCardSavesAnItemWithoutVatWhenTheUserAgrees()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.ItmCardTSM.PerformClick()
                     Dim f = Child(Of Form93)()
                     f.BtnNew.PerformClick()
                     f.TxtCode.Text = "300"
                     f.TxtDesc1.Text = "Washer"
                     f.TxtDesc2.Text = "Washer"
                     f.CmbType.SelectedIndex = 0
                     f.CmbCostWay.SelectedIndex = 0
                     f.CmbU1Name.Text = "PC"
                     f.TxtU1Price.Text = "2"
                     f.TxtU1LPrice.Text = "1.5"
                     ' Neither VAT box is checked, so saving shows exactly one question. The Yes
                     ' answer lets the save go ahead.
                     f.BtnSave.PerformClick()
                     Assert.Equal({"The item has no sales or purchase VAT. Do you want to save it?"}, answers.Texts)
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        Dim itm = Sql("Select ItmName1, ItmSPRICE1, ChkRVat, ChkPVat From Itms1 Where ItmNo = '300'")
        Assert.Equal(1, itm.Rows.Count)
        Assert.Equal("Washer", itm.Rows(0)("ItmName1"))
        Assert.Equal(2.0, CDbl(itm.Rows(0)("ItmSPRICE1")))
        ' CBool reads the stored flag, which must be false since the sales VAT box was never
        ' checked.
        Assert.False(CBool(itm.Rows(0)("ChkRVat")))
        ' The new item 300 also gets its one Whs1 row.
        Assert.Equal(1, Sql("Select * From Whs1 Where ItmNo = '300'").Rows.Count)
    End Sub

    <Fact>
    Public Sub CreditSaleOpensWithItsButtonCaptions()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using New MessageAnswerer(DialogResult.Yes)
                     ' Form69 is opened once per language, so each instance builds its captions
                     ' under the LANG value set just before.
                     For Each lng In {0, 1}
                         LANG = lng
                         main.SalesCreditTSM.PerformClick()
                         Dim f = Child(Of Form69)()
                         ' LANG 0 expects the captions in the first array and LANG 1 the English
                         ' ones, in the order New, Edit, Delete, Review, Save, Print, Exit.
                         Assert.Equal(If(lng = 0, {"جديد", "تعديل", "حذف", "عرض", "حفظ", "طباعة", "خروج"}, {"New", "Edit", "Delete", "Review", "Save", "Print", "Exit"}),
                                      {f.BtnNew.Text, f.BtnEdit.Text, f.BtnDelete.Text, f.BtnReview.Text, f.BtnSave.Text, f.Btnprint.Text, f.BtnExit.Text})
                         f.Close()
                     Next
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ItemCardSavesAnItemWithoutVatAfterOneWithVatWithoutTheOthersVat()
        ' vat reads the 14 VAT columns of item 202 as strings, with DBNull as "". Rows(0) throws
        ' if the item was not saved.
        Dim vat = Function() Sql("Select VatRName, VatRArName, VatREnName, VatRAccNo, VatRAccName, VatRNo, VatPName, VatPArName, VatPEnName, VatPAccNo, VatPAccName, VatPNo, VatRPer, VatPPer From Itms1 Where ItmNo = '202'").Rows(0).ItemArray.Select(Function(x) x.ToString).ToArray()
        ' none is the expected no-VAT item: 12 empty text fields followed by "0" for the sales and
        ' purchase percentages.
        Dim none = Enumerable.Repeat("", 12).Concat({"0", "0"}).ToArray()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Sql("Insert Into VatPrep1 (VatArName, VatEnName, VatAccNo, VatAccName, VatPer, VatType, VatClass, VatClassName) Values ('VAT out', 'VAT out', '2301', 'Output VAT', 15, 0, 101, 'Tax bill')")
                 Sql("Insert Into VatPrep1 (VatArName, VatEnName, VatAccNo, VatAccName, VatPer, VatType, VatClass, VatClassName) Values ('VAT in', 'VAT in', '1301', 'Input VAT', 15, 1, 201, 'Tax purchases')")
                 LANG = 1
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.ItmCardTSM.PerformClick()
                     Dim f = Child(Of Form93)()
                     For Each itm In {"201", "202"}
                         f.BtnNew.PerformClick()
                         ' Every BtnNew must start with empty VAT fields, so the second item
                         ' cannot carry item 201's VAT.
                         Assert.Equal({"", "", "", ""}, {f.CmbRVatName.Text, f.LblVatRNo.Text, f.CmbPVatName.Text, f.TxtPVatAccNo.Text})
                         f.TxtCode.Text = itm
                         f.TxtDesc1.Text = "Item " & itm
                         f.TxtDesc2.Text = "Item " & itm
                         f.CmbType.SelectedIndex = 0
                         f.CmbCostWay.SelectedIndex = 0
                         f.CmbU1Name.Text = "PC"
                         f.TxtU1Price.Text = "2"
                         f.TxtU1LPrice.Text = "1.5"
                         If itm = "201" Then
                             f.ChkRVat.Checked = True
                             f.ChkPVat.Checked = True
                             f.CmbRVatName.SelectedIndex = f.CmbRVatName.FindStringExact("Tax bill")
                             f.CmbPVatName.SelectedIndex = f.CmbPVatName.FindStringExact("Tax purchases")
                         End If
                         f.BtnSave.PerformClick()
                     Next
                     ' Only item 202 has no VAT, so the question appears exactly once over both
                     ' saves.
                     Assert.Equal({"The item has no sales or purchase VAT. Do you want to save it?"}, answers.Texts)
                     ' Item 201 keeps the sales VAT account 2301 of "Tax bill".
                     Assert.Equal("2301", Sql("Select VatRAccNo From Itms1 Where ItmNo = '201'").Rows(0)(0))
                     Assert.Equal(none, vat())
                     ' Edit: item 201 shown, then the no-VAT item 202 shows and saves unchanged.
                     f.BtnEdit.PerformClick()
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("201")
                     Assert.Equal("Tax bill", f.CmbRVatName.Text)
                     ' Moving from item 201 straight to 202 must clear the VAT fields that 201
                     ' filled.
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("202")
                     Assert.Equal({"", "", "", ""}, {f.CmbRVatName.Text, f.LblVatRNo.Text, f.CmbPVatName.Text, f.TxtPVatAccNo.Text})
                     f.BtnSave.PerformClick()
                     ' Saving 202 again asks the same question a second time, so two texts are
                     ' recorded.
                     Assert.Equal(2, answers.Texts.Count)
                     Assert.Empty(modals.Names)
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        ' Read after the form is closed, item 202's VAT columns are still all empty or zero.
        Assert.Equal(none, vat())
    End Sub

    <Fact>
    Public Sub PrintSettingsInEnglishListTheDocumentsDesignsAndKeepItsLayout()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.VatPrepTSM.PerformClick()
                     Dim f = Child(Of Form84)()
                     ' TP11 is the print-settings tab of Form84, opened here from the VAT menu
                     ' item.
                     f.TabControl01.SelectedTab = f.TP11
                     f.Cmb11DocType.SelectedIndex = f.Cmb11DocType.FindStringExact("Cash Sales")
                     ' For "Cash Sales" the design list holds exactly one name, "Cash Sales -
                     ' plain".
                     Assert.Equal({"Cash Sales - plain"}, f.Cmb11PrntDes.Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToArray())
                     ' Saving with that design must keep the cash sale's row in PrntPrep.
                     f.Btn11Save.PerformClick()
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' The cash sale is still printed with its design table PDes0031.
        Assert.Equal({"Cash Sales - plain", "0031"}, Sql("Select CurrDes, PFileNo From PrntPrep Where DesType = '003'").Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Public Sub LabelSizeThatIsNotANumberIsRefusedBeforeTheLabelDesignIsWritten()
        ' rows joins each PDesBRC1 row's values with "|", ordered by ID, so two calls can be
        ' compared as whole arrays.
        Dim rows = Function() Sql("Select * From PDesBRC1 Order By ID").Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)).ToArray()
        Dim before As String() = Nothing
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' The rows are taken after OpenWarehouse, so only what the save might write is
                 ' compared.
                 before = rows()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.BarCodPrepTSM.PerformClick()
                     Dim f = Child(Of Form84)()
                     f.CmbBrcList.SelectedIndex = f.CmbBrcList.FindStringExact("Item label - plain")
                     ' "5cm" is not a number, so the save must refuse it with exactly one message
                     ' and leave PDesBRC1 as it was.
                     f.TxtNWidth.Text = "5cm"
                     f.BtnSave.PerformClick()
                     Assert.Single(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Assert.Equal(before, rows())
    End Sub

    <Fact>
    Public Sub CashSalePaidPartlyByCardShowsTheCashStillDue()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' Account 1203 is the card clearing account that the PayPrep1 row names as its
                 ' payment account.
                 Account("1203", "12", "Card clearing", "1", "1", "2")
                 Sql("Insert Into PayPrep1 (PayArName, PayEnName, PayAccno, PayAccName) Values ('Card', 'Card', '1203', 'Card clearing')")
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.SalesCashTSM.PerformClick()
                     Dim f = Child(Of Form60)()
                     ' The payment method from PayPrep1 appears as the first row of DGV801 when
                     ' the cash sale opens.
                     Assert.Equal("Card", f.DGV801.Rows(0).Cells(1).Value)
                     f.BtnNew.PerformClick()
                     f.CmbCustName.SelectedIndex = f.CmbCustName.FindStringExact("Cash customer")
                     TypeCell(f, 0, 1, "100")
                     TypeCell(f, 0, 6, "4")
                     TypeCell(f, 0, 7, "5")
                     ' The customer pays 5 of the 20 by card.
                     f.DGV801.Rows(0).Cells(15).Value = "5"
                     ' Of the 20 due, 5 is paid by card, so the cash part is 20 − 5 = 15 and
                     ' LblBaki, the amount left, is 0.
                     Assert.Equal(15, INV_NUM(f.TxtCashPay.Text))
                     Assert.Equal(0, INV_NUM(f.LblBaki.Text))
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub PointOfSaleAddsAnItemWhoseUnitFactorIsBlank()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' No ItmUnitF1 given, so the item keeps the schema's blank unit factor.
                 Sql("Insert Into Itms1 (ItmNo, ItmName1, ItmName2, ItmUnit1, ItmType, ChkPVat, ChkRVat, ItmCost) Values ('101', 'Nut', 'Nut', 'PC', 0, 0, 0, 1)")
                 ' Item 101's location price is 3, which the added line must show in column 7.
                 Sql("Update Itms1 Set Sal0Price41 = 3 Where ItmNo = '101'")
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     DocTypeNo = "021" : main.POSDemo() : DocTypeNo = ""
                     Dim f = Child(Of Form10)()
                     f.BtnNew.PerformClick()
                     f.TxtBarcodeNo.Text = "101"
                     f.BtnBarcodeItm.PerformClick()
                     Assert.Empty(ErrorWindows())
                     ' One line for the item, at its location price.
                     Dim line = f.DGV1.Rows.Cast(Of DataGridViewRow)().Single(Function(r) "101".Equals(r.Cells(1).Value))
                     Assert.Equal(3, INV_NUM(line.Cells(7).Value))
                     ' After the item is added the barcode box is emptied for the next scan.
                     Assert.Equal("", f.TxtBarcodeNo.Text)
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub PointOfSaleCategoryClickDisposesTheItemButtonsItReplaces()
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 ' The DefCard1 row with FType '4702' and ID 7 is the category, and the Itms row
                 ' with GroupID '7' puts item 100 in it.
                 Sql("Insert Into DefCard1 (FType, ID, Name, Address) Values ('4702', 7, 'Tools', 'Tools')")
                 Sql("Insert Into Itms (ItmNo, ItmName1, ItmName2, GroupID) Values ('100', 'Bolt', 'Bolt', '7')")
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     DocTypeNo = "021" : main.POSDemo() : DocTypeNo = ""
                     Dim f = Child(Of Form10)()
                     ' Pnl06 must hold exactly one category button, and the first click fills
                     ' Pnl05 with exactly one item button.
                     Dim cat = f.Pnl06.Controls.OfType(Of Button)().Single()
                     cat.PerformClick()
                     Dim first = f.Pnl05.Controls.OfType(Of Button)().Single()
                     ' The second click of the category puts a new button in the first one's place.
                     cat.PerformClick()
                     ' The button replaced by the second click must be disposed, not only removed
                     ' from the panel.
                     Assert.True(first.IsDisposed)
                     ' The new item button is named after the item number, 100.
                     Assert.Equal("100", f.Pnl05.Controls.OfType(Of Button)().Single().Name)
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
    End Sub
    <Fact>
    Public Sub CashSalePrintsWithTheFontFamilyItsLayoutNames()
        Dim pages As New List(Of Bitmap)
        OnUi(Sub()
                 Dim main = OpenWarehouse()
                 Using answers As New MessageAnswerer(DialogResult.Yes), modals As New ModalCloser
                     main.SalesCashTSM.PerformClick()
                     Dim f = Child(Of Form60)()
                     SaveOneLine(f, "Cash customer", "Sales")
                     ' The page with the shipped layout (no font named), then with a family named as the designer (Form67) saves it.
                     For Each font In {"", "DejaVu Sans Mono"}
                         ' FontName is set on every PDes0031 row through the ? parameter, first to
                         ' "" and then to a family name.
                         Sql("Update PDes0031 Set FontName = ?", font)
                         ' Each font gets its own 850 by 1100 page, drawn the same way as in
                         ' SavedCashSalePrintsWithTheShippedLayout.
                         Dim page As New Bitmap(850, 1100)
                         Using g = Graphics.FromImage(page)
                             g.Clear(Color.White)
                             Dim area As New Rectangle(0, 0, page.Width, page.Height)
                             GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).
                                 Invoke(f.pdocCoreSample, New Object() {New PrintPageEventArgs(g, area, area, f.pdocCoreSample.DefaultPageSettings)})
                         End Using
                         pages.Add(page)
                     Next
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        ' The title drawn in the named family differs from the one drawn in the default font.
        Dim title As New Rectangle(200, 30, 450, 30)
        ' The test passes if any pixel of the title area differs between the two pages. Identical
        ' pages mean the named family was not used.
        Assert.True(Enumerable.Range(title.Left, title.Width).Any(Function(x) Enumerable.Range(title.Top, title.Height).Any(Function(y) pages(0).GetPixel(x, y) <> pages(1).GetPixel(x, y))))
    End Sub
End Class
