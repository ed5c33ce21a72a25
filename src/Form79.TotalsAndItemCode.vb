' Keeps the item grid DGV1 numerically consistent and summarised: it rewrites one row's number
' cells in a fixed decimal format, sums all rows into the total boxes and labels, picks the next
' column in display order, and loads item rows through FillDgvWithItemNo. Every method catches its
' own exceptions and hands them to ERROR_CODE with the form caption and method name, so a failure
' leaves the grid and totals partly updated instead of propagating. The grid is used positionally:
' column numbers such as 6, 7, 9 and 38 must keep the same meaning across all these methods.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports ADODB
Imports Zen.Barcode
Imports System.Drawing.Printing

Partial Public Class Form79
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reformats the cells of row TRowno to DECIMAL_NO decimals, but only when the grid's current
    ''' cell is in column 6, 7, 8, 9, 12 or 13. The column test uses the current cell, not TRowno,
    ''' so the row being normalised need not be the current one. Example: with DECIMAL_NO = 2, a
    ''' cell holding "2.5" becomes "2.50".
    ''' </summary>
    Private Sub CalAmount(ByVal TRowno As Integer)
        Try
            If DGV1.CurrentCell.ColumnIndex = 6 Or
               DGV1.CurrentCell.ColumnIndex = 7 Or
               DGV1.CurrentCell.ColumnIndex = 8 Or
               DGV1.CurrentCell.ColumnIndex = 9 Or
               DGV1.CurrentCell.ColumnIndex = 12 Or
               DGV1.CurrentCell.ColumnIndex = 13 Then
                ' Trim turns a Nothing cell into "", so empty and never-filled cells both take the
                ' default branch.
                If Trim(DGV1.Rows(TRowno).Cells(6).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    ' Blank cells 6, 16, 17, 18 and 12 default to 1, while blank cells 7, 8, 9 and
                    ' 13 default to 0.
                    DGV1.Rows(TRowno).Cells(6).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(16).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(16).Value = FormatNumber(DGV1.Rows(TRowno).Cells(16).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(16).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(17).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(17).Value = FormatNumber(DGV1.Rows(TRowno).Cells(17).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(17).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(18).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(18).Value = FormatNumber(DGV1.Rows(TRowno).Cells(18).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(18).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(7).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(7).Value = FormatNumber(DGV1.Rows(TRowno).Cells(7).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(7).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(8).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(8).Value = FormatNumber(DGV1.Rows(TRowno).Cells(8).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(8).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(9).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(9).Value = FormatNumber(DGV1.Rows(TRowno).Cells(9).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(12).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(12).Value = FormatNumber(DGV1.Rows(TRowno).Cells(12).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(12).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(13).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(13).Value = FormatNumber(DGV1.Rows(TRowno).Cells(13).Value, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
                Else
                    DGV1.Rows(TRowno).Cells(13).Value = 0
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub C1_LostFocus(sender As Object, e As EventArgs) Handles C1.LostFocus

    End Sub
    ''' <summary>
    ''' Sums every real grid row into the totals. Blank cells 9, 38, 6, 7 and 8 are first written
    ''' back as 0, so the sums never meet an empty value. Example with two rows (col6, col7, col9,
    ''' col38) = (2, 5, 9, 3) and (1, 4, 4, 2): the line total is 2·5 + 1·4 = 14, the base cost is
    ''' 3·2 + 2·1 = 8, the grand total is 13, and the quantity is 3 if both rows have an item in
    ''' column 1.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim RowTOT_AMOUNT As Double = 0
            Dim GrandBaseTotAmnt As Double = 0
            Dim GrandtotAmnt As Double = 0
            Dim ITM_QNT As Double = 0
            For i = 0 To DGV1.RowCount - 1
                ' The grid's new-row placeholder is skipped: under Mono a value set on it is not kept
                ' while CellValueChanged still fires, which would call this again without end.
                If DGV1.Rows(i).IsNewRow Then Continue For
                ' The zero goes into the grid itself, so after this pass blank cells show 0 to the
                ' user as well.
                If Trim(DGV1.Rows(i).Cells(9).Value) = "" Then
                    DGV1.Rows(i).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(38).Value) = "" Then
                    DGV1.Rows(i).Cells(38).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(6).Value) = "" Then
                    DGV1.Rows(i).Cells(6).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(7).Value) = "" Then
                    DGV1.Rows(i).Cells(7).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(8).Value) = "" Then
                    DGV1.Rows(i).Cells(8).Value = 0
                End If
                ' Cells are Object values, so these sums and products rely on late-bound
                ' conversion of the stored text, including text formatted by CalAmount.
                GrandtotAmnt += DGV1.Rows(i).Cells(9).Value
                GrandBaseTotAmnt += DGV1.Rows(i).Cells(38).Value * DGV1.Rows(i).Cells(6).Value
                RowTOT_AMOUNT += DGV1.Rows(i).Cells(6).Value * DGV1.Rows(i).Cells(7).Value
                ' Only rows whose column 1 holds a non-null, non-empty value add to the item
                ' quantity. Rows without it still count toward every money total.
                If DGV1.Rows(i).Cells(1).Value IsNot Nothing AndAlso DGV1.Rows(i).Cells(1).Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV1.Rows(i).Cells(1).Value.ToString()) Then
                    ITM_QNT += DGV1.Rows(i).Cells(6).Value
                End If
            Next
            TxtItmQnt.Text = ITM_QNT
            ' This label gets the raw unformatted sum, while the other totals go through
            ' FormatNumber with DECIMAL_NO decimals.
            LblAmWithoutDisc.Text = RowTOT_AMOUNT
            TxtInvCost.Text = FormatNumber(GrandBaseTotAmnt, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            LblAmontBDisc.Text = FormatNumber(GrandtotAmnt, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            ' Reformats the label's already formatted text, so TxtAmntTot ends up showing the same
            ' figure as LblAmontBDisc.
            TxtAmntTot.Text = FormatNumber(LblAmontBDisc.Text, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            TxtItmQnt.Text = ITM_QNT
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' A variant of TOT_DBCR that walks every row, including the grid's new-row placeholder. Blank
    ''' cells 6, 16, 17 and 18 are filled with 1, and blank cells 7, 8, 9, 29, 30, 32, 33 and 38
    ''' with 0. Only three totals reach the screen: column 29 summed, column 9 summed, and column 38
    ''' times column 6.
    ''' </summary>
    Private Sub TOT_DBCR001()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim RowTOT_AMOUNT As Double = 0
            Dim GrandBaseTotAmnt As Double = 0
            Dim GrandtotAmnt As Double = 0
            Dim GRAMOUNT_WT As Double = 0
            Dim GRAMOUNT_vat As Double = 0
            Dim GRAMOUNT_net As Double = 0
            Dim NKG As Double = 0
            Dim VLUE As Double = 0
            Dim VAT As Double = 0
            Dim ITM_QNT As Double = 0
            For i = 0 To DGV1.RowCount - 1
                If Trim(DGV1.Rows(i).Cells(9).Value) = "" Then
                    DGV1.Rows(i).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(38).Value) = "" Then
                    DGV1.Rows(i).Cells(38).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(6).Value) = "" Then
                    ' Here a blank quantity becomes 1, not 0 as in TOT_DBCR. A row with col38 = 3
                    ' and a blank column 6 therefore adds 3 to the base cost instead of 0.
                    DGV1.Rows(i).Cells(6).Value = 1
                End If
                If Trim(DGV1.Rows(i).Cells(16).Value) = "" Then
                    DGV1.Rows(i).Cells(16).Value = 1
                End If
                If Trim(DGV1.Rows(i).Cells(17).Value) = "" Then
                    DGV1.Rows(i).Cells(17).Value = 1
                End If
                If Trim(DGV1.Rows(i).Cells(18).Value) = "" Then
                    DGV1.Rows(i).Cells(18).Value = 1
                End If
                If Trim(DGV1.Rows(i).Cells(7).Value) = "" Then
                    DGV1.Rows(i).Cells(7).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(8).Value) = "" Then
                    DGV1.Rows(i).Cells(8).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(29).Value) = "" Then
                    DGV1.Rows(i).Cells(29).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(30).Value) = "" Then
                    DGV1.Rows(i).Cells(30).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(32).Value) = "" Then
                    DGV1.Rows(i).Cells(32).Value = 0
                End If
                If Trim(DGV1.Rows(i).Cells(33).Value) = "" Then
                    DGV1.Rows(i).Cells(33).Value = 0
                End If
                GrandtotAmnt += DGV1.Rows(i).Cells(9).Value
                GrandBaseTotAmnt += DGV1.Rows(i).Cells(38).Value * DGV1.Rows(i).Cells(6).Value
                ' In this variant the amount without discount is the sum of column 29, not the sum
                ' of column 6 times column 7.
                RowTOT_AMOUNT += DGV1.Rows(i).Cells(29).Value
                GRAMOUNT_WT += DGV1.Rows(i).Cells(30).Value
                ITM_QNT += DGV1.Rows(i).Cells(6).Value
                VLUE += DGV1.Rows(i).Cells(16).Value
                VAT += DGV1.Rows(i).Cells(17).Value
                NKG += DGV1.Rows(i).Cells(18).Value
                GRAMOUNT_vat += DGV1.Rows(i).Cells(32).Value
                GRAMOUNT_net += DGV1.Rows(i).Cells(33).Value
            Next
            LblAmWithoutDisc.Text = RowTOT_AMOUNT
            LblAmontBDisc.Text = FormatNumber(GrandtotAmnt, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
            TxtInvCost.Text = FormatNumber(GrandBaseTotAmnt, DECIMAL_NO, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the model Index of the column whose DisplayIndex is one past CurColDisplayIndex,
    ''' which matters once the user has reordered columns. Example: if the column with Index 5 is
    ''' shown at display position 3, a current display index of 2 returns 5. Visibility is not
    ''' checked, so a hidden column can be returned. When no column matches, as after the last
    ''' displayed column, TCurrColInd keeps its default and 0 is returned.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Dim TCurrColInd As Integer
        Try
            For i As Integer = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns.Item(i).DisplayIndex = CurColDisplayIndex + 1 Then
                    TCurrColInd = DGV1.Columns.Item(i).Index
                    Exit For
                End If
            Next
            selectnextcol = TCurrColInd
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Delegates to FillDgvWithItemNo, passing the account number, this form's grid, the C1 control
    ''' and two fixed code strings. The function never assigns a result, so callers always receive
    ''' Nothing, and any exception is reported through ERROR_CODE rather than rethrown.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "7901", "031")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
