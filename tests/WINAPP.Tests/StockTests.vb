Imports System.Reflection
Imports WINAPP

''' <summary>
''' Purchases and stock, driven from the main window's menus as a user does: purchase invoices,
''' returns, orders and receipts, transfers between stores, stocktake, the stock reports and the
''' stock balance recompute.
''' </summary>
Public Class StockTests

    ''' <summary>
    ''' A new database with what the setup screens store for one warehouse (Wshow row 4/1/2 and its
    ''' Whs1 columns, as form68 adds them), one item (Itms1 and its Whs1 row), a vendor and a
    ''' purchases account with their parents (Cod1), and the grid layouts and messages (design
    ''' tables, task 102 and 900). Then the user is logged in and has chosen warehouse 2 of branch
    ''' 1, as Form23 sets the globals.
    ''' </summary>
    Private Sub NewWarehouse()
        NewDatabase()
        Sql("Insert Into Wshow (FTYPE, BRAN, CODE, NAME) Values ('4', '1', '2', 'Store 2')")
        Sql("Insert Into Wshow (FTYPE, BRAN, CODE, NAME) Values ('4', '1', '3', 'Store 3')")
        For Each w In {"2", "3"}
            For Each c In {"OpenQnt", "InQnt", "OutQnt", "Blnc"}
                Sql("Alter Table Whs1 Add " & c & "4" & w & " REAL DEFAULT 0")
            Next
            Sql("Alter Table Whs1 Add RackNo4" & w & " NVARCHAR(255) DEFAULT ''")
        Next
        Sql("Insert Into Itms1 (ItmNo, ItmName1, ItmName2, ItmUnit1, ItmUnitF1, ItmSPrice1, ItmType, ChkPVat, ChkRVat, ItmCost) Values ('100', 'Bolt', 'Bolt', 'PC', '1', 5, 0, 0, 0, 0)")
        Sql("Insert Into Whs1 (ItmNo, ItmName1, ItmName2) Values ('100', 'Bolt', 'Bolt')")
        Account("2", "", "Liabilities", "0", "0", "0")
        Account("21", "2", "Vendors", "1", "0", "1")
        Account("2101", "21", "Vendor A", "1", "1", "1")
        Account("4", "", "Expenses", "4", "0", "0")
        Account("41", "4", "Purchases", "4", "1", "0")
        For Each t In {"DesPurCash", "DesPurCredit", "DesPurReCa", "DesPurReCr", "DesPo", "DsItm", "IAIDES", "IAIDES01"}
            For i = 0 To 39
                Sql("Insert Into " & t & " (TASK, FIELD, DISINDEX, TABINDEX, WIDTH, SDIS, READONLY, BAKCOLOR, MAXLEN) Values ('102', ?, ?, ?, 60, 1, 0, NULL, 0)", CStr(i), i, i)
            Next
            For i = 0 To 39
                Sql("Insert Into " & t & " (TASK, INDXNO, PIC, OBJNOTES) Values ('900', ?, ?, ?)", i, "msg" & i, "msg" & i)
            Next
        Next
        SYS_ENTER_OK = 1
        USERNO = 1
        USERNAME = "admin"
        LANG = 1
        Brn_NO = "1"
        LOC_TYPE = "4"
        WrHouse_NO = "2"
        WrHouse_name = "Store 2"
        ShRoom_NO = ""
    End Sub

    Private Sub Account(no As String, parent As String, name As String, type0 As String, type As String, type2 As String)
        Sql("Insert Into Cod1 (DCODE1, DCODE2, DNAME, DNAME2, DACC_TYPE0, DACC_TYPE, DACC_TYPE2, DSECONDRY) Values (?, ?, ?, ?, ?, ?, ?, 0)", no, parent, name, name, type0, type, type2)
    End Sub

    ''' <summary>Raises a control's key events (down, up) as a key press does.</summary>
    Private Sub Press(c As Control, k As Keys)
        Dim a As New KeyEventArgs(k)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {a})
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>
    ''' Types a value into a cell of an invoice grid: double-click opens the cell editor (C1), the
    ''' text is typed and the Down key writes it back (and looks up the item on column 1).
    ''' </summary>
    Private Sub TypeCell(f As Form, row As Integer, col As Integer, text As String)
        Dim g = CType(f.Controls.Find("DGV1", True)(0), DataGridView)
        Dim c1 = CType(f.Controls.Find("C1", True)(0), TextBox)
        g.CurrentCell = g.Rows(row).Cells(col)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New DataGridViewCellEventArgs(col, row)})
        Assert.True(c1.Visible, "cell editor opens on " & col)
        c1.Text = text
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c1, {New KeyEventArgs(Keys.Down)})
    End Sub

    Private Function Child(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Function Whs(col As String) As Double
        Return CDbl(Sql("Select " & col & " From Whs1 Where ItmNo = '100'").Rows(0)(0))
    End Function

    <Fact>
    Public Sub PurchaseInvoiceSavesStockAndPostingReviewsAndDeletes()
        NewWarehouse()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     Dim main = WINAPP.My.MyProject.Forms.MDIParent1
                     main.Show()
                     main.PurCashTSM.PerformClick()
                     Dim f = Child(Of Form74)()
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     f.CmbVendorName.SelectedIndex = f.CmbVendorName.FindStringExact("Vendor A")
                     f.CmbPurAcc.SelectedIndex = f.CmbPurAcc.FindStringExact("Purchases")
                     Assert.Equal("2101", f.TxtVendorNo.Text)
                     Assert.Equal("41", f.LblPurAccNo.Text)
                     TypeCell(f, 0, 1, "100")
                     Assert.Equal("Bolt", f.DGV1.Rows(0).Cells(2).Value)
                     TypeCell(f, 0, 6, "4")
                     TypeCell(f, 0, 7, "2.5")
                     Assert.Equal(10, INV_NUM(f.TxtAmntTot.Text))
                     f.BtnSave.PerformClick()
                     Assert.Empty(ErrorWindows())
                     Assert.Empty(answers.Texts)

                     Dim inv = Sql("Select ItmNo, QUAN, PRICE, CODE2, FCODE, TCODE From PurInv1 Where OriFTYPE = '011' And ONUMBER = 1")
                     Assert.Equal(1, inv.Rows.Count)
                     Assert.Equal(4.0, CDbl(inv.Rows(0)("QUAN")))
                     Assert.Equal("42", inv.Rows(0)("CODE2"))
                     Assert.Equal(4.0, Whs("InQnt42"))
                     Assert.Equal(4.0, Whs("Blnc42"))
                     Dim vou = Sql("Select FCODE, TCODE, AMOUNT From Vou1 Where OriFTYPE = '011' And ONUMBER = 1")
                     Assert.Equal(1, vou.Rows.Count)
                     Assert.Equal("41", vou.Rows(0)("FCODE"))
                     Assert.Equal("2101", vou.Rows(0)("TCODE"))
                     Assert.Equal(10.0, CDbl(vou.Rows(0)("AMOUNT")))
                     Assert.Equal(10.0, CDbl(Sql("Select DCACC From Cod1 Where DCODE1 = '21'").Rows(0)(0)))

                     ' Review: the saved invoice comes back by its number.
                     f.BtnReview.PerformClick()
                     f.CombNo.SelectedIndex = f.CombNo.FindStringExact("1")
                     Assert.Equal("2101", f.TxtVendorNo.Text)
                     Assert.Equal("100", f.DGV1.Rows(0).Cells(1).Value)
                     Assert.Equal(4, INV_NUM(f.DGV1.Rows(0).Cells(6).Value))
                     Assert.Equal(10, INV_NUM(f.TxtAmntTot.Text))

                     ' Delete: the rows go and the stock and postings are taken back.
                     f.BtnDelete.PerformClick()
                     Assert.Empty(ErrorWindows())
                     f.Close()
                 End Using
             End Sub)
        Assert.Equal(0, Sql("Select * From PurInv1").Rows.Count)
        Assert.Equal(0, Sql("Select * From Vou1").Rows.Count)
        Assert.Equal(0.0, Whs("InQnt42"))
        Assert.Equal(0.0, Whs("Blnc42"))
        Assert.Equal(0.0, CDbl(Sql("Select DCACC From Cod1 Where DCODE1 = '21'").Rows(0)(0)))
    End Sub

End Class
