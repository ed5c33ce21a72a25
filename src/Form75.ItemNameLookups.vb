' Looks up a stock item in the branch's "itms" table, either by item number or by first item name,
' and copies the first matching record into fixed cells of DGV1's current row. When a record is
' found, the code writes names, unit, unit factor, price, discount and, for VAT-flagged items, VAT
' details, and then calls CurrCharge on that row. When no record is found, it saves the current
' cell position in QS_ROWNO and QS_COLNO and sets a form6list code. It usually opens Form45 seeded
' with the typed text while MDIParent1 is disabled, and then calls PrepEmptyRpw on the row.
' ItmName_info hands the same kind of lookup to FillDgvWithItemName, and every method sends
' exceptions to ERROR_CODE.
Imports System.Data
Imports System.Data.DataView
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports VBM = MoveResizeControl ''MOVE CONTROL
Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Matches on Itmno. Every branch reads DGV1.CurrentRow.Index, so a current row must exist; if
    ''' it does not, the resulting exception goes to the Catch below. The Function never assigns a
    ''' return value, so callers receive Nothing.
    ''' </summary>
    Public Function Itm_No01(ByVal accno As String)
        Try
            ' A blank or whitespace-only number returns before any connection or query is created.
            If Trim(accno) = "" Then Exit Function
            Dim MyCon2 As New OleDb.OleDbConnection
            Dim sda2 As New OleDb.OleDbDataAdapter
            Dim dbDataSet2 As New DataTable
            MyCon2 = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is built by appending Brn_NO, so each branch value selects its own
            ' table. The item number is bound to the positional OleDb "?" placeholder. Only
            ' Rows(0) is read later, so when several rows share an Itmno, the one with the lowest
            ' Dnum wins.
            sda2 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", MyCon2)
            sda2.SelectCommand.Parameters.AddWithValue("?", accno)
            dbDataSet2 = New DataTable("CustTbl")
            sda2.Fill(dbDataSet2)
            ' No match: the row and column are stored, and form6list is set to 7501, before Form45
            ' is shown, so these values are already in place when it opens.
            If dbDataSet2.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7501
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                ' Runs after Form45.Show on the same row index that was just saved in QS_ROWNO.
                PrepEmptyRpw(DGV1.CurrentRow.Index)

            Else

                ' Text columns are trimmed before they are copied. A blank value writes "" to the
                ' cell and also clears C1.Text, which every empty-field branch below does as well.
                If Trim(dbDataSet2.Rows(0)("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(dbDataSet2.Rows(0)("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If
                If Trim(dbDataSet2.Rows(0)("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dbDataSet2.Rows(0)("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(dbDataSet2.Rows(0)("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dbDataSet2.Rows(0)("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(dbDataSet2.Rows(0)("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dbDataSet2.Rows(0)("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                ' Numeric fields are formatted with DECIMAL_NO decimals. For example, ItmUnitF1 =
                ' 12 with DECIMAL_NO = 2 gives "12.00" in cell 26, and a blank value gives "0.00".
                If Trim(dbDataSet2.Rows(0)("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dbDataSet2.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' Cells 6 and 16 to 18 are set to 1 for every found item, whatever the record
                ' holds.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)

                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)

                ' Price goes to cell 7 and PDisc to cell 8. Both fall back to a formatted zero
                ' when blank.
                If Trim(dbDataSet2.Rows(0)("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dbDataSet2.Rows(0)("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(dbDataSet2.Rows(0)("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dbDataSet2.Rows(0)("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' An empty flag counts as no VAT. Otherwise the trimmed text is converted to
                ' Boolean, so "True", "False" or a number work. Any other text raises an exception,
                ' and the Catch logs it after the earlier cells are already written.
                If Trim(dbDataSet2.Rows(0)("ChkPVat").ToString) <> "" AndAlso Trim(dbDataSet2.Rows(0)("ChkPVat").ToString) = True Then
                    ' VAT percentage goes to cell 31 and is formatted only when present. Blank
                    ' gives an unformatted 0.
                    If Trim(dbDataSet2.Rows(0)("VatPPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dbDataSet2.Rows(0)("VatPPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0 ' vat perc
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPAccNo").ToString) <> "" Then
                        ' Cells 34 to 37 receive the raw field values, untrimmed, unlike the name
                        ' cells above.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dbDataSet2.Rows(0)("VatPAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dbDataSet2.Rows(0)("VatPAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dbDataSet2.Rows(0)("VatPNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dbDataSet2.Rows(0)("VatPName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' When the item has no VAT, only cell 31 is reset. Cells 34 to 37 keep
                    ' whatever the row held before.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Called after every cell above is written, so it works on the newly filled values
                ' of this row.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' Releases the table rows, adapter and connection on the normal path.
            dbDataSet2.Clear()
            sda2.Dispose()
            MyCon2.Close()

        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", VB.Trim(Me.Text) & ":" & VB.Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, VB.Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Delegates the name lookup to FillDgvWithItemName, passing DGV1, C1, the code "7504" and
    ''' "012". 7504 is the same form6list value that ItmName_info01 sets when nothing matches.
    ''' </summary>
    Public Function ItmName_info(ByVal ItmName As String)

        Try


            FillDgvWithItemName(ItmName, DGV1, C1, "7504", "012")


        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", VB.Trim(Me.Text) & ":" & VB.Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, VB.Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Works like Itm_No01 but matches on ItmName1 and writes the found item number into cell 1
    ''' instead of writing the name into cell 2.
    ''' </summary>
    Public Function ItmName_info01(ByVal ItmName As String)

        Try
            ' A blank name returns before any query, and as in Itm_No01 no return value is
            ' assigned.
            If Trim(ItmName) = "" Then Exit Function
            Dim MyCon2 As New OleDb.OleDbConnection
            Dim sda2 As New OleDb.OleDbDataAdapter
            Dim dbDataSet2 As New DataTable
            MyCon2 = New OleDb.OleDbConnection(SqlProviderStr)
            ' The name must equal ItmName1 exactly as the provider compares it. The lowest Dnum
            ' wins among duplicates.
            sda2 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", MyCon2)
            sda2.SelectCommand.Parameters.AddWithValue("?", ItmName)
            dbDataSet2 = New DataTable("CustTbl")
            sda2.Fill(dbDataSet2)
            If dbDataSet2.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' With StockSearchType = 1, no search form opens. Only the position is saved, C1
                ' is hidden and PrepEmptyRpw runs.
                If StockSearchType = 1 Then
                Else

                    ' Code 7504 is set before Form45 is shown, with the typed name seeded into its
                    ' search box.
                    form6list = 7504
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                PrepEmptyRpw(DGV1.CurrentRow.Index)

            Else


                ' The item number is trimmed into cell 1. The ItmName1 cell is left as the user
                ' typed it.
                If Trim(dbDataSet2.Rows(0)("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(dbDataSet2.Rows(0)("ItmNo").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If
                If Trim(dbDataSet2.Rows(0)("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dbDataSet2.Rows(0)("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(dbDataSet2.Rows(0)("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dbDataSet2.Rows(0)("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(dbDataSet2.Rows(0)("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dbDataSet2.Rows(0)("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                If Trim(dbDataSet2.Rows(0)("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dbDataSet2.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' As in Itm_No01, cells 6 and 16 to 18 are forced to 1 on every match.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)

                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)


                If Trim(dbDataSet2.Rows(0)("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dbDataSet2.Rows(0)("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                If Trim(dbDataSet2.Rows(0)("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dbDataSet2.Rows(0)("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' The same Boolean conversion of ChkPVat applies here, so unconvertible text
                ' raises an exception after the earlier cells are already written.
                If Trim(dbDataSet2.Rows(0)("ChkPVat").ToString) <> "" AndAlso Trim(dbDataSet2.Rows(0)("ChkPVat").ToString) = True Then
                    If Trim(dbDataSet2.Rows(0)("VatPPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dbDataSet2.Rows(0)("VatPPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dbDataSet2.Rows(0)("VatPAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dbDataSet2.Rows(0)("VatPAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dbDataSet2.Rows(0)("VatPNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If

                    If Trim(dbDataSet2.Rows(0)("VatPName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dbDataSet2.Rows(0)("VatPName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' Without VAT, only cell 31 is zeroed, and cells 34 to 37 are left unchanged.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Recalculates the row only after all looked-up values are in place.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            dbDataSet2.Clear()
            sda2.Dispose()
            MyCon2.Close()

        Catch ex As Exception
            ' Logging uses the same form title, method name and trailing stack text as in
            ' Itm_No01.
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", VB.Trim(Me.Text) & ":" & VB.Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, VB.Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function



End Class
