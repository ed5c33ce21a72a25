' Sets up a purchase-on-credit entry form on load, releases related forms on close, and applies
' per-user button rights. Load designs the grid, hides controls, fills the vendor and account
' combos for the current branch, then calls F75Validty. F75Validty reads the six V75 flags from
' UserValdty and disables denied buttons. The EnabledChanged handler shares those flags and turns
' a denied button off again whenever something turns it on, so the flags must be loaded before
' other code toggles buttons.
Imports System.Data.OleDb
Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    Private Sub Form75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' Closes FORM, FORMT and FORMC before returning to the home page; a failure in any Close skips
    ''' HomePageShow.
    ''' </summary>
    Private Sub Form75_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()

            Call HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call msges()
        Call GForm_DESIGN("DesPurCredit", "DesPurCredit", Me, 1)
        Call GDataGV_PREPARE("DesPurCredit", "DesPurCredit", Me, DGV1, "تجهيز شبكة المشتريات الاجلة", "102")
        Dim ColNo As Integer
        Dim ThisStyle As New DataGridViewCellStyle
        DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DGV1.EnableHeadersVisualStyles = False
        ThisStyle.BackColor = Color.LightBlue
        For ColNo = 0 To DGV1.ColumnCount - 1
            DGV1.Columns(ColNo).HeaderCell.Style = ThisStyle
        Next
        ' Reads a maximum-length value from DesPurCredit.Mdb under DES_PATH, so that file must
        ' exist before the form opens.
        c1_75_MaxLen = DGV_Coln_MaxLen01(DES_PATH + "\DesPurCredit.Mdb", "DesPurCredit")
        C1.Visible = False
        CmbCurrency.Visible = False

        ' EnabledChanged fires only on a real change, so these guards avoid raising it when the
        ' buttons are already off.
        If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
        If BtnSave.Enabled = True Then BtnSave.Enabled = False

        Call LOCK_OBJECTS()

        CombNo.Visible = False
        BDN.Visible = False
        BUP.Visible = False
        BtnSearch.Visible = False
        BtnImpData.Visible = False

        PrepareDGVPopMenu(0)

        form6list = 6
        form15list = 401
        form27list = 4
        windno(75) = 1
        KeyPreview = True

        Call ButonsSize()
        Call curr_items(CmbCurrency)

        CombNoCopy01.Visible = False

        ' The table name is Cod followed by the branch number, so each branch reads its own chart;
        ' only non-secondary accounts with DACC_TYPE2 of '1' or '4' are listed as vendors.
        FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '2' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '4' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbVendorName)
        ' StokSys picks the purchase-account filter: 0 lists DACC_TYPE0 '4' accounts, 1 lists
        ' DACC_TYPE0 '1' with DACC_TYPE2 '16'; any other value leaves CmbPurAcc empty.
        If StokSys = 0 Then
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)
        ElseIf StokSys = 1 Then
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1'  And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)
        End If
        Call FillCostCenters(CmbCostCenter)
        Call FILL_SalesMan(CmbSalesMan, Brn_NO)
        RdDlvryOk.Checked = True
        Dim aknd As String
        aknd = ""
        ' Only masked text boxes sitting directly inside a group box on the form get the focus
        ' handler; boxes nested deeper are skipped.
        For Each myCtrl As Control In Me.Controls
            If TypeOf myCtrl Is GroupBox Then
                For Each myChildCtrl As Control In myCtrl.Controls
                    If TypeOf myChildCtrl Is MaskedTextBox Then
                        AddHandler myChildCtrl.GotFocus, AddressOf txtTextChanged
                    End If
                Next
            End If
        Next

        ' Percentage is added first and amount second, so index 0 means percentage in either
        ' language; a LANG other than 0 or 1 leaves the list empty.
        If LANG = 0 Then
            CmbDiscType.Items.Add("نسبة الخصم ")
            CmbDiscType.Items.Add("مبلغ الخصم ")
        ElseIf LANG = 1 Then
            CmbDiscType.Items.Add("Discount Percentage")
            CmbDiscType.Items.Add("Discount Amount")
        End If

        If ScreenFit = True Then
            Dim ObjX As New FormResizer
            Call ObjX.ResizeForm(Me, 1024, 768)
        End If

        ' Runs after the button setup above, so the rights read here decide the final state of the
        ' guarded buttons.
        Call F75Validty()
        CheckChange()
        Me.Cursor = Cursors.Arrow
        Fix751Acc = False
        Fix752Acc = False
        Dim fllix As String
        ' AccUserFix returns a flag string; a first character of 1 fixes the vendor account and a
        ' second of 1 fixes the purchase account. For "10" only Fix751Acc becomes True, and a
        ' one-character result leaves Fix752Acc False because Val of "" is 0.
        fllix = AccUserFix(6, Fix751Acc, TxtVendorNo, CmbVendorName, Fix752Acc, LblPurAccNo, CmbPurAcc, False)
        If Val(Mid(Trim(fllix), 1, 1)) = 1 Then Fix751Acc = True
        If Val(Mid(Trim(fllix), 2, 1)) = 1 Then Fix752Acc = True
        worker = New MoveResizeControl.controlHandler
        worker.bindControls()
        worker.deselectAll()

    End Sub

    ''' <summary>
    ''' Loads the current user's rights for this location and branch, and only ever disables
    ''' buttons, never re-enables them.
    ''' </summary>
    Private Sub F75Validty()
        Try
            Dim cn As OleDbConnection = New OleDbConnection
            Dim da As OleDbDataAdapter = New OleDbDataAdapter
            Dim ds As DataTable = New DataTable
            cn = New OleDbConnection(SqlProviderStr)
            ' OleDb binds the ? markers by position, so the four parameters must be added in this
            ' exact order; their names are ignored.
            da = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", cn)
            da.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            da.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            da.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            ds = New DataTable("CustTbl")
            da.Fill(ds)
            ' Only the first matching row counts; with no row, or with a blank column, each flag
            ' keeps the value it already held.
            If ds.Rows.Count > 0 Then
                If Trim(ds.Rows(0)("Chk051").ToString) <> "" Then V75New = ds.Rows(0)("Chk051")
                If Trim(ds.Rows(0)("Chk052").ToString) <> "" Then V75Edit = ds.Rows(0)("Chk052")
                If Trim(ds.Rows(0)("Chk053").ToString) <> "" Then V75Del = ds.Rows(0)("Chk053")
                If Trim(ds.Rows(0)("Chk054").ToString) <> "" Then V75Rev = ds.Rows(0)("Chk054")
                If Trim(ds.Rows(0)("Chk055").ToString) <> "" Then V75Sav = ds.Rows(0)("Chk055")
                If Trim(ds.Rows(0)("Chk056").ToString) <> "" Then V75Prt = ds.Rows(0)("Chk056")

                If V75New = False Then BtnNew.Enabled = False
                If V75Edit = False Then BtnEdit.Enabled = False
                If V75Del = False Then BtnDelete.Enabled = False
                If V75Rev = False Then BtnReview.Enabled = False
                If V75Sav = False Then BtnSave.Enabled = False
                If V75Prt = False Then Btnprint.Enabled = False
            End If
            ds.Clear()
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V75New = False : V75Edit = False : V75Del = False
            V75Rev = False : V75Sav = False : V75Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Setting Enabled back to False raises this event once more, but the button is then already
    ''' off, so the recursion stops there.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' The name is read late-bound from sender and compared exactly, so a renamed button,
            ' or one whose casing differs such as Btnprint, matches no case and is left alone.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V75New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V75Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V75Del = False Then BtnDelete.Enabled = False
                Case "BtnReview"
                    If V75Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V75Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V75Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

End Class
