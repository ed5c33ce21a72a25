' Writes accounting vouchers and invoice item lines to the database, and checks item costs around
' a save, all through the shared connection string SqlProviderStr. Voucher rows are inserted with
' positional OleDb parameters, while item rows are appended through an ADODB recordset opened over
' the whole target table. The cost routine looks up each grid item in the branch item table named
' with Brn_NO, writes its unit cost back into the grid and totals it into a control. The recost
' check scans the branch purchase and sale tables for later records of the grid items and returns
' the distinct item numbers it finds. Each method opens and closes its own connections.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Data.OleDb

Partial Module Module1
    ''' <summary>
    ''' Windows message number that is broadcast when a system setting changes.
    ''' </summary>
    Public Const WM_SETTINGCHANGE As Int32 = 26

#Region "conn"
#End Region

#Region "Save Voucher's"

    ''' <summary>
    ''' Inserts up to two voucher rows into TblName, chosen by SaveCse. Any SaveCse value other than
    ''' 0, 1 or 2 opens and closes the connection without writing anything. No value is assigned to
    ''' the result, so the function yields Nothing.
    ''' </summary>
    Public Function SAVE_VOU01(ByVal TblName As String,
                            ByVal OriFTYPE As String, ByVal FTYPE As String, ByVal DOCNO As Integer, ByVal LOCINFO As String,
                            ByVal FDATE As Date, ByVal DBCODE As String, ByVal CRCODE As String,
                            ByVal DBNAME As String, ByVal CRNAME As String,
                            ByVal AMOUNT As Double, ByVal USERNO As Integer, ByVal USERNAME As String,
                            ByVal REMARK As String, ByVal REF As String, ByVal CHK_NO As String,
                            ByVal COSTCENTER As String, ByVal REF_NO As String,
                            ByVal AMOUNT2 As Double, ByVal SARAFPRICE As Single, ByVal PAYD_FAT As String,
                            ByVal CHK_DATE As Date, ByVal PAY_TYPE As String, ByVal SELLERNAME As String,
                            ByVal SEELERNO As String, ByVal INV_NO As Double,
                            ByVal EstDate As Date, ByVal EstTime As Date, ByVal EstUserNo As String, ByVal EstUserName As String,
                            ByVal LEditDate As Date, ByVal LEdittime As Date, ByVal Get_GRegNo As Integer, ByVal Omla As String,
                            ByVal AMOUNT3 As Double, ByVal FixExcName As String, ByVal TDocName As String, ByVal RestAccName As String,
                            ByVal RestAccNo As String, ByVal VouArrangeNo As String, ByVal VouDiscType As Byte, ByVal VouDiscPer As Double,
                            ByVal VouDiscAmount As Double, ByVal VouTotDisc As Double, ByVal ItmTotDisc As Double, ByVal ItmTotQnt As Double,
                            ByVal InvCost As Double, ByVal totAmntBfDisc As Double, ByVal totAmntAfDisc As Double, ByVal VatAmnt As Double,
                            ByVal TotAmntAfVat As Double, ByVal totAmntWithoutDisc As Double,
                            ByVal SELLERNAME2 As String, ByVal SEELERNO2 As String, ByVal Cust2AccNo As String, ByVal Cust2Name As String, ByVal Cust2MobileNo As String, ByVal Cust2Address As String,
                             ByVal InvCode2 As String, ByVal Acc_VatNo As String, ByVal GNot01 As String, ByVal GNot02 As String, ByVal GNot03 As String, ByVal GNot04 As String, ByVal GNot05 As String, ByVal GNot06 As String, ByVal GNot07 As String, ByVal GNot08 As String, ByVal GNot09 As String, ByVal GNot10 As String, ByVal GNot11 As String, ByVal GNot12 As String,
                            ByVal TFtime As Date, ByVal SaveCse As Byte)
        ' The first connection object is replaced at once by one built from SqlProviderStr. The
        ' connection stays open across both inserts and is closed only at the end.
        Dim con = New System.Data.OleDb.OleDbConnection
        con = New OleDbConnection(SqlProviderStr)
        con.Open()
        Dim cmd As New OleDb.OleDbCommand
        Dim SqlStr As String = ""
        Dim SqlStrLs As String = ""
        Dim DBACC As String = ""
        Dim DBACCNM As String = ""
        Dim CRACC As String = ""
        Dim CRACCNM As String = ""

        DBACC = ""
        DBACCNM = ""
        CRACC = "" : CRACCNM = ""
        ' Example: SaveCse 2 writes a row with FCODE = DBCODE and TCODE = CRCODE, then a second
        ' row with an empty FCODE and TCODE = CRCODE, both under the same DOCNO. SaveCse 0 writes
        ' only the first row and SaveCse 1 only the second.
        If SaveCse = 0 Or SaveCse = 2 Then
            DBACC = DBCODE : DBACCNM = DBNAME
            CRACC = CRCODE : CRACCNM = CRNAME
            ' Column order must match the value array below position for position, because OleDb
            ' binds "?" placeholders by order and ignores their names. FCODE and FNAME take the
            ' debit side, and TCODE and TNAME the credit side. Some mappings are not one-to-one by
            ' name: SEELERNO goes into SELLER, REF_NO into Cash_no, SARAFPRICE into ch_rate2, Omla
            ' into CurrName and PAY_TYPE into BANK_NAME.
            SqlStr = "     OriFTYPE     ,     FTYPE      ,    ONUMBER    ,     CODE2       ,                      FDATE                              ,     FCODE       ,     TCODE       ,     FNAME       ,     TNAME       ,    AMOUNT    ,    USER_NO   ,     REMARK     ,     REF     ,     CHK_NO     ,     USERNAME     ,    Cost_Center     ,    Cash_no     ,     ch_rate2     ,    amount2    ,    amount3    ,    CurrName  ,     BANK_NAME    ,     SELLER       ,     SELLERNAME     ,     SELLER2       ,     SELLERNAME2     ,INVOICE_NO    ,        GRegNo     ,                     U_DATE_A                                ,                            U_TIME_A                     ,            U_DATE_E                                        ,            U_TIME_E                                   ,     FixExcname     ,  DocTypeName     ,     Cust2Accno     ,     Cust2Name     ,     Cust2Mobile       ,    Cust2Address      ,     AccVatNo      ,     RestAccName     ,     RestAccNo     ,     VouArrangeNo     ,    VouDiscType    ,    VouDiscPer    ,    VouDiscAmount    ,    VouTotDisc    ,    ItmTotDisc    ,    ItmTotQnt    ,    InvCost    ,    totAmntWithoutDisc    ,    totAmntBfDisc    ,     totAmntAfItmDisc ,    VatAmnt    ,    TotAmntAfVat    ,      InvCode2      ,     GNot01     ,      GNot02      ,     GNot03      ,     GNot04      ,     GNot05      ,     GNot06      ,     GNot07      ,     GNot08      ,     GNot09      ,     GNot10      ,     GNot11      ,     GNot12      ,                             FTime      "
            ' Dates pass through DateValue, which drops the time, so the date columns always get a
            ' "00:00:00" time part. The time arguments are sent as "HH:mm:ss" text alone. Adding
            ' or removing a value needs the same change in the column list.
            Dim SqlVals As Object() = {OriFTYPE, FTYPE, DOCNO, LOCINFO, Format(DateValue(FDATE), "MM/dd/yyyy HH:mm:ss"), DBACC, CRACC, DBACCNM, CRACCNM, AMOUNT, USERNO, REMARK, REF, CHK_NO, USERNAME, COSTCENTER, REF_NO, SARAFPRICE, AMOUNT2, AMOUNT3, Omla, PAY_TYPE, SEELERNO, SELLERNAME, SEELERNO2, SELLERNAME2, INV_NO, Get_GRegNo, Format(DateValue(EstDate), "MM/dd/yyyy HH:mm:ss"), Format(DateTime.Parse(EstTime), "HH:mm:ss"), Format(DateValue(LEditDate), "MM/dd/yyyy HH:mm:ss"), Format(DateTime.Parse(LEdittime), "HH:mm:ss"), FixExcName, TDocName, Cust2AccNo, Cust2Name, Cust2MobileNo, Cust2Address, Acc_VatNo, RestAccName, RestAccNo, VouArrangeNo, VouDiscType, VouDiscPer, VouDiscAmount, VouTotDisc, ItmTotDisc, ItmTotQnt, InvCost, totAmntWithoutDisc, totAmntBfDisc, totAmntAfDisc, VatAmnt, TotAmntAfVat, InvCode2, GNot01, GNot02, GNot03, GNot04, GNot05, GNot06, GNot07, GNot08, GNot09, GNot10, GNot11, GNot12, Format(DateTime.Parse(TFtime), "HH:mm:ss")}
            ' Builds one "?" per value, so the placeholder count follows the array length (68
            ' here) and stays equal to the number of values.
            SqlStrLs = String.Join(",", Enumerable.Repeat("?", SqlVals.Length))
            cmd = New OleDb.OleDbCommand("Insert Into " & TblName & " (" & SqlStr.Trim & " ) values (" & SqlStrLs.Trim & " ) ", con)
            For Each SqlVal As Object In SqlVals
                ' Nothing entries are replaced with an empty string so that each placeholder
                ' receives a value. Every parameter shares the name "?" because only their order
                ' matters.
                cmd.Parameters.AddWithValue("?", If(SqlVal, ""))
            Next
            cmd.ExecuteNonQuery() : cmd.Dispose()
        End If

        ' Reset so that the second row carries an empty debit code and name in FCODE and FNAME
        ' instead of those from the first row.
        DBACC = ""
        DBACCNM = ""
        CRACC = "" : CRACCNM = ""
        ' Second row: only the credit account is filled. Every other column gets the same values
        ' as the first row, which also repeats the column list and value array.
        If SaveCse = 1 Or SaveCse = 2 Then
            CRACC = CRCODE : CRACCNM = CRNAME
            SqlStr = "     OriFTYPE     ,     FTYPE      ,    ONUMBER    ,     CODE2       ,                      FDATE                              ,     FCODE       ,     TCODE       ,     FNAME       ,     TNAME       ,    AMOUNT    ,    USER_NO   ,     REMARK     ,     REF     ,     CHK_NO     ,     USERNAME     ,    Cost_Center     ,    Cash_no     ,     ch_rate2     ,    amount2    ,    amount3    ,    CurrName  ,     BANK_NAME    ,     SELLER       ,     SELLERNAME     ,     SELLER2       ,     SELLERNAME2     ,INVOICE_NO    ,        GRegNo    ,                      U_DATE_A                               ,                            U_TIME_A                     ,                     U_DATE_E                               ,                            U_TIME_E                   ,     FixExcname     ,  DocTypeName     ,     Cust2Accno     ,     Cust2Name     ,     Cust2Mobile       ,    Cust2Address      ,     AccVatNo      ,     RestAccName     ,     RestAccNo     ,     VouArrangeNo     ,    VouDiscType    ,    VouDiscPer    ,    VouDiscAmount    ,    VouTotDisc    ,    ItmTotDisc    ,    ItmTotQnt    ,    InvCost    ,    totAmntWithoutDisc    ,    totAmntBfDisc    ,     totAmntAfItmDisc ,    VatAmnt    ,    TotAmntAfVat    ,      InvCode2      ,     GNot01     ,      GNot02      ,     GNot03      ,     GNot04      ,     GNot05      ,     GNot06      ,     GNot07      ,     GNot08      ,     GNot09      ,     GNot10      ,     GNot11      ,     GNot12      ,                            FTime                      "
            Dim SqlVals As Object() = {OriFTYPE, FTYPE, DOCNO, LOCINFO, Format(DateValue(FDATE), "MM/dd/yyyy HH:mm:ss"), DBACC, CRACC, DBACCNM, CRACCNM, AMOUNT, USERNO, REMARK, REF, CHK_NO, USERNAME, COSTCENTER, REF_NO, SARAFPRICE, AMOUNT2, AMOUNT3, Omla, PAY_TYPE, SEELERNO, SELLERNAME, SEELERNO2, SELLERNAME2, INV_NO, Get_GRegNo, Format(DateValue(EstDate), "MM/dd/yyyy HH:mm:ss"), Format(DateTime.Parse(EstTime), "HH:mm:ss"), Format(DateValue(LEditDate), "MM/dd/yyyy HH:mm:ss"), Format(DateTime.Parse(LEdittime), "HH:mm:ss"), FixExcName, TDocName, Cust2AccNo, Cust2Name, Cust2MobileNo, Cust2Address, Acc_VatNo, RestAccName, RestAccNo, VouArrangeNo, VouDiscType, VouDiscPer, VouDiscAmount, VouTotDisc, ItmTotDisc, ItmTotQnt, InvCost, totAmntWithoutDisc, totAmntBfDisc, totAmntAfDisc, VatAmnt, TotAmntAfVat, InvCode2, GNot01, GNot02, GNot03, GNot04, GNot05, GNot06, GNot07, GNot08, GNot09, GNot10, GNot11, GNot12, Format(DateTime.Parse(TFtime), "HH:mm:ss")}
            SqlStrLs = String.Join(",", Enumerable.Repeat("?", SqlVals.Length))
            cmd = New OleDb.OleDbCommand("Insert Into " & TblName & " (" & SqlStr.Trim & " ) values (" & SqlStrLs.Trim & " ) ", con)
            For Each SqlVal As Object In SqlVals
                cmd.Parameters.AddWithValue("?", If(SqlVal, ""))
            Next
            cmd.ExecuteNonQuery() : cmd.Dispose()
        End If

        ' Closed once, after both optional inserts.
        con.Close()
    End Function

#Region "SAVE ITEMS IN INVOICE"
    ''' <summary>
    ''' Appends rows to TblNme through ADODB, one for each grid row, provided the required header
    ''' values are non-empty. Each row's fields come from the method's arguments, not from the grid
    ''' cells, so the grid supplies only the number of rows.
    ''' </summary>
    Public Function SAVE_Itm(ByVal Dgv As DataGridView, ByVal OriFTYPE As String, ByVal FTYPE As String, ByVal FileNme As String, ByVal TblNme As String, ByVal DOCNO As Integer, ByVal LOCINFO As String,
                                  ByVal FDATE As Date,
                                  ByVal Itmno As String, ByVal ItmNm1 As String, ByVal ItmNm2 As String, ByVal ItmNm3 As String, ByVal UnitNm As String, ByVal IQty As Double,
                                  ByVal AMOUNT As Double, ByVal USERNO As Integer, ByVal USERNAME As String,
                                  ByVal REMARK As String, ByVal REF As String, ByVal CostCenterNo As String, ByVal COSTCENTER As String,
                                  ByVal REG_DATE As Date, ByVal REG_TIME As Date, ByVal REF_NO As String,
                                  ByVal AMOUNT2 As Double, ByVal SARAFPRICE As Single,
                                  ByVal PAYD_FAT As Integer, ByVal EXPDATE As Date, ByVal PAY_TYPE As String,
                                  ByVal SELLERNAME As String, ByVal SEELERNO As String, ByVal INV_NO As Double,
                                  ByVal EstDate As Date, ByVal EstTime As Date, ByVal LEditDate As Date, ByVal LEdittime As Date, ByVal Get_GRegNo As Integer, ByVal U_USERNO As Integer, ByVal U_USERNAME As String)
        Dim CalcType As Boolean = False
        Dim oRs As Recordset
        Dim oConS As New Connection
        oConS.Open(SqlProviderStr)

        Dim oRsnew As Recordset
        oRs = New Recordset
        oRsnew = oRs
        ' A keyset cursor with pessimistic locking over "SELECT *" gives an updatable recordset
        ' whose AddNew and Update append rows to the table.
        oRsnew.Open("SELECT * FROM " & TblNme, oConS, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        ' An empty grid gives no iterations, so nothing is appended.
        For i As Integer = 0 To Dgv.Rows.Count - 1
            ' The guard depends only on arguments, so it gives the same answer for every grid row:
            ' either every row is appended or none is.
            If OriFTYPE <> "" And FTYPE <> "" And DOCNO.ToString <> "" And LOCINFO <> "" And FDATE.ToString <> "" And Itmno <> "" Then
                ' AddNew starts a pending record, and the Update below commits it. The fields set
                ' in between fill that record.
                oRsnew.AddNew()
                oRsnew.Fields("OriFTYPE").Value = OriFTYPE
                oRsnew.Fields("FTYPE").Value = FTYPE
                oRsnew.Fields("ONUMBER").Value = DOCNO
                oRsnew.Fields("CODE2").Value = LOCINFO
                oRsnew.Fields("FDATE").Value = FDATE
                oRsnew.Fields("ItmNo").Value = Itmno
                oRsnew.Fields("ItmName1").Value = ItmNm1
                oRsnew.Fields("ItmName2").Value = ItmNm2
                oRsnew.Fields("ItmName3").Value = ItmNm3
                oRsnew.Fields("UNITName").Value = UnitNm
                oRsnew.Fields("QUAN").Value = IQty
                oRsnew.Fields("AMOUNT").Value = AMOUNT
                oRsnew.Fields("USER_NO").Value = USERNO
                oRsnew.Fields("USERNAME").Value = USERNAME
                oRsnew.Fields("DocNotes").Value = REMARK
                oRsnew.Fields("DocRef").Value = REF
                oRsnew.Fields("CostCenter").Value = COSTCENTER
                oRsnew.Fields("CostCenterNo").Value = CostCenterNo
                oRsnew.Fields("EXPDATE").Value = EXPDATE
                oRsnew.Fields("UDATEA").Value = REG_DATE
                oRsnew.Fields("UTIMEA").Value = REG_TIME
                oRsnew.Fields("UDATEA").Value = EstDate
                oRsnew.Fields("UTIMEA").Value = EstTime
                oRsnew.Fields("UDATEE").Value = LEditDate
                oRsnew.Fields("UTIMEE").Value = LEdittime
                oRsnew.Fields("USER_NO").Value = USERNO
                oRsnew.Fields("USERNAME").Value = USERNAME
                oRsnew.Fields("RefNo").Value = REF_NO
                oRsnew.Fields("SarfPrice").Value = SARAFPRICE
                oRsnew.Fields("AMOUNT2").Value = AMOUNT2
                If PAYD_FAT <> -1 Then
                    oRsnew.Fields("INVOICE_NO").Value = PAYD_FAT
                End If
                oRsnew.Fields("BANK_NAME").Value = PAY_TYPE
                oRsnew.Fields("Sellerno").Value = SEELERNO
                oRsnew.Fields("SELLER").Value = SELLERNAME
                oRsnew.Fields("INVOICE_NO").Value = INV_NO
                oRsnew.Fields("GRegNo").Value = Get_GRegNo
                ' Update writes the pending row to the table immediately, and the recordset stays
                ' open for the next row.
                oRsnew.Update()
            End If
        Next
        ' The recordset is closed before its connection, which releases the cursor and its
        ' pessimistic locks.
        oRsnew.Close()
        oRsnew = Nothing
        oConS.Close()
        Return CalcType
    End Function

    ''' <summary>
    ''' Fills each grid row's cost cell (column 38) from the branch item table, and writes the
    ''' summed cost of all rows into TSumCost.Text. Rows are matched by the item number in column 1,
    ''' and only the first matching item record is used.
    ''' </summary>
    Public Sub CalcCostsBeforeSave(ByVal Dgv01 As DataGridView, ByVal TSumCost As Control)
        Dim Connection As New OleDbConnection
        Dim ConnectionString As String

        Dim CustDataAdapter01 As New OleDb.OleDbDataAdapter
        Dim CustDataTable01 As New DataTable
        Dim ItmCost As Double

        ItmCost = 0
        Connection = New OleDbConnection(SqlProviderStr)
        Connection.Open()
        For i As Integer = 0 To Dgv01.Rows.Count - 1
            ' Rows with no item number (Nothing, DBNull or empty text), such as the grid's blank
            ' new row, are skipped and add nothing.
            If Not (Dgv01.Rows(i).Cells(1).Value Is Nothing OrElse Dgv01.Rows(i).Cells(1).Value Is DBNull.Value OrElse String.IsNullOrEmpty(Dgv01.Rows(i).Cells(1).Value.ToString)) Then

                ' The table name carries the branch number Brn_NO. The item number is trimmed and
                ' then passed as a parameter.
                CustDataAdapter01 = New OleDb.OleDbDataAdapter("Select ItmCOST,ItmType from Itms" & Brn_NO & " Where ItmNo = ? ", Connection)
                CustDataAdapter01.SelectCommand.Parameters.AddWithValue("?", Trim(Dgv01.Rows(i).Cells(1).Value.ToString))
                CustDataTable01 = New DataTable("IcaCustTbl")
                CustDataAdapter01.Fill(CustDataTable01)
                If CustDataTable01.Rows.Count > 0 Then
                    If Trim(CustDataTable01.Rows(0)("ItmType").ToString) <> "" Then
                        ' Val turns a non-numeric type into 0, so such an item is costed like type
                        ' 0. Items of other types, and items not found, leave cell 38 unchanged
                        ' and add nothing.
                        If Val(CustDataTable01.Rows(0)("ItmType")) = 0 Then
                            If Trim(CustDataTable01.Rows(0)("ItmCOST").ToString) <> "" Then
                                Dgv01.Rows(i).Cells(38).Value = CustDataTable01.Rows(0)("ItmCOST")
                                ' Each row adds its stored cost times column 6 times column 26,
                                ' with both cells rounded to DECIMAL_NO places without grouping
                                ' separators. Example: a cost of 2.5, column 6 = 4 and column 26 =
                                ' 1 add 10 to the total. A blank stored cost skips the row
                                ' entirely.
                                ItmCost = ItmCost + (CustDataTable01.Rows(0)("ItmCOST") * FormatNumber(Dgv01.Rows(i).Cells(6).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False) * FormatNumber(Dgv01.Rows(i).Cells(26).Value, DECIMAL_NO, TriState.False, TriState.False, TriState.False))
                            End If
                        ElseIf CustDataTable01.Rows(0)("ItmType") = 1 Then
                            ' Type 1 items are given zero cost and contribute nothing to the
                            ' total.
                            Dgv01.Rows(i).Cells(38).Value = 0
                        End If
                    End If
                End If
                ' The table and adapter are created anew for each row, so they are cleared and
                ' disposed here before the next lookup.
                CustDataTable01.Clear()
                CustDataAdapter01.Dispose()
            End If
        Next
        Connection.Close()
        ' The total is assigned as text. With no costed rows it shows 0.
        TSumCost.Text = ItmCost
    End Sub
#End Region
    ''' <summary>
    ''' Returns a List(Of String), typed as Object, of distinct trimmed grid item numbers that have
    ''' a purchase or sale record after the given moment in PurInv and SalInv suffixed with Brn_NO.
    ''' A record counts as later when its FDATE is after TFDate, or equal to it with FTime after
    ''' TFtime. An empty list means no grid item has later movements, and callers must cast the
    ''' result back to a list.
    ''' </summary>
    Public Function IsItmsNeedReCost(ByVal Dgv01 As DataGridView, ByVal TFDate As Date, ByVal TFtime As Date) As Object
        Dim ItmArr As New List(Of String)
        ItmArr.Clear()

        Dim Connection As New OleDbConnection
        Connection = New OleDbConnection(SqlProviderStr)
        Connection.Open()

        Dim PurdataAdapter1 As New OleDb.OleDbDataAdapter
        Dim PurdataTable1 As New DataTable
        Dim CSaleAdapter1 As New OleDb.OleDbDataAdapter
        Dim CSaleDataTable1 As New DataTable
        Dim pCmd01 As New OleDbCommand
        ' Sales are queried on a second connection of their own. It is opened once and reused for
        ' every row alongside the purchase connection.
        Dim SaleConnection As New OleDbConnection
        SaleConnection = New OleDbConnection(SqlProviderStr)
        SaleConnection.Open()
        Dim SaledataAdapter1 As New OleDb.OleDbDataAdapter
        Dim SaleDataTable1 As New DataTable
        For i As Integer = 0 To Dgv01.Rows.Count - 1
            ' Same blank-row skip as in the cost routine, so such rows are never queried.
            If Not (Dgv01.Rows(i).Cells(1).Value Is Nothing OrElse Dgv01.Rows(i).Cells(1).Value Is DBNull.Value OrElse String.IsNullOrEmpty(Dgv01.Rows(i).Cells(1).Value.ToString)) Then

                ' The date is embedded as "MM/dd/yyyy" text and the time as "HH:mm:ss" text, so
                ' the result depends on how the database compares these strings with FDATE and
                ' FTime. Only the item number is passed as a parameter.
                PurdataAdapter1 = New OleDb.OleDbDataAdapter("Select * from PurInv" & Brn_NO & " Where ItmNo = ? And ( FDATE >  '" & Format(DateValue(TFDate), "MM/dd/yyyy") & "' Or ( FDATE =  '" & Format(DateValue(TFDate), "MM/dd/yyyy") & "' And  FTime >  '" & Date.Parse(TFtime).ToString("HH:mm:ss") & "' )) ", Connection)
                PurdataAdapter1.SelectCommand.Parameters.AddWithValue("?", Trim(Dgv01.Rows(i).Cells(1).Value.ToString))
                PurdataTable1 = New DataTable("Purcust")
                PurdataAdapter1.Fill(PurdataTable1)
                If PurdataTable1.Rows.Count > 0 Then
                    ' Contains keeps each item once, even when it repeats in the grid or has both
                    ' later purchases and later sales. Example: an item on two grid rows with
                    ' later purchases and later sales is added only once.
                    If Not ItmArr.Contains(Trim(Dgv01.Rows(i).Cells(1).Value.ToString)) Then ItmArr.Add(Trim(Dgv01.Rows(i).Cells(1).Value.ToString))
                End If
                PurdataTable1.Clear()
                PurdataAdapter1.Dispose()

                SaledataAdapter1 = New OleDb.OleDbDataAdapter("Select * from SalInv" & Brn_NO & " Where ItmNo = ? And ( FDATE >  '" & Format(DateValue(TFDate), "MM/dd/yyyy") & "' Or ( FDATE =  '" & Format(DateValue(TFDate), "MM/dd/yyyy") & "' And  FTime >  '" & Date.Parse(TFtime).ToString("HH:mm:ss") & "' )) ", SaleConnection)
                SaledataAdapter1.SelectCommand.Parameters.AddWithValue("?", Trim(Dgv01.Rows(i).Cells(1).Value.ToString))
                SaleDataTable1 = New DataTable("CSalcust")
                SaledataAdapter1.Fill(SaleDataTable1)
                If SaleDataTable1.Rows.Count > 0 Then
                    If Not ItmArr.Contains(Trim(Dgv01.Rows(i).Cells(1).Value.ToString)) Then ItmArr.Add(Trim(Dgv01.Rows(i).Cells(1).Value.ToString))
                End If
                SaleDataTable1.Clear()
                SaledataAdapter1.Dispose()
            End If
        Next
        ' Both connections are closed only after the whole grid has been scanned.
        Connection.Close()
        SaleConnection.Close()
        Return ItmArr
    End Function

#End Region

End Module
