' Fills the current row of DGV1 from an item record found by its first name, or resets that row
' when no item matches. ItmName_info01 queries the branch's item table through OLE DB and copies
' the first match into fixed cell indexes. It then calls CurrCharge on that row. When nothing
' matches, it saves the cursor position into QS_ROWNO and QS_COLNO, may open Form45 with the typed
' name, and calls PrepEmptyRpw. Both methods need DGV1 to have a current row, and they report
' exceptions through ERROR_CODE instead of throwing them.
Partial Public Class Form60
    Inherits System.Windows.Forms.Form

    Function ItmName_info01(ByVal ItmName As String)
        Try
            ' A blank or whitespace-only name skips the lookup entirely and leaves the row
            ' untouched, because GoTo jumps past the Try to the exit label.
            If Trim(ItmName) = "" Then GoTo EventExitSub
            Dim SERACH_CON As New OleDb.OleDbConnection
            Dim SERACH_DA As New OleDb.OleDbDataAdapter
            Dim SERACH_DT As New DataTable
            SERACH_CON = New OleDb.OleDbConnection(SqlProviderStr)
            ' The table name is joined with Brn_NO at runtime, and only the name is bound as a
            ' parameter. OLE DB matches ? placeholders by position, so the parameter's name has no
            ' effect. ORDER BY Dnum makes the row with the lowest Dnum win when several items
            ' share the name.
            SERACH_DA = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", SERACH_CON)
            SERACH_DA.SelectCommand.Parameters.AddWithValue("@ItmName1", ItmName)
            SERACH_DT = New DataTable("CustTbl")
            SERACH_DA.Fill(SERACH_DT)
            If SERACH_DT.Rows.Count = 0 Then
                ' The current row and column indexes are stored in shared fields before the row is
                ' cleared.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' When StockSearchType is 1, no search form opens. Any other value sets form6list
                ' to 6004, preloads Form45 with the typed name and disables MDIParent1 while
                ' Form45 is shown.
                If StockSearchType = 1 Then
                Else
                    form6list = 6004
                    Form45.searchTxt.Text = ItmName
                    Form45.searchTxt.Focus()
                    Form45.searchTxt.Select()
                    MDIParent1.Enabled = False
                    Form45.Show()
                End If
                ' Show is modeless, so the row is reset straight away in both branches, not after
                ' Form45 closes.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' In each single-line If...Else, the ": C1.Text = """ belongs to the Else branch,
                ' so C1 is cleared only when that field is blank.
                If Trim(SERACH_DT.Rows(0)("ItmNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(SERACH_DT.Rows(0)("ItmNo").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = "" : C1.Text = ""

                If Trim(SERACH_DT.Rows(0)("ItmName2").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(SERACH_DT.Rows(0)("ItmName2").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = "" : C1.Text = ""
                If Trim(SERACH_DT.Rows(0)("ItmName3").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(SERACH_DT.Rows(0)("ItmName3").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = "" : C1.Text = ""
                If Trim(SERACH_DT.Rows(0)("ItmUnit1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(SERACH_DT.Rows(0)("ItmUnit1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = "" : C1.Text = ""

                ' Numeric fields pass through FormatNumber with DECIMAL_NO places. For example,
                ' 2.5 with DECIMAL_NO 2 becomes "2.50". A blank value becomes a formatted zero,
                ' not empty text.
                If Trim(SERACH_DT.Rows(0)("ItmUnitF1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(SERACH_DT.Rows(0)("ItmUnitF1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                If Trim(SERACH_DT.Rows(0)("ItmCost").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = Trim(SERACH_DT.Rows(0)("ItmCost").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(38).Value = "" : C1.Text = ""


                ' Cells 6 and 16 to 18 are always set to 1 for a found item, whatever the record
                ' holds.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)

                ' Cell 7 first receives ItmSPrice1 as raw text. The LOC_TYPE "4" branch below may
                ' overwrite it with a formatted warehouse price.
                If Trim(SERACH_DT.Rows(0)("ItmSPrice1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = Trim(SERACH_DT.Rows(0)("ItmSPrice1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = "" : C1.Text = ""

                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)

                If LOC_TYPE = "4" Then
                    ' The column name is built at runtime. With WrHouse_NO "2" it reads
                    ' Sal0Price42. If that column does not exist, the lookup throws into the Catch
                    ' and leaves the row partly filled.
                    If Trim(SERACH_DT.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(SERACH_DT.Rows(0)("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                End If

                If Trim(SERACH_DT.Rows(0)("PDisc").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(SERACH_DT.Rows(0)("PDisc"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                ' The flag's text is converted to Boolean, so only "True" or "False" pass. An
                ' empty value is treated as False.
                If Trim(SERACH_DT.Rows(0)("ChkRVat").ToString) <> "" AndAlso Trim(SERACH_DT.Rows(0)("ChkRVat").ToString) Then
                    ' Cells 31 and 34 to 37 are filled only when the flag is true. A blank VatRPer
                    ' leaves an unformatted 0 here.
                    If Trim(SERACH_DT.Rows(0)("VatRPer").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(SERACH_DT.Rows(0)("VatRPer"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    If Trim(SERACH_DT.Rows(0)("VatRAccNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = SERACH_DT.Rows(0)("VatRAccNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    If Trim(SERACH_DT.Rows(0)("VatRAccName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = SERACH_DT.Rows(0)("VatRAccName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    If Trim(SERACH_DT.Rows(0)("VatRNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = SERACH_DT.Rows(0)("VatRNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    If Trim(SERACH_DT.Rows(0)("VatRName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = SERACH_DT.Rows(0)("VatRName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                ElseIf Trim(SERACH_DT.Rows(0)("ChkRVat").ToString) = "" OrElse Trim(SERACH_DT.Rows(0)("ChkRVat").ToString) = False Then
                    ' If the flag is blank or false, the same VAT cells are reset so that values
                    ' from an earlier item do not stay behind.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = "" : DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = "" : DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                End If

                ' CurrCharge runs only on the found path, after every cell has been written, so it
                ' sees the final values.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' The cleanup sits inside the Try, so it runs only when no exception occurred.
            SERACH_DT.Clear()
            SERACH_DA.Dispose()
            SERACH_CON.Close()
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)
            ' ERROR_CODE receives the message, the form caption joined with the method name, the
            ' error number, and the part of the stack trace after its last "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
EventExitSub:
    End Function

    ''' <summary>
    ''' Resets row TRowNo to defaults: text cells get "", cells 7 to 9, 12, 13, 19, 20 and 38 get 0,
    ''' and cells 6 and 16 to 18 get 1. Cells 27 to 37 are not touched, so VAT cells 31 and 34 to 37
    ''' keep their earlier values. An index outside the grid throws and is reported.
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
            DGV1.Rows(TRowNo).Cells(19).Value = 0
            DGV1.Rows(TRowNo).Cells(20).Value = 0
            DGV1.Rows(TRowNo).Cells(21).Value = ""
            DGV1.Rows(TRowNo).Cells(22).Value = ""
            DGV1.Rows(TRowNo).Cells(23).Value = ""
            DGV1.Rows(TRowNo).Cells(24).Value = ""
            DGV1.Rows(TRowNo).Cells(25).Value = ""
            ' Cell 26 is set to "" here, whereas a found item writes a formatted number into it.
            DGV1.Rows(TRowNo).Cells(26).Value = ""
            DGV1.Rows(TRowNo).Cells(38).Value = 0

        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
