' Fills and totals the lines of the grid DGV1. ItmName_info01 looks up a typed item name in a
' per-branch item table. On a match it copies the first row's fields into the current grid row and
' prices that row through CurrCharge. With no match it saves the current cell, may open Form45
' with the typed text, and blanks the row through PrepEmptyRpw. TOT_DBCR turns all real rows into
' the amount and quantity totals. Each method catches its own exceptions and hands them to
' ERROR_CODE instead of rethrowing, so a caller cannot tell a failed call from a finished one.
Partial Public Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs DGV1 to have a current row, since every write goes to DGV1.CurrentRow.Index. It is
    ''' declared with no return type and never assigns a result, so it returns Nothing.
    ''' </summary>
    Function ItmName_info01(ByVal ItmName As String)
        Try
            ' A blank or all-space name returns at once, with no query and no change to the grid.
            If Trim(ItmName) = "" Then Exit Function
            Dim SqlConn As New OleDb.OleDbConnection
            Dim SqlCmd As New OleDb.OleDbDataAdapter
            Dim CustDt As New DataTable
            ' The connection is handed to the adapter unopened; Fill opens a closed connection for
            ' the query and closes it again afterwards.
            SqlConn = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is itms followed by Brn_NO, while only the name is bound through the
            ' positional ? parameter. When several items share a name, ORDER BY Dnum puts the
            ' lowest Dnum first, and only that row is read.
            SqlCmd = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", SqlConn)
            SqlCmd.SelectCommand.Parameters.AddWithValue("?", ItmName)
            CustDt = New DataTable("CustTbl")
            SqlCmd.Fill(CustDt)
            If CustDt.Rows.Count = 0 Then
                ' The row and column are stored in QS_ROWNO and QS_COLNO before anything else here
                ' moves focus, so they hold the cell where the lookup was asked for.
                QS_ROWNO = DGV1.CurrentRow.Index : QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' StockSearchType 1 opens nothing. Any other value sets form6list to 5404, puts
                ' the typed name into Form45's search box and shows Form45 while MDIParent1 is
                ' disabled.
                If StockSearchType = 1 Then
                Else
                    form6list = 5404
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                ' Runs whether or not Form45 was shown, so cells 0 to 9 of the row go back to
                ' their blank defaults.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Each field is trimmed before the test, so a value of only spaces counts as empty
                ' and writes an empty cell.
                If Trim(CustDt.Rows(0)("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(CustDt.Rows(0)("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(CustDt.Rows(0)("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(CustDt.Rows(0)("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(CustDt.Rows(0)("ItmUnitF1").ToString) <> "" Then
                    ' Unlike ItmCost and ItmSPrice1, which are copied as trimmed text, this value
                    ' is formatted to DECIMAL_NO decimal places.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(CustDt.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(CustDt.Rows(0)("ItmCost").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = Trim(CustDt.Rows(0)("ItmCost").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = ""
                    C1.Text = ""
                End If

                ' This grid's cells 4 and 5 are quantity and price, as ItmName_info writes them.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = FormatNumber(1, DECIMAL_NO)

                If Trim(CustDt.Rows(0)("ItmSPrice1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(CustDt.Rows(0)("ItmSPrice1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                ' Columns 16, 17 and 18 each get a formatted 1 on every match, whatever the item
                ' holds.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)
                ' With LOC_TYPE "4" the price in column 5 is replaced by the column named
                ' Sal0Price plus LOC_TYPE plus WrHouse_NO; for example, WrHouse_NO 3 reads
                ' Sal0Price43. An empty value sets the price to zero rather than keeping
                ' ItmSPrice1. If that column does not exist, the row lookup raises and the Catch
                ' logs it.
                If LOC_TYPE = "4" Then
                    If Trim(CustDt.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = FormatNumber(CustDt.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                    End If
                End If
                ' ChkRVat text is converted to Boolean; an empty value counts as False. Another
                ' value that does not convert raises, and the Catch logs it; cells filled so far
                ' stay, and CurrCharge does not run.
                If Trim(CustDt.Rows(0)("ChkRVat").ToString) <> "" AndAlso Trim(CustDt.Rows(0)("ChkRVat").ToString) Then
                    ' Only when ChkRVat is true are columns 31 and 34 to 37 filled. The percentage
                    ' is formatted, while the four account and name values are copied as stored,
                    ' without trimming.
                    If Trim(CustDt.Rows(0)("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(CustDt.Rows(0)("VatRPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(CustDt.Rows(0)("VatRAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = CustDt.Rows(0)("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(CustDt.Rows(0)("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = CustDt.Rows(0)("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(CustDt.Rows(0)("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = CustDt.Rows(0)("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(CustDt.Rows(0)("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = CustDt.Rows(0)("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' When ChkRVat is empty or false, only column 31 is reset; columns 34 to 37
                    ' keep whatever the row held before.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                End If
                ' Recomputes the amount from the quantity and price just written. For example,
                ' quantity 1 and price 12.5 with DECIMAL_NO 2 give 12.50.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            CustDt.Clear()
            SqlCmd.Dispose()
            SqlConn.Close()
        Catch ex As Exception
            Dim ErrTrace As Object = New StackTrace(ex, True)
            ' Logs the error text, the form caption joined to this method's name, the error
            ' number, and the trimmed tail of the stack trace text after its last lowercase e.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ErrTrace.ToString, Len(ErrTrace.ToString) - ErrTrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Normalises cells 4, 5 and 6 of row TRowno only while the current cell is in column 4 or 5;
    ''' from any other column it does nothing. Non-empty values are reformatted to DECIMAL_NO
    ''' places. Blanks become plain 1 for quantity and 0 for price and amount. It does not multiply,
    ''' so column 6 is not recomputed from the new quantity or price.
    ''' </summary>
    Private Sub CalAmount(ByVal TRowno As Integer)
        Try
            If DGV1.CurrentCell.ColumnIndex = 4 Or DGV1.CurrentCell.ColumnIndex = 5 Then

                ' A cell holding Nothing also equals "" under VB string comparison, so unset cells
                ' take the blank branch.
                If Trim(DGV1.Rows(TRowno).Cells(4).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(4).Value = FormatNumber(DGV1.Rows(TRowno).Cells(4).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(4).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(5).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(5).Value = FormatNumber(DGV1.Rows(TRowno).Cells(5).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(5).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(6).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(6).Value = 0
                End If
            End If
        Catch ex As Exception
            Dim ErrTrace As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ErrTrace.ToString, Len(ErrTrace.ToString) - ErrTrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub C1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus

    End Sub

    ''' <summary>
    ''' LblAmWithoutDisc is cleared first. If any cell fails to convert during the sums, the Catch
    ''' leaves that label empty and TxtItmQnt unchanged from before.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try

            LblAmWithoutDisc.Text = ""
            Dim TOT_Deb As Double = 0
            Dim TOT_Qnt As Double = 0


            ' Blank cells get defaults first so the sums below add numbers. The new-row placeholder
            ' is passed over: it holds no line, and under Mono a value set on it is not kept while
            ' CellValueChanged still fires, which would call this again without end.
            For I As Integer = 0 To DGV1.RowCount - 1
                If DGV1.Rows(I).IsNewRow Then Continue For
                If Trim(DGV1.Rows(I).Cells(6).Value) = "" Then DGV1.Rows(I).Cells(6).Value = 0
                If Trim(DGV1.Rows(I).Cells(4).Value) = "" Then DGV1.Rows(I).Cells(4).Value = 1
                If Trim(DGV1.Rows(I).Cells(5).Value) = "" Then DGV1.Rows(I).Cells(5).Value = 0

                ' Adding an Object cell to a Double converts its text to a number, including
                ' DECIMAL_NO-formatted text. For example, two rows with amounts 10 and 2.5 and
                ' quantities 3 and 1, where the second has an empty column 1, give 12.5 and 3.
                TOT_Deb = TOT_Deb + DGV1.Rows(I).Cells(6).Value
                ' Quantity counts only for rows that have an item number in column 1. The checks
                ' run from Nothing to DBNull to empty text, so ToString is called only on a real
                ' value.
                If Not IsNothing(DGV1.Rows(I).Cells(1).Value) Then
                    If Not DGV1.Rows(I).Cells(1).Value Is DBNull.Value Then
                        If Not String.IsNullOrEmpty(DGV1.Rows(I).Cells(1).Value.ToString()) Then
                            TOT_Qnt = TOT_Qnt + DGV1.Rows(I).Cells(4).Value
                        End If
                    End If
                End If


            Next
            LblAmWithoutDisc.Text = CStr(TOT_Deb)
            TxtItmQnt.Text = CStr(TOT_Qnt)


        Catch ex As Exception
            Dim ErrTrace As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ErrTrace.ToString, Len(ErrTrace.ToString) - ErrTrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Scans every column for the one shown at display position CurColDisplayIndex + 1 and returns
    ''' its Index. When none matches, for example at the last visible position, the result is 0, the
    ''' default of CurColumnIndex.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, TCurrRow As Integer)
        Dim CurColumnIndex As Integer
        Try

            For CNT As Integer = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns(CNT).DisplayIndex = CurColDisplayIndex + 1 Then
                    CurColumnIndex = DGV1.Columns(CNT).Index
                    Exit For
                End If
            Next

            selectnextcol = CurColumnIndex

        Catch ex As Exception
            Dim ErrTrace As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ErrTrace.ToString, Len(ErrTrace.ToString) - ErrTrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Resets cells 0 to 9 of row TRowNo: text cells become empty strings, quantity becomes 1, and
    ''' price and amount become 0, matching the defaults in TOT_DBCR and CalAmount. Cells beyond 9,
    ''' such as 26, 31 and 34 to 38 that ItmName_info01 fills, are left as they were.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            DGV1.Rows(TRowNo).Cells(0).Value = ""
            DGV1.Rows(TRowNo).Cells(1).Value = ""
            DGV1.Rows(TRowNo).Cells(2).Value = ""
            DGV1.Rows(TRowNo).Cells(3).Value = ""
            DGV1.Rows(TRowNo).Cells(4).Value = 1
            DGV1.Rows(TRowNo).Cells(5).Value = 0
            DGV1.Rows(TRowNo).Cells(6).Value = 0
            DGV1.Rows(TRowNo).Cells(7).Value = ""
            DGV1.Rows(TRowNo).Cells(8).Value = ""
            DGV1.Rows(TRowNo).Cells(9).Value = ""
        Catch ex As Exception
            Dim ErrTrace As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ErrTrace.ToString, Len(ErrTrace.ToString) - ErrTrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Sets column 6 of row CurrRowNo to quantity times price, formatted to DECIMAL_NO places.
    ''' Blank quantity is filled with 1 and blank price with 0 first. A row with nothing in column 1
    ''' is left untouched. For example, quantity 2 and price 7.25 at two places give 14.50.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            If Trim(DGV1.Rows(CurrRowNo).Cells(1).Value) = "" Then
                Exit Function
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(4).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(4).Value = FormatNumber(1, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(5).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(5).Value = FormatNumber(0, DECIMAL_NO)
            End If
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then
                DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(0, DECIMAL_NO)
            End If
            ' Both cells hold text, so the multiplication relies on VB's late-bound conversion to
            ' Double. Text that does not convert raises, and the amount keeps its previous value.
            DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(4).Value * DGV1.Rows(CurrRowNo).Cells(5).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim ErrTrace As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ErrTrace.ToString, Len(ErrTrace.ToString) - ErrTrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' A double-click on any cell, header cells included, runs mouse_Dclick_dgv1; the row and
    ''' column carried in e are not passed on.
    ''' </summary>
    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            mouse_Dclick_dgv1()
        Catch ex As Exception
            Dim ErrTrace As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(ErrTrace.ToString, Len(ErrTrace.ToString) - ErrTrace.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
