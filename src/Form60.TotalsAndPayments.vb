' Recalculates invoice totals from the item grid DGV1 and splits the after-VAT total between the
' payment-way grid DGV801 and cash, writing every result into the form's text boxes and labels.
' TOT_DBCR fills blank item cells, sums the columns, derives the discount and VAT totals, then
' works out cash and the remaining balance. DGV801_CellValueChanged repeats only the cash and
' balance step, using the after-VAT total already on screen, whenever a payment cell changes.
' AddPayWay rewrites payment cells while summing them, so it raises the shared PayWayUpdating flag
' to keep those writes from re-entering the change handler.
Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while AddPayWay is writing DGV801 cells; the change handler checks it and returns
    ''' at once, so its own writes cannot recurse.
    ''' </summary>
    Private PayWayUpdating As Boolean = False

    ''' <summary>
    ''' Sums every item row, writes the totals to the labels and boxes, then derives cash and
    ''' balance; CalcDiscountAmount runs last, after all of these are set.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try


            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim TOT3 As Double = 0
            Dim TOT As Double = 0
            Dim TOT33 As Double = 0

            Dim TOT333 As Double = 0
            Dim TOT3333 As Double = 0

            Dim TOT33VAT As Double = 0
            Dim TOT3333VAT As Double = 0
            Dim TOT3333VAT1 As Double = 0
            Dim TOT3333VAT2 As Double = 0
            Dim TOT33EXVAT As Double = 0

            For R As Integer = 0 To DGV1.RowCount - 1
                ' The grid's empty new row is left alone: on Mono a value written into it adds
                ' another row, and its CellValueChanged brings this back for that row without end.
                If DGV1.Rows(R).IsNewRow Then Continue For

                ' Blank amount cells become 0 and blank factor cells become 1, so the sums and the
                ' products below never meet an empty value; Trim turns a Nothing cell into an
                ' empty string, so Nothing counts as blank too.
                If Trim(DGV1.Rows(R).Cells(9).Value) = "" Then DGV1.Rows(R).Cells(9).Value = 0
                If Trim(DGV1.Rows(R).Cells(38).Value) = "" Then DGV1.Rows(R).Cells(38).Value = 0
                ' Columns 6 and 26 default to 1 because they multiply column 38 in the cost sum; a
                ' 0 there would wipe out that row's cost.
                If Trim(DGV1.Rows(R).Cells(6).Value) = "" Then DGV1.Rows(R).Cells(6).Value = 1
                If Trim(DGV1.Rows(R).Cells(26).Value) = "" Then DGV1.Rows(R).Cells(26).Value = 1
                'NEEDED WHEN CALCULATE INVOICE
                If Trim(DGV1.Rows(R).Cells(16).Value) = "" Then DGV1.Rows(R).Cells(16).Value = 1
                If Trim(DGV1.Rows(R).Cells(17).Value) = "" Then DGV1.Rows(R).Cells(17).Value = 1
                If Trim(DGV1.Rows(R).Cells(18).Value) = "" Then DGV1.Rows(R).Cells(18).Value = 1


                If Trim(DGV1.Rows(R).Cells(7).Value) = "" Then DGV1.Rows(R).Cells(7).Value = 0

                'TO CHECK FOR WHEN DATA ENTRY WITHOUT STOCK MODE CREDIT          

                If Trim(DGV1.Rows(R).Cells(8).Value) = "" Then DGV1.Rows(R).Cells(8).Value = 0
                If Trim(DGV1.Rows(R).Cells(29).Value) = "" Then DGV1.Rows(R).Cells(29).Value = 0
                If Trim(DGV1.Rows(R).Cells(30).Value) = "" Then DGV1.Rows(R).Cells(30).Value = 0
                If Trim(DGV1.Rows(R).Cells(32).Value) = "" Then DGV1.Rows(R).Cells(32).Value = 0
                If Trim(DGV1.Rows(R).Cells(33).Value) = "" Then DGV1.Rows(R).Cells(33).Value = 0

                ''AmntBDisc
                TOT = TOT + DGV1.Rows(R).Cells(9).Value
                ''InvCost
                TOT33 = TOT33 + (DGV1.Rows(R).Cells(38).Value * DGV1.Rows(R).Cells(6).Value * DGV1.Rows(R).Cells(26).Value)
                ''AmntWithoutDisc
                TOT3 = TOT3 + DGV1.Rows(R).Cells(29).Value
                ''DiscAmnt
                TOT3333VAT1 = TOT3333VAT1 + DGV1.Rows(R).Cells(30).Value
                ' Quantity is added only for rows whose column 1 holds a value, so rows with
                ' nothing in that column add nothing to TxtItmQnt.
                If Not DGV1.Rows(R).Cells(1).Value Is Nothing AndAlso Not DGV1.Rows(R).Cells(1).Value Is DBNull.Value AndAlso
            Not String.IsNullOrEmpty(DGV1.Rows(R).Cells(1).Value.ToString) Then

                    TOT3333 = TOT3333 + DGV1.Rows(R).Cells(6).Value

                End If
                TOT333 = TOT333 + DGV1.Rows(R).Cells(16).Value
                TOT3333VAT = TOT3333VAT + DGV1.Rows(R).Cells(17).Value
                TOT3333VAT2 = TOT3333VAT2 + DGV1.Rows(R).Cells(18).Value
                ''VatAmnt
                TOT33VAT = TOT33VAT + DGV1.Rows(R).Cells(32).Value
                ''TotAmntAfVat
                TOT33EXVAT = TOT33EXVAT + DGV1.Rows(R).Cells(33).Value
            Next

            LblAmWithoutDisc.Text = TOT3


            LblAmontBDisc.Text = FormatNumber(TOT, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(TOT33, DECIMAL_NO)

            ' The header discount box is set to 0 if blank, because Double.Parse below and the
            ' later subtractions need a number.
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            TxtItmTotDisc.Text = FormatNumber(TOT3333VAT1, DECIMAL_NO)
            ' Total discount is the header discount plus the summed item discounts, e.g. 5 + 12 =
            ' 17.
            TxtDiscTot.Text = FormatNumber(Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text), DECIMAL_NO)


            ' The net amount subtracts only the header discount from the before-discount total.
            TxtAmntTot.Text = FormatNumber(LblAmontBDisc.Text - TxtDiscNet.Text, DECIMAL_NO)


            LblVatAmnt.Text = TOT33VAT
            ' The header discount also comes off the after-VAT total, and cash and balance are
            ' worked out from this figure.
            LblTotAmntAfVat.Text = FormatNumber(TOT33EXVAT - TxtDiscNet.Text, DECIMAL_NO)

            'TxtCash**********************
            TxtCashPay.Text = FormatNumber(FormatNumber(LblTotAmntAfVat.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False) - AddPayWay(), DECIMAL_NO, TriState.True, TriState.False, TriState.False)


            ' Cash never goes below zero; payment ways of 120 against 100 give -20 here, and that
            ' is reset to 0.
            If TxtCashPay.Text <= 0 Then
                TxtCashPay.Text = FormatNumber(0, DECIMAL_NO)
            ElseIf TxtCashPay.Text > 0 Then
                TxtCashPay.Text = FormatNumber(TxtCashPay.Text, DECIMAL_NO)
            End If

            ' The balance is total minus payment ways minus cash; it is 0 whenever cash absorbed
            ' the rest (100 - 30 - 70), and negative when payment ways exceed the total (100 - 120
            ' - 0 = -20).
            LblBaki.Text = FormatNumber(LblTotAmntAfVat.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False) - AddPayWay() - FormatNumber(TxtCashPay.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False)


            TxtItmTotDisc.Text = FormatNumber(TOT3333VAT1, DECIMAL_NO)

            TxtItmQnt.Text = TOT3333

            CalcDiscountAmount()

        Catch ex As Exception
            ' Passes the message, form title with method name, error number and the stack-trace
            ' text after its last "e" to ERROR_CODE.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the sum of column 15 over rows whose LANG column has a value; a blank amount there
    ''' is set to 0 and adds nothing.
    ''' </summary>
    Private Function AddPayWay() As Double
        AddPayWay = 0
        ' Raised before any cell write, because writing column 15 fires DGV801.CellValueChanged.
        PayWayUpdating = True
        Try
        For RRR As Integer = 0 To DGV801.RowCount - 1
            ' Rows with an empty LANG cell are neither counted nor rewritten.
            If DGV801.Rows(RRR).Cells(LANG).Value IsNot Nothing AndAlso DGV801.Rows(RRR).Cells(LANG).Value IsNot DBNull.Value AndAlso
       Not String.IsNullOrEmpty(DGV801.Rows(RRR).Cells(LANG).Value.ToString) Then
                If DGV801.Rows(RRR).Cells(15).Value Is Nothing OrElse DGV801.Rows(RRR).Cells(15).Value Is DBNull.Value OrElse
    String.IsNullOrEmpty(DGV801.Rows(RRR).Cells(15).Value.ToString) Then
                    DGV801.Rows(RRR).Cells(15).Value = 0
                Else
                    ' The cell is stored with digit grouping for display, then reformatted without
                    ' grouping before it is added.
                    DGV801.Rows(RRR).Cells(15).Value = FormatNumber(DGV801.Rows(RRR).Cells(15).Value, DECIMAL_NO, TriState.True, TriState.False, TriState.True)
                    AddPayWay = AddPayWay + FormatNumber(DGV801.Rows(RRR).Cells(15).Value, DECIMAL_NO, TriState.True, TriState.False, TriState.False)
                End If
            End If
        Next
        Finally
            ' Finally lowers the flag even if the loop throws; with no Catch, the exception
            ' reaches the caller.
            PayWayUpdating = False
        End Try
    End Function
    ''' <summary>
    ''' Edits to any payment cell recompute cash and balance from the current LblTotAmntAfVat,
    ''' without summing the item grid again.
    ''' </summary>
    Private Sub DGV801_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV801.CellValueChanged
        If PayWayUpdating Then Exit Sub
        ' This first call normalises the amount cells; its result is not used, and the two calls
        ' below sum again.
        AddPayWay()
        'TxtCash**********************
        TxtCashPay.Text = FormatNumber(FormatNumber(LblTotAmntAfVat.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False) - AddPayWay(), DECIMAL_NO, TriState.True, TriState.False, TriState.False)


        If TxtCashPay.Text <= 0 Then
            TxtCashPay.Text = FormatNumber(0, DECIMAL_NO)
        ElseIf TxtCashPay.Text > 0 Then
            TxtCashPay.Text = FormatNumber(TxtCashPay.Text, DECIMAL_NO)
        End If

        LblBaki.Text = FormatNumber(LblTotAmntAfVat.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False) - AddPayWay() - FormatNumber(TxtCashPay.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False)


    End Sub
    ''' <summary>
    ''' Returns the column Index of the column displayed just after the given display position, or 0
    ''' when no column has that position (for example, at the last displayed column).
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, TCurrRow As Integer)
        Dim NextColIndex As Integer
        Try
            For i As Integer = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns.Item(i).DisplayIndex = CurColDisplayIndex + 1 Then
                    NextColIndex = DGV1.Columns(i).Index
                    Exit For
                End If
            Next
            selectnextcol = NextColIndex
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Hands the account number to FillDgvWithItemNo to fill DGV1, with C1 and the two fixed codes;
    ''' no value is ever assigned to the return.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        Try
            'CALLING****************************************
            FillDgvWithItemNo(accno, DGV1, C1, "6001", "003")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New System.Diagnostics.StackTrace(ex, True).ToString()) - New System.Diagnostics.StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
