' Handles one row of the DGV1 grid by fixed column index: it resets a row to blank defaults, and
' it computes a row's amounts from multiplier cells and two percentages. PrepEmptyRpw writes
' starting values into a row. CurrCharge_Old first fills any blank numeric cell with a default and
' then rebuilds the derived cells in a fixed order, each step reading the cell written before it.
' Both methods catch every exception and pass it to ERROR_CODE with the form title, the method
' name and text cut from the stack trace.
Imports System.Data.SqlClient
Imports ADODB
Partial Public Class Form69
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TRowNo must be an existing row index. An index out of range raises an exception, which the
    ''' Catch block reports, and the method then returns without rethrowing.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            DGV1.Rows(TRowNo).Cells(0).Value = ""
            DGV1.Rows(TRowNo).Cells(1).Value = ""
            DGV1.Rows(TRowNo).Cells(2).Value = ""
            DGV1.Rows(TRowNo).Cells(3).Value = ""
            DGV1.Rows(TRowNo).Cells(4).Value = ""
            DGV1.Rows(TRowNo).Cells(5).Value = ""
            ' Numeric columns get 0 or 1 and text columns get an empty string, so that code
            ' reading the row later finds a value instead of Nothing.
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
            DGV1.Rows(TRowNo).Cells(16).Value = ""
            DGV1.Rows(TRowNo).Cells(17).Value = ""
            DGV1.Rows(TRowNo).Cells(18).Value = ""
            DGV1.Rows(TRowNo).Cells(19).Value = 0
            DGV1.Rows(TRowNo).Cells(20).Value = 0
            DGV1.Rows(TRowNo).Cells(21).Value = ""
            DGV1.Rows(TRowNo).Cells(22).Value = ""
            DGV1.Rows(TRowNo).Cells(23).Value = ""
            DGV1.Rows(TRowNo).Cells(24).Value = ""
            DGV1.Rows(TRowNo).Cells(25).Value = ""
            DGV1.Rows(TRowNo).Cells(26).Value = ""
        Catch ex As Exception
            Dim trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ' Passes the error text in quotes, "FormTitle:MethodName", the error number, and the
            ' trimmed trace text that follows the last "e" in the stack trace string.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(trace.ToString, Len(trace.ToString) - trace.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    ''' <summary>
    ''' No value is assigned to the function name, so callers rely only on the cells it updates in
    ''' the row.
    ''' </summary>
    Private Function CurrCharge_Old(ByVal CurrRowNo As Integer)
        Try
            ' A row with a blank cell 1 is left untouched, and no amounts are computed for it.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
            ' Blank cells are filled before any arithmetic. Multiplier cells get 1 so they do not
            ' zero out the product, and the amount cells get 0.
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
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, DECIMAL_NO)
            ' Cell 29 is the gross value. For example, with cells 6, 16, 17 and 18 set to 1, cell
            ' 26 set to 5 and cell 7 set to 20, the result is 100.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' VB's Or evaluates both sides. A zero or blank cell 8 means no percentage applies, so
            ' the net amount equals the gross amount.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                ' Cell 8 is applied as a percentage of the gross. Continuing the example, a cell 8
                ' value of 10 gives 100/100*10 = 10 in cell 30 and 90 in cell 9.
                DGV1.Rows(CurrRowNo).Cells(30).Value = (DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If

            ' Cell 31 is a second percentage, taken from the net amount. A value of 5 gives 4.5 in
            ' cell 32 and leaves 85.5 in cell 33.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value / 100, DECIMAL_NO)
            DGV1.Rows(CurrRowNo).Cells(33).Value = DGV1.Rows(CurrRowNo).Cells(9).Value - DGV1.Rows(CurrRowNo).Cells(32).Value
            ' Cell 13 is cell 9 divided by cell 12, which defaults to 1 when blank. With cell 12
            ' set to 2, cell 13 becomes 45.
            DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)

        Catch ex As Exception
            Dim trace As Object = New System.Diagnostics.StackTrace(ex, True)
            ' Errors are reported the same way as in PrepEmptyRpw. The function then ends, and any
            ' cells already written stay as they are.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Strings.Right(trace.ToString, Len(trace.ToString) - trace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
