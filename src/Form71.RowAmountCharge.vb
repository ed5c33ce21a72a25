' Recalculates the derived amount columns of one row in the DGV1 grid from that row's own cells.
' Blank inputs are first filled with defaults so the arithmetic has numbers to work on. Amounts
' then flow in a fixed order: gross (cell 29), percentage deduction (30), net (9), percentage
' addition on net (32), total (33), and net per unit of cell 12 (13). Any failure is passed to
' ERROR_CODE rather than raised.
Imports System.Data.OleDb
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports ADODB
Partial Public Class Form71
    Inherits System.Windows.Forms.Form

#Region "Methods of DataGridView Events"

    ''' <summary>
    ''' Works only by writing into the row's cells; the Function sets no return value, so callers
    ''' get Nothing.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            ' A row with a blank cell 1 is left untouched.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
            ' Cells 6 and 12 default to 1 because cell 6 multiplies the gross and cell 12 divides
            ' the net; the other inputs default to 0.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(31).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(29).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, DECIMAL_NO)
            End If

            ' Gross is cell 6 × cell 26 × cell 7, for example 2 × 1 × 50 = 100. Cell 26 gets no
            ' default here.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)

            ' Cell 8 is taken as a percentage; zero means net equals gross and the deduction is 0.
            If (Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0) Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                ' With gross 100 and cell 8 at 10, the deduction is 100 / 100 × 10 = 10, so the
                ' net in cell 9 is 90.
                DGV1.Rows(CurrRowNo).Cells(30).Value = (((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value)
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If
            ' Cell 31 is a percentage of the net: 5 on a net of 90 gives 4.5.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value / 100, DECIMAL_NO)
            ' Both cells hold FormatNumber strings, so they are parsed before adding: 90 + 4.5 =
            ' 94.5. This result is not formatted.
            DGV1.Rows(CurrRowNo).Cells(33).Value = (Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value))
            ' A cell 12 of 3 turns a net of 90 into 30.
            DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)

        Catch ex As Exception
            ' The exception is logged with the form caption, method name and the stack-trace text
            ' after its last "e". Cells already written keep their new values.
            Dim st As New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

#End Region

End Class
