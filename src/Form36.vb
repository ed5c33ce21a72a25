Imports System.Data.OleDb

''' <summary>
''' Collects the four accounts of a disposal and their amounts, keeps the profit-or-loss figure in
''' step as they change, and on save posts the voucher and records the removal. Choosing an account
''' name looks up its number; for the asset and depreciation accounts it also fills the amount from
''' the account's current balance. Any change to the three amounts recalculates the difference
''' through CalcPL. BtnSave_Click validates the entries, numbers the voucher per location, inserts
''' one Vou row per line with ADD_ACC_MOVMENT after each, then calls Save_AddRem_asset and closes
''' the form, which returns to the home page.
''' </summary>
Public Class Form36
    ' Excluding (disposing of) a fixed asset: one journal voucher that takes the asset's cost out of
    ' its account against its accumulated depreciation, the amount received and, for the
    ' difference, the profit-and-loss account. The removal is also written to the asset register
    ' through Save_AddRem_asset.

    Private Sub Form36_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' All four pickers list the same non-secondary accounts of the branch's chart, shown
            ' by Dname or Dname2 depending on LANG.
            For Each cmb As ComboBox In New ComboBox() {Combaccname, CmbDbAccName1, CmbDbAccName2, CmbPLAccName}
                GFILL_cmbbox("", "Select * from COD" & Brn_NO & " WHERE DSECONDRY = 0 Order by DNum Asc", If(LANG = 0, "Dname", "Dname2"), cmb)
            Next
            MskFDATE.Text = Format(Now.Date, "dd/MM/yyyy")
        Catch ex As Exception
            ShowErr(ex, "Form36_Load")
        End Try
    End Sub

    Private Sub Combaccname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combaccname.SelectedIndexChanged, CmbDbAccName1.SelectedIndexChanged, CmbDbAccName2.SelectedIndexChanged, CmbPLAccName.SelectedIndexChanged
        Try
            ' One handler serves all four pickers. When the number comes back empty, the amount
            ' boxes keep their current values.
            Dim TNo As String = AccNoFromName(sender.Text)
            If sender Is Combaccname Then
                Txtaccno.Text = TNo
                ' The asset's book cost is its debit balance.
                If TNo <> "" Then TxtAssetCost.Text = FormatNumber(-GetBalanceForAcc(TNo), 2, TriState.False, TriState.False, TriState.False)
            ElseIf sender Is CmbDbAccName1 Then
                CmbDbAccNo1.Text = TNo
                ' The accumulated depreciation is a credit balance.
                If TNo <> "" Then TxtDbAmount1.Text = FormatNumber(GetBalanceForAcc(TNo), 2, TriState.False, TriState.False, TriState.False)
            ElseIf sender Is CmbDbAccName2 Then
                ' The proceeds amount is typed by the user; only its account number is filled
                ' here.
                CmbDbAccNo2.Text = TNo
            Else
                TxtPLAccNo.Text = TNo
            End If
            CalcPL()
        Catch ex As Exception
            ShowErr(ex, "Combaccname_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub CalcPL()
        ' Positive is a loss (debit to profit and loss), negative a gain.
        TxtPLAmount.Text = FormatNumber(Val(TxtAssetCost.Text) - Val(TxtDbAmount1.Text) - Val(TxtDbAmount2.Text), 2, TriState.False, TriState.False, TriState.False)
    End Sub

    Private Sub TxtAssetCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAssetCost.TextChanged, TxtDbAmount1.TextChanged, TxtDbAmount2.TextChanged
        CalcPL()
    End Sub

    Private Sub BtnAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcc.Click, BtnDbAcc1.Click, BtnDbAcc2.Click, BtnPLAcc.Click
        Try
            ' Form45 writes the pick back into the matching pair (cases 3601 to 3604).
            If sender Is BtnAcc Then form6list = 3601
            If sender Is BtnDbAcc1 Then form6list = 3602
            If sender Is BtnDbAcc2 Then form6list = 3603
            If sender Is BtnPLAcc Then form6list = 3604
            Form45.searchTxt.Text = ""
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            ShowErr(ex, "BtnAcc_Click")
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim TCost As Double = Val(TxtAssetCost.Text), TDep As Double = Val(TxtDbAmount1.Text), TRec As Double = Val(TxtDbAmount2.Text)
            ' Rounded to cents, so a tiny remainder from the floating-point subtraction neither
            ' demands a profit-and-loss account nor adds a stray line.
            Dim TPL As Double = Math.Round(TCost - TDep - TRec, 2)
            Dim ErrStr As String = ""
            ' Each account is required only when its amount is used. The asset is the exception:
            ' its account is always required and its cost must be positive.
            If Trim(Txtaccno.Text) = "" Or TCost <= 0 Then ErrStr &= "حساب الاصل وتكلفته .. Asset account and cost" & vbCrLf
            If TDep > 0 And Trim(CmbDbAccNo1.Text) = "" Then ErrStr &= "حساب مجمع الاهلاك .. Accumulated depreciation account" & vbCrLf
            If TRec > 0 And Trim(CmbDbAccNo2.Text) = "" Then ErrStr &= "حساب المتحصل .. Proceeds account" & vbCrLf
            If TPL <> 0 And Trim(TxtPLAccNo.Text) = "" Then ErrStr &= "حساب ارباح وخسائر .. Profit and loss account" & vbCrLf
            If Not IsDate(MskFDATE.Text) Then ErrStr &= "التاريخ .. Date" & vbCrLf
            If ErrStr <> "" Then
                MsgBox("برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & "Please correct the following selection(s)" & vbCrLf & ErrStr, MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Dim TDate As Date = DateValue(MskFDATE.Text)
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            ' Vouchers are numbered per location within type 018: the next number is the highest
            ' so far plus one. When there are none yet, Max returns null, which Val reads as 0,
            ' giving 1.
            Dim da As New OleDbDataAdapter("Select Max(ONUMBER) As MNo From Vou" & Brn_NO & " Where OriFTYPE = '018' And CODE2 = ?", cn)
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            Dim TDocNo As Integer = Val(dt.Rows(0).Item("MNo").ToString) + 1
            da.Dispose()
            ' Each line is one Vou row: a debit line fills FCODE, a credit line TCODE.
            Dim Lines As New List(Of Object())
            ' Debits come first (depreciation, proceeds, a loss), followed by credits (the asset's
            ' cost, a gain), so the voucher balances. For example, a cost of 10000, depreciation
            ' of 6000 and proceeds of 5000 give debits of 11000 against the cost of 10000 plus a
            ' gain of 1000.
            If TDep > 0 Then Lines.Add(New Object() {CmbDbAccNo1.Text, CmbDbAccName1.Text, "", "", TDep})
            If TRec > 0 Then Lines.Add(New Object() {CmbDbAccNo2.Text, CmbDbAccName2.Text, "", "", TRec})
            If TPL > 0 Then Lines.Add(New Object() {TxtPLAccNo.Text, CmbPLAccName.Text, "", "", TPL})
            Lines.Add(New Object() {"", "", Txtaccno.Text, Combaccname.Text, TCost})
            If TPL < 0 Then Lines.Add(New Object() {"", "", TxtPLAccNo.Text, CmbPLAccName.Text, -TPL})
            For Each L As Object() In Lines
                Dim cmd As New OleDbCommand("Insert Into Vou" & Brn_NO & " (OriFTYPE , FTYPE , ONUMBER , CODE2 , FDATE , FCODE , FNAME , TCODE , TNAME , AMOUNT , USER_NO , USERNAME , REMARK , DocTypeName , FixExcName , U_DATE_A , U_TIME_A) Values ('018' , '018' , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ?)", cn)
                ' The fifteen values must follow the insert's column order, because OLE DB matches
                ' the ? markers by position. The form's caption becomes DocTypeName and the
                ' asset's name becomes FixExcName.
                For Each v As Object In New Object() {TDocNo, TLoc, TDate, Trim(L(0)), Trim(L(1)), Trim(L(2)), Trim(L(3)), L(4), USERNO, If(USERNAME, ""), Trim(TxtRemark.Text), Trim(Me.Text), Trim(Combaccname.Text), Now.Date, Now}
                    cmd.Parameters.AddWithValue("?", v)
                Next
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                ' Each line moves its account and the account's parents, as the journal's save does.
                If Trim(L(0)) <> "" Then ADD_ACC_MOVMENT(Trim(L(0)), L(4), 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0) Else ADD_ACC_MOVMENT(Trim(L(2)), 0, L(4), "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
            Next
            cn.Close()
            ' The register entry carries the voucher number and location, the cost as a negative
            ' amount, and the depreciation taken from the depreciation box.
            Save_AddRem_asset("036", CStr(TDocNo), Trim(Txtaccno.Text), Trim(Combaccname.Text), P_PARENT_ACCNO(Trim(Txtaccno.Text)), "", -TCost, TDate, 0, TDep, Trim(TxtRemark.Text), TLoc, USERNO, If(USERNAME, ""), Now, Now, Now, Now)
            MsgBox("تم حفظ القيد رقم " & TDocNo & vbCrLf & "Saved, voucher No. " & TDocNo, MsgBoxStyle.Information, "رسالة .. Message")
            Me.Close()
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form36_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ' Takes the handler's name as an argument, because reflection inside this helper would
        ' name ShowErr itself.
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
