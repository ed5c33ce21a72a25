Imports System.Data.OleDb

''' <summary>
''' Statement of account. StatmentReport lists the account's voucher lines (VOU table of the
''' branch) after an opening-balance line, in the journal-entries layout (JeDes01 / JeData), and
''' shows them in Form8. Form45 (codes 701, 706) returns a picked account into Combaccname and
''' Txtaccno (Txtdbaccno); Form62 (code 701) returns a condition into TxtSqlCond.
''' </summary>
Public Class Form7
    Dim AccTbl As New DataTable

    ''' <summary>
    ''' Runs once when the form opens. When LANG is 1 it switches the captions to English and turns
    ''' off right-to-left layout. It then loads the account list and the location checkboxes into
    ''' GRB3. Setting ChkAllLocs last lets its CheckedChanged handler tick the checkboxes that
    ''' already exist at that moment.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            If LANG = 1 Then
                ' The caption is replaced only when it is blank or still holds the default
                ' caption, so a title given to the form before it is shown is kept.
                If Trim(Me.Text) = "" Or Me.Text = "كشف حساب" Then Me.Text = "Statement of account"
                GRB1.Text = "Account"
                Lbl1.Text = "Account No."
                GRB2.Text = "Period"
                RdAll.Text = "Full period"
                RdInd.Text = "Period"
                Lbl2.Text = "From"
                Lbl3.Text = "To"
                ChkAllLocs.Text = "All locations"
                GRB3.Text = "Locations"
                ChkCond.Text = "Apply condition"
                BtnCond.Text = "Set condition"
                BtnShow.Text = "Show statement"
                BtnExit.Text = "Exit"
                Me.RightToLeft = Windows.Forms.RightToLeft.No
            End If
            FillAccList()
            FillGrbWithLocsAsChk(GRB3, True, True, True)
            ChkAllLocs.Checked = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form7_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Reloads AccTbl and the name combo together from the branch's Cod table, keeping only rows
    ''' with DSECONDRY = 0. The connection is never opened here because OleDbDataAdapter.Fill opens
    ''' a closed connection itself and closes it again.
    ''' </summary>
    Private Sub FillAccList()
        Dim Cn As New OleDbConnection(SqlProviderStr)
        Dim Da As New OleDbDataAdapter("SELECT DCODE1 , DNAME FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0 ORDER BY DCODE1 ", Cn)
        AccTbl = New DataTable("AccTbl")
        Da.Fill(AccTbl)
        Da.Dispose()
        Cn.Close()
        ' The combo is cleared before refilling so that item i always matches AccTbl row i.
        ' Combaccname_SelectedIndexChanged depends on that match.
        Combaccname.Items.Clear()
        For I As Integer = 0 To AccTbl.Rows.Count - 1
            Combaccname.Items.Add(AccTbl.Rows(I).Item("DNAME").ToString)
        Next
    End Sub

    Private Sub Combaccname_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Combaccname.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is picked, for example after free typing. The upper
        ' bound keeps the index inside the current AccTbl.
        If Combaccname.SelectedIndex >= 0 And Combaccname.SelectedIndex < AccTbl.Rows.Count Then
            Txtaccno.Text = AccTbl.Rows(Combaccname.SelectedIndex).Item("DCODE1").ToString
        End If
    End Sub

    ''' <summary>
    ''' A typed account number brings its name.
    ''' </summary>
    Private Sub Txtaccno_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Txtaccno.Leave
        If Trim(Txtaccno.Text) = "" Then Exit Sub
        For I As Integer = 0 To AccTbl.Rows.Count - 1
            ' Both sides are trimmed before comparing. The first match in DCODE1 order wins, and
            ' if no code matches, the name box is left unchanged.
            If Trim(AccTbl.Rows(I).Item("DCODE1").ToString) = Trim(Txtaccno.Text) Then
                Combaccname.Text = AccTbl.Rows(I).Item("DNAME").ToString
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Form45's code 706 puts the picked number into Txtdbaccno.
    ''' </summary>
    Private Sub Txtdbaccno_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Txtdbaccno.TextChanged
        ' Only non-blank values are copied, so clearing Txtdbaccno keeps the account number
        ' already in Txtaccno.
        If Trim(Txtdbaccno.Text) <> "" Then Txtaccno.Text = Trim(Txtdbaccno.Text)
    End Sub

    ''' <summary>
    ''' Opens Form45 without waiting for it and disables MDIParent1 and this form's MDI parent, so
    ''' the picker is the only window the user can work in. Nothing in this method enables them
    ''' again.
    ''' </summary>
    Private Sub BtnAccSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAccSearch.Click
        Try
            form6list = 701
            Form45.searchTxt.Text = ""
            Form45.searchTxt.Focus()
            Form45.searchTxt.Select()
            MDIParent1.Enabled = False
            Form45.Show()
            If Me.MdiParent IsNot Nothing Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub RdAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RdAll.CheckedChanged, RdInd.CheckedChanged
        ' One handler serves both radio buttons. Toggling raises CheckedChanged on each of them,
        ' and the branch is chosen by whichever button is now checked. The full period clears both
        ' dates. The period option seeds both dates with today, which gives a one-day range.
        If RdAll.Checked = True Then
            MskFrom.Enabled = False
            MskTo.Enabled = False
            MskFrom.Text = ""
            MskTo.Text = ""
        ElseIf RdInd.Checked = True Then
            MskFrom.Enabled = True
            MskTo.Enabled = True
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
            MskFrom.Focus()
        End If
    End Sub

    Private Sub ChkAllLocs_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkAllLocs.CheckedChanged
        ' Only CheckBox children of GRB3 are changed, and each one takes the state of ChkAllLocs,
        ' so unticking it unticks every location.
        For Each RdBtn As Control In GRB3.Controls
            If TypeOf RdBtn Is CheckBox Then CType(RdBtn, CheckBox).Checked = ChkAllLocs.Checked
        Next
    End Sub

    Private Sub ChkCond_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkCond.CheckedChanged
        ' Unticking also empties the condition. StatmentReport applies TxtSqlCond only when
        ' ChkCond is ticked and the text is non-blank.
        BtnCond.Enabled = ChkCond.Checked
        If ChkCond.Checked = False Then TxtSqlCond.Text = ""
    End Sub

    Private Sub BtnCond_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCond.Click
        Try
            ' TCondNo 701 marks the condition Form62 will return as belonging to this form. The
            ' field list comes from the JeDes01 rows with Task '102', using HeadA captions when
            ' LANG is 0 and HeadE when it is 1. Any other LANG value leaves CmbFields unfilled.
            TCondNo = 701
            Dim Desfn As String = "JeDes01"
            Form62.TxtDesFile.Text = Desfn.Trim
            If LANG = 0 Then
                FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & Desfn.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
            ElseIf LANG = 1 Then
                FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & Desfn.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
            End If
            Form62.TxtForm.Text = Me.Name.Trim
            ' Hides GRB1, narrows Form62 to 358 and moves GRB2 to the top-left corner, so only the
            ' condition group is visible.
            Form62.GRB1.Visible = False
            Form62.Width = 358
            Form62.GRB2.Left = 3
            Form62.GRB2.Top = 2
            MDIParent1.Enabled = False
            Form62.Show()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Collects every problem into one message before refusing to run. Dates are checked only in
    ''' period mode. If neither radio button is checked, no dates are checked here, and
    ''' StatmentReport falls back to the full period because blank dates fail IsDate.
    ''' </summary>
    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnShow.Click
        Try
            Dim StrE As String = ""
            If Trim(Txtaccno.Text) = "" Then StrE = StrE & " يجب اختيار الحساب .. Choose the account " & vbCrLf
            If RdInd.Checked = True Then
                If IsDate(MskFrom.Text) = False Then StrE = StrE & " التاكد من تاريخ البداية .. Check the start date" & vbCrLf
                If IsDate(MskTo.Text) = False Then StrE = StrE & " التاكد من تاريخ النهاية .. Check the End date" & vbCrLf
            End If
            If StrE <> "" Then
                MsgBox("برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & "Please correct the following selection(s)" & vbCrLf & StrE, MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' The net balance that StatmentReport returns is not used here.
            StatmentReport(Trim(Combaccname.Text), Trim(Txtaccno.Text), RdAll.Checked)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the statement of account TAccNo and shows it in Form8. With TAllPeriod the whole
    ''' file is listed after the opening balance of the account card (DoldAcc1 debit, DoldAcc2
    ''' credit); otherwise only MskFrom..MskTo, and the lines before MskFrom join the opening
    ''' balance. The locations checked in GRB3 and the condition in TxtSqlCond (ChkCond) narrow
    ''' the lines. Returns the closing net balance, credit minus debit as in Cod.CurrNetBlnc.
    ''' </summary>
    Public Function StatmentReport(ByVal TAccName As String, ByVal TAccNo As String, ByVal TAllPeriod As Boolean) As Double
        ' TNet stays 0 until the final sum, so a blank account, a failed temp table or an
        ' exception before the sum all return 0.
        Dim TNet As Double = 0
        Try
            If Trim(TAccNo) = "" Then Return 0
            Dim TFrom As Date = Nothing, TTo As Date = Nothing
            ' The function is Public and checks the dates itself. If either date is invalid it
            ' quietly switches to the full period instead of failing.
            If Not TAllPeriod Then
                If Not (IsDate(MskFrom.Text) And IsDate(MskTo.Text)) Then TAllPeriod = True
            End If
            If Not TAllPeriod Then
                TFrom = DateValue(MskFrom.Text)
                TTo = DateValue(MskTo.Text)
            End If
            Dim TLocs As String = GetLocsCond(ChkAllLocs, GRB3)
            ' The location filter gets a leading And so it can be appended to every WHERE clause,
            ' including those built in SumBefore and InsertLines.
            If TLocs <> "" Then TLocs = " And " & TLocs

            Dim Cn As New OleDbConnection(SqlProviderStr)
            ' One opened connection is shared by every query and helper below. It must stay open
            ' until the final sum, which comes before the Cn.Close near the end.
            Cn.Open()

            ' Opening balance: the account card, plus the lines before the period.
            Dim TOpenDb As Double = 0, TOpenCr As Double = 0
            Dim Da As New OleDbDataAdapter("SELECT DNAME , DoldAcc1 , DoldAcc2 FROM Cod" & Brn_NO & " WHERE DCODE1 = ? ", Cn)
            Da.SelectCommand.Parameters.AddWithValue("?", Trim(TAccNo))
            Dim Dt As New DataTable("CustTbl")
            Da.Fill(Dt)
            ' If the account has no card row, both opening amounts start at 0 and the name from
            ' the combo is kept.
            If Dt.Rows.Count > 0 Then
                TOpenDb = Val(Dt.Rows(0).Item("DoldAcc1").ToString)
                TOpenCr = Val(Dt.Rows(0).Item("DoldAcc2").ToString)
                If Trim(TAccName) = "" Then TAccName = Dt.Rows(0).Item("DNAME").ToString
            End If
            Da.Dispose()
            ' Adds the lines dated strictly before TFrom: FCODE amounts go to debit and TCODE
            ' amounts to credit. For example, a card with 100 debit and 40 credit, plus earlier
            ' FCODE lines of 250 and TCODE lines of 60, gives an opening of 350 debit and 100
            ' credit.
            If Not TAllPeriod Then
                TOpenDb += SumBefore(Cn, "FCODE", TAccNo, TFrom, TLocs)
                TOpenCr += SumBefore(Cn, "TCODE", TAccNo, TFrom, TLocs)
            End If

            ' A blank name from KillTempFileSql means no temp table is available, so the
            ' connection is closed and the report stops. Otherwise the table is created from the
            ' JeData script in the SqlCreatFiles folder.
            Dim TmpTbl As String = KillTempFileSql("AccStat")
            If Trim(TmpTbl) = "" Then
                Cn.Close()
                MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & " Cannot handle data file ... Finish report ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alarm Message")
                Return 0
            End If
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\JeData.txt").Trim, TmpTbl.Trim)

            ' The opening line is always written with DNum 0 and no U_Time_A. Its FDATE is null
            ' for the full period and TFrom otherwise.
            Dim Cmd As New OleDbCommand("INSERT INTO " & TmpTbl & " (FDATE , AccNo , AccName , Debite , Credite , AMOUNT , REMARK , DNum) VALUES (? , ? , ? , ? , ? , ? , ? , 0)", Cn)
            If TAllPeriod Then
                Cmd.Parameters.AddWithValue("?", DBNull.Value)
            Else
                Cmd.Parameters.AddWithValue("?", TFrom)
            End If
            Cmd.Parameters.AddWithValue("?", Trim(TAccNo))
            Cmd.Parameters.AddWithValue("?", Trim(TAccName))
            Cmd.Parameters.AddWithValue("?", TOpenDb)
            Cmd.Parameters.AddWithValue("?", TOpenCr)
            ' AMOUNT holds the unsigned difference, and the side is carried only by Debite and
            ' Credite. For example, 350 and 100 give an AMOUNT of 250.
            Cmd.Parameters.AddWithValue("?", Math.Abs(TOpenDb - TOpenCr))
            Cmd.Parameters.AddWithValue("?", If(LANG = 0, "رصيد افتتاحي", "Opening balance"))
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()

            ' The account's debit lines (FCODE) and credit lines (TCODE), in the columns Form16
            ' uses for the journal-entries report.
            Dim Str22 As String = "FTYPE  ,CODE2    ,JNUMBER    ,FDATE    ,AccNo    ,AccName  ,Debite    , Credite  ,AMOUNT    ,USER_NO    ,USERNAME    ,SELLER    ,SELLERNAME    ,REMARK    ,REF    ,CHK_NO    ,CHK_DATE    ,BANK_NAME    ,Cost_Center    ,U_DATE_A    ,U_TIME_A    ,U_DATE_E    ,U_TIME_E    ,INVOICE_NO    ,GRegNo    ,Cash_no    ,RestAccNo    ,RestAccName    , GNot01    ,GNot02    ,GNot03    ,GNot04    , DNum ,DoctypeName,FTime    "
            Dim Str23Db As String = "FTYPE    ,CODE2    ,ONUMBER    ,FDATE    ,FCODE    ,FNAME    ,AMOUNT    ,    0     ,AMOUNT    ,USER_NO    ,USERNAME    ,SELLER    ,SELLERNAME    ,REMARK    ,REF    ,CHK_NO    ,CHK_DATE    ,BANK_NAME    ,Cost_Center    ,U_DATE_A    ,U_TIME_A    ,U_DATE_E    ,U_TIME_E    ,INVOICE_NO    ,GRegNo    ,Cash_no    ,RestAccNo    ,RestAccName    , GNot01    ,GNot02    ,GNot03    ,GNot04    , DNum ,DoctypeName,U_Time_A "
            Dim Str23Cr As String = "  FTYPE  ,CODE2    ,ONUMBER    ,FDATE    ,TCODE    ,TNAME    ,0     ,AMOUNT    ,AMOUNT    ,USER_NO    ,USERNAME    ,SELLER    ,SELLERNAME    ,REMARK    ,REF    ,CHK_NO    ,CHK_DATE    ,BANK_NAME    ,Cost_Center    ,U_DATE_A    ,U_TIME_A    ,U_DATE_E    ,U_TIME_E    ,INVOICE_NO    ,GRegNo    ,Cash_no    ,RestAccNo    ,RestAccName    , GNot01    ,GNot02    ,GNot03    ,GNot04    , DNum ,DoctypeName,U_Time_A "
            ' Both passes write into the same column list, so Str22, Str23Db and Str23Cr must keep
            ' the same count and order of columns. A voucher whose FCODE and TCODE are both this
            ' account is inserted twice, once on each side.
            InsertLines(Cn, TmpTbl, Str22, Str23Db, "FCODE", TAccNo, TAllPeriod, TFrom, TTo, TLocs)
            InsertLines(Cn, TmpTbl, Str22, Str23Cr, "TCODE", TAccNo, TAllPeriod, TFrom, TTo, TLocs)

            Dim StrCond As String = ""
            ' The condition is applied to the temp table's columns. A condition that excludes the
            ' opening line also leaves its amounts out of both the returned net and the grid.
            If ChkCond.Checked = True And Trim(TxtSqlCond.Text) <> "" Then StrCond = " Where " & Trim(TxtSqlCond.Text) & " "

            Da = New OleDbDataAdapter("SELECT SUM(Debite) AS SDb , SUM(Credite) AS SCr FROM " & TmpTbl & " " & StrCond, Cn)
            Dt = New DataTable("CustTbl")
            Da.Fill(Dt)
            ' TNet is total credit minus total debit. For example, debits of 350 + 500 and credits
            ' of 100 + 300 give -450, which is shown as 450 Dr. A SUM over no rows comes back as
            ' DBNull, which Val turns into 0.
            If Dt.Rows.Count > 0 Then TNet = Val(Dt.Rows(0).Item("SCr").ToString) - Val(Dt.Rows(0).Item("SDb").ToString)
            Da.Dispose()
            Cn.Close()

            ' The grid is built from the same temp table with the same StrCond, so its rows agree
            ' with the balance in the label.
            RepGridBuiltSql("JeDes", "JeDes", "01", TmpTbl.Trim, TmpTbl.Trim, 2, "", StrCond, " ORDER BY FDATE ASC , U_Time_A Asc , DNum Asc")
            Form8.TXTCURRLEVEL.Text = 1
            Form8.Txtsmn.Text = 0
            Form8.TxtTemp.Text = TmpTbl.Trim
            ' The amount is shown unsigned with DECIMAL_NO decimals. A negative net is marked as
            ' debit, a positive net as credit, and zero gets no mark.
            Dim TBalText As String = FormatNumber(Math.Abs(TNet), DECIMAL_NO)
            If LANG = 0 Then
                Form8.Text = "كشف حساب : " & Trim(TAccName)
                Form8.Lbl1.Text = "كشف حساب : " & Trim(TAccName) & " (" & Trim(TAccNo) & ")" & If(TAllPeriod, " عن كامل الفترة", " عن الفترة من " & TFrom.ToShortDateString & " الي " & TTo.ToShortDateString) & "  ..  الرصيد : " & TBalText & If(TNet < 0, " مدين", If(TNet > 0, " دائن", ""))
            Else
                Form8.Text = "Statement of account : " & Trim(TAccName)
                Form8.Lbl1.Text = "Statement of account : " & Trim(TAccName) & " (" & Trim(TAccNo) & ")" & If(TAllPeriod, " for the full period", " from " & TFrom.ToShortDateString & " to " & TTo.ToShortDateString) & "  ..  Balance : " & TBalText & If(TNet < 0, " Dr", If(TNet > 0, " Cr", ""))
            End If
            Form8.MdiParent = MDIParent1
            Form8.Show()
            Form8.WindowState = FormWindowState.Normal
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
        ' The return sits after the Try block, so after a caught error the caller still gets
        ' whatever TNet held at that point.
        Return TNet
    End Function

    Private Function SumBefore(ByVal Cn As OleDbConnection, ByVal TSide As String, ByVal TAccNo As String, ByVal TFrom As Date, ByVal TLocs As String) As Double
        ' TSide is a column name written into the SQL text. OleDb binds "?" by position, so the
        ' parameters must be added in the same order as the placeholders: account first, then
        ' date. FDATE < TFrom here and FDATE >= TFrom in InsertLines meet exactly at the boundary,
        ' so no line is counted twice or left out.
        Dim Da As New OleDbDataAdapter("SELECT SUM(AMOUNT) AS SS FROM VOU" & Brn_NO & " WHERE " & TSide & " = ? And FDATE < ? " & TLocs, Cn)
        Da.SelectCommand.Parameters.AddWithValue("?", Trim(TAccNo))
        Da.SelectCommand.Parameters.AddWithValue("?", TFrom)
        Dim Dt As New DataTable("CustTbl")
        Da.Fill(Dt)
        Da.Dispose()
        If Dt.Rows.Count > 0 Then Return Val(Dt.Rows(0).Item("SS").ToString)
        Return 0
    End Function

    Private Sub InsertLines(ByVal Cn As OleDbConnection, ByVal TmpTbl As String, ByVal TCols As String, ByVal TSel As String, ByVal TSide As String, ByVal TAccNo As String, ByVal TAllPeriod As Boolean, ByVal TFrom As Date, ByVal TTo As Date, ByVal TLocs As String)
        ' The placeholder order is account, then the from date, then the to date, and the
        ' parameters below follow it. Both date bounds are inclusive, and in full-period mode only
        ' the account parameter is added.
        Dim SSQL As String = "INSERT INTO " & TmpTbl & " (" & TCols & ") SELECT " & TSel & " FROM VOU" & Brn_NO & " WHERE " & TSide & " = ? "
        If Not TAllPeriod Then SSQL = SSQL & " And FDATE >= ? And FDATE <= ? "
        SSQL = SSQL & TLocs & " Order by ONumber "
        Dim Cmd As New OleDbCommand(SSQL, Cn)
        Cmd.Parameters.AddWithValue("?", Trim(TAccNo))
        If Not TAllPeriod Then
            Cmd.Parameters.AddWithValue("?", TFrom)
            Cmd.Parameters.AddWithValue("?", TTo)
        End If
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
    End Sub

End Class
