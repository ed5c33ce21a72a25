' Recalculates one DataGridView row's charge columns by filling blank inputs with defaults and
' then deriving the gross, discount, net, percentage add-on, grand total and per-unit value in
' order, since each later column reads the earlier ones. Any exception is caught and sent to
' ERROR_CODE rather than raised.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Drawing.Drawing2D

Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result is never assigned, so callers get Nothing; the work is done entirely by writing
    ''' into DGV1 cells of the given row.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer) As Object
        Try
            ' Rows whose cell 1 is blank are left untouched.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Try
            ' Multiplier cells default to 1 so an empty one does not zero the product, while
            ' amount and percentage cells below default to 0.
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

            ' Example: cells 6=2, 16=1, 17=1, 18=1, 26=1, 7=50 give cell 29 = 100. Cell 26 gets no
            ' default above.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' A zero or blank cell 8 means no discount, so net equals gross.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then

                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else

                ' Cell 8 acts as a percent of the same product: with gross 100 and cell 8 = 10
                ' this gives 10.
                DGV1.Rows(CurrRowNo).Cells(30).Value = DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value / 100 * DGV1.Rows(CurrRowNo).Cells(8).Value

                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If
            ' Cell 31 is a percent applied to the net, so a net of 90 with cell 31 = 5 gives 4.5.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber((DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value / 100), DECIMAL_NO)
            ' Adds the net and the add-on, for example 90 + 4.5 = 94.5.
            DGV1.Rows(CurrRowNo).Cells(33).Value = Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value)
            ' Divides the net by cell 12, which defaults to 1 when blank, so a net of 90 stays 90.
            DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)

        Catch ex As Exception
            Dim objtrace = New StackTrace(ex, True)
            ' Logs the form caption with the method name, the error number, and the stack trace
            ' text that follows its last "e" character.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", CStr(Err.Number), Trim(Strings.Right(objtrace.ToString, Len(objtrace.ToString) - objtrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
