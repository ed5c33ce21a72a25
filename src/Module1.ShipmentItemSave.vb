' Saves the line items of a shipment document into a caller-named table and totals an item cost
' for a grid. SAVE_Itm_Shp writes one record per filled row of two grids and stamps every record
' with the same document header values. It then marks each shipment policy listed in the second
' grid as invoiced under this document number. CalInvCost looks up each grid row's item cost in
' the branch item table picked by Brn_NO and sums cost times a grid value. Both open their
' connections from the shared SqlProviderStr.
Imports Zen.Barcode
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

Partial Module Module1

    ''' <summary>
    ''' Grid cells are read by position, so both grids must keep this column order: 1 item number, 2
    ''' and 3 names, 4 quantity, 5 price, 6 to 8 dimensions, 9 amount. The first grid also has VAT
    ''' values in columns 10 to 14. The ShpPlicy updates run only after both grids are saved and the
    ''' recordset is closed.
    ''' </summary>
    Public Function SAVE_Itm_Shp(ByVal Dgv As DataGridView,
                             ByVal Dgv2 As DataGridView,
                             ByVal OriFTYPE As String,
                             ByVal FTYPE As String,
                             ByVal FileNme As String,
                             ByVal TblNme As String,
                             ByVal DOCNO As Integer,
                             ByVal LOCINFO As String,
                             ByVal FDATE As Date,
                             ByVal USERNO As Integer,
                             ByVal USERNAME As String,
                             ByVal CostCenterNo As String,
                             ByVal COSTCENTER As String,
                             ByVal PAYD_FAT As Integer,
                             ByVal REF_NO As String,
                             ByVal PAY_TYPE As String,
                             ByVal SELLERNAME As String,
                             ByVal SEELERNO As String,
                             ByVal INV_NO As Double,
                             ByVal EstDate As Date,
                             ByVal EstTime As Date,
                             ByVal LEditDate As Date,
                             ByVal LEdittime As Date,
                             ByVal Get_GRegNo As Integer,
                             ByVal U_USERNO As Integer,
                             ByVal U_USERNAME As String,
                             ByVal TLocation As Integer,
                             ByVal InOutItmCase As Byte, ByVal TDocName As String,
GDocNotes As String, GDocRef As String)
        Dim HasErr As Boolean = False
        Dim cn As New ADODB.Connection()
        cn.Open(SqlProviderStr)
        Dim rs As New ADODB.Recordset
        Try

        ' Cursor type 1 (keyset) with lock type 2 (pessimistic) lets AddNew and Update insert
        ' rows. The table name is concatenated in, so TblNme must be a real table name.
        rs.Open("SELECT * FROM " & TblNme & "", cn, 1, 2)

        ' Holds the item numbers from the second grid. Each one is later used as a ShpPlicy DocNo
        ' to update.
        Dim LinhaveInv As New List(Of Double)
        'Type=0 Item Region
        For i = 0 To Dgv.Rows.Count - 1
            ' Rows whose name cell (2) is blank after Trim, including a Nothing value, are
            ' skipped, so an empty trailing grid row produces no record.
            If FTYPE <> "" And DOCNO.ToString <> "" And LOCINFO <> "" And FDATE.ToString <> "" And Trim(Dgv.Rows(i).Cells(2).Value) <> "" Then
                rs.AddNew()

                rs("OriFTYPE").Value = OriFTYPE
                rs("FTYPE").Value = FTYPE
                ' DgvType tags the source grid: 0 for rows from the first grid and 2 for rows from
                ' the second.
                rs("DgvType").Value = 0
                rs("ONUMBER").Value = DOCNO
                rs("CODE2").Value = LOCINFO
                rs("FDATE").Value = FDATE
                rs("USER_NO").Value = USERNO
                rs("USERNAME").Value = USERNAME
                rs("UDATEA").Value = EstDate
                rs("UTIMEA").Value = EstTime
                rs("UDATEE").Value = LEditDate
                rs("UTIMEE").Value = LEdittime
                rs("UUSERNO").Value = U_USERNO
                rs("UUserName").Value = U_USERNAME
                rs("RefNo").Value = REF_NO
                ' INVOICE_NO ends up holding INV_NO either way, because it is assigned again a few
                ' lines below.
                If PAYD_FAT <> -1 Then rs("INVOICE_NO").Value = PAYD_FAT
                rs("BANK_NAME").Value = PAY_TYPE
                rs("Sellerno").Value = SEELERNO
                rs("SELLER").Value = SELLERNAME
                rs("INVOICE_NO").Value = INV_NO
                rs("GRegNo").Value = Get_GRegNo
                rs("DocTypeName").Value = TDocName
                rs("GDocNotes").Value = GDocNotes
                rs("GDocRef").Value = GDocRef
                rs("GCostCenter").Value = COSTCENTER
                rs("GCostCenterNo").Value = CostCenterNo

                rs("ItmNo").Value = Trim(Dgv.Rows(i).Cells(1).Value.ToString)
                If Trim(Dgv.Rows(i).Cells(2).Value) <> "" Then rs("ItmName1").Value = Trim(Dgv.Rows(i).Cells(2).Value.ToString)
                If Trim(Dgv.Rows(i).Cells(3).Value) <> "" Then rs("ItmName2").Value = Trim(Dgv.Rows(i).Cells(3).Value.ToString)

                ' A blank quantity, price or amount cell leaves that field unassigned in the new
                ' record.
                If Trim(Dgv.Rows(i).Cells(4).Value) <> "" Then rs("QUAN").Value = Dgv.Rows(i).Cells(4).Value
                ' When a dimension column is hidden, 1 is stored instead of the cell value. For
                ' example, a hidden width column gives Itmwidth = 1 whatever cell 7 holds.
                If Dgv.Columns(6).Visible Then rs("Itmlength").Value = Dgv.Rows(i).Cells(6).Value Else rs("Itmlength").Value = 1
                If Dgv.Columns(7).Visible Then rs("Itmwidth").Value = Dgv.Rows(i).Cells(7).Value Else rs("Itmwidth").Value = 1
                If Dgv.Columns(8).Visible Then rs("ItmHight").Value = Dgv.Rows(i).Cells(8).Value Else rs("ItmHight").Value = 1
                If Trim(Dgv.Rows(i).Cells(5).Value) <> "" Then rs("Price").Value = Dgv.Rows(i).Cells(5).Value
                If Trim(Dgv.Rows(i).Cells(9).Value) <> "" Then rs("AMOUNT").Value = Dgv.Rows(i).Cells(9).Value

                ' Only this grid's rows get VAT fields, and they are copied without a blank check.
                rs("VatPer").Value = Dgv.Rows(i).Cells(10).Value
                rs("VatAmnt").Value = Dgv.Rows(i).Cells(11).Value
                rs("TotAmntAfVat").Value = Dgv.Rows(i).Cells(12).Value
                rs("VatAccNo").Value = Dgv.Rows(i).Cells(13).Value
                rs("VatAccNAme").Value = Dgv.Rows(i).Cells(14).Value

                rs.Update()
            End If
        Next
        For i = 0 To Dgv2.Rows.Count - 1
            If FTYPE <> "" And DOCNO.ToString <> "" And LOCINFO <> "" And FDATE.ToString <> "" And Trim(Dgv2.Rows(i).Cells(2).Value) <> "" Then
                rs.AddNew()

                rs("OriFTYPE").Value = OriFTYPE
                rs("FTYPE").Value = FTYPE
                rs("DgvType").Value = 2
                rs("ONUMBER").Value = DOCNO
                rs("CODE2").Value = LOCINFO
                rs("FDATE").Value = FDATE
                rs("USER_NO").Value = USERNO
                rs("USERNAME").Value = USERNAME
                rs("UDATEA").Value = EstDate
                rs("UTIMEA").Value = EstTime
                rs("UDATEE").Value = LEditDate
                rs("UTIMEE").Value = LEdittime
                rs("UUSERNO").Value = U_USERNO
                rs("UUserName").Value = U_USERNAME
                rs("RefNo").Value = REF_NO
                If PAYD_FAT <> -1 Then rs("INVOICE_NO").Value = PAYD_FAT
                rs("BANK_NAME").Value = PAY_TYPE
                rs("Sellerno").Value = SEELERNO
                rs("SELLER").Value = SELLERNAME
                rs("INVOICE_NO").Value = INV_NO
                rs("GRegNo").Value = Get_GRegNo
                rs("DocTypeName").Value = TDocName
                rs("GDocNotes").Value = GDocNotes
                rs("GDocRef").Value = GDocRef
                rs("GCostCenter").Value = COSTCENTER
                rs("GCostCenterNo").Value = CostCenterNo

                rs("ItmNo").Value = Trim(Dgv2.Rows(i).Cells(1).Value.ToString)
                ' The raw cell value is kept for the ShpPlicy update, and it must convert to
                ' Double or this line throws.
                LinhaveInv.Add(Dgv2.Rows(i).Cells(1).Value)
                If Trim(Dgv2.Rows(i).Cells(2).Value) <> "" Then rs("ItmName1").Value = Trim(Dgv2.Rows(i).Cells(2).Value.ToString)
                If Trim(Dgv2.Rows(i).Cells(3).Value) <> "" Then rs("ItmName2").Value = Trim(Dgv2.Rows(i).Cells(3).Value.ToString)

                If Trim(Dgv2.Rows(i).Cells(4).Value) <> "" Then rs("QUAN").Value = Dgv2.Rows(i).Cells(4).Value
                If Dgv2.Columns(6).Visible Then rs("Itmlength").Value = Dgv2.Rows(i).Cells(6).Value Else rs("Itmlength").Value = 1
                If Dgv2.Columns(7).Visible Then rs("Itmwidth").Value = Dgv2.Rows(i).Cells(7).Value Else rs("Itmwidth").Value = 1
                If Dgv2.Columns(8).Visible Then rs("ItmHight").Value = Dgv2.Rows(i).Cells(8).Value Else rs("ItmHight").Value = 1
                If Trim(Dgv2.Rows(i).Cells(5).Value) <> "" Then rs("Price").Value = Dgv2.Rows(i).Cells(5).Value
                If Trim(Dgv2.Rows(i).Cells(9).Value) <> "" Then rs("AMOUNT").Value = Dgv2.Rows(i).Cells(9).Value
                rs.Update()
            End If
        Next
        rs.Close()


        'makee LnHvinInc =1
        Dim con As OleDb.OleDbConnection
        con = New OleDb.OleDbConnection
        con = New OleDb.OleDbConnection(SqlProviderStr)
        con.Open()
        Dim sSQL As String
        sSQL = ""
        For X = 0 To LinhaveInv.Count - 1
            ' Parameters are bound by position. The first ? (InvNo) gets DOCNO and the second
            ' (DocNo) gets the collected item number. For example, a second-grid row numbered 57
            ' saved under document 12 sets InvNo = 12 on ShpPlicy DocNo 57.
            sSQL = "update ShpPlicy Set LinHavInv = 1 , InvNo = ? Where DocNo = ? "

            Dim cmd3 As OleDb.OleDbCommand
            cmd3 = New OleDb.OleDbCommand
            cmd3 = New OleDb.OleDbCommand(sSQL, con)
            cmd3.Parameters.AddWithValue("?", DOCNO)
            cmd3.Parameters.AddWithValue("?", LinhaveInv.Item(X))

            cmd3.ExecuteNonQuery()
            cmd3.Dispose()
        Next
        con.Close()

        ' Clearing rs after it is closed makes the Finally block skip it, so only the connection
        ' is checked there.
        rs = Nothing
        cn.Close()
        Finally
            If rs IsNot Nothing AndAlso rs.State <> 0 Then
                ' If an exception hits between AddNew and Update, the half-filled record is
                ' cancelled before closing so it is not written.
                If rs.EditMode = ADODB.EditModeEnum.adEditAdd Then rs.CancelUpdate()
                rs.Close()
            End If
            If cn.State <> 0 Then cn.Close()
        End Try

        Return HasErr
    End Function
    ''' <summary>
    ''' Sums ItmCOST times the column 6 value over all grid rows. Rows with no matching item or a
    ''' blank cost add nothing. For example, cost 2.5 with a column 6 value of 4 adds 10. The total
    ''' is returned through an untyped result holding a Double.
    ''' </summary>
    Public Function CalInvCost(ByVal Dgv As DataGridView)

        Dim tot As Double = 0.0

        Dim con As New OleDb.OleDbConnection
        Dim adp As New OleDb.OleDbDataAdapter
        Dim adpdt As New DataTable
        con = New OleDb.OleDbConnection(SqlProviderStr)

        For I = 0 To Dgv.RowCount - 1
            ' Fill opens and closes the connection itself because it is given a closed connection.
            ' A new adapter and table for each row keeps parameters from one row out of the next.
            adp = New OleDb.OleDbDataAdapter("SELECT ItmNo , ItmCOST  from itms" & Brn_NO & " where Itmno = ? ", con)
            adp.SelectCommand.Parameters.AddWithValue("?", Trim(Dgv.Rows(I).Cells(1).Value))
            adpdt = New DataTable("CustTbl")
            adp.Fill(adpdt)

            If adpdt.Rows.Count > 0 Then
                If Trim(adpdt.Rows(0).Item("ItmCOST").ToString) <> "" Then tot += adpdt.Rows(0).Item("ItmCOST") * Dgv.Rows(I).Cells(6).Value
            End If
            adpdt.Clear()
            adp.Dispose()

        Next

        con.Close()

        Return tot

    End Function

End Module
