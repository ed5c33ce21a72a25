Imports System.Reflection

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The on-screen key pad types into TxtNumber: each digit key and the point add their
    ''' character (the key's caption), C clears it.
    ''' </summary>
    Private Sub BtnDigit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnZero.Click, BtnOne.Click, BtnTwo.Click, BtnThree.Click, BtnFour.Click, BtnFive.Click, BtnSix.Click, BtnSeven.Click, BtnEight.Click, BtnNine.Click, BtnDot.Click
        ' Each key's trimmed caption is the character it adds, so a digit button's caption must
        ' hold just its digit.
        Try
            Dim Key As String = Trim(DirectCast(sender, Control).Text)
            ' A second point is refused: with 12.5 typed, pressing the point leaves 12.5.
            If Key = "." And InStr(TxtNumber.Text, ".") > 0 Then Exit Sub
            TxtNumber.Text = TxtNumber.Text & Key
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnC.Click
        TxtNumber.Text = ""
    End Sub

    ''' <summary>
    ''' The typed number goes into the current line as its quantity (RdQnt) or its price (RdPrice);
    ''' the line's charge and the totals are then worked out again.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If DGV1.CurrentRow Is Nothing Or Trim(TxtNumber.Text) = "" Then Exit Sub
            ' Appending an empty string turns a Nothing cell into text. A line without an item
            ' code in cell 1 is ignored here, as CurrCharge ignores it.
            If Trim(DGV1.CurrentRow.Cells(1).Value & "") = "" Then Exit Sub
            If RdQnt.Checked Then
                ' Val reads the leading number and stops at the first character it cannot use, so
                ' 12.5x becomes 12.5. FormatNumber then rounds it to DECIMAL_NO places.
                DGV1.CurrentRow.Cells(6).Value = FormatNumber(Val(TxtNumber.Text), DECIMAL_NO)
            ElseIf RdPrice.Checked Then
                DGV1.CurrentRow.Cells(7).Value = FormatNumber(Val(TxtNumber.Text), DECIMAL_NO)
            End If
            ' The line charge is recomputed before TOT_DBCR so the totals include the new value.
            ' Clearing the box afterward starts the next entry fresh.
            CurrCharge(DGV1.CurrentRow.Index)
            TOT_DBCR()
            TxtNumber.Text = ""
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The key pad enters a quantity or a price, whichever is chosen; a new choice starts a new
    ''' number.
    ''' </summary>
    Private Sub RdQnt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdQnt.CheckedChanged
        ' Only RdQnt is wired, but choosing RdPrice unchecks RdQnt and raises this event, so
        ' either switch clears the number.
        TxtNumber.Text = ""
    End Sub

    ''' <summary>
    ''' A scanned or typed item code adds its item as a line (Itm_No), on Enter or with the button.
    ''' </summary>
    Private Sub TxtBarcodeNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBarcodeNo.KeyDown
        ' Enter reuses the button's handler, so scanning and clicking take one path.
        If e.KeyCode = Keys.Enter Then BtnBarcodeItm_Click(sender, e)
    End Sub

    Private Sub BtnBarcodeItm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBarcodeItm.Click
        Try
            ' Itm_No adds nothing when the grid has no current row. Either way the box is then
            ' emptied and refocused for the next scan.
            If Trim(TxtBarcodeNo.Text) = "" Then Exit Sub
            Itm_No(Trim(TxtBarcodeNo.Text))
            TOT_DBCR()
            TxtBarcodeNo.Text = ""
            TxtBarcodeNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Removes the current line (the last, empty line stays) and works the totals out again.
    ''' </summary>
    Private Sub BtnRowDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRowDel.Click
        Try
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            ' The new row is kept, and so is a grid with fewer than two rows, so the editing line
            ' always survives.
            If DGV1.CurrentRow.IsNewRow Or DGV1.RowCount < 2 Then Exit Sub
            DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
            For I As Integer = 0 To DGV1.RowCount - 1
                DGV1.Rows(I).Cells(0).Value = I + 1
            Next
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TxtDiscVar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscVar.TextChanged
        Try
            ' Only typing in the box recalculates; text set while another control has focus is
            ' ignored here.
            If Not TxtDiscVar.Focused Then Exit Sub
            CalcDiscountAmount()
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Steps CombNo forward. An empty list or the last item stops it, and with nothing selected it
    ''' picks the first item. With 3 items at index 2, nothing happens.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
        If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
        CombNo.SelectedIndex = CombNo.SelectedIndex + 1
    End Sub

    ''' <summary>
    ''' Steps back. At the first item it stops, and with nothing selected it jumps to the last item.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
        If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
        CombNo.SelectedIndex = CombNo.SelectedIndex - 1
    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, whose handler closes FORM, FORMT and FORMC and then calls
    ''' HomePageShow.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

End Class
