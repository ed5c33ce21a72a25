' Fills a currency combo box from a branch-specific table, writes a grid column's layout (and
' optionally the grid's font and colours) back into a settings table, and inserts a voucher row.
' After inserting a payment voucher of type 055 or 056, SAVE_VOU recalculates the paid total on
' the linked invoice row. Each routine opens its own ADODB connection from SqlProviderStr and
' closes it before returning. Table names are concatenated into the SQL text, so callers must pass
' real table names. Save_Grid_Des only updates rows that already exist and never inserts settings
' rows.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module Module1
#Region "Declare"
    ''''''''''''''''''''''''''''''''''''''''''''''''

#End Region

#Region "Sub Functions"
    ''''''''''''''''''''''''''''''''''''''''''''''''
    Public Sub curr_items(ByVal CmbCurrItms As System.Windows.Forms.ComboBox)
        ' The list is cleared before the query, so a failed or empty read never leaves stale
        ' currencies in the box.
        CmbCurrItms.Items.Clear()
        Dim Con As ADODB.Connection
        Dim RSMenuCurr As ADODB.Recordset
        Con = New ADODB.Connection
        Con.Open(SqlProviderStr)
        RSMenuCurr = New ADODB.Recordset
        ' The table name is built from the branch number, so Brn_NO = 3 reads CURR3. Rows come
        ' back in DNUM order, which becomes the order shown in the combo box.
        RSMenuCurr.Open("SELECT * FROM CURR" & Brn_NO & " ORDER BY DNUM ASC", Con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        ' BOF and EOF both true means the recordset is empty; the box stays empty and no selection
        ' is made.
        If RSMenuCurr.BOF And RSMenuCurr.EOF Then
            CmbCurrItms.Items.Clear()
            RSMenuCurr.Close()
            RSMenuCurr = Nothing
            Con.Close()
            Exit Sub
        Else

            RSMenuCurr.MoveFirst()
            Do While Not RSMenuCurr.EOF
                ' Rows with a blank DNUM or a blank CURR are skipped. DBNull.ToString returns an
                ' empty string, so NULL values are skipped the same way.
                If Trim(RSMenuCurr.Fields("DNUM").Value.ToString) <> "" Then
                    If Not Trim(RSMenuCurr.Fields("CURR").Value.ToString) = "" Then
                        CmbCurrItms.Items.Add(RSMenuCurr.Fields("CURR").Value)
                    End If
                End If
                RSMenuCurr.MoveNext()
            Loop
            RSMenuCurr.Close()
            RSMenuCurr = Nothing
            Con.Close()
            ' The first currency is preselected only when at least one row was added; otherwise
            ' SelectedIndex keeps its default of -1.
            If CmbCurrItms.Items.Count > 0 Then
                CmbCurrItms.SelectedIndex = 0

            End If
        End If
    End Sub
    Public Sub Save_Grid_Des(ByVal DbName As String, ByVal Tblname As String, ByVal ColIndex As Integer, ByVal DGV As System.Windows.Forms.DataGridView, ByVal PosFolder As Integer, ByVal SaveFont As Integer)
        Dim Xpath As String : Xpath = "DATA_PATH"
        If PosFolder = 0 Then
            Xpath = DATA_PATH
        ElseIf PosFolder = 1 Then
            Xpath = DES_PATH
        End If
        Dim RS As ADODB.Recordset
        Dim CN As ADODB.Connection
        CN = New ADODB.Connection
        CN.Open(SqlProviderStr)
        RS = New ADODB.Recordset
        ' Per-column layout rows are keyed by TASK '102' plus IndxNO, which equals the grid column
        ' index. Only the first matching row is updated, and nothing is written if none exists.
        RS.Open("SELECT * FROM " & Tblname & " where TASK = '102' AND IndxNO = " & ColIndex & " ", CN, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        If RS.BOF And RS.EOF Then
        Else
            RS.MoveFirst()
            ' Width, visibility and display order are copied as they stand in the grid, so a
            ' column the user hid or dragged keeps that state.
            RS.Fields("WIDTH").Value = DGV.Columns(ColIndex).Width
            RS.Fields("SDIS").Value = DGV.Columns(ColIndex).Visible
            RS.Fields("DisIndex").Value = DGV.Columns(ColIndex).DisplayIndex
            ' HeadA holds the default header and HEADA1 holds a user override. An override is
            ' stored only when the grid header differs from HeadA. It is cleared to an empty
            ' string when the two match again, so renaming a column back removes the override.
            If Trim(RS.Fields("HeadA").Value.ToString) <> "" Then
                If Trim(DGV.Columns(ColIndex).HeaderText) <> Trim(RS.Fields("HeadA").Value) Then
                    RS.Fields("HEADA1").Value = Trim(DGV.Columns(ColIndex).HeaderText)
                ElseIf Trim(DGV.Columns(ColIndex).HeaderText) = Trim(RS.Fields("HeadA").Value) Then
                    RS.Fields("HEADA1").Value = ""
                End If
            Else
                ' With no default header on record, any non-blank grid header becomes the
                ' override. A blank grid header leaves HeadA1 untouched.
                If Trim(DGV.Columns(ColIndex).HeaderText) <> "" Then
                    RS.Fields("HeadA1").Value = Trim(DGV.Columns(ColIndex).HeaderText)
                End If
            End If
            RS.Update()
        End If
        ' The same recordset object is reopened for the style row, so it must be closed first.
        RS.Close()
        'كود حفظ الفونت
        If SaveFont = 0 Then
            ' The style settings live in a single TASK '000' row shared by the whole table, not
            ' per column.
            RS.Open("SELECT * FROM " & Tblname & " where TASK = '000' ", CN, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If RS.BOF And RS.EOF Then
            Else
                RS.MoveFirst()
                ' Colours are stored as ARGB integers from ToArgb. The back colour of column 0's
                ' header cell stands in for all headers.
                RS.Fields("HEADE").Value = DGV.RowsDefaultCellStyle.ForeColor.ToArgb
                RS.Fields("VAL").Value = Trim(DGV.ColumnHeadersDefaultCellStyle.Font.Name)
                RS.Fields("ObjNotes").Value = DGV.Columns(0).HeaderCell.Style.BackColor.ToArgb
                ' Font.Size is a Single, so fractional sizes such as 9.75 depend on the INT
                ' column's type to survive.
                RS.Fields("INT").Value = DGV.ColumnHeadersDefaultCellStyle.Font.Size
                RS.Update()
            End If
            RS.Close()
        End If

        RS = Nothing
        CN.Close()
    End Sub
    Public Function SAVE_VOU(ByVal TblName As String, ByVal OriFTYPE As String, ByVal FTYPE As String, ByVal DOCNO As Integer, ByVal LOCINFO As String, _
                              ByVal FDATE As Date, ByVal DBCODE As String, ByVal CRCODE As String, ByVal DBNAME As String, ByVal CRNAME As String, _
                              ByVal AMOUNT As Double, ByVal USERNO As Integer, ByVal USERNAME As String, ByVal REMARK As String, _
                              ByVal REF As String, ByVal CHK_NO As String, ByVal COSTCENTER As String, ByVal REF_NO As String, ByVal AMOUNT2 As Double, _
                              ByVal SARAFPRICE As Single, ByVal PAYD_FAT As String, ByVal CHK_DATE As Date, ByVal PAY_TYPE As String, ByVal SELLERNAME As String, _
                              ByVal SEELERNO As String, ByVal INV_NO As Double, ByVal EstDate As Date, ByVal EstTime As Date, _
                              ByVal EstUserNo As String, ByVal EstUserName As String, ByVal LEditDate As Date, ByVal LEdittime As Date, _
                              ByVal Get_GRegNo As Integer, ByVal Omla As String, ByVal AMOUNT3 As Double, ByVal FixExcName As String, ByVal LandNo As String, ByVal LandName As String,
                              ByVal TDocName As String, ByVal RestAccName As String, ByVal RestAccNo As String, ByVal VouArrangeNo As String,
                              ByVal VouDiscType As Byte, ByVal VouDiscPer As Double, ByVal VouDiscAmount As Double, ByVal VouTotDisc As Double,
                              ByVal ItmTotDisc As Double, ByVal ItmTotQnt As Double, ByVal InvCost As Double, ByVal totAmntBfDisc As Double, _
                              ByVal totAmntAfDisc As Double, ByVal VatAmnt As Double, ByVal TotAmntAfVat As Double, ByVal totAmntWithoutDisc As Double, ByVal SELLERNAME2 As String,
                              ByVal SEELERNO2 As String, ByVal Cust2AccNo As String, ByVal Cust2Name As String, ByVal Cust2MobileNo As String, _
                              ByVal Cust2Address As String, ByVal InvCode2 As String, ByVal Acc_VatNo As String, _
                              ByVal GNot01 As String, ByVal GNot02 As String, ByVal GNot03 As String, ByVal GNot04 As String, ByVal TFtime As Date)
        Dim TtPaid As Double = 0
        Dim RES As Boolean = False
        Dim Con2 As New ADODB.Connection
        Con2.Open(SqlProviderStr)
        Dim RsX2 As New ADODB.Recordset
        Dim Con As New ADODB.Connection
        Con.Open(SqlProviderStr)
        Dim Rs As New ADODB.Recordset
        ' The whole table is opened only to append one row with AddNew. The pessimistic keyset
        ' cursor is reused later for the paid-total update.
        RsX2.Open("SELECT * FROM " & TblName, Con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        RsX2.AddNew()
        RsX2.Fields("OriFTYPE").Value = OriFTYPE
        RsX2.Fields("FTYPE").Value = FTYPE
        ' Parameter names do not match column names: DOCNO goes to ONUMBER, LOCINFO to CODE2,
        ' DBCODE/CRCODE to FCODE/TCODE, and DBNAME/CRNAME to FNAME/TNAME.
        RsX2.Fields("ONUMBER").Value = DOCNO
        RsX2.Fields("CODE2").Value = LOCINFO
        RsX2.Fields("FDATE").Value = FDATE
        RsX2.Fields("FCODE").Value = DBCODE
        RsX2.Fields("TCODE").Value = CRCODE
        RsX2.Fields("FNAME").Value = DBNAME
        RsX2.Fields("TNAME").Value = CRNAME
        RsX2.Fields("AMOUNT").Value = AMOUNT
        RsX2.Fields("USER_NO").Value = USERNO
        RsX2.Fields("REMARK").Value = REMARK
        RsX2.Fields("REF").Value = REF
        RsX2.Fields("CHK_NO").Value = CHK_NO
        RsX2.Fields("CHK_DATE").Value = CHK_DATE
        RsX2.Fields("USERNAME").Value = USERNAME
        RsX2.Fields("Cost_Center").Value = COSTCENTER
        ' REF_NO is stored in Cash_no, and SARAFPRICE in ch_rate2.
        RsX2.Fields("Cash_no").Value = REF_NO
        RsX2.Fields("ch_rate2").Value = SARAFPRICE
        If AMOUNT2.ToString <> "" Then
            RsX2.Fields("amount2").Value = AMOUNT2
        Else
            RsX2.Fields("amount2").Value = 0
        End If
        If AMOUNT3.ToString <> "" Then
            RsX2.Fields("amount3").Value = AMOUNT3
        Else
            RsX2.Fields("amount3").Value = 0
        End If
        RsX2.Fields("CurrName").Value = Omla
        ' The payment type is written into BANK_NAME.
        RsX2.Fields("BANK_NAME").Value = PAY_TYPE  'el shekck // BANK NAME
        RsX2.Fields("SELLER").Value = SEELERNO
        RsX2.Fields("SELLERNAME").Value = SELLERNAME
        RsX2.Fields("SELLER2").Value = SEELERNO2
        RsX2.Fields("SELLERNAME2").Value = SELLERNAME2
        RsX2.Fields("INVOICE_NO").Value = INV_NO
        ' The U_ fields record the creation date and time (EstDate/EstTime) and the last-edit date
        ' and time.
        RsX2.Fields("GRegNo").Value = Get_GRegNo
        RsX2.Fields("U_DATE_A").Value = EstDate
        RsX2.Fields("U_TIME_A").Value = EstTime
        RsX2.Fields("U_DATE_E").Value = LEditDate
        RsX2.Fields("U_TIME_E").Value = LEdittime
        RsX2.Fields("FixExcname").Value = FixExcName
        RsX2.Fields("LandNo").Value = LandNo
        RsX2.Fields("LandName").Value = LandName
        RsX2.Fields("DocTypeName").Value = TDocName
        RsX2.Fields("Cust2Accno").Value = Cust2AccNo
        RsX2.Fields("Cust2Name").Value = Cust2Name
        RsX2.Fields("Cust2Mobile").Value = Cust2MobileNo
        RsX2.Fields("Cust2Address").Value = Cust2Address
        RsX2.Fields("AccVatNo").Value = Acc_VatNo
        RsX2.Fields("RestAccName").Value = RestAccName
        RsX2.Fields("RestAccNo").Value = RestAccNo
        RsX2.Fields("VouArrangeNo").Value = VouArrangeNo 'ARRANGE NO
        If VouDiscType.ToString <> "" Then
            RsX2.Fields("VouDiscType").Value = VouDiscType
        Else
            RsX2.Fields("VouDiscType").Value = 0
        End If
        If VouDiscPer.ToString <> "" Then
            RsX2.Fields("VouDiscPer").Value = VouDiscPer
        Else
            RsX2.Fields("VouDiscPer").Value = 0
        End If
        If VouDiscAmount.ToString <> "" Then
            RsX2.Fields("VouDiscAmount").Value = VouDiscAmount
        Else
            RsX2.Fields("VouDiscAmount").Value = 0
        End If
        If VouTotDisc.ToString <> "" Then
            RsX2.Fields("VouTotDisc").Value = VouTotDisc
        Else
            RsX2.Fields("VouTotDisc").Value = 0
        End If
        If ItmTotDisc.ToString <> "" Then
            RsX2.Fields("ItmTotDisc").Value = ItmTotDisc
        Else
            RsX2.Fields("ItmTotDisc").Value = 0
        End If
        If ItmTotQnt.ToString <> "" Then
            RsX2.Fields("ItmTotQnt").Value = ItmTotQnt
        Else
            RsX2.Fields("ItmTotQnt").Value = 0
        End If
        If InvCost.ToString <> "" Then
            RsX2.Fields("InvCost").Value = InvCost
        Else
            RsX2.Fields("InvCost").Value = 0
        End If

        If totAmntWithoutDisc.ToString <> "" Then
            RsX2.Fields("totAmntWithoutDisc").Value = totAmntWithoutDisc
        Else
            RsX2.Fields("totAmntWithoutDisc").Value = 0
        End If
        If totAmntBfDisc.ToString <> "" Then
            RsX2.Fields("totAmntBfDisc").Value = totAmntBfDisc
        Else
            RsX2.Fields("totAmntBfDisc").Value = 0
        End If

        If totAmntAfDisc.ToString <> "" Then
            ' The after-discount total is written to the totAmntAfItmDisc column.
            RsX2.Fields("totAmntAfItmDisc").Value = totAmntAfDisc
        Else
            RsX2.Fields("totAmntAfItmDisc").Value = 0
        End If


        If VatAmnt.ToString <> "" Then
            RsX2.Fields("VatAmnt").Value = VatAmnt
        Else
            RsX2.Fields("VatAmnt").Value = 0
        End If
        If TotAmntAfVat.ToString <> "" Then
            RsX2.Fields("TotAmntAfVat").Value = TotAmntAfVat
        Else
            RsX2.Fields("TotAmntAfVat").Value = 0
        End If
        RsX2.Fields("InvCode2").Value = InvCode2
        RsX2.Fields("GNot01").Value = GNot01
        RsX2.Fields("GNot02").Value = GNot02
        RsX2.Fields("GNot03").Value = GNot03
        RsX2.Fields("GNot04").Value = GNot04
        RsX2.Fields("FTime").Value = TFtime
        ' The new voucher is committed before the paid total is summed, so the sum below already
        ' includes it.
        RsX2.Update()
        RsX2.Close()

        ' Under Option Strict Off, INV_NO is compared numerically with "0". The recalculation runs
        ' only for a non-zero invoice number on voucher types 055 or 056.
        If (INV_NO <> "0") And (OriFTYPE = "056" Or OriFTYPE = "055") Then
            ' Sums the amounts of every 055/056 voucher for the same invoice number and InvCode2.
            ' Single quotes in InvCode2 are doubled to keep the literal intact. For example,
            ' earlier payments of 100 and 50 plus this voucher's 25 give TtPaid = 175.
            RsX2.Open("SELECT Sum(Amount) As ert FROM " & TblName & " Where INVOICE_NO = '" & INV_NO & "' And InvCode2 = '" & Replace(InvCode2, "'", "''") & "'   And ( OriFtype  = '056' Or OriFtype  = '055' ) ", Con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            TtPaid = RsX2.Fields("ert").Value
            RsX2.Close()
            ' The invoice header is the type 004 row whose ONUMBER equals the invoice number,
            ' whose Code2 equals InvCode2 and whose VouArrangeNo is '1'.
            RsX2.Open("SELECT Paid FROM " & TblName & " Where OriFtype  = '004' And ONUMBER = " & INV_NO & " And Code2 = '" & Replace(InvCode2, "'", "''") & "'  And ( VouArrangeNo ='1' )", Con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If RsX2.EOF And RsX2.BOF Then
            Else
                RsX2.MoveFirst()
                ' Paid is overwritten with the full recomputed sum rather than incremented, so
                ' saving again yields the same total. If no invoice row matches, nothing changes.
                RsX2.Fields("Paid").Value = TtPaid
                RsX2.Update()
            End If
            RsX2.Close()
        End If
        RsX2 = Nothing
        Con2.Close()
        Con.Close()
        ' RES is never changed after its initial False, so the function returns False whenever it
        ' completes.
        SAVE_VOU = RES

    End Function
#End Region
End Module
