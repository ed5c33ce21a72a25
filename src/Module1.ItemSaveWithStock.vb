Partial Module Module1

    Public Const LOCALE_SSHORTDATE = 31
    Public Const LOCALE_SLONGDATE = 32


    Function SAVE_Itm01(ByVal Dgv As DataGridView, ByVal OriFTYPE As String, ByVal FTYPE As String, ByVal FileNme As String, ByVal TblNme As String, ByVal DOCNO As Integer, ByVal LOCINFO As String, ByVal FDATE As DateTime, ByVal USERNO As Integer, ByVal USERNAME As String, ByVal CostCenterNo As String, ByVal COSTCENTER As String, ByVal PAYD_FAT As Integer, ByVal REF_NO As String, ByVal PAY_TYPE As String, ByVal SELLERNAME As String, ByVal SEELERNO As String, ByVal INV_NO As Double, ByVal EstDate As DateTime, ByVal EstTime As DateTime, ByVal LEditDate As DateTime, ByVal LEdittime As DateTime, ByVal Get_GRegNo As Integer, ByVal U_USERNO As Integer, ByVal U_USERNAME As String, ByVal TLocation As Integer, ByVal InOutItmCase As Byte, ByVal TDocName As String, ByVal GDocNotes As String, ByVal GDocRef As String, ByVal FCode As String, ByVal FName As String, ByVal TCode As String, ByVal TName As String, ByVal Cust2AccNo As String, ByVal Cust2Name As String, ByVal TFTime As DateTime)
        Dim CONNECTION_STRING As New OleDb.OleDbConnection
        Dim SqlStr As String
        Dim NewConnectionString As New OleDb.OleDbConnection


        ' The inserts run on NewConnectionString and the stock updates on CONNECTION_STRING. No
        ' transaction covers them, so rows saved before a failing row stay saved.
        CONNECTION_STRING = New OleDb.OleDbConnection(SqlProviderStr)
        NewConnectionString = New OleDb.OleDbConnection(SqlProviderStr)
        CONNECTION_STRING.Open()

        NewConnectionString.Open()
        Dim MyCom, MyCom2 As New System.Data.OleDb.OleDbCommand
        Dim MyDA As New OleDb.OleDbDataAdapter
        Dim MyDT As New DataTable
        Dim CheckSavedData As Boolean = False
        Dim MSG_FALSE_SERIAL As String = ""
        Dim FoundFalseSerial As Boolean = False
        Dim ConnectionString As New OleDb.OleDbConnection
        ConnectionString = New OleDb.OleDbConnection(SqlProviderStr)
        ConnectionString.Open()
        Dim Sqlstr02, StrNme As String, StrVal As String

        Sqlstr02 = ""
        StrVal = ""
        Dim ItemCostCent As String = ""
        Dim Conn As ADODB.Connection
        Dim rs As ADODB.Recordset

        For X As Integer = 0 To Dgv.Rows.Count - 1

            ' Rows whose item number in column 1 is blank are skipped. Trim of a Nothing cell
            ' gives an empty string, so the grid's empty new row is skipped too.
            If FTYPE <> "" And DOCNO.ToString <> "" And LOCINFO <> "" And FDATE.ToString <> "" And Trim(Dgv.Rows(X).Cells(1).Value) <> "" Then

                ' Blank weight, added-quantity and the other numeric cells the insert converts are set
                ' to 0, and the change is written back to the grid, so the numeric conversion in the
                ' insert always gets a number.
                If Dgv.Rows(X).Cells(19).Value Is Nothing OrElse Dgv.Rows(X).Cells(19).Value Is DBNull.Value OrElse String.IsNullOrEmpty(CStr(Dgv.Rows(X).Cells(19).Value)) Then
                    Dgv.Rows(X).Cells(19).Value = 0
                End If
                If Dgv.Rows(X).Cells(20).Value Is Nothing OrElse Dgv.Rows(X).Cells(20).Value Is DBNull.Value OrElse String.IsNullOrEmpty(CStr(Dgv.Rows(X).Cells(20).Value)) Then
                    Dgv.Rows(X).Cells(20).Value = 0
                End If
                For Each C As Integer In {6, 7, 8, 9, 12, 16, 17, 18, 26, 29, 30, 31, 32, 33, 38}
                    If Dgv.Rows(X).Cells(C).Value Is Nothing OrElse Dgv.Rows(X).Cells(C).Value Is DBNull.Value OrElse String.IsNullOrEmpty(CStr(Dgv.Rows(X).Cells(C).Value)) Then Dgv.Rows(X).Cells(C).Value = 0
                Next

                ' ItemCostCent is declared outside the loop and is only assigned while column 10
                ' is visible. When the column is hidden, it keeps whatever value it already holds.
                If Dgv.Columns(10).Visible = True Then
                    If Trim(Dgv.Rows(X).Cells(10).Value) <> "" Then
                        ItemCostCent = Trim(Dgv.Rows(X).Cells(10).Value.ToString)
                    Else
                        ItemCostCent = COSTCENTER
                    End If
                End If

                ' A non-numeric AMOUNT2 cell is set to 0 in the grid before it is inserted.
                If Not IsNumeric(Dgv.Rows(X).Cells(13).Value) Then
                    Dgv.Rows(X).Cells(13).Value = 0
                End If

                ' This column list and the values in StrVal pair up one to one in order. A column
                ' added here needs a value or a ? marker at the same position in StrVal.
                Sqlstr02 = "        OriFTYPE       ,     FTYPE     ,    Onumber    ,            CODE2       ,                      FDATE                              ,   USER_NO     ,     USERNAME      ,                       UDATEA                               ,                              UTIMEA                     ,                         UDATEE                               ,                             UTIMEE                       ,     UUSERNO     ,       UUserName     ,      RefNo      ,    BANK_NAME     ,     Sellerno     ,     SELLER         ,  INVOICE_NO   ,        GRegNo     ,  DocTypeName      ,     FCODE      ,     TCODE      ,     FNAME     ,     TNAME      ,     Cust2Accno     ,     Cust2Name      ,     GDocNotes      ,     GDocRef      ,    GCostCenter      ,    GCostCenterNo        ,                         ItmNo                      ,                     ItmName1             ,                       ItmName2           ,                        ItmName3          ,                        UNITName           ,                                      QUAN                                                                         ,                                    Itmlength                                                                     ,                                      Itmwidth                                                                      ,                                    ItmHight                                                                        ,                                      Price                                                                       ,                                    ItmDISC                                                                       ,                                     AMOUNT                                                                        ,            CostCenter               ,                        CurrName           ,                                    SarfPrice                                                                       ,                                     AMOUNT2                                                                        ,                       DocNotes             ,                         DocRef             ,                                    Itmweight                                                                        ,                                     AddQuan                                                                        ,                          ItmTxt1          ,                          ItmTxt2           ,                          ItmTxt3           ,                         ItmTxt4                ,                     OrderNo           ,                                   ItmShad                                                                      ,                                     totAmntBfDisc                                                                     ,                                 ItmDiscAmount                                                                     ,                                     VatPer                                                                        ,                                     VatAmnt                                                                       ,                                  TotAmntAfVat                                                                      ,                   VatAccNo          ,                   VatAccNAme        ,                 VatClassNo          ,                VatClassName          ,                                ItmCost                                                                             ,       InOutCase     ,             FTime                   "
                ' Each numeric cell is rounded to DECIMAL_NO places with digit grouping off, then
                ' converted back to a number. For example, with DECIMAL_NO of 2, 1234.567 becomes
                ' 1234.57. DateValue drops the time part, so the date columns are always written
                ' as midnight in month/day/year order. The times go into their own HH:mm:ss
                ' columns.
                StrVal = " ?  ,?, " & DOCNO & " , ?,'" & Format(CDate(DateValue(FDATE)), "MM/dd/yyyy HH:mm:ss") & "'," & USERNO & " ,? ,'" & Format(CDate(DateValue(EstDate)), "MM/dd/yyyy HH:mm:ss") & "' , '" & Format(DateTime.Parse(EstTime), "HH:mm:ss") & "' ,'" & Format(CDate(DateValue(LEditDate)), "MM/dd/yyyy HH:mm:ss") & "' ,'" & Format(DateTime.Parse(LEdittime), "HH:mm:ss") & "' ," & U_USERNO & " , ?,? ,?,?,?," & INV_NO & " ," & Get_GRegNo & " ,? ,? ,? ,?,? ,?,? ,? ,? ,? ,?   ,? ,?,?,?,? ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(6).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(16).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(17).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(18).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(7).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(8).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(9).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ,?,?," & CDbl(FormatNumber(Dgv.Rows(X).Cells(12).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(13).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ,? ,? ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(19).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "  ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(20).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " , ?, ?, ?, ?   , ? ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(26).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(29).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(30).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(31).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(32).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & "," & CDbl(FormatNumber(Dgv.Rows(X).Cells(33).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ,?,?,?,? ," & CDbl(FormatNumber(Dgv.Rows(X).Cells(38).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False)) & " ," & InOutItmCase & " ,'" & Format(TFTime, "HH:mm:ss") & "' "
                ' The table name cannot be bound as a parameter, so it is part of the command
                ' text. Only the ? markers are bound.
                MyCom2 = New OleDb.OleDbCommand("Insert Into " & TblNme & " (" & Sqlstr02 & ") values (" & StrVal & ") ", NewConnectionString)
                ' OleDb binds ? markers by position and ignores the parameter names, so these
                ' calls must follow the same order as the ? markers in StrVal. Adding, removing or
                ' moving a column means changing the column list, StrVal and this list together.
                MyCom2.Parameters.AddWithValue("@OriFTYPE", If(OriFTYPE, ""))
                MyCom2.Parameters.AddWithValue("@FTYPE", If(FTYPE, ""))
                MyCom2.Parameters.AddWithValue("@CODE2", Trim(LOCINFO))
                MyCom2.Parameters.AddWithValue("@USERNAME", If(USERNAME, ""))
                MyCom2.Parameters.AddWithValue("@UUserName", If(U_USERNAME, ""))
                MyCom2.Parameters.AddWithValue("@RefNo", If(REF_NO, ""))
                MyCom2.Parameters.AddWithValue("@BANK_NAME", If(PAY_TYPE, ""))
                MyCom2.Parameters.AddWithValue("@Sellerno", If(SEELERNO, ""))
                MyCom2.Parameters.AddWithValue("@SELLER", If(SELLERNAME, ""))
                MyCom2.Parameters.AddWithValue("@DocTypeName", If(TDocName, ""))
                MyCom2.Parameters.AddWithValue("@FCODE", If(FCode, ""))
                MyCom2.Parameters.AddWithValue("@TCODE", If(TCode, ""))
                MyCom2.Parameters.AddWithValue("@FNAME", If(FName, ""))
                MyCom2.Parameters.AddWithValue("@TNAME", If(TName, ""))
                MyCom2.Parameters.AddWithValue("@Cust2Accno", If(Cust2AccNo, ""))
                MyCom2.Parameters.AddWithValue("@Cust2Name", If(Cust2Name, ""))
                MyCom2.Parameters.AddWithValue("@GDocNotes", If(GDocNotes, ""))
                MyCom2.Parameters.AddWithValue("@GDocRef", If(GDocRef, ""))
                MyCom2.Parameters.AddWithValue("@GCostCenter", If(COSTCENTER, ""))
                MyCom2.Parameters.AddWithValue("@GCostCenterNo", If(CostCenterNo, ""))
                MyCom2.Parameters.AddWithValue("@ItmNo", Trim(Dgv.Rows(X).Cells(1).Value.ToString))
                MyCom2.Parameters.AddWithValue("@ItmName1", Trim(Dgv.Rows(X).Cells(2).Value))
                MyCom2.Parameters.AddWithValue("@ItmName2", Trim(Dgv.Rows(X).Cells(3).Value))
                MyCom2.Parameters.AddWithValue("@ItmName3", Trim(Dgv.Rows(X).Cells(4).Value))
                MyCom2.Parameters.AddWithValue("@UNITName", Trim(Dgv.Rows(X).Cells(5).Value))
                MyCom2.Parameters.AddWithValue("@CostCenter", Trim(ItemCostCent.ToString))
                MyCom2.Parameters.AddWithValue("@CurrName", Trim(Dgv.Rows(X).Cells(11).Value))
                MyCom2.Parameters.AddWithValue("@DocNotes", Trim(Dgv.Rows(X).Cells(14).Value))
                MyCom2.Parameters.AddWithValue("@DocRef", Trim(Dgv.Rows(X).Cells(15).Value))
                MyCom2.Parameters.AddWithValue("@ItmTxt1", Trim(Dgv.Rows(X).Cells(21).Value))
                MyCom2.Parameters.AddWithValue("@ItmTxt2", Trim(Dgv.Rows(X).Cells(22).Value))
                MyCom2.Parameters.AddWithValue("@ItmTxt3", Trim(Dgv.Rows(X).Cells(23).Value))
                MyCom2.Parameters.AddWithValue("@ItmTxt4", Trim(Dgv.Rows(X).Cells(24).Value))
                ' Prefixing an empty string turns a Nothing or DBNull cell into an empty string.
                MyCom2.Parameters.AddWithValue("@OrderNo", "" & Dgv.Rows(X).Cells(25).Value)
                MyCom2.Parameters.AddWithValue("@VatAccNo", "" & Dgv.Rows(X).Cells(34).Value)
                MyCom2.Parameters.AddWithValue("@VatAccNAme", "" & Dgv.Rows(X).Cells(35).Value)
                MyCom2.Parameters.AddWithValue("@VatClassNo", "" & Dgv.Rows(X).Cells(36).Value)
                MyCom2.Parameters.AddWithValue("@VatClassName", "" & Dgv.Rows(X).Cells(37).Value)
                MyCom2.ExecuteNonQuery()
                MyCom2.Dispose()

                ' Document types 051 and 052 only write the transaction row and leave the stock
                ' counters unchanged.
                If OriFTYPE <> "051" And OriFTYPE <> "052" Then
                    ' A blank quantity was set to 0 above, so such a row adds nothing to the stock counters.
                    If Trim(Dgv.Rows(X).Cells(6).Value) <> "" Then
                        ' The stock column names are built from a prefix, LOC_TYPE and the
                        ' location number. With LOC_TYPE L and WrHouse_NO 2 the columns are
                        ' InQntL2, OutQntL2, OpenQntL2 and BlncL2 in table WHS plus the branch
                        ' number. TLocation 4 uses the warehouse number and 5 uses the showroom
                        ' number. Any other value builds no update here.
                        If TLocation = 4 Then
                            If InOutItmCase = 0 Then
                                ' For an incoming movement, the row quantity is added to InQnt.
                                ' Blnc is recomputed as OpenQnt + InQnt - OutQnt with the row's
                                ' quantity added in, as the SET reads the old InQnt. For example,
                                ' opening 10, in 5 and out 2 give a balance of 13.
                                SqlStr = " Update " & "WHS" & Brn_NO & " set " & "InQnt" & LOC_TYPE & WrHouse_NO & "  = " & "InQnt" & LOC_TYPE & WrHouse_NO & " +  " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " , " & "Blnc" & LOC_TYPE & WrHouse_NO & " = " & "OpenQnt" & LOC_TYPE & WrHouse_NO & " + " & "InQnt" & LOC_TYPE & WrHouse_NO & " + " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " - " & "OutQnt" & LOC_TYPE & WrHouse_NO & " Where " & "ItmNO = ?  "
                            ElseIf InOutItmCase = 1 Then
                                SqlStr = " Update " & "WHS" & Brn_NO & " set " & "OutQnt" & LOC_TYPE & WrHouse_NO & "  = " & "OutQnt" & LOC_TYPE & WrHouse_NO & " +  " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " , " & "Blnc" & LOC_TYPE & WrHouse_NO & " = " & "OpenQnt" & LOC_TYPE & WrHouse_NO & " + " & "InQnt" & LOC_TYPE & WrHouse_NO & " - " & "OutQnt" & LOC_TYPE & WrHouse_NO & " - " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " Where " & "ItmNO = ?   "
                            End If
                        ElseIf TLocation = 5 Then
                            If InOutItmCase = 0 Then
                                SqlStr = " Update " & "WHS" & Brn_NO & " set " & "InQnt" & LOC_TYPE & ShRoom_NO & "  = " & "InQnt" & LOC_TYPE & ShRoom_NO & " +  " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " , " & "Blnc" & LOC_TYPE & ShRoom_NO & " = " & "OpenQnt" & LOC_TYPE & ShRoom_NO & " + " & "inQnt" & LOC_TYPE & ShRoom_NO & " + " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " - " & "OutQnt" & LOC_TYPE & ShRoom_NO & " Where " & "ItmNO = ?  "
                            ElseIf InOutItmCase = 1 Then
                                SqlStr = " Update " & "WHS" & Brn_NO & " set " & "OutQnt" & LOC_TYPE & ShRoom_NO & "  = " & "OutQnt" & LOC_TYPE & ShRoom_NO & " +  " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " , " & "Blnc" & LOC_TYPE & ShRoom_NO & " = " & "OpenQnt" & LOC_TYPE & ShRoom_NO & " + " & "inQnt" & LOC_TYPE & ShRoom_NO & " - " & "OutQnt" & LOC_TYPE & ShRoom_NO & " - " & FormatNumber(Dgv.Rows(X).Cells(6).Value, -1, TriState.False, TriState.False, TriState.False) & " Where " & "ItmNO = ?   "

                            End If
                        End If

                        If Trim(SqlStr) <> "" Then
                            MyCom = New OleDb.OleDbCommand(SqlStr, CONNECTION_STRING)
                            MyCom.Parameters.AddWithValue("@ItmNO", Trim(Dgv.Rows(X).Cells(1).Value.ToString))
                            MyCom.ExecuteNonQuery()
                            MyCom.Dispose()
                        End If
                    End If
                End If

            End If
            Dgv.Rows(X).Cells(1).Selected = True
        Next

        NewConnectionString.Close()
        CONNECTION_STRING.Close()
        ConnectionString.Close()
        CheckSavedData = True

        If Not (OriFTYPE = "051" Or OriFTYPE = "052" Or OriFTYPE = "033") Then
            ' With StokSys 1, the average purchase cost is recalculated once, after every row of
            ' the grid has been inserted. Other StokSys values do neither step.
            If StokSys = 0 Then
                If FoundFalseSerial = True Then
                    FLGoods_PrepTempFile(Now, Now, GetAllWhsInBranch(Brn_NO, True), DATA_PATH, Brn_NO, DATA_PATH & "\Whs" & Brn_NO & ".Mdb", DATA_PATH & "\Itms" & Brn_NO & ".Mdb", "Itms" & Brn_NO & " ", 0, 1, MSG_FALSE_SERIAL)
                End If
            ElseIf StokSys = 1 Then

                CalcItmCost_AvPur(0, Dgv, FDATE, TFTime, Nothing, Nothing, "", "", DateTime.MinValue)

            End If
        End If

        Return CheckSavedData
    End Function


End Module
