' Keeps the item grid DGV1 numeric and turns its rows into the form's totals. CalAmount cleans the
' numeric cells of one row after an edit. TOT_DBCR goes through every row, writes defaults into
' blank cells, sums several columns into the total labels and text boxes, and then calls
' CalcDiscountAmount. selectnextcol turns a column's on-screen position into the next column's
' index. Itm_No passes an item lookup to FillDgvWithItemNo. Each method reports exceptions through
' ERROR_CODE and does not rethrow them.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class Form78
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Normalizes columns 6, 7, 8, 9, 12 and 13 of row TRowno. A non-blank cell is reformatted with
    ''' FormatNumber to DECIMAL_NO decimals. A blank cell is set to 1 in columns 6 and 12 and to 0
    ''' in the others.
    ''' </summary>
    Private Sub CalAmount(ByVal TRowno As Integer)
        Try
            ' The test reads the column of the grid's current cell, but the writes go to row
            ' TRowno. An edit in any other column leaves the row as it is.
            If DGV1.CurrentCell.ColumnIndex = 6 Or _
              DGV1.CurrentCell.ColumnIndex = 7 Or _
              DGV1.CurrentCell.ColumnIndex = 8 Or _
              DGV1.CurrentCell.ColumnIndex = 9 Or _
              DGV1.CurrentCell.ColumnIndex = 12 Or _
              DGV1.CurrentCell.ColumnIndex = 13 Then


                If Trim(DGV1.Rows(TRowno).Cells(6).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(6).Value = 1
                End If

                If Trim(DGV1.Rows(TRowno).Cells(7).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(7).Value = FormatNumber(DGV1.Rows(TRowno).Cells(7).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(7).Value = 0
                End If

                If Trim(DGV1.Rows(TRowno).Cells(8).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(8).Value = FormatNumber(DGV1.Rows(TRowno).Cells(8).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(8).Value = 0
                End If

                If Trim(DGV1.Rows(TRowno).Cells(9).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(9).Value = FormatNumber(DGV1.Rows(TRowno).Cells(9).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(9).Value = 0
                End If


                If Trim(DGV1.Rows(TRowno).Cells(12).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(12).Value = FormatNumber(DGV1.Rows(TRowno).Cells(12).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(12).Value = 1
                End If

                If Trim(DGV1.Rows(TRowno).Cells(13).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(13).Value = FormatNumber(DGV1.Rows(TRowno).Cells(13).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(13).Value = 0
                End If

            End If
        Catch ex As Exception
            ' Logs the error message, the form title joined to the method name, and the error
            ' number. It also logs the text after the last letter "e" in the stack trace, which
            ' for a trace ending in ":line N" is N.
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
 
    Private Sub C1_LostFocus(sender As Object, e As System.EventArgs) Handles C1.LostFocus

    End Sub
    ''' <summary>
    ''' Recomputes all totals from scratch on every call. Its outputs, such as TxtDiscNet, feed
    ''' CalcDiscountAmount at the end.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try

            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim rowcost As Double = 0
            Dim rowCostAftDisc As Double = 0
            Dim rowDiscAmnt As Double = 0
            Dim rowQty As Double = 0
            Dim rowAmWithoutDisc As Double = 0
            Dim rowItmDisc As Double = 0

            Dim LinCost As Double = 0

            Dim rowTotAdded As Double = 0

            Dim rowCostAftVat As Double = 0

            Dim RowMarg As Double = 0


            For I% = 0 To DGV1.RowCount - 1
                ' The grid's new-row placeholder is skipped: under Mono a value set on it is not kept
                ' while CellValueChanged still fires, which would call this again without end.
                If DGV1.Rows(I%).IsNewRow Then Continue For
                ' Blank cells are written back with defaults: 1 for columns 6, 16, 17 and 18, and
                ' 0 for the others. This way the additions below never meet an empty value, and
                ' the grid shows the defaults afterwards.
                If Trim(DGV1.Rows(I%).Cells(9).Value) = "" Then DGV1.Rows(I%).Cells(9).Value = 0
                If Trim(DGV1.Rows(I%).Cells(38).Value) = "" Then DGV1.Rows(I%).Cells(38).Value = 0
                If Trim(DGV1.Rows(I%).Cells(6).Value) = "" Then DGV1.Rows(I%).Cells(6).Value = 1
                If Trim(DGV1.Rows(I%).Cells(16).Value) = "" Then DGV1.Rows(I%).Cells(16).Value = 1
                If Trim(DGV1.Rows(I%).Cells(17).Value) = "" Then DGV1.Rows(I%).Cells(17).Value = 1
                If Trim(DGV1.Rows(I%).Cells(18).Value) = "" Then DGV1.Rows(I%).Cells(18).Value = 1

                If Trim(DGV1.Rows(I%).Cells(7).Value) = "" Then DGV1.Rows(I%).Cells(7).Value = 0
                If Trim(DGV1.Rows(I%).Cells(8).Value) = "" Then DGV1.Rows(I%).Cells(8).Value = 0

                If Trim(DGV1.Rows(I%).Cells(29).Value) = "" Then DGV1.Rows(I%).Cells(29).Value = 0
                If Trim(DGV1.Rows(I%).Cells(30).Value) = "" Then DGV1.Rows(I%).Cells(30).Value = 0
                If Trim(DGV1.Rows(I%).Cells(32).Value) = "" Then DGV1.Rows(I%).Cells(32).Value = 0
                If Trim(DGV1.Rows(I%).Cells(33).Value) = "" Then DGV1.Rows(I%).Cells(33).Value = 0


                ' Cost is the sum of column 38 times column 6. For example, rows (38 = 5, 6 = 2)
                ' and (38 = 3, 6 = 4) give 10 + 12 = 22 in TxtInvCost.
                rowDiscAmnt += DGV1.Rows(I%).Cells(9).Value
                rowcost += (DGV1.Rows(I%).Cells(38).Value * DGV1.Rows(I%).Cells(6).Value)
                rowAmWithoutDisc += DGV1.Rows(I%).Cells(29).Value
                rowItmDisc += DGV1.Rows(I%).Cells(30).Value
                ' Quantity counts a row only when column 1 holds a non-empty value. A row with
                ' only numbers still adds to every other sum.
                If DGV1.Rows(I%).Cells(1).Value IsNot Nothing AndAlso DGV1.Rows(I%).Cells(1).Value IsNot DBNull.Value AndAlso Not (String.IsNullOrEmpty(DGV1.Rows(I%).Cells(1).Value.ToString())) Then
                    rowQty += DGV1.Rows(I%).Cells(6).Value
                End If

                rowTotAdded += DGV1.Rows(I%).Cells(16).Value
                rowCostAftVat += DGV1.Rows(I%).Cells(17).Value
                RowMarg += DGV1.Rows(I%).Cells(18).Value

                LinCost += DGV1.Rows(I%).Cells(32).Value
                rowCostAftDisc += DGV1.Rows(I%).Cells(33).Value
            Next
            ' This label gets the raw column 29 sum without FormatNumber, unlike the labels next
            ' to it.
            LblAmWithoutDisc.Text = rowAmWithoutDisc
            LblAmontBDisc.Text = FormatNumber(rowDiscAmnt, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(rowcost, DECIMAL_NO)
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0


            ' The item discount part of this total is the column 30 sum from this pass;
            ' TxtItmTotDisc itself is refreshed from that sum further down.
            TxtDiscTot.Text = FormatNumber(Double.Parse(TxtDiscNet.Text) + rowItmDisc, DECIMAL_NO)
            ' Subtracts the net discount from the formatted column 9 sum. For example, a column 9
            ' sum of 100 with TxtDiscNet at 10 gives 90. TxtDiscNet was set to 0 above if it was
            ' blank, so CDbl does not fail on an empty string.
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
            LblVatAmnt.Text = LinCost

            ' The column 33 sum minus the net discount, written without formatting.
            LblTotAmntAfVat.Text = rowCostAftDisc - CDbl(TxtDiscNet.Text)
            TxtItmTotDisc.Text = rowItmDisc

            TxtItmQnt.Text = rowQty
            ' Runs only after every total field has been refreshed, so it reads this pass's
            ' values.
            CalcDiscountAmount()

        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Looks for the column whose DisplayIndex is one past the given one and returns that column's
    ''' Index. For example, if display positions 0, 1 and 2 map to column indexes 4, 0 and 7, then
    ''' position 1 gives 7.
    ''' </summary>
    Private Function selectnextcol(CurColDisplayIndex As Integer, TCurrRow As Integer) As Object
        Dim nextcol As Integer
        Try
            For I% = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns(I%).DisplayIndex = CurColDisplayIndex + 1 Then
                    nextcol = DGV1.Columns(I%).Index
                    Exit For
                End If
            Next
            ' If no column sits at the next display position, for example after the last visible
            ' one, nextcol keeps its default and the result is 0.
            selectnextcol = nextcol
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Fills the grid through C1 for the given accno by calling FillDgvWithItemNo with the fixed
    ''' codes "7801" and "052".
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        Try
            Call FillDgvWithItemNo(accno, DGV1, C1, "7801", "052")

        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
