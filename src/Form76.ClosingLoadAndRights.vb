' Sets up Form76 on load, applies the user's rights to its action buttons, and cleans up when the
' form closes. Load lays out the grid, hides and locks controls, and fills the lookup combo boxes,
' with queries chosen by LANG and StokSys. It then calls F76Validty, which reads the V76 right
' flags that BtnSave_EnabledChanged uses to switch a button back off whenever something enables
' it. Each handler sends exceptions to ERROR_CODE with the form text, the method name and the tail
' of the stack trace.
Option Strict Off
Option Explicit On
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Data.OleDb
Partial Public Class Form76
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    Private Sub Form76_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub

    ''' <summary>
    ''' Closes FORM, FORMT and FORMC, then shows the home page. If one Close throws, the later
    ''' closes and HomePageShow are skipped.
    ''' </summary>
    Private Sub Form76_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try


            FORM.Close()
            FORMT.Close()
            FORMC.Close()

            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString),
                            "", Err.Number,
               Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Ftree_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            Call msges()
            Call GForm_DESIGN("DesPurReCa", "DesPurReCa", Me, 1)
            ' The grid columns come from design definitions first, and the header styling below
            ' overrides them. EnableHeadersVisualStyles must be False, or the header BackColor is
            ' ignored. A single style object is shared by every header cell.
            Call GDataGV_PREPARE("DesPurReCa", "DesPurReCa", Me, DGV1, "تجهيز شبكة مرتجع المشتريات النقديه", "102")
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV1.EnableHeadersVisualStyles = False
            Dim style As New DataGridViewCellStyle()
            style.BackColor = Color.LightBlue
            For i As Integer = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(i).HeaderCell.Style = style
            Next

            ' Column maximum lengths are read from the .Mdb file under DES_PATH and kept in
            ' c1_76_MaxLen.
            c1_76_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesPurReCa.Mdb", "DesPurReCa")

            C1.Visible = False
            CmbCurrency.Visible = False
            ' Delete and Save start disabled, before the rights are read. F76Validty only ever
            ' turns buttons off, never on.
            If BtnDelete.Enabled Then BtnDelete.Enabled = False

            If BtnSave.Enabled Then BtnSave.Enabled = False
            Call LOCK_OBJECTS()

            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSearch.Visible = False
            BtnImpData.Visible = False
            Call PrepareDGVPopMenu(0)
            form6list = 6
            form15list = 401
            form27list = 4
            windno(76) = 1
            Me.KeyPreview = True
            Call ButonsSize()
            Call curr_items(CmbCurrency)
            CombNoCopy01.Visible = False
            ' The table name gets the branch number appended, so Brn_NO "1" queries Cod1. LANG 0
            ' shows Dname and LANG 1 shows Dname2. Any other LANG value leaves the vendor list
            ' empty.
            If LANG = 0 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbVendorName)

            ElseIf LANG = 1 Then
                Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '2' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbVendorName)

            End If
            ' The purchase-account filter depends on StokSys. A value of 0 lists DACC_TYPE0 '4'
            ' accounts, and 1 lists DACC_TYPE0 '1' with DACC_TYPE2 '16'. Any other value leaves
            ' CmbPurAcc unfilled.
            If StokSys = 0 Then
                If LANG = 0 Then
                    Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)

                ElseIf LANG = 1 Then
                    Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '4' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbPurAcc)

                End If
            ElseIf StokSys = 1 Then
                If LANG = 0 Then
                    Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1'  And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbPurAcc)

                ElseIf LANG = 1 Then
                    Call FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1'  And DACC_TYPE2 = '16' And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbPurAcc)

                End If
            End If
            Call FillCostCenters(CmbCostCenter)
            Call FILL_SalesMan(CmbSalesMan, Brn_NO)
            RdDlvryOk.Checked = True
            Dim Pac As String = ""

            ' Only MaskedTextBoxes that sit directly inside a GroupBox that is itself a direct
            ' child of the form get the GotFocus handler. Boxes nested any deeper are not reached.
            For Each ctrl As Control In Me.Controls
                If TypeOf ctrl Is GroupBox Then
                    For Each ctrl1 As Control In ctrl.Controls

                        If TypeOf ctrl1 Is MaskedTextBox Then
                            AddHandler ctrl1.GotFocus, AddressOf txtTextChanged
                        End If
                    Next
                End If
            Next

            ' In both languages, index 0 is the percentage entry and index 1 is the amount entry,
            ' so code that reads SelectedIndex works the same for both.
            If LANG = 0 Then
                CmbDiscType.Items.Add("نسبة الخصم ")
                CmbDiscType.Items.Add("مبلغ الخصم ")
            ElseIf LANG = 1 Then
                CmbDiscType.Items.Add("Discount Percentage")
                CmbDiscType.Items.Add("Discount Amount")
            End If

            ' The form is scaled from a 1024 by 768 base layout only when ScreenFit is set.
            If ScreenFit Then
                Dim RE_ As New FormResizer
                Call RE_.ResizeForm(Me, 1024, 768)
            End If
            ' The rights are applied after the buttons have been set up above, so a missing right
            ' overrides the load-time state.
            Call F76Validty()
            Call CheckChange()
            Me.Cursor = Cursors.Arrow

            ' Both flags are reset before AccUserFix runs. Its result is read by character: "10"
            ' sets Fix761Acc only, "11" sets both, and "01" sets Fix762Acc only.
            Fix761Acc = False
            Fix762Acc = False
            Dim ACC01 As String = AccUserFix(7, Fix761Acc, TxtVendorNo, CmbVendorName, Fix762Acc, LblPurAccNo, CmbPurAcc, False)
            If Val(Microsoft.VisualBasic.Mid(Trim(ACC01), 1, 1)) = 1 Then Fix761Acc = True
            If Val(Microsoft.VisualBasic.Mid(Trim(ACC01), 2, 1)) = 1 Then Fix762Acc = True
            worker = New MoveResizeControl.controlHandler()
            worker.bindControls()
            worker.deselectAll()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString),
                            "", Err.Number,
               Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' Fills the six V76 flags from the first UserValdty row matching the user, location type,
    ''' location code and branch. If no row matches, the flags and buttons are left as they were.
    ''' </summary>
    Private Sub F76Validty()
        Try
            Dim CN2 As New OleDbConnection
            Dim DA2 As New OleDbDataAdapter
            Dim sdtb As New DataTable
            CN2 = New OleDbConnection(SqlProviderStr)
            DA2 = New OleDbDataAdapter("SELECT * FROM UserValdty " &
                                       "where UserNo = ? And ftype = ? And code =  ? And bran = ? ", CN2)
            ' OleDb binds parameters by position, not by name, so these four calls must stay in
            ' the same order as the ? markers.
            DA2.SelectCommand.Parameters.AddWithValue("@UserNo", Trim(USERNO))
            DA2.SelectCommand.Parameters.AddWithValue("@ftype", Trim(LOC_TYPE))
            DA2.SelectCommand.Parameters.AddWithValue("@code", Trim(GetLocNo(LOC_TYPE)))
            DA2.SelectCommand.Parameters.AddWithValue("@bran", Trim(Brn_NO))
            sdtb = New DataTable("CustTbl")
            DA2.Fill(sdtb)
            If sdtb.Rows.Count > 0 Then
                ' The columns map to flags as Chk059 New, Chk060 Edit, Chk061 Delete, Chk062
                ' Review, Chk063 Save and Chk064 Print. An empty value keeps the flag's previous
                ' value.
                If Not Trim(sdtb.Rows(0)("Chk059").ToString) = "" Then V76New = sdtb.Rows(0)("Chk059")
                If Not Trim(sdtb.Rows(0)("Chk060").ToString) = "" Then V76Edit = sdtb.Rows(0)("Chk060")
                If Not Trim(sdtb.Rows(0)("Chk061").ToString) = "" Then V76Del = sdtb.Rows(0)("Chk061")
                If Not Trim(sdtb.Rows(0)("Chk062").ToString) = "" Then V76Rev = sdtb.Rows(0)("Chk062")
                If Not Trim(sdtb.Rows(0)("Chk063").ToString) = "" Then V76Sav = sdtb.Rows(0)("Chk063")
                If Not Trim(sdtb.Rows(0)("Chk064").ToString) = "" Then V76Prt = sdtb.Rows(0)("Chk064")

                ' A False flag disables its button, while a True flag leaves the button untouched.
                If V76New = False Then BtnNew.Enabled = False
                If V76Edit = False Then BtnEdit.Enabled = False
                If V76Del = False Then BtnDelete.Enabled = False
                If V76Rev = False Then BtnReview.Enabled = False
                If V76Sav = False Then BtnSave.Enabled = False
                If V76Prt = False Then Btnprint.Enabled = False
            End If
            sdtb.Clear()
            DA2.Dispose()
            CN2.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V76New = False : V76Edit = False : V76Del = False
            V76Rev = False : V76Sav = False : V76Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString),
                            "", Err.Number,
               Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the six guarded buttons, this handler switches a button back off whenever it
    ''' becomes enabled without the matching right. Setting Enabled to False here raises the event
    ''' once more, but the second pass changes nothing, so it stops.
    ''' </summary>
    Private Sub BtnSave_EnabledChanged(sender As Object, e As EventArgs) Handles BtnNew.EnabledChanged, _
        BtnDelete.EnabledChanged, BtnEdit.EnabledChanged, BtnReview.EnabledChanged, BtnSave.EnabledChanged, Btnprint.EnabledChanged
        Try

            ' The name is read late-bound from sender, which relies on Option Strict Off. The case
            ' strings must match the control names exactly, including "Btnprint". A renamed button
            ' would no longer be guarded.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    If V76New = False Then BtnNew.Enabled = False
                Case "BtnEdit"
                    If V76Edit = False Then BtnEdit.Enabled = False
                Case "BtnDelete"
                    If V76Del = False Then BtnDelete.Enabled = False
                Case "BtnReview"
                    If V76Rev = False Then BtnReview.Enabled = False
                Case "BtnSave"
                    If V76Sav = False Then BtnSave.Enabled = False
                Case "Btnprint"
                    If V76Prt = False Then Btnprint.Enabled = False

            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodInfo.GetCurrentMethod.Name.ToString),
                            "", Err.Number,
               Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
