' Handles Form71's mode buttons, record navigation, totals and grid keyboard entry. Entry goes
' through C1: the grid's key events load C1 with the typed character, and C1's Up or Down key
' writes its text into the current cell. That write runs the item, name, unit and cost lookups and
' reformats the numeric cells (CalAmount). TOT_DBCR then rebuilds every header total from the grid
' columns. Search and import share Form27 through the globals Form27list and Form2701list, and the
' six mode radio buttons share one handler that styles them.
Imports System.Reflection
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.ComponentModel
Imports System
Imports ADODB
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form71
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In new or edit mode (BTN_STAT 1 or 2) the form closes only if ChangeCase71 returns True; in
    ''' any other state it closes at once.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                Dim TOREXIT As Boolean = ChangeCase71()
                If TOREXIT = True Then Me.Close()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' ERROR_CODE gets the error text, the caption and method name, Err.Number and the
            ' stack-trace text after its last letter "e"; in an English trace with line info that
            ' is the number after the final "line".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ButonsSize()

    End Sub

    ''' <summary>
    ''' Puts the number, notes, reference and cost boxes into read-only mode and disables CombNo and
    ''' the grid; the If tests only skip writing a value already in place, and other fields are left
    ''' as they are.
    ''' </summary>
    Private Sub LOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = False Then TXTNO.ReadOnly = True
            If CombNo.Enabled = True Then CombNo.Enabled = False
            TxtNotes.ReadOnly = True
            TxtNotes.ReadOnly = True
            If DGV1.Enabled = True Then DGV1.Enabled = False
            TxtRef.ReadOnly = True
            TxtInvCost.ReadOnly = True
        Catch ex As Exception
            Dim st As New System.Diagnostics.StackTrace(ex, True)

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the header totals from the grid in one pass. Blank cells are filled with defaults
    ''' first, then the columns are summed and the sums written out. CalcDiscountAmount is called
    ''' last.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            ' Both labels are blanked first, so if a row throws part-way, the Catch leaves them
            ' empty.
            LblAmWithoutDisc.Text = "" : LblAmontBDisc.Text = ""
            Dim AmontBDisc As Double = 0 : Dim TotDisc As Double = 0 : Dim TOtDISCITm As Double = 0 : Dim Qty_ As Double = 0
            Dim InvCost As Double = 0 : Dim VAT As Double = 0 : Dim InvCOAFter As Double = 0 : Dim VatperItmAfDisc As Double = 0
            Dim VATForItm As Double = 0 : Dim VatItmB_H As Double = 0
            For J As Integer = 0 To DGV1.RowCount - 1
                ' The grid's empty new row is left alone: on Mono a value written into it adds
                ' another row, and its CellValueChanged brings this back for that row without end.
                If DGV1.Rows(J).IsNewRow Then Continue For
                ' Trim of a missing cell value gives "", so empty cells get a default written back
                ' into the grid: 1 for columns 6, 16, 17 and 18, and 0 for the rest. An empty
                ' quantity (column 6) therefore counts as 1.
                If Trim(DGV1.Rows(J).Cells(9).Value) = "" Then DGV1.Rows(J).Cells(9).Value = 0
                If Trim(DGV1.Rows(J).Cells(38).Value) = "" Then DGV1.Rows(J).Cells(38).Value = 0
                If Trim(DGV1.Rows(J).Cells(6).Value) = "" Then DGV1.Rows(J).Cells(6).Value = 1
                If Trim(DGV1.Rows(J).Cells(16).Value) = "" Then DGV1.Rows(J).Cells(16).Value = 1
                If Trim(DGV1.Rows(J).Cells(17).Value) = "" Then DGV1.Rows(J).Cells(17).Value = 1
                If Trim(DGV1.Rows(J).Cells(18).Value) = "" Then DGV1.Rows(J).Cells(18).Value = 1 ''Added on 12-09-2011 
                If Trim(DGV1.Rows(J).Cells(7).Value) = "" Then DGV1.Rows(J).Cells(7).Value = 0
                If Trim(DGV1.Rows(J).Cells(8).Value) = "" Then DGV1.Rows(J).Cells(8).Value = 0
                ''1-Grand Total
                If Trim(DGV1.Rows(J).Cells(29).Value) = "" Then DGV1.Rows(J).Cells(29).Value = 0
                ''Total Disc After Apply 
                If Trim(DGV1.Rows(J).Cells(30).Value) = "" Then DGV1.Rows(J).Cells(30).Value = 0
                If Trim(DGV1.Rows(J).Cells(32).Value) = "" Then DGV1.Rows(J).Cells(32).Value = 0 ' Vat
                If Trim(DGV1.Rows(J).Cells(33).Value) = "" Then DGV1.Rows(J).Cells(33).Value = 0 'VatAfterDisc
                ' Cell values are Object, so += converts them at run time; text that is not
                ' numeric throws, and the Catch ends the pass with only some totals written.
                AmontBDisc += DGV1.Rows(J).Cells(9).Value
                ' Cost is unit cost (column 38) times quantity (column 6) summed over rows; for
                ' example, 2.5 × 4 plus 10 × 1 gives 20.
                InvCost += DGV1.Rows(J).Cells(38).Value * DGV1.Rows(J).Cells(6).Value
                '1- TotDisc
                TotDisc += DGV1.Rows(J).Cells(29).Value

                '2- Before Apply Disc 
                TOtDISCITm += DGV1.Rows(J).Cells(30).Value
                ' Only rows with an item code in cell 1 add to the quantity total, while the other
                ' sums take every row except the new row.
                If Not (DGV1.Rows(J).Cells(1).Value Is Nothing OrElse _
                        DGV1.Rows(J).Cells(1).Value Is System.DBNull.Value OrElse _
                        String.IsNullOrEmpty(DGV1.Rows(J).Cells(1).Value.ToString())) Then Qty_ += DGV1.Rows(J).Cells(6).Value
                VAT += DGV1.Rows(J).Cells(16).Value : InvCOAFter += DGV1.Rows(J).Cells(17).Value : VatperItmAfDisc += DGV1.Rows(J).Cells(18).Value : VATForItm += DGV1.Rows(J).Cells(32).Value : VatItmB_H += DGV1.Rows(J).Cells(33).Value
            Next
            ' The sum of column 29 goes in unformatted, unlike the amount label below, which uses
            ' DECIMAL_NO.
            LblAmWithoutDisc.Text = TotDisc
            LblAmontBDisc.Text = FormatNumber(AmontBDisc, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(InvCost, DECIMAL_NO)
            ' Blank discount boxes become 0 so that Double.Parse and CDbl below do not fail on "".
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            ' This sum uses the item discount from this pass, written to TxtItmTotDisc just
            ' before it.
            TxtItmTotDisc.Text = FormatNumber(TOtDISCITm, DECIMAL_NO)
            ' The total discount is the invoice discount plus the item discounts; for example, 5
            ' and 12.50 give 17.5. Double.Parse accepts the group separators that FormatNumber
            ' writes.
            TxtDiscTot.Text = CStr(Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text))
            ' The net amount is the pre-discount sum less the invoice discount, read back from the
            ' label's formatted text; for example, 100.00 - 5 gives 95.00 when DECIMAL_NO is 2.
            TxtAmntTot.Text = FormatNumber((CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text)), DECIMAL_NO)
            LblVatAmnt.Text = VATForItm
            ' The amount after VAT is the sum of column 33 less the invoice discount; for example,
            ' 115 - 5 gives 110.00.
            LblTotAmntAfVat.Text = FormatNumber(CDbl(VatItmB_H) - CDbl(TxtDiscNet.Text), DECIMAL_NO)
            TxtItmTotDisc.Text = FormatNumber(TOtDISCITm, DECIMAL_NO)
            ' CalcDiscountAmount runs only after every total above has been written.
            TxtItmQnt.Text = Qty_ : CalcDiscountAmount()

        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", CStr(Err.Number), Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Moves CombNo to the next number. Nothing happens on an empty list or at the last entry, and
    ''' with no selection (-1) it goes to the first. For example, with 3 entries, index 1 becomes 2
    ''' and index 2 stays.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Moves CombNo to the previous number. Nothing happens on an empty list or at index 0, and
    ''' with no selection it jumps to the last entry; for example, with 3 entries, -1 becomes 2.
    ''' </summary>
    Private Sub BUP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUP.Click
        Try
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex = 0 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = CombNo.Items.Count - 1 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex - 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One handler for the six mode radio buttons: the checked one is drawn white, bold, 12 point
    ''' on olive, and an unchecked one black, regular, 10 point on light blue. Each change builds a
    ''' new Font from the current font's name.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnSave.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim rb As System.Windows.Forms.RadioButton
            rb = CType(sender, RadioButton)
            If rb.Checked = True Then
                rb.ForeColor = Color.White
                rb.Font = New Font(rb.Font.Name, 12, FontStyle.Bold)
                rb.BackColor = Color.Olive
            ElseIf rb.Checked = False Then
                rb.ForeColor = Color.Black
                rb.Font = New Font(rb.Font.Name, 10, FontStyle.Regular)
                rb.BackColor = Color.LightBlue
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            ' Both globals are set before Form27.Show(), and the MDI parent is disabled after it.
            Form27list = 7111
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub

    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Try
            ' Search and import both open Form27 and differ only by the list code, 7110 here and
            ' 7111 for import.
            Form27list = 7110
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Each time BtnSearch's visibility changes, BtnImpData is set to the opposite, so only one of
    ''' the two is visible after the change.
    ''' </summary>
    Private Sub BtnSearch_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSearch.VisibleChanged
        Try
            If BtnSearch.Visible Then BtnImpData.Visible = False
            If Not BtnSearch.Visible Then BtnImpData.Visible = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when the current cell is in column 6, 7, 8, 9, 12 or 13, but formats that whole
    ''' set of cells in row TRowno. Filled cells are rewritten with FormatNumber and DECIMAL_NO, so
    ''' "3" becomes "3.00" at 2 decimals. Blank cells get defaults: 1 for columns 6 and 12, and 0
    ''' for the others. Non-numeric text makes FormatNumber throw into the Catch.
    ''' </summary>
    Private Sub CalAmount(ByVal TRowno As Integer)
        Try

            If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
        Or DGV1.CurrentCell.ColumnIndex = 13 Then
                If Trim(DGV1.Rows(TRowno).Cells(6).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(6).Value = 1
                End If

                If Trim(DGV1.Rows(TRowno).Cells(7).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(7).Value = FormatNumber(DGV1.Rows(TRowno).Cells(7).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(7).Value = 0
                End If

                If Trim(DGV1.Rows(TRowno).Cells(8).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(8).Value = FormatNumber(DGV1.Rows(TRowno).Cells(8).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(8).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(9).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(9).Value = FormatNumber(DGV1.Rows(TRowno).Cells(9).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(12).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(12).Value = FormatNumber(DGV1.Rows(TRowno).Cells(12).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(12).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(13).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(13).Value = FormatNumber(DGV1.Rows(TRowno).Cells(13).Value, DECIMAL_NO)
                Else
                    DGV1.Rows(TRowno).Cells(13).Value = 0
                End If
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Tab empties, disables and hides C1. Up or Down commits C1's text to the current cell, runs
    ''' the lookup for that column, hides C1, formats the row and, for numeric columns, calls
    ''' CurrCharge. F3 loads C1 with the same column's value from the row above.
    ''' </summary>
    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try


            If (e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            ElseIf (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                ' The cell takes C1's text even when it is blank, but the lookups below run only
                ' for non-blank text.
                DGV1.CurrentCell.Value = C1.Text
                If DGV1.CurrentCell.ColumnIndex = 1 And Trim(C1.Text) <> "" Then
                    ' Column 1 goes to Itm_No, column 3 to ItmName_info and column 10 to
                    ' CostName_info with code 7103.
                    Itm_No(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 3 And Trim(C1.Text) <> "" Then
                    ItmName_info(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 10 And Trim(C1.Text) <> "" Then
                    CostName_info(C1.Text, 7103)

                End If
                ' The unit lookup needs both a unit text and an item code already in cell 1 of the
                ' same row.
                If DGV1.CurrentCell.ColumnIndex = 5 And Trim(C1.Text) <> "" And Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value) <> "" Then
                    UnitInfo(Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value), C1.Text)
                End If

                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                ' The row is formatted before CurrCharge, which runs only for the same numeric
                ' columns that CalAmount handles.
                CalAmount(DGV1.CurrentRow.Index)
                If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
                Or DGV1.CurrentCell.ColumnIndex = 13 Then
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                DGV1.Select()
            ElseIf e.KeyCode = Keys.F3 Then
                If DGV1.CurrentRow.Index > 0 Then
                    ' On row 0 there is no row above, so C1 keeps its text.
                    C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                End If
                If DGV1.CurrentCell.ColumnIndex = 1 Or DGV1.CurrentCell.ColumnIndex = 2 Then
                    TOT_DBCR()
                End If

            End If
            ' This runs for every key except Tab, which leaves earlier; F3 on columns 1 or 2
            ' therefore recomputes the totals twice.
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' F2 in one of the three combo boxes opens its search, picked by the sender's late-bound Name;
    ''' any other key or sender does nothing.
    ''' </summary>
    Private Sub CmbSalesAcc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCostCenter.KeyDown, CmbCustName.KeyDown, CmbSalesAcc.KeyDown
        Try
            If e.KeyCode = Windows.Forms.Keys.F2 Then
                If Trim(sender.name) = "CmbCustName" Then
                    BtnCustSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbSalesAcc" Then
                    BtnSalesSearch_Click(sender, e)
                ElseIf Trim(sender.name) = "CmbCostCenter" Then
                    BtnCCSearch_Click(sender, e)
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CmbCustName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCustName.SelectedIndexChanged
        Try
            ' The account box is cleared first, so if GET_ACCNO throws, it stays empty rather than
            ' keeping the previous customer's number.
            TxtCustNo.Text = ""
            TxtCustNo.Text = GET_ACCNO(Trim(CmbCustName.Text), 0)
        Catch ex As Exception
            Dim st = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            ' Only digits, backspace (Chr(8)) and "." pass; any other character, Enter included,
            ' becomes 0 and is marked Handled, so it never reaches TXTNO or CombNo. For example,
            ' "5" is typed and "a" is dropped.
            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                KeyAscii = 0
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            ' The index of the row being edited is kept in m_EditingRow each time the grid shows
            ' an editing control.
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            ' Without a current cell, no key is handled, since every branch below reads it.
            If DGV1.CurrentCell Is Nothing Then
                Exit Sub
            End If

            ' Ctrl+Tab leaves the grid for TxtDiscVar and empties, disables and hides C1.
            If e.Control And e.KeyCode = Keys.Tab Then
                C1.Text = "" : C1.Enabled = False : C1.Visible = False : TxtDiscVar.Select() : TxtDiscVar.Focus() : Exit Sub
            End If
            With DGV1.Columns
                Dim colFirst As DataGridViewColumn = .GetFirstColumn(DataGridViewElementStates.Visible)
                Dim colLast As DataGridViewColumn = .GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                If e.Control And e.KeyCode = Keys.Delete Then
                    ' The prompt shows the current row index and the last index, for example
                    ' "2--5", between the two MSGS71 texts; only OK goes on.
                    Dim K As Integer = MsgBox(MSGS71(24) & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & MSGS71(25), MsgBoxStyle.OkCancel, MSGS71(0))
                    If K = vbOK Then
                        ' The grid's new row cannot be removed, so its cells are blanked instead;
                        ' any other current row is removed.
                        If DGV1.CurrentRow.IsNewRow Then
                            For jj As Integer = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.RowCount - 1).Cells(jj).Value = ""
                            Next
                        Else
                            If Not DGV1.CurrentRow.IsNewRow Then
                                DGV1.Rows.Remove(DGV1.CurrentRow)
                            End If
                        End If
                        ' When column 0 is visible, every row is renumbered from 1 by position, so
                        ' numbering stays continuous after a removal.
                        If DGV1.Columns(0).Visible = True Then
                            For Cnt1 As Integer = 0 To DGV1.RowCount - 1
                                DGV1.Rows(Cnt1).Cells(0).Value = Cnt1 + 1
                            Next
                        End If
                        Call TOT_DBCR()
                    End If
                    Exit Sub
                End If
                If e.KeyCode > 48 OrElse e.KeyCode < 57 Then
                    If e.KeyCode > 96 OrElse e.KeyCode < 105 Then
                        If e.KeyCode <> 8 Then
                            ' Navigation keys, F3, F4, Ctrl, Delete and Escape, along with
                            ' backspace just above, keep the grid's own handling; any other key is
                            ' taken over here.
                            If Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up _
                                And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp _
                            And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 _
                            And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then

                                Dim col As Integer = Me.DGV1.ColumnCount, row As Integer = Me.DGV1.RowCount
                                Dim currentCell As DataGridViewCell = DGV1.CurrentCell
                                ' On the grid's last column the cell moves to the first visible
                                ' column of the next row unless this is the last row. On any other
                                ' column the same cell is assigned again. For example, with 20
                                ' columns, column 19 of row 3 moves to row 4.
                                If currentCell.ColumnIndex = col - 1 Then
                                    If currentCell.RowIndex < row - 1 Then
                                        DGV1.CurrentCell = DGV1.Item(colFirst.Index, currentCell.RowIndex + 1)
                                    End If
                                Else
                                    DGV1.CurrentCell = DGV1.Item(currentCell.ColumnIndex, currentCell.RowIndex)
                                End If
                                ' Handled stops the grid from acting on the key itself before
                                ' mouse_Dclick_dgv1 runs.
                                e.Handled = True
                                Call mouse_Dclick_dgv1()

                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            ' Tab in the grid moves focus to TxtDiscVar and empties, disables and hides C1, as
            ' Ctrl+Tab does in KeyDown.
            If e.KeyChar = Convert.ToChar(Keys.Tab) Then
                C1.Text = "" : C1.Enabled = False : C1.Visible = False : TxtDiscVar.Select() : TxtDiscVar.Focus() : Exit Sub
            End If
            If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Then
                ' Enter or Backspace keeps C1's text and sets its selection length to the text
                ' length, except on column 11, where nothing is done.
                If DGV1.CurrentCell.ColumnIndex = 11 Then
                Else : C1.Text = C1.Text : C1.SelectionLength = Len(C1.Text)
                End If
            Else
                If Not e.KeyChar = Convert.ToChar(Keys.Enter) Then
                    ' A character typed in column 11 sends focus to CmbCurrency instead of C1.
                    If DGV1.CurrentCell.ColumnIndex = 11 Then
                        CmbCurrency.Select() : Exit Sub
                    End If
                    ' The typed character replaces C1's text, so a new value starts from that
                    ' character, with the caret placed at its end.
                    C1.Text = e.KeyChar
                    C1.SelectionStart = Len(C1.Text) + Len(e.KeyChar)
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            ' Scrolling hides and disables C1 and gives the grid focus, so C1 is not left over a
            ' cell that has moved.
            C1.Visible = False
            C1.Enabled = False
            DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form60_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV1.HitTest(e.X, e.Y)
            ' A right click on the form clears the grid's selection and opens PopUpMenu at the
            ' mouse position.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.DGV1.ClearSelection()
                PopUpMenu.Show(MousePosition)
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim a As Boolean
    End Sub

    Private Sub MskFDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.GotFocus
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
            ' A date that IsDate rejects shows a message in Arabic and English and selects the box
            ' again.
            If Not IsDate(MskFDATE.Text) Then
                MsgBox("خطا بصيغة التاريخ" & vbCrLf & " Error in date format ", MsgBoxStyle.Critical, "رساله تنبيه .. Alarm Message")
                MskFDATE.Select()
                Exit Sub
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            ' An existing number is selected in full so that typing replaces it; an empty box is
            ' left as it is.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
