' Handles the buttons, header fields and line-item grid DGV1 of Form77, where each grid row
' carries item number, name, unit, quantity, price, discount, cost and VAT cells addressed by
' fixed column index. Keys in DGV1 and in C1 move text between those controls and the current
' cell, then run lookups (Itm_No, ItmName_info, CostName_info, UnitInfo) and recalculations
' (CalAmount, CurrCharge and TOT_DBCR, which sums every row into the header totals). Search,
' import and any lookup that finds no match open Form27 with a list code in shared fields and
' disable the MDI parent. Most handlers catch their own exceptions and pass them to ERROR_CODE
' instead of letting them leave the handler.
Imports System.Reflection
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports Zen.Barcode
Imports InfoSoftGlobal
Imports System
Imports ADODB
Imports System.Drawing.Text
Imports System.Reflection.BindingFlags
Imports System.IO
Imports System.Type
Imports System.Windows.Forms

Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the form, but in BTN_STAT states 1 and 2 it first lets ChangeCase77 decide, and
    ''' closes only when that returns True.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            If BTN_STAT = 1 Or BTN_STAT = 2 Then
                Dim TOREXIT As Boolean = ChangeCase77()
                If TOREXIT = True Then Me.Close()
            Else
                Me.Close()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The stack-trace argument is the trimmed text after the last letter "e" in the trace
            ' string. The error is logged and not rethrown, so the form stays open after a failure
            ' here.
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ButonsSize()

    End Sub

    ''' <summary>
    ''' Puts the header fields and the grid into a view-only state; the If checks only write a
    ''' property when it still differs from the target value.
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
    ''' Recomputes every header total from the grid in one pass, fills blank cells with defaults so
    ''' each sum adds numbers, then writes labels and text boxes and finishes with
    ''' CalcDiscountAmount. Its callers run it after any cell edit, row deletion or key in C1, so
    ''' its results always reflect the grid as it stands now.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""


            ' Each accumulator starts at zero for every call, so the totals are rebuilt from
            ' scratch rather than adjusted by difference.
            Dim TottAmontBDisc As Double = 0
            Dim TottAmontBDiscOnly As Double = 0
            Dim TotDiscOnly As Double = 0
            Dim TotItmDisc As Double = 0
            Dim TotItmQnt As Double = 0
            Dim TotRcvCost As Double = 0
            Dim TotTtlVat As Double = 0
            Dim TotTtlVatDisc As Double = 0
            Dim TotTtlVatNoize As Double = 0
            Dim TotTtlVatDiscNoize As Double = 0


            For q = 0 To DGV1.RowCount - 1
                ' The grid's new-row placeholder is skipped: under Mono a value set on it is not kept
                ' while CellValueChanged still fires, which would call this again without end.
                If DGV1.Rows(q).IsNewRow Then Continue For

                ' Blank cells are written back into the grid: 0 for the amount, cost, discount and
                ' VAT cells 7, 8, 9, 29, 30, 32, 33 and 38, and 1 for cells 6, 16, 17 and 18. The
                ' user therefore sees the default replace the blank after any recalculation.
                If Trim(DGV1.Rows(q).Cells(9).Value) = "" Then
                    DGV1.Rows(q).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(q).Cells(38).Value) = "" Then
                    DGV1.Rows(q).Cells(38).Value = 0
                End If

                ' Cell 6 defaults to 1 rather than 0 because it multiplies cell 38 in the cost
                ' sum; a 0 would drop that row's cost from TxtInvCost.
                If Trim(DGV1.Rows(q).Cells(6).Value) = "" Then
                    DGV1.Rows(q).Cells(6).Value = 1
                End If

                If Trim(DGV1.Rows(q).Cells(16).Value) = "" Then
                    DGV1.Rows(q).Cells(16).Value = 1
                End If

                If Trim(DGV1.Rows(q).Cells(17).Value) = "" Then
                    DGV1.Rows(q).Cells(17).Value = 1
                End If

                If Trim(DGV1.Rows(q).Cells(18).Value) = "" Then
                    DGV1.Rows(q).Cells(18).Value = 1
                End If

                If Trim(DGV1.Rows(q).Cells(7).Value) = "" Then
                    DGV1.Rows(q).Cells(7).Value = 0
                End If
                If Trim(DGV1.Rows(q).Cells(8).Value) = "" Then
                    DGV1.Rows(q).Cells(8).Value = 0
                End If

                If Trim(DGV1.Rows(q).Cells(29).Value) = "" Then
                    DGV1.Rows(q).Cells(29).Value = 0
                End If
                If Trim(DGV1.Rows(q).Cells(30).Value) = "" Then
                    DGV1.Rows(q).Cells(30).Value = 0
                End If
                If Trim(DGV1.Rows(q).Cells(32).Value) = "" Then
                    DGV1.Rows(q).Cells(32).Value = 0
                End If
                If Trim(DGV1.Rows(q).Cells(33).Value) = "" Then
                    DGV1.Rows(q).Cells(33).Value = 0
                End If

                ' Each sum adds the cell value as it stands, so the cells must already hold
                ' numbers or numeric text, which the defaults above provide for blanks.
                TottAmontBDisc += DGV1.Rows(q).Cells(9).Value
                ' Line cost is unit cost times quantity. Example: cell 38 = 12.5 and cell 6 = 4
                ' add 50 to TotRcvCost.
                TotRcvCost += DGV1.Rows(q).Cells(38).Value * DGV1.Rows(q).Cells(6).Value
                TotDiscOnly += DGV1.Rows(q).Cells(29).Value
                TotItmDisc += DGV1.Rows(q).Cells(30).Value

                ' Quantity counts only rows with an item number in cell 1. Example: rows with
                ' quantities 2, 3 and 5, where only the first two have cell 1 filled, give
                ' TxtItmQnt = 5.
                If DGV1.Rows(q).Cells(1).Value IsNot Nothing AndAlso Not DGV1.Rows(q).Cells(1).Value Is DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV1.Rows(q).Cells(1).Value.ToString()) Then
                    TotItmQnt += DGV1.Rows(q).Cells(6).Value
                End If

                TottAmontBDiscOnly += DGV1.Rows(q).Cells(16).Value
                TotTtlVat += DGV1.Rows(q).Cells(17).Value
                TotTtlVatDisc += DGV1.Rows(q).Cells(18).Value
                TotTtlVatNoize += DGV1.Rows(q).Cells(32).Value
                TotTtlVatDiscNoize += DGV1.Rows(q).Cells(33).Value
            Next

            ' LblAmWithoutDisc gets the raw sum, while the next two values are formatted to
            ' DECIMAL_NO places.
            LblAmWithoutDisc.Text = TotDiscOnly
            LblAmontBDisc.Text = FormatNumber(TottAmontBDisc, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(TotRcvCost, DECIMAL_NO)

            ' Both boxes are defaulted before they are parsed below, because Double.Parse on an
            ' empty string throws and the whole total would stop at the catch.
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            ' This sum uses the item discount totalled in this pass. Example: net 50 + item 20 = 70.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + TotItmDisc

            ' The label text formatted just above is read back with CDbl, which accepts the
            ' culture's group separators. Example: LblAmontBDisc "1,250.00" and TxtDiscNet 50 give
            ' TxtAmntTot "1,200.00".
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)

            LblVatAmnt.Text = TotTtlVatNoize
            ' The VAT-inclusive total less the header discount, with the TxtDiscNet text converted
            ' to a number implicitly. Example: cell-33 sum 1150 and discount 50 give 1100.
            LblTotAmntAfVat.Text = TotTtlVatDiscNoize - TxtDiscNet.Text

            ' TxtItmTotDisc is overwritten with this pass's sum only after TxtDiscTot has been
            ' computed from the same sum, so both boxes agree.
            TxtItmTotDisc.Text = TotItmDisc

            TxtItmQnt.Text = TotItmQnt
            ' CalcDiscountAmount runs last, after every header box has its new value.
            CalcDiscountAmount()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Moves CombNo to the next entry. Example with 3 items: index -1 becomes 0, index 0 becomes 1,
    ''' and index 2 stays because it is the last.
    ''' </summary>
    Private Sub BDN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BDN.Click
        Try
            ' The bounds test comes first so an empty list or the last entry leaves the selection
            ' as it is.
            If CombNo.Items.Count = 0 Or CombNo.SelectedIndex >= CombNo.Items.Count - 1 Then Exit Sub
            If CombNo.SelectedIndex = -1 Then CombNo.SelectedIndex = 0 : Exit Sub
            CombNo.SelectedIndex = CombNo.SelectedIndex + 1
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim([MethodBase].GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Moves CombNo to the previous entry, mirroring BDN_Click. Example with 3 items: index -1
    ''' jumps to 2, index 2 becomes 1, and index 0 stays.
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
    ''' One handler styles all six mode radio buttons. Checking one button unchecks the one checked
    ''' before, so the event fires for both, and the two branches swap the highlighted and plain
    ''' styles between them.
    ''' </summary>
    Private Sub BtnNew_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.CheckedChanged, BtnSave.CheckedChanged, BtnReview.CheckedChanged, BtnEdit.CheckedChanged, BtnDelete.CheckedChanged, Btnprint.CheckedChanged
        Try
            Dim rb As System.Windows.Forms.RadioButton
            ' A sender that is not a RadioButton makes the cast throw, which is logged by the
            ' catch below.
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

    ''' <summary>
    ''' Opens Form27 in import mode, list code 7711, passing this form's trimmed Tag through
    ''' Form2701list.
    ''' </summary>
    Private Sub BtnImpData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImpData.Click
        Try

            ' The shared fields are set before Form27.Show() so they already hold this form's
            ' values when Form27 opens.
            Form27list = 7711
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            ' The MDI parent is disabled after Form27 is shown; if this form has no MDI parent the
            ' call throws and the error is logged.
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Saves through SAVEE(0); this handler has no catch of its own, so any exception from SAVEE
    ''' leaves through here.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub

    ''' <summary>
    ''' Handles BtnSearch.Click, opening Form27 with the same Tag and parent handling as the import
    ''' button.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click

        Try
            ' Search and import both open Form27 and differ only by the list code, 7710 here and
            ' 7711 for import.
            Form27list = 7710
            Form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps exactly one of BtnSearch and BtnImpData visible: hiding the search button shows the
    ''' import button and the other way round.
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
    ''' Resolves the unit typed in cell 5 of the current row for item ItmNo and writes the unit name
    ''' into cell 5 and its factor into cell 26. A number from 1 to 5 picks that unit slot directly;
    ''' any other text is matched against the five unit names. When nothing matches, Form27 opens
    ''' with list code 7702 and cell 5 is cleared. The function assigns no return value, so callers
    ''' rely only on its effects on the grid and the shared fields.
    ''' </summary>
    Public Function UnitInfo(ByVal ItmNo As String, ByVal UnitName As String)

        Try
            ' ItmNoForUnits is reset first and stays "" when cell 1 is blank. A cell 1 holding
            ' Nothing makes .ToString throw, and the catch logs it.
            ItmNoForUnits = ""
            If Not Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString) = "" Then

                ItmNoForUnits = Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString)
                ' A blank UnitName ends the function with the grid unchanged.
                If Not Trim(UnitName) = "" Then
                    Dim SqlConnection1 As New OleDb.OleDbConnection
                    SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
                    ' The Using block disposes the connection on every Exit Function inside it, in
                    ' addition to the explicit Close before each exit.
                    Using SqlConnection1
                    SqlConnection1.Open()
                    ''البحث عن  I 
                    Dim DataAdapter1 As New OleDb.OleDbDataAdapter
                    Dim DataTable1 As New DataTable
                    ' OleDb binds "?" placeholders by position, so parameters must be added in the
                    ' order the placeholders appear; the table name is "itms" followed by Brn_NO.
                    DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * from itms" & Brn_NO & " WHERE Itmno = ? ORDER BY Dnum ASC", SqlConnection1)
                    DataAdapter1.SelectCommand.Parameters.AddWithValue("?", ItmNo)
                    DataTable1 = New DataTable("Cust27302bl")
                    DataAdapter1.Fill(DataTable1)

                    If DataTable1.Rows.Count > 0 Then

                        ' Val reads the leading number of the cell text, so "3" picks slot 3,
                        ' while a name such as "Box" gives 0 and falls to the name match in the
                        ' Else branch. Only the first row returned, lowest Dnum, is used.
                        If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) > 0 And Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) <= 5 Then
                            If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 1 Then

                                ' Example: cell 5 = "2", ItmUNIT2 = "Box" and ItmUnitF2 = 12 give
                                ' cell 5 "Box" and cell 26 holding 12 formatted to DECIMAL_NO
                                ' places. An empty slot name clears cell 5 and sets the factor to
                                ' 1.
                                If Not Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString) = "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(DataTable1.Rows(0).Item("ItmUNIT1").ToString)
                                    ' A unit with a name but no factor gets factor 1, so later
                                    ' quantity arithmetic still has a multiplier.
                                    If Not Trim(DataTable1.Rows(0).Item("ItmUnitF1").ToString) = "" Then
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(DataTable1.Rows(0).Item("ItmUnitF1"), DECIMAL_NO)
                                    Else
                                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    End If
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                SqlConnection1.Close()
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
                            ' Slots are tried from 1 to 5 and the first name containing UnitName
                            ' wins. String.Contains is ordinal and case-sensitive. Example:
                            ' UnitName "ox" with slots "Piece", "Box", "Boxes" picks slot 2.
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

                    ' Reached only when the item has no row in the table, or when no slot name
                    ' contains UnitName; every other path has already exited.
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

                    ' A row found here leaves the grid as it is; only the no-match case opens the
                    ' Form27 list.
                    If DataTable1.Rows.Count > 0 Then

                    Else
                        ' The row and column are stored in QS_ROWNO and QS_COLNO before Form27
                        ' opens, so the cell that started the search is still recorded after the
                        ' focus has moved.
                        QS_ROWNO = DGV1.CurrentRow.Index
                        QS_COLNO = DGV1.CurrentCell.ColumnIndex
                        C1.Text = ""
                        C1.Visible = False
                        ''ضافة الاسناد
                        form27list = 7702
                        Form27.Show()
                        Me.MdiParent.Enabled = False
                        ' Cell 5 is cleared so the unresolved text does not stay in the grid while
                        ' Form27 is open.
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
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Strings.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
            Exit Function

        End Try

    End Function

    ''' <summary>
    ''' Normalises the six numeric cells of row TRowno to DECIMAL_NO places, but only when the
    ''' current cell lies in one of those columns.
    ''' </summary>
    Private Sub CalAmount(ByVal TRowno As Integer)
        Try

            ' The column test reads DGV1.CurrentCell while the writes go to row TRowno; callers
            ' pass the current row index.
            If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
        Or DGV1.CurrentCell.ColumnIndex = 13 Then
                ' Blank quantity (6) and rate (12) become 1 and the other blanks become 0. Text
                ' that FormatNumber cannot read throws, is logged, and leaves the remaining cells
                ' of the row unformatted.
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
    ''' Checks CostName against the cost names in the cod table. A match writes the stored name into
    ''' cell 10; a miss opens Form27 with the list code the caller passes and clears cell 10. Both
    ''' callers shown pass 7703.
    ''' </summary>
    Public Function CostName_info(ByVal CostName As String, ByVal Costform27list As Integer)

        Try

            If Not Trim(CostName) = "" Then

                Dim SqlConnection1 As New OleDb.OleDbConnection
                SqlConnection1 = New OleDb.OleDbConnection(SqlProviderStr)
                Using SqlConnection1
                SqlConnection1.Open()
                ''البحث عن  I 
                Dim DataAdapter1 As New OleDb.OleDbDataAdapter
                Dim DataTable1 As New DataTable
                ' Only rows with DSECONDRY = 0 are accepted, and when several share the name the
                ' lowest dcode1 is used.
                DataAdapter1 = New OleDb.OleDbDataAdapter("SELECT * FROM cod" & Brn_NO & " WHERE " & _
                            "dNAME = ? AND DSECONDRY = 0 ORDER BY dcode1", SqlConnection1)
                DataAdapter1.SelectCommand.Parameters.AddWithValue("?", CostName)
                DataTable1 = New DataTable("Cust27303bl")
                DataAdapter1.Fill(DataTable1)

                If DataTable1.Rows.Count > 0 Then

                    If Not Trim(DataTable1.Rows(0).Item("dNAME").ToString) = "" Then
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(10).Value = DataTable1.Rows(0).Item("dname").ToString
                    End If
                Else
                    ' Unlike UnitInfo, this path leaves C1.Text as it is and only hides C1.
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
    ''' Commits the text in C1 to the current cell when the up or down arrow is released, then runs
    ''' the lookup for that column and recalculates. Lookups: column 1 runs Itm_No, 3 runs
    ''' ItmName_info, 10 runs CostName_info and 5 runs UnitInfo.
    ''' </summary>
    Private Sub C1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1.KeyUp
        Try


            ' Tab discards the text and leaves without recalculating totals; every other key
            ' reaches TOT_DBCR at the end.
            If (e.KeyCode = Keys.Tab) Then
                C1.Text = ""
                C1.Enabled = False
                C1.Visible = False
                Exit Sub
            ElseIf (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down) Then
                ' The cell value is written before the lookup so the lookup can read and overwrite
                ' it.
                DGV1.CurrentCell.Value = C1.Text
                If DGV1.CurrentCell.ColumnIndex = 1 And Trim(C1.Text) <> "" Then
                    Itm_No(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 3 And Trim(C1.Text) <> "" Then
                    ItmName_info(C1.Text)
                End If
                If DGV1.CurrentCell.ColumnIndex = 10 And Trim(C1.Text) <> "" Then
                    CostName_info(C1.Text, 7703)

                End If
                ' The unit lookup needs the item number in cell 1; without it cell 5 keeps the raw
                ' text.
                If DGV1.CurrentCell.ColumnIndex = 5 And Trim(C1.Text) <> "" And Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value) <> "" Then
                    UnitInfo(Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value), C1.Text)
                End If

                DGV1.Select()
                C1.Visible = False
                C1.Enabled = False
                ' CalAmount runs for every committed cell but acts only on the numeric columns;
                ' CurrCharge is called for the same columns once the row has been formatted.
                CalAmount(DGV1.CurrentRow.Index)
                If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 _
                Or DGV1.CurrentCell.ColumnIndex = 13 Then
                    CurrCharge(DGV1.CurrentRow.Index)
                End If
                DGV1.Select()
            ElseIf e.KeyCode = Keys.F3 Then
                ' F3 copies the value of the same column from the row above into C1; on the first
                ' row C1 is left unchanged.
                If DGV1.CurrentRow.Index > 0 Then
                    C1.Text = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                End If
                If DGV1.CurrentCell.ColumnIndex = 1 Or DGV1.CurrentCell.ColumnIndex = 2 Then
                    TOT_DBCR()
                End If

            End If
            ' Totals are recomputed after every key except Tab, so with F3 in column 1 or 2
            ' TOT_DBCR runs twice.
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Key handling for CmbCurrency: Enter commits its text and moves to the next editable cell,
    ''' the down arrow sent from CmbCurrency_DownArrow commits or adds a row, and Escape closes it.
    ''' </summary>
    Private Sub CmbCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCurrency.KeyPress
        Try
            If e.KeyChar = Convert.ToChar(Keys.Return) Then
                DGV1.CurrentCell.Value = CmbCurrency.Text
                CmbCurrency.Visible = False

                Dim i, bb As Integer
                i = DGV1.CurrentCell.ColumnIndex

                bb = DGV1.CurrentRow.Index
                ' These lookups test C1.Text, not CmbCurrency.Text, and use columns 3, 4 and 10.
                If i = 3 And Trim(C1.Text) <> "" Then
                    Call Itm_No(C1.Text)
                End If

                If i = 4 And Trim(C1.Text) <> "" Then
                    Call ItmName_info(C1.Text)
                End If
                If i = 10 And Trim(C1.Text) <> "" Then
                    Call CostName_info(C1.Text, 7703)
                End If

                If DGV1.CurrentCell.ColumnIndex = 11 Then

                End If

                ' Scans rightwards for the next visible, editable cell. Example with 14 columns
                ' from column 11: column 12 read-only, column 13 hidden, so i + r reaches 14, the
                ' scan wraps to the next row and starts at column 1, because r restarts at 1.
                Dim r As Integer = 1

                Do
                    If i + r = DGV1.ColumnCount Then
                        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then
                            ' On the last row a row is added, each cell of the current row is
                            ' copied into the row above it, and the current row is blanked before
                            ' the scan continues on the next row.
                            DGV1.Rows.Add()
                            For q As Integer = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(q).Value = DGV1.Rows(DGV1.CurrentRow.Index).Cells(q).Value
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(q).Value = ""
                            Next

                        End If
                        i = 0
                        r = 1
                        bb = bb + 1

                    End If
                    If DGV1.Rows(bb).Cells(i + r).ReadOnly = False And DGV1.Rows(bb).Cells(i + r).Visible = True Then
                        DGV1.Rows(bb).Cells(i + r).Selected = True
                        Exit Do
                    End If

                    r = r + 1
                Loop

                ' mouse_Dclick_dgv1 is called for the newly selected cell, the same routine the
                ' double-click and typing paths use.
                Call mouse_Dclick_dgv1()


            ElseIf e.KeyChar = Convert.ToChar(Keys.Down) AndAlso sender Is Nothing Then
                ' The down arrow arrives only from CmbCurrency_DownArrow, which passes no sender.
                CmbCurrency.Visible = False

                ' On the last row a new row is added and the combo text is not written; on other
                ' rows the text goes into the current cell. Convert.ToChar(Keys.Down) is character
                ' 40, the same as a typed "(", so the branch also requires a missing sender.
                If DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
                    DGV1.Rows.Add()
                Else
                    DGV1.CurrentCell.Value = CmbCurrency.Text
                End If
                DGV1.Select()
                DGV1.Refresh()


            ElseIf e.KeyChar = Convert.ToChar(Keys.Escape) Then
                ' Escape also disables the combo, unlike Enter, so it stays off until other code
                ' enables it again.
                CmbCurrency.Visible = False
                CmbCurrency.Enabled = False
                DGV1.Select()
                DGV1.Refresh()

            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' Turns the down-arrow key into a call to the KeyPress handler with no sender; the key is
    ''' marked handled first.
    ''' </summary>
    Private Sub CmbCurrency_DownArrow(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCurrency.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            CmbCurrency_KeyPress(Nothing, New KeyPressEventArgs(Convert.ToChar(Keys.Down)))
        End If
    End Sub

    ''' <summary>
    ''' A new currency sets the rate in cell 12 from GetChangePrice and recalculates the row through
    ''' CurrCharge, so the rate follows the combo on every selection change, including keyboard
    ''' changes.
    ''' </summary>
    Private Sub CmbCurrency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCurrency.SelectedIndexChanged
        Try
            DGV1.CurrentRow.Cells(12).Value = GetChangePrice(Trim(CmbCurrency.Text))
            CurrCharge(DGV1.CurrentRow.Index)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' Handles CmbVendorName, filling the vendor account number from GET_ACCNO for the chosen name.
    ''' </summary>
    Private Sub CmbCustName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbVendorName.SelectedIndexChanged
        Try
            ' The number is cleared first, so an exception in GET_ACCNO leaves the box blank
            ' rather than showing the previous vendor's number.
            TxtVendorNo.Text = ""
            TxtVendorNo.Text = GET_ACCNO(Trim(CmbVendorName.Text), 0)


        Catch ex As Exception

            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Strings.Right(New System.Diagnostics.StackTrace(ex, True).ToString, Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Accepts only digits, backspace and the dot in TXTNO and CombNo; any other character is
    ''' replaced by Chr(0) and marked handled, so nothing is inserted.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            ' Example: "7" and "." pass, while "a" gives KeyAscii 0 and is dropped.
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

    ''' <summary>
    ''' A double-click on any cell goes to mouse_Dclick_dgv1.
    ''' </summary>
    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            Call mouse_Dclick_dgv1()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    ''' <summary>
    ''' A click on the grid hides C1 and CmbCurrency and empties C1, dropping any uncommitted text.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.Click
        Try
            If C1.Visible = True Then C1.Visible = False
            If CmbCurrency.Visible = True Then CmbCurrency.Visible = False
            If C1.Enabled = True Then C1.Enabled = False
            C1.Text = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' The row index is kept in m_EditingRow when the grid's own editor appears, so other code can
    ''' refer to the edited row after the current cell has moved.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Grid key handling: Ctrl+Tab leaves for TxtDiscVar, Ctrl+Delete removes a row after
    ''' confirmation, and other keys move the current cell and start mouse_Dclick_dgv1.
    ''' </summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Try
            ' Nothing is done without a current cell, since every branch below reads it.
            If DGV1.CurrentCell Is Nothing Then
                Exit Sub
            End If

            ' Ctrl+Tab hides and empties C1 and moves focus to TxtDiscVar.
            If e.Control And e.KeyCode = Keys.Tab Then
                C1.Text = "" : C1.Enabled = False : C1.Visible = False : TxtDiscVar.Select() : TxtDiscVar.Focus() : Exit Sub
            End If
            With DGV1.Columns
                Dim colFirst As DataGridViewColumn = .GetFirstColumn(DataGridViewElementStates.Visible)
                Dim colLast As DataGridViewColumn = .GetLastColumn(DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                If e.Control And e.KeyCode = Keys.Delete Then
                    ' The confirmation shows the current row index and the last row index between
                    ' the MSGS77 texts; only OK deletes.
                    Dim K As Integer = MsgBox(MSGS77(24) & vbCrLf & DGV1.CurrentRow.Index & "--" & DGV1.RowCount - 1 & vbCrLf & MSGS77(25), MsgBoxStyle.OkCancel, MSGS77(0))
                    If K = vbOK Then
                        ' The new-row placeholder cannot be removed from a DataGridView, so its
                        ' cells are blanked instead of removing the row.
                        If DGV1.CurrentRow.IsNewRow Then
                            For jj As Integer = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.RowCount - 1).Cells(jj).Value = ""
                            Next
                        Else
                            If Not DGV1.CurrentRow.IsNewRow Then
                                DGV1.Rows.Remove(DGV1.CurrentRow)
                            End If
                        End If
                        ' Column 0 is renumbered from 1 after a delete. Example: rows 1 to 4 with
                        ' row 2 deleted become 1, 2, 3.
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
                            ' Navigation, function and control keys keep the grid's own behaviour;
                            ' any other key starts input in the current cell.
                            If Not e.KeyCode = Keys.Left And Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Right And Not e.KeyCode = Keys.Up _
                                And Not e.KeyCode = Keys.End And Not e.KeyCode = Keys.Home And Not e.KeyCode = Keys.PageDown And Not e.KeyCode = Keys.PageUp _
                            And Not e.KeyCode = Keys.F3 And Not e.KeyCode = Keys.F4 _
                            And Not e.KeyCode = Keys.ControlKey And Not e.KeyCode = Keys.Delete And Not e.KeyCode = Keys.Escape Then

                                Dim col As Integer = Me.DGV1.ColumnCount, row As Integer = Me.DGV1.RowCount
                                Dim currentCell As DataGridViewCell = DGV1.CurrentCell
                                ' In the last column the current cell moves to the first visible
                                ' column of the next row, unless this is the last row; in any
                                ' other column the current cell is set to itself.
                                If currentCell.ColumnIndex = col - 1 Then
                                    If currentCell.RowIndex < row - 1 Then
                                        DGV1.CurrentCell = DGV1.Item(colFirst.Index, currentCell.RowIndex + 1)
                                    End If
                                Else
                                    DGV1.CurrentCell = DGV1.Item(currentCell.ColumnIndex, currentCell.RowIndex)
                                End If
                                ' The key is marked handled before mouse_Dclick_dgv1 runs, so the
                                ' grid does not also act on it.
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

    ''' <summary>
    ''' Feeds typed characters into C1, or into CmbCurrency for column 11. KeyDown runs before
    ''' KeyPress for the same key, so mouse_Dclick_dgv1 has already been called when the character
    ''' arrives here.
    ''' </summary>
    Private Sub DGV1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGV1.KeyPress
        Try
            ' Tab behaves like Ctrl+Tab in DGV1_KeyDown.
            If e.KeyChar = Convert.ToChar(Keys.Tab) Then
                C1.Text = "" : C1.Enabled = False : C1.Visible = False : TxtDiscVar.Select() : TxtDiscVar.Focus() : Exit Sub
            End If
            ' Enter and backspace keep C1's text and select it from the current caret position to
            ' the end; column 11 ignores them.
            If e.KeyChar = Convert.ToChar(Keys.Enter) Or e.KeyChar = Convert.ToChar(Keys.Back) Then
                If DGV1.CurrentCell.ColumnIndex = 11 Then
                Else : C1.Text = C1.Text : C1.SelectionLength = Len(C1.Text)
                End If
            Else
                If Not e.KeyChar = Convert.ToChar(Keys.Enter) Then
                    ' In column 11 the typed key only moves focus to CmbCurrency, and the
                    ' character is not copied.
                    If DGV1.CurrentCell.ColumnIndex = 11 Then
                        CmbCurrency.Select() : Exit Sub
                    End If
                    ' The first typed character replaces C1's text and the caret is moved past it,
                    ' so later keys append.
                    C1.Text = e.KeyChar
                    C1.SelectionStart = Len(C1.Text) + Len(e.KeyChar)
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Scrolling hides C1 and returns focus to the grid, so C1 is not left at a position that no
    ''' longer matches its cell.
    ''' </summary>
    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            C1.Visible = False
            C1.Enabled = False
            DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), CStr(""), CStr(Err.Number), Trim(Strings.Right(st.ToString(), Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A right mouse press on the form clears the grid selection and shows PopUpMenu at the cursor.
    ''' </summary>
    Private Sub Form60_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Try
            Dim ht As System.Windows.Forms.DataGridView.HitTestInfo = Me.DGV1.HitTest(e.X, e.Y)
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

    ''' <summary>
    ''' Leaving the date box with text that IsDate rejects shows a critical message and puts the
    ''' selection back in the box.
    ''' </summary>
    Private Sub MskFDATE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.LostFocus
        Try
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

    ''' <summary>
    ''' Entering TXTNO selects its whole text, so typing replaces the number instead of appending to
    ''' it.
    ''' </summary>
    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
