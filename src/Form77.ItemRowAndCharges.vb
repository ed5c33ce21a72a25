' Fills one row of the DGV1 grid from an item record found by name, or clears the row and opens a
' search form when no record matches, then computes the row's charge figures. ItmName_info01
' queries the branch's items table and copies names, unit, factor, price, discount and optional
' VAT fields into fixed cells of the current row. It then hands that row to CurrCharge, which
' turns quantity, factor, price, discount and VAT rate into gross, discount, net, VAT and total
' cells. Cell indices are shared by all three methods, so moving a column changes each of them,
' and each method reports exceptions through ERROR_CODE instead of rethrowing.
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on DGV1.CurrentRow throughout, so a current row and cell must exist before this is
    ''' called; the function sets no return value.
    ''' </summary>
    Public Function ItmName_info01(ByVal ItmName As String)
        Try

            ' A blank or whitespace-only name returns at once, touching neither the database nor
            ' the grid.
            If Trim(ItmName) = "" Then Exit Function

            Dim CON45 As OleDb.OleDbConnection = New OleDb.OleDbConnection
            Dim DscCmd45 As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter
            Dim DsINfo1 As DataTable = New DataTable
            CON45 = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is built by appending Brn_NO, so each branch value reads its own
            ' items table, while the name itself goes in as a parameter. If several records share
            ' ItmName1, ORDER BY Dnum puts the lowest Dnum first, and only row 0 is used below.
            DscCmd45 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", CON45)
            DscCmd45.SelectCommand.Parameters.AddWithValue("?", ItmName)
            DsINfo1 = New DataTable("CustTbl")
            DscCmd45.Fill(DsINfo1)


            ' With no match, the current row and column are saved in QS_ROWNO and QS_COLNO and C1
            ' is hidden. Unless StockSearchType is 1, Form45 opens with the typed name as its
            ' search text and MDIParent1 is disabled; nothing in this file enables it again.
            If DsINfo1.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                If StockSearchType = 1 Then
                Else
                    form6list = 7704
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                ' Show returns without waiting for Form45 to close, so the row is cleared while
                ' the search form is still open.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else

                ' Each text field is trimmed and copied into its cell. A blank field writes "" to
                ' a text cell or a formatted 0 to a numeric cell, and it also clears C1.Text.
                If Trim(DsINfo1.Rows(0).Item("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(DsINfo1.Rows(0).Item("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If

                If Trim(DsINfo1.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(DsINfo1.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If


                If Trim(DsINfo1.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(DsINfo1.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If


                If Trim(DsINfo1.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DsINfo1.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                If Trim(DsINfo1.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    ' Cell 26 holds the unit factor, rounded to DECIMAL_NO places, and CurrCharge
                    ' multiplies it into the gross.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DsINfo1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' Quantity in cell 6 is reset to 1 on every match, replacing any quantity already
                ' typed in the row.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(DsINfo1.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(DsINfo1.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(DsINfo1.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(DsINfo1.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' The ChkRVat text is converted implicitly to Boolean. Text that cannot convert
                ' throws, and the catch block reports it, leaving the row filled only up to this
                ' point.
                If Trim(DsINfo1.Rows(0).Item("ChkRVat").ToString) Then
                    If Trim(DsINfo1.Rows(0).Item("VatRPer").ToString) <> "" Then
                        ' Cell 31 holds the VAT percent that CurrCharge applies, and cells 34 to
                        ' 37 hold the VAT account and number fields.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(DsINfo1.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(DsINfo1.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = DsINfo1.Rows(0).Item("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(DsINfo1.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = DsINfo1.Rows(0).Item("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(DsINfo1.Rows(0).Item("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = DsINfo1.Rows(0).Item("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(DsINfo1.Rows(0).Item("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = DsINfo1.Rows(0).Item("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' Here the VAT rate cell is zeroed, but cells 34 to 37 keep whatever values
                    ' the row held before.
                    If Trim(DsINfo1.Rows(0).Item("ChkRVat").ToString) = False Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If
                End If
                ' Charges are recomputed only when a record matched; an unmatched row is left
                ' cleared.
                Call CurrCharge(DGV1.CurrentRow.Index)
            End If
            DsINfo1.Clear()
            DscCmd45.Dispose()
            CON45.Close()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' Passes the error description, the form title joined to the method name, the error
            ' number, and the trimmed stack-trace text that follows its last lowercase "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Strings.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Resets row TRowNo: text cells become "", quantity cell 6 becomes 1, and cells 7, 8, 9, 12,
    ''' 13, 19, 20 and 38 become 0. Cell 26 gets "" rather than 0, and cells 27 to 37 are not
    ''' touched.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            DGV1.Rows(TRowNo).Cells(0).Value = ""
            DGV1.Rows(TRowNo).Cells(1).Value = ""
            DGV1.Rows(TRowNo).Cells(2).Value = ""
            DGV1.Rows(TRowNo).Cells(3).Value = ""
            DGV1.Rows(TRowNo).Cells(4).Value = ""
            DGV1.Rows(TRowNo).Cells(5).Value = ""
            DGV1.Rows(TRowNo).Cells(6).Value = 1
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
            DGV1.Rows(TRowNo).Cells(38).Value = 0
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Strings.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            ' A row with no item number in cell 1 is skipped, so rows cleared by PrepEmptyRpw are
            ' not computed.
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then
                Exit Function
            End If
            ' Blank inputs get defaults before the arithmetic: quantity cell 6 and divisor cell 12
            ' get 1, and the others get 0.
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(31).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(29).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber(0, DECIMAL_NO) : 'RED VAT AMT
            If Trim(DGV1.Rows(CurrRowNo).Cells(30).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(33).Value = FormatNumber(0, DECIMAL_NO) : 'RED TOTAL

            'CHARGE CAL
            DGV1.Rows(CurrRowNo).Cells(29).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' Cell 29 now holds the gross, quantity × factor × price. With no discount, net cell 9
            ' equals gross and discount cell 30 is 0. Otherwise cell 8 is a percent: cell 30 is
            ' gross × cell 8 / 100, left unrounded, and net is gross minus that. Example: quantity
            ' 2, factor 1, price 50 and discount 10 give gross 100, discount 10 and net 90.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
                DGV1.Rows(CurrRowNo).Cells(9).Value = DGV1.Rows(CurrRowNo).Cells(29).Value
                DGV1.Rows(CurrRowNo).Cells(30).Value = FormatNumber(0, DECIMAL_NO)
            Else
                DGV1.Rows(CurrRowNo).Cells(30).Value = (DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(26).Value * DGV1.Rows(CurrRowNo).Cells(7).Value / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(29).Value - DGV1.Rows(CurrRowNo).Cells(30).Value, DECIMAL_NO)
            End If

            ' VAT cell 32 is the cell 31 rate times net / 100, and total cell 33 is net plus VAT,
            ' left unformatted. Example: rate 15 on net 90 gives 13.5 and a total of 103.5.
            DGV1.Rows(CurrRowNo).Cells(32).Value = FormatNumber((DGV1.Rows(CurrRowNo).Cells(31).Value * DGV1.Rows(CurrRowNo).Cells(9).Value) / 100, DECIMAL_NO)
            DGV1.Rows(CurrRowNo).Cells(33).Value = Double.Parse(DGV1.Rows(CurrRowNo).Cells(9).Value) + Double.Parse(DGV1.Rows(CurrRowNo).Cells(32).Value)
            ' Cell 13 is net divided by cell 12. Unlike the lines above, it reads and writes
            ' DGV1.CurrentRow rather than CurrRowNo.
            DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Strings.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
