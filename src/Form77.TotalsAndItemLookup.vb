' Totals the item grid DGV1 and fills grid rows from item lookups. TOT_DBCR_Copied01 walks every
' row, writes 0 into blank numeric cells and sums them into the discount, amount and VAT labels
' and text boxes, then calls CalcDiscountAmount. Itm_No and ItmName_info pass DGV1 and C1 to
' FillDgvWithItemNo and FillDgvWithItemName. Itm_No01 does a number lookup inline: it fills the
' current row from the branch item table or, on no match, opens Form45 with the typed number.
' Every method catches its own exceptions and reports them through ERROR_CODE.
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataGridViewCell
Imports System.Drawing.Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ADODB
Imports Zen.Barcode
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes all totals from scratch on each call, so it can be rerun after any edit. The two
    ''' labels are cleared first, so a failure before they are reassigned leaves them blank.
    ''' </summary>
    Private Sub TOT_DBCR_Copied01()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim DgvIDic As Double = 0
            Dim Total As Double = 0
            Dim DgvITaxDisc As Double = 0
            Dim DgvAmount As Double = 0
            Dim VatAmount As Double = 0
            Dim AmWitVat As Double = 0
            ' Blank cells are written back into the grid as 0 before summing, so the Double
            ' additions below never see an empty string. Cells 7 and 8 are normalised here but not
            ' summed.
            For A As Integer = 0 To DGV1.RowCount - 1
                ' Trim of a Nothing cell value gives "", so cells that were never filled also
                ' become 0.
                If Trim(DGV1.Rows(A).Cells(9).Value) = "" Then
                    DGV1.Rows(A).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(A).Cells(6).Value) = "" Then
                    DGV1.Rows(A).Cells(6).Value = 0
                End If
                If Trim(DGV1.Rows(A).Cells(7).Value) = "" Then
                    DGV1.Rows(A).Cells(7).Value = 0
                End If
                If Trim(DGV1.Rows(A).Cells(8).Value) = "" Then
                    DGV1.Rows(A).Cells(8).Value = 0
                End If
                If Trim(DGV1.Rows(A).Cells(29).Value) = "" Then
                    DGV1.Rows(A).Cells(29).Value = 0
                End If
                If Trim(DGV1.Rows(A).Cells(30).Value) = "" Then
                    DGV1.Rows(A).Cells(30).Value = 0
                End If
                If Trim(DGV1.Rows(A).Cells(32).Value) = "" Then
                    DGV1.Rows(A).Cells(32).Value = 0
                End If
                If Trim(DGV1.Rows(A).Cells(33).Value) = "" Then
                    DGV1.Rows(A).Cells(33).Value = 0
                End If
                ' Cell values are converted to Double by late binding, so a non-numeric entry
                ' throws and the catch skips every assignment after the loop. Example: two rows
                ' with cell 9 holding 10 and 5 give DgvIDic = 15.
                DgvIDic = DgvIDic + DGV1.Rows(A).Cells(9).Value
                DgvAmount = DgvAmount + DGV1.Rows(A).Cells(29).Value
                DgvITaxDisc = DgvITaxDisc + DGV1.Rows(A).Cells(30).Value

                Total = Total + DGV1.Rows(A).Cells(6).Value
                VatAmount = VatAmount + DGV1.Rows(A).Cells(32).Value
                AmWitVat = AmWitVat + DGV1.Rows(A).Cells(33).Value

            Next
            ' Shows the raw sum, unlike LblAmontBDisc, which is formatted to DECIMAL_NO places.
            LblAmWithoutDisc.Text = DgvAmount
            LblAmontBDisc.Text = FormatNumber(DgvIDic, DECIMAL_NO)
            ' This uses the item tax discount summed in this pass, the same value written to
            ' TxtItmTotDisc at the end. An empty or non-numeric TxtDiscNet
            ' throws here and leaves the later totals unchanged.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + DgvITaxDisc
            ' Reads the formatted label text back, so the net amount starts from the rounded
            ' item-discount total. Example: LblAmontBDisc 15 and TxtDiscNet 3 give TxtAmntTot 12.
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
            LblVatAmnt.Text = VatAmount
            ' VAT-inclusive total minus the net discount. Example: a cell-33 sum of 115 with
            ' TxtDiscNet 3 gives 112.
            LblTotAmntAfVat.Text = AmWitVat - CDbl(TxtDiscNet.Text)
            TxtItmTotDisc.Text = DgvITaxDisc
            ' Runs last, so it reads every total written above.
            CalcDiscountAmount()
        Catch ex As Exception
            ' Passes ERROR_CODE the quoted error text, "form title:method name", an empty string,
            ' the error number, and the trimmed stack-trace text after its last lowercase "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Index of the column shown directly after CurColDisplayIndex in display order,
    ''' which differs from Index once columns are reordered. Example: if Index 1 has DisplayIndex 2,
    ''' a current display index of 1 returns 1. If no column has the next DisplayIndex, the result
    ''' is 0; after an exception it is Nothing.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Try
            ''''' THIS FUNCTION WILL ALLOW YOU TO SEELCT NEXT COLLOMN WHILE PRESSING ENTER 

            Dim NextColIndex As Integer
            ''''' GET THE INDEX OF NEXT COLUMNG THAT WILL BE VISIBLE
            For T As Integer = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns.Item(T).DisplayIndex = CurColDisplayIndex + 1 Then
                    NextColIndex = DGV1.Columns.Item(T).Index
                    Exit For
                End If
            Next
            ''''' RETURNING TO GET NEXT AVAILABLE COL
            Return NextColIndex
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try

SearchExit:

    End Function
    ''' <summary>
    ''' Item-number lookup delegated to FillDgvWithItemNo. "7701" is the same value Itm_No01 stores
    ''' in form6list before opening Form45.
    ''' </summary>
    Function Itm_No(ByVal accno As String)
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "7701", "014")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Fills the current DGV1 row from an item whose Itmno equals accno in the table named itms
    ''' plus Brn_NO. A blank accno returns at once without touching the grid.
    ''' </summary>
    Function Itm_No01(ByVal accno As String)
        Try
            If Trim(accno) = "" Then
                Exit Function
            End If
            Dim SqlConn As New OleDbConnection
            Dim SqlComm As New OleDbDataAdapter
            Dim dtG1 As New DataTable

            SqlConn = New OleDbConnection(SqlProviderStr)
            ' The ? placeholder is positional under OLE DB, so the "@Itmno" name is ignored. Rows
            ' come back ordered by Dnum ascending, and only the first row is used. Fill opens and
            ' closes the connection itself.
            SqlComm = New OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", SqlConn)
            SqlComm.SelectCommand.Parameters.AddWithValue("@Itmno", accno)
            dtG1 = New DataTable("CustTbl")
            SqlComm.Fill(dtG1)
            ' On no match, the current row and column go into QS_ROWNO and QS_COLNO and C1 is
            ' hidden. Form45 opens with accno in its search box and form6list set to 7701.
            ' MDIParent1 stays disabled while Form45 is shown, and PrepEmptyRpw is run on the
            ' current row.
            If dtG1.Rows.Count = 0 Then
                QS_ROWNO = DGV1.CurrentRow.Index
                QS_COLNO = DGV1.CurrentCell.ColumnIndex
                C1.Visible = False
                form6list = 7701
                Form45.searchTxt.Text = accno
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
                PrepEmptyRpw(DGV1.CurrentRow.Index)
            Else

                ' Each empty field writes a blank or 0 into its cell and clears C1.Text. Numeric
                ' fields are formatted to DECIMAL_NO places.
                If Trim(dtG1.Rows(0)("ItmName1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = Trim(dtG1.Rows(0)("ItmName1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = ""
                    C1.Text = ""
                End If
                If Trim(dtG1.Rows(0)("ItmName2").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = Trim(dtG1.Rows(0)("ItmName2").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = ""
                    C1.Text = ""
                End If
                If Trim(dtG1.Rows(0)("ItmName3").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = Trim(dtG1.Rows(0)("ItmName3").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = ""
                    C1.Text = ""
                End If
                If Trim(dtG1.Rows(0)("ItmUnit1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(dtG1.Rows(0)("ItmUnit1").ToString)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    C1.Text = ""
                End If
                If Trim(dtG1.Rows(0)("ItmUnitF1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(dtG1.Rows(0)("ItmUnitF1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Quantity is reset to 1 on every successful lookup, overwriting any earlier
                ' quantity in the row.
                DGV1.Rows(DGV1.CurrentRow.Index).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
                If Trim(dtG1.Rows(0)("ItmSPRICE1").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(dtG1.Rows(0)("ItmSPRICE1"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                If Trim(dtG1.Rows(0)("PDisc").ToString) <> "" Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(dtG1.Rows(0)("PDisc"), DECIMAL_NO)
                Else
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' ChkPVat is compared through its text, which VB converts to Boolean. When true,
                ' the VAT percent and cells 34 to 37 are filled, with a blank or 0 for each empty
                ' field.
                If Trim(dtG1.Rows(0)("ChkPVat").ToString) = True Then
                    If Trim(dtG1.Rows(0)("VatPPer").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(dtG1.Rows(0)("VatPPer"), DECIMAL_NO)
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = 0
                    End If
                    If Trim(dtG1.Rows(0)("VatPAccNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = dtG1.Rows(0)("VatPAccNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(34).Value = ""
                    End If
                    If Trim(dtG1.Rows(0)("VatPAccName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = dtG1.Rows(0)("VatPAccName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(35).Value = ""
                    End If
                    If Trim(dtG1.Rows(0)("VatPNo").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = dtG1.Rows(0)("VatPNo")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(36).Value = ""
                    End If
                    If Trim(dtG1.Rows(0)("VatPName").ToString) <> "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = dtG1.Rows(0)("VatPName")
                    Else
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(37).Value = ""
                    End If
                ElseIf Trim(dtG1.Rows(0)("ChkPVat").ToString) = False Then
                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(31).Value = FormatNumber(0, DECIMAL_NO)
                    C1.Text = ""
                End If
                ' Called only after every looked-up cell is written, so it sees the new price,
                ' quantity and VAT values.
                CurrCharge(DGV1.CurrentRow.Index)
            End If
            ' Cleanup runs after either branch.
            dtG1.Clear()
            SqlComm.Dispose()
            SqlConn.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Item-name lookup delegated to FillDgvWithItemName, with "7704" in place of the "7701" that
    ''' Itm_No passes.
    ''' </summary>
    Function ItmName_info(ByVal ItmName As String)
        Try
            FillDgvWithItemName(ItmName, DGV1, C1, "7704", "014")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

End Class
