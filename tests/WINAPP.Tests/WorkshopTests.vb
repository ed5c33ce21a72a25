Imports WINAPP

''' <summary>
''' The car workshop, driven from the main window's menus at the workshop of branch 1 (the seeded
''' Wshow row DNUM 2): car cards, receptions, maintenance orders, periodic maintenance, the
''' maintenance procedures and cars reports, and the workshop's drop-down lists.
''' </summary>
Public Class WorkshopTests

    ''' <summary>A new database, logged in, with the workshop chosen as Form23 chooses it (image 5).</summary>
    Private Shared Sub AtWorkshop()
        NewDatabase()
        SYS_ENTER_OK = 1
        USERNO = 1 : USERNAME = "admin"
        RoomNo = 2
        LOC_TYPE = 5
        Brn_NO = "1" : Brn_name = "Branch 1"
        WrHouse_NO = "" : WrHouse_name = ""
        ShRoom_NO = "1" : ShRoom_name = "Branch 1"
    End Sub

    Private Shared Function Main() As MDIParent1
        Dim m = WINAPP.My.MyProject.Forms.MDIParent1
        If Not m.Visible Then m.Show()
        Return m
    End Function

    ''' <summary>Clicks the menu item and returns the child window of type T it opened.</summary>
    Private Shared Function Open(Of T As Form)(item As ToolStripMenuItem) As T
        Dim m = Main()
        item.PerformClick()
        Application.DoEvents()
        Return m.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>The messages the screens showed (the start page's "OkKK" on an empty desktop table left out).</summary>
    Private Shared Function Said(answers As MessageAnswerer) As List(Of String)
        Return answers.Texts.Where(Function(t) t <> "OkKK").ToList()
    End Function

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
        AtWorkshop()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form89)(Main().CarsTSM)
                     NewCar(f, "ABC 123", "CH-1")
                     Assert.Empty(Said(answers))
                     NewCar(f, "ABC 123", "CH-2")
                     Assert.Contains("Plate used", Assert.Single(Said(answers)))
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Dim rows = Sql("SELECT DocNo, CarModel, CarVehicleNo, OwnerName FROM DefCars1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(1L, rows.Rows(0)("DocNo"))
        Assert.Equal("CH-1", rows.Rows(0)("CarVehicleNo"))
    End Sub

    <Fact>
    Public Sub CarCardIsReviewedAndDeleted()
        AtWorkshop()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.Yes)
                     Dim f = Open(Of Form89)(Main().CarsTSM)
                     NewCar(f, "ABC 123", "CH-1")
                     NewCar(f, "XYZ 9", "CH-2")
                     f.BtnReview.PerformClick()
                     f.CmbDocNo.SelectedIndex = 1
                     Assert.Equal("XYZ 9", f.TxtLwhano.Text)
                     Assert.Equal("CH-2", f.TxtShasiNo.Text)
                     f.BtnDelete.PerformClick()
                     Assert.Contains("Delete this car card", Assert.Single(Said(answers)))
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Dim rows = Sql("SELECT CarLwhano FROM DefCars1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("ABC 123", rows.Rows(0)(0))
    End Sub

    <Fact>
    Public Sub CarReceptionIsSavedForTheWorkshop()
        AtWorkshop()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form52)(Main().CarReceptTSM)
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     f.TxtserNo.Text = "1"
                     f.TxtLwhaNo.Text = "ABC 123"
                     f.TxtShasiNo.Text = "CH-1"
                     f.TxtCustAccName.Text = "Ali"
                     f.TxtCarProblem.Text = "Brakes"
                     f.BtnSave.PerformClick()
                     Assert.Empty(Said(answers))
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Dim rows = Sql("SELECT DocNo, CODE2, CarLwhano, CustName, CarProblem, MntOrdRelat FROM RecCar1")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("51", rows.Rows(0)("CODE2"))
        Assert.Equal("ABC 123", rows.Rows(0)("CarLwhano"))
        Assert.Equal("Brakes", rows.Rows(0)("CarProblem"))
        Assert.Equal("0", rows.Rows(0)("MntOrdRelat"))
    End Sub

    ''' <summary>The car template picture the order screen draws the car's marks on (a user's photo folder holds it).</summary>
    Private Shared Sub CarTemplate()
        Using b As New Drawing.Bitmap(40, 20)
            b.Save(IO.Path.Combine(PHOTO_PATH, "CarTemp.jpg"), Drawing.Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    ''' <summary>The grid layout a screen reads from its design table: visible columns 0 to Count - 1.</summary>
    Private Shared Sub GridLayout(table As String, task As String, count As Integer)
        For i = 0 To count - 1
            Sql("INSERT INTO " & table & " (TASK, FIELD, DISINDEX, WIDTH, SDIS, MAXLEN) VALUES (?, ?, ?, 80, 1, 50)", task, CStr(i), i)
        Next
    End Sub

    <Fact>
    Public Sub MaintenanceOrderImportsAReceptionAndTakesIt()
        AtWorkshop()
        CarTemplate()
        GridLayout("DesMntOrd", "102", 40)
        Sql("INSERT INTO RecCar1 (DocNo, CODE2, DocDate, CarDocNo, CarLwhano, CustId, CustName, CustMobile, FuelName, MaintName, MntOrdRelat) VALUES ('4', '51', '2024-01-02', '7', 'ABC 123', '1101', 'Ali', '0500', 'Diesel', 'Normal', '0')")
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     IO.File.AppendAllText("/tmp/tshop_mark.txt", "a" & vbLf)
                     Main()
                     IO.File.AppendAllText("/tmp/tshop_mark.txt", "b" & vbLf)
                     Dim f = Open(Of Form54)(Main().MaintOrderTSM)
                     IO.File.AppendAllText("/tmp/tshop_mark.txt", "c" & vbLf)
                     f.BtnNew.PerformClick()
                     IO.File.AppendAllText("/tmp/tshop_mark.txt", "d" & vbLf)
                     Assert.Equal("1", f.TXTNO.Text)
                     Assert.True(f.CmbRecImp.Items.Count > 0, "DBG " & String.Join("|", ErrorWindows().Distinct()))
                     f.ChkImpRecCar.Checked = True
                     f.CmbRecImp.SelectedIndex = f.CmbRecImp.FindStringExact("4")
                     f.BtnRecImp.PerformClick()
                     Assert.Equal("ABC 123", f.TxtLwhaNo.Text)
                     Assert.Equal("Ali", f.TxtCustAccName.Text)
                     f.TxtKmRead.Text = "12000"
                     f.BtnSave.PerformClick()
                     Assert.Empty(Said(answers))
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Dim ord = Sql("SELECT DocNo, CODE2, CarLwhano, CustName, KmRead, RecDocNo FROM MntOrd1")
        Assert.Equal(1, ord.Rows.Count)
        Assert.Equal("ABC 123", ord.Rows(0)("CarLwhano"))
        Assert.Equal("Ali", ord.Rows(0)("CustName"))
        Assert.Equal(12000L, ord.Rows(0)("KmRead"))
        Assert.Equal("4", ord.Rows(0)("RecDocNo"))
        Dim rec = Sql("SELECT MntOrdRelat, MntOrdNo FROM RecCar1")
        Assert.Equal("1", rec.Rows(0)("MntOrdRelat"))
        Assert.Equal("1", rec.Rows(0)("MntOrdNo"))
    End Sub

End Class
