Imports System.Reflection

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Private Sub MnuEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEst.Click
        Try
            Establishment()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The establishment's own row (Wshow FTYPE, BRAN and CODE '0': its name) in the location
    ''' setup (form68), as WhareHouses opens it for the warehouses.
    ''' </summary>
    Public Sub Establishment()
        LocSetup("E", "MnuEst")
    End Sub

    Private Sub MnuBrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBrn.Click
        Try
            Branches()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The branches (Wshow FTYPE '0', BRAN = CODE) in the location setup (form68).
    ''' </summary>
    Public Sub Branches()
        LocSetup("0", "MnuBrn")
    End Sub

    Private Sub LocSetup(ByVal TFType As String, ByVal TMnuName As String)
        If SYS_ENTER_OK = 0 Then Exit Sub
        Dim FRM As New form68
        FORMZ.Hide()
        FRM.LocFType = TFType
        FRM.Text = GetDocTitleByMrnuName(TMnuName)
        FRM.MdiParent = Me
        FRM.WindowState = FormWindowState.Normal
        FRM.Show()
    End Sub

    Private Sub FinancialCenterMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinancialCenterMenu.Click
        Try
            FinancialCenter()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The balance sheet (Form43.BalanceSheetRep, shown in Form8). It closes the period's result
    ''' into the branch's profit-and-loss account (Wshow PL_Acc), so a branch without one chooses it
    ''' first in Form58.
    ''' </summary>
    Public Sub FinancialCenter()
        If SYS_ENTER_OK = 0 Then Exit Sub
        FORMZ.Hide()
        If Trim(Qry("SELECT PL_Acc FROM Wshow WHERE FTYPE = '0' And BRAN = ? And CODE = ?", Trim(Brn_NO), Trim(Brn_NO)).Rows(0).Item("PL_Acc").ToString) = "" Then
            Dim Frm58 As New Form58
            Frm58.MdiParent = Me
            Frm58.WindowState = FormWindowState.Normal
            Frm58.Show()
            Exit Sub
        End If
        Dim Form43W As New Form43
        ILValue = Form43W.BalanceSheetRep()
        Form43W.Dispose()
    End Sub

    Private Sub DepRpTS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DepRpTS1.Click
        Try
            DepRep()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The fixed assets' depreciation report (Form43.DepReport, shown in Form8).
    ''' </summary>
    Public Sub DepRep()
        If SYS_ENTER_OK = 0 Then Exit Sub
        FORMZ.Hide()
        Dim Form43W As New Form43
        Form43W.DepReport()
        Form43W.Dispose()
    End Sub

    ''' <summary>
    ''' Writes into every voucher line of the branch the names of its debit (FCODE) and credit
    ''' (TCODE) accounts as the chart of accounts has them now.
    ''' </summary>
    Private Sub GetAccNAmeVouToolSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetAccNAmeVouToolSM.Click
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Exe("UPDATE Vou" & Brn_NO & " SET FNAME = (SELECT DNAME FROM Cod" & Brn_NO & " WHERE DCODE1 = Vou" & Brn_NO & ".FCODE) WHERE FCODE <> ''")
            Exe("UPDATE Vou" & Brn_NO & " SET TNAME = (SELECT DNAME FROM Cod" & Brn_NO & " WHERE DCODE1 = Vou" & Brn_NO & ".TCODE) WHERE TCODE <> ''")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The voucher lines whose account is not in the chart of accounts, listed in Form53.
    ''' </summary>
    Private Sub unknoenAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles unknoenAcc.Click
        VouLinesRep(sender, "(FCODE <> '' And FCODE Not In (SELECT DCODE1 FROM Cod" & Brn_NO & ")) Or (TCODE <> '' And TCODE Not In (SELECT DCODE1 FROM Cod" & Brn_NO & "))")
    End Sub

    ''' <summary>
    ''' The voucher lines with neither a debit nor a credit account, listed in Form53.
    ''' </summary>
    Private Sub TransactionWithotAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransactionWithotAcc.Click
        VouLinesRep(sender, "IsNull(FCODE , '') = '' And IsNull(TCODE , '') = ''")
    End Sub

    Private Sub VouLinesRep(ByVal sender As Object, ByVal TWhere As String)
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            Dim Frm53 As Form53 = Form53
            FORMZ.Hide()
            Frm53.MdiParent = Me
            Frm53.Text = CType(sender, ToolStripItem).Text
            Frm53.Lbl1.Text = Frm53.Text
            Frm53.DGV1.DataSource = Qry("SELECT OriFTYPE , ONUMBER , FDATE , FCODE , FNAME , TCODE , TNAME , AMOUNT , REMARK FROM Vou" & Brn_NO & " WHERE " & TWhere & " ORDER BY FDATE")
            Frm53.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The accounts search by tree (Form15), as DgvAccSrearch opens the search by grid.
    ''' </summary>
    Private Sub TreeAccSrearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeAccSrearchToolStripMenuItem.Click
        TestWindow(New Form15)
    End Sub

    ''' <summary>
    ''' The developer's test windows of the TEST menu, as MOveAccountTest opens Form17.
    ''' </summary>
    Private Sub TESTToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TESTToolStripMenuItem1.Click
        TestWindow(New Form40)
    End Sub

    Private Sub Test2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Test2ToolStripMenuItem.Click
        TestWindow(New Form59)
    End Sub

    Private Sub TestWindow(ByVal Frm As System.Windows.Forms.Form)
        Try
            If SYS_ENTER_OK = 0 Then Exit Sub
            FORMZ.Hide()
            Frm.MdiParent = Me
            Frm.WindowState = FormWindowState.Normal
            Frm.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The program's help: its web site (GotoWbSte).
    ''' </summary>
    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        Try
            GotoWbSte()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The system's regional settings, where the short date is set to dd/MM/yyyy as the main
    ''' window asks at its start.
    ''' </summary>
    Private Sub REGIONALSETTINGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles REGIONALSETTINGToolStripMenuItem.Click
        Try
            Process.Start("control.exe", "intl.cpl")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
