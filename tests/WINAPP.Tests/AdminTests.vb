Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports WINAPP

''' <summary>
''' Administration and the outside-code jobs, driven from the main window's menus: choosing the
''' branch, the users and their permissions, the backup, the re-design of a voucher screen, the
''' item import from Excel and the item label's Code 128 barcode.
''' </summary>
Public Class AdminTests

    ''' <summary>
    ''' A new database, the shipped admin logged in, and the accounts of branch 1 (Wshow DNUM 2)
    ''' chosen through the branches menu and the location window (Form23), as a user does; for
    ''' the setup menus (users, rights, backup, locations) then the control session (File, Control).
    ''' </summary>
    Private Shared Sub AtBranch(Optional control As Boolean = False)
        ' Each caller starts from a fresh database, and the window LogIn returns is the one
        ' ChooseBranch works through, so the branch is picked on the same main window that later
        ' tests click.
        NewDatabase()
        Dim m = LogIn()
        OnUi(Sub()
                 ChooseBranch(m)
                 ' The control item is clicked only after ChooseBranch has run, so the control
                 ' session opens at the already chosen branch.
                 If control Then m.ControlTSM.PerformClick()
             End Sub)
    End Sub

    Private Shared Function Main() As MDIParent1
        ' This is the My.Forms default instance, so every helper and test shares one main window;
        ' it is shown only when hidden, and showing it again is never attempted.
        Dim m = WINAPP.My.MyProject.Forms.MDIParent1
        If Not m.Visible Then m.Show()
        Return m
    End Function

    ''' <summary>Clicks the menu item and returns the child window of type T it opened.</summary>
    Private Shared Function Open(Of T As Form)(item As ToolStripMenuItem) As T
        Dim m = Main()
        ' DoEvents lets the messages queued by the click run before MdiChildren is read. Last()
        ' takes the newest child of type T, so an older window of the same type is not returned.
        ' Last() throws if the click opened none.
        item.PerformClick()
        Application.DoEvents()
        Return m.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>Closes the windows left open, as a user does before switching branch.</summary>
    Private Shared Sub CloseOtherWindows()
        Dim m = Main()
        ' OpenForms is copied with ToList first, because each Close removes a form from OpenForms
        ' and would break a loop over the live collection. The main window, any Form30 and forms
        ' with an empty Name are left open.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f Is m OrElse TypeOf f Is Form30 OrElse f.Name = "" Then Continue For
            f.Close()
        Next
        ' Lets the close messages finish, so later MdiChildren and OpenForms lookups no longer see
        ' the closed windows.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the action and then puts the main window's menus back as they were: choosing a branch
    ''' and closing the permissions window re-read the user's rights (RepValidty), which disable
    ''' every menu item for a user with no rights rows, and the branch choice hides some.
    ''' </summary>
    Private Shared Sub KeepingMenus(action As Action)
        Dim items As New List(Of ToolStripItem)
        Dim walk As Action(Of ToolStripItem) = Nothing
        ' Depth-first walk over every menu item and its nested drop-down items, so a submenu's
        ' children come right after their parent.
        walk = Sub(i)
                   items.Add(i)
                   If TypeOf i Is ToolStripMenuItem Then
                       For Each c As ToolStripItem In CType(i, ToolStripMenuItem).DropDownItems
                           walk(c)
                       Next
                   End If
               End Sub
        For Each i As ToolStripItem In Main().MenuStrip01.Items
            walk(i)
        Next
        ' The states are captured in the same order as items, so index n pairs each item with its
        ' own Enabled and Available values.
        Dim states = items.Select(Function(i) New Boolean() {i.Enabled, i.Available}).ToList()
        Try
            action()
        Finally
            ' The restore sits in Finally, so the menus come back even when an assertion inside
            ' the action throws. Items that the action adds are not in the list and are left as
            ' they are.
            For n = 0 To items.Count - 1
                items(n).Enabled = states(n)(0)
                items(n).Available = states(n)(1)
            Next
        End Try
    End Sub

    ''' <summary>Raises a left-button mouse event on the control, as the mouse does.</summary>
    Private Shared Sub Mouse(c As Control, what As String, x As Integer, y As Integer)
        ' Calls the protected OnMouseDown, OnMouseMove or OnMouseUp through reflection, so `what`
        ' must be "Down", "Move" or "Up". x and y are client coordinates inside the control, with
        ' one click and no wheel delta.
        GetType(Control).GetMethod("OnMouse" & what, BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(c, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    Private Shared Sub Click(c As Control)
        ' Invoke dispatches virtually, so a control's own OnClick override runs and its Click
        ' handlers fire, just as a real click would.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ChoosingTheBranchSetsItAndShowsItsWorkspace()
        NewDatabase()
        LogIn()
        ' No location chosen yet, as at the program's start (the globals outlive earlier tests).
        Brn_NO = "" : Brn_name = "" : RoomNo = 0
        OnUi(Sub()
                 KeepingMenus(Sub()
                                  Using answers As New MessageAnswerer(DialogResult.OK)
                                      CloseOtherWindows()
                                      ' Refused while another window is open.
                                      Dim users = Open(Of Form61)(Main().RegUsersTSM)
                                      ' While Form61 is open, the branch command shows exactly one
                                      ' message and opens no Form23. The test counts the answers
                                      ' rather than reading their text.
                                      Main().ChangeBranchTSM.PerformClick()
                                      Assert.Single(answers.Texts)
                                      Assert.Empty(Main().MdiChildren.OfType(Of Form23)())
                                      users.Close()
                                      answers.Texts.Clear()

                                      Dim f = Open(Of Form23)(Main().ChangeBranchTSM)
                                      ' The branch's accounts node (image 0) under the branch (key "0" & BRAN).
                                      f.TrV1.SelectedNode = f.TrV1.Nodes("01").Nodes("2")
                                      ' Button2 confirms the chosen node. No message appears,
                                      ' Form23 is disposed and the FORMZ workspace shows location
                                      ' number "1".
                                      f.Button2.PerformClick()
                                      Assert.Empty(answers.Texts)
                                      Assert.True(f.IsDisposed)
                                      Assert.True(FORMZ.Visible)
                                      Assert.True(FORMZ.TabControl1.Visible)
                                      Assert.Equal("1", FORMZ.LblLocNo.Text)
                                  End Using
                              End Sub)
             End Sub)
        Assert.Empty(ErrorWindows())
        ' The globals now hold the chosen branch: Brn_NO "1", RoomNo 2 (the node key "2") and
        ' LOC_TYPE "0".
        Assert.Equal("1", Brn_NO)
        Assert.Equal(2, RoomNo)
        Assert.Equal("0", LOC_TYPE)
    End Sub

    <Fact>
    Public Sub UserIsAddedAndATakenNameIsRefused()
        AtBranch(True)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form61)(Main().RegUsersTSM)
                     ' The number box offers the next user number, 2 before the save and 3 after
                     ' it, so each successful save moves it forward by one.
                     Assert.Equal("2", f.TxtUserNo.Text)
                     f.TxtUserName.Text = "ali"
                     f.BtnSave.PerformClick()
                     Assert.Empty(answers.Texts)
                     Assert.Equal(2, f.DGV1.Rows.Count)
                     Assert.Equal("3", f.TxtUserNo.Text)
                     f.TxtUserName.Text = "ali"
                     ' Saving "ali" a second time is refused with a single message.
                     f.BtnSave.PerformClick()
                     Assert.Single(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' Reads back the row from the first save under its number 2; the refused save was offered
        ' number 3.
        Dim rows = Sql("SELECT USERNO, USERNAME, FTYPE, CODE, BRAN FROM UserValdty WHERE USERNO = 2")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal("ali", rows.Rows(0)("USERNAME"))
    End Sub

    <Fact>
    Public Sub PermissionIsTickedSavedAndReadBack()
        AtBranch(True)
        ' Seeds a rights row for user 5, "ali", with FTYPE, CODE and BRAN all '0'. The test then
        ' expects this name at index 1 of CmbName.
        Sql("INSERT INTO UserValdty (USERNO, USERNAME, FTYPE, CODE, BRAN) VALUES (5, 'ali', '0', '0', '0')")
        Dim column As String = ""
        OnUi(Sub()
                 KeepingMenus(Sub()
                                  Using answers As New MessageAnswerer(DialogResult.OK)
                                      Dim f = Open(Of Form22)(Main().MnuUser)
                                      f.CmbName.SelectedIndex = 1
                                      f.Button1.PerformClick()
                                      Assert.True(f.GRB4.Visible)
                                      Dim chk = f.TabCtrl00.TabPages(0).Controls.OfType(Of CheckBox)().First()
                                      Assert.False(chk.Checked)
                                      ' Builds the table column from the check box name by
                                      ' dropping its fourth character: a name "ABCxDEF" gives
                                      ' "ABCDEF".
                                      column = Mid(chk.Name, 1, 3) & Mid(chk.Name, 5, 3)
                                      chk.Checked = True
                                      f.BtnSave00.PerformClick()
                                      ' Saving hides the GRB4 panel that Button1 showed.
                                      Assert.False(f.GRB4.Visible)

                                      Dim again = Open(Of Form22)(Main().MnuUser)
                                      again.CmbName.SelectedIndex = 1
                                      again.Button1.PerformClick()
                                      Dim boxes = again.TabCtrl00.TabPages(0).Controls.OfType(Of CheckBox)()
                                      ' A second Form22 for the same user reads the rights back
                                      ' from the table: the ticked box is checked again and the
                                      ' last box is not.
                                      Assert.True(boxes.First().Checked)
                                      Assert.False(boxes.Last().Checked)
                                      Assert.Empty(answers.Texts)
                                      again.Close()
                                      f.Close()
                                  End Using
                              End Sub)
             End Sub)
        Assert.Empty(ErrorWindows())
        ' Queries the derived column of the seeded row. Convert.ToInt64 accepts whichever numeric
        ' type the provider returns, and 1 means ticked.
        Dim rows = Sql("SELECT " & column & " FROM UserValdty WHERE USERNO = 5 AND FTYPE = '0' AND CODE = '0' AND BRAN = '0'")
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(1L, Convert.ToInt64(rows.Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub RightsAccountSearchFiltersTheAccountsAndHandsTheChosenOneBack()
        AtBranch(True)
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('11', 'Cash', 'Cash', '1', 2, 0)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('12', 'Bank', 'Bank', '1', 2, 0)")
        OnUi(Sub()
                 KeepingMenus(Sub()
                                  Using answers As New MessageAnswerer(DialogResult.OK)
                                      Dim f = Open(Of Form22)(Main().MnuUser)
                                      Click(f.BtnAcc01Search)
                                      ' Form45 is the search window that BtnAcc01Search opened,
                                      ' reached through its default instance.
                                      Dim q = WINAPP.My.MyProject.Forms.Form45
                                      q.searchTxt.Text = "Ba"
                                      ' The filter "Ba" keeps Bank, code 12, as the first row,
                                      ' because Cash (11) does not contain "Ba". The Object arrays
                                      ' are compared element by element.
                                      Assert.Equal({2, "12"}, {q.DGrid01.RowCount, q.DGrid01.Rows(0).Cells(0).Value})
                                      ' B3 returns the chosen account code into Form22's
                                      ' TxtAcc01No.
                                      q.B3.PerformClick()
                                      Assert.Equal("12", f.TxtAcc01No.Text)
                                      Assert.Empty(answers.Texts)
                                      f.Close()
                                  End Using
                              End Sub)
             End Sub)
        Assert.Empty(ErrorWindows())
    End Sub

    <Fact>
    Public Sub BackupWritesTheDatabaseIntoAZipAndKeepsTheDate()
        AtBranch(True)
        ' Registers the test's data path in the Path table, where the backup window reads it.
        Sql("INSERT INTO Path (DataPath) VALUES (?)", DATA_PATH)
        ' The server folder as the default setting names it: relative to the program's folder.
        Dim cwd = Environment.CurrentDirectory
        ' With Folder as "X\Y", the working directory becomes "X" and the server name "Y", so a
        ' name taken relative to the working directory resolves to Folder.
        Environment.CurrentDirectory = Path.GetDirectoryName(Folder)
        SqlServer_Name = Path.GetFileName(Folder)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form96)(Main().BakupTSM)
                     ' Opening the backup window hides the FORMZ desktop.
                     Assert.False(FORMZ.Visible)
                     Assert.Equal(BAk_PATH, f.TxtBakPath.Text)
                     f.BtnBakUp.PerformClick()
                     Application.DoEvents()
                     Assert.Single(answers.Texts)
                     Assert.NotEqual("", f.LblLastBkp.Text)
                     f.Close()
                     ' The last screen closed: the desktop comes back.
                     Assert.True(FORMZ.Visible)
                 End Using
             End Sub)
        ' Puts the working directory back once the UI work is done.
        Environment.CurrentDirectory = cwd
        Assert.Empty(ErrorWindows())
        Dim zips = Directory.GetFiles(BAk_PATH, "Bkp*.ZIP")
        Assert.Single(zips)
        Dim bytes = File.ReadAllBytes(zips(0))
        ' "PK" is the ZIP local file header signature. Entry names are stored as plain bytes in
        ' ZIP headers, so the database file name can be searched for directly.
        Assert.Equal("PK", System.Text.Encoding.ASCII.GetString(bytes, 0, 2))
        Assert.Contains("WINAPP.db", System.Text.Encoding.ASCII.GetString(bytes))
        ' After the backup, LstBkpDate is no longer null.
        Assert.False(IsDBNull(Sql("SELECT LstBkpDate FROM Path").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ReDesignedVoucherScreenKeepsTheMovedControl()
        AtBranch()
        Dim moved As Point, width As Integer
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form4)(Main().MnuJV)
                     f.ReDesWindow04TSM.PerformClick()
                     Dim des = WINAPP.My.MyProject.Forms.Form85
                     Assert.True(des.Visible)
                     ' A new layout table: the screen's controls are added to it first.
                     des.ChkSaveNewControl.Checked = True
                     Click(des.ChkSaveNewControl)
                     Dim start = f.TXTNO.Location
                     ' The drag goes from (10,5) to (40,25) inside the box, so the box moves by
                     ' (30,20) from its starting location.
                     Mouse(f.TXTNO, "Down", 10, 5)
                     Mouse(f.TXTNO, "Move", 40, 25)
                     Mouse(f.TXTNO, "Up", 40, 25)
                     Assert.Equal(New Point(start.X + 30, start.Y + 20), f.TXTNO.Location)
                     Dim w = f.TXTNO.Width
                     ' Pressing 2 pixels inside the right edge resizes instead of moving. For a
                     ' width of 100, pressing at 98 and dragging to 118 gives a width of 120.
                     Mouse(f.TXTNO, "Down", w - 2, 5)
                     Mouse(f.TXTNO, "Move", w + 18, 5)
                     Mouse(f.TXTNO, "Up", w + 18, 5)
                     Assert.Equal(w + 20, f.TXTNO.Width)
                     moved = f.TXTNO.Location : width = f.TXTNO.Width
                     ' The save button is on the tools tab.
                     des.TabControl1.SelectedTab = des.TabPage3
                     ' Form85 saves the last open window of that name: only this journal window is open.
                     For Each other In Application.OpenForms.OfType(Of Form4)().Where(Function(x) x IsNot f).ToList()
                         other.Close()
                     Next
                     ' Saves the layout. The journal window is then closed, and a new Form4 must
                     ' load the saved position and width.
                     des.BtnDsnSave.PerformClick()
                     des.Close()
                     f.Close()

                     Dim again = Open(Of Form4)(Main().MnuJV)
                     Assert.NotSame(f, again)
                     Assert.Equal(moved, again.TXTNO.Location)
                     Assert.Equal(width, again.TXTNO.Width)
                     again.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
    End Sub

    <Fact>
    Public Sub ReDesignWindowHideWithNoControlChosenAsksForTheControl()
        AtBranch()
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form4)(Main().MnuJV)
                     f.ReDesWindow04TSM.PerformClick()
                     Dim des = WINAPP.My.MyProject.Forms.Form85
                     ' The hide button is on the tools tab; no control of the journal is chosen.
                     des.TabControl1.SelectedTab = des.TabPage3
                     ' With no target control chosen, the hide button shows one message asking to
                     ' re-select the target and leaves TXTNO visible.
                     des.BtnObjDel.PerformClick()
                     Assert.Single(answers.Texts)
                     Assert.Contains("Please re-select the target", answers.Texts(0))
                     Assert.True(f.TXTNO.Visible)
                     des.Close()
                     f.Close()
                 End Using
             End Sub)
    End Sub

    ''' <summary>Writes the rows into the first sheet of a new workbook, through the Excel stand-in.</summary>
    Private Shared Sub WriteSheet(file As String, rows As Object()())
        ' ws is late-bound, so the Cells assignment goes through Excel's default Value property.
        ' Cells are 1-based, hence r + 1 and c + 1, and row 0 of rows becomes sheet row 1.
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        Dim wb = xl.Workbooks.Add()
        Dim ws = wb.ActiveSheet
        For r = 0 To rows.Length - 1
            For c = 0 To rows(r).Length - 1
                ws.Cells(r + 1, c + 1) = rows(r)(c)
            Next
        Next
        ' Saves the workbook to the given file and closes it, so the form can read the file
        ' afterwards.
        wb.SaveAs(file)
        wb.Close()
    End Sub

    <Fact>
    Public Sub ItemsAreImportedFromAnExcelSheet()
        AtBranch()
        Dim book = Path.Combine(Folder, "items.xlsx")
        ' A header row followed by two item rows, with cost, unit, price, minimum and VAT in the
        ' order of the headers.
        WriteSheet(book, {New Object() {"Code", "Name", "Name EN", "Cost", "Unit", "Price", "Min", "VAT"},
                          New Object() {"A100", "قلم", "Pen", 2.5, "pcs", 4, 3, 15},
                          New Object() {"A101", "دفتر", "Book", 5, "pcs", 8, 7, 0}})
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form95)(Main().ImportItemFromExcelTSM)
                     ' The file the user picks in the open dialog lands in the path box.
                     f.TxtSelectXlsFile.Text = book
                     f.BtnRead.PerformClick()
                     ' The grid holds the header as row 0, so A101 lands in row 2.
                     Assert.Equal("A101", f.DGV1.Rows(2).Cells(0).Value)
                     f.BtnSave.PerformClick()
                     ' The second save finds A100 already on file and marks its row purple without
                     ' a message. The table still ends with exactly two items.
                     f.BtnSave.PerformClick()
                     Assert.Equal(Color.Purple, f.DGV1.Rows(1).DefaultCellStyle.BackColor)
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Dim items = Sql("SELECT ItmNo, ItmName2, ItmSPRICE1, VatRPer FROM Itms1 ORDER BY ItmNo")
        Assert.Equal(2, items.Rows.Count)
        Assert.Equal("Pen", items.Rows(0)("ItmName2"))
        Assert.Equal(4.0, Convert.ToDouble(items.Rows(0)("ItmSPRICE1")))
        Assert.Equal(15.0, Convert.ToDouble(items.Rows(0)("VatRPer")))
        ' Whs1 has two rows, the same count as the imported items.
        Assert.Equal(2, Sql("SELECT * FROM Whs1").Rows.Count)
    End Sub

    <Fact>
    Public Sub PlateSheetIsReadAndPlatesOnFileAreMarked()
        ' Its menu item has no rights row, so it is on only until a location is chosen.
        NewDatabase()
        LogIn()
        ' Seeds plate "ABC 1", so the save finds that plate already on file.
        Sql("INSERT INTO DefCars (CarLwhaNo) VALUES ('ABC 1')")
        Dim book = Path.Combine(Folder, "plates.xlsx")
        ' Two header rows come before the plates, so "ABC 1" and "XYZ 2" land in grid rows 2 and
        ' 3.
        WriteSheet(book, {New Object() {"Plate", "Owner"}, New Object() {"Plate", "Owner"},
                          New Object() {"ABC 1", "Ali"}, New Object() {"XYZ 2", "Omar"}})
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form97)(Main().CostCenterTestToolStripMenuItem)
                     f.TxtSelectXlsFile.Text = book
                     f.Button1.PerformClick()
                     Assert.Equal("XYZ 2", f.DGV1.Rows(3).Cells(0).Value)
                     Assert.Equal("Omar", f.DGV1.Rows(3).Cells(1).Value)
                     ' The save shows one message and marks purple only the row whose plate is
                     ' already on file.
                     f.BtnSave.PerformClick()
                     Assert.Single(answers.Texts)
                     Assert.Equal(Color.Purple, f.DGV1.Rows(2).DefaultCellStyle.BackColor)
                     Assert.NotEqual(Color.Purple, f.DGV1.Rows(3).DefaultCellStyle.BackColor)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
    End Sub

    <Fact>
    Public Sub PlateSheetWiderThanTheGridIsRead()
        NewDatabase()
        LogIn()
        Dim book = Path.Combine(Folder, "wide.xlsx")
        ' A single row of 20 cells, "C1" to "C20", two more than the grid's columns.
        WriteSheet(book, {Enumerable.Range(1, 20).Select(Function(n) CObj("C" & n)).ToArray()})
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form97)(Main().CostCenterTestToolStripMenuItem)
                     f.TxtSelectXlsFile.Text = book
                     f.Button1.PerformClick()
                     ' The grid's 18 columns take the sheet's first 18.
                     Assert.Equal("C18", f.DGV1.Rows(0).Cells(17).Value)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
    End Sub

    <Fact>
    Public Sub ItemLabelCarriesTheItemCodeAsACode128Barcode()
        AtBranch()
        Sql("INSERT INTO Itms1 (ItmNo, ItmName1, ItmSPRICE1) VALUES ('A100', 'Pen', 4)")
        ' This 400 by 100 bitmap stands in for the printed page, and the barcode is decoded from
        ' it afterwards.
        Dim label As New Bitmap(400, 100)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim f = Open(Of Form84)(Main().VatPrepTSM)
                     f.TabControl01.SelectedTab = f.TP4
                     ' The test label shows the item the search returned into TxtItmNo, only its barcode.
                     f.ChkItm.Checked = True
                     f.TxtItmNo.Text = "A100"
                     ' Every content box is cleared except Chk2, so the label draws the barcode
                     ' alone.
                     For Each c In {f.Chk1, f.Chk3, f.Chk4, f.Chk5, f.Chk6, f.Chk7, f.Chk8, f.Chk201, f.Chk202, f.Chk203}
                         c.Checked = False
                     Next
                     f.Chk2.Checked = True
                     f.N010201.Value = 20 : f.N010202.Value = 10 : f.N010203.Value = 300 : f.N010204.Value = 60
                     ' The label page as the preview or the printer draws it (this machine has no
                     ' printer, which the preview needs).
                     Dim doc = CType(GetType(Form84).GetProperty("DocToPrint01", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Printing.PrintDocument)
                     Using g = Graphics.FromImage(label)
                         g.Clear(Color.White)
                         Dim page As New Rectangle(0, 0, label.Width, label.Height)
                         ' Calls the protected OnPrintPage directly, so the form's PrintPage
                         ' handlers draw onto the bitmap. Both the margin and page bounds are the
                         ' whole bitmap.
                         GetType(Printing.PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).
                             Invoke(doc, New Object() {New Printing.PrintPageEventArgs(g, page, page, doc.DefaultPageSettings)})
                     End Using
                     Assert.Empty(answers.Texts)
                     f.Close()
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        Dim reader As New ZXing.BarcodeReader()
        ' Decoding is limited to Code 128, so a match must come from that symbology and must read
        ' "A100".
        reader.Options.PossibleFormats = New List(Of ZXing.BarcodeFormat) From {ZXing.BarcodeFormat.CODE_128}
        Dim found = reader.Decode(label)
        Assert.NotNull(found)
        Assert.Equal("A100", found.Text)
    End Sub

    <Fact>
    Public Sub EstablishmentBranchAndWorkshopAreSavedAndAtOnceInTheMenus()
        AtBranch(True)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     Dim est = Open(Of form68)(Main().MnuEst)
                     ' The same form68 serves three menus. The establishment starts at code "0",
                     ' and a new branch is offered "2", the code after branch 1.
                     Assert.Equal("0", est.TxtCode.Text)
                     est.TxtName.Text = "My Company"
                     est.BtnSave.PerformClick()
                     est.Close()
                     Dim brn = Open(Of form68)(Main().MnuBrn)
                     Assert.Equal("2", brn.TxtCode.Text)
                     brn.TxtName.Text = "Branch 2"
                     brn.BtnSave.PerformClick()
                     brn.Close()
                     Dim whs = Open(Of form68)(Main().WhsMenu)
                     ' Index 1 of CmbFType selects the workshop type for this location.
                     whs.CmbFType.SelectedIndex = 1
                     whs.TxtName.Text = "Workshop A"
                     whs.BtnSave.PerformClick()
                     whs.Close()
                     Assert.Empty(answers.Texts)
                     ' The branches menu lists both branches right after the save, without logging
                     ' in again.
                     Assert.Equal({"Branch 1", "Branch 2"}, Main().BrnchsTSM.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
                     ' The new workshop appears as the first entry under the first item of the
                     ' maintenance menu.
                     Assert.Equal("Workshop A", CType(Main().MaintTSM.DropDownItems(0), ToolStripMenuItem).DropDownItems(0).Text)
                 End Using
             End Sub)
        Assert.Empty(ErrorWindows())
        ' The establishment is stored in Wshow with FTYPE, BRAN and CODE all '0'.
        Assert.Equal("My Company", Sql("SELECT NAME FROM Wshow WHERE FTYPE = '0' AND BRAN = '0' AND CODE = '0'").Rows(0)(0))
        Assert.Equal(0, Sql("SELECT * FROM Cod2").Rows.Count)
        ' Only needs to run without an error, which shows these Whs1 columns exist.
        Sql("SELECT OpenQnt51, InQnt51, OutQnt51, Blnc51 FROM Whs1")
    End Sub

End Class
