Imports WINAPP

''' <summary>
''' The report screens opened from the main window's menus, run on data stored as the voucher and
''' card screens store it, checked by the rows the report window (Form8) shows.
''' </summary>
Public Class ReportTests

    ''' <summary>A new database, a user logged in and branch 1 chosen (as Form23 sets it), the main window shown.</summary>
    Private Shared Function Start() As MDIParent1
        NewDatabase()
        SYS_ENTER_OK = 1
        RoomNo = 2
        LOC_TYPE = 0
        Brn_NO = "1"
        Brn_name = "Branch 1"
        Dim main As MDIParent1 = Nothing
        OnUi(Sub()
                 main = WINAPP.My.MyProject.Forms.MDIParent1
                 For Each f In main.MdiChildren
                     f.Close()
                 Next
                 If WINAPP.My.MyProject.Forms.Form8.Visible Then WINAPP.My.MyProject.Forms.Form8.Close()
                 main.Show()
             End Sub)
        Return main
    End Function

    Private Shared Function Child(Of T As Form)(main As MDIParent1) As T
        Return main.MdiChildren.OfType(Of T)().Last()
    End Function

    ''' <summary>An account of branch 1: customers are DACC_TYPE0 '1' and DACC_TYPE '1'.</summary>
    Private Shared Sub AddAcc(no As String, name As String, parent As String, Optional secondary As Boolean = False, Optional type0 As String = "", Optional type As String = "", Optional oldDb As Double = 0, Optional oldCr As Double = 0)
        Sql("INSERT INTO Cod1 (DCODE1, DCODE2, DNAME, DNAME2, DSECONDRY, DACC_TYPE0, DACC_TYPE, DOLDACC1, DOLDACC2, DOLDACC, DLEVEL) VALUES (?,?,?,?,?,?,?,?,?,?,?)",
            no, parent, name, name, If(secondary, 1, 0), type0, type, oldDb, oldCr, oldCr - oldDb, If(parent = "", 1, 2))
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

End Class
