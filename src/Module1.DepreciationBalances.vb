' Propagates a set of balance deltas up a chain of fixed-asset account rows in a table whose name
' the caller supplies. Each row's DCODE2 names the DCODE1 of the next row. Both functions start
' from the account ACC_NO and read its DCODE2. They then add the amounts to that row and to every
' further row reached the same way, stopping when a code is blank or matches no row. The starting
' account's own row is read but never changed, and each call opens and closes its own connection
' using SqlProviderStr.
Imports ADODB
Partial Module Module1

    Private Function CalcDepAmount()

    End Function
    ''' <summary>
    ''' Walks upward from ACC_NO's parent and adds each amount argument to the matching column of
    ''' every ancestor row. With A→B→C, where C's DCODE2 is blank, a DDAmount of 100 adds 100 to
    ''' DDACC on B and on C, and A is untouched.
    ''' </summary>
    Public Function Dep_ADD_DOLDACC(ByVal ACC_NO As String, ByVal DB_AMOUNT As Double, ByVal Prch_AMOUNT As Double, ByVal ARFixFile As String, ByVal ARFixTbl As String, ByVal DDAmount As Double, ByVal DCAmount As Double, ByVal DaddAmount As Double, ByVal DaddDepAmount As Double,
                                    ByVal DremAmount As Double, ByVal DremDepAmount As Double, ByVal FixDepAmount As Double, ByVal DepByTime As Double, ByVal DepBal As Double, ByVal AcummBal As Double)
        Dim X As Integer = 0
        Dim DCode2 As String
        Dim CheckDep As Boolean

        Dim ADOCn As New ADODB.Connection
        ADOCn.Open(SqlProviderStr)

        Dim DbTab As New ADODB.Recordset
        With DbTab
            ' ACC_NO is trimmed and its single quotes are doubled before it goes into the SQL
            ' text. ARFixTbl is inserted exactly as given, so it must already be a valid table
            ' name.
            .Open("SELECT * FROM " & ARFixTbl & " WHERE DCODE1 = '" & Replace(Trim(ACC_NO), "'", "''") & "'", ADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            ' An unknown starting account ends the call here, and no row is updated.
            If .BOF And .EOF Then
                .Close()
                ADOCn.Close()
            Else
                ' Only the parent code is taken from the starting row. The recordset is closed so
                ' the same object can be reopened on the parent inside the loop.
                DCode2 = Trim(.Fields!DCODE2.Value)
                .Close()
                CheckDep = False

                ' Each pass reopens the recordset on the row whose DCODE1 equals the current
                ' DCode2. It updates that row, then follows that row's own DCODE2 one level
                ' higher.
                Do
                    .Open("SELECT * FROM " & ARFixTbl & " WHERE DCODE1 = '" & Replace(Trim(DCode2), "'", "''") & "'", ADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                    ' A code that matches no row ends the walk quietly. This happens when the
                    ' first parent code is already blank or names a missing account.
                    If .BOF And .EOF Then
                        CheckDep = True
                    Else
                        ' DOLDACC is the only column left alone when it is blank or null; it is
                        ' never seeded with DB_AMOUNT. For example, a row with a null DOLDACC
                        ' still has a null DOLDACC after the call.
                        If Trim(.Fields!DOLDACC.Value.ToString) <> "" Then
                            .Fields!DOLDACC.Value = .Fields!DOLDACC.Value + DB_AMOUNT
                        End If
                        ' A null field's ToString gives an empty string, so null and blank columns
                        ' get the amount as their first value. Columns that already hold a value
                        ' have the amount added, for example 250 + 40 = 290.
                        If Trim(.Fields!DPURCHASE.Value.ToString) <> "" Then
                            .Fields!DPURCHASE.Value = .Fields!DPURCHASE.Value + Prch_AMOUNT
                        Else
                            .Fields!DPURCHASE.Value = Prch_AMOUNT
                        End If
                        If Trim(.Fields!DDACC.Value.ToString) <> "" Then
                            .Fields!DDACC.Value = .Fields!DDACC.Value + DDAmount
                        Else
                            .Fields!DDACC.Value = DDAmount
                        End If
                        If Trim(.Fields!DCACC.Value.ToString) <> "" Then
                            .Fields!DCACC.Value = .Fields!DCACC.Value + DCAmount
                        Else
                            .Fields!DCACC.Value = DCAmount
                        End If
                        If Trim(.Fields!DADD.Value.ToString) <> "" Then
                            .Fields!DADD.Value = .Fields!DADD.Value + DaddAmount
                        Else
                            .Fields!DADD.Value = DaddAmount
                        End If
                        If Trim(.Fields!DADD_Dep.Value.ToString) <> "" Then
                            .Fields!DADD_Dep.Value = .Fields!DADD_Dep.Value + DaddDepAmount
                        Else
                            .Fields!DADD_Dep.Value = DaddDepAmount
                        End If
                        If Trim(.Fields!Drem.Value.ToString) <> "" Then
                            .Fields!Drem.Value = .Fields!Drem.Value + DremAmount
                        Else
                            .Fields!Drem.Value = DremAmount
                        End If
                        If Trim(.Fields!Drem_Dep.Value.ToString) <> "" Then
                            .Fields!Drem_Dep.Value = .Fields!Drem_Dep.Value + DremDepAmount
                        Else
                            .Fields!Drem_Dep.Value = DremDepAmount
                        End If
                        If Trim(.Fields!DDEP_AMOUNT.Value.ToString) <> "" Then
                            .Fields!DDEP_AMOUNT.Value = .Fields!DDEP_AMOUNT.Value + FixDepAmount
                        Else
                            .Fields!DDEP_AMOUNT.Value = FixDepAmount
                        End If
                        If Trim(.Fields!DepByTime.Value.ToString) <> "" Then
                            .Fields!DepByTime.Value = .Fields!DepByTime.Value + DepByTime
                        Else
                            .Fields!DepByTime.Value = DepByTime
                        End If
                        If Trim(.Fields!DepBal.Value.ToString) <> "" Then
                            .Fields!DepBal.Value = .Fields!DepBal.Value + DepBal
                        Else
                            .Fields!DepBal.Value = DepBal
                        End If
                        If Trim(.Fields!accumulateBalance.Value.ToString) <> "" Then
                            .Fields!accumulateBalance.Value = .Fields!accumulateBalance.Value + AcummBal
                        Else
                            .Fields!accumulateBalance.Value = AcummBal
                        End If
                        ' One Update writes the changed columns of this row together. The keyset
                        ' cursor with pessimistic locking holds the record while it is edited.
                        .Update()
                        ' The next code is read from the row just written, so the walk climbs
                        ' exactly one parent per pass.
                        If Trim(.Fields!DCODE2.Value.ToString) <> "" Then
                            DCode2 = Trim(.Fields!DCODE2.Value)
                        Else
                            CheckDep = True
                            ' Exit Do skips the Close at the end of the loop body, so the
                            ' recordset is closed here first.
                            .Close()
                            Exit Do
                        End If
                    End If
                    ' The recordset must be closed before the next pass can reopen it on the
                    ' parent row.
                    .Close()
                Loop While CheckDep = False
                DbTab = Nothing
                ' The connection is closed on this path too, after the last ancestor has been
                ' written.
                ADOCn.Close()
            End If
        End With
    End Function
    ''' <summary>
    ''' Performs the same parent-chain walk and the same column updates as Dep_ADD_DOLDACC, with the
    ''' same arguments. Callers get identical effects from either function.
    ''' </summary>
    Public Function Dep_ADD_DOLDACCSql(ByVal ACC_NO As String, ByVal DB_AMOUNT As Double, ByVal Prch_AMOUNT As Double, ByVal ARFixFile As String, ByVal ARFixTbl As String, ByVal DDAmount As Double, ByVal DCAmount As Double, ByVal DaddAmount As Double, ByVal DaddDepAmount As Double,
                                     ByVal DremAmount As Double, ByVal DremDepAmount As Double, ByVal FixDepAmount As Double, ByVal DepByTime As Double, ByVal DepBal As Double, ByVal AcummBal As Double)
        Dim X As Integer = 0
        Dim DCode2 As String
        Dim CheckDep As Boolean

        Dim ADOCn As New ADODB.Connection
        ADOCn.Open(SqlProviderStr)

        Dim DbTab As New ADODB.Recordset
        With DbTab
            ' The starting row is found by DCODE1 with quotes doubled, exactly as in
            ' Dep_ADD_DOLDACC.
            .Open("SELECT * FROM " & ARFixTbl & " WHERE DCODE1 = '" & Replace(Trim(ACC_NO), "'", "''") & "'", ADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
            ' No matching account means nothing is written, and the connection is closed at once.
            If .BOF And .EOF Then
                .Close()
                ADOCn.Close()
            Else
                ' Only DCODE2 is used from the starting row; its own balances stay unchanged.
                DCode2 = Trim(.Fields!DCODE2.Value)
                .Close()
                CheckDep = False

                Do
                    ' Each pass updates the row named by the current DCode2. The walk ends on a
                    ' missing row or a blank DCODE2.
                    .Open("SELECT * FROM " & ARFixTbl & " WHERE DCODE1 = '" & Replace(Trim(DCode2), "'", "''") & "'", ADOCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockPessimistic)
                    If .BOF And .EOF Then
                        CheckDep = True
                    Else
                        ' DOLDACC gains DB_AMOUNT only when it already has a value. The other
                        ' columns are seeded with their amount when blank.
                        If Trim(.Fields!DOLDACC.Value.ToString) <> "" Then
                            .Fields!DOLDACC.Value = .Fields!DOLDACC.Value + DB_AMOUNT
                        End If
                        If Trim(.Fields!DPURCHASE.Value.ToString) <> "" Then
                            .Fields!DPURCHASE.Value = .Fields!DPURCHASE.Value + Prch_AMOUNT
                        Else
                            .Fields!DPURCHASE.Value = Prch_AMOUNT
                        End If
                        If Trim(.Fields!DDACC.Value.ToString) <> "" Then
                            .Fields!DDACC.Value = .Fields!DDACC.Value + DDAmount
                        Else
                            .Fields!DDACC.Value = DDAmount
                        End If
                        If Trim(.Fields!DCACC.Value.ToString) <> "" Then
                            .Fields!DCACC.Value = .Fields!DCACC.Value + DCAmount
                        Else
                            .Fields!DCACC.Value = DCAmount
                        End If
                        If Trim(.Fields!DADD.Value.ToString) <> "" Then
                            .Fields!DADD.Value = .Fields!DADD.Value + DaddAmount
                        Else
                            .Fields!DADD.Value = DaddAmount
                        End If
                        If Trim(.Fields!DADD_Dep.Value.ToString) <> "" Then
                            .Fields!DADD_Dep.Value = .Fields!DADD_Dep.Value + DaddDepAmount
                        Else
                            .Fields!DADD_Dep.Value = DaddDepAmount
                        End If
                        If Trim(.Fields!Drem.Value.ToString) <> "" Then
                            .Fields!Drem.Value = .Fields!Drem.Value + DremAmount
                        Else
                            .Fields!Drem.Value = DremAmount
                        End If
                        If Trim(.Fields!Drem_Dep.Value.ToString) <> "" Then
                            .Fields!Drem_Dep.Value = .Fields!Drem_Dep.Value + DremDepAmount
                        Else
                            .Fields!Drem_Dep.Value = DremDepAmount
                        End If
                        If Trim(.Fields!DDEP_AMOUNT.Value.ToString) <> "" Then
                            .Fields!DDEP_AMOUNT.Value = .Fields!DDEP_AMOUNT.Value + FixDepAmount
                        Else
                            .Fields!DDEP_AMOUNT.Value = FixDepAmount
                        End If
                        If Trim(.Fields!DepByTime.Value.ToString) <> "" Then
                            .Fields!DepByTime.Value = .Fields!DepByTime.Value + DepByTime
                        Else
                            .Fields!DepByTime.Value = DepByTime
                        End If
                        If Trim(.Fields!DepBal.Value.ToString) <> "" Then
                            .Fields!DepBal.Value = .Fields!DepBal.Value + DepBal
                        Else
                            .Fields!DepBal.Value = DepBal
                        End If
                        If Trim(.Fields!accumulateBalance.Value.ToString) <> "" Then
                            .Fields!accumulateBalance.Value = .Fields!accumulateBalance.Value + AcummBal
                        Else
                            .Fields!accumulateBalance.Value = AcummBal
                        End If
                        ' The row is saved before its DCODE2 is read, so an early exit still keeps
                        ' this row's totals.
                        .Update()
                        If Trim(.Fields!DCODE2.Value.ToString) <> "" Then
                            DCode2 = Trim(.Fields!DCODE2.Value)
                        Else
                            CheckDep = True
                            ' Closed here because Exit Do bypasses the Close at the end of the
                            ' loop body.
                            .Close()
                            Exit Do
                        End If
                    End If
                    .Close()
                Loop While CheckDep = False
                DbTab = Nothing
                ' The connection closes once the chain ends, matching the early-exit path above.
                ADOCn.Close()
            End If
        End With
    End Function
End Module
