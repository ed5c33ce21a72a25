' Looks up one item in a per-branch items table, whose name is "itms" followed by Brn_NO, either
' by item number or by first name, and copies the match into the current row of DGV1. The copied
' values are names, unit, unit factor, price, discount and VAT details, and CurrCharge then runs
' on that row. When nothing matches, the current cell position goes into QS_ROWNO/QS_COLNO, C1 is
' hidden, Form45 usually opens with the typed text, and PrepEmptyRpw blanks the row. ItmName_info
' hands name lookups to Module1.FillDgvWithItemName instead. Every method sends exceptions to
' ERROR_CODE, tagged with the form title and method name.
Imports System.Data.OleDb
Partial Public Class Form78
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no declared return type and never assigns a result, so callers get Nothing. A blank or
    ''' all-space accno exits before any database work. When several rows share the number, only row
    ''' 0 is used, which the ORDER BY makes the one with the lowest Dnum.
    ''' </summary>
    Public Function [Itm_No01](ByVal accno As String)
        Try
            If Trim(accno) = "" Then Exit Function
            Dim cn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable

            ' The connection is never opened here because OleDbDataAdapter.Fill opens a closed
            ' connection itself and closes it again afterwards.
            cn = New OleDb.OleDbConnection(SqlProviderStr)

            ' OleDb binds "?" placeholders by position, so the "@Itmno" name is only a label and
            ' the order of added parameters is what counts. Brn_NO is joined into the SQL text to
            ' pick the branch table.
            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("@Itmno", accno)
            dt = New DataTable("CustTbl")
            da.Fill(dt)

            If dt.Rows.Count = 0 Then
                ' Saves the grid position before focus moves to Form45.
                QS_ROWNO = DGV1.CurrentRow.Index : QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' Form45.Show is modeless, so PrepEmptyRpw blanks the row right away while the
                ' search form is still open. The main window stays disabled until something
                ' re-enables MDIParent1.
                form6list = 7801 : Form45.searchTxt.Text = accno : Form45.searchTxt.Focus() : Form45.searchTxt.Select() : MDIParent1.Enabled = False : Form45.Show() : PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' In a single-line If, the Else part takes every statement after it, so ": C1.Text
                ' = """ clears C1 only when the field is empty, not when a value was copied.
                If Trim(dt.Rows(0)("ItmName1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(dt.Rows(0)("ItmName1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = "" : C1.Text = ""
                If Trim(dt.Rows(0)("ItmName2").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0)("ItmName2").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = "" : C1.Text = ""
                If Trim(dt.Rows(0)("ItmName3").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0)("ItmName3").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = "" : C1.Text = ""


                If Trim(dt.Rows(0)("ItmUnit1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0)("ItmUnit1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = "" : C1.Text = ""
                ' Cell 26 gets the unit factor formatted to DECIMAL_NO places. An empty value
                ' becomes a formatted zero, for example "0.00" when DECIMAL_NO is 2.
                If Trim(dt.Rows(0)("ItmUnitF1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0)("ItmUnitF1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""


                ' A found item always gets 1 in cell 6, whatever the row held before.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(dt.Rows(0)("ItmSPRICE1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0)("ItmSPRICE1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                If Trim(dt.Rows(0)("PDisc").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0)("PDisc"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                ' The trimmed text is compared with a Boolean, so "True" or "False" converts
                ' directly. An empty value from DBNull cannot convert, and that exception goes to
                ' the Catch block, leaving the VAT cells and CurrCharge unreached.
                If Trim(dt.Rows(0)("ChkPVat").ToString) = True Then
                    ' A missing VAT percentage is stored as a plain 0, not formatted like the
                    ' other numeric cells.
                    If Trim(dt.Rows(0)("VatPPer").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dt.Rows(0)("VatPPer"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    If Trim(dt.Rows(0)("VatPAccNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dt.Rows(0)("VatPAccNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    If Trim(dt.Rows(0)("VatPAccName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dt.Rows(0)("VatPAccName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    If Trim(dt.Rows(0)("VatPNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dt.Rows(0)("VatPNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    If Trim(dt.Rows(0)("VatPName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dt.Rows(0)("VatPName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                ElseIf Trim(dt.Rows(0)("ChkPVat").ToString) = False Then
                    ' Only cell 31 is reset here. Cells 34 to 37 keep whatever VAT account and
                    ' name values the row already had.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                End If

                ' Runs only after price, discount and VAT cells are all written, so it sees the
                ' new item's values.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' These cleanup calls run only when no exception is thrown earlier in the Try block.
            dt.Clear()
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' The codes "7804" and "052" are passed through unchanged. Exceptions thrown inside the module
    ''' call are reported under this method's name.
    ''' </summary>
    Public Function [ItmName_info](ByVal ItmName As String)
        Try
            Module1.FillDgvWithItemName(ItmName, DGV1, C1, "7804", "052")
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Itm_No01 but matches on ItmName1, writes ItmNo into cell 1 instead of a name into
    ''' cell 2, and also presets cells 16 to 18. Several rows with the same name resolve to the
    ''' lowest Dnum.
    ''' </summary>
    Public Function [ItmName_info01](ByVal ItmName As String)
        Try
            If Trim(ItmName) = "" Then Exit Function
            Dim cn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable

            cn = New OleDb.OleDbConnection(SqlProviderStr)

            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE ItmName1 = ? ORDER BY Dnum ASC", cn)
            da.SelectCommand.Parameters.AddWithValue("@ItmName1", ItmName)
            dt = New DataTable("CustTbl")
            da.Fill(dt)

            If dt.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index : QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                ' When StockSearchType is 1, no search form opens and the row is only blanked.
                If StockSearchType = 1 Then
                Else
                    form6list = 7804 : Form45.searchTxt.Text = ItmName : Form45.searchTxt.Focus() : Form45.searchTxt.Select() : MDIParent1.Enabled = False : Form45.Show()
                End If
                ' Runs on both branches above, so an unmatched name always clears the row.
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                If Trim(dt.Rows(0)("ItmNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = Trim(dt.Rows(0)("ItmNo").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = "" : C1.Text = ""

                If Trim(dt.Rows(0)("ItmName2").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dt.Rows(0)("ItmName2").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = "" : C1.Text = ""
                If Trim(dt.Rows(0)("ItmName3").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dt.Rows(0)("ItmName3").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = "" : C1.Text = ""


                If Trim(dt.Rows(0)("ItmUnit1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0)("ItmUnit1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = "" : C1.Text = ""
                If Trim(dt.Rows(0)("ItmUnitF1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0)("ItmUnitF1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""


                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                ' Cells 16 to 18 are set to 1 only on this name path; Itm_No01 leaves them as they
                ' were.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(dt.Rows(0)("ItmSPRICE1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0)("ItmSPRICE1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                If Trim(dt.Rows(0)("PDisc").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0)("PDisc"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                If Trim(dt.Rows(0)("ChkPVat").ToString) = True Then
                    If Trim(dt.Rows(0)("VatPPer").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dt.Rows(0)("VatPPer"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    If Trim(dt.Rows(0)("VatPAccNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dt.Rows(0)("VatPAccNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    If Trim(dt.Rows(0)("VatPAccName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dt.Rows(0)("VatPAccName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    If Trim(dt.Rows(0)("VatPNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dt.Rows(0)("VatPNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    If Trim(dt.Rows(0)("VatPName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dt.Rows(0)("VatPName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                ElseIf Trim(dt.Rows(0)("ChkPVat").ToString) = False Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                End If

                CurrCharge(DGV1.CurrentRow.Index)
            End If
            dt.Clear()
            da.Dispose()
            cn.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' Resets cells 0 to 26 of row TRowNo: cell 6 to 1, cells 7, 8, 9, 12, 13, 19 and 20 to 0, and
    ''' the rest to empty strings. Cells 31 and 34 to 37 are not touched, so VAT values from an
    ''' earlier item stay in the row. An index outside the grid throws, and the Catch block reports
    ''' it.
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
            ' Cell 26 is reset to an empty string, while the lookups fill it with a formatted
            ' number.
            DGV1.Rows(TRowNo).Cells(26).Value = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
