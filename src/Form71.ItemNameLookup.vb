' Fills the current row of the grid DGV1 with item details read from the branch table named "itms"
' followed by Brn_NO. Itm_No_Copied01 looks the item up by item number and ItmName_info01 by its
' first name, while ItmName_info hands the whole job to FillDgvWithItemName. When a lookup
' matches, only the first row in Dnum order is used: its fields go into fixed cell indexes of
' DGV1.CurrentRow, and then CurrCharge runs on that row. When nothing matches, the grid position
' is saved in QS_ROWNO and QS_COLNO, C1 is hidden, Form45 is usually opened with the typed text,
' and PrepEmptyRpw blanks the row. Every method reports exceptions through ERROR_CODE instead of
' rethrowing, and each needs DGV1 to have a current row.
Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    'only to show datagridview info
    Private Function Itm_No_Copied01(ByVal accno As String)
        ' Looks up the item whose Itmno equals accno and copies it into the current row. The
        ' function has no return type and never assigns a result, so callers always get Nothing.
        Try

            ' A blank or all-space accno returns before any query runs, so the grid is left
            ' untouched.
            If Trim(accno) = "" Then
                Exit Function
            End If

            '///////////////////////////////////////////////////
            Dim cn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable
            ' Fill opens and closes the connection by itself when it is closed, so Open is never
            ' called. The branch number is joined into the table name, while accno goes in as the
            ' single positional OleDb parameter.
            cn = New OleDb.OleDbConnection(SqlProviderStr)
            da = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("?", accno)

            dt = New DataTable("CustTbl")

            da.Fill(dt)

            ' No match on the number: the current row and column are saved and the search form
            ' takes over the typed text.
            If dt.Rows.Count = 0 Then
                '///to open stock form when you type character/
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' form6list is set before Form45 is shown, and the search form is opened with the
                ' same accno the user typed.
                form6list = 7001

                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                ' The MDI parent is disabled before the search form appears, so input goes to
                ' Form45.
                MDIParent1.Enabled = False
                Form45.Show()
                ' Show is not modal and returns at once, so the row is blanked straight away
                ' instead of waiting for the search.
                PrepEmptyRpw(DGV1.CurrentRow.Index)

            Else
                ' Only Rows(0) is read. With duplicate item numbers, the row with the lowest Dnum
                ' wins. Each blank text field writes "" to its cell and also clears C1.Text.
                If Trim(dt.Rows(0).Item("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(dt.Rows(0).Item("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                If Trim(dt.Rows(0).Item("ItmUnitF1").ToString) <> "" Then

                    ' FormatNumber turns the factor into text with DECIMAL_NO decimals. For
                    ' example, 12.5 with DECIMAL_NO 2 gives "12.50", and a blank value gives
                    ' "0.00".
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Cell 6 is reset to 1 on every match, shown as "1.00" when DECIMAL_NO is 2,
                ' whatever it held before.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                'check the designated location type to be retailer ,wholeseller,center.....
                If LOC_TYPE = "4" Then
                    ' The price column name is built at run time. With LOC_TYPE "4" and WrHouse_NO
                    ' "2" it reads Sal0Price42. For any other LOC_TYPE the price cell 7 comes
                    ' from ItmSPRICE1.
                    If Trim(dt.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        ' If the built column name is not in the table, DataRow.Item throws. The
                        ' Catch then logs the error, and cells 8 onward and CurrCharge are skipped
                        ' for this row.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If
                Else
                    If Trim(dt.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If
                End If
                ' PDisc goes to cell 8 and is formatted the same way, with a blank value becoming
                ' a formatted zero.
                If Trim(dt.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' The ChkRVat text is converted to Boolean, so the column must read as True or
                ' False; a blank value counts as False.
                If Trim(dt.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso Trim(dt.Rows(0).Item("ChkRVat").ToString) Then
                    ' Cells 31 and 34 to 37 take the VatR columns only when ChkRVat is true. A
                    ' blank VatRPer stores the plain number 0, while the branch without VAT stores
                    ' the formatted zero text.
                    If Trim(dt.Rows(0).Item("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dt.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(dt.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        ' The account and name values are copied as the raw column objects without
                        ' Trim, unlike the name and unit cells above.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dt.Rows(0).Item("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(dt.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dt.Rows(0).Item("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(dt.Rows(0).Item("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dt.Rows(0).Item("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(dt.Rows(0).Item("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dt.Rows(0).Item("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If


                Else
                    ' With no VAT flag, all five VAT cells are reset, so values left from an
                    ' earlier item on the same row do not carry over.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    C1.Text = ""

                End If
                ' CurrCharge runs only on the match path and after every cell is written, so it
                ' sees the new price, discount, factor and VAT cells.
                CurrCharge(DGV1.CurrentRow.Index)

            End If
            '///////////////////////////////////////////////////

            dt.Clear()

            ' The adapter and connection are released only when no exception occurs before this
            ' point.
            da.Dispose()
            cn.Close()

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Does no lookup of its own: it passes the name, DGV1, C1 and the two code strings to
    ''' FillDgvWithItemName, and only the error logging stays here.
    ''' </summary>
    Public Function ItmName_info(ByVal ItmName As String)

        Try

            Call FillDgvWithItemName(ItmName, DGV1, C1, "7104", "006")

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Same steps as Itm_No_Copied01 but keyed on ItmName1. It writes ItmNo into cell 1 and leaves
    ''' cell 2 untouched, reads the price only from ItmSPRICE1, and takes VAT from the ChkPVat and
    ''' VatP columns instead of the VatR ones.
    ''' </summary>
    Public Function ItmName_info01(ByVal ItmName As String)
        Try

            ' A blank name exits at once and returns Nothing, as the number lookup does.
            If Trim(ItmName) = "" Then
                Exit Function
            End If

            '///////////////////////////////////////////////////
            Dim cn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable

            cn = New OleDb.OleDbConnection(SqlProviderStr)
            ' The match is on the whole ItmName1 value, so part of a name finds no row and goes to
            ' the no-match path.
            da = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("?", ItmName)

            dt = New DataTable("CustTbl")

            da.Fill(dt)

            If dt.Rows.Count = 0 Then
                '///to open stock form when you type character/
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False

                ' When StockSearchType is 1, no search form opens and form6list is not changed.
                ' The grid position is still saved, C1 is hidden and the row is still cleared
                ' below.
                If StockSearchType = 1 Then

                Else
                    ' The code 7104 is set here, where the number lookup sets 7001 before Form45
                    ' is shown.
                    form6list = 7104
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' The found item number fills cell 1, so a row entered by name ends up with the
                ' same number cell that a number lookup reads from.
                If Trim(dt.Rows(0).Item("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(dt.Rows(0).Item("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                If Trim(dt.Rows(0).Item("ItmUnitF1").ToString) <> "" Then

                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)


                ' LOC_TYPE is not checked here, so the price in cell 7 always comes from
                ' ItmSPRICE1 for name lookups.
                If Trim(dt.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(dt.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' ChkPVat must read as True or False, because its text is converted to Boolean; a
                ' blank value counts as False.
                If Trim(dt.Rows(0).Item("ChkPVat").ToString) <> "" AndAlso Trim(dt.Rows(0).Item("ChkPVat").ToString) Then
                    ' A blank VatPPer stores the plain number 0 in cell 31, as the VatR branch
                    ' does.
                    If Trim(dt.Rows(0).Item("VatPPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dt.Rows(0).Item("VatPPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(dt.Rows(0).Item("VatPAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dt.Rows(0).Item("VatPAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(dt.Rows(0).Item("VatPAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dt.Rows(0).Item("VatPAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(dt.Rows(0).Item("VatPNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dt.Rows(0).Item("VatPNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(dt.Rows(0).Item("VatPName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dt.Rows(0).Item("VatPName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If


                Else
                    ' The VAT cells are cleared when the flag is blank or false, and C1.Text is
                    ' emptied.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    C1.Text = ""

                End If
                ' As with the number lookup, the row is recalculated only after a match.
                CurrCharge(DGV1.CurrentRow.Index)

            End If
            '///////////////////////////////////////////////////

            dt.Clear()

            da.Dispose()
            cn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Resets cells 0 to 26 of row TRowNo. Text cells become "", cell 6 becomes 1, and cells 7, 8,
    ''' 9, 12, 13, 19 and 20 become 0. Cells from 27 up, including VAT cells 31 and 34 to 37, keep
    ''' their values. An index outside the grid throws, and the cells already written stay changed.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            ' Cell 0 is cleared as well, although neither lookup writes to it.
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
            ' Cell 26 is left as an empty string here, while a successful lookup always stores a
            ' formatted number in it.
            DGV1.Rows(TRowNo).Cells(26).Value = ""

        Catch ex As Exception
            ' The error is logged the same way as in the lookups, and the method simply returns.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
