' Keeps a sales grid's numbers tidy and rolls them up into the form's total fields, with helpers
' for moving between grid columns and loading items. CalAmount formats or defaults one row's
' editable number cells. TOT_DBCR fills blanks in every data row, sums the columns and writes the
' totals, then calls CalcDiscountAmount. Every method catches its own errors and passes them to
' ERROR_CODE, so a failure shows up there and never reaches the caller.
Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    Private Sub CalAmount(ByVal TRowno As Integer)
        Try
            ' The test uses the column of the grid's current cell, not a column of row TRowno, so
            ' this only runs while the user is on one of these six columns.
            If DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Or DGV1.CurrentCell.ColumnIndex = 8 Or DGV1.CurrentCell.ColumnIndex = 9 Or DGV1.CurrentCell.ColumnIndex = 12 Or DGV1.CurrentCell.ColumnIndex = 13 Then
                ' Trim gives "" for an empty or Nothing cell. Columns 6 and 12 then default to 1
                ' and the others to 0. If a cell holds text that is not a number, FormatNumber
                ' throws, and the cells after it stay unformatted.
                If Trim(DGV1.Rows(TRowno).Cells(6).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO)
                Else : DGV1.Rows(TRowno).Cells(6).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(7).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(7).Value = FormatNumber(DGV1.Rows(TRowno).Cells(7).Value, DECIMAL_NO)
                Else : DGV1.Rows(TRowno).Cells(7).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(8).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(8).Value = FormatNumber(DGV1.Rows(TRowno).Cells(8).Value, DECIMAL_NO)
                Else : DGV1.Rows(TRowno).Cells(8).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(9).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(9).Value = FormatNumber(DGV1.Rows(TRowno).Cells(9).Value, DECIMAL_NO)
                Else : DGV1.Rows(TRowno).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(TRowno).Cells(12).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(12).Value = FormatNumber(DGV1.Rows(TRowno).Cells(12).Value, DECIMAL_NO)
                Else : DGV1.Rows(TRowno).Cells(12).Value = 1
                End If
                If Trim(DGV1.Rows(TRowno).Cells(13).Value) <> "" Then
                    DGV1.Rows(TRowno).Cells(13).Value = FormatNumber(DGV1.Rows(TRowno).Cells(13).Value, DECIMAL_NO)
                Else : DGV1.Rows(TRowno).Cells(13).Value = 0
                End If
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString),
             "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, (Microsoft.VisualBasic.Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub
    Private Sub C1_LostFocus(sender As Object, e As EventArgs) Handles C1.LostFocus
    End Sub
    Private Sub TOT_DBCR()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""
            Dim Tot_AmnT_bDISC As Double = 0
            Dim Tot_AmnT_WithoutDISC As Double = 0
            Dim Tot_itmDisc As Double = 0
            Dim Tot_AmntTot As Double = 0
            Dim Tot_COST_QUANT As Double = 0
            Dim Tot_Cost As Double = 0
            Dim TOT_SP As Double = 0
            Dim TOT_VAT As Double = 0
            Dim TOT_NTSLS As Double = 0
            Dim TOT_NTOOLSVAT As Double = 0
            ' Blank cells get defaults before any summing, so the arithmetic below never meets an
            ' empty value. Column 6 and columns 16 to 18 default to 1, and the rest default to 0.
            For I As Integer = 0 To DGV1.RowCount - 1
                ' The grid's empty new row is left alone: on Mono a value written into it adds
                ' another row, and its CellValueChanged brings this back for that row without end.
                If DGV1.Rows(I).IsNewRow Then Continue For
                If Trim(DGV1.Rows(I).Cells(9).Value) = "" Then DGV1.Rows(I).Cells(9).Value = 0
                If Trim(DGV1.Rows(I).Cells(38).Value) = "" Then DGV1.Rows(I).Cells(38).Value = 0
                If Trim(DGV1.Rows(I).Cells(6).Value) = "" Then DGV1.Rows(I).Cells(6).Value = 1
                If Trim(DGV1.Rows(I).Cells(16).Value) = "" Then DGV1.Rows(I).Cells(16).Value = 1
                If Trim(DGV1.Rows(I).Cells(17).Value) = "" Then DGV1.Rows(I).Cells(17).Value = 1
                If Trim(DGV1.Rows(I).Cells(18).Value) = "" Then DGV1.Rows(I).Cells(18).Value = 1

                If Trim(DGV1.Rows(I).Cells(7).Value) = "" Then DGV1.Rows(I).Cells(7).Value = 0
                If Trim(DGV1.Rows(I).Cells(8).Value) = "" Then DGV1.Rows(I).Cells(8).Value = 0
                If Trim(DGV1.Rows(I).Cells(29).Value) = "" Then DGV1.Rows(I).Cells(29).Value = 0
                If Trim(DGV1.Rows(I).Cells(30).Value) = "" Then DGV1.Rows(I).Cells(30).Value = 0
                If Trim(DGV1.Rows(I).Cells(32).Value) = "" Then DGV1.Rows(I).Cells(32).Value = 0
                If Trim(DGV1.Rows(I).Cells(33).Value) = "" Then DGV1.Rows(I).Cells(33).Value = 0

                Tot_AmnT_bDISC = Tot_AmnT_bDISC + DGV1.Rows(I).Cells(9).Value
                ' Each row adds its cost (column 38) times its quantity (column 6). Rows of 4 ×
                ' 2.5 and 10 × 1 give 20, which is shown in TxtInvCost.
                Tot_COST_QUANT = Tot_COST_QUANT + (DGV1.Rows(I).Cells(38).Value * DGV1.Rows(I).Cells(6).Value)
                Tot_AmnT_WithoutDISC = Tot_AmnT_WithoutDISC + DGV1.Rows(I).Cells(29).Value
                Tot_itmDisc = Tot_itmDisc + DGV1.Rows(I).Cells(30).Value
                ' Only rows with text in column 1 add their quantity to TxtItmQnt. Rows without it
                ' still count toward the money totals.
                If DGV1.Rows(I).Cells(1).Value IsNot Nothing AndAlso DGV1.Rows(I).Cells(1).Value IsNot DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV1.Rows(I).Cells(1).Value.ToString()) Then
                    Tot_AmntTot = Tot_AmntTot + DGV1.Rows(I).Cells(6).Value
                Else

                End If
                Tot_Cost += DGV1.Rows(I).Cells(16).Value : TOT_SP += DGV1.Rows(I).Cells(17).Value : TOT_VAT += DGV1.Rows(I).Cells(18).Value
                TOT_NTSLS += DGV1.Rows(I).Cells(32).Value : TOT_NTOOLSVAT += DGV1.Rows(I).Cells(33).Value
            Next
            ' Unlike the label below it, this one gets the raw sum with no DECIMAL_NO formatting.
            LblAmWithoutDisc.Text = Tot_AmnT_WithoutDISC
            LblAmontBDisc.Text = FormatNumber(Tot_AmnT_bDISC, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(Tot_COST_QUANT, DECIMAL_NO)
            ' Both text boxes get 0 when blank, so the parse and the subtractions that follow have
            ' a number to work with.
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            ' The total discount is the typed net discount plus the sum of the per-row discounts
            ' in column 30.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + Tot_itmDisc
            ' This is worked out from the label text that was just formatted, less the net
            ' discount. A 1250 total with a 50 discount shows 1200.
            TxtAmntTot.Text = FormatNumber(LblAmontBDisc.Text - TxtDiscNet.Text, DECIMAL_NO)
            LblVatAmnt.Text = TOT_NTSLS
            ' The net discount is taken off the column-33 sum as well.
            LblTotAmntAfVat.Text = TOT_NTOOLSVAT - TxtDiscNet.Text
            ' This overwrites the 0 default set above with the new per-row discount sum. It
            ' happens after TxtDiscTot has been built from Tot_itmDisc directly.
            TxtItmTotDisc.Text = Tot_itmDisc
            TxtItmQnt.Text = Tot_AmntTot
            ' CalcDiscountAmount is called last, so it runs after every total field above has been
            ' written.
            CalcDiscountAmount()

        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString),
             "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, (Microsoft.VisualBasic.Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the model Index of the column displayed just to the right of CurColDisplayIndex. If
    ''' no column sits at that display position, as with the last one, the result is 0, the Integer
    ''' default.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Dim nextColDisplayIndex As Integer
        Try
            For I As Integer = 0 To DGV1.ColumnCount - 1
                If DGV1.Columns(I).DisplayIndex = CurColDisplayIndex + 1 Then
                    nextColDisplayIndex = DGV1.Columns(I).Index
                    Exit For
                End If
            Next
            Return nextColDisplayIndex
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString),
             "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, (Microsoft.VisualBasic.Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try
    End Function
    Function Itm_No(ByVal accno As String)
        Try
            ' Passes the account number, this form's grid and C1, and two fixed codes to
            ' FillDgvWithItemNo. The function sets no return value of its own.
            FillDgvWithItemNo(accno, DGV1, C1, "7201", "051")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString),
             "", Err.Number, Trim(Microsoft.VisualBasic.Right(New System.Diagnostics.StackTrace(ex, True).ToString, (Microsoft.VisualBasic.Len(New System.Diagnostics.StackTrace(ex, True).ToString) - New System.Diagnostics.StackTrace(ex, True).ToString.LastIndexOf("e")) - 1)))
        End Try

    End Function
End Class
