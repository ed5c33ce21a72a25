' Fills a temporary item table with stock movement totals and costs for one branch and a set of
' warehouse centres. The table is first cut down to the item rows with ItmType 0. Every
' accumulator column is reset to zero, and each item's opening quantity is loaded from the Whs
' table. Rows from the SalInv and PurInv tables for the branch are then added into per-item
' before-period and during-period columns, one UPDATE per invoice row. Closing set-based UPDATEs
' derive opening and closing balances, weighted average costs and stock values. All temp-table
' writes go through the single connection SQLConn, which stays open for the whole run.
Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TPrdCase picks which windows are filled: 0 counts every dated row as during the period with
    ''' no date filter, 1 fills only the before-start columns, 2 fills only the during-period
    ''' columns between BSatrtDate and BEndDate, and 3 fills both. SpecialCase 1 skips the sales and
    ''' 031 passes and copies the final balance and cost back into IAVAILQ and ItmCost. ItmsNosCond
    ''' is appended after the other conditions of each WHERE clause, so it is expected to begin with
    ''' "And".
    ''' </summary>
    Sub FLGoods_PrepTempFile81sql(ByVal BSatrtDate As Date, ByVal BEndDate As Date, _
                                     ByVal FW_Centrs As List(Of String), _
                                     ByVal FDataFolderFullPath As String, ByVal FBrn_No As String, _
                                     ByVal TmpWhsFileFullPath As String, _
                                     ByVal TmpItmsFileFullPath As String, _
                                     ByVal TmpItmsTblName As String, ByVal TPrdCase As Byte, ByVal SpecialCase As Integer, ByVal ItmsNosCond As String)
        '================================================
        'SpecialCase == 1 ---> Quick Repor for the whole Balance and the Values
        '================================================
        If TPrdCase < 0 Or TPrdCase > 3 Then
            ' TPrdCase values above 3 are rejected before any connection is opened or any row is
            ' touched.
            MsgBox("فترة غير متعارف عليها", MsgBoxStyle.Critical, MsgBoxResult.Ok)
            Exit Sub
        End If

        Dim I As Integer
        Dim Qur As String = ""
        Dim SumStr As String = ""
        Dim Bel01 As Double = 0
        Dim Bel02 As Double = 0
        Dim Bel03 As Double = 0
        Dim Bel04 As Double = 0
        Dim Bel05 As Double = 0
        Dim Bel06 As Double = 0

        ' Builds two strings from the centre list. For centres A and B, Qur becomes "( Code2 = 'A'
        ' Or Code2 = 'B')" and SumStr becomes "OpenQntA + OpenQntB". SumStr therefore expects the
        ' Whs table to have one OpenQnt column per centre code. The list needs at least one
        ' centre, because with none Qur is only "()".
        For I = 0 To FW_Centrs.Count - 1 Step 1

            If I = 0 Then
                Qur = " Code2 = '" & Trim(FW_Centrs(I).ToString).Replace("'", "''") & "'"
                SumStr = " OpenQnt" & Trim(FW_Centrs(I).ToString) & ""
            Else
                Qur = Qur & " Or Code2 = '" & Trim(FW_Centrs(I).ToString).Replace("'", "''") & "'"
                SumStr = SumStr & " + OpenQnt" & Trim(FW_Centrs(I).ToString) & ""
            End If

            'Filter Condition for warehouses 
        Next
        ' The Or chain is wrapped in parentheses because it is later joined to other filters with
        ' And. Without them, And would bind tighter and only the last centre would be combined
        ' with the date and type filters.
        Qur = "(" & Qur & ")"
        '================================================
        '================================================
        '================================================
        '================================================
        Dim SQLConn = New OleDb.OleDbConnection
        Dim SQLAdapter As New OleDb.OleDbDataAdapter
        Dim SQLDTbl As New DataTable
        Dim SQLCmd As OleDb.OleDbCommand

        SQLConn = New OleDb.OleDbConnection(SqlProviderStr)
        ' Only items of ItmType 0 are read here. Their ItmNo values drive the opening-quantity
        ' loop further down.
        SQLAdapter = New OleDb.OleDbDataAdapter("SELECT * FROM " & TmpItmsTblName & " WHere ItmType = 0 ", SQLConn)
        ' SQLConn is opened before the outer Try, so its Finally closes it on both success and
        ' failure.
        SQLConn.Open()
        Try
        SQLDTbl = New DataTable("Itms01Cust")
        SQLAdapter.Fill(SQLDTbl)

        SQLCmd = New OleDb.OleDbCommand
        ' Removes every non-zero ItmType row, so all later whole-table UPDATEs act only on the
        ' items read above.
        SQLCmd = New OleDb.OleDbCommand("Delete * from " & TmpItmsTblName & " Where ItmType <> 0  ", SQLConn)
        SQLCmd.ExecuteNonQuery()
        SQLCmd.Dispose()
        'With the member Moving
        Dim Da As New OleDb.OleDbConnection
        Dim D As New OleDb.OleDbDataAdapter
        Dim DT As New DataTable
        ' Da and F are never opened explicitly; OleDbDataAdapter.Fill opens a closed connection
        ' for the fill and closes it again. Da2 is opened by hand because it is reused once per
        ' item in a loop.
        Da = New OleDb.OleDbConnection(SqlProviderStr)
        '=================================================================
        'With the member Moving  
        Dim F As New OleDb.OleDbConnection
        Dim G As New OleDb.OleDbDataAdapter
        Dim H As New DataTable
        F = New OleDb.OleDbConnection(SqlProviderStr)
        Dim SQLCnn = New OleDb.OleDbConnection
        Dim SQLDap As New OleDb.OleDbDataAdapter
        Dim SQLDTb As New DataTable
        SQLCnn = New OleDb.OleDbConnection(SqlProviderStr)
        Dim Da2 As New OleDb.OleDbConnection
        Dim D2 As New OleDb.OleDbDataAdapter
        Dim DT2 As New DataTable
        Da2 = New OleDb.OleDbConnection(SqlProviderStr)
        '=================================================================
        Da2.Open()
        Try

        Dim SQLCmd2 As New OleDb.OleDbCommand
        ' Zeroes every accumulator first, because every later per-row UPDATE adds to the current
        ' value rather than setting it. Running the procedure twice without this reset would
        ' double the totals.
        SQLCmd = New OleDb.OleDbCommand("update " & TmpItmsTblName & _
                                             " Set IsOldQ = 0 , QntSalBfPr = 0 , QntReSalBfPr = 0 , QntNtSalBfPr = 0 , QntPurBfPr = 0 , QntRePurBfPr = 0 , QntNtPurBfPr = 0 , QntOpenPr = 0 , " & _
                                                   "QntSalDurPr = 0 , QntReSalDurPr = 0 , QntNtSalDurPr = 0 , QntPurDurPr = 0 , QntRePurDurPr = 0 , QntNtPurDurPr = 0 , QntBlncLstPr = 0 , " & _
                                                   "AmntPurBfPr = 0 , AmntRePurBfPr = 0 , AmntPurDurPr = 0 , AmntRePurDurPr = 0 , QntRecBfPr = 0 , QntRecDurPr = 0 , QntDelvBfPr = 0 , QntDelvDurPr = 0 , CostOpenPr = 0 , CostLstPr = 0 , " & _
                                                   "SalCa81DurPr = 0 , SalCr81DurPr = 0 , ReSalCa81DurPr = 0 , ReSalCr81DurPr = 0 , PurCa81DurPr = 0 , PurCr81DurPr = 0 , RePurCa81DurPr = 0 , RePurCr81DurPr = 0 , Rec81DurPr = 0 , Del81DurPr = 0  " & _
                                                    Trim(ItmsNosCond) & " ", SQLConn)
        SQLCmd.ExecuteNonQuery()
        SQLCmd.Dispose()

        If SQLDTbl.Rows.Count > 0 Then
            For I = 0 To SQLDTbl.Rows.Count - 1 Step 1

                ' For each item, sums the selected centres' opening-quantity columns in a single
                ' row of the Whs table. With SumStr "OpenQntA + OpenQntB" and values 40 and 60,
                ' DSD is 100.
                D2 = New OleDb.OleDbDataAdapter("SELECT (" & Trim(SumStr) & ") As DSD FROM Whs" & Brn_NO & " Where ItmNo = '" & Trim(SQLDTbl.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", Da2)
                DT2 = New DataTable("CustTbl")
                D2.Fill(DT2)

                If DT2.Rows.Count > 0 Then
                    ' A missing Whs row or a null sum gives an empty string here, so IsOldQ keeps
                    ' the zero set by the reset.
                    If Not Trim(DT2.Rows(0)("DSD").ToString) = "" Then
                        SQLCmd = New OleDb.OleDbCommand("update " & TmpItmsTblName & " Set IsOldQ = " & DT2.Rows(0)("DSD") & " WHere ItmNo = '" & Trim(SQLDTbl.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                        SQLCmd.ExecuteNonQuery()
                        SQLCmd.Dispose()
                    End If

                End If
            Next
        End If
        '--------------------------------------------------------------------------
        If SpecialCase <> 1 Then
            '--------------------------------------------------------------------
            If TPrdCase = 1 Or TPrdCase = 3 Then
                '--------------------------------------------------------------------
                D = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where FDATE <  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType <> '032' " & Trim(ItmsNosCond) & "  ", Da)
                DT = New DataTable("CustTbl")
                D.Fill(DT)


                If Not DT.Rows.Count <= 0 Then
                    For I = 0 To DT.Rows.Count - 1 Step 1
                        ' Rows with a blank InOutCase are skipped. InOutCase 0 adds to
                        ' QntReSalBfPr, 1 adds to QntSalBfPr, and any other value adds nothing.
                        ' The amount added is Quan times ItmShad, so 5 units with ItmShad 12 add
                        ' 60.
                        If Not Trim(DT.Rows(I)("InOutCase").ToString) = "" Then
                            If DT.Rows(I)("InOutCase") = 0 Then
                                SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntReSalBfPr = QntReSalBfPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                                SQLCmd.ExecuteNonQuery()
                                SQLCmd.Dispose()
                            ElseIf DT.Rows(I)("InOutCase") = 1 Then
                                SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntSalBfPr = QntSalBfPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                                SQLCmd.ExecuteNonQuery()
                                SQLCmd.Dispose()
                            End If
                        End If
                    Next
                End If
                ' D and DT are reused by the next pass, so the table is cleared and the adapter
                ' disposed before they are reassigned.
                DT.Clear()
                D.Dispose()
            End If
        End If
        '--------------------------------------------------------------------
        If SpecialCase <> 1 Then
            If TPrdCase = 1 Or TPrdCase = 3 Then
                '--------------------------------------------------------------------
                D = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where FDATE <  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType = '032' " & Trim(ItmsNosCond) & "  ", Da)
                DT = New DataTable("CustTbl")
                D.Fill(DT)


                If Not DT.Rows.Count <= 0 Then
                    For I = 0 To DT.Rows.Count - 1 Step 1
                        If Not Trim(DT.Rows(I)("InOutCase").ToString) = "" Then
                            ' For 032 rows, InOutCase 0 contributes nothing and 1 adds Quan times
                            ' ItmShad to QntDelvBfPr.
                            If DT.Rows(I)("InOutCase") = 0 Then
                            ElseIf DT.Rows(I)("InOutCase") = 1 Then
                                SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntDelvBfPr = QntDelvBfPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                                SQLCmd.ExecuteNonQuery()
                                SQLCmd.Dispose()
                            End If
                        End If
                    Next
                End If
                DT.Clear()
                D.Dispose()
            End If
        End If
        '--------------------------------------------------------------------
        If SpecialCase <> 1 And TPrdCase <> 1 Then
            '-----------------------------------------------------------------------------------
            If TPrdCase = 0 Then
                ' TPrdCase can only be 0, 2 or 3 inside this block, so exactly one of the two
                ' assignments to D runs. With 0 there is no date filter, so all history is treated
                ' as during the period.
                D = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where " & Trim(Qur) & " And OriFType <> '032' " & Trim(ItmsNosCond) & " ", Da)
            End If
            If TPrdCase = 2 Or TPrdCase = 3 Then
                ' The during-period window includes both ends, from BSatrtDate through BEndDate.
                D = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where FDATE >=  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " #  and FDATE <=  # " & Format(DateValue(CStr(BEndDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType <> '032' " & Trim(ItmsNosCond) & "  ", Da)
            End If
            DT = New DataTable("CustTbl")
            D.Fill(DT)
            '------------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------------
            If Not DT.Rows.Count <= 0 Then
                For I = 0 To DT.Rows.Count - 1 Step 1

                    If Not Trim(DT.Rows(I)("InOutCase").ToString) = "" Then
                        ' A during-period sales row is counted twice over. InOutCase picks the
                        ' sale or return quantity column, and OriFType below independently picks
                        ' one of the four 81 columns.
                        If DT.Rows(I)("InOutCase") = 0 Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntReSalDurPr = QntReSalDurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        ElseIf DT.Rows(I)("InOutCase") = 1 Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntSalDurPr = QntSalDurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        End If
                    End If
                    '-------------------------------------------------
                    If Not Trim(DT.Rows(I)("OriFType").ToString) = "" Then
                        ' Only codes 003 to 006 reach the 81 columns; any other OriFType updates
                        ' only the InOutCase column above. The comparison is on the exact
                        ' three-character string.
                        If DT.Rows(I)("OriFType") = "003" Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set SalCa81DurPr = SalCa81DurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        ElseIf DT.Rows(I)("OriFType") = "004" Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set SalCr81DurPr = SalCr81DurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        ElseIf DT.Rows(I)("OriFType") = "005" Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set ReSalCa81DurPr = ReSalCa81DurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        ElseIf DT.Rows(I)("OriFType") = "006" Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set ReSalCr81DurPr = ReSalCr81DurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        End If
                        '--------------------------------------------------
                    End If
                Next
            End If
            DT.Clear()
            D.Dispose()
            '----------------------------------------
        End If
        '--------------------------------------------------------------------
        If SpecialCase <> 1 And TPrdCase <> 1 Then

            ' During-period pass for type 032 rows, with the same TPrdCase 0 versus 2 or 3 choice
            ' of date filter as the previous pass.
            If TPrdCase = 0 Then
                D = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where " & Trim(Qur) & " And OriFType = '032' " & Trim(ItmsNosCond) & " ", Da)
            End If
            If TPrdCase = 2 Or TPrdCase = 3 Then
                D = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where FDATE >=  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " #  and FDATE <=  # " & Format(DateValue(CStr(BEndDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType = '032' " & Trim(ItmsNosCond) & " ", Da)
            End If
            DT = New DataTable("CustTbl")
            D.Fill(DT)
            '------------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------------
            If Not DT.Rows.Count <= 0 Then
                For I = 0 To DT.Rows.Count - 1 Step 1

                    If Not Trim(DT.Rows(I)("InOutCase").ToString) = "" Then
                        If DT.Rows(I)("InOutCase") = 0 Then

                        ElseIf DT.Rows(I)("InOutCase") = 1 Then
                            ' As before the period, only InOutCase 1 on 032 rows adds to the
                            ' delivery quantity.
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntDelvDurPr = QntDelvDurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        End If
                    End If
                    If Not Trim(DT.Rows(I)("OriFType").ToString) = "" Then
                        ' The query already limits rows to 032, so every row with a type adds to
                        ' Del81DurPr. This happens whatever its InOutCase, unlike QntDelvDurPr.
                        If DT.Rows(I)("OriFType") = "032" Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set Del81DurPr = Del81DurPr + (" & (DT.Rows(I)("Quan") * DT.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(DT.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        End If
                    End If
                Next
            End If
            DT.Clear()
            D.Dispose()
        End If
        '--------------------------------------------------------------------
        If TPrdCase = 1 Or TPrdCase = 3 Then
            ' Purchases before the start date have no SpecialCase guard, so they also run in the
            ' quick report. CostOpenPr and CostLstPr depend on their amounts.
            G = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE <  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", F)
            H = New DataTable("CustTbl")
            G.Fill(H)

            If Not H.Rows.Count <= 0 Then
                For I = 0 To H.Rows.Count - 1 Step 1
                    '--------------------------------------
                    If Not Trim(H.Rows(I)("InOutCase").ToString) = "" Then
                        If H.Rows(I)("InOutCase") = 0 Then
                            ' The quantity is scaled by ItmShad but Amount is added as stored.
                            ' InOutCase 0 feeds the purchase columns and 1 feeds the
                            ' purchase-return columns.
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntPurBfPr = QntPurBfPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) , AmntPurBfPr = AmntPurBfPr +  " & H.Rows(I)("Amount") & " Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        ElseIf H.Rows(I)("InOutCase") = 1 Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRePurBfPr = QntRePurBfPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) , AmntRePurBfPr = AmntRePurBfPr +  " & H.Rows(I)("Amount") & " Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        End If
                    End If
                Next
            End If
            H.Clear()
            G.Dispose()
        End If
        '--------------------------------------------------------------------
        If SpecialCase <> 1 Then
            If TPrdCase = 1 Or TPrdCase = 3 Then
                ' Type 031 rows before the start date. Only InOutCase 0 adds to QntRecBfPr;
                ' InOutCase 1 is ignored.
                G = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE <  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", F)
                H = New DataTable("CustTbl")
                G.Fill(H)

                If Not H.Rows.Count <= 0 Then
                    For I = 0 To H.Rows.Count - 1 Step 1
                        If Not Trim(H.Rows(I)("InOutCase").ToString) = "" Then
                            If H.Rows(I)("InOutCase") = 0 Then
                                SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecBfPr = QntRecBfPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                                SQLCmd.ExecuteNonQuery()
                                SQLCmd.Dispose()
                            ElseIf H.Rows(I)("InOutCase") = 1 Then
                            End If
                        End If
                    Next
                End If
                H.Clear()
                G.Dispose()
            End If
        End If
        '--------------------------------------------------------------------
        If TPrdCase <> 1 Then
        ' During-period purchases run whenever TPrdCase is not 1, including when SpecialCase is 1,
        ' so the closing cost includes these amounts.
        If TPrdCase = 0 Then
            G = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where " & Trim(Qur) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", F)
        End If
        If TPrdCase = 2 Or TPrdCase = 3 Then
            G = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE >=  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " #  and FDATE <=  # " & Format(DateValue(CStr(BEndDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", F)
        End If
        H = New DataTable("CustTbl")
        G.Fill(H)


        If Not H.Rows.Count <= 0 Then
            For I = 0 To H.Rows.Count - 1 Step 1
                '-----------------------------------
                If Not Trim(H.Rows(I)("InOutCase").ToString) = "" Then
                    If H.Rows(I)("InOutCase") = 0 Then
                        ' Purchase quantity and amount for the period are accumulated together,
                        ' feeding the CostLstPr average below.
                        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntPurDurPr = QntPurDurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) , AmntPurDurPr = AmntPurDurPr +  " & H.Rows(I)("Amount") & " Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                        SQLCmd.ExecuteNonQuery()
                        SQLCmd.Dispose()
                    ElseIf H.Rows(I)("InOutCase") = 1 Then
                        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRePurDurPr = QntRePurDurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) , AmntRePurDurPr = AmntRePurDurPr +  " & H.Rows(I)("Amount") & " Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                        SQLCmd.ExecuteNonQuery()
                        SQLCmd.Dispose()
                    End If
                End If

                If Not Trim(H.Rows(I)("OriFType").ToString) = "" Then
                    ' Codes 011 to 014 are routed to the four purchase 81 columns; other codes
                    ' touch only the InOutCase columns.
                    If H.Rows(I)("OriFType") = "011" Then
                        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set PurCa81DurPr = PurCa81DurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                        SQLCmd.ExecuteNonQuery()
                        SQLCmd.Dispose()
                    ElseIf H.Rows(I)("OriFType") = "012" Then
                        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set PurCr81DurPr = PurCr81DurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                        SQLCmd.ExecuteNonQuery()
                        SQLCmd.Dispose()
                    ElseIf H.Rows(I)("OriFType") = "013" Then
                        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set RePurCa81DurPr = RePurCa81DurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                        SQLCmd.ExecuteNonQuery()
                        SQLCmd.Dispose()
                    ElseIf H.Rows(I)("OriFType") = "014" Then
                        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set RePurCr81DurPr = RePurCr81DurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                        SQLCmd.ExecuteNonQuery()
                        SQLCmd.Dispose()
                    End If
                End If
            Next
        End If
        H.Clear()
        G.Dispose()
        End If
        '--------------------------------------------------------------------
        If SpecialCase <> 1 And TPrdCase <> 1 Then
            If TPrdCase = 0 Then
                ' During-period type 031 rows, skipped for SpecialCase 1 and TPrdCase 1.
                G = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where " & Trim(Qur) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", F)
            End If
            If TPrdCase = 2 Or TPrdCase = 3 Then
                G = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE >=  # " & Format(DateValue(CStr(BSatrtDate)), "MM/dd/yyyy") & " #  and FDATE <=  # " & Format(DateValue(CStr(BEndDate)), "MM/dd/yyyy") & " # And " & Trim(Qur) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", F)
            End If
            H = New DataTable("CustTbl")
            G.Fill(H)


            If Not H.Rows.Count <= 0 Then
                For I = 0 To H.Rows.Count - 1 Step 1
                    If Not Trim(H.Rows(I)("InOutCase").ToString) = "" Then
                        If H.Rows(I)("InOutCase") = 0 Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecDurPr = QntRecDurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        ElseIf H.Rows(I)("InOutCase") = 1 Then
                        End If
                    End If
                    If Not Trim(H.Rows(I)("OriFType").ToString) = "" Then
                        ' Every 031 row adds to Rec81DurPr regardless of InOutCase, while
                        ' QntRecDurPr above takes only InOutCase 0.
                        If H.Rows(I)("OriFType") = "031" Then
                            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set Rec81DurPr = Rec81DurPr + (" & (H.Rows(I)("Quan") * H.Rows(I)("ItmShad")) & " ) Where ItmNo = '" & Trim(H.Rows(I)("ItmNo").ToString).Replace("'", "''") & "' ", SQLConn)
                            SQLCmd.ExecuteNonQuery()
                            SQLCmd.Dispose()
                        End If
                    End If
                Next
            End If
            H.Clear()
            G.Dispose()
        End If
        ' Opening quantity at the start date. For example, IsOldQ 100, purchases 50, sales returns
        ' 5, sales 30, purchase returns 10, receipts 0 and deliveries 15 give 100 + 50 + 5 - 30 -
        ' 10 + 0 - 15 = 100.
        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntOpenPr = ISoldQ + QntPurBfPr + QntReSalBfPr - QntSalBfPr - QntRePurBfPr + QntRecBfPr - QntDelvBfPr ", SQLConn)
        SQLCmd.ExecuteNonQuery()
        SQLCmd.Dispose()

        ' Must run after the line above, since it starts from the freshly computed QntOpenPr and
        ' applies the during-period movements the same way.
        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntBlncLstPr = QntOpenPr + QntPurDurPr + QntReSalDurPr - QntSalDurPr - QntRePurDurPr + QntRecDurPr - QntDelvDurPr ", SQLConn)
        SQLCmd.ExecuteNonQuery()
        SQLCmd.Dispose()

        ' Weighted average cost at the start date. With IsOldQ 100 at ItmCPrice 2, before-period
        ' purchases of 50 for 150 and returns of 10 for 30, the cost is (200 + 150 - 30) / (100 +
        ' 50 - 10) = 320 / 140, about 2.286. Rows where the divisor is 0 are skipped and keep the
        ' cost 0 from the reset.
        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set CostOpenPr = (((ISoldQ * ItmCPrice) + (AmntPurBfPr - AmntRePurBfPr)) / (ISoldQ + QntPurBfPr - QntRePurBfPr)) WHere (ISoldQ + QntPurBfPr - QntRePurBfPr) <> 0 ", SQLConn)
        SQLCmd.ExecuteNonQuery()
        SQLCmd.Dispose()

        ' Same average extended with the period's net purchases. Continuing the example, buying 60
        ' more for 180 gives (320 + 180) / (140 + 60) = 2.5.
        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set CostLstPr = ( ((ISoldQ * ItmCPrice) + (AmntPurBfPr - AmntRePurBfPr) + (AmntPurDurPr - AmntRePurDurPr))/ (ISoldQ + QntPurBfPr - QntRePurBfPr + QntPurDurPr - QntRePurDurPr)) Where (ISoldQ + QntPurBfPr - QntRepurBfPr + QntPurDurPr - QntRePurDurPr) <> 0  ", SQLConn)
        SQLCmd.ExecuteNonQuery()
        SQLCmd.Dispose()

        ' Derives the net columns and stock values from the totals and costs above, so it must run
        ' after them. The Replace call turns only the first "And" in ItmsNosCond into "Where", so
        ' " And ItmNo = 'x'" becomes a WHERE clause. An empty condition updates the whole table.
        SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set   QntNtSalBfPr = QntSalBfPr + QntDelvBfPr - QntReSalBfPr , QntNtPurBfPr = QntPurBfPr + QntRecBfPr - QntRePurBfPr  , QntNtSalDurPr = QntSalDurPr + QntDelvDurPr - QntReSalDurPr , QntNtPurDurPr = QntPurDurPr + QntRecDurPr - QntRePurDurPr , AmntNtPurBfPr = AmntPurBfPr - AmntRePurBfPr , AmntNtPurDurPr = AmntPurDurPr - AmntRePurDurPr , AmntOriOpenStok = ISoldQ * ItmCPrice , AmntOpenPrStok = QntOpenPr * CostOpenPr , AmntLstBlncPrStok = QntBlncLstPr * CostLstPr " & Microsoft.VisualBasic.Replace(Trim(ItmsNosCond), "And", "Where", 1, 1) & " ", SQLConn)
        SQLCmd.ExecuteNonQuery()
        SQLCmd.Dispose()

        If SpecialCase = 1 Then
            ' In the quick report, the computed closing balance and last cost become the item's
            ' available quantity and cost, limited to the same item condition.
            SQLCmd = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set IAVAILQ = QntBlncLstPr , ItmCost =  CostLstPr " & Microsoft.VisualBasic.Replace(Trim(ItmsNosCond), "And", "Where", 1, 1) & " ", SQLConn)
            SQLCmd.ExecuteNonQuery()
            SQLCmd.Dispose()
        End If
        '================================================
        SQLDTbl.Clear()
        Finally
        ' Closes the connections made inside the outer Try once the inner block finishes, whether
        ' or not a statement failed.
        Da.Close()
        F.Close()
        SQLCnn.Close()
        Da2.Close()
        End Try
        Finally
        ' Closes the temp-table connection opened before the outer Try, even when an inner
        ' statement throws.
        SQLConn.Close()
        End Try
    End Sub

End Class
