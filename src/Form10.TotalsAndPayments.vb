' Computes the invoice totals shown on the form from the item grid DGV1 and the payment grid
' DGV801. It also provides two grid helpers. TOT_DBCR walks DGV1, fills blank cells with defaults,
' and sums the amount, cost, discount, quantity and VAT columns into labels and text boxes. It
' then asks AddPayWay for the DGV801 payment total, derives the cash still due and the remaining
' balance, and finishes by calling CalcDiscountAmount. PrepEmptyRpw resets one item row to the
' defaults the totals loop expects, and selectnextcol finds the column shown after a given display
' position.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes every total from zero on each call, so it can run after any grid or discount
    ''' change without carrying anything over from a previous run.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""

            Dim TotAmntBDisc As Double = 0
            Dim TotAmntWithoutDisc As Double = 0
            Dim TotInvCost As Double = 0

            Dim TotItmTotDisc As Double = 0
            Dim TotItmQnt As Double = 0

            Dim Tnovat As Double = 0
            Dim TTotVatVlue As Double = 0
            Dim TTotVatAmnt As Double = 0
            Dim TTotAmntWithoutVat As Double = 0
            Dim TTotAmntWithVat As Double = 0

            For I As Integer = 0 To DGV1.RowCount - 1
                ' The grid's empty new row is left alone: on Mono a value written into it adds
                ' another row, and its CellValueChanged brings this back for that row without end.
                If DGV1.Rows(I).IsNewRow Then Continue For
                ' Trim of an empty or Nothing cell gives an empty string, so blank amount and cost
                ' cells become 0 here and the multiplier cells below become 1, keeping the sums
                ' from failing on an empty conversion.
                If Trim(DGV1.Rows(I).Cells(9).Value) = "" Then DGV1.Rows(I).Cells(9).Value = 0
                If Trim(DGV1.Rows(I).Cells(38).Value) = "" Then DGV1.Rows(I).Cells(38).Value = 0
                ' Quantity (6) and the factor in 26 default to 1 rather than 0, so a row with cost
                ' 5 and both cells blank still adds 5 × 1 × 1 = 5 to the invoice cost.
                If Trim(DGV1.Rows(I).Cells(6).Value) = "" Then DGV1.Rows(I).Cells(6).Value = 1
                If Trim(DGV1.Rows(I).Cells(26).Value) = "" Then DGV1.Rows(I).Cells(26).Value = 1
                If Trim(DGV1.Rows(I).Cells(16).Value) = "" Then DGV1.Rows(I).Cells(16).Value = 1
                If Trim(DGV1.Rows(I).Cells(17).Value) = "" Then DGV1.Rows(I).Cells(17).Value = 1
                If Trim(DGV1.Rows(I).Cells(18).Value) = "" Then DGV1.Rows(I).Cells(18).Value = 1

                If Trim(DGV1.Rows(I).Cells(7).Value) = "" Then DGV1.Rows(I).Cells(7).Value = 0
                If Trim(DGV1.Rows(I).Cells(8).Value) = "" Then DGV1.Rows(I).Cells(8).Value = 0
                If Trim(DGV1.Rows(I).Cells(29).Value) = "" Then DGV1.Rows(I).Cells(29).Value = 0
                If Trim(DGV1.Rows(I).Cells(30).Value) = "" Then DGV1.Rows(I).Cells(30).Value = 0

                If Trim(DGV1.Rows(I).Cells(32).Value) = "" Then DGV1.Rows(I).Cells(32).Value = 0
                If Trim(DGV1.Rows(I).Cells(33).Value) = "" Then DGV1.Rows(I).Cells(33).Value = 0


                '----------------TOT AMNT AFTER ITEM DISCOUNT--------------
                TotAmntBDisc += DGV1.Rows(I).Cells(9).Value
                '-----------------TOT AMNT WITHOUT ITEM DISCOUNT--------------------
                TotInvCost += DGV1.Rows(I).Cells(38).Value * DGV1.Rows(I).Cells(6).Value * DGV1.Rows(I).Cells(26).Value  'COST
                TotAmntWithoutDisc += DGV1.Rows(I).Cells(29).Value                   'ITM AMOUNT|BEFORE TAX & DISCOUNT
                TotItmTotDisc += DGV1.Rows(I).Cells(30).Value 'ITM DISCOUNT
                ' Only rows with something in cell 1 add to the quantity total, while their
                ' amount, discount and VAT cells are summed whether cell 1 is filled or not.
                If (Not DGV1.Rows(I).Cells(1).Value Is Nothing AndAlso DGV1.Rows(I).Cells(1).Value IsNot DBNull.Value AndAlso Not [String].IsNullOrEmpty(DGV1.Rows(I).Cells(1).Value.ToString())) Then


                    TotItmQnt += DGV1.Rows(I).Cells(6).Value
                End If

                TTotVatVlue += DGV1.Rows(I).Cells(16).Value  'VAT AMOUNT  
                TTotVatAmnt += DGV1.Rows(I).Cells(17).Value   'AMOUNT (BASE + VAT) 
                TTotAmntWithoutVat += DGV1.Rows(I).Cells(18).Value   'AMOUNT  WITHOUT VAT'
                Tnovat += DGV1.Rows(I).Cells(32).Value   'NO VAT AMOUNT (NOT TAX) '
                TTotAmntWithVat += DGV1.Rows(I).Cells(33).Value   'NO VAT AMOUNT + BASE  '
            Next

            ' LblAmWithoutDisc gets the raw Double text, while the other totals go through
            ' FormatNumber with DECIMAL_NO decimal places.
            LblAmWithoutDisc.Text = TotAmntWithoutDisc
            LblAmontBDisc.Text = FormatNumber(TotAmntBDisc, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(TotInvCost, DECIMAL_NO)

            ' Blank discount boxes are set to 0 first because Double.Parse and the subtractions
            ' below would throw on an empty string and end in the Catch.
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0

            TxtItmTotDisc.Text = FormatNumber(TotItmTotDisc, DECIMAL_NO)
            ' The overall discount is the invoice-level discount in TxtDiscNet plus the item
            ' discounts just written, e.g. 10 + 4.5 gives 14.5.
            TxtDiscTot.Text = FormatNumber((Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text)), DECIMAL_NO)  'DISCOUNT SPECIAL + DISCOUNT ITEMS
            ' The text values are converted implicitly for the subtraction, and only TxtDiscNet is
            ' taken off because cell 9 already holds amounts after item discount.
            TxtAmntTot.Text = FormatNumber(LblAmontBDisc.Text - TxtDiscNet.Text, DECIMAL_NO)


            LblVatAmnt.Text = Tnovat   'ONLY VAT  '
            ' The grand total is the column 33 sum less the invoice-level discount; LblVatAmnt
            ' above shows the column 32 sum.
            LblTotAmntAfVat.Text = FormatNumber(TTotAmntWithVat - TxtDiscNet.Text, DECIMAL_NO)  'VAT + BASE
            ' Digit grouping is turned off so the text converts back to a number; cash due is the
            ' grand total less the payments AddPayWay sums from DGV801.
            TxtCashPay.Text = FormatNumber(FormatNumber(LblTotAmntAfVat.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False) - AddPayWay(), DECIMAL_NO, TriState.True, TriState.False, TriState.False)
            ' Cash due never goes below zero: when other payments meet or exceed the grand total
            ' it is shown as 0.
            If CDbl(TxtCashPay.Text) <= 0 Then
                TxtCashPay.Text = FormatNumber(0, DECIMAL_NO)
            ElseIf CDbl(TxtCashPay.Text) > 0 Then
                TxtCashPay.Text = FormatNumber(TxtCashPay.Text, DECIMAL_NO)
            End If

            ' Example: total 100 with payments 30 gives cash 70 and balance 0; total 100 with
            ' payments 120 gives cash 0 and balance -20, so a negative balance means payments
            ' exceed the total.
            LblBaki.Text = FormatNumber(LblTotAmntAfVat.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False) - AddPayWay() - FormatNumber(TxtCashPay.Text, DECIMAL_NO, TriState.True, TriState.False, TriState.False)

            TxtItmTotDisc.Text = FormatNumber(TotItmTotDisc, DECIMAL_NO)
            TxtItmQnt.Text = TotItmQnt
            ' CalcDiscountAmount runs only after every total box above has been refreshed.
            CalcDiscountAmount()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ' Err is filled from the caught exception, so its description and number go to
            ' ERROR_CODE together with the form caption, the method name and the stack trace text
            ' after its last letter e.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites each counted amount cell as it sums, so a call also reformats the payment grid;
    ''' TOT_DBCR calls it twice, and the second pass finds the cells already formatted.
    ''' </summary>
    Private Function AddPayWay() As Double
        Dim TotAmount As Double = 0
        For I As Integer = 0 To DGV801.RowCount - 1
            ' Rows whose LANG column is empty are skipped entirely, amount included.
            If (Not DGV801.Rows(I).Cells(LANG).Value Is Nothing AndAlso DGV801.Rows(I).Cells(LANG).Value IsNot DBNull.Value AndAlso Not [String].IsNullOrEmpty(DGV801.Rows(I).Cells(LANG).Value.ToString())) Then
                ' The Boolean filled-check is compared with 0, which holds when it is False, so an
                ' empty amount in a filled row is set to 0 and adds nothing.
                If (Not DGV801.Rows(I).Cells(15).Value Is Nothing AndAlso DGV801.Rows(I).Cells(15).Value IsNot DBNull.Value AndAlso Not [String].IsNullOrEmpty(DGV801.Rows(I).Cells(15).Value.ToString())) = 0 Then
                    DGV801.Rows(I).Cells(15).Value = 0
                Else
                    ' The cell is stored with digit grouping on for display, then re-read with
                    ' grouping off before adding, e.g. 1234.5 shows as 1,234.50 with DECIMAL_NO 2
                    ' under comma grouping while the sum gets 1234.5.
                    DGV801.Rows(I).Cells(15).Value = FormatNumber(DGV801.Rows(I).Cells(15).Value, DECIMAL_NO, TriState.True, TriState.False, TriState.True)
                    TotAmount += FormatNumber(DGV801.Rows(I).Cells(15).Value, DECIMAL_NO, TriState.True, TriState.False, TriState.False)
                End If
            End If
        Next
        Return TotAmount
    End Function

    ''' <summary>
    ''' Returns the grid index of the column whose display position follows the given one, so the
    ''' move follows on-screen order even when columns are reordered.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Try
            Dim i, j As Integer
            For j = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns(j).DisplayIndex = CurColDisplayIndex + 1 Then 'skip columns which are invisible default ... ignore those columns which are not displayed
                    i = DGV1.Columns(j).Index
                    Exit For
                End If
            Next
            ' When no column has the next display position, as for the last one shown, i keeps its
            ' initial 0 and the first column's index is returned.
            selectnextcol = i
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function


    ''' <summary>
    ''' Blanks the text cells and puts back the defaults TOT_DBCR uses, so a reset row adds 0 to the
    ''' amount and cost totals and nothing to quantity, since cell 1 becomes empty.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            DGV1.Rows(TRowNo).Cells(0).Value = ""
            DGV1.Rows(TRowNo).Cells(1).Value = ""
            DGV1.Rows(TRowNo).Cells(2).Value = ""
            DGV1.Rows(TRowNo).Cells(3).Value = ""
            DGV1.Rows(TRowNo).Cells(4).Value = ""
            DGV1.Rows(TRowNo).Cells(5).Value = ""
            DGV1.Rows(TRowNo).Cells(6).Value = 1
            DGV1.Rows(TRowNo).Cells(16).Value = 1
            DGV1.Rows(TRowNo).Cells(17).Value = 1
            DGV1.Rows(TRowNo).Cells(18).Value = 1
            DGV1.Rows(TRowNo).Cells(7).Value = 0
            DGV1.Rows(TRowNo).Cells(8).Value = 0
            DGV1.Rows(TRowNo).Cells(9).Value = 0
            DGV1.Rows(TRowNo).Cells(10).Value = ""
            DGV1.Rows(TRowNo).Cells(11).Value = ""
            DGV1.Rows(TRowNo).Cells(12).Value = 0
            DGV1.Rows(TRowNo).Cells(13).Value = 0
            DGV1.Rows(TRowNo).Cells(14).Value = ""
            DGV1.Rows(TRowNo).Cells(15).Value = ""
            DGV1.Rows(TRowNo).Cells(19).Value = ""
            DGV1.Rows(TRowNo).Cells(20).Value = ""
            DGV1.Rows(TRowNo).Cells(21).Value = ""
            DGV1.Rows(TRowNo).Cells(22).Value = ""
            DGV1.Rows(TRowNo).Cells(23).Value = ""
            DGV1.Rows(TRowNo).Cells(24).Value = ""
            DGV1.Rows(TRowNo).Cells(25).Value = ""
            ' Cell 26 is blanked rather than set to 1; TOT_DBCR turns the blank into 1 before
            ' using it as a cost multiplier.
            DGV1.Rows(TRowNo).Cells(26).Value = ""
            ' Cells 27 to 37 keep whatever they held before the reset.
            DGV1.Rows(TRowNo).Cells(38).Value = 0 'It stores purchase price (for calculate)  

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
