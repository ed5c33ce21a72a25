' Resets and recalculates rows of the DGV1 grid, addressing cells only by column index.
' PrepEmptyRpw writes defaults into a row so it starts blank, with multiplier cells at 1 and
' amount cells at 0. CurrCharge then fills any still-blank numeric cells of a coded row and
' derives gross, discount, net, percentage add-on and divided amounts from them. Both work
' directly on the grid, which is their only shared state. Both hand any exception to ERROR_CODE
' instead of raising it.
Imports System.Data.SqlClient

Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cells 6 and 16 to 18 get 1 and the amount cells get 0, so a later CurrCharge multiplies them
    ''' cleanly. Cells 27 to 37 are left untouched. A row index outside the grid ends in the catch
    ''' block.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            DGV1.Rows(TRowNo).Cells(0).Value = "" 'T.noC(0)
            DGV1.Rows(TRowNo).Cells(1).Value = "" 'COde
            DGV1.Rows(TRowNo).Cells(2).Value = "" 'cat_des
            DGV1.Rows(TRowNo).Cells(3).Value = "" 'des
            DGV1.Rows(TRowNo).Cells(4).Value = "" 'uo
            DGV1.Rows(TRowNo).Cells(5).Value = "" 'cat
            DGV1.Rows(TRowNo).Cells(6).Value = 1 'qty    
            DGV1.Rows(TRowNo).Cells(7).Value = 0 'rate
            DGV1.Rows(TRowNo).Cells(8).Value = 0 'dis%
            DGV1.Rows(TRowNo).Cells(9).Value = 0 'dis
            DGV1.Rows(TRowNo).Cells(10).Value = "" 'vatcd
            DGV1.Rows(TRowNo).Cells(11).Value = "" 'vats
            DGV1.Rows(TRowNo).Cells(12).Value = 0 'vat%
            DGV1.Rows(TRowNo).Cells(13).Value = 0 'vat
            DGV1.Rows(TRowNo).Cells(14).Value = "" 'vatamt 
            DGV1.Rows(TRowNo).Cells(15).Value = "" 'vatacc 
            DGV1.Rows(TRowNo).Cells(16).Value = 1 'ctn
            DGV1.Rows(TRowNo).Cells(17).Value = 1 'cnt2
            DGV1.Rows(TRowNo).Cells(18).Value = 1 'cnt3
            DGV1.Rows(TRowNo).Cells(19).Value = 0 'tqty
            DGV1.Rows(TRowNo).Cells(20).Value = 0 'sam
            DGV1.Rows(TRowNo).Cells(21).Value = "" 'datum     
            DGV1.Rows(TRowNo).Cells(22).Value = "" 'PER
            DGV1.Rows(TRowNo).Cells(23).Value = "" 'BB
            DGV1.Rows(TRowNo).Cells(24).Value = "" 'BK
            DGV1.Rows(TRowNo).Cells(25).Value = "" 'cess
            DGV1.Rows(TRowNo).Cells(26).Value = "" 'cess%         
            DGV1.Rows(TRowNo).Cells(38).Value = 0
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' The location passed on is the trimmed text of the stack trace after its last letter
            ' "e", together with the form caption and the method name.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - (st.ToString.LastIndexOf("e") + 1))))
        End Try
    End Sub


    ''' <summary>
    ''' Does nothing for rows without a code in cell 1. Results are written back into the row, and
    ''' no meaningful value is returned.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
            ' Blank cells get defaults before any arithmetic, because multiplying an empty string
            ' raises a conversion error and would drop the whole calculation into the catch block.
            ' Multiplier cells default to 1 and amount cells to 0.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(16).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(17).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(18).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(18).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(26).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(26).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(31).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(29).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            ' Cell 12 is also reset when it is zero, because it is the divisor in the last step.
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" OrElse Val(DGV1.Rows(CurrRowNo).Cells(12).Value) = 0 Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(32).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(33).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, DECIMAL_NO)

            ' The gross amount is the product of cells 6, 16, 17, 18 and 26 and the rate in cell
            ' 7. For example, 2 x 1 x 1 x 1 x 1 x 50 = 100.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' With no percentage in cell 8, the net in cell 9 equals the gross and the discount in
            ' cell 30 is zero.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                ' The discount is the recomputed gross times cell 8 over 100. With a gross of 100
                ' and 10 in cell 8 this gives 10, so cell 9 becomes 90.
                DGV1.Rows(CurrRowNo).Cells(30).Value = (DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If
            ' Cell 32 is the cell 31 percentage of the net. For example, 5 on 90 gives 4.5.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber((DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value) / 100, DECIMAL_NO)
            ' Cell 33 adds that to the net, so 90 + 4.5 = 94.5, after parsing both cells as
            ' Double.
            DGV1.Rows(CurrRowNo).Cells(33).Value = (Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value))
            ' Cell 13 is the net divided by cell 12. With the default of 1 it equals the net, 90.
            DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' Reported the same way as in PrepEmptyRpw. Cells already written before the failure
            ' keep their new values.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - (st.ToString.LastIndexOf("e") + 1))))
        End Try
    End Function

End Class
