Imports System.Data.OleDb

Public Class Form90
    ' Accrual entries: an amount spread evenly over a number of months, one journal voucher per
    ' month (debit account against credit account) dated from the start date on.

    Private Sub Form90_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            For Each cmb As ComboBox In New ComboBox() {CmbDbAcc, CmbCrAcc}
                ' Both account lists show the same accounts, those with DSECONDRY = 0, in DNum
                ' order. The name column they display depends on LANG.
                GFILL_cmbbox("", "Select * from COD" & Brn_NO & " WHERE DSECONDRY = 0 Order by DNum Asc", If(LANG = 0, "Dname", "Dname2"), cmb)
            Next
            MskFDATE.Text = Format(Now.Date, "dd/MM/yyyy")
        Catch ex As Exception
            ShowErr(ex, "Form90_Load")
        End Try
    End Sub

    Private Sub CmbDbAcc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDbAcc.SelectedIndexChanged, CmbCrAcc.SelectedIndexChanged
        Try
            Dim cn As New OleDbConnection(SqlProviderStr)
            ' The name is matched against both language columns, so the lookup works whichever
            ' language filled the list. Only the first match's DCODE1 is used.
            Dim da As New OleDbDataAdapter("Select DCODE1 From COD" & Brn_NO & " Where DSECONDRY = 0 And (DNAME = ? Or DNAME2 = ?)", cn)
            da.SelectCommand.Parameters.AddWithValue("?", Trim(sender.Text))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(sender.Text))
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            da.Dispose()
            cn.Close()
            ' When no account matches, the number box is left empty, and BtnSave_Click then
            ' refuses to save.
            Dim TNo As String = If(dt.Rows.Count > 0, dt.Rows(0).Item("DCODE1").ToString, "")
            If sender Is CmbDbAcc Then TxtDbAccNo.Text = TNo Else TxtCrAccNo.Text = TNo
        Catch ex As Exception
            ShowErr(ex, "CmbDbAcc_SelectedIndexChanged")
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            Dim N As Integer = Val(TxtMonths.Text), TAmnt As Double = Val(TxtAmount.Text)
            ' Val turns a blank or non-numeric entry into 0, and that fails this check.
            If Trim(TxtDbAccNo.Text) = "" Or Trim(TxtCrAccNo.Text) = "" Or N <= 0 Or TAmnt <= 0 Or Not IsDate(MskFDATE.Text) Then
                MsgBox("برجاء ادخال الحسابات والمبلغ وعدد الاشهر والتاريخ" & vbCrLf & "Enter the accounts, amount, months and date", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' This location code is stored as CODE2 on every line, and vouchers are numbered
            ' separately for each location.
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            ' Example: 1000 over 3 months gives 333.33 for each month, and the last month gets
            ' round(1000 - 666.66, 2) = 333.34.
            Dim Part As Double = Math.Round(TAmnt / N, 2)
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            Dim da As New OleDbDataAdapter("Select Max(ONUMBER) As MNo From Vou" & Brn_NO & " Where OriFTYPE = '018' And CODE2 = ?", cn)
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            da.Dispose()
            ' Numbers continue from the highest '018' voucher of this location. With no such
            ' voucher, MAX is null, Val gives 0 and the first number is 1.
            Dim TDocNo As Integer = Val(dt.Rows(0).Item("MNo").ToString)
            Dim FirstNo As Integer = TDocNo + 1
            For i As Integer = 0 To N - 1
                TDocNo += 1
                ' The last month takes what rounding left over, so the months add up to the amount.
                Dim Amnt As Double = If(i = N - 1, Math.Round(TAmnt - Part * (N - 1), 2), Part)
                ' Each month is added to the start date, not to the previous month. Example:
                ' starting 31/01, the second voucher is dated the last day of February and the
                ' third is back on 31/03.
                Dim TDate As Date = DateValue(MskFDATE.Text).AddMonths(i)
                ' Each voucher gets two lines with the same number, date and amount. The debit
                ' line fills FCODE and FNAME, and the credit line fills TCODE and TNAME.
                For Each L As String() In New String()() {New String() {TxtDbAccNo.Text, CmbDbAcc.Text, "", ""}, New String() {"", "", TxtCrAccNo.Text, CmbCrAcc.Text}}
                    Dim cmd As New OleDbCommand("Insert Into Vou" & Brn_NO & " (OriFTYPE , FTYPE , ONUMBER , CODE2 , FDATE , FCODE , FNAME , TCODE , TNAME , AMOUNT , USER_NO , USERNAME , REMARK , DocTypeName , U_DATE_A , U_TIME_A) Values ('018' , '018' , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ?)", cn)
                    ' The 14 values fill the ? placeholders in order, and DocTypeName takes the
                    ' form's title.
                    For Each v As Object In New Object() {TDocNo, TLoc, TDate, Trim(L(0)), Trim(L(1)), Trim(L(2)), Trim(L(3)), Amnt, USERNO, If(USERNAME, ""), Trim(TxtRemark.Text), Trim(Me.Text), Now.Date, Now}
                        cmd.Parameters.AddWithValue("?", v)
                    Next
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                    ' Each line moves its account and the account's parents, as the journal's save does.
                    If Trim(L(0)) <> "" Then ADD_ACC_MOVMENT(Trim(L(0)), Amnt, 0, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0) Else ADD_ACC_MOVMENT(Trim(L(2)), 0, Amnt, "Cod" & Brn_NO & " ", "Cod" & Brn_NO & " ", 0, 0)
                Next
            Next
            cn.Close()
            ' The message reports the range of voucher numbers just written, from the first to the
            ' last.
            LblInfo.Text = "تم حفظ القيود من " & FirstNo & " الي " & TDocNo & vbCrLf & "Vouchers " & FirstNo & " to " & TDocNo & " saved"
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form90_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
