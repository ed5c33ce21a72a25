' Looks up an item number for the current row of the DGV1 grid and fills that row, then totals the
' grid. On a match the row gets names, unit, unit factor, a quantity of 1, price, discount and VAT
' data, then CurrCharge runs for it. With no match, the Form45 search form opens with the typed
' number already entered. A separate routine walks every row, turns blank amount cells into 0,
' writes the sums to the footer labels and text boxes, and then calls CalcDiscountAmount. Every
' method here sends exceptions to ERROR_CODE instead of rethrowing them.
Imports System.Resources
Imports System.Data.OleDb
Imports ADODB
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Xml.XPath

Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the footer totals from all grid rows. It reads the amounts in cells 6 to 9, 29,
    ''' 30, 32 and 33.
    ''' </summary>
    Private Sub TOT_DBCR_Copied01()
        'Purpose      :   Calc Rows
        'Creation     :   02-06-2010

        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim TAt As Double = 0
            Dim TDisc As Double = 0
            Dim TDiscV As Double = 0
            Dim TDAmnt As Double = 0
            Dim TVat As Double = 0
            Dim TVatAmnt As Double = 0
            Dim I As Integer
            For I = 0 To DGV1.RowCount - 1
                ' A cell that is empty or Nothing trims to "", so it is written back as 0 and the
                ' sums below add a number instead of failing on a blank string.
                If Trim(DGV1.Rows(I).Cells(9).Value) = "" Then DGV1.Rows(I).Cells(9).Value = 0
                If Trim(DGV1.Rows(I).Cells(6).Value) = "" Then DGV1.Rows(I).Cells(6).Value = 0
                If Trim(DGV1.Rows(I).Cells(7).Value) = "" Then DGV1.Rows(I).Cells(7).Value = 0
                If Trim(DGV1.Rows(I).Cells(8).Value) = "" Then DGV1.Rows(I).Cells(8).Value = 0
                If Trim(DGV1.Rows(I).Cells(29).Value) = "" Then DGV1.Rows(I).Cells(29).Value = 0
                If Trim(DGV1.Rows(I).Cells(30).Value) = "" Then DGV1.Rows(I).Cells(30).Value = 0
                If Trim(DGV1.Rows(I).Cells(32).Value) = "" Then DGV1.Rows(I).Cells(32).Value = 0
                If Trim(DGV1.Rows(I).Cells(33).Value) = "" Then DGV1.Rows(I).Cells(33).Value = 0

                TAt = TAt + DGV1.Rows(I).Cells(9).Value
                TDisc = TDisc + DGV1.Rows(I).Cells(29).Value
                TDiscV = TDiscV + DGV1.Rows(I).Cells(30).Value
                TDAmnt = TDAmnt + DGV1.Rows(I).Cells(6).Value
                TVat = TVat + DGV1.Rows(I).Cells(32).Value
                TVatAmnt = TVatAmnt + DGV1.Rows(I).Cells(33).Value
            Next

            LblAmWithoutDisc.Text = TDisc
            LblAmontBDisc.Text = FormatNumber(TAt, DECIMAL_NO)
            ' TxtDiscNet must hold a number. If it is blank, Double.Parse throws, the catch logs
            ' the error, and the later totals and CalcDiscountAmount are skipped.
            TxtDiscTot.Text = CStr(Double.Parse(TxtDiscNet.Text) + TDiscV)

            ' The net total parses the formatted label back, so it uses the rounded figure. With
            ' TAt 100.456, DECIMAL_NO 2 and TxtDiscNet 10, the label shows 100.46 and TxtAmntTot
            ' becomes 90.46.
            TxtAmntTot.Text = FormatNumber((CType(LblAmontBDisc.Text, Double) - CType(TxtDiscNet.Text, Double)), DECIMAL_NO)

            LblVatAmnt.Text = TVat
            ' The after-VAT total is the sum of cell 33 less the net discount. For example, 230
            ' summed with 10 in TxtDiscNet gives 220.
            LblTotAmntAfVat.Text = TVatAmnt - CType(TxtDiscNet.Text, Double)

            TxtItmTotDisc.Text = TDiscV
            CalcDiscountAmount()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ' The location passed to ERROR_CODE is the text after the last "e" in the stack trace.
            ' For a trace built with file information, that is the position number at its end.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Index of the column shown just to the right of display position
    ''' CurColDisplayIndex, so movement follows the on-screen column order rather than Index order.
    ''' For example, if the column with Index 5 sits at display position 3, passing 2 returns 5. If
    ''' no column has the next display position, curcol keeps its default and 0 is returned.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Try
            Dim ii As Integer
            Dim curcol As Integer
            For ii = 0 To DGV1.ColumnCount - 1

                If DGV1.Columns.Item(ii).DisplayIndex = CurColDisplayIndex + 1 Then
                    curcol = DGV1.Columns.Item(ii).Index
                    Exit For

                End If
            Next
            selectnextcol = curcol
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Public lookup entry that passes the number, the grid and C1 to the shared FillDgvWithItemNo
    ''' routine, together with this form's fixed codes.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        'Creation     :   11-26-2009

        Try
            Call FillDgvWithItemNo(accno, DGV1, C1, "7101", "006")
        Catch ex As System.Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function

    ''' <summary>
    ''' The number is bound as a positional OleDb parameter against the branch table, whose name is
    ''' itms followed by Brn_NO. When several rows match, only the first one by ascending Dnum is
    ''' used.
    ''' </summary>
    Private Function Itm_No01(ByVal accno As String)
        Try
            ' A blank number returns at once, without querying and without touching the row.
            If Trim(accno) = "" Then Exit Function
            Dim Cnn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim tbl As New DataTable
            Cnn = New OleDbConnection(SqlProviderStr)
            da = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", Cnn)
            da.SelectCommand.Parameters.AddWithValue("?", accno)
            tbl = New DataTable("CustTbl")
            da.Fill(tbl)
            ' With no match, the cell position goes into QS_ROWNO and QS_COLNO and form6list is
            ' set to 7101. Form45 then opens with the number in its search box while MDIParent1
            ' stays disabled, and the row is handed to PrepEmptyRpw.
            If tbl.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7101
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else
                ' In these single-line Ifs, the ": C1.Text = """ belongs to the Else branch. C1 is
                ' therefore cleared only when the field is blank, not when a value is copied.
                If Trim(tbl.Rows(0).Item("ItmName1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(tbl.Rows(0).Item("ItmName1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = "" : C1.Text = ""
                If Trim(tbl.Rows(0).Item("ItmName2").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(tbl.Rows(0).Item("ItmName2").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = "" : C1.Text = ""
                If Trim(tbl.Rows(0).Item("ItmName3").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(tbl.Rows(0).Item("ItmName3").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = "" : C1.Text = ""
                If Trim(tbl.Rows(0).Item("ItmUnit1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(tbl.Rows(0).Item("ItmUnit1").ToString) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = "" : C1.Text = ""
                If Trim(tbl.Rows(0).Item("ItmUnitF1").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(tbl.Rows(0).Item("ItmUnitF1"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                ' Each newly looked-up item starts with a quantity of 1.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                ' The price is filled only for location type "4", from a column whose name is
                ' built at run time. For example, WrHouse_NO "2" reads Sal0Price42. Other location
                ' types leave cell 7 as it was.
                If LOC_TYPE = "4" Then
                    If Trim(tbl.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO).ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(tbl.Rows(0).Item("Sal0Price" & LOC_TYPE & WrHouse_NO), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                End If
                If Trim(tbl.Rows(0).Item("PDisc").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(tbl.Rows(0).Item("PDisc"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""

                ' A blank ChkRVat counts as no VAT. A non-boolean one throws here, so the line is
                ' left without VAT data and CurrCharge is not called.
                If Trim(tbl.Rows(0).Item("ChkRVat").ToString) <> "" AndAlso CBool(Trim(tbl.Rows(0).Item("ChkRVat").ToString)) Then
                    If Trim(tbl.Rows(0).Item("VatRPer").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(tbl.Rows(0).Item("VatRPer"), DECIMAL_NO) Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    If Trim(tbl.Rows(0).Item("VatRAccNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = tbl.Rows(0).Item("VatRAccNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    If Trim(tbl.Rows(0).Item("VatRAccName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = tbl.Rows(0).Item("VatRAccName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    If Trim(tbl.Rows(0).Item("VatRNo").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = tbl.Rows(0).Item("VatRNo") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    If Trim(tbl.Rows(0).Item("VatRName").ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = tbl.Rows(0).Item("VatRName") Else DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                Else
                    ' Without VAT, only the rate in cell 31 is zeroed. Cells 34 to 37 keep what
                    ' they held before.
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO) : C1.Text = ""
                End If

                ' CurrCharge runs for this row only after the quantity, price, discount and VAT
                ' rate are in place.
                Call CurrCharge(DGV1.CurrentRow.Index)
            End If

            tbl.Clear()
            da.Dispose()
            Cnn.Close()

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
