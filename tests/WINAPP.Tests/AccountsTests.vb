Imports WINAPP

''' <summary>
''' The accounts jobs driven from the main window's menus on branch 1 (Wshow DNUM 2): the chart
''' of accounts, journal, receipt and payment vouchers, account statement and trial balance.
''' </summary>
Public Class AccountsTests

    ''' <summary>
    ''' A new database with the data folder saved (as the path window does), a user with every
    ''' right on branch 1 and on the given menus (the rights the control screens write), the main
    ''' window open with that user logged in, and branch 1 chosen through the branches menu and
    ''' the branch window.
    ''' </summary>
    Private Shared Function OpenBranch() As MDIParent1
        NewDatabase()
        Sql("INSERT INTO Path (DataPath, DesPath, PhotoPath, TempPath, BakPath, UpdatePath) VALUES (?, ?, ?, ?, ?, ?)", DATA_PATH, DES_PATH, PHOTO_PATH, Temp_Path, BAk_PATH, Update_PATH)
        Dim rights = Sql("PRAGMA table_info(UserValdty)").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))).Where(Function(n) n.StartsWith("CHK"))
        Sql("INSERT INTO UserValdty (UserNo, UserName, ftype, code, bran) VALUES (1, 'admin', '0', '1', '1')")
        Sql("UPDATE UserValdty SET " & String.Join(", ", rights.Select(Function(n) n & " = 1")))
        USERNO = 1
        USERNAME = "admin"
        Dim main As MDIParent1 = Nothing
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main = WINAPP.My.MyProject.Forms.MDIParent1
                     CloseChildren(main)
                     main.Show()
                     Application.DoEvents()
                     SYS_ENTER_OK = 1
                     AddBrnsMenus()
                     main.BrnchsTSM.DropDownItems(0).PerformClick()
                     Application.OpenForms.OfType(Of Form23)().Single().Button2.PerformClick()
                 End Using
             End Sub)
        Assert.Equal("1", Brn_NO)
        Return main
    End Function

    ''' <summary>Two accounts under one main account, written as the chart of accounts writes them.</summary>
    Private Shared Sub AddAccounts()
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('1', 'Assets', 'Assets', '', 1, 1)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('11', 'Cash', 'Cash', '1', 2, 0)")
        Sql("INSERT INTO Cod1 (DCODE1, DNAME, DNAME2, DCODE2, DLEVEL, DSECONDRY) VALUES ('12', 'Bank', 'Bank', '1', 2, 0)")
    End Sub

    ''' <summary>The grid layout of a screen's design table: visible columns 0 to Count - 1.</summary>
    Private Shared Sub GridLayout(table As String, task As String, count As Integer)
        For i = 0 To count - 1
            Sql("INSERT INTO " & table & " (TASK, FIELD, DISINDEX, WIDTH, SDIS, MAXLEN) VALUES (?, ?, ?, 80, 1, 50)", task, CStr(i), i)
        Next
    End Sub

    ''' <summary>Types Text into a grid cell through the screen's cell editor C1 and leaves it with Down.</summary>
    Private Shared Sub Type(f As Form, grid As DataGridView, editor As TextBox, row As Integer, col As Integer, text As String)
        grid.CurrentCell = grid(col, row)
        editor.Text = text
        Dim onKeyUp = GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onKeyUp.Invoke(editor, New Object() {New KeyEventArgs(Keys.Down)})
        Application.DoEvents()
    End Sub

    Private Shared Sub CloseChildren(main As MDIParent1)
        For Each f In main.MdiChildren
            If Not TypeOf f Is Form30 Then f.Close()
        Next
        If WINAPP.My.MyProject.Forms.Form8.Visible Then WINAPP.My.MyProject.Forms.Form8.Close()
    End Sub

    <Fact>
    Public Sub JournalVoucherSavesBothLinesAndReviewsThemBack()
        Dim main = OpenBranch()
        AddAccounts()
        GridLayout("DsJvc", "102", 22)
        OnUi(Sub()
                 Using answers As New MessageAnswerer(DialogResult.OK)
                     main.MnuJV.PerformClick()
                     If Not main.MdiChildren.OfType(Of Form4)().Any() Then Throw New Exception(String.Join("|", answers.Texts) & " // " & String.Join("|", ErrorWindows()) & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name & ":" & x.GetType().Name)) & main.MnuJV.Enabled & main.MnuJV.Available & SYS_ENTER_OK & "/" & DocTypeNo)
                     Dim f = main.MdiChildren.OfType(Of Form4)().Single()
                     Assert.Equal("018", f.Tag)
                     f.BtnNew.PerformClick()
                     Assert.Equal("1", f.TXTNO.Text)
                     Type(f, f.DGV1, f.C1, 0, 1, "150")
                     Type(f, f.DGV1, f.C1, 0, 3, "11")
                     Type(f, f.DGV1, f.C1, 1, 2, "150")
                     Type(f, f.DGV1, f.C1, 1, 3, "12")
                     Assert.Equal("Cash", f.DGV1.Rows(0).Cells(4).Value)
                     f.BtnSave.PerformClick()
                     Assert.Empty(ErrorWindows())
                     f.CombNo.Text = "1"
                     f.CombNo.SelectedIndex = 0
                     Application.DoEvents()
                     Assert.Equal("11", f.DGV1.Rows(0).Cells(3).Value)
                     Assert.Equal("12", f.DGV1.Rows(1).Cells(3).Value)
                     CloseChildren(main)
                 End Using
             End Sub)
        Dim rows = Sql("SELECT FCODE, TCODE, AMOUNT FROM Vou1 WHERE OriFTYPE = '018' AND ONUMBER = 1 ORDER BY VouArrangeNo")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal("11", rows.Rows(0)("FCODE"))
        Assert.Equal("12", rows.Rows(1)("TCODE"))
        Assert.Equal(150.0, CDbl(rows.Rows(1)("AMOUNT")))
    End Sub

End Class
