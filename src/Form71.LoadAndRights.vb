' Sets up the sales-return form: on load it lays out and colours the grid, hides and locks editing
' controls, fills the customer, sales-account, cost-centre, salesman and discount-type lists in
' the current language, and applies the user's rights. F71Validty reads the user's row from
' UserValdty into the V71 flags and disables the matching buttons. BtnSave_EnabledChanged then
' re-checks those flags whenever one of the six guarded buttons changes state, so a button the
' user may not use is turned back off even if other code enables it. Closing the form closes three
' other forms and returns to the home page.
Imports System.Data.OleDb
Imports MoveResizeControl.controlHandler
Imports System.Drawing.Drawing2D
Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    Private Sub Form69_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

    End Sub
    Private Sub Form69_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            ' Any of these closes throwing skips the remaining closes and HomePageShow, because
            ' control jumps straight to the error report.
            FORM.Close()
            FORMT.Close()
            FORMC.Close()

            Call HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Reports the error with the form title plus method name, the error number, and the
            ' end of the stack trace text.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Ftree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Call msges()
            Call GForm_DESIGN("DesSalReCr", "DesSalReCr", Me, 1)
            ' The grid is prepared from the same design source as the form on the previous line.
            Call GDataGV_PREPARE("DesSalReCr", "DesSalReCr", Me, DGV1, "تجهيز شبكة مرتجع المبيعات ألاجله", "102")
            DGV1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGV1.EnableHeadersVisualStyles = False
            ' A single style object is shared by every header cell, so changing it later recolours
            ' all headers at once.
            Dim colHead As New DataGridViewCellStyle()
            colHead.BackColor = Color.LightBlue
            Dim i As Integer
            For i = 0 To DGV1.ColumnCount - 1
                DGV1.Columns(i).HeaderCell.Style = colHead
            Next i
            c1_71_MaxLen = DGV_Coln_MaxLen01(DES_PATH & "\DesSalReCr.Mdb", "DesSalReCr")
            '=========================================================
            C1.Visible = False
            CmbCurrency.Visible = False
            ' Disabling these raises BtnSave_EnabledChanged, which only ever disables, so the
            ' flags' state at this point cannot re-enable them.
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
            windno(71) = 1
            Me.KeyPreview = True
            Call ButonsSize()
            curr_items(CmbCurrency)
            CombNoCopy01.Visible = False
            'تحميل اصناف حسابات العملاء
            If LANG = 0 Then
                ' The account table name is built from the branch number; customers are limited to
                ' DACC_TYPE2 of 1 or 3. LANG 0 shows the Dname column and LANG 1 shows Dname2. Any
                ' other LANG leaves both lists empty.
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '3' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbCustName)
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname", CmbSalesAcc)
            ElseIf LANG = 1 Then
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And ( DACC_TYPE2 = '1' or DACC_TYPE2 = '3' ) And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbCustName)
                FILL_cmbbox("\Cod", " Select * from Cod" & Brn_NO & " Where DACC_TYPE0 = '3' And DACC_TYPE = '1'  And DSECONDRY = 0 Order by DNum Asc ", "Dname2", CmbSalesAcc)
            End If
            FillCostCenters(CmbCostCenter)
            'تحميل اصناف المناديب
            FILL_SalesMan(CmbSalesMan, Brn_NO)
            RdDlvryOk.Checked = True
            Dim txt As String = ""
            ' Only MaskedTextBox controls sitting directly inside a top-level GroupBox get the
            ' GotFocus handler; boxes nested deeper, or placed on the form itself, are not hooked.
            For Each ctr As Control In Me.Controls
                If TypeOf ctr Is GroupBox Then
                    For Each itm As Control In ctr.Controls
                        If TypeOf itm Is MaskedTextBox Then
                            AddHandler itm.GotFocus, AddressOf txtTextChanged
                        End If
                    Next
                End If
            Next
            If LANG = 0 Then
                ' Item order matters: index 0 is the percentage entry and index 1 the amount entry
                ' in both languages.
                CmbDiscType.Items.Add("نسبة الخصم ")
                CmbDiscType.Items.Add("مبلغ الخصم ")
            ElseIf LANG = 1 Then
                CmbDiscType.Items.Add("Disc. percentage")
                CmbDiscType.Items.Add("Disc. amount")
            End If

            If ScreenFit Then
                ' Scales the form from a 1024 by 768 design size, and only when ScreenFit is set.
                Dim frmResizer As FormResizer = New FormResizer()
                frmResizer.ResizeForm(Me, 1024, 768)
            End If
            '--------------------------------------------
            F71Validty()
            CheckChange()
            Me.Cursor = Cursors.Arrow
            ' Both flags are cleared first so a value left from an earlier opening cannot persist;
            ' each becomes True only if AccUserFix's result asks for it.
            Fix711Acc = False : Fix712Acc = False
            Dim St1 As String = ""
            St1 = AccUserFix(3, Fix711Acc, TxtCustNo, CmbCustName, Fix712Acc, LblSalesAccNo, CmbSalesAcc, False)
            ' Each character of the trimmed result is one flag. For example, "10" sets only
            ' Fix711Acc and "01" sets only Fix712Acc. A non-digit character gives Val 0 and leaves
            ' its flag False.
            If Val(Mid(Trim(St1), 1, 1)) = 1 Then
                Fix711Acc = True
            End If
            If Val(Mid(Trim(St1), 2, 1)) = 1 Then
                Fix712Acc = True
            End If


            ' A new handler is created on each load, its controls are bound, and then everything
            ' is deselected so no control starts out selected.
            worker = New MoveResizeControl.controlHandler
            worker.bindControls()
            worker.deselectAll()
            '---------
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub F71Validty()
        Try


            Dim con1 As New OleDbConnection
            Dim adp1 As New OleDbDataAdapter
            Dim dt1 As New DataTable

            con1 = New OleDbConnection(SqlProviderStr)
            ' OleDb binds "?" placeholders by position, not by name, so the four AddWithValue
            ' calls must stay in the same order as the placeholders.
            adp1 = New OleDbDataAdapter("SELECT * FROM UserValdty where UserNo = ? And ftype = ? And code = ? And bran = ? ", con1)
            adp1.SelectCommand.Parameters.AddWithValue("UserNo", Trim(USERNO))
            adp1.SelectCommand.Parameters.AddWithValue("ftype", Trim(LOC_TYPE))
            adp1.SelectCommand.Parameters.AddWithValue("code", Trim(GetLocNo(LOC_TYPE)))
            adp1.SelectCommand.Parameters.AddWithValue("bran", Trim(Brn_NO))

            dt1 = New DataTable("CustTbl")
            ' Fill opens the closed connection itself and closes it again afterwards.
            adp1.Fill(dt1)


            ' Only the first matching row is used. If there is no row, the V71 flags keep their
            ' previous values and no button is touched.
            If dt1.Rows.Count > 0 Then
                ' An empty column leaves the corresponding flag unchanged rather than setting it
                ' False.
                If Trim(dt1.Rows(0).Item("Chk035").ToString) <> "" Then
                    V71New = dt1.Rows(0).Item("Chk035")
                End If

                If Trim(dt1.Rows(0).Item("Chk036").ToString) <> "" Then
                    V71Edit = dt1.Rows(0).Item("Chk036")
                End If

                If Trim(dt1.Rows(0).Item("Chk037").ToString) <> "" Then
                    V71Del = dt1.Rows(0).Item("Chk037")
                End If

                If Trim(dt1.Rows(0).Item("Chk038").ToString) <> "" Then
                    V71Rev = dt1.Rows(0).Item("Chk038")
                End If

                If Trim(dt1.Rows(0).Item("Chk039").ToString) <> "" Then
                    V71Sav = dt1.Rows(0).Item("Chk039")
                End If

                If Trim(dt1.Rows(0).Item("Chk040").ToString) <> "" Then
                    V71Prt = dt1.Rows(0).Item("Chk040")
                End If
                ' AndAlso keeps the True comparison from running on an empty value; when Chk129 is
                ' True, the invoice cost box and its label are hidden.
                If Trim(dt1.Rows(0).Item("Chk129").ToString) <> "" AndAlso dt1.Rows(0).Item("Chk129") = True Then
                    TxtInvCost.Visible = False
                    Label17.Visible = False
                End If
                '---------------------
                If V71New = False Then
                    BtnNew.Enabled = False
                End If
                If V71Edit = False Then
                    BtnEdit.Enabled = False
                End If
                If V71Del = False Then
                    BtnDelete.Enabled = False
                End If
                If V71Rev = False Then
                    BtnReview.Enabled = False
                End If
                If V71Sav = False Then
                    BtnSave.Enabled = False
                End If
                If V71Prt = False Then
                    Btnprint.Enabled = False
                End If
            End If
            dt1.Clear()
            adp1.Dispose()
            con1.Close()
        Catch ex As Exception
            ' The rights could not be read, so every guarded button is kept off.
            V71New = False : V71Edit = False : V71Del = False
            V71Rev = False : V71Sav = False : V71Prt = False
            BtnNew.Enabled = False : BtnEdit.Enabled = False : BtnDelete.Enabled = False
            BtnReview.Enabled = False : BtnSave.Enabled = False : Btnprint.Enabled = False
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    Private Sub BtnSave_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSave.EnabledChanged, BtnNew.EnabledChanged,
        BtnEdit.EnabledChanged, BtnDelete.EnabledChanged, BtnReview.EnabledChanged, Btnprint.EnabledChanged
        Try


            ' The name is read late-bound from sender and compared case-sensitively, so the cases
            ' must match the designer names exactly (note "Btnprint"). Any other name falls
            ' through and does nothing.
            Select Case Trim(sender.name)
                Case "BtnNew"
                    ' Setting Enabled back to False raises this event once more, but with no
                    ' further change, so the handler does not loop.
                    If V71New = False Then
                        BtnNew.Enabled = False
                    End If
                Case "BtnEdit"
                    If V71Edit = False Then
                        BtnEdit.Enabled = False
                    End If
                Case "BtnDelete"
                    If V71Del = False Then
                        BtnDelete.Enabled = False
                    End If
                Case "BtnReview"
                    If V71Rev = False Then
                        BtnReview.Enabled = False
                    End If
                Case "BtnSave"
                    If V71Sav = False Then
                        BtnSave.Enabled = False
                    End If
                Case "Btnprint"
                    If V71Prt = False Then
                        Btnprint.Enabled = False
                    End If
            End Select
            '--------------------
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' Errors here are only reported, so the button keeps whatever state it had just
            ' changed to.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


End Class
