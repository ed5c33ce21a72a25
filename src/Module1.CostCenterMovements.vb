' Fills debit and credit movement totals into a temporary cost-center report table from the branch
' voucher table VOU plus Brn_NO, then rolls those totals up to parent cost centers. Rows with
' DSECONDRY = 0 receive their own sums, and each row's DCODE2 names the DCODE1 of its parent. The
' ADODB routines sum every leaf first and then hand each leaf to ADD_Cost_MOVMENT, which adds its
' amounts to every ancestor in turn. The OleDb routine instead recomputes each DSECONDRY = 1 row
' from its direct children, deepest DLevel first. ADD_DOLDACC walks the same parent chain in the
' COD branch table, and ChkDocNoDuplicat answers whether a value already exists in a field.
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports ADODB
Imports MoveResizeControl
Imports System.Data.OleDb
Imports System.Reflection
Imports System.Security.Permissions

Partial Module Module1

    ''' <summary>
    ''' Works in two passes over the leaf rows of TempRepCostTbl. The first stores each leaf's debit
    ''' and credit sums; the second pushes each leaf's balances up its parent chain. Parent totals
    ''' are added to rather than replaced, so they grow with each run.
    ''' </summary>
    Private Function Cost_Trans_Sum(ByVal TempRepCostFile As String, ByVal TempRepCostTbl As String)


        Dim ConDetail As New ADODB.Connection
        ' Two connections are used: ConDetail01 keeps the leaf recordset open for the whole loop,
        ' while ConDetail runs the per-row sum queries that are opened and closed inside it.
        ConDetail.Open(SqlProviderStr)

        Dim AccmrecordSet As New ADODB.Recordset

        Dim ConDetail01 As New ADODB.Connection
        ConDetail01.Open(SqlProviderStr)

        Dim AccmrecordSet01 As New ADODB.Recordset

        With AccmrecordSet01
            ' Only leaf rows are summed here; parent rows get their amounts later from the
            ' roll-up.
            .Open("SELECT * FROM " & TempRepCostTbl & " Where DSECONDRY = 0", ConDetail01, ADODB.CursorTypeEnum.adOpenDynamic _
                             , ADODB.LockTypeEnum.adLockBatchOptimistic)

            ' An empty leaf set skips the first pass, and no DDACC or DCACC is written.
            If .BOF And .EOF Then
            Else


                .MoveFirst()

                Do Until .EOF


                    '******************************************************************
                    'REC DB Sum
                    '******************************************************************

                    AccmrecordSet.Open("SELECT Sum(Amount) as CostDbSum FROM VOU" & Brn_NO & " WHere Cost_Center = '" & Replace(AccmrecordSet01.Fields("Dname").Value.ToString, "'", "''") & "' and FCODE <> ''  ", ConDetail, ADODB.CursorTypeEnum.adOpenDynamic _
                                       , ADODB.LockTypeEnum.adLockBatchOptimistic)
                    ' Sum over no matching vouchers returns Null, whose ToString is empty, so a
                    ' cost center with no debit vouchers stores 0 instead of Null.
                    If Not Trim(AccmrecordSet.Fields("CostDbSum").Value.ToString) = "" Then
                        AccmrecordSet01.Fields("DDACC").Value = AccmrecordSet.Fields("CostDbSum").Value
                    Else
                        AccmrecordSet01.Fields("DDACC").Value = 0
                    End If
                    AccmrecordSet01.Update()
                    AccmrecordSet.Close()


                    '******************************************************************
                    'REC CR Sum
                    '******************************************************************

                    AccmrecordSet.Open("SELECT Sum(Amount) as CostCRSum FROM VOU" & Brn_NO & " WHere Cost_Center = '" & Replace(AccmrecordSet01.Fields("Dname").Value.ToString, "'", "''") & "' and TCODE <> '' ", ConDetail, ADODB.CursorTypeEnum.adOpenDynamic _
                                      , ADODB.LockTypeEnum.adLockBatchOptimistic)
                    ' Credit uses TCODE where debit used FCODE, so a voucher row with both codes
                    ' filled counts in both totals.
                    If Not Trim(AccmrecordSet.Fields("CostCRSum").Value.ToString) = "" Then
                        AccmrecordSet01.Fields("DCACC").Value = AccmrecordSet.Fields("CostCRSum").Value

                    Else

                        AccmrecordSet01.Fields("DCACC").Value = 0

                    End If
                    AccmrecordSet01.Update()
                    AccmrecordSet.Close()

                    .MoveNext()
                Loop
            End If
            .Close()
        End With


        'Level 01 Start ROLL
        With AccmrecordSet01
            ' Reopened only after the first pass has closed, so this pass reads the DDACC and
            ' DCACC values just written; running it first would roll up stale totals.
            .Open("SELECT * FROM " & TempRepCostTbl & " Where DSECONDRY = 0 ", ConDetail01, ADODB.CursorTypeEnum.adOpenDynamic _
                       , ADODB.LockTypeEnum.adLockBatchOptimistic)

            If .BOF And .EOF Then
            Else


                .MoveFirst()

                ' Each leaf's opening fields and movements are added to every ancestor. Example:
                ' leaf L with DDACC 100 under P, which is under G, adds 100 to both P and G.
                Do Until .EOF


                    '******************************************************************
                    'ADD MOVEMENT TO PARENT COST CENTERS.
                    '******************************************************************
                    ADD_Cost_MOVMENT(.Fields("DCode1").Value.ToString, .Fields("DoldAcc1").Value, .Fields("DoldAcc2").Value, .Fields("DoldAcc").Value, .Fields("DDACC").Value, .Fields("DCACC").Value, TempRepCostFile, TempRepCostTbl)

                    .MoveNext()
                Loop
            End If
            .Close()

        End With

        AccmrecordSet01 = Nothing

        ConDetail01.Close()


        ConDetail.Close()

    End Function

    ''' <summary>
    ''' Parameterised OleDb counterpart of Cost_Trans_Sum, working on the table named by
    ''' TempRepCostFile. Unlike the ADODB path it overwrites parent totals with the sums of their
    ''' children, so running it again gives the same result.
    ''' </summary>
    Private Function Cost_Trans_SumSql(ByVal TempRepCostFile As String, ByVal TempRepCostTbl As String)

        Dim sqlConnction_DBF As New OleDb.OleDbConnection

        Dim DbComm As OleDb.OleDbCommand = New OleDb.OleDbCommand
        sqlConnction_DBF = New OleDb.OleDbConnection(SqlProviderStr)
        sqlConnction_DBF.Open()

        Dim adapter_FindRec01 As New OleDb.OleDbDataAdapter
        Dim Data_table_01 As New DataTable
        Dim adapter_FindRec02 As New OleDb.OleDbDataAdapter
        Dim Data_table_02 As New DataTable

        '******************************************************************
        'REC DB Sum
        '******************************************************************


        adapter_FindRec01 = New OleDb.OleDbDataAdapter("SELECT * FROM " & TempRepCostFile.Trim & " Where DSECONDRY = 0  ", sqlConnction_DBF)
        Data_table_01 = New DataTable("cust610Tble")
        adapter_FindRec01.Fill(Data_table_01)

        If Data_table_01.Rows.Count > 0 Then
            ' Each leaf gets a debit sum and then a credit sum, each written back with its own
            ' UPDATE statement.
            For i = 0 To Data_table_01.Rows.Count - 1


                '******************************************************************
                'CALC Sum Amount
                '******************************************************************

                adapter_FindRec02 = New OleDb.OleDbDataAdapter("SELECT IsNull(Sum(Amount),0) As DbSum FROM Vou" & Brn_NO & " Where FCode <> ''  And Cost_Center = ? ", sqlConnction_DBF)
                ' The cost-center name is bound as a parameter, so quotes in DName need no
                ' escaping; IsNull turns an empty sum into 0.
                adapter_FindRec02.SelectCommand.Parameters.AddWithValue("?", Data_table_01.Rows(i).Item("DName").ToString)
                Data_table_02 = New DataTable("cust610Tble")
                adapter_FindRec02.Fill(Data_table_02)

                ' An aggregate without GROUP BY returns a single row even when no vouchers match,
                ' so this check always passes and the update always runs.
                If Data_table_02.Rows.Count > 0 Then

                    ' The row is matched by DName and the leaf flag, not by code, so leaves
                    ' sharing a name all receive the same sum.
                    DbComm = New OleDb.OleDbCommand("Update " & TempRepCostFile.Trim & " Set DDAcc = ? Where DName = ? And DSECONDRY = 0   ", sqlConnction_DBF)
                    DbComm.Parameters.AddWithValue("?", Data_table_02.Rows(0).Item("DbSum"))
                    DbComm.Parameters.AddWithValue("?", Data_table_01.Rows(i).Item("DName").ToString)
                    DbComm.ExecuteNonQuery()
                    DbComm.Dispose()


                End If
                Data_table_02.Clear()
                adapter_FindRec02.Dispose()


                ' Credit side: same pattern as the debit sum, filtering on TCode instead of FCode
                ' and writing DcAcc.
                adapter_FindRec02 = New OleDb.OleDbDataAdapter("SELECT IsNull(Sum(Amount),0) As DCSum FROM Vou" & Brn_NO & " Where TCode <> ''  And Cost_Center = ? ", sqlConnction_DBF)
                adapter_FindRec02.SelectCommand.Parameters.AddWithValue("?", Data_table_01.Rows(i).Item("DName").ToString)
                Data_table_02 = New DataTable("cust610Tble")
                adapter_FindRec02.Fill(Data_table_02)

                If Data_table_02.Rows.Count > 0 Then


                    DbComm = New OleDb.OleDbCommand("Update " & TempRepCostFile.Trim & " Set DcAcc = ? Where DName = ? And DSECONDRY = 0   ", sqlConnction_DBF)
                    DbComm.Parameters.AddWithValue("?", Data_table_02.Rows(0).Item("DCSum"))
                    DbComm.Parameters.AddWithValue("?", Data_table_01.Rows(i).Item("DName").ToString)
                    DbComm.ExecuteNonQuery()
                    DbComm.Dispose()

                End If
                Data_table_02.Clear()
                adapter_FindRec02.Dispose()

            Next
        End If
        Data_table_01.Clear()
        adapter_FindRec01.Dispose()

        'Level 01 Start ROLL


        Dim adapter_FindRec02001 As New OleDb.OleDbDataAdapter
        Dim Data_table_02001 As New DataTable
        Dim adapter_FindRec02002 As New OleDb.OleDbDataAdapter
        Dim Data_table_02002 As New DataTable
        Dim DbComm03 As OleDb.OleDbCommand = New OleDb.OleDbCommand

        ' Parents are taken in descending DLevel. When children carry higher levels than their
        ' parents, a parent's total is already final before its own parent reads it.
        adapter_FindRec02001 = New OleDb.OleDbDataAdapter("SELECT * FROM " & TempRepCostFile & " Where DSECONDRY = 1 Order By DLevel DESC ", sqlConnction_DBF)

        Data_table_02001 = New DataTable("CustCDPTbl")
        adapter_FindRec02001.Fill(Data_table_02001)

        If Data_table_02001.Rows.Count > 0 Then

            For i = 0 To Data_table_02001.Rows.Count - 1
                ' Sums every row whose DCode2 equals this parent's DCode1, leaves and child
                ' parents alike. Example: children with DDACC 100 and 50 give the parent 150.
                adapter_FindRec02002 = New OleDb.OleDbDataAdapter("SELECT IsNull(Sum(DOldAcc1),0) As GDOldAcc1 , IsNull(Sum(DOldAcc2),0) As GDOldAcc2 , IsNull(Sum(DOldAcc),0) As GDOldAcc, IsNull(Sum(DDACC),0) AS GDDACC , IsNull(Sum(DCACC),0) As GDCACC FROM " & TempRepCostFile.Trim & " WHERE DCode2= ? ", sqlConnction_DBF)
                adapter_FindRec02002.SelectCommand.Parameters.AddWithValue("?", Data_table_02001.Rows(i).Item("DCode1").ToString)
                Data_table_02002 = New DataTable("CustTotTbl")
                adapter_FindRec02002.Fill(Data_table_02002)

                ' The parent's five fields are replaced, not added to, so any opening values
                ' stored on the parent itself are lost in favour of its children's totals.
                If Data_table_02002.Rows.Count > 0 Then
                    'Update Father
                    DbComm03 = New OleDb.OleDbCommand("Update " & TempRepCostFile.Trim & " Set " & _
                                            "DOLDACC =?" & _
                                            " ,DoldAcc1=?" & _
                                            " ,DoldAcc2=?" & _
                                            " ,DDACC=?" & _
                                            ",DCACC=?" & _
                                           " WHERE DSECONDRY = 1 And DCode1= ? ", sqlConnction_DBF)
                    ' OleDb placeholders are positional, so these six AddWithValue calls must stay
                    ' in the same order as the SET columns and the WHERE clause.
                    DbComm03.Parameters.AddWithValue("?", Data_table_02002.Rows(0).Item("GDOLDACC"))
                    DbComm03.Parameters.AddWithValue("?", Data_table_02002.Rows(0).Item("GDoldAcc1"))
                    DbComm03.Parameters.AddWithValue("?", Data_table_02002.Rows(0).Item("GDoldAcc2"))
                    DbComm03.Parameters.AddWithValue("?", Data_table_02002.Rows(0).Item("GDDACC"))
                    DbComm03.Parameters.AddWithValue("?", Data_table_02002.Rows(0).Item("GDCACC"))
                    DbComm03.Parameters.AddWithValue("?", Data_table_02001.Rows(i).Item("DCode1").ToString)
                    DbComm03.ExecuteNonQuery()
                    DbComm03.Dispose()

                End If

                Data_table_02002.Clear()

                adapter_FindRec02002.Dispose()

            Next
        Else

        End If

        Data_table_02001.Clear()
        adapter_FindRec02001.Dispose()


        sqlConnction_DBF.Close()
    End Function

    ''' <summary>
    ''' Adds one cost center's opening balances and debit and credit movements to each ancestor in
    ''' CostOnTempTable. Only the ancestors change; the starting row is read solely for its parent
    ''' code. The amounts accumulate, so calling this twice for the same leaf doubles its share in
    ''' every ancestor.
    ''' </summary>
    Public Function ADD_Cost_MOVMENT(ByVal ACC_Cost__NO As String,
                                      ByVal DoldAcc1__AMOUNT As Double,
                                      ByVal DoldAcc2__AMOUNT As Double,
                                       ByVal DoldAcc__AMOUNT As Double,
                                       ByVal DB_Cost__AMOUNT As Double,
                                              ByVal CR_Cost_AMOUNT As Double,
                                             ByVal CostOnTempFile As String,
                                             ByVal CostOnTempTable As String)

        Dim TREPCOSTDBF As String
        ' A blank code is rejected with a message before any database work.
        If Trim(ACC_Cost__NO) = "" Then
            MsgBox(MSG_GENRAL(8) & "-" & MSG_GENRAL(9), vbCritical, MSG_GENRAL(1))
            Exit Function
        End If


        Dim SUMLevel As Integer = 0

        Dim cnTmpRepCostDet As New ADODB.Connection
        cnTmpRepCostDet.Open(SqlProviderStr)

        Dim rsTmpRepCostDet As New ADODB.Recordset
        With rsTmpRepCostDet
            ' Quotes in the code are doubled because the value is placed straight into the SQL
            ' text.
            .Open("SELECT * FROM " & CostOnTempTable & " WHERE DCODE1 = '" & Replace(Trim(ACC_Cost__NO), "'", "''") & "'", cnTmpRepCostDet, ADODB.CursorTypeEnum.adOpenDynamic _
                                , ADODB.LockTypeEnum.adLockBatchOptimistic)

            ' An unknown starting code shows a message, closes both objects and leaves everything
            ' unchanged.
            If .EOF = True And .BOF = True Then
                MsgBox(MSG_GENRAL(6), vbCritical, MSG_GENRAL(1))
                .Close()
                cnTmpRepCostDet.Close()

                Exit Function
            Else

                TREPCOSTDBF = Trim(.Fields("DCODE2").Value.ToString)

                .Update()

                .Close()

                Dim BolEnd As Boolean = False
                ' Each iteration loads the row whose DCODE1 is the current parent code. The loop
                ' ends only when that code has no row or the row's DCODE2 is blank, so the parent
                ' chain must not loop back on itself.
                Do

                    .Open("SELECT * FROM " & CostOnTempTable & " WHERE DCODE1 = '" & Replace(Trim(TREPCOSTDBF), "'", "''") & "'", cnTmpRepCostDet, ADODB.CursorTypeEnum.adOpenDynamic _
                        , ADODB.LockTypeEnum.adLockBatchOptimistic)

                    ' A parent code with no matching row ends the walk quietly, with no message.
                    If .EOF = True And .BOF = True Then
                        BolEnd = True
                    Else

                        ' All five fields are increased by the passed amounts, so these columns
                        ' must already hold numbers.
                        .Fields("DoldAcc1").Value = .Fields("DoldAcc1").Value + DoldAcc1__AMOUNT
                        .Fields("DoldAcc2").Value = .Fields("DoldAcc2").Value + DoldAcc2__AMOUNT
                        .Fields("DoldAcc").Value = .Fields("DoldAcc").Value + DoldAcc__AMOUNT
                        .Fields("DDACC").Value = .Fields("DDACC").Value + DB_Cost__AMOUNT
                        .Fields("DCACC").Value = .Fields("DCACC").Value + CR_Cost_AMOUNT


                        .Update()

                        ' A blank DCODE2 marks the top of the tree; otherwise that parent code
                        ' becomes the next row to load.
                        If Not Trim(.Fields("DCODE2").Value.ToString) = "" Then

                            TREPCOSTDBF = Trim(.Fields("DCODE2").Value)
                        Else
                            BolEnd = True
                            Exit Do
                        End If

                    End If
                    .Close()

                Loop Until BolEnd = True

            End If
        End With


        rsTmpRepCostDet = Nothing
        cnTmpRepCostDet.Close()

    End Function

    ''' <summary>
    ''' Returns True when at least one row of TTbl has TField equal to the trimmed TDocNo, and False
    ''' otherwise. Table and field names are joined into the SQL text, while the value itself is
    ''' passed as a parameter.
    ''' </summary>
    Public Function ChkDocNoDuplicat(ByVal TFIleFullPath As String, ByVal TTbl As String, ByVal TField As String, ByVal TDocNo As String) As Boolean
        Dim sqlConnction_DBF As New OleDb.OleDbConnection
        Dim adapter_FindRec01 As New OleDb.OleDbDataAdapter
        Dim Data_table_01 As New DataTable
        sqlConnction_DBF = New OleDb.OleDbConnection(SqlProviderStr)

        adapter_FindRec01 = New OleDb.OleDbDataAdapter("SELECT * FROM " & Trim(TTbl) & " where  " & Trim(TField) & " = ? ", sqlConnction_DBF)
        adapter_FindRec01.SelectCommand.Parameters.AddWithValue("?", Trim(TDocNo))
        Data_table_01 = New DataTable("CustTbl")
        ' The connection is never opened explicitly; DataAdapter.Fill opens a closed connection
        ' itself and closes it again afterward.
        adapter_FindRec01.Fill(Data_table_01)

        If Data_table_01.Rows.Count > 0 Then

            ChkDocNoDuplicat = True
        Else

            ChkDocNoDuplicat = False

        End If
        Data_table_01.Clear()

        adapter_FindRec01.Dispose()
        sqlConnction_DBF.Close()
    End Function

    ''' <summary>
    ''' Runs the same two passes as Cost_Trans_Sum, storing leaf sums first and then adding each
    ''' leaf's balances to its ancestors through ADD_Cost_MOVMENT.
    ''' </summary>
    Private Function Cost_Trans_Sum_01(ByVal TempRepCostFile As String, ByVal TempRepCostTbl As String)


        Dim ConDetail As New ADODB.Connection
        ConDetail.Open(SqlProviderStr)

        Dim AccmrecordSet As New ADODB.Recordset

        Dim ConDetail01 As New ADODB.Connection
        ConDetail01.Open(SqlProviderStr)

        Dim AccmrecordSet01 As New ADODB.Recordset

        With AccmrecordSet01
            .Open("SELECT * FROM " & TempRepCostTbl & " Where DSECONDRY = 0", ConDetail01, ADODB.CursorTypeEnum.adOpenDynamic _
                             , ADODB.LockTypeEnum.adLockBatchOptimistic)

            If .BOF And .EOF Then
            Else


                .MoveFirst()

                Do Until .EOF


                    '******************************************************************
                    'REC DB Sum
                    '******************************************************************

                    AccmrecordSet.Open("SELECT Sum(Amount) as CostDbSum FROM VOU" & Brn_NO & " WHere Cost_Center = '" & Replace(AccmrecordSet01.Fields("Dname").Value.ToString, "'", "''") & "' and FCODE <> ''  ", ConDetail, ADODB.CursorTypeEnum.adOpenDynamic _
                                       , ADODB.LockTypeEnum.adLockBatchOptimistic)
                    ' An empty Sum becomes 0 here, as in Cost_Trans_Sum.
                    If Not Trim(AccmrecordSet.Fields("CostDbSum").Value.ToString) = "" Then
                        AccmrecordSet01.Fields("DDACC").Value = AccmrecordSet.Fields("CostDbSum").Value
                    Else
                        AccmrecordSet01.Fields("DDACC").Value = 0
                    End If
                    AccmrecordSet01.Update()
                    AccmrecordSet.Close()


                    '******************************************************************
                    'REC CR Sum
                    '******************************************************************

                    AccmrecordSet.Open("SELECT Sum(Amount) as CostCRSum FROM VOU" & Brn_NO & " WHere Cost_Center = '" & Replace(AccmrecordSet01.Fields("Dname").Value.ToString, "'", "''") & "' and TCODE <> '' ", ConDetail, ADODB.CursorTypeEnum.adOpenDynamic _
                                      , ADODB.LockTypeEnum.adLockBatchOptimistic)
                    If Not Trim(AccmrecordSet.Fields("CostCRSum").Value.ToString) = "" Then
                        AccmrecordSet01.Fields("DCACC").Value = AccmrecordSet.Fields("CostCRSum").Value

                    Else

                        AccmrecordSet01.Fields("DCACC").Value = 0

                    End If
                    AccmrecordSet01.Update()
                    AccmrecordSet.Close()

                    .MoveNext()
                Loop
            End If
            .Close()
        End With


        'Level 01 Start ROLL
        With AccmrecordSet01
            ' Starts only after the first pass has closed its recordset, so each leaf passes up
            ' the totals it just received.
            .Open("SELECT * FROM " & TempRepCostTbl & " Where DSECONDRY = 0 ", ConDetail01, ADODB.CursorTypeEnum.adOpenDynamic _
                       , ADODB.LockTypeEnum.adLockBatchOptimistic)

            If .BOF And .EOF Then
            Else


                .MoveFirst()

                Do Until .EOF


                    '******************************************************************
                    'ADD MOVEMENT TO PARENT COST CENTERS.
                    '******************************************************************
                    ADD_Cost_MOVMENT(.Fields("DCode1").Value.ToString, .Fields("DoldAcc1").Value, .Fields("DoldAcc2").Value, .Fields("DoldAcc").Value, .Fields("DDACC").Value, .Fields("DCACC").Value, TempRepCostFile, TempRepCostTbl)

                    .MoveNext()
                Loop
            End If
            .Close()

        End With

        AccmrecordSet01 = Nothing

        ConDetail01.Close()


        ConDetail.Close()

    End Function

    ''' <summary>
    ''' Adds debit, credit and purchase amounts to every ancestor of ACC_NO in the COD branch table,
    ''' then recomputes each ancestor's DOLDACC from its updated fields. The row for ACC_NO itself
    ''' is not changed.
    ''' </summary>
    Public Function ADD_DOLDACC(ByVal ACC_NO As String,
                                       ByVal DB_AMOUNT As Double,
                                       ByVal CR_AMOUNT As Double, ByVal Prch_AMOUNT As Double)

        Dim SUMLevel As Integer = 0

        Dim cnTmpRepCostDet As New ADODB.Connection
        cnTmpRepCostDet.Open(SqlProviderStr)

        Dim rsTmpRepCostDet As New ADODB.Recordset
        With rsTmpRepCostDet
            ' Table name is COD plus Brn_NO; the account code is quote-escaped because it is part
            ' of the SQL text.
            .Open("SELECT * FROM COD" & Brn_NO & " WHERE DCODE1 = '" & Replace(Trim(ACC_NO), "'", "''") & "'", cnTmpRepCostDet, ADODB.CursorTypeEnum.adOpenDynamic _
                                , ADODB.LockTypeEnum.adLockBatchOptimistic)

            If .EOF = True And .BOF = True Then
                MsgBox(MSG_GENRAL(6), vbCritical, MSG_GENRAL(1))
                .Close()
                cnTmpRepCostDet.Close()
                Exit Function
            Else

                ' The starting row is read only to find its parent code, then closed.
                Dim TREPCOSTDBF As String = Trim(.Fields("DCODE2").Value)
                .Close()

                Dim BolEnd As Boolean = False
                Do

                    ' Loads each ancestor in turn, stopping when a parent code has no row or a
                    ' row's DCODE2 is blank.
                    .Open("SELECT * FROM cod" & Brn_NO & "  WHERE DCODE1 = '" & Replace(Trim(TREPCOSTDBF), "'", "''") & "'", cnTmpRepCostDet, ADODB.CursorTypeEnum.adOpenDynamic _
                        , ADODB.LockTypeEnum.adLockBatchOptimistic)

                    If .EOF = True And .BOF = True Then
                        .Close()
                        BolEnd = True
                        Exit Do
                    Else

                        ' A Null field gives an empty ToString, so that field is left as it is
                        ' instead of being added to.
                        If Not Trim(.Fields("DOLDACC1").Value.ToString) = "" Then .Fields("DOLDACC1").Value = .Fields("DOLDACC1").Value + DB_AMOUNT
                        If Not Trim(.Fields("DOLDACC2").Value.ToString) = "" Then .Fields("DOLDACC2").Value = .Fields("DOLDACC2").Value + CR_AMOUNT

                        ' DOLDACC is rebuilt as credit minus debit. Example: DOLDACC1 200 and
                        ' DOLDACC2 500 with DB 30 and CR 10 become 230 and 510, so DOLDACC becomes
                        ' 280.
                        .Fields("DOLDACC").Value = .Fields("DOLDACC2").Value - .Fields("DOLDACC1").Value
                        If Not Trim(.Fields("DPURCHASE").Value.ToString) = "" Then .Fields("DPURCHASE").Value = .Fields("DPURCHASE").Value + Prch_AMOUNT

                        .Update()

                        ' A non-blank DCODE2 moves the walk up one level; a blank one closes the
                        ' recordset and ends the loop.
                        If Not Trim(.Fields("DCODE2").Value.ToString) = "" Then

                            TREPCOSTDBF = Trim(.Fields("DCODE2").Value)
                        Else
                            BolEnd = True
                            .Close()
                            Exit Do
                        End If

                    End If
                    .Close()

                Loop Until BolEnd = True

            End If
        End With


        rsTmpRepCostDet = Nothing
        cnTmpRepCostDet.Close()

    End Function
End Module
