' Matches what the user typed in the current row of the DGV1 grid against the branch's item and
' cost tables, and drives the floating currency combo that edits cells. UnitInfo and CostName_info
' query a table whose name ends with Brn_NO. A match writes the unit name and factor (columns 5
' and 26) or the cost name (column 10). With no match they record the cell in QS_ROWNO/QS_COLNO,
' set form27list to a code, show Form27 and disable the MDI parent. The currency combo writes an
' exchange rate into column 12, commits its text on Enter, moves to the next editable cell and
' calls mouse_Dclick_dgv1. Exceptions in each handler go to ERROR_CODE.
Imports System
Imports System.Data.SqlClient
Imports ADODB
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports System.Reflection.BindingFlags
Imports Zen.Barcode

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves UnitName for the current row's item in up to three stages. A typed number 1 to 5
    ''' picks that unit slot. Otherwise it takes the first of ItmUNIT1..ItmUNIT5 whose name contains
    ''' UnitName. If neither settles it, an exact-match query runs and opens Form27 when that finds
    ''' nothing. The item is looked up by the ItmNo argument, not by the grid's column 1.
    ''' </summary>
    Public Function UnitInfo(ByVal ItmNo As String, ByVal UnitName As String)

        Try
            ' Cleared first, so a blank column 1 leaves ItmNoForUnits empty and the method does
            ' nothing else.
            ItmNoForUnits = ""
            ' DGV1.CurrentRow must exist; if it is Nothing, the exception goes to the Catch block
            ' and is reported through ERROR_CODE.
            If Not Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString) = "" Then

                ItmNoForUnits = Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString)
                ' A blank UnitName is rejected here, and that matters below: every String.Contains
                ' test on an empty string would be true, so slot 1 would always match.
                If Not Trim(UnitName) = "" Then
                    Dim SqlConnection1 As New OleDb.OleDbConnection
                    SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
                    ' The Using block disposes the connection on every exit path, including each
                    ' Exit Function below and any exception.
                    Using SqlConnection1
                    SqlConnection1.Open()
                    ''البحث عن  I 
                    Dim DataAdapter1 As New OleDb.OleDbDataAdapter
                    Dim DataTable1 As New DataTable
                    ' Only the table suffix Brn_NO is concatenated; the item number is bound as a
                    ' positional OleDb parameter. With several rows for one item, only Rows(0),
                    ' the lowest Dnum, is read.
                    DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", SqlConnection1)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", ItmNo)
                    DataTable1 = New DataTable("Cust27302bl")
                    DataAdapter1.Fill(DataTable1)

                    If DataTable1.Rows.Count > 0 Then

                        ' Val reads the leading number of the cell text, so "2 boxes" gives 2 and
                        ' "Box" gives 0, which goes to the name branch. A fraction such as 2.5
                        ' passes this range test but matches none of the branches below, so it
                        ' falls through to the exact-match query.
                        If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) > 0 And Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) <= 5 Then
                            ' Each numbered branch works the same way. For example, typing 3 where
                            ' ItmUNIT3 is "Carton" and ItmUnitF3 is 12 writes "Carton" to column 5
                            ' and 12, formatted by FormatNumber with DECIMAL_NO places, to column
                            ' 26.
                            If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 1 Then

                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF1").ToString) = "" Then
                                        ' Column 26 gets a formatted string from FormatNumber
                                        ' rather than a raw number; a blank factor falls back to
                                        ' 1.
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    ' An empty slot clears the unit name and resets the factor to
                                    ' 1, so the row does not keep a number that names no unit.
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                ' Returning here skips the second query, so picking a slot by
                                ' number never opens Form27.
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 2 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF2").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF2"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 3 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF3").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF3"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 4 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF4").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF4"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function

                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 5 Then
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF5").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF5"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
                                Exit Function
                            End If

                        Else 'العمود
                            ' Slots are tried in order 1 to 5 and the first hit wins. With
                            ' ItmUNIT1 "Box 12" and ItmUNIT2 "Box 24", typing "Box" selects slot
                            ' 1. Contains is case-sensitive.
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF1").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT2").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF2").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF2"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT3").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF3").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF3"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT4").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF4").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF4"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If


                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If
                            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                            If Not Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString) = "" Then
                                If Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT5").ToString)
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF5").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF5"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                    SqlConnection1.Close()
                                    Exit Function
                                End If
                            End If


                        End If

                    Else 'اذا كان  J
                    End If

                    ' Reached when the item has no row, when no unit name contains UnitName, or
                    ' when the number was not a whole 1 to 5.
                    DataTable1.Clear()
                    DataAdapter1.Dispose()
                    ''''''''''''''''''''''''
                    ''''''''''''''''''''''''
                    ''''''''''''''''''''''''
                    DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? And (ItmUNIT1 = ? or ItmUNIT2 = ?  or ItmUNIT3 = ? or ItmUNIT4 = ? or ItmUNIT5 = ?) ORDER BY Dnum ASC", SqlConnection1)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", ItmNo)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", UnitName)
                    DataTable1 = New DataTable("Cust27302bl")
                    DataAdapter1.Fill(DataTable1)

                    If DataTable1.Rows.Count > 0 Then

                    Else
                        ' Saves the row and column of the cell that started the lookup before
                        ' Form27 opens.
                        QS_ROWNO = DGV1.CurrentRow.Index
                        QS_COLNO = DGV1.CurrentCell.ColumnIndex
                        C1.Text = ""
                        C1.Visible = False
                        ''ضافة الاسناد
                        form27list = 7302
                        ' Show is non-modal, so the method goes on at once. Disabling the MDI
                        ' parent keeps the user from editing other forms while Form27 is open.
                        Form27.Show()
                        Me.MdiParent.Enabled = False
                        ' The unmatched text is cleared from the unit cell right after Form27
                        ' opens.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    End If

                    DataTable1.Clear()
                    DataAdapter1.Dispose()

                    SqlConnection1.Close()
                    Exit Function
                    End Using
                End If

            End If
            Exit Function
        Catch ex As Exception
            ' Reports the error text and number, the form caption with the method name, and the
            ' part of the stack trace after its last letter "e". Every handler in this file uses
            ' the same call.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
            Exit Function

        End Try

    End Function
    ''' <summary>
    ''' Looks up a cost center by its exact name. Only rows with DSECONDRY = 0 count, and they are
    ''' ordered by dcode1. The first row's dname goes into column 10. When there is no match, Form27
    ''' opens with the caller's Costform27list code, which is 7303 from the Enter handler below.
    ''' </summary>
    Public Function CostName_info(ByVal CostName As String, ByVal Costform27list As Integer)

        Try

            ' A blank CostName does nothing: it does not query, and column 10 is left as it is.
            If Not Trim(CostName) = "" Then

                Dim SqlConnection1 As New OleDb.OleDbConnection
                SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
                Using SqlConnection1
                SqlConnection1.Open()
                ''البحث عن  I 
                Dim DataAdapter1 As New OleDb.OleDbDataAdapter
                Dim DataTable1 As New DataTable
                ' Only the Brn_NO suffix is concatenated into the SQL; the name itself is bound as
                ' the single positional parameter.
                DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * FROM cod" & Brn_NO & " WHERE " & _
                            "dNAME = ? AND DSECONDRY = 0 ORDER BY dcode1", SqlConnection1)
                DataAdapter1.SelectCommand.Parameters.AddWithValue("?", CostName)
                DataTable1 = New DataTable("Cust27303bl")
                DataAdapter1.Fill(DataTable1)

                If DataTable1.Rows.Count > 0 Then

                    If Not Trim(DataTable1.Rows(0).Item("dNAME").ToString) = "" Then
                        ' The stored dname, not the typed text, is written back. This differs from
                        ' the typed text only where the database's comparison ignores differences
                        ' such as case.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = DataTable1.Rows(0).Item("dname").ToString
                    End If
                Else
                    ' Same hand-off as in UnitInfo: the triggering cell is recorded, the caller's
                    ' code is set in form27list, Form27 opens, the MDI parent is disabled and
                    ' column 10 is cleared.
                    QS_ROWNO = DGV1.CurrentRow.Index
                    QS_COLNO = DGV1.CurrentCell.ColumnIndex
                    C1.Visible = False
                    ''ضافة الاسناد
                    form27list = Costform27list
                    Form27.Show()
                    Me.MdiParent.Enabled = False
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = ""
                End If

                DataTable1.Clear()
                DataAdapter1.Dispose()

                SqlConnection1.Close()
                Exit Function
                End Using

            End If
            Exit Function
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
            Exit Function

        End Try

    End Function



    ''' <summary>
    ''' Fires on every selection change, including ones made with the keyboard while the combo is
    ''' open. The rate for the trimmed currency text goes into column 12 of the current row.
    ''' </summary>
    Private Sub CmbCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCurrency.SelectedIndexChanged
        Try
            DGV1.CurrentRow.Cells(12).Value = GetChangePrice(Trim(CmbCurrency.Text))

            ' Runs after the rate has been written to column 12, passing the current row's index.
            CurrCharge(DGV1.CurrentRow.Index)

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Handles three keys for the floating currency combo: Enter commits and advances, Down (only
    ''' as forwarded from KeyDown) commits or appends a row, and Escape cancels.
    ''' </summary>
    Private Sub CmbCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCurrency.KeyPress

        Try

            Dim SelectedColumn As Integer
            Dim Selectedrow As Integer
            Dim i As Integer
            ' The Enter path writes the combo text into the current cell, runs the lookup for that
            ' column if C1 holds text, then moves the selection forward.
            If e.KeyChar = Convert.ToChar(Keys.Return) Then

                ' The combo text goes into whichever cell is current, not only the currency
                ' column.
                DGV1.CurrentCell.Value = CmbCurrency.Text
                CmbCurrency.Visible = False

                SelectedColumn = DGV1.CurrentCell.ColumnIndex
                Selectedrow = DGV1.CurrentRow.Index
                ''''''''''''''''''''''''''''''''''''
                ''ضافة الاسناد
                If SelectedColumn = 3 And Not Trim(C1.Text) = "" Then
                    ' Column 3 routes C1's text to Itm_No and column 4 to ItmName_info. Column 10
                    ' routes it to CostName_info with picker code 7303.
                    Itm_No(C1.Text)
                End If
                ''''''''''''''''''''''''''''''''''''
                If SelectedColumn = 4 And Not Trim(C1.Text) = "" Then
                    ItmName_info(C1.Text)
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''' ''ضافة الاسناد COST CENTER
                If SelectedColumn = 10 And Not Trim(C1.Text) = "" Then
                    CostName_info(C1.Text, 7303)
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ''''''''''''''''''''''''''''''''''''
                ''ضافة الاسناد
                If DGV1.CurrentCell.ColumnIndex = 11 Then
                End If
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''
                i = 1
                ' Scans right from the current column for the first cell that is neither ReadOnly
                ' nor hidden. Cells past the last column wrap to the next row.
                Do
                    ' For example, with 30 columns and SelectedColumn 28: i=1 tests column 29; if
                    ' that cell is skipped, i=2 reaches 30, which equals ColumnCount, so the scan
                    ' wraps.
                    If (SelectedColumn + i) = DGV1.ColumnCount Then
                        ' On the last row a row is added first, so the wrap always has a row to
                        ' land on.
                        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then
                            DGV1.Rows.Add()
                            For n As Integer = 0 To DGV1.ColumnCount - 1
                                ' After Rows.Add, each value of the row at the current index is
                                ' copied to the row above it, and the current row is blanked.
                                DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(n).Value = DGV1.Rows(DGV1.CurrentRow.Index).Cells(n).Value
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(n).Value = ""
                            Next
                        End If
                        ' Resetting to column 0 with i=1 means the first cell tested on the new
                        ' row is column 1; column 0 is never selected by this scan.
                        SelectedColumn = 0
                        i = 1
                        Selectedrow = Selectedrow + 1
                    End If

                    If DGV1.Rows(Selectedrow).Cells(SelectedColumn + i).ReadOnly = False And _
                        DGV1.Rows(Selectedrow).Cells(SelectedColumn + i).Visible = True Then
                        DGV1.Rows(Selectedrow).Cells(SelectedColumn + i).Selected = True
                        Exit Do
                    End If

                    i += 1

                Loop
                ' Ends the same way as a double-click, so Enter both moves on and runs the
                ' double-click routine.
                mouse_Dclick_dgv1()
                ''''''''''''''''''''''''''''''''''''''''''
            ElseIf e.KeyChar = Convert.ToChar(40) AndAlso sender Is Nothing Then
                ' The down arrow arrives only from CmbCurrency_DownArrow, which passes no sender.
                CmbCurrency.Visible = False

                ' The Down key arrives as character 40, the value of Keys.Down. On the last row it
                ' only appends a row and drops the combo text; on other rows it writes the text
                ' into the current cell without adding a row.
                If DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
                    DGV1.Rows.Add()
                Else
                    DGV1.CurrentCell.Value = CmbCurrency.Text
                End If
                DGV1.Select()
                DGV1.Refresh()

            ElseIf e.KeyChar = Convert.ToChar(27) Then
                ' Escape also disables the combo, unlike Enter and Down, which only hide it.
                CmbCurrency.Visible = False
                CmbCurrency.Enabled = False
                DGV1.Select()
                DGV1.Refresh()
            End If

        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Catches Down in KeyDown, marks it handled and forwards it to the KeyPress handler. The
    ''' Nothing sender is the marker that the KeyPress Down branch checks.
    ''' </summary>
    Private Sub CmbCurrency_DownArrow(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCurrency.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            ' Sends character 40; the KeyPress Down branch accepts it only with this Nothing
            ' sender.
            CmbCurrency_KeyPress(Nothing, New System.Windows.Forms.KeyPressEventArgs(Convert.ToChar(Keys.Down)))
        End If
    End Sub
    ''' <summary>
    ''' A double-click runs the same routine that the Enter path in CmbCurrency_KeyPress ends with.
    ''' </summary>
    Private Sub DGV1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            mouse_Dclick_dgv1()
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' A plain click on the grid hides both floating editors and disables C1, so a pending edit is
    ''' dropped, not committed.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.Click

        Try
            If C1.Visible = True Then
                C1.Visible = False
            End If
            If CmbCurrency.Visible = True Then
                CmbCurrency.Visible = False
            End If
            If C1.Enabled = True Then
                C1.Enabled = False
            End If
            ' Clearing C1's text means a later Enter in the currency combo will not trigger the
            ' lookups, since each one requires C1.Text to be non-blank.
            C1.Text = ""
        Catch ex As Exception
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
