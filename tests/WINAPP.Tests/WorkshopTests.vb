Imports WINAPP

''' <summary>
''' The car workshop, driven from the main window's menus at the workshop of branch 1 (the seeded
''' Wshow row DNUM 2): car cards, receptions, maintenance orders, periodic maintenance, the
''' maintenance procedures and cars reports, and the workshop's drop-down lists.
''' </summary>
Public Class WorkshopTests

    ''' <summary>
    ''' A new database and the shipped admin logged in, as a user sets up and reaches a warehouse
    ''' (kind 4) or workshop (5) of branch 1: branch 1 chosen (branches menu, Form23), then the
    ''' control session (File, Control), where location 1 of the kind is made in the location
    ''' setup (form68) and the admin given every right in it on the rights screen (Form22); then,
    ''' the program started again, the location chosen from its menu and Form23. Returns the main window.
    ''' </summary>
    Friend Shared Function AtWorkshop(Optional kind As Integer = 5) As MDIParent1
        ' NewDatabase first runs CloseLeftWindows, which sets the MDIParent1 default instance to
        ' Nothing. The LogIn call below therefore gets a new main window with its designer menus,
        ' on a new temporary folder with freshly built databases.
        NewDatabase()
        ' LogIn shows the main window and logs in as the default "admin" through Form31. Branch,
        ' setup and location calls all need this logged-in window.
        Dim m = LogIn()
        ' Every form call runs inside OnUi on the single UI thread. Whatever a step throws is
        ' rethrown here on the test thread, so the test fails at that step.
        OnUi(Sub()
                 ' ChooseBranch must come first: it asserts that Brn_NO is "1". MakeLocations then
                 ' looks for the new location under the rights tree's "01" node.
                 ChooseBranch(m)
                 ' The one String() passed is the number and name of a single location.
                 ' ChooseLocation later finds its menu item by the same name, "Location 1".
                 MakeLocations(m, kind, {"1", "Location 1"})
                 ' The rights' re-read turned the location menus off (leaves with no rights row); they are built anew at the start.
                 WINAPP.My.MyProject.Forms.MDIParent1 = Nothing
             End Sub)
        ' LogIn reads the default instance again, and that instance was just cleared, so this is a
        ' new main window. m must be reassigned, because the old reference still points at the
        ' window whose location menus were turned off.
        m = LogIn()
        ' ChooseLocation clicks the item named "Location 1" under the first drop-down of StocksTSM
        ' (kind 4) or MaintTSM (kind 5). It then presses Form23's Button2 and checks LOC_TYPE.
        OnUi(Sub() ChooseLocation(m, kind, "Location 1"))
        ' ErrorWindows lists the FRMERR windows that are open. An empty list means no step of the
        ' setup opened one.
        Assert.Empty(ErrorWindows())
        ' With the default kind 5, the expected values are {"5", "1", "1"}: the location type,
        ' branch 1, and ShRoom_NO. With kind 4, WrHouse_NO is compared instead of ShRoom_NO.
        Assert.Equal({CStr(kind), "1", "1"}, {CStr(LOC_TYPE), Brn_NO, If(kind = 4, WrHouse_NO, ShRoom_NO)})
        Return m
    End Function

    ''' <summary>
    ''' Open searches this window's MdiChildren for the new child. The window read here must be the
    ''' same default instance whose menu items the tests click, and it is shown if hidden so that it
    ''' can hold child windows.
    ''' </summary>
    Private Shared Function Main() As MDIParent1
        Dim m = WINAPP.My.MyProject.Forms.MDIParent1
        If Not m.Visible Then m.Show()
        Return m
    End Function

    ''' <summary>Clicks the menu item and returns the child window of type T it opened.</summary>
    Private Shared Function Open(Of T As Form)(item As ToolStripMenuItem) As T
        Dim m = Main()
        item.PerformClick()
        ' DoEvents lets the child window's loading and queued messages run before MdiChildren is
        ' read.
        Application.DoEvents()
        ' LastOrDefault takes the newest child of type T. A second Open of the same type, as in
        ' the order test that reopens Form54, therefore finds the new window.
        Dim f = m.MdiChildren.OfType(Of T)().LastOrDefault()
        ' When the window is missing, the failure text also carries each error window's first two
        ' grid values. A load error then shows in the test output.
        Assert.True(f IsNot Nothing, GetType(T).Name & " did not open: " & String.Join(" | ", ErrorWindows()))
        Return f
    End Function

    ''' <summary>
    ''' NewCar fills a new card with the fixed model "Corolla". The chassis typed into TxtShasiNo is
    ''' what the tests later read back as DefCars1.CarVehicleNo, and the plate goes into TxtLwhano.
    ''' </summary>
    Private Shared Sub NewCar(f As Form89, plate As String, chassis As String)
        f.BtnNew.PerformClick()
        f.CmbCarModel.Text = "Corolla"
        f.TxtShasiNo.Text = chassis
        f.TxtLwhano.Text = plate
        f.CmbOwnerType.SelectedIndex = 0
        f.BtnSave.PerformClick()
    End Sub

    <Fact>
    Public Sub CarCardIsSavedAndAPlateInUseIsRefused()
        ' The default kind 5 puts the session at the workshop. The returned window is not kept,
        ' because Main() returns the same default instance.
        AtWorkshop()
        OnUi(Sub()
                 ' The answerer clicks OK on every message box and records its text. An empty
                 ' Texts list after the first save means that save raised no message.
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form89)(Main().CarsTSM)
                     NewCar(f, "ABC 123", "CH-1")
                     Assert.Empty(answers.Texts)
                     ' The second card reuses the plate but has a new chassis. Assert.Single
                     ' requires the refusal containing "Plate used" to be the only message, so any
                     ' other message also fails the test.
                     NewCar(f, "ABC 123", "CH-2")
                     Assert.Contains("Plate used", Assert.Single(answers.Texts))
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' The table read straight from WINAPP.db has one row, so the refused card was never
        ' written. That row's DocNo is 1 and its CarVehicleNo holds the first card's chassis
        ' "CH-1".
        Dim rows = Sql("SELECT DocNo, CarModel, CarVehicleNo, OwnerName FROM DefCars1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(1L, rows.Rows(0)("DocNo"))
        Assert.Equal("CH-1", rows.Rows(0)("CarVehicleNo"))
    End Sub

    <Fact>
    Public Sub CarCardIsReviewedAndDeleted()
        AtWorkshop()
        OnUi(Sub()
                 ' Every message is answered Yes, so the delete confirmation is accepted. The two
                 ' saves before it are expected to show nothing.
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     Dim f = Open(Of Form89)(Main().CarsTSM)
                     NewCar(f, "ABC 123", "CH-1")
                     NewCar(f, "XYZ 9", "CH-2")
                     ' Review switches the window to browsing saved cards. Index 1 is the second
                     ' card, and selecting it loads that card's plate and chassis into the text
                     ' boxes.
                     f.BtnReview.PerformClick()
                     f.CmbDocNo.SelectedIndex = 1
                     Assert.Equal("XYZ 9", f.TxtLwhano.Text)
                     Assert.Equal("CH-2", f.TxtShasiNo.Text)
                     f.BtnDelete.PerformClick()
                     ' The confirmation is the only message of the whole run, so neither save
                     ' showed one.
                     Assert.Contains("Delete this car card", Assert.Single(answers.Texts))
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' After the delete, only the first card's plate remains in DefCars1.
        Dim rows = Sql("SELECT CarLwhano FROM DefCars1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("ABC 123", rows.Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CarReceptionIsSavedForTheWorkshop()
        AtWorkshop()
        ' This row is inserted before the reception window opens, so the fuel type list has an
        ' entry when CmbFuelType.SelectedIndex is set to 0.
        Sql("INSERT INTO DefCard1 (FTYPE, PIC, NAME) VALUES ('921', '51', 'Diesel')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form52)(Main().CarReceptTSM)
                     f.BtnNew.PerformClick()
                     ' On an empty RecCar1, New numbers the first reception "1".
                     Assert.Equal("1", f.TXTNO.Text)
                     f.TxtserNo.Text = "1"
                     f.TxtLwhaNo.Text = "ABC 123"
                     f.TxtShasiNo.Text = "CH-1"
                     f.TxtCustAccName.Text = "Ali"
                     f.TxtCarProblem.Text = "Brakes"
                     f.CmbFuelType.SelectedIndex = 0
                     f.CmbMaintKind.SelectedIndex = 0
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     ' A second New must reset both lists to -1 (no selection). Otherwise a new
                     ' reception would keep the last one's fuel type and maintenance kind.
                     f.BtnNew.PerformClick()
                     Assert.Equal({-1, -1}, {f.CmbFuelType.SelectedIndex, f.CmbMaintKind.SelectedIndex})
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' MntOrdRelat "0" marks a reception that no maintenance order has taken yet. The next test
        ' shows it becoming "1" once an order imports it.
        Dim rows = Sql("SELECT DocNo, CODE2, CarLwhano, CustName, CarProblem, MntOrdRelat FROM RecCar1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("51", rows.Rows(0)("CODE2"))
        Assert.Equal("ABC 123", rows.Rows(0)("CarLwhano"))
        Assert.Equal("Brakes", rows.Rows(0)("CarProblem"))
        Assert.Equal("0", rows.Rows(0)("MntOrdRelat"))
    End Sub

    <Fact>
    Public Sub MaintenanceOrderImportsAReceptionAndTakesIt()
        AtWorkshop()
        ' Reception 4 is seeded with MntOrdRelat '0', which makes it importable. The order's own
        ' number is still "1", because order and reception numbers are kept apart.
        Sql("INSERT INTO RecCar1 (DocNo, CODE2, DocDate, CarDocNo, CarLwhano, CustId, CustName, CustMobile, FuelName, MaintName, MntOrdRelat) VALUES ('4', '51', '2024-01-02', '7', 'ABC 123', '1101', 'Ali', '0500', 'Diesel', 'Normal', '0')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     ' The import takes three steps: check the box, select reception "4" by its
                     ' exact text, then press BtnRecImp. The import copies the plate and customer
                     ' into the order's header.
                     f.ChkImpRecCar.Checked = True
                     f.CmbRecImp.SelectedIndex = f.CmbRecImp.FindStringExact("4")
                     f.BtnRecImp.PerformClick()
                     Assert.Equal("ABC 123", f.TxtLwhaNo.Text)
                     Assert.Equal("Ali", f.TxtCustAccName.Text)
                     ' The reading is typed as text, and MntOrd1.KmRead gives it back as the
                     ' integer 12000.
                     f.TxtKmRead.Text = "12000"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     f.Close()
                     ' A freshly opened order window lists no receptions. Saving the order marked
                     ' the only reception as taken.
                     Dim again = Open(Of Form54)(Main().MaintOrderTSM)
                     Assert.Equal(0, again.CmbRecImp.Items.Count)
                     again.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Dim ord = Sql("SELECT DocNo, CODE2, CarLwhano, CustName, KmRead, RecDocNo FROM MntOrd1")
        Assert.Equal(1, ord.Rows.Count)
        Assert.Equal("ABC 123", ord.Rows(0)("CarLwhano"))
        Assert.Equal("Ali", ord.Rows(0)("CustName"))
        Assert.Equal(12000L, ord.Rows(0)("KmRead"))
        ' The link goes both ways: the order's RecDocNo keeps reception "4", and the reception's
        ' MntOrdNo keeps order "1".
        Assert.Equal("4", ord.Rows(0)("RecDocNo"))
        Dim rec = Sql("SELECT MntOrdRelat, MntOrdNo FROM RecCar1")
        Assert.Equal("1", rec.Rows(0)("MntOrdRelat"))
        Assert.Equal("1", rec.Rows(0)("MntOrdNo"))
    End Sub

    <Fact>
    Public Sub PeriodicMaintenanceCardIsSavedWithItsLinesAndReviewed()
        AtWorkshop()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form48)(Main().PerListMainTSM)
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     ' The typed serial "7" is the only car reference given besides the plate.
                     f.TxtserNo.Text = "7"
                     f.TxtLwhaNo.Text = "ABC 123"
                     f.TxtKmRead.Text = "15000"
                     f.TxtItmNo.Text = "S1"
                     f.TxtItmName.Text = "Oil change"
                     f.TxtMaintDayes.Text = "90"
                     f.TxtMaintKM.Text = "5000"
                     ' The UI thread's culture is en-GB, so "01/03/2024" is day, month, year.
                     ' StartDate is read back as 1 March 2024.
                     f.MskStartDate.Text = "01/03/2024"
                     ' The inline array is indexed by column number, and only columns 1, 2, 5, 6,
                     ' 7 and 9 are written. For example, column 1 gets "P1", read back as ItmNo,
                     ' and column 9 gets "30", read back as Amount 30.0. The empty entries at the
                     ' other indexes are never read.
                     For Each c In {1, 2, 5, 6, 7, 9}
                         f.DGV1.Rows(0).Cells(c).Value = {"", "P1", "Oil filter", "", "", "Piece", "2", "15", "", "30"}(c)
                     Next
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     ' Review with CombNo index 0 reloads the only saved card into the header and
                     ' grid. The item name and the first grid cell prove the reload.
                     f.BtnReview.PerformClick()
                     f.CombNo.SelectedIndex = 0
                     Assert.Equal("ABC 123", f.TxtLwhaNo.Text)
                     Assert.Equal("Oil change", f.TxtItmName.Text)
                     Assert.Equal("P1", f.DGV1.Rows(0).Cells(1).Value)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' Header columns such as KmRead and StartDate sit in the same row as line columns such as
        ' LineNo and ItmNo. One grid line therefore gives exactly one PerMaint1 row.
        Dim rows = Sql("SELECT DocNo, CODE2, CarLwhano, KmRead, ServItmName, MaintDays, MaintKm, StartDate, LineNo, ItmNo, Quan, Amount FROM PerMaint1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("51", rows.Rows(0)("CODE2"))
        Assert.Equal(15000L, rows.Rows(0)("KmRead"))
        Assert.Equal(90L, rows.Rows(0)("MaintDays"))
        Assert.Equal(New Date(2024, 3, 1), CDate(rows.Rows(0)("StartDate")))
        Assert.Equal("P1", rows.Rows(0)("ItmNo"))
        Assert.Equal(30.0, rows.Rows(0)("Amount"))
    End Sub

    <Fact>
    Public Sub MaintenanceProcedureIsRecordedForAnOrder()
        AtWorkshop()
        ' The seeded order starts at LastEvntIndx 0. Its DocNo "3" and KmRead 12000 are the values
        ' the recorded event must copy.
        Sql("INSERT INTO MntOrd1 (DocNo, CODE2, DocDate, CarDocNo, CarLwhano, CarVehicleNo, CustName, KmRead, MaintName, LastEvntIndx) VALUES ('3', '51', '2024-02-01', '7', 'ABC 123', 'CH-1', 'Ali', 12000, 'عادية', 0)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form49)(Main().NorMainRepTSM)
                     ' Btn03Excute fills DGV3. The count skips the grid's new-row placeholder, so
                     ' the seeded order must be the only real row.
                     f.Btn03Excute.PerformClick()
                     Assert.Equal(1, f.DGV3.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                     ' The current cell selects the order, and the event button acts on that
                     ' order.
                     f.DGV3.CurrentCell = f.DGV3.Rows(0).Cells(0)
                     f.Btn03EventExec.PerformClick()
                     Assert.True(f.GRB33.Visible)
                     ' The preselected event index 1 is one above the order's LastEvntIndx of 0.
                     ' Saving the event moves LastEvntIndx to 1.
                     Assert.Equal(1, f.Cmb03Event.SelectedIndex)
                     f.Btn03SaveEvent.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.False(f.GRB33.Visible)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' The event row copies the order's DocNo "3" and takes its KmRead 12000 as EventKmRead.
        Dim ev = Sql("SELECT DocNo, CarLwhano, EventNameEn, EventKmRead, ServiceType FROM MaintEvents1")
        Assert.Equal(1, ev.Rows.Count)
        Assert.Equal("3", ev.Rows(0)("DocNo"))
        Assert.Equal("Receipt process", ev.Rows(0)("EventNameEn"))
        Assert.Equal(12000L, ev.Rows(0)("EventKmRead"))
        Assert.Equal(1L, Sql("SELECT LastEvntIndx FROM MntOrd1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CarsReportListsTheCarsOfTheChosenModel()
        AtWorkshop()
        ' Two cars with different models are written directly, so the filter has one car to keep
        ' and one to drop.
        Sql("INSERT INTO DefCars1 (DocNo, FDate, CarModel, CarLwhano, CarVehicleNo, OwnerName) VALUES (1, '2024-01-02', 'Corolla', 'ABC 123', 'CH-1', 'Ali')")
        Sql("INSERT INTO DefCars1 (DocNo, FDate, CarModel, CarLwhano, CarVehicleNo, OwnerName) VALUES (2, '2024-01-03', 'Camry', 'XYZ 9', 'CH-2', 'Omar')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     ' The report is read from the grid of Form8's default instance, held here
                     ' before Btn01Exe runs. If that window is already showing, it is closed
                     ' first.
                     Dim report = WINAPP.My.MyProject.Forms.Form8
                     If report.Visible Then report.Close()
                     Dim f = Open(Of Form92)(Main().CarsDefDaraTSM)
                     ' Checking ChkCarModel makes the typed model "Camry" a filter. Without it,
                     ' both cars would be listed.
                     f.ChkCarModel.Checked = True
                     f.CmbCarModel.Text = "Camry"
                     f.Btn01Exe.PerformClick()
                     Assert.Empty(answers.Texts)
                     ' The grid's new row and rows with an empty first cell are skipped. Column 2
                     ' gives the plates, and only "XYZ 9" should remain.
                     Dim plates = report.DGV1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow AndAlso r.Cells(0).Value IsNot Nothing).Select(Function(r) CStr(r.Cells(2).Value)).ToList()
                     Assert.Equal({"XYZ 9"}, plates)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
    End Sub

    <Fact>
    Public Sub WorkshopListKeepsItsTechniciansForTheWorkshop()
        AtWorkshop()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form19)(Main().MnuListsTSM)
                     ' List index 1 is the list whose rows are kept for the workshop. The two
                     ' added names are saved to that list with one "Saved" message.
                     f.CmbList.SelectedIndex = 1
                     f.DGV1.Rows.Add("Hassan")
                     f.DGV1.Rows.Add("Karim")
                     f.BtnSave.PerformClick()
                     Assert.Contains("Saved", Assert.Single(answers.Texts))
                     ' Switching to index 0 shows an empty grid, and switching back reloads both
                     ' names in order. This shows that the grid is filled per list from saved
                     ' rows.
                     f.CmbList.SelectedIndex = 0
                     Assert.Equal(0, f.DGV1.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                     f.CmbList.SelectedIndex = 1
                     Assert.Equal("Karim", f.DGV1.Rows(1).Cells(0).Value)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' DefSer orders the rows as they were saved, so the names come back as Hassan, then Karim.
        Dim rows = Sql("SELECT Name FROM DefCard1 WHERE FType = '920' AND Pic = '51' ORDER BY DefSer")
        Assert.Equal({"Hassan", "Karim"}, rows.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub MaintenanceOrderKeepsItsLinesAndShowsThemOnReview()
        AtWorkshop()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     f.BtnNew.PerformClick()
                     f.TxtLwhaNo.Text = "ABC 123"
                     ' Each object array holds the grid row index first, then the values for
                     ' columns {1, 2, 4, 5, 6}. The lookup array's first entry is never used,
                     ' because c starts at 1. For example, with c = 3 the quantity 2 goes into
                     ' column 4 of row 0.
                     For Each l In {New Object() {0, "S1", "Oil change", 2, 15, 30}, New Object() {1, "S2", "Brakes", 1, 45, 45}}
                         For c = 1 To 5
                             f.DGV1.Rows(l(0)).Cells({0, 1, 2, 4, 5, 6}(c)).Value = l(c)
                         Next
                     Next
                     f.BtnSave.PerformClick()
                     ' Review with CombNo index 0 reloads the saved order. The grid then shows
                     ' quantity and prices with two decimals, such as "1.00" and "45.00".
                     f.BtnReview.PerformClick()
                     f.CombNo.SelectedIndex = 0
                     Assert.Empty(answers.Texts)
                     Assert.Equal("ABC 123", f.TxtLwhaNo.Text)
                     Assert.Equal({"S2", "Brakes", "1.00", "45.00", "45.00"}, {1, 2, 4, 5, 6}.Select(Function(c) CStr(f.DGV1.Rows(1).Cells(c).Value)).ToArray())
                     ' The label adds the two line amounts: 30 + 45 = 75.
                     Assert.Equal("75", f.LblAmWithoutDisc.Text)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' Each grid line is its own MntOrd1 row, ordered by LineNo. The order total of 75 is also
        ' stored on the second line's row.
        Dim rows = Sql("SELECT LineNo, ItmNo, Quan, Amount, TotalAmount FROM MntOrd1 ORDER BY LineNo")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal("S1", rows.Rows(0)("ItmNo"))
        Assert.Equal(45.0, rows.Rows(1)("Amount"))
        Assert.Equal(75.0, rows.Rows(1)("TotalAmount"))
    End Sub

    ''' <summary>Types a value into a cell of the order's grid through its cell editor (C1): double-click, the text, then Down.</summary>
    Private Shared Sub TypeCell(f As Form54, row As Integer, col As Integer, text As String)
        ' The current cell is set first so that the double-click and key-up handlers act on this
        ' cell. The protected OnCellDoubleClick and OnKeyUp are invoked by reflection. The
        ' double-click places the C1 editor, and the Down key-up commits C1's text into the cell.
        f.DGV1.CurrentCell = f.DGV1.Rows(row).Cells(col)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.DGV1, {New DataGridViewCellEventArgs(col, row)})
        f.C1.Text = text
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.C1, {New KeyEventArgs(Keys.Down)})
    End Sub

    <Fact>
    Public Sub MaintenanceOrderLineTypedByItemNumberTakesTheItemsNameAndPrice()
        AtWorkshop()
        ' The two items give the lookup its names and sale prices. P1 also has PDisc 3, which the
        ' expected amounts do not include.
        Sql("INSERT INTO Itms1 (ItmNo, ItmName1, ItmName2, ItmName3, ItmUnit1, ItmSPrice1, PDisc) VALUES ('P1', 'Oil filter', 'Filter', 'Spare', 'Piece', 15, 3)")
        Sql("INSERT INTO Itms1 (ItmNo, ItmName1, ItmName2, ItmName3, ItmUnit1, ItmSPrice1, PDisc) VALUES ('P2', 'Brake pad', 'Pad', 'Spare', 'Piece', 40, 0)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     f.BtnNew.PerformClick()
                     f.TxtLwhaNo.Text = "ABC 123"
                     ' Row 0 gets item P1, quantity 2 and a technician. Row 1 gets only item P2
                     ' and a technician, so its quantity comes from the lookup.
                     TypeCell(f, 0, 1, "P1")
                     TypeCell(f, 0, 4, "2")
                     TypeCell(f, 0, 7, "Hassan")
                     TypeCell(f, 1, 1, "P2")
                     TypeCell(f, 1, 7, "Karim")
                     ' For P1, the names come from ItmName1 and ItmName2 and the price from
                     ' ItmSPrice1. The amount is 2 × 15 = 30.00, and Hassan sits in column 7.
                     Assert.Equal({"Oil filter", "Filter", "2.00", "15.00", "30.00", "Hassan"}, {2, 3, 4, 5, 6, 7}.Select(Function(c) CStr(f.DGV1.Rows(0).Cells(c).Value)).ToArray())
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' Row 1 defaults to quantity 1, so its amount is 40, and the order total is 30 + 40 = 70.
        ' TechNotes stays empty on both rows.
        Dim rows = Sql("SELECT ItmNo, ItmName1, Quan, Price, Amount, LineTechName, TechNotes, TotalAmount FROM MntOrd1 ORDER BY LineNo")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal({"P1", "Oil filter", "2", "15", "30", "Hassan", ""}, Enumerable.Range(0, 7).Select(Function(c) CStr(rows.Rows(0)(c))).ToArray())
        Assert.Equal({"P2", "Brake pad", "1", "40", "40", "Karim", ""}, Enumerable.Range(0, 7).Select(Function(c) CStr(rows.Rows(1)(c))).ToArray())
        Assert.Equal(70.0, rows.Rows(1)("TotalAmount"))
    End Sub

    ''' <summary>Answers the file window that opens while in use: the file's path typed in its name box, then Open.</summary>
    Private Class FilePicker
        Implements IDisposable
        ''' <summary>
        ''' Every 200 ms the ticker checks the open forms. A Windows Forms timer ticks on the thread
        ''' that created it, which here is the UI thread.
        ''' </summary>
        Private WithEvents Ticker As New System.Windows.Forms.Timer With {.Interval = 200}
        Private ReadOnly File As String
        ''' <summary>
        ''' The timer starts at construction. The file dialog's modal loop keeps pumping messages,
        ''' so ticks fire while BtnAddPhoto is still blocked in its click.
        ''' </summary>
        Public Sub New(file As String)
            Me.File = file
            Ticker.Start()
        End Sub
        Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                ' The dialog is only answered when it is modal and visible, so a hidden or closing
                ' instance is left alone.
                If f.Modal AndAlso f.Visible AndAlso f.GetType().Name = "DialogForm" Then
                    ' The name box is the plain ComboBox with the DropDown style. The exact type
                    ' check skips derived combo types inside the dialog.
                    f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = File
                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                End If
            Next
        End Sub
        ''' <summary>
        ''' Stopping the ticker on dispose keeps later modal windows from being answered with this
        ''' file.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Ticker.Stop()
            Ticker.Dispose()
        End Sub
    End Class

    <Fact>
    Public Sub MaintenanceOrderKeepsItsPhotosThroughReview()
        AtWorkshop()
        ' The 8×8 JPEG is written into the PHOTO folder that the seeded Path row points to.
        Dim photo = IO.Path.Combine(Folder, "PHOTO", "front.jpg")
        Using bmp As New Drawing.Bitmap(8, 8)
            bmp.Save(photo, Drawing.Imaging.ImageFormat.Jpeg)
        End Using
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     f.BtnNew.PerformClick()
                     f.TxtLwhaNo.Text = "ABC 123"
                     ' Selecting TP2 and pumping messages lets that tab's controls come up before
                     ' the photo button is pressed.
                     f.TabControl1.SelectedTab = f.TP2
                     Application.DoEvents()
                     ' The picker exists only while BtnAddPhoto runs, so only that file dialog is
                     ' answered.
                     Using New FilePicker(photo)
                         f.BtnAddPhoto.PerformClick()
                     End Using
                     f.BtnSave.PerformClick()
                     ' New must empty DGV2. Review then reloads the photo, with the file name in
                     ' column 1 and the full path in column 2.
                     f.BtnNew.PerformClick()
                     Assert.Equal(0, f.DGV2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                     f.BtnReview.PerformClick()
                     f.CombNo.SelectedIndex = 0
                     Assert.Empty(answers.Texts)
                     Assert.Equal({"front.jpg", photo}, {1, 2}.Select(Function(c) CStr(f.DGV2.Rows(0).Cells(c).Value)).ToArray())
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' MntOrd1.Photo keeps the full path, not just the file name.
        Assert.Equal(photo, Sql("SELECT Photo FROM MntOrd1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub BoardCardMovedToAnotherStageKeepsItAfterARefresh()
        AtWorkshop()
        ' The seeded order has LastEvntIndx 0, so after a refresh it is the single card in the
        ' FLPNew panel.
        Sql("INSERT INTO MntOrd1 (DocNo, CODE2, DocDate, CarLwhano, CustName, LastEvntIndx) VALUES ('1', '51', '2024-02-01', 'ABC 123', 'Ali', 0)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     Dim f = Open(Of Form55)(Main().MangWindowTSM)
                     f.BtnRefresh.PerformClick()
                     ' The card's last LinkLabel opens the stage menu. The protected OnClick is
                     ' invoked by reflection with a left click.
                     Dim card = Assert.Single(f.FLPNew.Controls.Cast(Of Control))
                     Dim levels = card.Controls.OfType(Of LinkLabel)().Last()
                     GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(levels, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                     ' PopRec moves the card, and its single confirmation is answered Yes. The
                     ' pop-up menu is then closed by hand.
                     f.PopRec.PerformClick()
                     f.popUpMenu.Close()
                     Assert.Single(answers.Texts)
                     ' Refresh rebuilds the panels from the database. The card now sits in FLPREc,
                     ' and LastEvntIndx has become 1.
                     f.BtnRefresh.PerformClick()
                     Assert.Empty(f.FLPNew.Controls)
                     Assert.Single(f.FLPREc.Controls)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Assert.Equal(1L, Sql("SELECT LastEvntIndx FROM MntOrd1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub MaintenanceOrderNewAfterASavedOneStartsWithAnEmptyHeader()
        AtWorkshop()
        ' Reception 1 has an empty MaintName. The multi-row insert gives the technician list and
        ' the fuel list one entry each, so CmbTechName index 0 is "Hassan".
        Sql("INSERT INTO RecCar1 (DocNo, CODE2, DocDate, CarDocNo, CarLwhano, CustId, CustName, CustMobile, FuelName, MaintName, MntOrdRelat) VALUES ('1', '51', '2024-01-02', '7', 'ABC 123', '1101', 'Ali', '0500', 'Diesel', '', '0')")
        Sql("INSERT INTO DefCard1 (FTYPE, PIC, NAME) VALUES ('920', '51', 'Hassan'), ('921', '51', 'Diesel')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     f.BtnNew.PerformClick()
                     f.ChkImpRecCar.Checked = True
                     f.CmbRecImp.SelectedIndex = f.CmbRecImp.FindStringExact("1")
                     f.BtnRecImp.PerformClick()
                     f.TxtKmRead.Text = "12000"
                     f.CmbMaintKind.SelectedIndex = 0
                     f.CmbTechName.SelectedIndex = 0
                     f.BtnSave.PerformClick()
                     ' The second New numbers the order "2".
                     f.BtnNew.PerformClick()
                     Assert.Equal("2", f.TXTNO.Text)
                     ' The second order gets only a serial, a plate and a customer.
                     f.TxtserNo.Text = "8"
                     f.TxtLwhaNo.Text = "XYZ 9"
                     f.TxtCustAccName.Text = "Omar"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' The second row comes back with every other header field empty or "0". The first order's
        ' imported and chosen values were not carried over into the new header.
        Dim ord = Sql("SELECT CarLwhano, CustName, CustMobile, KmRead, FuelName, TechName, RecDocNo, MaintName FROM MntOrd1 ORDER BY DocNo")
        Assert.Equal(2, ord.Rows.Count)
        Assert.Equal({"ABC 123", "Ali", "0500", "12000", "Diesel", "Hassan", "1"}, ord.Rows(0).ItemArray.Take(7).Select(Function(v) CStr(v)).ToArray())
        Assert.Equal({"XYZ 9", "Omar", "", "0", "", "", "", ""}, ord.Rows(1).ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' The reception's MntOrdNo names only the first order, the one that imported it.
        Assert.Equal("1", Sql("SELECT MntOrdNo FROM RecCar1").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub MaintenanceOrderLineTypedByNumberOfAnItemWithoutVatFlagIsFilledWithoutError()
        AtWorkshop()
        ' This item has no unit, no discount and a NULL ChkRVat. The line lookup must still fill
        ' the row from the name and sale price alone.
        Sql("INSERT INTO Itms1 (ItmNo, ItmName1, ItmName2, ItmSPrice1, ChkRVat) VALUES ('P1', 'Oil filter', 'Filter', 15, NULL)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     f.BtnNew.PerformClick()
                     ' Only the item number is typed. The quantity then defaults to "1.00".
                     TypeCell(f, 0, 1, "P1")
                     Assert.Empty(ErrorWindows())
                     ' The price shows unformatted as "15", while the amount shows "15.00". Column
                     ' 31 holds "0.00" for this item.
                     Assert.Equal({"Oil filter", "1.00", "15", "15.00", "0.00"}, {2, 4, 5, 6, 31}.Select(Function(c) CStr(f.DGV1.Rows(0).Cells(c).Value)).ToArray())
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
    End Sub

    <Fact>
    Public Sub MaintenanceOrderLineFilledByItemNameTakesQuantityAndPriceAndKeepsTheNotes()
        AtWorkshop()
        Sql("INSERT INTO Itms1 (ItmNo, ItmName1, ItmName2, ItmName3, ItmUnit1, ItmSPrice1, PDisc) VALUES ('P1', 'Oil filter', 'Filter', 'Spare', 'Piece', 15, 3)")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     f.BtnNew.PerformClick()
                     ' The note is typed into column 8 first. The check below then shows that
                     ' filling the line by name leaves it in place.
                     TypeCell(f, 0, 8, "Check seal")
                     f.DGV1.CurrentCell = f.DGV1.Rows(0).Cells(2)
                     ' ItmName_info01 is called directly with the current cell on the name column.
                     ' It fills the item number, second name, quantity 1.00, price 15 and amount
                     ' 15.00, without applying P1's PDisc of 3.
                     f.ItmName_info01("Oil filter")
                     Assert.Empty(ErrorWindows())
                     Assert.Equal({"P1", "Filter", "1.00", "15", "15.00", "Check seal"}, {1, 3, 4, 5, 6, 8}.Select(Function(c) CStr(f.DGV1.Rows(0).Cells(c).Value)).ToArray())
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
    End Sub

End Class
