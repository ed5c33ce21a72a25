Imports System.Data.OleDb
''' <summary>
''' Imports customs-clearance invoices from CALL into the branch voucher table, replacing any
''' earlier import of the same range.
''' </summary>
Public Class Form42

    ''' <summary>
    ''' Closing the form calls HomePageShow inside the same error wrapper as every other handler
    ''' here, so an exception from it is reported through ERROR_CODE instead of escaping the close
    ''' event.
    ''' </summary>
    Private Sub Form42_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form42_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The caption is set first because each catch in this form passes Trim(Me.Text) to
            ' ERROR_CODE, so any later failure during Load is already reported under this heading.
            Me.Text = "التخليص الجمركي /  استيراد الفواتير "
            ' GetPath must run before GetLastImportInvo, because GetLastImportInvo exits at once
            ' when TxtDist is blank. In the other order the range boxes would never be filled when
            ' the form opens.
            GetPath()
            GetLastImportInvo()
            ' Both helpers above catch and report their own errors, so a failed query inside them
            ' still lets this assignment run. Only an exception raised directly in Load skips it.
            windno(42) = 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loads the saved source path and tax account from the last row of Path. A blank saved value
    ''' leaves its box unchanged, but the account name is looked up even when the saved account is
    ''' blank.
    ''' </summary>
    Private Sub GetPath()
        Try
            Dim DTBS As New OleDbConnection
            DTBS = New OleDbConnection(SqlProviderStr)
            ' Only StrSave01 and StrSave03 are read. TxtCrAcc therefore gets its value from
            ' GetLastImportInvo, not from this table.
            Dim Da As New OleDbDataAdapter("SELECT StrSave01 , StrSave03  FROM Path ", DTBS)
            Dim DS As New DataTable("CustTbl")
            ' Fill opens the closed connection for the query and closes it again when it finishes.
            ' On an empty Path table it returns zero rows, and none of the boxes change.
            Da.Fill(DS)
            If DS.Rows.Count > 0 Then
                ' Rows.Count - 1 indexes the final row; with three rows it reads row 2. Because
                ' the F10 save in this form updates every row, all rows hold the same value for a
                ' column after such a save.
                If Trim(DS.Rows(DS.Rows.Count - 1).Item("StrSave01").ToString) <> "" Then TxtDist.Text = Trim(DS.Rows(DS.Rows.Count - 1).Item("StrSave01").ToString)
                If Trim(DS.Rows(DS.Rows.Count - 1).Item("StrSave03").ToString) <> "" Then TxtVatAcc.Text = Trim(DS.Rows(DS.Rows.Count - 1).Item("StrSave03").ToString)
                ' The name is looked up from the saved value, not from the text now in TxtVatAcc.
                ' When the saved account is blank, TxtVatAcc keeps its earlier text while the name
                ' box is overwritten by the lookup of an empty string.
                TxtVatAccName.Text = GET_ACCNAME(Trim(DS.Rows(DS.Rows.Count - 1).Item("StrSave03").ToString))
            End If
            ' The adapter is disposed and the connection closed only on the success path; an
            ' exception jumps straight to the catch.
            Da.Dispose()
            DTBS.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Proposes the next range. From is the last ONumber already imported, in ONumber order, so the
    ''' last imported invoice is taken again and replaced; with no earlier import it is 1. To is the
    ''' last DocId in CALL with mcno &gt;= 3, and stays blank when there is none. The whole refresh
    ''' is skipped while the path box is blank; the path text itself is not used in the queries.
    ''' </summary>
    Private Sub GetLastImportInvo()
        Try
            If Trim(TxtDist.Text) = "" Then Exit Sub
            ' Cleared first so a failed query leaves the box blank, which makes Del_InvS skip the
            ' delete and the import buttons stop.
            TxtFrom.Text = ""
            Dim DTBS As New OleDbConnection
            Dim Da As New OleDbDataAdapter
            Dim DS As New DataTable
            DTBS = New OleDbConnection(SqlProviderStr)
            ' The table name is Vou plus the branch number, the same per-branch table both imports
            ' write. CODE2 is compared with Trim(LOC_TYPE & Brn_NO), while the import lines store
            ' LOC_TYPE & Brn_NO untrimmed. The two match only when that concatenation has no
            ' leading or trailing spaces.
            Da = New OleDbDataAdapter("SELECT ONumber  FROM Vou" & Brn_NO & " Where CODE2 = '" & Trim(LOC_TYPE & Brn_NO) & "' AND OriFtype = '018' And FTYPE = '017' order by Onumber", DTBS)
            DS = New DataTable("CustTbl")
            Da.Fill(DS)
            If DS.Rows.Count > 0 Then
                ' Rows come back in ascending ONumber order, so the final row holds the highest
                ' number already imported for this branch. For example, imported ONumbers 5, 6 and
                ' 7 give From 7.
                TxtFrom.Text = Trim(DS.Rows(DS.Rows.Count - 1).Item("Onumber"))
            Else
                ' This happens only when the branch has no imported vouchers at all. With
                ' qualifying CALL DocIds 1 to 4, the proposed range becomes 1 to 4.
                TxtFrom.Text = "1"
            End If
            Da.Dispose()
            DTBS.Close()

            ' If the first query fails, control jumps to the catch before this line. TxtTo then
            ' keeps its earlier text while TxtFrom is blank, and Del_InvS still refuses to run
            ' because TxtFrom is blank.
            TxtTo.Text = ""
            DTBS = New OleDbConnection(SqlProviderStr)
            ' This uses the same mcno >= 3 filter as both import loops. To therefore names a DocId
            ' the import would actually read, unless CALL changes in between.
            Da = New OleDbDataAdapter("SELECT DocId  FROM Call WHERE mcno >= 3 order by DocId", DTBS)
            DS = New DataTable("CustTbl")
            Da.Fill(DS)
            If DS.Rows.Count > 0 Then
                ' For example, with the highest imported ONumber 7 and the highest qualifying
                ' DocId 12, the range is 7 to 12. An import then deletes and rewrites invoice 7
                ' and adds 8 through 12.
                TxtTo.Text = Trim(DS.Rows(DS.Rows.Count - 1).Item("DocId"))
            End If
            Da.Dispose()
            DTBS.Close()
            ' Overwrites whatever is in TxtCrAcc each time the range is refreshed.
            TxtCrAcc.Text = "31101"
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only after the delete command returns without raising. The early Exit Function
    ''' and the catch both leave the implicit return value at the Boolean default.
    ''' </summary>
    Private Function Del_InvS() As Boolean
        Try
            ' The boxes are read at call time, so any number the user typed after
            ' GetLastImportInvo is what gets deleted. With From 7 and To 12, ONumbers 7 through 12
            ' inclusive are removed. With 12 and 7 nothing matches, because no number is both >=
            ' 12 and <= 7, and the import query then reads no rows either. Or evaluates both
            ' tests; either blank box is enough to return False.
            If Trim(TxtFrom.Text) = "" Or Trim(TxtTo.Text) = "" Then Exit Function
            ' Earlier imports are found only by OriFTYPE '018', FTYPE '017', CODE2 and the ONumber
            ' range. Both import buttons must keep writing exactly these values, or a rerun adds a
            ' second copy instead of replacing the first. If either box is blank nothing is
            ' deleted, and Val turns non-numeric text into 0. False (blank box or failed delete)
            ' tells the caller not to import.
            GeneralOleDbCommand("DELETE * FROM Vou" & Brn_NO & " Where CODE2 = '" & Trim(LOC_TYPE & Brn_NO) & "' AND OriFTYPE = '018' And FTYPE = '017' And ONumber >= " & Val(TxtFrom.Text) & " And ONumber <= " & Val(TxtTo.Text) & " ", 0, "Vou", Brn_NO)
            ' The number of rows deleted is not checked, so deleting zero rows still counts as
            ' success and the import goes ahead.
            Del_InvS = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Imports invoices TxtFrom..TxtTo from CALL (mcno &gt;= 3) into vouchers. Each invoice gets up
    ''' to five lines: sales, custody, credit, plus the two tax lines when they are nonzero.
    ''' </summary>
    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Try
            ' Deleting first means a rerun over the same range replaces those vouchers. Each line
            ' below is saved by its own Update with no transaction. A failure partway leaves the
            ' earlier invoices, and part of the current one, in place; running the same range
            ' again clears them.
            ' The backup name is built from the current minute and second, two digits each, plus
            ' the branch. For example, 5 minutes 7 seconds past the hour with branch 01 gives
            ' Vou050701.MDb. If the copy fails, nothing is deleted or imported.
            FileCopy(DATA_PATH & "\Vou" & Brn_NO & ".MDb", BAk_PATH & "\Vou" & Format(Now, "mmss") & Brn_NO & ".MDb")
            ' The import below reads TxtFrom and TxtTo again. The range it writes is therefore the
            ' same range Del_InvS just cleared, as long as the boxes are unchanged.
            If Del_InvS() = False Then Exit Sub
            Dim Cn As New ADODB.Connection
            ' Cn serves only the reads from CALL: first the count and then the rows, both through
            ' the same Rs.
            Cn.Open(SqlProviderStr)
            Dim Rs As New ADODB.Recordset
            Dim Cn1 As New ADODB.Connection
            Cn1.Open(SqlProviderStr)
            Dim Rs1 As New ADODB.Recordset
            ' This recordset writes the vouchers on its own connection while Cn reads CALL. The
            ' keyset cursor with pessimistic locking is what allows AddNew and Update on it.
            Rs1.Open("SELECT * FROM Vou" & Brn_NO, Cn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            With Rs
                ' The count uses the same range and mcno filter as the row query below, so the
                ' progress bar's maximum matches the rows processed. When the count is 0 the bar
                ' keeps its earlier settings.
                .Open("SELECT count(*) as ee FROM CALL WHERE DOCID >= " & Val(TxtFrom.Text) & " and DOCID <= " & Val(TxtTo.Text) & " and mcno >= 3 ", Cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                ' Val turns the count field into a number for the test and for Maximum. For
                ' example, four qualifying invoices in the range give Maximum 4, and the loop
                ' advances the bar four times.
                If Val(.Fields("ee").Value) > 0 Then
                    Pgr1.Visible = True
                    Pgr1.Minimum = 0
                    Pgr1.Maximum = Val(Rs.Fields("ee").Value)
                    Pgr1.Value = 0
                End If
                ' Rs is closed and reopened on Cn for the row query, and the With block keeps
                ' addressing that same object.
                Rs.Close()
                ' Val reads leading digits only, so "7a" in a range box filters from 7, and blank
                ' text filters from 0. Ascending DOCID order means vouchers are written, and Lst1
                ' is filled, in invoice-number order.
                .Open("SELECT * FROM CALL WHERE DOCID >= " & Val(TxtFrom.Text) & " and DOCID <= " & Val(TxtTo.Text) & " and mcno >= 3  order by DOCID asc ", Cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                ' BOF and EOF are both true only on an empty recordset. An empty range skips the
                ' loop and goes straight to Close.
                If Not (.BOF And .EOF) Then
                    .MoveFirst()
                    ' Each CALL row yields its three fixed lines in order, plus up to two tax
                    ' lines. An exception in any row leaves the loop for the outer catch, so later
                    ' invoices in the range are not attempted.
                    Do Until .EOF
                        ' The loop runs on the UI thread, so these Refresh calls are what repaint
                        ' the label between invoices.
                        LblInvNo.Refresh()
                        LblInvNo.Text = "بداية نقل الفاتورة رقم =" & .Fields("DOCID").Value
                        ' First line per invoice: the customer (DCODE, CustName) on the F side for
                        ' the full TxtAmount. Amount stays unset when TxtAmount is empty.
                        Rs1.AddNew()
                        Rs1.Fields("OriFTYPE").Value = "018"
                        Rs1.Fields("Ftype").Value = "017"
                        Rs1.Fields("DocTypeName").Value = "فاتورة مبيعات"
                        Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                        ' ONUMBER carries the CALL DOCID, so an invoice and all its vouchers share
                        ' one number. That is how the next GetLastImportInvo finds where this
                        ' import ended and how Del_InvS's range reaches these rows.
                        Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                        ' Fdate is the invoice's own CALL_DATE, not the import date. The moment of
                        ' import goes into the U_DATE and U_TIME fields below.
                        Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                        ' A blank DCODE or CustName is not written at all, so that field on the
                        ' new row is left as the table supplies it for a new record.
                        If Trim(.Fields("DCODE").Value.ToString) <> "" Then Rs1.Fields("Fcode").Value = .Fields("DCODE").Value
                        If Trim(.Fields("CustName").Value.ToString) <> "" Then Rs1.Fields("fname").Value = .Fields("CustName").Value
                        ' Tcode and Tname are written as empty strings rather than left unset,
                        ' which keeps this line on the F side only.
                        Rs1.Fields("Tcode").Value = ""
                        Rs1.Fields("Tname").Value = ""
                        If Trim(.Fields("TxtAmount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("TxtAmount").Value
                        ' USER_NO 099 and ImportUser mark the row as imported, but deletion does
                        ' not look at them.
                        Rs1.Fields("USER_NO").Value = "099"
                        Rs1.Fields("USERNAME").Value = "ImportUser"

                        ' Ref holds "DEC=" plus ViewItm1 and " B\L" plus InvNO, using whichever
                        ' are present. For example, 123 and 45 give "DEC=123 B\L45". With both
                        ' empty, Ref is left unset. The same block repeats for every line.
                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                        End If

                        ' DateValue(Now) keeps only today's date with no time part. For example,
                        ' at 14:05:07 U_DATE_A gets today's date and U_TIME_A gets "2:05:07 PM"
                        ' under an English culture.
                        Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                        ' The tt designator follows the current culture, so the stored time text
                        ' depends on the machine's settings.
                        Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                        ' The A and E stamps come from the same clock a moment apart. A freshly
                        ' imported line therefore shows matching creation and edit stamps unless a
                        ' second boundary falls between the calls.
                        Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                        ' Remark is only filled when ViewItm1 has text.
                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                        ' CH_RATE2 is set to 0 on every line written by both import layouts.
                        Rs1.Fields("CH_RATE2").Value = 0
                        ' Update saves this row through Cn1 at once. The next AddNew starts a
                        ' fresh record, so each line is its own voucher row even though the field
                        ' list repeats.
                        Rs1.Update()
                        'txtCostamount
                        Rs1.AddNew()
                        ' Custody line: CustodyAccNo on the T side for txtCostamount. Without an
                        ' account number, Tcode and Tname stay unset.
                        Rs1.Fields("OriFTYPE").Value = "018"
                        Rs1.Fields("Ftype").Value = "017"
                        ' The custody line has its own DocTypeName. The sales, credit and sub VAT
                        ' lines all share the sales name.
                        Rs1.Fields("DocTypeName").Value = "عهدة/ مبيعات"
                        Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                        Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                        Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value

                        ' The trimmed CustodyAccNo is used both as Tcode and for the GET_ACCNAME
                        ' lookup, so the stored code and the looked-up name come from the same
                        ' text.
                        If Trim(.Fields("CustodyAccNo").Value.ToString) <> "" Then
                            Rs1.Fields("Tcode").Value = Trim(.Fields("CustodyAccNo").Value.ToString)
                            Rs1.Fields("Tname").Value = GET_ACCNAME(Trim(.Fields("CustodyAccNo").Value.ToString))
                        End If


                        Rs1.Fields("Fcode").Value = ""
                        Rs1.Fields("Fname").Value = ""
                        ' txtCostamount is copied as stored in CALL, with no arithmetic; a blank
                        ' value leaves Amount unset on this line.
                        If Trim(.Fields("txtCostamount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("txtCostamount").Value
                        Rs1.Fields("USER_NO").Value = "099"
                        Rs1.Fields("USERNAME").Value = "ImportUser"

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                        End If

                        Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                        Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                        Rs1.Fields("CH_RATE2").Value = 0
                        Rs1.Update()

                        ' Third line: CrAccNo on the T side, under the callman name.
                        Rs1.AddNew()
                        Rs1.Fields("OriFTYPE").Value = "018"
                        Rs1.Fields("Ftype").Value = "017"
                        Rs1.Fields("DocTypeName").Value = "فاتورة مبيعات"
                        Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                        Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                        Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                        ' fcode and fname are empty strings, so the credit line is T-side only,
                        ' like the custody line.
                        Rs1.Fields("fcode").Value = ""
                        Rs1.Fields("fname").Value = ""
                        ' CrAccNo is stored untrimmed, while callman is trimmed. Tname takes the
                        ' callman text rather than a GET_ACCNAME lookup, so it need not equal the
                        ' account's own name.
                        If Trim(.Fields("CrAccNo").Value.ToString) <> "" Then Rs1.Fields("Tcode").Value = .Fields("CrAccNo").Value
                        If Trim(.Fields("callman").Value.ToString) <> "" Then Rs1.Fields("Tname").Value = Trim(.Fields("callman").Value)
                        ' The credit line takes what is left after expenses and sub VAT. For
                        ' example, TxtAmount 1150 less TxtCBeforAmount 100 less TxtSub2VatAmount
                        ' 50 gives 1000. An empty amount among the three counts as 0.
                        Rs1.Fields("Amount").Value = If(IsDBNull(.Fields("TxtAmount").Value), 0, .Fields("TxtAmount").Value) - If(IsDBNull(.Fields("TxtCBeforAmount").Value), 0, .Fields("TxtCBeforAmount").Value) - If(IsDBNull(.Fields("TxtSub2VatAmount").Value), 0, .Fields("TxtSub2VatAmount").Value)
                        Rs1.Fields("USER_NO").Value = "099"
                        Rs1.Fields("USERNAME").Value = "ImportUser"

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                        End If

                        Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                        Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                        Rs1.Fields("CH_RATE2").Value = 0
                        Rs1.Update()


                        'txtSub2Vatamount
                        If Trim(.Fields("txtSub2Vatamount").Value.ToString) <> "" Then
                            ' Sub VAT is posted only when present and nonzero, to TxtVatAcc on the
                            ' T side. Its name comes from the text box as loaded, not from a fresh
                            ' lookup.
                            If .Fields("txtSub2Vatamount").Value <> 0 Then
                                Rs1.AddNew()
                                Rs1.Fields("OriFTYPE").Value = "018"
                                Rs1.Fields("Ftype").Value = "017"
                                Rs1.Fields("DocTypeName").Value = "فاتورة مبيعات"
                                Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                                Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                                Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                                Rs1.Fields("fcode").Value = ""
                                Rs1.Fields("fname").Value = ""
                                ' TxtVatAcc is read from the form for each invoice, so whatever
                                ' the box holds when the button is pressed is the account used.
                                ' With the 1150/100/50 example above, this line carries the 50
                                ' that the credit line left out.
                                Rs1.Fields("Tcode").Value = Trim(TxtVatAcc.Text)
                                Rs1.Fields("Tname").Value = Trim(TxtVatAccName.Text)
                                ' The outer blank test already passed, so this test is always true
                                ' here and Amount is always written on this line.
                                If Trim(.Fields("txtSub2Vatamount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("txtSub2Vatamount").Value
                                Rs1.Fields("USER_NO").Value = "099"
                                Rs1.Fields("USERNAME").Value = "ImportUser"

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                                End If

                                Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                                Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                                Rs1.Fields("CH_RATE2").Value = 0
                                Rs1.Update()
                            End If
                        End If

                        ' txtCVatamount
                        If Trim(.Fields("txtCVatamount").Value.ToString) <> "" Then
                            ' txtCVatamount is posted only when present and nonzero, to the same
                            ' tax account but on the F side. Here the name is looked up each time.
                            If .Fields("txtCVatamount").Value <> 0 Then
                                Rs1.AddNew()
                                Rs1.Fields("OriFTYPE").Value = "018"
                                Rs1.Fields("Ftype").Value = "017"
                                Rs1.Fields("DocTypeName").Value = "مضافة/ مبيعات"
                                Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                                Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                                Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                                Rs1.Fields("Fcode").Value = Trim(TxtVatAcc.Text)
                                ' The name is looked up once for every invoice whose txtCVatamount
                                ' is nonzero, using the trimmed box text as it stands when the
                                ' button is pressed.
                                Rs1.Fields("fname").Value = GET_ACCNAME(Trim(TxtVatAcc.Text))
                                Rs1.Fields("Tcode").Value = ""
                                Rs1.Fields("Tname").Value = ""
                                If Trim(.Fields("txtCVatamount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("txtCVatamount").Value
                                Rs1.Fields("USER_NO").Value = "099"
                                Rs1.Fields("USERNAME").Value = "ImportUser"

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                                End If

                                Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                                Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                                Rs1.Fields("CH_RATE2").Value = 0
                                Rs1.Update()
                            End If
                        End If

                        ' The label text is replaced again just below.
                        LblInvNo.Text = .Fields("DCODE").Value.ToString
                        LblInvNo.Refresh()

                        ' The guard keeps Value within Maximum, which the progress bar requires,
                        ' if more rows come back than were counted.
                        If Pgr1.Value < Pgr1.Maximum Then Pgr1.Value = Pgr1.Value + 1
                        LblInvNo.Refresh()
                        ' This end text replaces the DCODE just shown. After the loop, the label
                        ' therefore shows the end message for the final DOCID.
                        LblInvNo.Text = "نهاية نقل الفاتورة رقم =" & .Fields("DOCID").Value
                        ' Lst1 is never cleared in this form, so it lists the invoices of every
                        ' run since the form opened.
                        Lst1.Items.Add(.Fields("DOCID").Value)
                        ' MoveNext must stay last, because every step above reads the current row.
                        ' Moving earlier would write the next invoice's data under this one's
                        ' number.
                        .MoveNext()
                    Loop
                End If
                .Close()
            End With
            ' Cn is closed only on the success path; an exception skips straight to the catch with
            ' Cn still open.
            Cn.Close()
            ' Only reached on success; after an error the bar stays visible.
            Pgr1.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as BtnOk_Click but with the old line layout: an expenses line first, then
    ''' txtCVatamount, custody, sales, credit and sub VAT. Both buttons delete and back up the same
    ''' way, so either one replaces what the other imported for the range.
    ''' </summary>
    Private Sub BtnOk_Click01(sender As Object, e As EventArgs) Handles BtnExeOld.Click
        Try
            ' The backup and delete run before anything is read from CALL, in the same order and
            ' with the same names as in BtnOk_Click. A failed copy stops this handler before
            ' Del_InvS is called.
            FileCopy(DATA_PATH & "\Vou" & Brn_NO & ".MDb", BAk_PATH & "\Vou" & Format(Now, "mmss") & Brn_NO & ".MDb")
            If Del_InvS() = False Then Exit Sub
            Dim Cn As New ADODB.Connection
            Cn.Open(SqlProviderStr)
            Dim Rs As New ADODB.Recordset
            Dim Cn1 As New ADODB.Connection
            Cn1.Open(SqlProviderStr)
            Dim Rs1 As New ADODB.Recordset
            Rs1.Open("SELECT * FROM Vou" & Brn_NO, Cn1, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            With Rs
                ' The count and row queries match BtnOk_Click's exactly, so both layouts import
                ' the same set of invoices for a given range.
                .Open("SELECT count(*) as ee FROM CALL WHERE DOCID >= " & Val(TxtFrom.Text) & " and DOCID <= " & Val(TxtTo.Text) & " and mcno >= 3 ", Cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                If Val(.Fields("ee").Value) > 0 Then
                    Pgr1.Visible = True
                    Pgr1.Minimum = 0
                    Pgr1.Maximum = Val(Rs.Fields("ee").Value)
                    Pgr1.Value = 0
                End If
                Rs.Close()
                .Open("SELECT * FROM CALL WHERE DOCID >= " & Val(TxtFrom.Text) & " and DOCID <= " & Val(TxtTo.Text) & " and mcno >= 3  order by DOCID asc ", Cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                If Not (.BOF And .EOF) Then
                    .MoveFirst()
                    Do Until .EOF
                        LblInvNo.Refresh()
                        LblInvNo.Text = "بداية نقل الفاتورة رقم =" & .Fields("DOCID").Value

                        ' txtCbefor
                        Rs1.AddNew()
                        Rs1.Fields("OriFTYPE").Value = "018"
                        Rs1.Fields("Ftype").Value = "017"
                        ' The expenses line is F-side: ExpensesAccNo as Fcode, its name from
                        ' GET_ACCNAME, and Tcode and Tname empty. Here GET_ACCNAME receives the
                        ' raw field value, not a trimmed string as on the custody line.
                        Rs1.Fields("DocTypeName").Value = "مصروفات/ مبيعات"
                        Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                        Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                        Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                        If Trim(.Fields("ExpensesAccNo").Value.ToString) <> "" Then Rs1.Fields("Fcode").Value = .Fields("ExpensesAccNo").Value
                        If Trim(.Fields("ExpensesAccNo").Value.ToString) <> "" Then Rs1.Fields("fname").Value = GET_ACCNAME(.Fields("ExpensesAccNo").Value)
                        Rs1.Fields("Tcode").Value = ""
                        Rs1.Fields("Tname").Value = ""
                        ' ADO looks up field names without regard to case, so txtCBeforamount is
                        ' the same column that the new layout subtracts as TxtCBeforAmount. Here
                        ' it becomes a line of its own instead.
                        If Trim(.Fields("txtCBeforamount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("txtCBeforamount").Value
                        Rs1.Fields("USER_NO").Value = "099"
                        Rs1.Fields("USERNAME").Value = "ImportUser"

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                        End If

                        Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                        Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                        Rs1.Fields("CH_RATE2").Value = 0
                        Rs1.Update()

                        ' In this layout txtCVatamount comes second, straight after expenses. It
                        ' uses the same blank and nonzero guards, and the same F-side tax account,
                        ' as the new layout.
                        If Trim(.Fields("txtCVatamount").Value.ToString) <> "" Then
                            If .Fields("txtCVatamount").Value <> 0 Then
                                Rs1.AddNew()
                                Rs1.Fields("OriFTYPE").Value = "018"
                                Rs1.Fields("Ftype").Value = "017"
                                Rs1.Fields("DocTypeName").Value = "مضافة/ مبيعات"
                                Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                                Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                                Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                                Rs1.Fields("Fcode").Value = Trim(TxtVatAcc.Text)
                                Rs1.Fields("fname").Value = GET_ACCNAME(Trim(TxtVatAcc.Text))
                                Rs1.Fields("Tcode").Value = ""
                                Rs1.Fields("Tname").Value = ""
                                If Trim(.Fields("txtCVatamount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("txtCVatamount").Value
                                Rs1.Fields("USER_NO").Value = "099"
                                Rs1.Fields("USERNAME").Value = "ImportUser"

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                                End If

                                Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                                Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                                Rs1.Fields("CH_RATE2").Value = 0
                                Rs1.Update()
                            End If
                        End If
                        'txtCostamount
                        Rs1.AddNew()
                        Rs1.Fields("OriFTYPE").Value = "018"
                        Rs1.Fields("Ftype").Value = "017"
                        Rs1.Fields("DocTypeName").Value = "عهدة/ مبيعات"
                        Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                        Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                        Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value

                        If Trim(.Fields("CustodyAccNo").Value.ToString) <> "" Then
                            Rs1.Fields("Tcode").Value = Trim(.Fields("CustodyAccNo").Value.ToString)
                            Rs1.Fields("Tname").Value = GET_ACCNAME(Trim(.Fields("CustodyAccNo").Value.ToString))
                        End If

                        Rs1.Fields("Fcode").Value = ""
                        Rs1.Fields("Fname").Value = ""
                        If Trim(.Fields("txtCostamount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("txtCostamount").Value
                        Rs1.Fields("USER_NO").Value = "099"
                        Rs1.Fields("USERNAME").Value = "ImportUser"

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                        End If

                        Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                        Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                        Rs1.Fields("CH_RATE2").Value = 0
                        Rs1.Update()

                        Rs1.AddNew()
                        Rs1.Fields("OriFTYPE").Value = "018"
                        Rs1.Fields("Ftype").Value = "017"
                        Rs1.Fields("DocTypeName").Value = "فاتورة مبيعات"
                        Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                        Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                        Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                        If Trim(.Fields("DCODE").Value.ToString) <> "" Then Rs1.Fields("Fcode").Value = .Fields("DCODE").Value
                        If Trim(.Fields("CustName").Value.ToString) <> "" Then Rs1.Fields("fname").Value = .Fields("CustName").Value
                        Rs1.Fields("Tcode").Value = ""
                        Rs1.Fields("Tname").Value = ""
                        If Trim(.Fields("TxtAmount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("TxtAmount").Value
                        Rs1.Fields("USER_NO").Value = "099"
                        Rs1.Fields("USERNAME").Value = "ImportUser"

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                        End If

                        Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                        Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                        Rs1.Fields("CH_RATE2").Value = 0
                        Rs1.Update()

                        Rs1.AddNew()
                        Rs1.Fields("OriFTYPE").Value = "018"
                        Rs1.Fields("Ftype").Value = "017"
                        Rs1.Fields("DocTypeName").Value = "فاتورة مبيعات"
                        Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                        Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                        Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                        Rs1.Fields("fcode").Value = ""
                        Rs1.Fields("fname").Value = ""
                        If Trim(.Fields("CrAccNo").Value.ToString) <> "" Then Rs1.Fields("Tcode").Value = .Fields("CrAccNo").Value
                        If Trim(.Fields("callman").Value.ToString) <> "" Then Rs1.Fields("Tname").Value = Trim(.Fields("callman").Value)
                        ' The old layout takes the credit amount from CrAccAmount, falls back to
                        ' TxtAmount, and then to 0. It does not subtract expenses and sub VAT as
                        ' the new layout does.
                        If Trim(.Fields("CrAccAmount").Value.ToString) <> "" Then
                            Rs1.Fields("Amount").Value = .Fields("CrAccAmount").Value
                        Else
                            If Trim(.Fields("TxtAmount").Value.ToString) <> "" Then
                                Rs1.Fields("Amount").Value = .Fields("TxtAmount").Value
                            Else
                                Rs1.Fields("Amount").Value = 0
                            End If
                        End If
                        Rs1.Fields("USER_NO").Value = "099"
                        Rs1.Fields("USERNAME").Value = "ImportUser"

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                            Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                        ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                            Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                        End If

                        Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                        Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                        Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                        If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                        Rs1.Fields("CH_RATE2").Value = 0
                        Rs1.Update()

                        'txtSub2Vatamount
                        If Trim(.Fields("txtSub2Vatamount").Value.ToString) <> "" Then
                            ' Sub VAT is posted last in this layout, to TxtVatAcc on the T side
                            ' with the name taken from TxtVatAccName, as in the new layout.
                            If .Fields("txtSub2Vatamount").Value <> 0 Then
                                Rs1.AddNew()
                                Rs1.Fields("OriFTYPE").Value = "018"
                                Rs1.Fields("Ftype").Value = "017"
                                Rs1.Fields("DocTypeName").Value = "فاتورة مبيعات"
                                Rs1.Fields("CODE2").Value = LOC_TYPE & Brn_NO
                                Rs1.Fields("ONUMBER").Value = .Fields("DOCID").Value
                                Rs1.Fields("Fdate").Value = .Fields("CALL_DATE").Value
                                Rs1.Fields("fcode").Value = ""
                                Rs1.Fields("fname").Value = ""
                                Rs1.Fields("Tcode").Value = Trim(TxtVatAcc.Text)
                                Rs1.Fields("Tname").Value = Trim(TxtVatAccName.Text)
                                If Trim(.Fields("txtSub2Vatamount").Value.ToString) <> "" Then Rs1.Fields("Amount").Value = .Fields("txtSub2Vatamount").Value
                                Rs1.Fields("USER_NO").Value = "099"
                                Rs1.Fields("USERNAME").Value = "ImportUser"

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString & " B\L" & .Fields("InvNO").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) <> "" And Trim(.Fields("InvNO").Value.ToString) = "" Then
                                    Rs1.Fields("Ref").Value = "DEC=" & .Fields("ViewItm1").Value.ToString
                                ElseIf Trim(.Fields("ViewItm1").Value.ToString) = "" And Trim(.Fields("InvNO").Value.ToString) <> "" Then
                                    Rs1.Fields("Ref").Value = " B\L" & .Fields("InvNO").Value.ToString
                                End If

                                Rs1.Fields("U_DATE_A").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_A").Value = TimeOfDay.ToString("h:mm:ss tt")
                                Rs1.Fields("U_DATE_E").Value = DateValue(Now)
                                Rs1.Fields("U_TIME_E").Value = TimeOfDay.ToString("h:mm:ss tt")

                                If Trim(.Fields("ViewItm1").Value.ToString) <> "" Then Rs1.Fields("Remark").Value = .Fields("ViewItm1").Value & " - " & .Fields("MsKMEAD1").Value
                                Rs1.Fields("CH_RATE2").Value = 0
                                Rs1.Update()
                            End If
                        End If

                        LblInvNo.Text = .Fields("DCODE").Value.ToString
                        LblInvNo.Refresh()

                        If Pgr1.Value < Pgr1.Maximum Then Pgr1.Value = Pgr1.Value + 1
                        LblInvNo.Refresh()
                        LblInvNo.Text = "نهاية نقل الفاتورة رقم =" & .Fields("DOCID").Value
                        ' Both buttons add to the same Lst1, so invoices imported by either layout
                        ' build up in one list.
                        Lst1.Items.Add(.Fields("DOCID").Value)
                        .MoveNext()
                    Loop
                End If
                .Close()
            End With
            Cn.Close()
            ' As in BtnOk_Click, the bar is hidden only when the whole range has gone through
            ' without an exception.
            Pgr1.Visible = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    Private Sub BtnDbSearch_Click(sender As Object, e As EventArgs) Handles BtnDbSearch.Click
        Try
            ' form6list is the only difference from Button1_Click (4202), so it is what tells the
            ' two searches apart. Both the MDI parent and this form's parent are disabled here,
            ' and nothing in this form enables them again.
            form6list = 4201
            ' form6list is assigned before Form6 is shown, so its value is already in place when
            ' Form6 becomes visible.
            Form6.Visible = True
            MDIParent1.Enabled = False
            ' SelectedIndex 0 picks the first branch entry in Form6. If that list is empty, the
            ' assignment throws, and the catch runs after Form6 is already visible and MDIParent1
            ' disabled.
            Form6.CombBrn.SelectedIndex = 0
            ' Select puts the caret in Form6's search box, so typing can start at once.
            Form6.TXTSEARCH.Select()
            ' Me.MdiParent is Nothing when this form has no MDI parent. This line then throws into
            ' the catch, after the earlier steps have already taken effect.
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the path box recomputes both range boxes, replacing any numbers typed there.
    ''' </summary>
    Private Sub TxtDist_LostFocus(sender As Object, e As EventArgs) Handles TxtDist.LostFocus
        Try
            ' GetLastImportInvo catches and reports its own errors, so a failed query there is
            ' reported once, from inside it.
            GetLastImportInvo()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Apart from form6list 4202, these steps are the same as BtnDbSearch_Click's, so a change to
    ''' one usually belongs in both.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            form6list = 4202
            Form6.Visible = True
            MDIParent1.Enabled = False
            Form6.CombBrn.SelectedIndex = 0
            Form6.TXTSEARCH.Select()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' F10 saves the field into Path.Mdb: the path only if the folder exists, an account only if
    ''' Check_ACCno accepts it. The update has no WHERE, so every row of Path gets the value, and
    ''' GetPath reads the last one. Single quotes are doubled for the SQL literal.
    ''' </summary>
    Private Sub Form2_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCrAcc.KeyDown, TxtVatAcc.KeyDown, TxtDist.KeyDown
        Try
            ' Every other key is ignored, so ordinary typing in these three boxes saves nothing.
            If e.KeyCode = Keys.F10 Then
                ' sender is typed Object, so Name is resolved at run time. A control renamed in
                ' the designer matches no Case, and F10 then saves nothing.
                Select Case Trim(sender.Name)
                    Case "TxtDist"
                        ' A folder that does not exist is not saved and no message is shown; a
                        ' mistyped folder name leaves the stored path as it was.
                        If IO.Directory.Exists(Trim(TxtDist.Text)) Then
                            ' For example, D:\it's is sent as 'D:\it''s'. GetPath restores this
                            ' value into TxtDist the next time the form opens.
                            GeneralOleDbCommand01(" Update Path Set StrSave01 = '" & Replace(Trim(TxtDist.Text), "'", "''") & "' ", ProgFolder_PATH & "\Path.Mdb")
                        End If
                    Case "TxtCrAcc"
                        If Check_ACCno(Trim(TxtCrAcc.Text), False) = True Then
                            ' GetPath does not read StrSave02 back, and GetLastImportInvo sets
                            ' TxtCrAcc itself on each refresh.
                            GeneralOleDbCommand01(" Update Path Set StrSave02 = '" & Replace(Trim(TxtCrAcc.Text), "'", "''") & "' ", ProgFolder_PATH & "\Path.Mdb")
                        End If
                    Case "TxtVatAcc"
                        If Check_ACCno(Trim(TxtVatAcc.Text), False) = True Then
                            ' This is the value GetPath restores into TxtVatAcc on the next open.
                            ' It also sets TxtVatAccName from the same value, and both import
                            ' layouts read those two boxes for the tax lines.
                            GeneralOleDbCommand01(" Update Path Set StrSave03 = '" & Replace(Trim(TxtVatAcc.Text), "'", "''") & "' ", ProgFolder_PATH & "\Path.Mdb")
                        End If
                End Select
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
