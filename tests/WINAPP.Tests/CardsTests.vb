Imports WINAPP

''' <summary>
''' The card and tree screens opened from the main window on branch 1: the customer card
''' (Form11), the cost centres tree (Form26), the individual account (Form28) and the simple
''' receipt and payment vouchers (Form12, Form13).
''' </summary>
Public Class CardsTests

    ''' <summary>
    ''' A new database, a user with every right on branch 1, the main window open with that user
    ''' logged in, branch 1 chosen through the branches menu.
    ''' </summary>
    Private Shared Function OpenBranch() As MDIParent1
        ' The database is recreated before any form opens, so each test's row counts and balances
        ' start only from what that test inserts.
        NewDatabase()
        Dim main As MDIParent1 = Nothing
        ' Form creation and clicks run inside OnUi. `main` is assigned in the lambda and returned
        ' after OnUi finishes, so it is declared outside the lambda. The OK answerer closes any
        ' message box raised while logging in and choosing the branch.
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     ' This is the My.Forms default instance, so the MdiChildren lookups in the
                     ' tests search the same window whose menus are built below.
                     main = WINAPP.My.MyProject.Forms.MDIParent1
                     LogIn()
                     ' The branches menu must exist before ChooseBranch can pick branch 1 from it,
                     ' so these two calls stay in this order.
                     AddBrnsMenus()
                     ChooseBranch(main)
                 End Using
             End Sub)
        Return main
    End Function

    ''' <summary>
    ''' Called at the end of each test, still on the UI thread and inside the answerer, so any
    ''' message raised while closing gets an answer.
    ''' </summary>
    Private Shared Sub CloseChildren(main As MDIParent1)
        For Each f In main.MdiChildren
            ' Form30 is left open, and every other MDI child is closed.
            If Not TypeOf f Is Form30 Then f.Close()
        Next
    End Sub

    ''' <summary>The customers' parent account (a general account of the customers' types) under a root.</summary>
    Private Shared Sub AddCustomersParent()
        ' The root has an empty DCODE2 (no parent), DLEVEL 1 and DSECONDRY 1, which marks an
        ' account that can hold children.
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DACC_TYPE, DACC_TYPE2) VALUES ('1', 'Assets', 'Assets', '', 1, 1, '1', '1', '1')")
        ' '12' sits under '1' at level 2. Its type columns are what a child account inherits, as
        ' the customer-card assertions show ('1', '1').
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DACC_TYPE, DACC_TYPE2) VALUES ('12', 'Customers', 'Customers', '1', 2, 1, '1', '1', '1')")
    End Sub

    <Fact>
    Public Sub CostCentreTreeAddsRootAndIndividualCentre()
        Dim main = OpenBranch()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     ' The cost-centre screen is opened through its menu item, and the test then
                     ' takes the single Form26 among the MDI children.
                     main.MITCostCentertTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form26)().Single()
                     f.BtnRoot.PerformClick()
                     ' A new root gets the three-digit code "001".
                     Assert.Equal("001", f.Txtaccno.Text)
                     f.Txtaccar.Text = "Projects"
                     f.BtnSave.PerformClick()
                     Assert.Equal("001", f.TrV1.SelectedNode.Name)
                     f.BtnNew.PerformClick()
                     ' With "001" still selected after the save, a new child gets the parent's
                     ' code plus a two-digit serial: "001" + "01" = "00101".
                     Assert.Equal("00101", f.Txtaccno.Text)
                     f.Txtaccar.Text = "Site A"
                     ' This opening debit ends up in the child's DOLDACC1 (100), while the root's
                     ' stays 0, as the assertions at the end show.
                     f.TxtOpBDb.Text = "100"
                     f.BtnSave.PerformClick()
                     Assert.Equal("Site A", f.TrV1.SelectedNode.Text)
                     Assert.Equal("Projects", f.TrV1.SelectedNode.Parent.Text)
                     ' No message box appeared anywhere in the flow; each one would have been
                     ' recorded in Texts.
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        Dim rows = Sql("SELECT DCODE1, DCODE2, DLEVEL, DSECONDRY, DNAME, DOLDACC1 FROM costCOD ORDER BY DCODE1")
        Assert.Equal(2, rows.Rows.Count)
        ' Each value goes through CStr, so the bit column DSECONDRY reads "True" or "False". The
        ' root's DOLDACC1 of "0" shows the child's opening amount is not rolled up to a
        ' cost-centre parent.
        Assert.Equal({"001", "", "1", "True", "Projects", "0"}, rows.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal({"00101", "001", "2", "False", "Site A", "100"}, rows.Rows(1).ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Public Sub CostCentreWithChildrenIsNotDeletedButLeafIs()
        Dim main = OpenBranch()
        ' The tree is seeded straight into costCOD: a root and one leaf under it.
        Sql("INSERT INTO costCOD (DCODE1, DNAME, DCODE2, DLEVEL, DSECONDRY) VALUES ('001', 'Projects', '', 1, 1)")
        Sql("INSERT INTO costCOD (DCODE1, DNAME, DCODE2, DLEVEL, DSECONDRY) VALUES ('00101', 'Site A', '001', 2, 0)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     main.MITCostCentertTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form26)().Single()
                     ' The screen opens with the first root selected.
                     Assert.Equal("001", f.Txtaccno.Text)
                     ' Deleting a node that has children raises one message, and the row stays in
                     ' the table.
                     f.BtnDelete.PerformClick()
                     Assert.Single(answers.Texts)
                     ' Find with True searches every level, so the leaf is reached under its root.
                     f.TrV1.SelectedNode = f.TrV1.Nodes.Find("00101", True)(0)
                     f.BtnDelete.PerformClick()
                     ' Only one more message appears for the leaf, and the Yes answerer answers
                     ' it. Afterwards the selection falls back to the parent "001".
                     Assert.Equal(2, answers.Texts.Count)
                     Assert.Equal("001", f.TrV1.SelectedNode.Name)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Only the root survives.
        Assert.Equal({"001"}, Sql("SELECT DCODE1 FROM costCOD").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub CustomerCardAddsCustomerUnderParentAndCarriesOpeningBalance()
        Dim main = OpenBranch()
        AddCustomersParent()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CustCardTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form11)().Single()
                     ' Choosing the parent by name fills in its code, "12".
                     f.CmbParAccName.SelectedItem = "Customers"
                     Assert.Equal("12", f.TxtparaccNo.Text)
                     f.BtnNew.PerformClick()
                     ' The customer code is the parent code plus a two-digit serial: "12" + "01" =
                     ' "1201".
                     Assert.Equal("1201", f.Txtaccno.Text)
                     f.Txtaccar.Text = "Ali"
                     f.TxtMobile.Text = "0500000000"
                     f.TxtOpBDb.Text = "250"
                     f.BtnSave1.PerformClick()
                     ' After saving, the grid holds one row, the card keeps the new code and the
                     ' save button is disabled.
                     Assert.Equal(1, f.DGV1.Rows.Count)
                     Assert.Equal("1201", f.Txtaccno.Text)
                     Assert.False(f.BtnSave1.Enabled)
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        Dim c = Sql("SELECT DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DACC_TYPE, DNAME, DPAGER, DOLDACC1, DOLDACC FROM Cod1 WHERE DCODE1 = '1201'")
        ' The level is the parent's 2 + 1 = 3. The account types are copied from the parent. A
        ' debit opening of 250 is stored as 250 in DOLDACC1 and as the net -250 in DOLDACC.
        Assert.Equal({"12", "3", "False", "1", "1", "Ali", "0500000000", "250", "-250"}, c.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' The opening debit is carried to every ancestor: '12' and '1' each gain 250.
        Assert.Equal(250.0, CDbl(Sql("SELECT DOLDACC1 FROM Cod1 WHERE DCODE1 = '12'").Rows(0)(0)))
        Assert.Equal(250.0, CDbl(Sql("SELECT DOLDACC1 FROM Cod1 WHERE DCODE1 = '1'").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub IndividualAccountIsAddedUnderParentThenEdited()
        Dim main = OpenBranch()
        AddCustomersParent()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.AddIndAccTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form28)().Single()
                     ' In this screen New comes first and the parent is picked after it. Picking
                     ' the parent then produces code "1201" and level "3".
                     f.BtnNew.PerformClick()
                     f.CmbParAcc.SelectedItem = "Customers"
                     Assert.Equal("1201", f.Txtaccno.Text)
                     Assert.Equal("3", f.LEVLE.Text)
                     f.Txtaccar.Text = "Omar"
                     f.TxtOpBCr.Text = "40"
                     f.BtnSave.PerformClick()
                     Assert.Equal("1201", CStr(f.DGV1.Rows(0).Cells(0).Value))
                     ' Edit reloads the saved account: its number in CombNo and its name in the
                     ' text box.
                     f.BtnEdit.PerformClick()
                     Assert.Equal("1201", f.CombNo.Text)
                     Assert.Equal("Omar", f.Txtaccar.Text)
                     f.Txtaccar.Text = "Omar Ali"
                     ' The credit changes from 40 to 100. The parent's DOLDACC2 ends at 100, not
                     ' 140, so an edit replaces the earlier amount in the roll-up rather than
                     ' adding to it.
                     f.TxtOpBCr.Text = "100"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        Dim c = Sql("SELECT DCODE2, DLEVEL, DSECONDRY, DACC_TYPE0, DNAME, DOLDACC2 FROM Cod1 WHERE DCODE1 = '1201'")
        Assert.Equal({"12", "3", "False", "1", "Omar Ali", "100"}, c.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        Assert.Equal(100.0, CDbl(Sql("SELECT DOLDACC2 FROM Cod1 WHERE DCODE1 = '12'").Rows(0)(0)))
    End Sub

    ''' <summary>Cash and bank, two individual accounts under a root.</summary>
    Private Shared Sub AddAccounts()
        ' Accounts '11' and '12' are leaves (DSECONDRY 0) under root '1', so both can take
        ' postings. No type columns are set here.
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('1', 'Assets', 'Assets', '', 1, 1)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('11', 'Cash', 'Cash', '1', 2, 0)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('12', 'Bank', 'Bank', '1', 2, 0)")
    End Sub

    <Fact>
    Public Sub SimpleReceiptIsSavedThenEditedWithItsPostings()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.SRDocMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form12)().Single()
                     f.BtnNew.PerformClick()
                     ' The first receipt in an empty database gets number "1".
                     Assert.Equal("1", f.TXTNO.Text)
                     f.Combdbacc.SelectedItem = "Cash"
                     f.Combcracc.SelectedItem = "Bank"
                     ' Choosing the debit account by name fills in its code.
                     Assert.Equal("11", f.Txtdbaccno.Text)
                     f.txtamount.Text = "150"
                     f.BtnSave.PerformClick()
                     ' Edit reloads voucher 1 with its credit account code "12" before the amount
                     ' is changed.
                     f.BtnEdit.PerformClick()
                     Assert.Equal("1", f.CombNo.Text)
                     Assert.Equal("12", f.Txtcraccno.Text)
                     f.txtamount.Text = "200"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        Dim v = Sql("SELECT ONUMBER, FCODE, TCODE, AMOUNT FROM Vou1 WHERE OriFTYPE = '055'")
        ' There is still a single '055' row after the edit, so saving an edited voucher updates it
        ' rather than adding one. FCODE holds the debit account and TCODE the credit account.
        Assert.Equal(1, v.Rows.Count)
        Assert.Equal({"1", "11", "12", "200"}, v.Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
        ' The movements are carried to the parent accounts.
        Assert.Equal({"200", "200"}, Sql("SELECT DDACC, DCACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub

    <Fact>
    Public Sub SimplePaymentIsSavedThenDeletedWithItsPostings()
        Dim main = OpenBranch()
        AddAccounts()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     ' Payments are stored under type '066'. The Yes answerer confirms the delete
                     ' later on.
                     main.SPDMenu.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form13)().Single()
                     f.BtnNew.PerformClick()
                     f.Combdbacc.SelectedItem = "Bank"
                     f.Combcracc.SelectedItem = "Cash"
                     f.txtamount.Text = "80"
                     f.BtnSave.PerformClick()
                     ' Right after the save, the root already shows 80 on its credit side, because
                     ' Cash, the credited account, sits under '1'.
                     Assert.Equal(80.0, CDbl(Sql("SELECT DCACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0)(0)))
                     Assert.Equal({"12", "11", "80"}, Sql("SELECT FCODE, TCODE, AMOUNT FROM Vou1 WHERE OriFTYPE = '066'").Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
                     ' Review reloads the saved payment, and its debit account shows as "Bank".
                     f.BtnReview.PerformClick()
                     Assert.Equal("Bank", f.Combdbacc.Text)
                     f.BtnDelete.PerformClick()
                     ' Deleting asks exactly one question.
                     Assert.Single(answers.Texts)
                     Assert.Empty(ErrorWindows())
                     CloseChildren(main)
                 End Using
             End Sub)
        ' Deleting removes the voucher and reverses its postings, so the root's debit and credit
        ' movements return to 0.
        Assert.Equal(0, Sql("SELECT * FROM Vou1 WHERE OriFTYPE = '066'").Rows.Count)
        Assert.Equal({"0", "0"}, Sql("SELECT DDACC, DCACC FROM Cod1 WHERE DCODE1 = '1'").Rows(0).ItemArray.Select(Function(x) CStr(x)).ToArray())
    End Sub

    <Fact>
    Public Sub CustomerCardRefusesCustomerWithoutName()
        Dim main = OpenBranch()
        AddCustomersParent()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.CustCardTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form11)().Single()
                     f.CmbParAccName.SelectedItem = "Customers"
                     ' Saving right after New, with no name typed, must be refused.
                     f.BtnNew.PerformClick()
                     f.BtnSave1.PerformClick()
                     ' A single message appears, in the Arabic text when LANG is 0 and in English
                     ' otherwise. The save button stays enabled so the user can correct the entry.
                     Assert.Equal({If(LANG = 0, "راجع الرقم والبيانات المطلوبة", "Check the number and the required data")}, answers.Texts)
                     Assert.True(f.BtnSave1.Enabled)
                     CloseChildren(main)
                 End Using
             End Sub)
        ' No account was written under '12'.
        Assert.Equal(0, Sql("SELECT * FROM Cod1 WHERE DCODE2 = '12'").Rows.Count)
    End Sub

    <Fact>
    Public Sub ItemCardEntersOpeningQuantitiesForTwoWarehouses()
        Dim main = OpenBranch()
        OnUi(Sub()
                 ' Two warehouses, codes 1 and 2, are created before the item card opens, so its
                 ' opening-stock grid lists one row for each.
                 MakeLocations(main, 4, {"1", "Main store"}, {"2", "Store 2"})
                 ' LANG is set to 1 only after the warehouses exist, and before a location is
                 ' chosen and the item card opens.
                 LANG = 1
                 ChooseLocation(main, 4, "Main store")
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     main.ItmCardTSM.PerformClick()
                     Dim f = main.MdiChildren.OfType(Of Form93)().Single()
                     f.BtnNew.PerformClick()
                     f.TxtCode.Text = "400"
                     f.TxtDesc1.Text = "Gasket"
                     f.TxtDesc2.Text = "Gasket"
                     ' Index 0 picks the first item type and the first cost method.
                     f.CmbType.SelectedIndex = 0
                     f.CmbCostWay.SelectedIndex = 0
                     f.CmbU1Name.Text = "PC"
                     f.TxtU1Price.Text = "5"
                     f.TxtU1LPrice.Text = "4"
                     ' The opening-stock tab: one row per warehouse, its quantity and unit price.
                     Assert.Equal({"Main store", "Store 2"}, f.DGV1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(2).Value)).ToArray())
                     ' Column 3 holds the quantity and column 4 the unit price. Only the second
                     ' warehouse gets a price.
                     f.DGV1.Rows(0).Cells(3).Value = "10"
                     f.DGV1.Rows(1).Cells(3).Value = "4"
                     f.DGV1.Rows(1).Cells(4).Value = "6"
                     f.BtnSave.PerformClick()
                     Assert.Empty(ErrorWindows())
                     f.BtnReview.PerformClick()
                     ' FindStringExact returns the index of "400", which selects the saved item
                     ' and reloads its grid.
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("400")
                     ' The quantity for the second warehouse comes back as 4 after reloading.
                     Assert.Equal(4, INV_NUM(f.DGV1.Rows(1).Cells(3).Value))
                     CloseChildren(main)
                 End Using
             End Sub)
        Dim whs = Sql("Select OpenQnt41, Blnc41, OpenQnt42, Blnc42 From Whs1 Where ItmNo = '400'").Rows(0)
        ' The columns ending in 41 and 42 hold the first and second warehouse, as the values 10
        ' and 4 show. With no movements yet, each balance equals its opening quantity.
        Assert.Equal({10.0, 10.0, 4.0, 4.0}, whs.ItemArray.Select(Function(x) CDbl(x)).ToArray())
        ' The price of 6 typed for the second warehouse is stored on the item row as Sal0Price42.
        Assert.Equal(6.0, CDbl(Sql("Select Sal0Price42 From Itms1 Where ItmNo = '400'").Rows(0)(0)))
    End Sub

End Class
