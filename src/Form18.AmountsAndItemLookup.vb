' Keeps the numeric cells of grid DGV1 filled and formatted, works out each row's amounts and
' totals, and passes item lookups on to shared fill routines. Blank numeric cells get defaults (1
' for columns 6 and 12, 0 for 7, 8, 9 and 13), either when a row is reset or when one of them is
' edited. The line total in column 9 is the quantity in column 6 times the price in column 7, less
' a percentage taken from column 8. Column 13 is then column 9 divided by column 12. TOT_DBCR sums
' every row into the total text boxes. Each routine catches its own exceptions and reports them
' through ERROR_CODE, so a failing cell stops only the rest of that routine.
Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when the grid's current cell is in column 6, 7, 8, 9, 12 or 13, but it then
    ''' normalises cells of row TRowno, which may be a different row. A blank or Nothing cell gets
    ''' its default, and any other value is re-rendered by FormatNumber to DECIMAL_NO places; with
    ''' DECIMAL_NO of 2, "3" becomes "3.00". Non-numeric text makes FormatNumber throw, which skips
    ''' the cells after it.
    ''' </summary>
    Private Sub CalAmount(ByVal TRowno As Integer)
        Try

            REM if number has no value then use the default
            If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 Or DGV1.CurrentCell.ColumnIndex = 13 Then

                If Not Trim(DGV1.Rows(TRowno).Cells(6).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(6).Value = 1
                End If
                ' Columns 16 to 18 are normalised here with a default of 1, although editing them
                ' does not trigger this block and PrepEmptyRpw sets them to "".
                If Not Trim(DGV1.Rows(TRowno).Cells(16).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(16).Value = FormatNumber(DGV1.Rows(TRowno).Cells(16).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(16).Value = 1
                End If
                If Not Trim(DGV1.Rows(TRowno).Cells(17).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(17).Value = FormatNumber(DGV1.Rows(TRowno).Cells(17).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(17).Value = 1
                End If
                If Not Trim(DGV1.Rows(TRowno).Cells(18).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(18).Value = FormatNumber(DGV1.Rows(TRowno).Cells(18).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(18).Value = 1
                End If
                If Not Trim(DGV1.Rows(TRowno).Cells(7).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(7).Value = FormatNumber(DGV1.Rows(TRowno).Cells(7).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(7).Value = 0
                End If
                If Not Trim(DGV1.Rows(TRowno).Cells(8).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(8).Value = FormatNumber(DGV1.Rows(TRowno).Cells(8).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(8).Value = 0
                End If
                If Not Trim(DGV1.Rows(TRowno).Cells(9).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(9).Value = FormatNumber(DGV1.Rows(TRowno).Cells(9).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(9).Value = 0
                End If
                If Not Trim(DGV1.Rows(TRowno).Cells(12).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(12).Value = FormatNumber(DGV1.Rows(TRowno).Cells(12).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(12).Value = 1
                End If
                If Not Trim(DGV1.Rows(TRowno).Cells(13).Value) = "" Then
                    DGV1.Rows(TRowno).Cells(13).Value = FormatNumber(DGV1.Rows(TRowno).Cells(13).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(13).Value = 0
                End If

            End If
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub

    Private Sub C1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus

    End Sub
    ''' <summary>
    ''' Totals the whole grid. Blank cells in columns 9, 38, 6, 7 and 8 are first written back as 0
    ''' so the late-bound arithmetic below sees numbers. Those writes change cell values, which is
    ''' why the placeholder row must be skipped.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            Dim TOT_VAL As Double = 0
            Dim TOT_COST As Double = 0
            Dim TTCost As Double = 0
            Dim TTQ As Double = 0
            For X As Integer = 0 To DGV1.RowCount - 1
                ' The grid's new-row placeholder is skipped: under Mono a value set on it is not kept
                ' while CellValueChanged still fires, which would call this again without end.
                If DGV1.Rows(X).IsNewRow Then Continue For
                REM BLANK VALUES
                If Trim(DGV1.Rows(X).Cells(9).Value) = "" Then
                    DGV1.Rows(X).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(X).Cells(38).Value) = "" Then
                    DGV1.Rows(X).Cells(38).Value = 0
                End If
                If Trim(DGV1.Rows(X).Cells(6).Value) = "" Then
                    DGV1.Rows(X).Cells(6).Value = 0
                End If
                If Trim(DGV1.Rows(X).Cells(7).Value) = "" Then
                    DGV1.Rows(X).Cells(7).Value = 0
                End If
                If Trim(DGV1.Rows(X).Cells(8).Value) = "" Then
                    DGV1.Rows(X).Cells(8).Value = 0
                End If

                ' Late-bound Object arithmetic turns cell text into Double using the current
                ' culture. Text such as "abc" throws and leaves the text boxes unchanged.
                TOT_VAL += DGV1.Rows(X).Cells(9).Value
                ' Example with two rows. The first has column 38 = 5, column 6 = 2 and column 9 =
                ' 10. The second has column 38 = 4, column 6 = 3 and column 9 = 6. That gives
                ' TTCost = 2*5 + 3*4 = 22 and TOT_VAL = 16.
                TTCost += DGV1.Rows(X).Cells(38).Value * DGV1.Rows(X).Cells(6).Value
                TOT_COST += DGV1.Rows(X).Cells(6).Value * (DGV1.Rows(X).Cells(7).Value)
                ' Only rows whose column 1 holds non-empty text add to the item quantity, while
                ' every row still adds to the value and cost sums. In the example above, if only
                ' the first row has column 1 text, TTQ is 2.
                If DGV1.Rows(X).Cells(1).Value IsNot Nothing AndAlso Not DGV1.Rows(X).Cells(1).Value Is DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV1.Rows(X).Cells(1).Value.ToString) Then
                    TTQ += DGV1.Rows(X).Cells(6).Value
                End If
            Next
            TxtItmQnt.Text = CStr(TTQ)
            ' Cost and amount totals are shown to DECIMAL_NO places, while the quantity is shown
            ' with CStr and no fixed format.
            TxtInvCost.Text = FormatNumber(TTCost, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            TxtAmntTot.Text = FormatNumber(TOT_VAL, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            TxtItmQnt.Text = CStr(TTQ)

        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Finds the column shown immediately to the right of the one at display index
    ''' CurColDisplayIndex by searching for DisplayIndex + 1, and returns that column's Index, which
    ''' can differ from its display position. If the given column is the last one shown, no match is
    ''' found and CCINDEX stays 0. If an exception is caught, the function returns Nothing.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Dim CCINDEX As Integer
        Try
            For X As Integer = 0 To DGV1.ColumnCount - 1
                ' Example: columns A (Index 0, shown at 1) and B (Index 1, shown at 0). Calling
                ' with 0 finds DisplayIndex 1 and returns 0, which is column A.
                If DGV1.Columns(X).DisplayIndex = CurColDisplayIndex + 1 Then
                    CCINDEX = DGV1.Columns(X).Index
                    Exit For
                End If
            Next
            Return CCINDEX
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Hands the item number, the grid and combo C1 to FillDgvWithItemNo with the fixed codes
    ''' "1801" and "033". No value is returned.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "1801", "033")
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Same as Itm_No, but looks up by item name through FillDgvWithItemName with codes "1804" and
    ''' "033".
    ''' </summary>
    Public Function ItmName_info(ByVal ItmName As String)
        Try
            FillDgvWithItemName(ItmName, DGV1, C1, "1804", "033")
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Resets cells 0 to 26 of a row. Numeric columns get the same defaults CalAmount applies to
    ''' blanks (6 and 12 become 1; 7, 8, 9 and 13 become 0), and all others become "". The row must
    ''' have at least 27 cells, otherwise the exception stops the reset part way through.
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
            DGV1.Rows(TRowNo).Cells(7).Value = 0
            DGV1.Rows(TRowNo).Cells(8).Value = 0
            DGV1.Rows(TRowNo).Cells(9).Value = 0
            DGV1.Rows(TRowNo).Cells(10).Value = ""
            DGV1.Rows(TRowNo).Cells(11).Value = ""
            DGV1.Rows(TRowNo).Cells(12).Value = 1
            DGV1.Rows(TRowNo).Cells(13).Value = 0
            DGV1.Rows(TRowNo).Cells(14).Value = ""
            DGV1.Rows(TRowNo).Cells(15).Value = ""
            DGV1.Rows(TRowNo).Cells(16).Value = ""
            DGV1.Rows(TRowNo).Cells(17).Value = ""
            DGV1.Rows(TRowNo).Cells(18).Value = ""
            DGV1.Rows(TRowNo).Cells(19).Value = ""
            DGV1.Rows(TRowNo).Cells(20).Value = ""
            DGV1.Rows(TRowNo).Cells(21).Value = ""
            DGV1.Rows(TRowNo).Cells(22).Value = ""
            DGV1.Rows(TRowNo).Cells(23).Value = ""
            DGV1.Rows(TRowNo).Cells(24).Value = ""
            DGV1.Rows(TRowNo).Cells(25).Value = ""
            DGV1.Rows(TRowNo).Cells(26).Value = ""
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes one row's line total and unit figure. Blank inputs first get the formatted
    ''' defaults used elsewhere (quantity 1, price 0, column 8 is 0, total 0, SQTY 1, SPRICE 0), so
    ''' the products below never work on empty text.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try

            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then 'REM QTY
                DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then 'REM PRICE
                DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then   'REM TOTAL
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then 'REM SQTY
                DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then         'REM SPRICE
                DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            ' Gross line total is quantity times price, formatted to DECIMAL_NO places.
            DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)

            ' A non-zero column 8 is treated as a percentage off the gross. With quantity 2, price
            ' 50 and column 8 of 10, the result is 100 - (100/100)*10 = 90. Text that is not
            ' numeric fails the comparison with 0 and goes to the error handler.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
            Else
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value - (DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            End If
            ' When column 8 holds text that Val reads as 0 (for example "0.00"), column 9 is set
            ' back to the plain gross. Val stops at the first character it cannot parse, so
            ' "1,000.00" reads as 1 and does not match.
            If Not Trim(DGV1.Rows(CurrRowNo).Cells(8).Value.ToString) = "" And Val(DGV1.Rows(CurrRowNo).Cells(8).Value) = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            Else

            End If

            ' Divides column 9 by column 12 on the grid's current row, not on CurrRowNo. With a
            ' total of 90 and SQTY of 3, column 13 becomes 30.00 when DECIMAL_NO is 2.
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch ex As Exception
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - (New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Function

End Class
