' Builds a detailed VAT movement report for one branch: the detail routine validates the
' selections, creates a fresh temporary SQL table, fills it from the branch's voucher,
' sales-invoice and purchase-invoice tables, then hands that table to Form8 for display. Its SQL
' filters are assembled as text from the Name of each checked CheckBox in GRB1 (used as Oriftype
' values) and GRB2 (used as VatClassNo, RestAccNo and VAT-account values), so those control names
' must equal the stored codes. The four group handlers only set the Checked state of fixed sets of
' child checkboxes, which decides what the detail routine later reads. Prg1 is shown at the start
' and hidden only after a full run.
Imports System.Data.OleDb
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in a fixed order: validate, create the temp table, build the filter strings, copy
    ''' voucher rows, copy invoice rows, then open the report. Validation or temp-table failure
    ''' exits with a message before any SQL runs; a SQL exception passes out of the method after the
    ''' Finally block closes both connections.
    ''' </summary>
    Private Sub BtnDetailExe_Click()

        Prg1.Visible = True : Prg1.Minimum = 0 : Prg1.Maximum = 100 : Prg1.Value = 0

        ' Defaulting to RdAll means no date checks below and no date filter later.
        If Not RdAll.Checked And Not RdInd.Checked Then
            RdAll.Checked = True
        End If

        Dim TheMsg As String = ""
        Dim DocTypes As String = ""
        Dim ChkGrp1 As Boolean = False
        Dim ChkGrp2 As Boolean

        ' Only direct children of GRB1 are inspected, and the loop stops at the first checked
        ' CheckBox found.
        For Each Ctl As Object In GRB1.Controls
            If TypeOf Ctl Is CheckBox Then
                If Ctl.Checked = True Then
                    ChkGrp1 = True
                    Exit For
                End If
            End If
        Next
        ' Messages are accumulated rather than shown at once, so the user sees every problem in
        ' one box.
        If ChkGrp1 = False Then
            TheMsg = TheMsg & Trim(T88ErrStr01) & vbCrLf
        End If

        ChkGrp2 = False
        For Each Ctl As Object In GRB2.Controls
            If TypeOf Ctl Is CheckBox Then
                If Ctl.Checked = True Then
                    ChkGrp2 = True
                    Exit For
                End If
            End If
        Next
        If ChkGrp2 = False Then
            TheMsg = TheMsg & Trim(T88ErrStr06) & vbCrLf
        End If

        Prg1.Value = 10
        If RdInd.Checked Then
            ' Each date is parsed only when both boxes are filled, so a blank box produces a
            ' single message instead of parse errors too.
            If Trim(MskFROM.Text) = "" Or Trim(MskTO.Text) = "" Then
                TheMsg = TheMsg & Trim(T88ErrStr02) & vbCrLf
            Else
                If Not IsDate(MskFROM.Text) Then
                    TheMsg = TheMsg & Trim(T88ErrStr03) & vbCrLf
                End If
                If Not IsDate(MskTO.Text) Then
                    TheMsg = TheMsg & Trim(T88ErrStr04) & vbCrLf
                End If
            End If
        End If

        ' T88ErrStr05 becomes the heading above the collected messages; RightAlign suits the
        ' Arabic text. Exiting here leaves Prg1 visible at 10.
        If Trim(TheMsg) <> "" Then
            TheMsg = Trim(T88ErrStr05) & vbCrLf & TheMsg
            MessageBox.Show(TheMsg, "رساله تنبيه .. Alert Message", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub

        End If

        Prg1.Value = 25
        ' A blank name from KillTempFileSql aborts the report. Otherwise the table is created from
        ' the DVSDATA.txt script under Sfiles_PATH\SqlCreatFiles, so every target column named in
        ' the INSERTs below must exist in that script.
        Dim TheVatTmpName As String = KillTempFileSql("DVSDATA")
        If Trim(TheVatTmpName) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim + "\SqlCreatFiles\DVSDATA.txt").Trim, TheVatTmpName.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
            Exit Sub
        End If

        Dim TmprtnTran As String = ""
        Dim RtnTran As String = ""
        Dim RtnTran2 As String = ""
        Dim RtnTran3 As String = ""
        ' Each checked box adds its Name to an OR chain; boxes named X and Y give "  Oriftype =
        ' 'X'  Or  Oriftype = 'Y'", which is wrapped in parentheses further down.
        For Each GrpObj As Object In GRB1.Controls
            If TypeOf GrpObj Is CheckBox Then
                If GrpObj.Checked = True Then
                    If TmprtnTran = "" Then
                        TmprtnTran = TmprtnTran & "  Oriftype = '" & Trim(CStr(GrpObj.name)) & "' "
                    Else
                        TmprtnTran = TmprtnTran & " Or  Oriftype = '" & Trim(CStr(GrpObj.name)) & "'"
                    End If
                End If
            End If
        Next

        ' One pass over GRB2 builds three parallel predicates from the same names: VatClassNo for
        ' the invoice tables, RestAccNo for voucher lines, and Fcode/Tcode against the account
        ' number GetVatAccNoFromVatNo returns for each name.
        For Each GrpObj1 As Object In GRB2.Controls
            If TypeOf GrpObj1 Is CheckBox Then
                If GrpObj1.Checked = True Then
                    If RtnTran = "" Then
                        RtnTran = RtnTran & "  VatClassNo = '" & Trim(CStr(GrpObj1.name)) & "' "
                    Else
                        RtnTran = RtnTran & " Or  VatClassNo = '" & Trim(CStr(GrpObj1.name)) & "'"
                    End If
                    If RtnTran2 = "" Then
                        RtnTran2 = RtnTran2 & "  RestAccNo = '" & Trim(CStr(GrpObj1.name)) & "' "
                    Else
                        RtnTran2 = RtnTran2 & " Or  RestAccNo = '" & Trim(CStr(GrpObj1.name)) & "'"
                    End If
                    If RtnTran3 = "" Then
                        RtnTran3 = RtnTran3 & "  Fcode = '" & GetVatAccNoFromVatNo(Trim(CStr(GrpObj1.name))) & "' or Tcode = '" & GetVatAccNoFromVatNo(Trim(CStr(GrpObj1.name))) & "' "
                    Else
                        RtnTran3 = RtnTran3 & " Or  Fcode = '" & GetVatAccNoFromVatNo(Trim(CStr(GrpObj1.name))) & "' or Tcode = '" & GetVatAccNoFromVatNo(Trim(CStr(GrpObj1.name))) & "' "
                    End If
                End If
            End If
        Next
        ' The parentheses make each OR chain bind before the And terms appended to it.
        If TmprtnTran <> "" Then
            TmprtnTran = "(" & TmprtnTran & ")"
        End If
        If RtnTran <> "" Then
            RtnTran = "(" & RtnTran & ")"
        End If
        If RtnTran2 <> "" Then
            RtnTran2 = "(" & RtnTran2 & ")"
        End If
        If RtnTran3 <> "" Then
            RtnTran3 = "(" & RtnTran3 & ")"
        End If

        Prg1.Value = 40
        ' The same range is appended to all four predicates. DateValue keeps only the date part
        ' and the format writes month first with 00:00:00, so day 5 of month 3 becomes 03/05
        ' followed by the year and midnight.
        If RdInd.Checked Then
            If TmprtnTran = "" Then
                TmprtnTran = TmprtnTran & "  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                TmprtnTran = TmprtnTran & " And  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            End If
            If RtnTran = "" Then
                RtnTran = RtnTran & "  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                RtnTran = RtnTran & " And  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            End If
            If RtnTran2 = "" Then
                RtnTran2 = RtnTran2 & "  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <= '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                RtnTran2 = RtnTran2 & " And  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            End If
            If RtnTran3 = "" Then
                RtnTran3 = RtnTran3 & "  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                RtnTran3 = RtnTran3 & " And  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            End If
        End If

        Dim BlnCrtVouTyp As Boolean = True
        ' The leading And lets TmprtnTran follow "VatClassNo <> ''" directly in the invoice
        ' queries; RtnTran gets its And where it is used.
        If Trim(TmprtnTran) <> "" Then
            TmprtnTran = " And " & TmprtnTran & " "
        End If

        Prg1.Value = 55

        Dim CodesArr2 As New List(Of String)
        CodesArr2.Clear() : CodesArr2 = GetAllVatAccNo(Brn_NO)
        Dim ConStr As New OleDbConnection
        Dim ConStr2 As New OleDbConnection
        Dim StrInsertSql As String = ""
        Dim StrInsertSql2 As String = ""
        Dim InsertStr As String
        Dim InsertCmd As New OleDbCommand
        Dim InsertTData2 As New OleDbDataAdapter
        Dim InsertDs2 As New DataTable

        Try
        ConStr = New OleDbConnection(SqlProviderStr)
        ConStr.Open()
        ConStr2 = New OleDbConnection(SqlProviderStr)
        ConStr2.Open()

        ' ConStr2 only reads the distinct voucher numbers of OriFType '018'; every INSERT runs on
        ' ConStr. Each voucher number then gets four INSERTs.
        InsertTData2 = New OleDbDataAdapter("SELECT Distinct ONumber FROM Vou" & Brn_NO & " Where OriFType = '018' ", ConStr2)
        InsertTData2.Fill(InsertDs2)
        If InsertDs2.Rows.Count > 0 Then
            For T2 As Integer = 0 To InsertDs2.Rows.Count - 1
                ' Source and target lists pair up by position (ONumber to DNUMBER, RestAccNo to
                ' VatClassNo, etc.), and the literal 3 is stored in VReCalc for every voucher row.
                StrInsertSql = " OriFtype , Ftype , DocTypeName , ONumber , FDATE  , AMOUNT   , RestAccNo , RestAccName , SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 ,   3     "
                StrInsertSql2 = "   OriFtype , Ftype , DoctypeName , DNUMBER , FDATE  , AMOUNTCr , VatClassNo, VatClassName, SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 , VReCalc "
                ' The four INSERTs form a matrix: an empty FCode sends the amount to the
                ' credit-side columns and an empty TCode to the debit side, while a RestAccNo
                ' match without a VAT-account match fills AMOUNTCr/AMOUNTDb and the reverse fills
                ' Recebt/Paid. This one takes empty FCode with a RestAccNo match. ONumber is
                ' inserted unquoted.
                InsertStr = "INSERT INTO " & TheVatTmpName.Trim & " (" & StrInsertSql2 & ") SELECT " & StrInsertSql & " FROM Vou" & Brn_NO & " Where  OriFtype = '018' And ONumber = " & Trim(InsertDs2.Rows(T2).Item("ONumber").ToString) & " And FCode = '' And TCode <> '' And (" & RtnTran2 & " And Not (" & RtnTran3 & ")) order by DNum Asc "
                InsertCmd = New OleDbCommand(InsertStr, ConStr)
                InsertCmd.ExecuteNonQuery()
                InsertCmd.Dispose()

                StrInsertSql = " OriFtype , Ftype , DocTypeName , ONumber , FDATE  , AMOUNT   , RestAccNo , RestAccName , SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 ,   3     "
                StrInsertSql2 = "   OriFtype , Ftype , DoctypeName , DNUMBER , FDATE  , AMOUNTDb , VatClassNo, VatClassName, SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 , VReCalc "
                ' Debit-side base amount: FCode filled, TCode empty, RestAccNo matched and the VAT
                ' accounts not matched, stored in AMOUNTDb.
                InsertStr = "INSERT INTO " & TheVatTmpName.Trim & " (" & StrInsertSql2 & ") SELECT " & StrInsertSql & " FROM Vou" & Brn_NO & " Where  OriFtype = '018' And ONumber = " & Trim(InsertDs2.Rows(T2).Item("ONumber").ToString) & " And FCode <> '' And TCode = '' And (" & RtnTran2 & " And Not " & RtnTran3 & ") order by DNum Asc "
                InsertCmd = New OleDbCommand(InsertStr, ConStr)
                InsertCmd.ExecuteNonQuery()
                InsertCmd.Dispose()

                StrInsertSql = " OriFtype , Ftype , DocTypeName , ONumber , FDATE  , AMOUNT   , RestAccNo , RestAccName , SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 ,   3     "
                StrInsertSql2 = "   OriFtype , Ftype , DoctypeName , DNUMBER , FDATE  , Recebt   , VatClassNo, VatClassName, SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 , VReCalc "
                ' Credit-side VAT amount: FCode empty, a VAT-account match without a RestAccNo
                ' match, stored in Recebt.
                InsertStr = "INSERT INTO " & TheVatTmpName.Trim & " (" & StrInsertSql2 & ") SELECT " & StrInsertSql & " FROM Vou" & Brn_NO & " Where  OriFtype = '018' And ONumber = " & Trim(InsertDs2.Rows(T2).Item("ONumber").ToString) & " And FCode = '' And TCode <> '' And (" & RtnTran3 & " And Not " & RtnTran2 & ") order by DNum Asc "
                InsertCmd = New OleDbCommand(InsertStr, ConStr)
                InsertCmd.ExecuteNonQuery()
                InsertCmd.Dispose()

                StrInsertSql = " OriFtype , Ftype , DocTypeName , ONumber , FDATE  , AMOUNT   , RestAccNo , RestAccName , SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 ,   3     "
                StrInsertSql2 = "   OriFtype , Ftype , DoctypeName , DNUMBER , FDATE  , Paid     , VatClassNo, VatClassName, SELLERNAME , REMARK , REF , USER_NO , USERNAME , U_DATE_A, U_TIME_A, U_DATE_E, U_TIME_E, DNum , FCode , FName, TCode , TName , Code2 , VReCalc "
                ' Debit-side VAT amount: TCode empty, a VAT-account match without a RestAccNo
                ' match, stored in Paid.
                InsertStr = "INSERT INTO " & TheVatTmpName.Trim & " (" & StrInsertSql2 & ") SELECT " & StrInsertSql & " FROM Vou" & Brn_NO & " Where  OriFtype = '018' And ONumber = " & Trim(InsertDs2.Rows(T2).Item("ONumber").ToString) & " And FCode <> '' And TCode = '' And (" & RtnTran3 & " And Not " & RtnTran2 & ") order by DNum Asc "
                InsertCmd = New OleDbCommand(InsertStr, ConStr)
                InsertCmd.ExecuteNonQuery()
                InsertCmd.Dispose()
            Next
        End If
        ' ConStr2 is no longer needed once the numbers are read; the second Close in Finally is
        ' allowed by OleDbConnection.
        InsertDs2.Clear() : InsertTData2.Dispose()
        ConStr2.Close()
        Prg1.Value = 70

        ' Sales invoice AMOUNT goes into AMOUNTCr and VatAmnt into Recebt; the next INSERT puts
        ' the purchase invoices' AMOUNT into AMOUNTDb and VatAmnt into Paid, as BtnExe does.
        StrInsertSql = " OriFtype , Ftype , DocTypeName , ONumber , FDATE  , AMOUNT   , VatClassNo , VatClassName , SELLER     , DocNotes , DocRef , USER_NO , UserName , VatAmnt, UDATEA   , UTIMEA   , UDATEE   , UTIMEE   , DNum , VatAccNo , VatAccName , Code2 "
        StrInsertSql2 = "   OriFtype , Ftype , DoctypeName , DNUMBER , FDATE  , AMOUNTCr , VatClassNo , VatClassName , SELLERNAME , REMARK   ,  REF   , USER_NO , USERNAME ,  Recebt, U_DATE_A , U_TIME_A , U_DATE_E , U_TIME_E , DNum , VatAccNo , VatAccName , Code2 "
        ' Sales invoices with a VAT class pass through both the document-type filter (with its own
        ' leading And) and the VAT-class filter.
        InsertStr = "INSERT INTO " & TheVatTmpName.Trim & " (" & StrInsertSql2 & ") SELECT " & StrInsertSql & " FROM SalInv" & Brn_NO & " Where VatClassNo <> '' " & TmprtnTran & " And " & RtnTran & "  "
        InsertCmd = New OleDbCommand(InsertStr, ConStr)
        InsertCmd.ExecuteNonQuery()
        InsertCmd.Dispose()
        Prg1.Value = 80

        StrInsertSql = " OriFtype , Ftype , DocTypeName , ONumber , FDATE  , AMOUNT   , VatClassNo , VatClassName , SELLER     , DocNotes , DocRef , USER_NO , UserName , VatAmnt, UDATEA   , UTIMEA   , UDATEE   , UTIMEE   , DNum , VatAccNo , VatAccName , Code2 "
        StrInsertSql2 = "   OriFtype , Ftype , DoctypeName , DNUMBER , FDATE  , AMOUNTDb , VatClassNo , VatClassName , SELLERNAME , REMARK   ,  REF   , USER_NO , USERNAME ,  Paid  , U_DATE_A , U_TIME_A , U_DATE_E , U_TIME_E , DNum , VatAccNo , VatAccName , Code2 "
        InsertStr = "INSERT INTO " & TheVatTmpName.Trim & " (" & StrInsertSql2 & ") SELECT " & StrInsertSql & " FROM PurInv" & Brn_NO & " Where VatClassNo <> '' " & TmprtnTran & " And " & RtnTran & "  "
        InsertCmd = New OleDbCommand(InsertStr, ConStr)
        InsertCmd.ExecuteNonQuery()
        InsertCmd.Dispose()
        Finally
        ConStr.Close()
        ConStr2.Close()
        End Try
        Prg1.Value = 90
        Prg1.Refresh()

        Form8.MdiParent = MDIParent1
        ' The same temp table name is passed as both table arguments, and rows are shown by date,
        ' then entry time, then DNum.
        RepGridBuilt01("DvsDes", "DvsDes", "01", TheVatTmpName.Trim, TheVatTmpName.Trim, 2, "", " ORDER BY FDATE ASC , U_Time_A Asc , DNum Asc")
        Form8.TXTCURRLEVEL.Text = 1
        Form8.TXTHLEVEL.Text = 0
        Form8.Txtsmn.Text = 0
        ' LANG 0 selects the Arabic caption; any other value gives English.
        If LANG = 0 Then
            Form8.Text = "تقرير حركة الضريبة تفصيلي "
        Else
            Form8.Text = "Detailed Tax Report"
        End If
        ' RdAll was defaulted above when neither radio was set, so one of these branches always
        ' sets Lbl1.
        If RdAll.Checked Then
            If LANG = 0 Then
                Form8.Lbl1.Text = " تقرير حركة الضريبة تفصيلي عن الفتره : كامله "
            Else
                Form8.Lbl1.Text = "Detailed Tax Report for the Period: Full"
            End If
        ElseIf RdInd.Checked Then
            If LANG = 0 Then
                Form8.Lbl1.Text = " تقرير حركة الضريبة تفصيلي عن  :    الفترة : من " & Trim(MskFROM.Text) & " الي " & Trim(MskTO.Text)
            Else
                Form8.Lbl1.Text = " Detailed Tax Report:    Date From " & Trim(MskFROM.Text) & " To " & Trim(MskTO.Text)
            End If
        End If

        ' The bar never reaches 100 before it is hidden.
        Prg1.Value = 95
        Prg1.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors ChkS01 into its five boxes; each assignment raises that box's own CheckedChanged.
    ''' </summary>
    Private Sub ChkS01_CheckedChanged(sender As Object, e As EventArgs) Handles ChkS01.CheckedChanged
        If Not ChkS01.Checked Then
            ChkRVat0101.Checked = False : ChkRVat0102.Checked = False
            ChkRVat0103.Checked = False : ChkRVat0104.Checked = False : ChkRVat0105.Checked = False
        ElseIf ChkS01.Checked Then
            ChkRVat0101.Checked = True : ChkRVat0102.Checked = True
            ChkRVat0103.Checked = True : ChkRVat0104.Checked = True : ChkRVat0105.Checked = True
        End If
    End Sub

    Private Sub ChkS02_CheckedChanged(sender As Object, e As EventArgs) Handles ChkS02.CheckedChanged
        If Not ChkS02.Checked Then
            ChkPVat0201.Checked = False : ChkPVat0202.Checked = False
            ChkPVat0203.Checked = False : ChkPVat0204.Checked = False : ChkPVat0205.Checked = False
        ElseIf ChkS02.Checked Then
            ChkPVat0201.Checked = True : ChkPVat0202.Checked = True
            ChkPVat0203.Checked = True : ChkPVat0204.Checked = True : ChkPVat0205.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing ChkS03 also clears ChkRVat0105, which ChkS01 and ChkS04 share, but checking ChkS03
    ''' does not set it again, so it stays off until ChkS01 is toggled or the box is ticked by hand.
    ''' </summary>
    Private Sub ChkS03_CheckedChanged(sender As Object, e As EventArgs) Handles ChkS03.CheckedChanged
        If Not ChkS03.Checked Then
            ChkCashSale.Checked = False : ChkCreditSale.Checked = False : ChkCashReSale.Checked = False : ChkCreditReSale.Checked = False : ChkRVat0105.Checked = False
        ElseIf ChkS03.Checked Then
            ChkCashSale.Checked = True : ChkCreditSale.Checked = True : ChkCashReSale.Checked = True : ChkCreditReSale.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ChkS03 for the purchase boxes, including clearing the shared ChkRVat0105
    ''' only on uncheck.
    ''' </summary>
    Private Sub ChkS04_CheckedChanged(sender As Object, e As EventArgs) Handles ChkS04.CheckedChanged
        If Not ChkS04.Checked Then
            ChkCashPur.Checked = False : ChkCreditPur.Checked = False : ChkCashRePur.Checked = False : ChkCreditRePur.Checked = False : ChkRVat0105.Checked = False
        ElseIf ChkS04.Checked Then
            ChkCashPur.Checked = True : ChkCreditPur.Checked = True : ChkCashRePur.Checked = True : ChkCreditRePur.Checked = True
        End If
    End Sub

End Class
