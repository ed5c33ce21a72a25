' Fills grid rows with item data and rolls the grid's numeric columns up into the form's total
' labels and text boxes. TOT_DBCR_copied01 sums fixed columns of DGV1 row by row, writes the sums
' to labels and text boxes, and then calls CalcDiscountAmount. Itm_No01 reads one item record from
' a branch-specific table and writes it into the current row at fixed column indexes, then calls
' CurrCharge. If no record matches, it opens the Form45 search instead. Itm_No and ItmName_info
' hand the same job to shared fill routines. Each method catches its own exceptions and reports
' them through ERROR_CODE without rethrowing.
Imports System.Data.OleDb
Partial Public Class Form76
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals come only from what the grid cells hold, so each row's derived columns (9, 29, 30,
    ''' 32, 33) must already be computed before this runs.
    ''' </summary>
    Private Sub TOT_DBCR_copied01()
        Try
            ' These labels are cleared first, so if anything below throws they stay blank rather
            ' than showing stale totals.
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""

            Dim Amount_With_Disc As Double = 0

            Dim vItmDisc As Double = 0
            Dim vDiscAmnt As Double = 0
            Dim VatAmnt As Double = 0
            Dim PurAmnt As Double = 0
            Dim vRDisc As Double = 0


            For I As Integer = 0 To DGV1.RowCount - 1

                ' Blank or Nothing cells (Trim of Nothing gives "") are written back into the grid
                ' as 0, so the grid itself is changed. The additions below then never see an empty
                ' string.
                If Trim(DGV1.Rows(I).Cells(9).Value) = "" Then DGV1.Rows(I).Cells(9).Value = 0
                If Trim(DGV1.Rows(I).Cells(6).Value) = "" Then DGV1.Rows(I).Cells(6).Value = 0
                If Trim(DGV1.Rows(I).Cells(7).Value) = "" Then DGV1.Rows(I).Cells(7).Value = 0
                If Trim(DGV1.Rows(I).Cells(8).Value) = "" Then DGV1.Rows(I).Cells(8).Value = 0

                If Trim(DGV1.Rows(I).Cells(29).Value) = "" Then DGV1.Rows(I).Cells(29).Value = 0
                If Trim(DGV1.Rows(I).Cells(30).Value) = "" Then DGV1.Rows(I).Cells(30).Value = 0
                If Trim(DGV1.Rows(I).Cells(32).Value) = "" Then DGV1.Rows(I).Cells(32).Value = 0
                If Trim(DGV1.Rows(I).Cells(33).Value) = "" Then DGV1.Rows(I).Cells(33).Value = 0


                '''qty x rt
                Amount_With_Disc += DGV1.Rows(I).Cells(9).Value

                '''itm disc
                vItmDisc += DGV1.Rows(I).Cells(29).Value
                '''after itm disc
                vDiscAmnt += DGV1.Rows(I).Cells(30).Value
                VatAmnt += DGV1.Rows(I).Cells(6).Value
                '''tot amnt
                PurAmnt += DGV1.Rows(I).Cells(32).Value
                '''after tot
                vRDisc += DGV1.Rows(I).Cells(33).Value

            Next
            ' The column 29 sum goes out unformatted, while the column 9 sum is formatted to
            ' DECIMAL_NO places. For example, rows with column 9 values of 100 and 50 give
            ' LblAmontBDisc the formatted value of 150.
            LblAmWithoutDisc.Text = vItmDisc
            LblAmontBDisc.Text = FormatNumber(Amount_With_Disc, DECIMAL_NO)


            ' TxtItmTotDisc is refreshed from the grid sum before this total reads it. A blank
            ' TxtDiscNet is set to 0 first, so the conversions below never convert "" to Double.
            TxtItmTotDisc.Text = vDiscAmnt
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            ' Total discount is the typed net discount plus the summed item discounts. For
            ' example, TxtDiscNet 5 and an item-discount sum of 10 give 15.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text)
            ' Parses the formatted label back with CDbl and subtracts only the net discount. For
            ' example, 150 - 5 gives 145.
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)

            ' The column 32 sum is shown unformatted. The column 33 sum has the net discount taken
            ' off, so a sum of 160 with TxtDiscNet 5 shows 155.
            LblVatAmnt.Text = PurAmnt
            LblTotAmntAfVat.Text = vRDisc - CDbl(TxtDiscNet.Text)

            ' This runs last, after every total above is written. If any earlier step throws, it
            ' is skipped.
            CalcDiscountAmount()

        Catch ex As Exception
            ' The stack trace is built with file information. The text after its last "e"
            ' character is sent to ERROR_CODE, with the form caption and method name as the
            ' location. The exception is not rethrown.
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Index of the column whose DisplayIndex is one past the given one. For example,
    ''' if column 5 sits at display position 3, an input of 2 returns 5. When no column follows, the
    ''' result stays 0.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Dim i, NextDcolumnIndex As Integer
        Try

            For i = 0 To DGV1.ColumnCount - 1

                ' Columns are scanned in Index order, and the first display-position match wins.
                If DGV1.Columns.Item(i).DisplayIndex = CurColDisplayIndex + 1 Then
                    NextDcolumnIndex = DGV1.Columns.Item(i).Index
                    Exit For
                End If

            Next
            Return NextDcolumnIndex

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Function
    ''' <summary>
    ''' Delegates the item-number lookup for DGV1 and C1 to the shared FillDgvWithItemNo. The "7601"
    ''' passed here is also the form6list value Itm_No01 sets before opening the search form.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        Try


            FillDgvWithItemNo(accno, DGV1, C1, "7601", "013") ' Fill Item Code
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try


    End Function
    Public Function Itm_No01(ByVal accno As String)
        Try
            ' A blank item number returns at once and leaves the grid untouched.
            If Trim(accno) = "" Then Exit Function

            Dim cnn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim DtSet As New DataTable
            cnn = New OleDbConnection(SqlProviderStr)
            ' The table name is built from Brn_NO, while the item number goes in as a positional
            ' OleDb parameter. Ordering by Dnum means Rows(0) is the lowest Dnum when several
            ' records share an item number.
            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? " &
                                      "ORDER BY Dnum ASC", cnn)
            da.SelectCommand.Parameters.AddWithValue("?", accno)
            DtSet = New DataTable("CustTbl")
            ' Fill opens and closes the connection itself when it starts closed.
            da.Fill(DtSet)
            If DtSet.Rows.Count = 0 Then
                ' With no match, the current cell position is saved in QS_ROWNO/QS_COLNO. Form45
                ' is then shown with the typed text prefilled while the main MDI window is
                ' disabled, and the row is passed to PrepEmptyRpw.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7601
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                Call PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else


                ' Each field follows the same rule: a value is copied trimmed or formatted, and a
                ' blank one writes "" or 0 to the cell and clears C1.Text.
                If Trim(DtSet.Rows(0).Item("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(DtSet.Rows(0).Item("ItmName1").ToString) ''2
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If

                If Trim(DtSet.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(DtSet.Rows(0).Item("ItmName2").ToString) ''3
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(DtSet.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(DtSet.Rows(0).Item("ItmName3").ToString) ''4
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(DtSet.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DtSet.Rows(0).Item("ItmUnit1").ToString) ''5
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                If Trim(DtSet.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    ' The numeric fields go through FormatNumber, so the cell holds a formatted
                    ' string rather than a number.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DtSet.Rows(0).Item("ItmUnitF1"), DECIMAL_NO) ''26
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Every found item starts at quantity 1 in column 6, whatever the row held before.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)

                If Trim(DtSet.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(DtSet.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO) ''7
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                If Trim(DtSet.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(DtSet.Rows(0).Item("PDisc"), DECIMAL_NO) ''8
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If


                ' An empty ChkPVat counts as no VAT. A non-boolean one makes CBool throw. The
                ' handler then runs, and the VAT cells and CurrCharge are skipped for this row.
                If Trim(DtSet.Rows(0).Item("ChkPVat").ToString) <> "" AndAlso CBool(Trim(DtSet.Rows(0).Item("ChkPVat").ToString)) = True Then
                    If Trim(DtSet.Rows(0).Item("VatPPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(DtSet.Rows(0).Item("VatPPer"), DECIMAL_NO) ''31
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If


                    ' The VAT account and VAT number fields are copied raw, without trimming or
                    ' formatting.
                    If Trim(DtSet.Rows(0).Item("VatPAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = DtSet.Rows(0).Item("VatPAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If

                    If Trim(DtSet.Rows(0).Item("VatPAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = DtSet.Rows(0).Item("VatPAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(DtSet.Rows(0).Item("VatPNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = DtSet.Rows(0).Item("VatPNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If

                    If Trim(DtSet.Rows(0).Item("VatPName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = DtSet.Rows(0).Item("VatPName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If

                Else
                    ' An item without VAT gets 0 in column 31 only. Columns 34 to 37 keep whatever
                    ' the row held before.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO) ''31
                    C1.Text = ""
                End If
                ' CurrCharge runs only when a record was found, after all of the row's cells are
                ' set.
                Call CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' This cleanup runs only on the success path, including the not-found branch.
            DtSet.Clear()
            da.Dispose()
            cnn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Delegates the item-name lookup for DGV1 and C1 to the shared FillDgvWithItemName with the
    ''' code "7604".
    ''' </summary>
    Public Function ItmName_info(ByVal ItmName As String)
        Try

            FillDgvWithItemName(ItmName, DGV1, C1, "7604", "013") ' Fill Item Code
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Function

End Class
