Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports System.IO
Imports Zen.Barcode.Code128BarcodeDraw


Partial Module Module1

    ''' <summary>
    ''' Fills a temporary items table with per-item quantities, purchase amounts and costs for a
    ''' chosen set of centres, counted before and during a date range. It first zeroes the
    ''' accumulator columns and seeds IsOldQ from the opening-quantity columns of the Whs table. It
    ''' then scans the SalInv, PurInv and ItmMov tables, adding Quan times ItmShad from each row to
    ''' a before-period (BfPr) or during-period (DurPr) column chosen by InOutCase and OriFType.
    ''' TPrdCase picks the passes: 1 runs only before the start date, 2 only between the dates, 3
    ''' runs both, and 0 reads all rows with no date filter into the DurPr columns. Once every
    ''' addition is done, opening and closing balances are derived, costs are computed in SQL or
    ''' through CalcItmCost_AvPur depending on StokSys, and the net and stock-value columns are
    ''' filled, all over one connection that the Finally block closes.
    ''' </summary>
    Public Sub FLGoods_PrepTempFile(ByVal BSatrtDate As Date, ByVal BEndDate As Date, ByVal FW_Centrs As List(Of String), _
                               ByVal FDataFolderFullPath As String, _
                               ByVal FBrn_No As String, _
                               ByVal TmpWhsFileFullPath As String, ByVal TmpItmsFileFullPath As String, _
                               ByVal TmpItmsTblName As String, _
                               Optional ByVal TPrdCase As Byte = 0, Optional ByVal SpecialCase As Integer = 0, Optional ByVal ItmsNosCond As String = Nothing)

        '*********** Prepare Report File ********

        If (TPrdCase >= 0 And TPrdCase <= 3) = False Then
            ' TPrdCase is a Byte, so it cannot be negative; only values above 3 reach this
            ' message, and the routine then returns before opening any connection.
            MsgBox("فترة غير متعارف عليها", MsgBoxStyle.Critical)
            Exit Sub
        End If

        '*********** Evaluate Open Quans and Amounts ********

        Dim TtlQntInBfPr As Double = 0
        Dim TtlValInBfPr As Double = 0
        Dim TtlQntOutBfPr As Double = 0
        Dim TtlValOutBfPr As Double = 0
        Dim TtlQntInDurPr As Double = 0
        Dim TtlValInDurPr As Double = 0

        ' CondStr filters transaction rows on Code2 and IsStkCond sums the per-centre
        ' opening-quantity columns; both are built from the same centre list so they cover the
        ' same centres.
        Dim CondStr As String = ""
        Dim IsStkCond As String = ""

        ' With centres "01" and "02", CondStr ends as "( Code2 = '01' Or Code2 = '02')" and
        ' IsStkCond as " OpenQnt01 + OpenQnt02"; the outer parentheses keep the Or chain from
        ' binding with the And clauses it is later joined to.
        For I = 0 To FW_Centrs.Count - 1
            If I = 0 Then
                CondStr = " Code2 = '" & Trim(FW_Centrs(I).ToString) & "'"
                IsStkCond = " OpenQnt" & Trim(FW_Centrs(I).ToString) & ""
            Else
                CondStr = CondStr & " Or Code2 = '" & Trim(FW_Centrs(I).ToString) & "'"
                IsStkCond = IsStkCond & " + OpenQnt" & Trim(FW_Centrs(I).ToString) & ""

            End If
        Next
        CondStr = "(" & CondStr & ")"

        ' Same centre list, matched against FCode instead of Code2; only the ItmMov passes use it,
        ' so a movement can count both from its Code2 side and from its FCode side.
        Dim FCondStr As String = ""
        Dim FIsStkCond As String = ""

        For I = 0 To FW_Centrs.Count - 1
            If I = 0 Then
                FCondStr = " FCode = '" & Trim(FW_Centrs(I).ToString) & "'"
                FIsStkCond = " OpenQnt" & Trim(FW_Centrs(I).ToString) & ""
            Else
                FCondStr = FCondStr & " Or FCode = '" & Trim(FW_Centrs(I).ToString) & "'"
                FIsStkCond = FIsStkCond & " + OpenQnt" & Trim(FW_Centrs(I).ToString) & ""
            End If
        Next
        FCondStr = "(" & FCondStr & ")"

        Dim CNN As New OleDb.OleDbConnection
        Dim DA As New OleDb.OleDbDataAdapter
        Dim Dt As New DataTable

        ' SqlProviderStr is a module-level connection string; the one connection serves every read
        ' and update in this routine.
        CNN = New OleDb.OleDbConnection(SqlProviderStr)
        ' Only stock items (ItmType = 0) are loaded into Dt, and that table drives the IsOldQ
        ' seeding loop below.
        DA = New OleDb.OleDbDataAdapter("SELECT * FROM " & TmpItmsTblName & " WHere ItmType = 0 ", CNN)
        Try
        CNN.Open()

        Dt = New DataTable("Itms01Cust")
        DA.Fill(Dt)

        Dim CMD6 As New OleDb.OleDbCommand
        ' Rows that are not stock items are removed from the temp table, so the later updates and
        ' the balance formulas only touch ItmType 0 rows.
        CMD6 = New OleDb.OleDbCommand("Delete  from " & TmpItmsTblName & " Where ItmType <> 0  ", CNN)
        CMD6.ExecuteNonQuery()
        CMD6.Dispose()

        Dim DA2 As New OleDb.OleDbDataAdapter
        Dim Dt2 As New DataTable

        Dim DA3 As New OleDb.OleDbDataAdapter
        Dim Dt3 As New DataTable

        Dim DA4 As New OleDb.OleDbDataAdapter
        Dim Dt4 As New DataTable

        Dim DA5 As New OleDb.OleDbDataAdapter
        Dim Dt5 As New DataTable

        Dim CMD4 As New OleDb.OleDbCommand

        ' Every later update adds to these columns (X = X + value), so they must start at zero or
        ' a rerun would pile new totals on the old ones. The reset is limited by ItmsNosCond; when
        ' that is Nothing, Trim gives an empty string and all rows are reset. Costs left at zero
        ' here stay zero for rows that the cost step skips.
        CMD6 = New OleDb.OleDbCommand("update " & TmpItmsTblName & " Set IsOldQ = 0 , QntSalBfPr = 0 , QntReSalBfPr = 0 , QntNtSalBfPr = 0 , QntPurBfPr = 0 , QntRePurBfPr = 0 , QntNtPurBfPr = 0 , QntOpenPr = 0 , QntSalDurPr = 0 , QntReSalDurPr = 0 , QntNtSalDurPr = 0 , QntPurDurPr = 0 , QntRePurDurPr = 0 , QntNtPurDurPr = 0 , QntBlncLstPr = 0 , AmntPurBfPr = 0 , AmntRePurBfPr = 0 , AmntPurDurPr = 0 , AmntRePurDurPr = 0 , QntRecBfPr = 0 , QntRecDurPr = 0 , QntDelvBfPr = 0 , QntDelvDurPr = 0 , CostOpenPr = 0 , CostLstPr = 0  Where 1 = 1 " & Trim(ItmsNosCond) & " ", CNN)
        CMD6.ExecuteNonQuery()
        CMD6.Dispose()

        ' Seeds IsOldQ for each stock item with its opening quantity, summed over the selected
        ' centres.
        If Dt.Rows.Count > 0 Then
            For I = 0 To Dt.Rows.Count - 1

                ' The select is an expression, not a column list, so DSD is the row's OpenQnt
                ' values added together; with centres 01 and 02 and values 7 and 3, DSD is 10.
                DA5 = New OleDb.OleDbDataAdapter("SELECT (" & Trim(IsStkCond) & ") As DSD FROM Whs" & Brn_NO & " Where ItmNo = '" & Trim(Dt.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                Dt5 = New DataTable("CustTbl")
                DA5.Fill(Dt5)

                If Dt5.Rows.Count > 0 Then
                    ' A missing Whs row or a null sum leaves IsOldQ at the zero set by the reset
                    ' above.
                    If Trim(Dt5.Rows(0).Item("DSD").ToString) <> "" Then
                        CMD6 = New OleDb.OleDbCommand("update " & TmpItmsTblName & " Set IsOldQ = " & Dt5.Rows(0).Item("DSD") & " WHere ItmNo = '" & Trim(Dt.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                        CMD6.ExecuteNonQuery()
                        CMD6.Dispose()
                    End If
                End If

            Next I
        End If

        ' SpecialCase 1 skips every sales pass; only purchase and movement rows then feed the
        ' balances.
        If SpecialCase <> 1 Then
            If TPrdCase = 1 Or TPrdCase = 3 Then

                ' Before-period sales, excluding OriFType '032', which is handled by the next
                ' block. Only rows dated strictly before the start date count.
                DA2 = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " WHere FDATE <  # " & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & " # And " & Trim(CondStr) & " And OriFType <> '032' " & Trim(ItmsNosCond) & "  ", CNN)
                Dt2 = New DataTable("CustTbl")
                DA2.Fill(Dt2)
                If Dt2.Rows.Count > 0 Then
                    For I = 0 To Dt2.Rows.Count - 1
                        ' Rows whose InOutCase is empty are skipped entirely, since the
                        ' comparisons below need a value.
                        If Trim(Dt2.Rows(I).Item("InOutCase").ToString) <> "" Then
                            If Dt2.Rows(I).Item("InOutCase") = 0 Then
                                ' InOutCase 0 goes to the returned-sales column and 1 to the sales
                                ' column. A row with Quan 5 and ItmShad 12 adds 60 to the item's
                                ' total.
                                CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntReSalBfPr = QntReSalBfPr + (" & Dt2.Rows(I).Item("Quan") * Dt2.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt2.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                                CMD4.ExecuteNonQuery()
                                CMD4.Dispose()
                            ElseIf Dt2.Rows(I).Item("InOutCase") = 1 Then
                                CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntSalBfPr = QntSalBfPr + (" & Dt2.Rows(I).Item("Quan") * Dt2.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt2.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                                CMD4.ExecuteNonQuery()
                                CMD4.Dispose()
                            End If
                        End If
                    Next I
                End If
                Dt2.Clear()
                DA2.Dispose()
            End If
        End If

        If SpecialCase <> 1 Then
            If TPrdCase = 1 Or TPrdCase = 3 Then

                ' Sales rows with OriFType '032' are counted as deliveries (QntDelvBfPr) rather
                ' than sales.
                DA2 = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " WHere FDATE < '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType = '032' " & Trim(ItmsNosCond) & "  ", CNN)
                Dt2 = New DataTable("CustTbl")
                DA2.Fill(Dt2)
                If Dt2.Rows.Count > 0 Then
                    For I = 0 To Dt2.Rows.Count - 1
                        If Trim(Dt2.Rows(I).Item("InOutCase").ToString) <> "" Then
                            ' For '032' rows, InOutCase 0 has no branch, so such rows change no
                            ' column.
                            If Dt2.Rows(I).Item("InOutCase") = 0 Then
                            ElseIf Dt2.Rows(I).Item("InOutCase") = 1 Then
                                CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntDelvBfPr = QntDelvBfPr + (" & Dt2.Rows(I).Item("Quan") * Dt2.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt2.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                                CMD4.ExecuteNonQuery()
                                CMD4.Dispose()
                            End If
                        End If
                    Next I
                End If
                Dt2.Clear()
                DA2.Dispose()
            End If
        End If

        ' Covers TPrdCase 0, 2 and 3. For 0 there is no date filter, so the whole history lands in
        ' the DurPr columns while the BfPr columns stay zero, making QntOpenPr equal IsOldQ.
        If TPrdCase <> 1 Then
        If SpecialCase <> 1 Then

            ' Exactly one of these two adapters is built, because TPrdCase is already known to be
            ' 0, 2 or 3; the range includes both end dates.
            If TPrdCase = 0 Then DA2 = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where " & Trim(CondStr) & " And OriFType <> '032' " & Trim(ItmsNosCond) & " ", CNN)
            If TPrdCase = 2 Or TPrdCase = 3 Then DA2 = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where FDATE >=  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "'  and FDATE <=  '" & Format(DateValue(BEndDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType <> '032' " & Trim(ItmsNosCond) & "  ", CNN)
            Dt2 = New DataTable("CustTbl")
            DA2.Fill(Dt2)
            If Dt2.Rows.Count > 0 Then
                For I = 0 To Dt2.Rows.Count - 1
                    If Trim(Dt2.Rows(I).Item("InOutCase").ToString) <> "" Then
                        If Dt2.Rows(I).Item("InOutCase") = 0 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntReSalDurPr = QntReSalDurPr + (" & Dt2.Rows(I).Item("Quan") * Dt2.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt2.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        ElseIf Dt2.Rows(I).Item("InOutCase") = 1 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntSalDurPr = QntSalDurPr + (" & Dt2.Rows(I).Item("Quan") * Dt2.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt2.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        End If
                    End If
                Next I
            End If
            Dt2.Clear()
            DA2.Dispose()
        End If

        ' Same split as the before-period '032' pass, writing to QntDelvDurPr.
        If SpecialCase <> 1 Then

            If TPrdCase = 0 Then DA2 = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where " & Trim(CondStr) & " And OriFType = '032' " & Trim(ItmsNosCond) & " ", CNN)
            If TPrdCase = 2 Or TPrdCase = 3 Then DA2 = New OleDb.OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " Where FDATE >=  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "'  and FDATE <=  '" & Format(DateValue(BEndDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType = '032' " & Trim(ItmsNosCond) & " ", CNN)
            Dt2 = New DataTable("CustTbl")
            DA2.Fill(Dt2)
            If Dt2.Rows.Count > 0 Then
                For I = 0 To Dt2.Rows.Count - 1
                    If Trim(Dt2.Rows(I).Item("InOutCase").ToString) <> "" Then
                        If Dt2.Rows(I).Item("InOutCase") = 0 Then
                        ElseIf Dt2.Rows(I).Item("InOutCase") = 1 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntDelvDurPr = QntDelvDurPr + (" & Dt2.Rows(I).Item("Quan") * Dt2.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt2.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        End If
                    End If
                Next I
            End If
            Dt2.Clear()
            DA2.Dispose()
        End If
        End If


        ' Purchases are read even when SpecialCase is 1. Only OriFType other than '031' is read
        ' here; '031' rows are counted as receipts in the next block.
        If TPrdCase = 1 Or TPrdCase = 3 Then

            DA3 = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE <  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
            Dt3 = New DataTable("CustTbl")
            DA3.Fill(Dt3)
            If Dt3.Rows.Count > 0 Then
                For I = 0 To Dt3.Rows.Count - 1
                    If Trim(Dt3.Rows(I).Item("InOutCase").ToString) <> "" Then
                        If Dt3.Rows(I).Item("InOutCase") = 0 Then
                            ' Purchases also add the row's Amount to the amount column, which the
                            ' cost formulas below divide by the purchased quantity.
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntPurBfPr = QntPurBfPr + (" & Dt3.Rows(I).Item("Quan") * Dt3.Rows(I).Item("ItmShad") & " ) , AmntPurBfPr = AmntPurBfPr +  " & Dt3.Rows(I).Item("Amount") & " Where ItmNo = '" & Trim(Dt3.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        ElseIf Dt3.Rows(I).Item("InOutCase") = 1 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRePurBfPr = QntRePurBfPr + (" & Dt3.Rows(I).Item("Quan") * Dt3.Rows(I).Item("ItmShad") & " ) , AmntRePurBfPr = AmntRePurBfPr +  " & Dt3.Rows(I).Item("Amount") & " Where ItmNo = '" & Trim(Dt3.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        End If
                    End If
                Next I
            End If
            Dt3.Clear()
            DA3.Dispose()
        End If


        If SpecialCase <> 1 Then
            If TPrdCase = 1 Or TPrdCase = 3 Then

                ' '031' purchase rows with InOutCase 0 count as received quantity; InOutCase 1 has
                ' no branch and changes nothing.
                DA3 = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE <  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", CNN)
                Dt3 = New DataTable("CustTbl")
                DA3.Fill(Dt3)
                If Dt3.Rows.Count > 0 Then
                    For I = 0 To Dt3.Rows.Count - 1
                        If Trim(Dt3.Rows(I).Item("InOutCase").ToString) <> "" Then
                            If Dt3.Rows(I).Item("InOutCase") = 0 Then
                                CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecBfPr = QntRecBfPr + (" & Dt3.Rows(I).Item("Quan") * Dt3.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt3.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                                CMD4.ExecuteNonQuery()
                                CMD4.Dispose()
                            ElseIf Dt3.Rows(I).Item("InOutCase") = 1 Then
                            End If
                        End If
                    Next I
                End If
                Dt3.Clear()
                DA3.Dispose()
            End If

        End If

        ' During-period purchases, with the same TPrdCase split as the sales passes; this also
        ' runs when SpecialCase is 1.
        If TPrdCase <> 1 Then
        If TPrdCase = 0 Then DA3 = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where " & Trim(CondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
        If TPrdCase = 2 Or TPrdCase = 3 Then DA3 = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE >=  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "'  and FDATE <=  '" & Format(DateValue(BEndDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
        Dt3 = New DataTable("CustTbl")
        DA3.Fill(Dt3)
        If Dt3.Rows.Count > 0 Then
            For I = 0 To Dt3.Rows.Count - 1
                If Trim(Dt3.Rows(I).Item("InOutCase").ToString) <> "" Then
                    If Dt3.Rows(I).Item("InOutCase") = 0 Then
                        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntPurDurPr = QntPurDurPr + (" & Dt3.Rows(I).Item("Quan") * Dt3.Rows(I).Item("ItmShad") & " ) , AmntPurDurPr = AmntPurDurPr +  " & Dt3.Rows(I).Item("Amount") & " Where ItmNo = '" & Trim(Dt3.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                        CMD4.ExecuteNonQuery()
                        CMD4.Dispose()
                    ElseIf Dt3.Rows(I).Item("InOutCase") = 1 Then
                        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRePurDurPr = QntRePurDurPr + (" & Dt3.Rows(I).Item("Quan") * Dt3.Rows(I).Item("ItmShad") & " ) , AmntRePurDurPr = AmntRePurDurPr +  " & Dt3.Rows(I).Item("Amount") & " Where ItmNo = '" & Trim(Dt3.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                        CMD4.ExecuteNonQuery()
                        CMD4.Dispose()
                    End If
                End If
            Next I
        End If
        Dt3.Clear()
        DA3.Dispose()

        ' During-period '031' receipts, skipped when SpecialCase is 1.
        If SpecialCase <> 1 Then
            If TPrdCase = 0 Then DA3 = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where " & Trim(CondStr) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", CNN)
            If TPrdCase = 2 Or TPrdCase = 3 Then DA3 = New OleDb.OleDbDataAdapter("SELECT * FROM PurInv" & Brn_NO & " Where FDATE >=  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "'  and FDATE <= '" & Format(DateValue(BEndDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", CNN)
            Dt3 = New DataTable("CustTbl")
            DA3.Fill(Dt3)
            If Dt3.Rows.Count > 0 Then
                For I = 0 To Dt3.Rows.Count - 1
                    If Trim(Dt3.Rows(I).Item("InOutCase").ToString) <> "" Then
                        If Dt3.Rows(I).Item("InOutCase") = 0 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecDurPr = QntRecDurPr + (" & Dt3.Rows(I).Item("Quan") * Dt3.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt3.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        ElseIf Dt3.Rows(I).Item("InOutCase") = 1 Then
                        End If
                    End If
                Next I
            End If
            Dt3.Clear()
            DA3.Dispose()
        End If
        End If

        ' Before-period movements are read twice: first matched on Code2, then on FCode.
        If TPrdCase = 1 Or TPrdCase = 3 Then

            ' On the Code2 side, InOutCase 0 adds to received and both 1 and 2 add to delivered.
            DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where FDATE <  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
            Dt4 = New DataTable("CustTbl")
            DA4.Fill(Dt4)
            If Dt4.Rows.Count > 0 Then
                For I = 0 To Dt4.Rows.Count - 1
                    If Trim(Dt4.Rows(I).Item("InOutCase").ToString) <> "" Then
                        If Dt4.Rows(I).Item("InOutCase") = 0 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecBfPr = QntRecBfPr + (" & Dt4.Rows(I).Item("Quan") * Dt4.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt4.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        ElseIf Dt4.Rows(I).Item("InOutCase") = 1 Or Dt4.Rows(I).Item("InOutCase") = 2 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntDelvBfPr = QntDelvBfPr + (" & Dt4.Rows(I).Item("Quan") * Dt4.Rows(I).Item("ItmShad") & " )  Where ItmNo = '" & Trim(Dt4.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        End If
                    End If
                Next I
            End If
            Dt4.Clear()
            DA4.Dispose()

            ' On the FCode side only InOutCase 2 counts, and it counts as received. A row with
            ' InOutCase 2 whose Code2 and FCode are both selected therefore adds the same quantity
            ' to delivered and to received, and the two cancel in the balance.
            DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where FDATE <  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "' And " & Trim(FCondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
            Dt4 = New DataTable("CustTbl")
            DA4.Fill(Dt4)
            If Dt4.Rows.Count > 0 Then
                For I = 0 To Dt4.Rows.Count - 1
                    If Trim(Dt4.Rows(I).Item("InOutCase").ToString) <> "" Then
                        If Dt4.Rows(I).Item("InOutCase") = 2 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecBfPr = QntRecBfPr + (" & Dt4.Rows(I).Item("Quan") * Dt4.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt4.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        End If
                    End If
                Next I
            End If
            Dt4.Clear()
            DA4.Dispose()

        End If

        ' During-period movements, using the same Code2 then FCode pair as the before-period
        ' block.
        If TPrdCase <> 1 Then
        If TPrdCase = 0 Then DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where " & Trim(CondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
        If TPrdCase = 2 Or TPrdCase = 3 Then DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where FDATE >=  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "'  and FDATE <=  '" & Format(DateValue(BEndDate), "MM/dd/yyyy") & "' And " & Trim(CondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
        Dt4 = New DataTable("CustTbl")
        DA4.Fill(Dt4)
        If Dt4.Rows.Count > 0 Then
            For I = 0 To Dt4.Rows.Count - 1
                If Trim(Dt4.Rows(I).Item("InOutCase").ToString) <> "" Then
                    If Dt4.Rows(I).Item("InOutCase") = 0 Then
                        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecDurPr = QntRecDurPr + (" & Dt4.Rows(I).Item("Quan") * Dt4.Rows(I).Item("ItmShad") & " )  Where ItmNo = '" & Trim(Dt4.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                        CMD4.ExecuteNonQuery()
                        CMD4.Dispose()
                    ElseIf Dt4.Rows(I).Item("InOutCase") = 1 Or Dt4.Rows(I).Item("InOutCase") = 2 Then
                        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntDelvDurPr = QntDelvDurPr + (" & Dt4.Rows(I).Item("Quan") * Dt4.Rows(I).Item("ItmShad") & " )  Where ItmNo = '" & Trim(Dt4.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                        CMD4.ExecuteNonQuery()
                        CMD4.Dispose()
                    End If
                End If
            Next I
        End If
        Dt4.Clear()
        DA4.Dispose()

        ' FCode pass for the period: only InOutCase 2 rows add to QntRecDurPr.
        If TPrdCase = 0 Then DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where " & Trim(FCondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
        If TPrdCase = 2 Or TPrdCase = 3 Then DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where FDATE >=  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "'  and FDATE <=  '" & Format(DateValue(BEndDate), "MM/dd/yyyy") & "' And " & Trim(FCondStr) & " And OriFType <> '031' " & Trim(ItmsNosCond) & " ", CNN)
        Dt4 = New DataTable("CustTbl")
        DA4.Fill(Dt4)
        If Dt4.Rows.Count > 0 Then
            For I = 0 To Dt4.Rows.Count - 1
                If Trim(Dt4.Rows(I).Item("InOutCase").ToString) <> "" Then
                    If Dt4.Rows(I).Item("InOutCase") = 2 Then
                        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecDurPr = QntRecDurPr + (" & Dt4.Rows(I).Item("Quan") * Dt4.Rows(I).Item("ItmShad") & " )  Where ItmNo = '" & Trim(Dt4.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                        CMD4.ExecuteNonQuery()
                        CMD4.Dispose()
                    End If
                End If
            Next I
        End If
        Dt4.Clear()
        DA4.Dispose()

        ' '031' movements on the FCode side count only here, in the period and not before it, and
        ' only when SpecialCase is not 1.
        If SpecialCase <> 1 Then
            If TPrdCase = 0 Then DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where " & Trim(FCondStr) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", CNN)
            If TPrdCase = 2 Or TPrdCase = 3 Then DA4 = New OleDb.OleDbDataAdapter("SELECT * FROM ItmMov" & Brn_NO & " Where FDATE >=  '" & Format(DateValue(BSatrtDate), "MM/dd/yyyy") & "'  and FDATE <= '" & Format(DateValue(BEndDate), "MM/dd/yyyy") & "' And " & Trim(FCondStr) & " And OriFType = '031' " & Trim(ItmsNosCond) & " ", CNN)
            Dt4 = New DataTable("CustTbl")
            DA4.Fill(Dt4)
            If Dt4.Rows.Count > 0 Then
                For I = 0 To Dt4.Rows.Count - 1
                    If Trim(Dt4.Rows(I).Item("InOutCase").ToString) <> "" Then
                        If Dt4.Rows(I).Item("InOutCase") = 2 Then
                            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntRecDurPr = QntRecDurPr + (" & Dt4.Rows(I).Item("Quan") * Dt4.Rows(I).Item("ItmShad") & " ) Where ItmNo = '" & Trim(Dt4.Rows(I).Item("ItmNo").ToString) & "' ", CNN)
                            CMD4.ExecuteNonQuery()
                            CMD4.Dispose()
                        End If
                    End If
                Next I
            End If
            Dt4.Clear()
            DA4.Dispose()
        End If
        End If

        ' This can run only after every pass above has finished adding. Example: IsOldQ 100,
        ' purchases 40, sales returns 5, sales 30, purchase returns 2, received 10, delivered 8
        ' gives 100 + 40 + 5 - 30 - 2 + 10 - 8 = 115. No ItmsNosCond filter is applied, so every
        ' row is recomputed.
        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntOpenPr = ISoldQ + QntPurBfPr + QntReSalBfPr - QntSalBfPr - QntRePurBfPr + QntRecBfPr - QntDelvBfPr ", CNN)
        CMD4.ExecuteNonQuery()
        CMD4.Dispose()

        ' The closing balance starts from the opening balance just computed, so the two statements
        ' must run in this order.
        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set QntBlncLstPr = QntOpenPr + QntPurDurPr + QntReSalDurPr - QntSalDurPr - QntRePurDurPr + QntRecDurPr - QntDelvDurPr ", CNN)
        CMD4.ExecuteNonQuery()
        CMD4.Dispose()


        '*************
        '      C O S T     P R I C E
        '*************

        '*************
        '      C O S T     O P E N   P R I C E
        '*************

        If StokSys = 0 Then
            ' Weighted-average opening cost: opening stock valued at ItmCPrice plus net purchase
            ' amount, divided by net quantity. IsOldQ 100 at 2 (200) plus purchases of 50 units
            ' for 150 gives 350 / 150 = 2.33. The Where clause prevents division by zero; those
            ' rows keep cost 0 from the reset.
            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set CostOpenPr = ( ((ISoldQ * ItmCPrice) + (AmntPurBfPr - AmntRePurBfPr)) / (ISoldQ + QntPurBfPr - QntRePurBfPr) ) WHere (ISoldQ + QntPurBfPr - QntRePurBfPr) <> 0 ", CNN)
            CMD4.ExecuteNonQuery()
            CMD4.Dispose()

            ' Same average extended with the period's net purchases, giving the cost used for the
            ' closing balance.
            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set CostLstPr = ( ((ISoldQ * ItmCPrice) + (AmntPurBfPr - AmntRePurBfPr) + (AmntPurDurPr - AmntRePurDurPr))/ (ISoldQ + QntPurBfPr - QntRePurBfPr + QntPurDurPr - QntRePurDurPr)) Where (ISoldQ + QntPurBfPr - QntRepurBfPr + QntPurDurPr - QntRePurDurPr) <> 0  ", CNN)
            CMD4.ExecuteNonQuery()
            CMD4.Dispose()

        ElseIf StokSys = 1 Then
            ' Under StokSys 1, cost comes from CalcItmCost_AvPur over all stock items of the
            ' branch. Only TPrdCase 0 and 3 call it; for 1 and 2 the cost columns keep the zeros
            ' from the reset.
            Dim TtlItmsList As New List(Of String)
            TtlItmsList = GetAllItmsInlst(Brn_NO, " Where ItmType = 0")

            If TPrdCase = 0 Then
                CalcItmCost_AvPur(2, Nothing, Now, Nothing, TtlItmsList, Nothing, TmpItmsFileFullPath, TmpWhsFileFullPath, Nothing)
            ElseIf TPrdCase = 3 Then
                CalcItmCost_AvPur(3, Nothing, BEndDate, Nothing, TtlItmsList, Nothing, TmpItmsFileFullPath, TmpWhsFileFullPath, BSatrtDate)
            End If
        End If

        '*************
        '****  E N D   A v   Cost
        '*************


        CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set   QntNtSalBfPr = QntSalBfPr + QntDelvBfPr - QntReSalBfPr , QntNtPurBfPr = QntPurBfPr + QntRecBfPr - QntRePurBfPr  , QntNtSalDurPr = QntSalDurPr + QntDelvDurPr - QntReSalDurPr , QntNtPurDurPr = QntPurDurPr + QntRecDurPr - QntRePurDurPr , AmntNtPurBfPr = AmntPurBfPr - AmntRePurBfPr , AmntNtPurDurPr = AmntPurDurPr - AmntRePurDurPr , AmntOriOpenStok = ISoldQ * ItmCPrice , AmntOpenPrStok = QntOpenPr * CostOpenPr , AmntLstBlncPrStok = QntBlncLstPr * CostLstPr " & Trim(ItmsNosCond).Replace("And", "Where") & " ", CNN)
        CMD4.ExecuteNonQuery()
        CMD4.Dispose()

        If SpecialCase = 1 Then

            ' SpecialCase 1 also copies the closing balance and its cost into IAVAILQ and ItmCost
            ' for the selected items.
            CMD4 = New OleDb.OleDbCommand("Update " & TmpItmsTblName & " Set IAVAILQ = QntBlncLstPr , ItmCost =  CostLstPr " & Trim(ItmsNosCond).Replace("And", "Where") & " ", CNN)
            CMD4.ExecuteNonQuery()
            CMD4.Dispose()

        End If


        Dt.Clear()

        Finally
            ' There is no Catch, so any database error propagates to the caller; the connection is
            ' still closed here.
            CNN.Close()
        End Try

    End Sub

End Module
