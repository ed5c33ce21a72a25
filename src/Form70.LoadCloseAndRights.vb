' Sets up a return-of-cash-sales entry window on load and closes its helper forms on close. The
' load handler lays out the form and grid, fills the account, cost-centre and salesman lists,
' applies the user's rights through F70Validty, and reads fixed-account flags from AccUserFix.
' Rights are applied only after the save and delete buttons have been switched off, so they can
' keep buttons off but never turn them on. Each handler catches its own errors and passes them to
' ERROR_CODE.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbException
Imports System.Diagnostics
Imports MoveResizeControl
Imports System.ComponentModel
Imports System.Data.Odbc

Partial Public Class Form70
    Inherits System.Windows.Forms.Form

    Private Sub Form69_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
    End Sub

    Private Sub Form69_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The three closes and HomePageShow run in order inside one Try. If one close throws, the
        ' later closes and the home page call are skipped and only the error is logged.
        Try
            FORM.Close()
            FORMT.Close()
            FORMC.Close()
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Strings.Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Strings.Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Ftree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            msges()
            Call GForm_DESIGN("DesSalReCa", "DesSalReCa", Me, 1)
            ''''''''''''''''''' Prepare DGV'''''''''''''''''''''
            Call GDataGV_PREPARE("DesSalReCa", "DesSalReCa", Me, DGV1, "تجهيز شبكة مرتجع المبيعات النقدي", "102")
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter   'Center 
            DGV1.EnableHeadersVisualStyles = False '''''''''' To take the color of the header
            Dim CellStyle As DataGridViewCellStyle = New DataGridViewCellStyle
            CellStyle.BackColor = Color.LightBlue
            Dim CI As Integer
            For CI = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(CI).HeaderCell.Style = CellStyle
            Next CI
            ' Reads column maximum lengths from the DesSalReCa.Mdb file under DES_PATH, for use by
            ' the grid's first column.
            c1_70_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesSalReCa.Mdb", "DesSalReCa")
            C1.Visible = False
            CmbCurrency.Visible = False
            ' Delete and save start disabled here. F70Validty runs later and can only disable
            ' buttons, so these two stay off until other code enables them.
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = True Then BtnSave.Enabled = False
            LOCK_OBJECTS() '' LOCK ALL OBJECT EXCEPT OF SERCH
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False ''' SEARCH IS FOR SUP1 SCREEN ONLY
            BtnImpData.Visible = False
            PrepareDGVPopMenu(0)
            form6list = 6
            form15list = 401
            form27list = 4
            windno(70) = 1
            Me.KeyPreview = True
            Call ButonsSize()
            Call curr_items(CmbCurrency)
            CombNoCopy01.Visible = False
            ' LANG 0 binds the Dname column and LANG 1 binds Dname2. Any other value leaves both
            ' combo boxes unfilled. The customer list takes accounts with DACC_TYPE2 of 1 or 2,
            ' and the sales list takes type-0 code 3. Both exclude rows with DSECONDRY set.
            If LANG = 0 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbCustName)
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbSalesAcc)
            ElseIf LANG = 1 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbCustName)
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbSalesAcc)
            End If
            Call FillCostCenters(CmbCostCenter)
            Call FILL_SalesMan(CmbSalesMan, Brn_NO)
            RdDlvryOk.Checked = True
            Dim txtlist As String = ""
            ' Only masked text boxes placed directly in a top-level GroupBox get the GotFocus
            ' handler. Boxes nested deeper or sitting on the form itself are not reached.
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is GroupBox Then
                    For Each co As Control In ctrl.Controls
                        If TypeOf co Is MaskedTextBox Then AddHandler co.GotFocus, AddressOf txtTextChanged
                    Next
                End If
            Next
            ' The discount-type list gets its two entries only for LANG 0 or 1, with percentage
            ' first and amount second.
            If LANG = 0 Then
                CmbDiscType.Items.Add("نسبة الخصم ")
                CmbDiscType.Items.Add("مبلغ الخصم ")
            ElseIf LANG = 1 Then
                CmbDiscType.Items.Add("Disc. percentage")
                CmbDiscType.Items.Add("Disc. amount")
            End If
            If ScreenFit = True Then
                ' The form is resized against a 1024 by 768 base only when ScreenFit is on.
                Dim MyResizer = New FormResizer
                MyResizer.ResizeForm(Me, 1024, 768)
            End If

            Call F70Validty()
            CheckChange()
            Me.Cursor = Cursors.Arrow
            ' Both flags are cleared first, so a value left over from an earlier load cannot
            ' remain true if the returned string lacks a "1".
            Fix701Acc = False : Fix702Acc = False
            Dim Fix7 As String
            Fix7 = AccUserFix(2, Fix701Acc, TxtCustNo, CmbCustName, Fix702Acc, LblSalesAccNo, CmbSalesAcc, False)
            ' Each of the first two characters of the trimmed result sets one flag. For example,
            ' "10" sets Fix701Acc only, and "01" sets Fix702Acc only.
            If Val(Strings.Mid(Trim(Fix7), 1, 1)) = 1 Then Fix701Acc = True
            If Val(Strings.Mid(Trim(Fix7), 2, 1)) = 1 Then Fix702Acc = True

            worker = New controlHandler
            worker.bindControls()
            worker.deselectAll()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Strings.Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Strings.Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    '''''''''' validty ''''''''''''''''
    Private Sub F70Validty()
        Try
            Dim Cn As New OleDbConnection
            Dim Da As New OleDbDataAdapter
            Dim Dt As New DataTable
            Cn = New OleDbConnection(SqlProviderStr)
            ' OleDb binds "?" placeholders by position, not by name. The four AddWithValue calls
            ' must stay in the same order as the placeholders.
            Da = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", Cn)
            Da.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            Da.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            Da.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            Da.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            Dt = New DataTable("CustTbl")
            Da.Fill(Dt)
            ' Only the first matching row is read. If no row matches, the V70 flags and buttons
            ' are left as they were.
            If Dt.Rows.Count > 0 Then
                ' A blank column skips its assignment, so that right keeps its prior value instead
                ' of becoming False.
                If Trim(Dt.Rows(0)("Chk027").ToString) <> "" Then V70New = Dt.Rows(0)("Chk027")
                If Trim(Dt.Rows(0)("Chk028").ToString) <> "" Then V70Edit = Dt.Rows(0)("Chk028")
                If Trim(Dt.Rows(0)("Chk029").ToString) <> "" Then V70Del = Dt.Rows(0)("Chk029")
                If Trim(Dt.Rows(0)("Chk030").ToString) <> "" Then V70Rev = Dt.Rows(0)("Chk030")
                If Trim(Dt.Rows(0)("Chk031").ToString) <> "" Then V70Sav = Dt.Rows(0)("Chk031")
                If Trim(Dt.Rows(0)("Chk032").ToString) <> "" Then V70Prt = Dt.Rows(0)("Chk032")
                ' When Chk129 is true, the invoice cost box and its label are hidden. A null value
                ' leaves them visible.
                If Not IsDBNull(Dt.Rows(0)("Chk129")) AndAlso Dt.Rows(0)("Chk129") = True Then
                    Me.TxtInvCost.Visible = False
                    Me.Label17.Visible = False
                End If
                ' Each right that is False disables its button. True does nothing, so a button
                ' disabled earlier stays disabled.
                If V70New = False Then BtnNew.Enabled = False
                If V70Edit = False Then BtnEdit.Enabled = False
                If V70Del = False Then BtnDelete.Enabled = False
                If V70Rev = False Then BtnReview.Enabled = False
                If V70Sav = False Then BtnSave.Enabled = False
                If V70Prt = False Then Btnprint.Enabled = False
            End If
            ' The adapter opened and closed the connection itself during Fill. Close here only
            ' releases what was created.
            Dt.Clear()
            Da.Dispose()
            Cn.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V70New = False : V70Edit = False : V70Del = False
            V70Rev = False : V70Sav = False : V70Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            ' Logging happens after every button has been locked, so the form stays restricted
            ' whatever ERROR_CODE does.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Strings.Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Strings.Trim(Strings.Right(st.ToString, Len(st.ToString) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
