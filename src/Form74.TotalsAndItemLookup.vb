' Keeps Form74's item grid DGV1 filled and totalled. Item lookups write an item's names, unit,
' price, discount and VAT details into the current row. A totals pass sums grid columns into the
' form's labels and text boxes. Lookups either hand off to shared helpers or query the branch item
' table directly. When no item matches, the search form Form45 opens with the typed number. Every
' routine sends exceptions to ERROR_CODE and does not rethrow.
Imports System.Data.OleDb
Partial Public Class Form74

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the grid totals. Blank cells get defaults written back into the grid, so the
    ''' defaults stay after the pass. Columns 9, 7, 8, 29, 30, 32 and 33 get 0, and quantity columns
    ''' 6, 16, 17 and 18 get 1. Columns 7 and 8 are defaulted but never summed.
    ''' </summary>
    Private Sub TOT_DBCR_copied01()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim Row As Integer
            Dim CA As Double = 0
            Dim DI As Double = 0
            Dim DE As Double = 0
            Dim QTY As Double = 0
            Dim CHR As Double = 0
            Dim BCHR As Double = 0
            Dim ACHR As Double = 0
            Dim VAT As Double = 0
            Dim AMNT As Double = 0
            For Row = 0 To DGV1.RowCount - 1
                If Trim(DGV1.Rows(Row).Cells(9).Value) = "" Then
                    DGV1.Rows(Row).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(Row).Cells(6).Value) = "" Then
                    DGV1.Rows(Row).Cells(6).Value = 1
                End If
                If Trim(DGV1.Rows(Row).Cells(16).Value) = "" Then
                    DGV1.Rows(Row).Cells(16).Value = 1
                End If
                If Trim(DGV1.Rows(Row).Cells(17).Value) = "" Then
                    DGV1.Rows(Row).Cells(17).Value = 1
                End If
                If Trim(DGV1.Rows(Row).Cells(18).Value) = "" Then
                    DGV1.Rows(Row).Cells(18).Value = 1
                End If
                If Trim(DGV1.Rows(Row).Cells(7).Value) = "" Then
                    DGV1.Rows(Row).Cells(7).Value = 0
                End If

                If Trim(DGV1.Rows(Row).Cells(8).Value) = "" Then
                    DGV1.Rows(Row).Cells(8).Value = 0
                End If
                If Trim(DGV1.Rows(Row).Cells(29).Value) = "" Then
                    DGV1.Rows(Row).Cells(29).Value = 0
                End If
                If Trim(DGV1.Rows(Row).Cells(30).Value) = "" Then
                    DGV1.Rows(Row).Cells(30).Value = 0
                End If
                If Trim(DGV1.Rows(Row).Cells(32).Value) = "" Then
                    DGV1.Rows(Row).Cells(32).Value = 0
                End If
                If Trim(DGV1.Rows(Row).Cells(33).Value) = "" Then
                    DGV1.Rows(Row).Cells(33).Value = 0
                End If

                ' Cell values are added as Double. Non-numeric text in any summed cell raises a
                ' conversion error and ends the pass in the Catch block. The two labels cleared
                ' above then stay blank.
                CA = CA + DGV1.Rows(Row).Cells(9).Value

                DE = DE + DGV1.Rows(Row).Cells(29).Value
                DI = DI + DGV1.Rows(Row).Cells(30).Value
                QTY = QTY + DGV1.Rows(Row).Cells(6).Value
                CHR = CHR + DGV1.Rows(Row).Cells(16).Value
                BCHR = BCHR + DGV1.Rows(Row).Cells(17).Value
                ACHR = ACHR + DGV1.Rows(Row).Cells(18).Value
                VAT = VAT + DGV1.Rows(Row).Cells(32).Value
                AMNT = AMNT + DGV1.Rows(Row).Cells(33).Value
            Next
            ' LblAmWithoutDisc shows the raw column 29 sum, unformatted. LblAmontBDisc is rounded
            ' to DECIMAL_NO places by FormatNumber.
            LblAmWithoutDisc.Text = DE
            LblAmontBDisc.Text = FormatNumber(CA, DECIMAL_NO)
            If Trim(TxtDiscNet.Text) = "" Then
                TxtDiscNet.Text = 0
            End If
            If Trim(TxtItmTotDisc.Text) = "" Then
                TxtItmTotDisc.Text = 0
            End If
            ' TxtDiscTot uses this pass's DI sum directly, because TxtItmTotDisc only
            ' receives it further down.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + DI
            ' The before-discount total is read back from the formatted label, so it carries that
            ' rounding. Example: column 9 values 100 and 50 with TxtDiscNet 10 give LblAmontBDisc
            ' 150 and TxtAmntTot 140.
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
            LblVatAmnt.Text = VAT
            ' The VAT-inclusive total takes the same net discount off the column 33 sum, not off
            ' the label above.
            LblTotAmntAfVat.Text = AMNT - CDbl(TxtDiscNet.Text)
            TxtItmTotDisc.Text = DI
            ' CalcDiscountAmount runs only after every total box is written, so it sees this
            ' pass's values.
            Call CalcDiscountAmount()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The last argument is the trimmed stack-trace text after its final lowercase "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(CStr(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Index of the column shown at the next display position, so on-screen order is
    ''' followed rather than collection order. Example: if column 7 has DisplayIndex 4, passing 3
    ''' returns 7. When no column has the next display index, CrRow keeps its initial 0 and column 0
    ''' is returned. TCurrRow is not read.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Dim CrRow As Integer
        Try
            For ColNo As Integer = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns(ColNo).DisplayIndex = CurColDisplayIndex + 1 Then
                    CrRow = DGV1.Columns(ColNo).Index
                    Exit For
                End If
            Next
            selectnextcol = CrRow
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(CStr(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Hands the item-number lookup to FillDgvWithItemNo with this form's grid, C1 and the codes
    ''' 7401 and 011.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "7401", "011")

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(CStr(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    Public Function Itm_No01(ByVal accno As String)
        Try
            ' A blank item number returns Nothing before any connection is made and leaves the row
            ' untouched.
            If Trim(accno) = "" Then Exit Function
            Dim conn As New OleDb.OleDbConnection
            Dim da As New OleDb.OleDbDataAdapter
            Dim dt As New DataTable


            conn = New OleDb.OleDbConnection(SqlProviderStr)

            ' The table name is "itms" with Brn_NO appended, and the item number goes in as a
            ' parameter. OleDb binds ? placeholders by position, so the "@Itmno" name plays no
            ' part in matching. Only the first row, the one with the lowest Dnum, is used below.
            da = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", conn)
            da.SelectCommand.Parameters.AddWithValue("@Itmno", accno)

            dt = New DataTable("CustTbl")
            ' Fill opens the closed connection itself and closes it afterwards, so no explicit
            ' Open is needed.
            da.Fill(dt)

            If dt.Rows.Count = 0 Then
                ' On no match, the current cell position is saved in QS_ROWNO and QS_COLNO and
                ' form6list is set to 7401. The MDI parent is then disabled and Form45 is shown
                ' with the typed number as its search text. PrepEmptyRpw runs last, on the same
                ' row.
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7401
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                PrepEmptyRpw(DGV1.CurrentRow.Index)

            Else

                ' Each field follows one pattern. A non-blank value is trimmed or formatted into
                ' its cell. A blank one writes an empty string or zero and also clears C1.Text.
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
                '-------------------------
                If Trim(dt.Rows(0).Item("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dt.Rows(0).Item("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If

                'INPUT UNIT
                If Trim(dt.Rows(0).Item("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dt.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                'QTY
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                ' With column 6 above, columns 16 to 18 restart at 1 on every successful lookup.
                ' That matches the default the totals pass gives them when blank.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(16).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(17).Value = FormatNumber(1, DECIMAL_NO)
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(18).Value = FormatNumber(1, DECIMAL_NO)

                'PRICE
                If Trim(dt.Rows(0).Item("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dt.Rows(0).Item("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                'DISC
                If Trim(dt.Rows(0).Item("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dt.Rows(0).Item("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If

                ' The ChkPVat text is converted to Boolean by VatFlagOn. Text that is not a
                ' Boolean, including an empty value, is taken as False.
                If VatFlagOn(dt.Rows(0).Item("ChkPVat").ToString) Then

                    ' The VAT percentage and the VAT account and number fields in cells 31 and 34
                    ' to 37 are copied only when the item's flag is on.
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
                    ' With the flag off, only the VAT percentage is zeroed; cells 34 to 37 keep
                    ' whatever they held.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""

                End If


                ' CurrCharge runs once every item value is in place in the current row.
                Call CurrCharge(DGV1.CurrentRow.Index)

            End If

            ' This cleanup runs only on the success path. An exception jumps to Catch and skips
            ' it.
            dt.Clear()
            da.Dispose()
            conn.Close()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(CStr(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    Public Function ItmName_info(ByVal ItmName As String)
        Try
            ' Hands the item-name lookup to FillDgvWithItemName with this form's grid, C1 and the
            ' codes 7404 and 011.
            FillDgvWithItemName(ItmName, DGV1, C1, "7404", "011")


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(CStr(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString)), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
End Class
