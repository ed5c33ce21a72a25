' Totals the rows of the grid DGV1 into the form's summary labels and text boxes, and fills a grid
' row with item data found by item number or name. TOT_DBCR_Copy01 walks every row, writes 0 into
' blank numeric cells, adds up chosen columns, and writes the sums to the form before calling
' CalcDiscountAmount. Itm_No and ItmName_info pass the lookup to the shared helpers
' FillDgvWithItemNo and FillDgvWithItemName. Itm_No01 queries the branch item table itself, and if
' nothing matches it opens the Form45 search. Every method catches its own errors and passes them
' to ERROR_CODE.
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form70
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes all totals from scratch on each call, so it can be called again after any row
    ''' edit without keeping running state.
    ''' </summary>
    Private Sub TOT_DBCR_Copy01()
        Try
            ' The two labels are blanked first, so if an error stops the pass they stay empty
            ' rather than showing stale totals.
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""

            Dim AccAmount As Double = 0
            Dim TotDisc As Double = 0
            Dim ItmTotDisc As Double = 0
            Dim ItmTotNet As Double = 0
            Dim ItmTotNetWitoutDec As Double = 0
            Dim ItmTotNeVat As Double = 0
            Dim ItmTotNeWitVat As Double = 0

            ' Trim of an empty or Nothing cell gives "", so those cells are written back as 0.
            ' This keeps the += steps below from failing on blank text. Cells 7 and 8 are also
            ' zeroed here, although this loop does not sum them.
            For CurrRow = 0 To DGV1.RowCount - 1
                If Trim(DGV1.Rows(CurrRow).Cells(9).Value) = "" Then DGV1.Rows(CurrRow).Cells(9).Value = 0
                If Trim(DGV1.Rows(CurrRow).Cells(6).Value) = "" Then DGV1.Rows(CurrRow).Cells(6).Value = 0
                If Trim(DGV1.Rows(CurrRow).Cells(7).Value) = "" Then DGV1.Rows(CurrRow).Cells(7).Value = 0
                If Trim(DGV1.Rows(CurrRow).Cells(8).Value) = "" Then DGV1.Rows(CurrRow).Cells(8).Value = 0
                If Trim(DGV1.Rows(CurrRow).Cells(29).Value) = "" Then DGV1.Rows(CurrRow).Cells(29).Value = 0
                If Trim(DGV1.Rows(CurrRow).Cells(30).Value) = "" Then DGV1.Rows(CurrRow).Cells(30).Value = 0
                If Trim(DGV1.Rows(CurrRow).Cells(32).Value) = "" Then DGV1.Rows(CurrRow).Cells(32).Value = 0
                If Trim(DGV1.Rows(CurrRow).Cells(33).Value) = "" Then DGV1.Rows(CurrRow).Cells(33).Value = 0
                ' The cell values are converted as they are added. For example, two rows with 100
                ' and 50 in cell 9 give AccAmount 150, which is shown with DECIMAL_NO decimals.
                AccAmount += DGV1.Rows(CurrRow).Cells(9).Value
                ItmTotDisc += DGV1.Rows(CurrRow).Cells(29).Value
                ItmTotNet += DGV1.Rows(CurrRow).Cells(30).Value
                ItmTotNetWitoutDec += DGV1.Rows(CurrRow).Cells(6).Value
                ItmTotNeVat += DGV1.Rows(CurrRow).Cells(32).Value
                ItmTotNeWitVat += DGV1.Rows(CurrRow).Cells(33).Value
            Next
            ' Column 29's sum goes out unformatted, unlike the amount label below it.
            LblAmWithoutDisc.Text = ItmTotDisc
            LblAmontBDisc.Text = FormatNumber(AccAmount, DECIMAL_NO)
            ' This pass's ItmTotNet is used directly. TxtItmTotDisc is refreshed only further
            ' down, from ItmTotNet.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + ItmTotNet
            ' The formatted label is parsed back with CDbl. With 150 in the label and 10 in
            ' TxtDiscNet this gives 140. A blank or non-numeric TxtDiscNet raises an error here
            ' and on the line above, and the error goes to the Catch.
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
            LblVatAmnt.Text = ItmTotNeVat
            ' The after-VAT total is column 33's sum minus the same net discount. For example, 165
            ' - 10 = 155.
            LblTotAmntAfVat.Text = ItmTotNeWitVat - CDbl(TxtDiscNet.Text)
            TxtItmTotDisc.Text = ItmTotNet
            ' Called last, so it runs only after every total on the form has been written for this
            ' pass.
            CalcDiscountAmount()
        Catch ex As Exception
            ' Reports the quoted message, the form caption joined to the method name, the error
            ' number, and the trimmed text after the last "e" of the stack trace built with file
            ' information.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Finds the column shown at the next display position and returns its Index. When columns are
    ''' reordered, Index and DisplayIndex differ. For example, if column 5 is displayed at position
    ''' 3, passing 2 returns 5. If no column sits at the next position, the loop finds nothing and 0
    ''' is returned.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Try
            Dim count As Integer
            Dim CurrentCellIndex As Integer
            For count = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns(count).DisplayIndex = CurColDisplayIndex + 1 Then
                    CurrentCellIndex = DGV1.Columns(count).Index
                    Exit For
                End If
            Next count
            Return CurrentCellIndex
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' The lookup goes to the shared helper with this form's grid and combo control; the code
    ''' "7001" equals the form6list value that Itm_No01 sets before opening Form45.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "7001", "005")

            Exit Function
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' A blank item number returns at once and runs no query.
    ''' </summary>
    Private Function Itm_No01(ByVal accno As String)
        Try
            If Trim(accno) = "" Then
                Exit Function
            End If

            Dim SqlConnectionstr As OleDb.OleDbConnection
            Dim DBAdapter As OleDb.OleDbDataAdapter
            Dim DBTable As DataTable
            SqlConnectionstr = New OleDb.OleDbConnection
            DBAdapter = New OleDb.OleDbDataAdapter
            DBTable = New DataTable

            SqlConnectionstr = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is the fixed prefix joined to Brn_NO. The item number is bound to the
            ' positional "?" parameter. Ordering by Dnum makes Rows(0) the row with the lowest
            ' Dnum when several rows match.
            DBAdapter = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", SqlConnectionstr)
            DBAdapter.SelectCommand.Parameters.AddWithValue("?", accno)
            DBTable = New DataTable("CustTbl")
            DBAdapter.Fill(DBTable)

            ' With no match, the current cell position is stored in QS_ROWNO and QS_COLNO and C1
            ' is hidden. form6list is set to 7001, the search box is prefilled with the typed
            ' text, and MDIParent1 is disabled while Form45 is shown. PrepEmptyRpw then runs on
            ' the current row.
            If DBTable.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7001
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' DBNull converts to "", so a null or blank field writes an empty cell and also
                ' clears C1.Text. The same pattern repeats for each field below.
                If Trim(DBTable.Rows(0).Item("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(DBTable.Rows(0).Item("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If
                If Trim(DBTable.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(DBTable.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(DBTable.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(DBTable.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(DBTable.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DBTable.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(DBTable.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    ' Numeric fields are formatted with DECIMAL_NO, and a blank becomes a
                    ' formatted 0.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DBTable.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If


                ' Cell 6 is reset to 1 on every successful lookup, whatever value it held before.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)

                ' The price is read only when LOC_TYPE is "4", otherwise cell 7 keeps its old
                ' value. The column name is built from parts, so WrHouse_NO "2" reads Sal0Price42,
                ' and a name missing from the table raises an error that goes to the Catch.
                If LOC_TYPE = "4" Then
                    If Trim(DBTable.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(DBTable.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If

                End If

                If Trim(DBTable.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(DBTable.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' An empty flag counts as no VAT. Other text is converted to Boolean; text that
                ' does not convert raises an error, which goes to the Catch.
                If Trim(DBTable.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso Trim(DBTable.Rows(0).Item("ChkRVat").ToString) Then
                    ' The VAT cells 31 and 34 to 37 are filled only inside this branch.
                    If Trim(DBTable.Rows(0).Item("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(DBTable.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else

                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If

                    If Trim(DBTable.Rows(0).Item("VatRAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = DBTable.Rows(0).Item("VatRAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If

                    If Trim(DBTable.Rows(0).Item("VatRAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = DBTable.Rows(0).Item("VatRAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(DBTable.Rows(0).Item("VatRNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = DBTable.Rows(0).Item("VatRNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If

                    If Trim(DBTable.Rows(0).Item("VatRName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = DBTable.Rows(0).Item("VatRName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' Without VAT, cell 31 is set to 0 but cells 34 to 37 keep whatever they held
                    ' before.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' Runs only after a match has filled the row, using the same current row index.
                CurrCharge(DGV1.CurrentRow.Index)

            End If
            ' Both branches reach this cleanup, but an exception skips it and goes straight to the
            ' Catch.
            DBTable.Clear()
            DBAdapter.Dispose()
            SqlConnectionstr.Close()
            Exit Function

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Works like Itm_No, but matches on the item name and passes the code "7004".
    ''' </summary>
    Public Function ItmName_info(ByVal ItmName As String)
        Try
            FillDgvWithItemName(ItmName, DGV1, C1, "7004", "005")
            Exit Function
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right((New System.Diagnostics.StackTrace(ex, True)).ToString, Len((New System.Diagnostics.StackTrace(ex, True)).ToString) - (New System.Diagnostics.StackTrace(ex, True)).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function


End Class
