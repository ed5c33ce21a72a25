' Recalculates the charge cells of one DGV1 row and writes the results back into that row.
' CurrCharge first fills blank input cells with neutral defaults. It then multiplies the factor
' cells into a gross amount, subtracts a percentage of it, adds a percentage on the remainder and
' divides the net by another cell. Any exception is passed to ERROR_CODE rather than rethrown.
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps must run in this order because later cells read earlier results: the net in cell 9
    ''' feeds cells 32, 33 and 13.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            ' Rows with a blank cell 1 are skipped entirely, so no defaults or totals are written
            ' to them.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
            ' Blank multiplier cells (6, 16, 17, 18 and 12) default to 1 so they leave products
            ' unchanged, while the other blank cells default to 0.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(16).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(17).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(18).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(18).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(31).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(29).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(32).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(33).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, DECIMAL_NO)


            ' Gross amount is the product of cells 6, 16, 17, 18, 26 and 7; for example
            ' 2×1×1×1×1×50 gives 100.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)

            ' A blank or zero cell 8 means nothing is deducted, so the net equals the gross and
            ' cell 30 is reset to 0.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                ' Cell 30 is cell 8 percent of the same product, recomputed rather than read from
                ' cell 29 and stored unformatted; with gross 100 and cell 8 at 10 it is 10,
                ' leaving a net of 90.
                DGV1.Rows(CurrRowNo).Cells(30).Value = DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value / 100 * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If

            ' Cell 32 is cell 31 percent of the net: 5 percent of 90 gives 4.5, so cell 33 becomes
            ' 94.5.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber((DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value) / 100, DECIMAL_NO)
            ' Both cells are parsed to Double so that + adds numbers instead of joining the
            ' formatted strings.
            DGV1.Rows(CurrRowNo).Cells(33).Value = Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value)

            ' Net per cell 12; a net of 90 with cell 12 at 1 gives 90.
            DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)


        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' Logs the message, the form title and method name as location, the error number, and
            ' the stack trace text after its last letter "e".
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
