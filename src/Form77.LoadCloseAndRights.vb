Imports System.Data.OleDb
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    Private Sub Form77_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub
    ''' <summary>
    ''' When the form closes, the three forms held in FORM, FORMT and FORMC are closed and then
    ''' HomePageShow is called. If any Close throws, the steps after it are skipped and the error is
    ''' logged.
    ''' </summary>
    Private Sub Form77_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        msges()
        ' The designed layout and the grid columns must be in place before the header styling and
        ' column-length lookup below, which walk DGV1's columns.
        GForm_DESIGN("DesPurReCr", "DesPurReCr", Me, 1)
        GDataGV_PREPARE("DesPurReCr", "DesPurReCr", Me, DGV1, "تجهيز شبكة مرتجع المشتريات ألاجلة", "102")
        DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Header visual styles must be off, or the light-blue BackColor set on the header cells is
        ' not drawn.
        DGV1.EnableHeadersVisualStyles = False
        Dim DGVN As New DataGridViewCellStyle
        DGVN.BackColor = Color.LightBlue
        Dim I As Integer
        For I = 0 To DGV1.ColumnCount - 1 Step 1
            ' Every header cell gets the same DataGridViewCellStyle instance, so changing DGVN
            ' later restyles all headers together.
            DGV1.Columns.Item(I).HeaderCell.Style = DGVN
        Next I
        c1_77_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesPurReCr.Mdb", "DesPurReCr")
        C1.Visible = False
        CmbCurrency.Visible = False
        ' Delete and Save start disabled. BtnSave_EnabledChanged then keeps them off whenever the
        ' user lacks the matching right.
        If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
        If BtnSave.Enabled = True Then BtnSave.Enabled = False
        LOCK_OBJECTS()
        CombNo.Visible = False
        BDN.Visible = False
        BUP.Visible = False
        BtnSearch.Visible = False
        BtnImpData.Visible = False
        PrepareDGVPopMenu(0)
        form6list = 6
        form15list = 401
        form27list = 4
        windno(77) = 1
        Me.KeyPreview = True
        ButonsSize()
        curr_items(CmbCurrency)
        CombNoCopy01.Visible = False
        If LANG = 0 Then
            ' The vendor list comes from the current branch's Cod table and shows Dname when LANG
            ' is 0 or Dname2 when LANG is 1. Any other LANG leaves CmbVendorName unfilled.
            FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '2' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '4' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbVendorName)
        Else
            If LANG = 1 Then FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '2' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '4' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbVendorName)
        End If
        ' StokSys picks which account set fills CmbPurAcc: type-0 '4' accounts when it is 0,
        ' type-0 '1' with type-2 '16' when it is 1. Other values leave the combo empty.
        If StokSys = 0 Then
            If LANG = 0 Then
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)
            Else
                If LANG = 1 Then FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbPurAcc)
            End If
        ElseIf StokSys = 1 Then
            If LANG = 0 Then
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1'  And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)
            Else
                If LANG = 1 Then FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1'  And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbPurAcc)
            End If
        End If
        FillCostCenters(CmbCostCenter)
        FILL_SalesMan(CmbSalesMan, Brn_NO)
        RdDlvryOk.Checked = True
        Dim gb As String = ""
        ' Only MaskedTextBoxes placed directly inside a top-level GroupBox get the GotFocus
        ' handler. Boxes nested deeper, or outside any GroupBox, do not.
        For Each Ct As Windows.Forms.Control In Me.Controls
            If TypeOf Ct Is GroupBox Then
                For Each CtR As Windows.Forms.Control In Ct.Controls
                    If TypeOf CtR Is MaskedTextBox Then AddHandler CtR.GotFocus, AddressOf txtTextChanged
                Next
            End If
        Next


        If LANG = 0 Then
            ' Item order matters: index 0 is the percentage choice and index 1 the amount choice,
            ' in both languages.
            CmbDiscType.Items.Add("نسبة الخصم ")
            CmbDiscType.Items.Add("مبلغ الخصم ")
        ElseIf LANG = 1 Then
            CmbDiscType.Items.Add("Discount Percentage")
            CmbDiscType.Items.Add("Discount Amount")
        End If
        ' In a single-line If, both statements after Then run only when ScreenFit is True.
        If ScreenFit = True Then Dim FR As New FormResizer() : FR.ResizeForm(Me, 1024, 768)
        ' Rights are applied after the buttons are set up, so the disabling here is the final
        ' state. CheckChange runs afterwards.
        F77Validty()
        CheckChange()
        Me.Cursor = Cursors.Arrow
        Fix771Acc = False : Fix772Acc = False
        Dim AccFixF As String
        ' AccUserFix returns a flag string. Its first character drives Fix771Acc and its second
        ' drives Fix772Acc. For example, "10" sets Fix771Acc to True and leaves Fix772Acc False.
        AccFixF = AccUserFix(8, Fix771Acc, TxtVendorNo, CmbVendorName, Fix772Acc, LblPurAccNo, CmbPurAcc, False)

        If Val(Mid(Trim(AccFixF), 1, 1)) = 1 Then Fix771Acc = True
        If Val(Mid(Trim(AccFixF), 2, 1)) = 1 Then Fix772Acc = True


        ' Instantiate class and bind controls
        worker = New MoveResizeControl.controlHandler

        ' Binding happens last, after every control on the form has been created, shown or hidden
        ' above.
        worker.bindControls()

        ' Call this Sub the first time because it isn't trigger by the event mousedown
        worker.deselectAll()
    End Sub
    ''' <summary>
    ''' Loads this user's rights for the current location and branch from UserValdty and disables
    ''' each button whose right is False. It only ever disables buttons and never re-enables them.
    ''' With no matching row, the flags and buttons keep their current state.
    ''' </summary>
    Private Sub F77Validty()
        Try
            Dim OledbConnV As New OleDbConnection
            Dim OleDbDataAdapterV As New OleDbDataAdapter
            Dim dtV As New DataTable
            OledbConnV = New OleDbConnection(SqlProviderStr)
            ' OleDb binds "?" markers by position, not by name. The four AddWithValue calls must
            ' stay in this order: user, location type, location code, branch.
            OleDbDataAdapterV = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code =  ? And bran = ? ", OledbConnV)
            OleDbDataAdapterV.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            OleDbDataAdapterV.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            OleDbDataAdapterV.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            OleDbDataAdapterV.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            dtV = New DataTable("CustTbl")
            OleDbDataAdapterV.Fill(dtV)
            If dtV.Rows.Count > 0 Then
                ' Columns Chk067 to Chk072 map in order to the New, Edit, Delete, Review, Save and
                ' Print rights. An empty column leaves the flag's earlier value in place.
                If Trim(dtV.Rows(0).Item("Chk067").ToString) <> "" Then V77New = dtV.Rows(0).Item("Chk067")
                If Trim(dtV.Rows(0).Item("Chk068").ToString) <> "" Then V77Edit = dtV.Rows(0).Item("Chk068")
                If Trim(dtV.Rows(0).Item("Chk069").ToString) <> "" Then V77Del = dtV.Rows(0).Item("Chk069")
                If Trim(dtV.Rows(0).Item("Chk070").ToString) <> "" Then V77Rev = dtV.Rows(0).Item("Chk070")
                If Trim(dtV.Rows(0).Item("Chk071").ToString) <> "" Then V77Sav = dtV.Rows(0).Item("Chk071")
                If Trim(dtV.Rows(0).Item("Chk072").ToString) <> "" Then V77Prt = dtV.Rows(0).Item("Chk072")

                If V77New = False Then BtnNew.Enabled = False
                If V77Edit = False Then BtnEdit.Enabled = False
                If V77Del = False Then BtnDelete.Enabled = False
                If V77Rev = False Then BtnReview.Enabled = False
                If V77Sav = False Then BtnSave.Enabled = False
                If V77Prt = False Then Btnprint.Enabled = False
            End If
            dtV.Clear()
            OleDbDataAdapterV.Dispose()
            OledbConnV.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V77New = False : V77Edit = False : V77Del = False
            V77Rev = False : V77Sav = False : V77Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Acts as a guard on the six buttons: whenever any code enables one, this handler switches it
    ''' straight back off if the matching V77 flag is False. Setting Enabled to False raises this
    ''' event once more, but the button is then already off, so no further change or loop follows.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.EnabledChanged, BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try
            ' The sender is read late-bound by its control name, and each Case must match a
            ' button's Name exactly for its guard to apply.
            Select Case Trim(sender.name)
                Case Is = "BtnNew"
                    If V77New = False Then BtnNew.Enabled = False
                Case Is = "BtnEdit"
                    If V77Edit = False Then BtnEdit.Enabled = False
                Case Is = "BtnDelete"
                    If V77Del = False Then BtnDelete.Enabled = False
                Case Is = "BtnReview"
                    If V77Rev = False Then BtnReview.Enabled = False
                Case Is = "BtnSave"
                    If V77Sav = False Then BtnSave.Enabled = False
                Case Is = "Btnprint"
                    If V77Prt = False Then Btnprint.Enabled = False
            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


End Class
