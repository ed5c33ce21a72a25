' Fills one row of the DGV1 grid from an item record looked up by its first name in a per-branch
' items table. If no record matches, it hides C1, may open the Form45 search window with the typed
' text, and resets the row to defaults. ItmName_info01 runs the query and copies names, unit, unit
' factor, price, discount and VAT fields into fixed column positions, then calls CurrCharge for
' the current row. VatFlagOn turns the stored VAT flag text into a Boolean without throwing, and
' PrepEmptyRpw writes blank or zero defaults into a row given by index. Errors go to ERROR_CODE
' instead of being raised to the caller.
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads DGV1.CurrentRow and DGV1.CurrentCell throughout, so the grid must have a current row
    ''' when this is called. It sets no return value, so callers get Nothing.
    ''' </summary>
    Function ItmName_info01(ByVal ItmName As String)
        Try
            ' A blank or whitespace-only name returns before any connection or query is made.
            If Trim(ItmName) = "" Then Exit Function

            Dim SearchCon As OleDbConnection = New OleDbConnection
            Dim SearchAdp As OleDbDataAdapter = New OleDbDataAdapter
            Dim SearchDS As DataTable = New DataTable
            SearchCon = New OleDbConnection(SqlProviderStr)
            ' The table name is built by appending Brn_NO, so each branch value reads a different
            ' table. The item name is bound to the positional ? marker, and OleDb matches
            ' parameters by order, not by the "@ItmName1" label. Ordering by Dnum makes Rows(0)
            ' the lowest Dnum when several items share a name.
            SearchAdp = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", SearchCon)
            SearchAdp.SelectCommand.Parameters.AddWithValue("@ItmName1", ItmName)
            SearchDS = New DataTable("CustTbl")
            SearchAdp.Fill(SearchDS)
            If SearchDS.Rows.Count = 0 Then

                ' The grid position is saved in the shared QS_ROWNO and QS_COLNO fields before
                ' another form can be opened.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' When StockSearchType is 1, no search window opens. Otherwise form6list is set to
                ' 7404 and the MDI parent is disabled before Form45 is shown with the typed name.
                If StockSearchType = 1 Then
                Else
                    form6list = 7404
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                ' The current row is reset whichever way the search branch went.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Each text field from here on is trimmed first. An empty value writes "" to its
                ' column and also clears C1.
                If Trim(SearchDS.Rows(0).Item("ItmNo").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(SearchDS.Rows(0).Item("ItmNo").ToString)

                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = ""
                    C1.Text = ""
                End If

                If Trim(SearchDS.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(SearchDS.Rows(0).Item("ItmName2").ToString)

                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If

                If Trim(SearchDS.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(SearchDS.Rows(0).Item("ItmName3").ToString)

                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(SearchDS.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(SearchDS.Rows(0).Item("ItmUnit1").ToString)

                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                If IsNumeric(Trim(SearchDS.Rows(0).Item("ItmUnitF1").ToString)) Then
                    ' FormatNumber stores a formatted string, not a number. For example,
                    ' DECIMAL_NO = 2 turns 1 into "1.00". A value that is not numeric takes the
                    ' Else branch and is stored as 0.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(SearchDS.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' These four columns are set to 1 regardless of the record, e.g. "1.00" when
                ' DECIMAL_NO is 2.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)

                If IsNumeric(Trim(SearchDS.Rows(0).Item("ItmSPRICE1").ToString)) Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(SearchDS.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                If IsNumeric(Trim(SearchDS.Rows(0).Item("PDisc").ToString)) Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(SearchDS.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' The ChkPVat text is converted to Boolean by VatFlagOn. Text that is not a
                ' Boolean, including an empty value, is taken as False.
                If VatFlagOn(SearchDS.Rows(0).Item("ChkPVat").ToString) Then
                    ' Unlike the other numeric fallbacks in this method, a non-numeric rate stores
                    ' the integer 0 rather than a formatted string.
                    If IsNumeric(Trim(SearchDS.Rows(0).Item("VatPPer").ToString)) Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(SearchDS.Rows(0).Item("VatPPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(SearchDS.Rows(0).Item("VatPAccNo").ToString) <> "" Then
                        ' The account and VAT number and name values are stored as the raw field
                        ' objects, not as trimmed text.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = SearchDS.Rows(0).Item("VatPAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(SearchDS.Rows(0).Item("VatPAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = SearchDS.Rows(0).Item("VatPAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(SearchDS.Rows(0).Item("VatPNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = SearchDS.Rows(0).Item("VatPNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(SearchDS.Rows(0).Item("VatPName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = SearchDS.Rows(0).Item("VatPName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                Else
                    ' With the flag off or unreadable, the rate column becomes formatted zero and
                    ' columns 34 to 37 are emptied, so no values from a previous item remain.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    C1.Text = ""
                End If
                ' CurrCharge runs only on the match path, after every copied column is in place.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' Cleanup sits at the end of the Try block and follows either branch.
            SearchDS.Clear()
            SearchAdp.Dispose()
            SearchCon.Close()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' CBool accepts "True" or "False" in any letter case, and numeric text, where any nonzero
    ''' number is True. For example "1" gives True, "0" gives False, and "" or "yes" throws and so
    ''' returns False.
    ''' </summary>
    Private Function VatFlagOn(ByVal FlagText As String) As Boolean
        Try
            Return CBool(Trim(FlagText))
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes defaults into the row at TRowNo: empty text for name and text columns, 0 for price,
    ''' discount and other numeric columns. Columns 16 to 18 end up "" because the later assignments
    ''' replace the 1 written first. The VAT columns 31 and 34 to 37 are left as they were.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Int32)
        Try

            DGV1.Rows(TRowNo).Cells(0).Value = ""
            DGV1.Rows(TRowNo).Cells(1).Value = ""
            DGV1.Rows(TRowNo).Cells(2).Value = ""
            DGV1.Rows(TRowNo).Cells(3).Value = ""
            DGV1.Rows(TRowNo).Cells(4).Value = ""
            DGV1.Rows(TRowNo).Cells(5).Value = ""
            DGV1.Rows(TRowNo).Cells(6).Value = 1
            DGV1.Rows(TRowNo).Cells(16).Value = 1
            DGV1.Rows(TRowNo).Cells(17).Value = 1
            DGV1.Rows(TRowNo).Cells(18).Value = 1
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
            Dim st As New StackTrace(ex, True)
            ' Failures, such as a TRowNo outside the grid's rows, are reported through ERROR_CODE
            ' in the same format as in ItmName_info01.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
