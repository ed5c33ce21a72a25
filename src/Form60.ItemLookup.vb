' Fills the current row of the DGV1 item grid from an item record, or opens a search form when no
' record matches. Itm_No01 looks up an item number in a branch-specific items table and copies the
' name, unit, cost, price, discount and VAT fields of the first match into fixed grid columns. It
' then calls CurrCharge for that row. When nothing matches, it saves the grid position, fills
' Form45's search box, disables MDIParent1 and shows Form45. ItmName_info passes name lookups to
' FillDgvWithItemName, and both report exceptions through ERROR_CODE.
Imports System.Resources
Imports System.Data.OleDb

Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on DGV1.CurrentRow throughout, so a current row must exist before this is called; it
    ''' never sets a return value.
    ''' </summary>
    Function Itm_No01(ByVal accno As String)
        Try
            Dim SqlStr As String

            ' Trim makes an all-space number count as blank, so the function exits before any
            ' connection or grid change.
            If Trim(accno) = "" Then
                Exit Function
            End If

            Dim MyConn1 As OleDbConnection = New OleDbConnection
            Dim MyAdapt1 As OleDbDataAdapter = New OleDbDataAdapter

            Dim DtSet1 As DataTable = New DataTable

            ' This replaces the connection created above; the adapter's Fill opens and closes it
            ' on its own when it is closed.
            MyConn1 = New OleDbConnection(SqlProviderStr)

            ' Brn_NO is concatenated into the table name because only values can be bound; with
            ' Brn_NO "2" the query reads "SELECT * from itms2 WHERE Itmno = ? ORDER BY Dnum ASC".
            SqlStr = "SELECT * from itms" & Brn_NO & " WHERE" _
            & " Itmno = ?" _
            & " ORDER BY Dnum ASC"
            MyAdapt1 = New OleDbDataAdapter(SqlStr, MyConn1)
            ' OleDb binds parameters by position, so the "?" name is not used for matching; only
            ' the order matters.
            MyAdapt1.SelectCommand.Parameters.AddWithValue("?", accno)
            DtSet1 = New DataTable("CustTbl")
            MyAdapt1.Fill(DtSet1)

            If DtSet1.Rows.Count = 0 Then

                ' QS_ROWNO, QS_COLNO and form6list are set before Form45 is shown, so they already
                ' hold this row, column and 6001 while the search form is open.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 6001
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                ' The MDI parent stays disabled while Form45 is showing.
                MDIParent1.Enabled = False
                Form45.Show()

                ' The row is prepared by PrepEmptyRpw right after Form45 is shown, without waiting
                ' for the search to finish.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' Only the first matching row is read, which is the lowest Dnum because of the
                ' sort; each blank field writes an empty cell and clears C1.Text.
                If Trim(DtSet1.Rows(0).Item("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(DtSet1.Rows(0).Item("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If
                If Trim(DtSet1.Rows(0).Item("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(DtSet1.Rows(0).Item("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(DtSet1.Rows(0).Item("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(DtSet1.Rows(0).Item("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If

                If Trim(DtSet1.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DtSet1.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                If Trim(DtSet1.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    ' FormatNumber rounds to DECIMAL_NO places, so with DECIMAL_NO 2 a factor of
                    ' 12 shows as "12.00"; a blank factor shows as 0 in the same format.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DtSet1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If


                If Trim(DtSet1.Rows(0).Item("ItmCost").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = Trim(DtSet1.Rows(0).Item("ItmCost").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = ""
                    C1.Text = ""
                End If

                ' Column 6 is set to 1 on every lookup, no matter what the record holds.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(DtSet1.Rows(0).Item("ItmSPrice1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = Trim(DtSet1.Rows(0).Item("ItmSPrice1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = ""
                    C1.Text = ""
                End If

                ' Columns 16 to 18 are also reset to 1 on every lookup.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)

                ' For LOC_TYPE "4" the price written to column 7 is replaced by a location column;
                ' with WrHouse_NO "1" it reads "Sal0Price41". That value is formatted, while
                ' ItmSPrice1 is copied as trimmed text.
                If LOC_TYPE = "4" Then
                    If Trim(DtSet1.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(DtSet1.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                        C1.Text = ""
                    End If

                End If

                If Trim(DtSet1.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(DtSet1.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' The column text is converted to Boolean for this comparison, so it must read
                ' True or False; a blank value counts as False.
                If Trim(DtSet1.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso Trim(DtSet1.Rows(0).Item("ChkRVat").ToString) = True Then

                    If Trim(DtSet1.Rows(0).Item("VatRPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(DtSet1.Rows(0).Item("VatRPer"), DECIMAL_NO)
                    Else
                        ' A blank rate puts an unformatted 0 here, while the non-VAT branch below
                        ' writes a formatted zero.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If

                    If Trim(DtSet1.Rows(0).Item("VatRAccNo").ToString) <> "" Then

                        ' The account fields are copied as stored, untrimmed, although the blank
                        ' test uses their trimmed text.
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = (DtSet1.Rows(0).Item("VatRAccNo"))
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If

                    If Trim(DtSet1.Rows(0).Item("VatRAccName").ToString) <> "" Then

                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = (DtSet1.Rows(0).Item("VatRAccName"))
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If

                    If Trim(DtSet1.Rows(0).Item("VatRNo").ToString) <> "" Then

                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = (DtSet1.Rows(0).Item("VatRNo"))
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If

                    If Trim(DtSet1.Rows(0).Item("VatRName").ToString) <> "" Then

                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = (DtSet1.Rows(0).Item("VatRName"))
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If

                Else
                    ' Items without the VAT flag have every VAT column reset, so values left by a
                    ' previous item on this row are cleared.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    C1.Text = ""

                End If

                ' Charges are recalculated only on the found path, after all of the row's columns
                ' are filled.
                Call CurrCharge(DGV1.CurrentRow.Index)

            End If

            DtSet1.Clear()
            MyAdapt1.Dispose()
            MyConn1.Close()
        Catch ex As Exception
            ' Built with file information so the trace text can carry a location; the part after
            ' its last "e" is passed to ERROR_CODE.
            Dim st As Object = New StackTrace(ex, True)
            ' The form title and method name are joined with ":" so the log shows where the error
            ' occurred.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Function
    ''' <summary>
    ''' Uses the same current-row grid and C1 as Itm_No01 and passes the codes "6004" and "003"
    ''' through unchanged to FillDgvWithItemName.
    ''' </summary>
    Function ItmName_info(ByVal ItmName As String)
        Try

            FillDgvWithItemName(ItmName, DGV1, C1, "6004", "003")

        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ' Errors are reported the same way as in Itm_No01, under this method's name.
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
