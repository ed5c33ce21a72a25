' Computes invoice totals from the rows of DGV1 and writes them into labels and text boxes, and
' provides grid helpers that find the next displayed column and fill rows by item number or item
' name. TOT_DBCR goes through each row. It fills blank numeric cells with defaults and sums
' amount, cost, discounts, quantity and VAT. It then works out the net amount and VAT totals using
' the net discount typed in TxtDiscNet, and ends with CalcDiscountAmount. TOT_DBCR_Old follows the
' same path but has no cost total and a different order for writing TxtItmTotDisc. Every method
' catches its exceptions and reports them through ERROR_CODE with the form caption and method
' name.
Imports System.Reflection
Imports System.ComponentModel
Imports System.Data.SqlClient
Partial Public Class Form69
    Inherits System.Windows.Forms.Form

#Region "Automatic Fun of Form "
    ''~~~> TOT_DBCR      for change 
#Region " Function TOT Debit and Credit Of Dgv1 and all TextBox"
    ''' <summary>
    ''' Older totals routine: a blank quantity (cell 6) becomes 0 here rather than 1, and the grid's
    ''' new row is not skipped. TxtDiscTot is added from whatever TxtItmTotDisc held before this
    ''' pass, because that box is rewritten only afterwards.
    ''' </summary>
    Private Sub TOT_DBCR_Old()
        Try
            LblAmWithoutDisc.Text = "" : LblAmontBDisc.Text = ""
            Dim AmontBDisc As Double = 0 : Dim TotDisc As Double = 0 : Dim TOtDISCITm As Double = 0 : Dim Qty_ As Double = 0
            Dim Vat As Double = 0 : Dim VatAfterDisc As Double = 0
            For J As Integer = 0 To DGV1.RowCount - 1
                ' Blank cells are set to defaults before the sums, so the += on the cell values
                ' adds numbers and not empty text; Trim of a Nothing cell gives "", so empty cells
                ' get defaults too.
                If Trim(DGV1.Rows(J).Cells(9).Value) = "" Then DGV1.Rows(J).Cells(9).Value = 0
                If Trim(DGV1.Rows(J).Cells(6).Value) = "" Then DGV1.Rows(J).Cells(6).Value = 0
                If Trim(DGV1.Rows(J).Cells(16).Value) = "" Then DGV1.Rows(J).Cells(16).Value = 1
                If Trim(DGV1.Rows(J).Cells(17).Value) = "" Then DGV1.Rows(J).Cells(17).Value = 1
                If Trim(DGV1.Rows(J).Cells(18).Value) = "" Then DGV1.Rows(J).Cells(18).Value = 1 ''Added on 12-09-2011 
                If Trim(DGV1.Rows(J).Cells(7).Value) = "" Then DGV1.Rows(J).Cells(7).Value = 0
                If Trim(DGV1.Rows(J).Cells(8).Value) = "" Then DGV1.Rows(J).Cells(8).Value = 0
                ''1-Grand Total
                If Trim(DGV1.Rows(J).Cells(29).Value) = "" Then DGV1.Rows(J).Cells(29).Value = 0
                ''Total Disc After Apply 
                If Trim(DGV1.Rows(J).Cells(30).Value) = "" Then DGV1.Rows(J).Cells(30).Value = 0
                If Trim(DGV1.Rows(J).Cells(32).Value) = "" Then DGV1.Rows(J).Cells(32).Value = 0 ' Vat
                If Trim(DGV1.Rows(J).Cells(33).Value) = "" Then DGV1.Rows(J).Cells(33).Value = 0 'VatAfterDisc
                AmontBDisc += DGV1.Rows(J).Cells(9).Value
                TotDisc += DGV1.Rows(J).Cells(29).Value

                '2- Before Apply Disc 
                TOtDISCITm += DGV1.Rows(J).Cells(30).Value
                ' Quantity counts only rows whose cell 1 holds a value, so a row with no entry
                ' there still adds its amounts and VAT but no quantity.
                If Not (DGV1.Rows(J).Cells(1).Value Is Nothing OrElse _
                        DGV1.Rows(J).Cells(1).Value Is System.DBNull.Value OrElse _
                        String.IsNullOrEmpty(DGV1.Rows(J).Cells(1).Value.ToString())) Then Qty_ += DGV1.Rows(J).Cells(6).Value
                Vat += DGV1.Rows(J).Cells(32).Value : VatAfterDisc += DGV1.Rows(J).Cells(33).Value
            Next
            LblAmWithoutDisc.Text = TotDisc
            LblAmontBDisc.Text = FormatNumber(AmontBDisc, DECIMAL_NO)
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            TxtDiscTot.Text = CStr(Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text))
            ' Net amount is the pre-discount total minus the net discount, e.g. 1,000 - 50 gives
            ' 950; both operands are read back from text, so each must parse as a number.
            TxtAmntTot.Text = FormatNumber((CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text)), DECIMAL_NO)
            LblVatAmnt.Text = Vat
            LblTotAmntAfVat.Text = FormatNumber(CDbl(VatAfterDisc) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
            TxtItmTotDisc.Text = FormatNumber(TOtDISCITm, DECIMAL_NO)
            TxtItmQnt.Text = Qty_ : CalcDiscountAmount()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' Passes the error text, the form caption joined to the method name, the error number,
            ' and the stack trace text after its last letter "e" to ERROR_CODE.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Current totals routine; along with the sums kept by TOT_DBCR_Old it also totals cost as unit
    ''' cost times quantity into TxtInvCost.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            LblAmWithoutDisc.Text = "" : LblAmontBDisc.Text = ""
            Dim AmontBDisc As Double = 0 : Dim TotDisc As Double = 0 : Dim TOtDISCITm As Double = 0 : Dim Qty_ As Double = 0
            Dim InvCost As Double = 0 : Dim VAT As Double = 0 : Dim InvCOAFter As Double = 0 : Dim VatperItmAfDisc As Double = 0
            Dim VATForItm As Double = 0 : Dim VatItmB_H As Double = 0
            For J As Integer = 0 To DGV1.RowCount - 1
                ' The grid's empty new row is left alone: on Mono a value written into it adds
                ' another row, and its CellValueChanged brings this back for that row without end.
                If DGV1.Rows(J).IsNewRow Then Continue For
                If Trim(DGV1.Rows(J).Cells(9).Value) = "" Then DGV1.Rows(J).Cells(9).Value = 0
                If Trim(DGV1.Rows(J).Cells(38).Value) = "" Then DGV1.Rows(J).Cells(38).Value = 0
                ' A blank quantity defaults to 1 here, so a row with a cost in cell 38 adds that
                ' cost once to InvCost.
                If Trim(DGV1.Rows(J).Cells(6).Value) = "" Then DGV1.Rows(J).Cells(6).Value = 1
                If Trim(DGV1.Rows(J).Cells(16).Value) = "" Then DGV1.Rows(J).Cells(16).Value = 1
                If Trim(DGV1.Rows(J).Cells(17).Value) = "" Then DGV1.Rows(J).Cells(17).Value = 1
                If Trim(DGV1.Rows(J).Cells(18).Value) = "" Then DGV1.Rows(J).Cells(18).Value = 1 ''Added on 12-09-2011 
                If Trim(DGV1.Rows(J).Cells(7).Value) = "" Then DGV1.Rows(J).Cells(7).Value = 0
                If Trim(DGV1.Rows(J).Cells(8).Value) = "" Then DGV1.Rows(J).Cells(8).Value = 0
                ''1-Grand Total
                If Trim(DGV1.Rows(J).Cells(29).Value) = "" Then DGV1.Rows(J).Cells(29).Value = 0
                ''Total Disc After Apply 
                If Trim(DGV1.Rows(J).Cells(30).Value) = "" Then DGV1.Rows(J).Cells(30).Value = 0
                If Trim(DGV1.Rows(J).Cells(32).Value) = "" Then DGV1.Rows(J).Cells(32).Value = 0 ' Vat
                If Trim(DGV1.Rows(J).Cells(33).Value) = "" Then DGV1.Rows(J).Cells(33).Value = 0 'VatAfterDisc
                AmontBDisc += DGV1.Rows(J).Cells(9).Value
                ' Per-row cost is cell 38 times cell 6, e.g. a unit cost of 2.5 and quantity 4 add
                ' 10 to InvCost.
                InvCost += DGV1.Rows(J).Cells(38).Value * DGV1.Rows(J).Cells(6).Value
                '1- TotDisc
                TotDisc += DGV1.Rows(J).Cells(29).Value

                '2- Before Apply Disc 
                TOtDISCITm += DGV1.Rows(J).Cells(30).Value
                If Not (DGV1.Rows(J).Cells(1).Value Is Nothing OrElse _
                        DGV1.Rows(J).Cells(1).Value Is System.DBNull.Value OrElse _
                        String.IsNullOrEmpty(DGV1.Rows(J).Cells(1).Value.ToString())) Then Qty_ += DGV1.Rows(J).Cells(6).Value
                ' Of these sums, only the cell 32 and cell 33 totals (VATForItm, VatItmB_H) are
                ' written to the form below.
                VAT += DGV1.Rows(J).Cells(16).Value : InvCOAFter += DGV1.Rows(J).Cells(17).Value : VatperItmAfDisc += DGV1.Rows(J).Cells(18).Value : VATForItm += DGV1.Rows(J).Cells(32).Value : VatItmB_H += DGV1.Rows(J).Cells(33).Value
            Next
            LblAmWithoutDisc.Text = TotDisc
            LblAmontBDisc.Text = FormatNumber(AmontBDisc, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(InvCost, DECIMAL_NO)
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            ' This sum uses the item discount from this pass, written to TxtItmTotDisc just
            ' before it.
            TxtItmTotDisc.Text = FormatNumber(TOtDISCITm, DECIMAL_NO)
            TxtDiscTot.Text = CStr(Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text))
            TxtAmntTot.Text = FormatNumber((CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text)), DECIMAL_NO)
            ' The VAT label shows the raw sum of cell 32, without FormatNumber, so its decimals
            ' are not rounded to DECIMAL_NO.
            LblVatAmnt.Text = VATForItm
            ' Total after VAT is the sum of cell 33 minus the net discount, e.g. 1,150 - 50 gives
            ' 1,100.
            LblTotAmntAfVat.Text = FormatNumber(CDbl(VatItmB_H) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
            TxtItmTotDisc.Text = FormatNumber(TOtDISCITm, DECIMAL_NO)
            ' CalcDiscountAmount runs last, after all the totals have been written.
            TxtItmQnt.Text = Qty_ : CalcDiscountAmount()

        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region
#End Region
#Region "Grid Function Of Form"
#Region "Grid Fun Itm Info"
    ''' <summary>
    ''' Returns the Columns index of the column shown just right of the given display position; a
    ''' scan is needed because display order can differ from Columns order. If no column has the
    ''' next DisplayIndex (for instance when the current one is shown last), itmColIndex keeps its
    ''' default 0 and column 0 is returned. TCurrRow is not read.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Try
            Dim itmColIndex As Integer
            Dim i As Integer

            For i = 0 To DGV1.ColumnCount - 1

                If DGV1.Columns(i).DisplayIndex = CurColDisplayIndex + 1 Then
                    itmColIndex = DGV1.Columns(i).Index
                    Exit For

                End If
            Next
            ' The result is untyped (Object); on an exception the function ends without setting
            ' it, so it returns Nothing.
            selectnextcol = itmColIndex
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function
#End Region
#Region " Itm_No ()"
    ''' <summary>
    ''' Sends the item number to FillDgvWithItemNo with DGV1, C1 and the fixed codes "6901" and
    ''' "004"; the return value is never set, so callers get Nothing.
    ''' </summary>
    Function Itm_No(ByVal accno As String) As Object
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "6901", "004")

        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Same as Itm_No but searches by item name through FillDgvWithItemName with the code "6904";
    ''' it likewise returns Nothing.
    ''' </summary>
    Function ItmName_info(ByVal ItmName As String) As Object
        Try
            FillDgvWithItemName(ItmName, DGV1, C1, "6904", "004")
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function

#End Region
#End Region

End Class
