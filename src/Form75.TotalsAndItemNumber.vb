' Recomputes the totals of grid DGV1 and writes them to the form's labels and text boxes, and also
' finds grid columns and fills item numbers. TOT_DBCR walks the data rows, writes defaults into
' blank cells, sums several columns, then shows the sums and finally calls CalcDiscountAmount.
' TOT_DBCR_copied01 takes the same path with a different set of sums. Every routine sends its
' exceptions to ERROR_CODE instead of rethrowing them. Option Strict Off allows the late binding
' used throughout, where Object cell values and text are added to or subtracted from Doubles.
Option Strict Off

Imports Zen.Barcode
Imports InfoSoftGlobal


Partial Public Class Form75
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every total from scratch on each call, so it can be run again after any cell edit
    ''' without piling up earlier results.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            ' These labels are blanked first, so an exception partway through leaves them empty
            ' rather than showing stale totals.
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""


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


            ' RowCount includes the grid's new row, which the existing check inside the loop
            ' skips.
            For q = 0 To DGV1.RowCount - 1

                ' Blank cells are written back into the grid, so every totals pass also changes
                ' the row data. Quantity (6) and cells 16, 17 and 18 default to 1; the other cells
                ' default to 0. The grid's empty new row is left alone: a value written into it
                ' brings this back through CellValueChanged without end.
                If DGV1.Rows(q).IsNewRow Then Continue For
                If Trim(DGV1.Rows(q).Cells(9).Value) = "" Then
                    DGV1.Rows(q).Cells(9).Value = 0
                End If
                If Trim(DGV1.Rows(q).Cells(38).Value) = "" Then
                    DGV1.Rows(q).Cells(38).Value = 0
                End If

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

                ' Cell values are Objects, so these sums rely on late-bound conversion to Double.
                ' A cell holding non-numeric text throws, and the catch block handles it.
                TottAmontBDisc += DGV1.Rows(q).Cells(9).Value
                ' Receive cost is unit cost times quantity per row. For example, cost 2.5 with
                ' quantity 4 adds 10.
                TotRcvCost += DGV1.Rows(q).Cells(38).Value * DGV1.Rows(q).Cells(6).Value
                TotDiscOnly += DGV1.Rows(q).Cells(29).Value
                TotItmDisc += DGV1.Rows(q).Cells(30).Value

                ' Only rows with something in cell 1 add to the quantity total. For example, rows
                ' with quantities 3 and 2, where the second has an empty cell 1, give 3.
                If DGV1.Rows(q).Cells(1).Value IsNot Nothing AndAlso Not DGV1.Rows(q).Cells(1).Value Is DBNull.Value AndAlso Not String.IsNullOrEmpty(DGV1.Rows(q).Cells(1).Value.ToString()) Then
                    TotItmQnt += DGV1.Rows(q).Cells(6).Value
                End If

                TottAmontBDiscOnly += DGV1.Rows(q).Cells(16).Value
                TotTtlVat += DGV1.Rows(q).Cells(17).Value
                TotTtlVatDisc += DGV1.Rows(q).Cells(18).Value
                TotTtlVatNoize += DGV1.Rows(q).Cells(32).Value
                TotTtlVatDiscNoize += DGV1.Rows(q).Cells(33).Value
            Next

            ' This label gets the raw sum with no FormatNumber, unlike the amount label below it.
            LblAmWithoutDisc.Text = TotDiscOnly
            LblAmontBDisc.Text = FormatNumber(TottAmontBDisc, DECIMAL_NO)
            TxtInvCost.Text = FormatNumber(TotRcvCost, DECIMAL_NO)

            ' Blank discount boxes become 0 so that Double.Parse and CDbl below do not throw on
            ' empty text.
            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            ' This sum uses the item discount totalled in this pass. Example: net 50 + item 20 = 70.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + TotItmDisc

            ' Reads back the label formatted just above and subtracts the net discount. For
            ' example, 1,000 - 50 shows 950 at DECIMAL_NO places.
            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)

            LblVatAmnt.Text = TotTtlVatNoize
            ' The text box is subtracted through late binding. For example, a column 33 total of
            ' 1150 minus "50" gives 1100.
            LblTotAmntAfVat.Text = TotTtlVatDiscNoize - TxtDiscNet.Text

            ' Written only after TxtDiscTot is computed, so the discount total above uses the
            ' fresh sum and does not read this box.
            TxtItmTotDisc.Text = TotItmDisc

            TxtItmQnt.Text = TotItmQnt
            ' Runs last so that it sees every total written above.
            CalcDiscountAmount()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Same defaults and sums as TOT_DBCR, with these differences: it does not skip the new row, it
    ''' counts quantity for every row, it sums column 16 into TotRcvCost without showing it, and it
    ''' does not set TxtInvCost or TxtItmQnt.
    ''' </summary>
    Private Sub TOT_DBCR_copied01()
        Try
            LblAmWithoutDisc.Text = ""
            LblAmontBDisc.Text = ""


            Dim TottAmontBDisc As Double = 0
            Dim TotDiscOnly As Double = 0
            Dim TotItmDisc As Double = 0
            Dim TotItmQnt As Double = 0
            Dim TotRcvCost As Double = 0


            Dim TotDoubletempVat As Double = 0
            Dim TotDoubletempVatDisc As Double = 0
            Dim TotDoubletempVatNoize As Double = 0
            Dim TotDoubletempVatDiscNoize As Double = 0


            For q = 0 To DGV1.RowCount - 1

                If Trim(DGV1.Rows(q).Cells(9).Value) = "" Then
                    DGV1.Rows(q).Cells(9).Value = 0
                End If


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

                TottAmontBDisc += DGV1.Rows(q).Cells(9).Value
                TotDiscOnly += DGV1.Rows(q).Cells(29).Value
                TotItmDisc += DGV1.Rows(q).Cells(30).Value
                TotItmQnt += DGV1.Rows(q).Cells(6).Value
                TotRcvCost += DGV1.Rows(q).Cells(16).Value
                TotDoubletempVat += DGV1.Rows(q).Cells(17).Value
                TotDoubletempVatDisc += DGV1.Rows(q).Cells(18).Value
                TotDoubletempVatNoize += DGV1.Rows(q).Cells(32).Value
                TotDoubletempVatDiscNoize += DGV1.Rows(q).Cells(33).Value

            Next
            LblAmWithoutDisc.Text = TotDiscOnly
            LblAmontBDisc.Text = FormatNumber(TottAmontBDisc, DECIMAL_NO)

            If Trim(TxtDiscNet.Text) = "" Then TxtDiscNet.Text = 0
            If Trim(TxtItmTotDisc.Text) = "" Then TxtItmTotDisc.Text = 0
            ' Here the box still holds the item discount from before this pass, because the new
            ' total is written only further down.
            TxtDiscTot.Text = Double.Parse(TxtDiscNet.Text) + Double.Parse(TxtItmTotDisc.Text)

            TxtAmntTot.Text = FormatNumber(CDbl(LblAmontBDisc.Text) - CDbl(TxtDiscNet.Text), DECIMAL_NO)

            LblVatAmnt.Text = TotDoubletempVatNoize
            LblTotAmntAfVat.Text = TotDoubletempVatDiscNoize - TxtDiscNet.Text

            TxtItmTotDisc.Text = TotItmDisc

            CalcDiscountAmount()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' Returns the model Index of the column whose DisplayIndex is one past the given one. For
    ''' example, display position 3 finds the column shown at position 4. If no column matches, as
    ''' past the last visible position, ColIndex keeps its default 0.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, TCurrRow As Integer)
        Dim ColIndex As Integer
        Try
            For CurrColP = 0 To DGV1.ColumnCount - 1 Step 1
                If DGV1.Columns.Item(CurrColP).DisplayIndex = CurColDisplayIndex + 1 Then
                    ColIndex = DGV1.Columns.Item(CurrColP).Index
                    Exit For
                End If
            Next
            ' The Function declares no return type, so the Integer is returned boxed as Object.
            Return ColIndex
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Passes the account number, the grid, C1 and two fixed code strings on to FillDgvWithItemNo.
    ''' No value is returned, so callers get Nothing.
    ''' </summary>
    Public Function Itm_No(ByVal accno As String)
        Try
            FillDgvWithItemNo(accno, DGV1, C1, "7501", "012")
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), , Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Function


End Class
