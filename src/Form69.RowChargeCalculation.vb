' Recomputes the amount cells of one DGV1 row from the factor and percent cells in that same row.
' Blank inputs are first given defaults so the arithmetic meets numbers. Then a gross amount, a
' discount, a net amount, an add-on, a total and a per-unit price are written back in that order,
' with each step reading cells an earlier step wrote. Exceptions are logged through ERROR_CODE
' instead of being raised.
Imports System.ComponentModel
Imports BL

Partial Public Class Form69
    Inherits System.Windows.Forms.Form

#Region "CALCULATION"

    ''' <summary>
    ''' The result is never assigned, so callers get Nothing, and the work shows only as changes to
    ''' the row's cells.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer) As Object
        Try
            ' A row whose cell 1 is blank is left untouched.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then GoTo EventExitSub
            ' Cells 6, 16, 17, 18 and 12 default to 1 so they act as neutral multipliers or
            ' divisor, while the cells below default to 0.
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

            ' Gross amount is the product of the factor cells, e.g. 2 × 1 × 1 × 1 × 1 × 100 = 200.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)

            ' A zero or blank cell 8 means no discount, so net equals gross.
            If (Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0) Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                ' Cell 8 is a percent of the gross, e.g. 200 / 100 × 10 = 20, leaving a net of
                ' 180.
                DGV1.Rows(CurrRowNo).Cells(30).Value = (DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100 * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If

            ' Cell 31 is a percent of the net, e.g. 5% of 180 gives 9.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber((DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value) / 100, DECIMAL_NO)
            ' The total adds net and add-on, e.g. 180 + 9 = 189.
            DGV1.Rows(CurrRowNo).Cells(33).Value = Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value)
            ' Price per unit is net divided by cell 12, e.g. 180
            ' / 4 = 45.
            DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)
EventExitSub:
            Exit Function
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The error is logged with the form caption, the method name and the tail of the stack
            ' trace after its last "e", and the function then returns Nothing.
            ERROR_CODE("'" + Err.Description + "'", Trim(Text) + ":" + Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

#End Region

End Class
