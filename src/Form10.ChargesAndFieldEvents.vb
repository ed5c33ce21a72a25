Imports System.Data.OleDb
Partial Public Class Form10
    Inherits System.Windows.Forms.Form

#Region "Function"
    ''' <summary>
    ''' Works out one grid line from its own cells and writes the results back into the same row.
    ''' Blank cells first get defaults: cells 6, 16, 17, 18 and 12 become 1 and the rest become 0,
    ''' so an empty field never zeroes a product or leaves a blank divisor. Cell 26 gets no default
    ''' and must already hold a number. Example: cell 6 = 2, cell 7 = 50, the other factors 1 and
    ''' cell 8 = 10 give cell 29 = 100, cell 30 = 10 and cell 9 = 90.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            ' A line with no item code in cell 1 is left untouched. The function returns Nothing
            ' on every path.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then Exit Function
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
            ' Cell 29 is the gross: the product of cells 6, 16, 17, 18, 26 and 7, rounded to
            ' DECIMAL_NO places.
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' A blank or zero cell 8 means no percentage cut, so net cell 9 equals the gross.
            ' Otherwise cell 30 takes cell 8 percent of the unrounded gross, and cell 9 is the
            ' gross less that.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                ' Cell 30 is stored without FormatNumber, so it keeps full precision.
                DGV1.Rows(CurrRowNo).Cells(30).Value = ((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(16).Value * DGV1.Rows(CurrRowNo).Cells(17).Value * DGV1.Rows(CurrRowNo).Cells(18).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If
            ' Cell 32 is cell 31 percent of the net, and cell 33 is the net plus it. With a net of
            ' 90 and cell 31 = 15, these are 13.5 and 103.5.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber((DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value) / 100, DECIMAL_NO)
            DGV1.Rows(CurrRowNo).Cells(33).Value = CDbl(DGV1.Rows(CurrRowNo).Cells(9).Value) + CDbl(DGV1.Rows(CurrRowNo).Cells(32).Value)
            ' Cell 13 divides the net by cell 12. Cell 12 defaults to 1, so when it is left blank,
            ' cell 13 equals the net.
            DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value / DGV1.Rows(CurrRowNo).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    Public Function UnitInfo(ByVal ItmNo As String, ByVal UnitName As String)

    End Function

    Public Function CostName_info(ByVal CostName As String, ByVal Costform27list As Integer)

    End Function

#End Region

#Region "Code Write"
    ''' <summary>
    ''' The label is cleared before the lookup, so a blank choice, or a GET_ACCNO call that throws,
    ''' leaves no stale account number.
    ''' </summary>
    Private Sub CmbSalesAcc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesAcc.SelectedIndexChanged
        Try
            LblSalesAccNo.Text = ""
            If Trim(CmbSalesAcc.Text) = "" Then Exit Sub
            LblSalesAccNo.Text = GET_ACCNO(Trim(CmbSalesAcc.Text), 0)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Records which row is being edited whenever a cell editor opens. With no current row the
    ''' exception is logged and m_EditingRow keeps its old value.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Passes each column index in turn to Save_Grid_Des, under the DesSalPOS names that Load gives
    ''' GDataGV_PREPARE. There is no Try, so a failure on one column stops the rest and reaches the
    ''' caller.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        For I As Integer = 0 To DGV1.ColumnCount - 1
            Save_Grid_Des("DesSalPOS", "DesSalPOS", I, DGV1, 1, -1)
        Next
    End Sub

    ''' <summary>
    ''' Shared by the five mode buttons. The checked one turns white on gray, and the one losing its
    ''' check goes back to black on light blue, because unchecking also raises CheckedChanged.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btnprint.CheckedChanged, BtnNew.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, BtnReview.CheckedChanged
        Try
            Dim Rb As RadioButton = DirectCast(sender, RadioButton)
            If Rb.Checked = True Then
                Rb.ForeColor = Color.White
                Rb.BackColor = Color.FromArgb(202, 206, 200)
            Else
                If Rb.Checked = False Then
                    Rb.ForeColor = Color.Black
                    Rb.BackColor = Color.FromArgb(212, 226, 250)
                End If
            End If
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A text that IsDate rejects shows MSGS10(2) under the title MSGS10(0) and puts focus back in
    ''' the box, so the user cannot leave it holding a non-date.
    ''' </summary>
    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
            If Not IsDate(MskFDATE.Text) Then
                MsgBox(MSGS10(2), MsgBoxStyle.Critical, MSGS10(0))
                MskFDATE.Select()
                Exit Sub
            End If
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the sales account handler, a blank name is still passed to GET_ACCNO.
    ''' </summary>
    Private Sub CmbCustName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCustName.SelectedIndexChanged
        Try
            TxtCustNo.Text = ""
            TxtCustNo.Text = GET_ACCNO(Trim(CmbCustName.Text), 0)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs one INSERT built by placing TblName, the column list DataInto and the value text
    ''' DataFrom into the statement as given. DataFrom must therefore already be written as SQL
    ''' values that match DataInto in count and order.
    ''' </summary>
    Private Sub AddControl(ByVal Path As String, ByVal FileName As String, ByVal TblName As String, ByVal DataFrom As String, ByVal DataInto As String)
        Dim cn As New OleDb.OleDbConnection
        cn = New OleDb.OleDbConnection(SqlProviderStr)
        ' The connection opens outside the Try. After that, Finally disposes the command and
        ' closes the connection even when the insert throws, and the exception still reaches the
        ' caller.
        cn.Open()
        Dim sql As String = "INSERT INTO " & TblName & " (" & DataInto & ") values (" & DataFrom & ") "
        Dim cmd As New System.Data.OleDb.OleDbCommand
        cmd = New OleDb.OleDbCommand(sql, cn)
        Try
            cmd.ExecuteNonQuery()
        Finally
            cmd.Dispose()
            cn.Close()
        End Try
    End Sub

    Private Sub TxtAmntTot_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmntTot.TextChanged
        Try
            ' Setting the text inside its own TextChanged raises the event once more, but the text
            ' is then 0 and the check stops there. TxtInvCost is filled the same way on each total
            ' change.
            If Trim(TxtAmntTot.Text) = "" Then TxtAmntTot.Text = 0
            If Trim(TxtInvCost.Text) = "" Then TxtInvCost.Text = 0
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the discount, then the totals in this order. TxtDiscTot is the net discount plus
    ''' the item discounts. TxtAmntTot is the amount before discount less the net discount, for
    ''' example 500 - 50 = 450, left unformatted. TOT_DBCR runs last so it sees the new amount.
    ''' </summary>
    Private Sub TxtDiscVar_lostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscVar.LostFocus
        Try
            CalcDiscountAmount()
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            TxtDiscTot.Text = FormatNumber(CDbl(TxtDiscNet.Text) + CDbl(TxtItmTotDisc.Text), DECIMAL_NO)
            If Trim(LblAmontBDisc.Text) = "" Then LblAmontBDisc.Text = 0
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            TxtAmntTot.Text = LblAmontBDisc.Text - TxtDiscNet.Text
            TOT_DBCR()
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region
End Class
