Imports System.Data.OleDb

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the simple receipt voucher (055) as the multi-line receipt voucher (Form38)
    ''' prepares its own: the messages and captions of the receipt vouchers' design table (DsCplxRe, TASK '900' and '101'),
    ''' the individual accounts, cost centres and sales men in their lists, every box locked until
    ''' a mode button is pressed. BTN_STAT is 0 idle, 1 new, 2 edit, 3 review.
    ''' </summary>
    Private Sub Form12_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            MSGS_RE = GFilListStrngForMsgs(DES_PATH & "\DsCplxRe.MDB", " DsCplxRe", "SELECT PIC , TASK  , DNum , ObjNotes FROM DsCplxRe WHERE TASK= '900' ORDER BY IndxNO ASC", "PIC", "ObjNotes")
            GForm_DESIGN("DsCplxRe", "DsCplxRe", Me, 1)
            For Each Cmb As ComboBox In New ComboBox() {Combdbacc, Combcracc}
                Cmb.Items.Clear()
                GFILL_cmbbox("", "SELECT * FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 ORDER BY DNUM ASC", If(LANG = 1, "DNAME2", "DNAME"), Cmb)
                Cmb.Text = ""
            Next
            Combcostcntr.Items.Clear()
            FillCostCenters(Combcostcntr)
            Combcostcntr.Text = ""
            Combsalename.Items.Clear()
            FILL_SalesMan(Combsalename, Brn_NO)
            Combsalename.Text = ""
            TXTNO.Visible = False
            CombNo.Visible = False
            BDN.Visible = False
            BUP.Visible = False
            BtnSave.Enabled = False
            BtnDelete.Enabled = False
            KeyPreview = True
            windno(12) = 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CLEAR_ALL()
        For Each T As TextBox In New TextBox() {Txtdbaccno, Txtcraccno, Txtdbamount, Txtcramount, Txtdbomla2, Txtcromla2, Txtdbsarf, Txtcrsarf, txtamount, txtpayno, Txtsaleno, Txtref, Txtnots, TxtGregNo, TxtLandNo, TxtLandName, TxtInvLoc}
            T.Text = ""
        Next
        For Each C As ComboBox In New ComboBox() {Combdbacc, Combcracc, Combpaytpe, Combcostcntr, Combsalename, Combinvno, CmbCurrencyDB}
            C.Text = ""
        Next
        MskFDATE.Text = Format(Date.Today, "dd/MM/yyyy")
        Mskpay.Text = ""
        MskUDateA.Text = Format(Date.Today, "dd/MM/yyyy")
        MskUTimeA.Text = TimeOfDay
        TxtEstUserNo.Text = USERNO
        TxtEstUserName.Text = USERNAME
    End Sub

    ''' <summary>
    ''' A new voucher: the next free number for this type and location, today's date.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            BTN_STAT = 1
            CombNo.Visible = False : BDN.Visible = False : BUP.Visible = False
            TXTNO.Visible = True
            CLEAR_ALL()
            TXTNO.Text = SERIAL_VOU("Vou" & Brn_NO & " ", "055", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            TxtGregNo.Text = SERIAL_GRegNo()
            BtnSave.Enabled = True
            BtnDelete.Enabled = False
            TXTNO.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        SHOW_LIST(2)
    End Sub

    Private Sub BtnReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReview.Click
        SHOW_LIST(3)
    End Sub

    ''' <summary>
    ''' Edit (2) and review (3) pick a stored voucher of this type and location from CombNo; the
    ''' first one is shown at once. Saving is open only when editing.
    ''' </summary>
    Private Sub SHOW_LIST(ByVal TStat As Integer)
        Try
            BTN_STAT = TStat
            TXTNO.Visible = False
            CombNo.Visible = True : BDN.Visible = True : BUP.Visible = True
            CLEAR_ALL()
            CombNo.DataSource = Nothing
            Dim da As New OleDbDataAdapter("SELECT DISTINCT ONUMBER FROM Vou" & Brn_NO & " WHERE CODE2 = ? AND OriFTYPE = '055' AND FTYPE = ? ORDER BY ONUMBER", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            Dim DT As New DataTable("VouTbl")
            da.Fill(DT)
            da.Dispose()
            CombNo.Items.Clear()
            For Each R As DataRow In DT.Rows
                CombNo.Items.Add(R.Item("ONUMBER").ToString)
            Next
            BtnSave.Enabled = (TStat = 2)
            BtnDelete.Enabled = True
            If CombNo.Items.Count > 0 Then CombNo.SelectedIndex = 0
            CombNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
            CLEAR_ALL()
            IMPORTDATA()
        End If
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        ' Enter reloads the number typed or selected.
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CombNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombNo.LostFocus
        ' A typed number that is not the one shown is loaded on leaving the box.
        If Trim(CombNo.Text) <> "" And Val(CombNo.Text) <> Val(Prnt12DocNo) Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the stored voucher chosen in CombNo: the columns SAVEE writes through SAVE_VOU.
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            Dim da As New OleDbDataAdapter("SELECT * FROM Vou" & Brn_NO & " WHERE OriFTYPE = '055' And FTYPE = ? And ONUMBER = ? And CODE2 = ? ORDER BY DNum", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            da.SelectCommand.Parameters.AddWithValue("?", Val(CombNo.Text))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim dt As New DataTable("VouTbl")
            da.Fill(dt)
            da.Dispose()
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R As DataRow = dt.Rows(0)
            Prnt12DocNo = Val(CombNo.Text)
            If IsDate(R.Item("FDATE")) Then MskFDATE.Text = Format(CDate(R.Item("FDATE")), "dd/MM/yyyy")
            Txtdbaccno.Text = Trim(R.Item("FCODE").ToString)
            Combdbacc.Text = Trim(R.Item("FNAME").ToString)
            Txtcraccno.Text = Trim(R.Item("TCODE").ToString)
            Combcracc.Text = Trim(R.Item("TNAME").ToString)
            txtamount.Text = FormatNumber(Val(R.Item("AMOUNT").ToString), DECIMAL_NO)
            Txtdbamount.Text = txtamount.Text
            Txtcramount.Text = txtamount.Text
            Txtnots.Text = Trim(R.Item("REMARK").ToString)
            Txtref.Text = Trim(R.Item("REF").ToString)
            txtpayno.Text = Trim(R.Item("CHK_NO").ToString)
            If IsDate(R.Item("CHK_DATE")) Then Mskpay.Text = Format(CDate(R.Item("CHK_DATE")), "dd/MM/yyyy")
            Combcostcntr.Text = Trim(R.Item("COST_CENTER").ToString)
            Combpaytpe.Text = Trim(R.Item("BANK_NAME").ToString)
            Combsalename.Text = Trim(R.Item("SELLERNAME").ToString)
            Txtsaleno.Text = Trim(R.Item("SELLER").ToString)
            If Val(R.Item("INVOICE_NO").ToString) <> 0 Then Combinvno.Text = R.Item("INVOICE_NO").ToString
            TxtInvLoc.Text = Trim(R.Item("InvCode2").ToString)
            TxtGregNo.Text = R.Item("GRegNo").ToString
            CmbCurrencyDB.Text = Trim(R.Item("CurrName").ToString)
            Txtdbomla2.Text = R.Item("AMOUNT2").ToString
            Txtdbsarf.Text = R.Item("CH_RATE2").ToString
            Txtcromla2.Text = R.Item("AMOUNT3").ToString
            TxtLandNo.Text = Trim(R.Item("LandNo").ToString)
            TxtLandName.Text = Trim(R.Item("LandName").ToString)
            TxtEstUserNo.Text = R.Item("USER_NO").ToString
            TxtEstUserName.Text = R.Item("USERNAME").ToString
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the voucher shown, after a Yes: its postings are reversed and its row removed, as
    ''' the voucher screens (Form38) delete theirs.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If (BTN_STAT <> 2 And BTN_STAT <> 3) Or Trim(CombNo.Text) = "" Then Exit Sub
            If MsgBox(If(LANG = 1, "Delete this voucher?", "هل تريد حذف السند ؟"), MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim DocNo As Integer = Val(CombNo.Text)
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            Dim da As New OleDbDataAdapter("SELECT * FROM Vou" & Brn_NO & " WHERE OriFTYPE = '055' And FTYPE = ? And ONUMBER = ? And CODE2 = ?", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            da.SelectCommand.Parameters.AddWithValue("?", DocNo)
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim Old As New DataTable("VouTbl")
            da.Fill(Old)
            da.Dispose()
            For Each R As DataRow In Old.Rows
                ADD_ACC_MOVMENT(Trim(R.Item("FCODE").ToString), -Val(R.Item("AMOUNT").ToString), 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
                ADD_ACC_MOVMENT(Trim(R.Item("TCODE").ToString), 0, -Val(R.Item("AMOUNT").ToString), "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
            Next
            If Old.Rows.Count > 0 Then DELETE_VOU(" Vou" & Brn_NO & " ", "055", Trim(Me.Tag), DocNo, TLoc)
            SHOW_LIST(BTN_STAT)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The account chosen by name gets its number beside it; a name not found keeps the number
    ''' already shown (one picked in the account search).
    ''' </summary>
    Private Sub Combdbacc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combdbacc.SelectedIndexChanged, Combdbacc.LostFocus
        Dim TNo As String = AccNoFromName(Combdbacc.Text)
        If Trim(Combdbacc.Text) <> "" And TNo <> "" Then Txtdbaccno.Text = TNo
    End Sub

    Private Sub Combcracc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combcracc.SelectedIndexChanged, Combcracc.LostFocus
        Dim TNo As String = AccNoFromName(Combcracc.Text)
        If Trim(Combcracc.Text) <> "" And TNo <> "" Then Txtcraccno.Text = TNo
    End Sub

    ''' <summary>
    ''' The sales man's number (DefCard) beside his name.
    ''' </summary>
    Private Sub Combsalename_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combsalename.SelectedIndexChanged
        Try
            Dim da As New OleDbDataAdapter("SELECT DNum FROM DefCard" & Brn_NO & " WHERE Ftype = '001' And Name = ?", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Combsalename.Text))
            Dim dt As New DataTable("DefTbl")
            da.Fill(dt)
            da.Dispose()
            Txtsaleno.Text = If(dt.Rows.Count > 0, Trim(dt.Rows(0).Item("DNum").ToString), "")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The amount is shown to DECIMAL_NO places on both sides of the voucher.
    ''' </summary>
    Private Sub txtamount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtamount.LostFocus
        If Trim(txtamount.Text) = "" Then Exit Sub
        txtamount.Text = FormatNumber(Val(Replace(txtamount.Text, ",", "")), DECIMAL_NO)
        Txtdbamount.Text = txtamount.Text
        Txtcramount.Text = txtamount.Text
    End Sub

    ''' <summary>
    ''' The foreign-currency amount of a side is the amount at its exchange rate.
    ''' </summary>
    Private Sub Txtdbsarf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtdbsarf.LostFocus
        If Val(Txtdbsarf.Text) <> 0 Then Txtdbomla2.Text = FormatNumber(Val(Replace(txtamount.Text, ",", "")) / Val(Txtdbsarf.Text), DECIMAL_NO)
    End Sub

    Private Sub Txtcrsarf_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtcrsarf.LostFocus
        If Val(Txtcrsarf.Text) <> 0 Then Txtcromla2.Text = FormatNumber(Val(Replace(txtamount.Text, ",", "")) / Val(Txtcrsarf.Text), DECIMAL_NO)
    End Sub

    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            ' A taken number is replaced with the next serial, as Form38 does.
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            If vou_DUPLICATE_NO(" Vou" & Brn_NO & " ", "055", Trim(Me.Tag), Val(TXTNO.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE))) Then
                MsgBox(MSGS_RE(10), MsgBoxStyle.Critical, MSGS_RE(7))
                TXTNO.Text = SERIAL_VOU("Vou" & Brn_NO & " ", "055", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                TXTNO.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The account search (Form45): list 1201 writes the chosen account into the credit side,
    ''' 1202 into the debit side.
    ''' </summary>
    Private Sub BtnCrSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCrSearch.Click
        form6list = 1201
        Form45.searchTxt.Text = ""
        MDIParent1.Enabled = False
        Form45.Show()
    End Sub

    Private Sub BtnDbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDbSearch.Click
        form6list = 1202
        Form45.searchTxt.Text = ""
        MDIParent1.Enabled = False
        Form45.Show()
    End Sub

    ''' <summary>
    ''' Prints the shown voucher (055) with the print layout chosen for its type, as Form38 prints.
    ''' </summary>
    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            Dim PFile As String = "PDes" & Trim(GetGeneralString("", " PrntPrep ", "Select * From PrntPrep Where DesType = '055' ", "PFileNo"))
            g_pdocCoreSample_PrintPage(PFile, PFile, "Vou" & Brn_NO, "Vou" & Brn_NO, "OriFType = '055' And FType = '" & Replace(Trim(Me.Tag), "'", "''") & "' And ONumber = " & Val(PDocNo) & " And CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' ", e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            If Trim(CombNo.Text) = "" And Trim(TXTNO.Text) = "" Then Exit Sub
            Dim PrvDlg As New PrintPreviewDialog
            PrvDlg.Document = pdocCoreSample
            PrvDlg.ShowDialog()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves to the next box.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    Private Sub Form12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then PopUpMenu.Show(MousePosition)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form12_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
