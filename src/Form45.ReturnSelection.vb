Partial Public Class Form45
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies fields from the row picked in DGrid01 into whichever open form started this list,
    ''' then closes this window. form6list chooses the target form and its controls, and QS_ROWNO
    ''' chooses the target grid row for grid targets. It runs on a B3 click and also through
    ''' DGrid01_KeyDown when Enter is pressed in the grid; sender and e are never read.
    ''' </summary>
    Private Sub B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B3.Click
        ' Every step sits in one Try, so any throw, from a missing form to an empty cell, jumps to
        ' the logging Catch and skips the Close at the end. This list then stays open, and any
        ' writes already made on the target form are kept.
        Try
            ' The main window is re-enabled before anything that can throw. It is usable again
            ' even when a later step fails and this window is left open.
            MDIParent1.Enabled = True
            ' The main window is selected before any target control is selected further down. The
            ' Select calls on the caller's controls are therefore the last focus requests this
            ' method makes.
            MDIParent1.Select()

            ' A grid with exactly one row closes at once and copies nothing. That lone row is also
            ' the last row, which the next test treats as nothing to copy.
            If DGrid01.RowCount = 1 Then
                ' Nothing on the caller changes in this branch. Exit Sub skips the Select Case
                ' entirely, so form6list is not read when the grid holds a single row.
                Me.Close()
                Exit Sub
            End If


            ' Picking the grid's last row copies nothing, but the window still closes below.
            ' SelectedRows(0) needs a selected row; with none, it throws into the Catch and the
            ' window stays open.
            If DGrid01.SelectedRows(0).Index = DGrid01.Rows.Count - 1 Then
            Else
                ' form6list is set by the screen that opened this list and decides both the target
                ' form and the target fields. In most codes the leading digits match the target
                ' form's number and the last two digits pick the field, for example 6001 and 6004
                ' both go to form60. Any code not listed falls through to Close with nothing
                ' copied.
                Select Case form6list
                    ' Codes 401 and 402 share one branch, and nothing inside it tests which of the
                    ' two was set. Both copy the same columns into the same cells of form4's row
                    ' QS_ROWNO.
                    Case 401, 402
                        ' The caller is found by name among the open forms. If it is not open the
                        ' lookup yields Nothing, the first member access throws, and the Catch
                        ' keeps this window open. QS_ROWNO must be a valid row index in the
                        ' caller's DGV1.
                        Dim FRM As Form4 = Application.OpenForms("Form4")
                        With DGrid01.Rows
                            ' Value.ToString throws when the cell holds Nothing, so every column
                            ' read here must hold a value. Blank or space-only values leave the
                            ' target cell unchanged.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' Column 0 of the picked row goes to cell 3 of the row being
                                ' edited on form4, and column 1 goes to cell 4.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            ' Column 1 is written to cell 4 with its original spacing, because
                            ' only the blank test trims. A value of " Box " is stored as " Box ".
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(4).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' Cells 3 and 4 are written before this point. A Nothing in column 2
                            ' therefore throws here after those two cells have already changed on
                            ' form4, and the Catch keeps this window open over a partly filled
                            ' row.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                ' Cell 23 takes column 2 of the picked row, but only when column 1
                                ' is non-blank.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(23).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' C1 is hidden only after every copy above has gone through. A throw
                            ' in any copy leaves C1 as it was.
                            FRM.C1.Visible = False
                            ' Selection is moved to cell 4 only while that cell is visible, so it
                            ' never lands on a hidden cell.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(4).Visible = True Then
                                ' Setting Selected on one cell adds it to DGV1's selection but
                                ' does not by itself change DGV1's current cell.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(4).Selected = True
                            End If
                            ' Focus goes back to the caller's grid so editing continues on the
                            ' same row.
                            FRM.DGV1.Select()

                        End With

                    ' Same copy as codes 401 and 402, targeting form47 and without cell 23.
                    Case 4701, 4702
                        ' This uses the same name lookup as the form4 branch. A form named Form47
                        ' must be open, and its DGV1 must have a row at QS_ROWNO, or the first
                        ' access through FRM throws and is logged.
                        Dim FRM As Form47 = Application.OpenForms("Form47")
                        With DGrid01.Rows
                            ' Column 0 is read here with ToString, so a Nothing cell throws
                            ' instead of counting as blank. The item branches further down use
                            ' Trim on the raw Value, which treats Nothing as blank.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' Cell 3 on form47 receives column 0 as it stands; only the test
                                ' above trims it.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            ' When both columns 0 and 1 are blank, neither cell changes. C1 is
                            ' still hidden and DGV1 still takes focus below.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(4).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                        End With
                        ' C1 is hidden after the With block ends here, while the form4 branch
                        ' hides it inside the block. In both branches this comes after the copies.
                        FRM.C1.Visible = False
                        ' The test reads cell 4 of row QS_ROWNO. A cell reports Visible as False
                        ' whenever its column or its row is hidden, so the selection is skipped in
                        ' either case.
                        If FRM.DGV1.Rows(QS_ROWNO).Cells(4).Visible = True Then
                            FRM.DGV1.Rows(QS_ROWNO).Cells(4).Selected = True
                        End If
                        ' DGV1 takes focus last, after the copy and the selection change, so focus
                        ' lands on the grid that was just edited.
                        FRM.DGV1.Select()
                    ' Item pick for form60's line grid. The number goes to cell 1, and
                    ' FillDgvWithItemNo receives the trimmed number and the target grid.
                    Case 6001, 6004
                        ' Both item codes for form60 find the form by the name "Form60". The code
                        ' still matters below, because it decides which FillDgvWithItemNo call
                        ' runs.
                        Dim FRM As Form60 = Application.OpenForms("Form60")
                        With DGrid01.Rows
                            ' Trim on the raw Value is used here instead of Value.ToString.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                ' The stored number keeps any surrounding spaces, while the
                                ' FillDgvWithItemNo calls below receive it trimmed. A value of "
                                ' A1 " is stored as " A1 " and passed as "A1".
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString


                                ' form6list holds one value, so at most one of these two Ifs runs.
                                ' Both calls pass the same trimmed number, DGV1 and C1, and they
                                ' differ only in the code strings.
                                If form6list = 6001 Then
                                    ' The first string passed repeats the pick code, and "003"
                                    ' stays fixed for every pick aimed at form60.
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "6001", "003")
                                End If
                                ' Cell 1 is written before either FillDgvWithItemNo call,
                                ' whichever of 6001 or 6004 is set.
                                If form6list = 6004 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "6004", "003")
                                End If

                            Else
                                ' A blank pick clears every cell of the target row, so no data
                                ' from a previous item stays on the line.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    ' The loop covers every column from 0 to Columns.Count - 1.
                                    ' With 40 columns it writes 40 empty strings, including cell
                                    ' 1, which the other branch would have filled.
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                            FRM.DGV1.Select()
                        End With
                        ' C1 is hidden whether the row was filled or cleared, as long as nothing
                        ' above threw.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Customer-style pick for form54's grid. Columns 0, 1 and 2 fill cells 1, 2
                    ' and 3, and there is no FillDgvWithItemNo call.
                    Case 5401, 5404
                        ' Codes 5401 and 5404 run this same branch, and neither is tested inside
                        ' it. No FillDgvWithItemNo call follows the copy.
                        Dim FRM As Form54 = Application.OpenForms("Form54")
                        With DGrid01.Rows
                            ' Trim on the raw Value makes a Nothing in column 0 count as blank, so
                            ' the row is cleared instead of an exception being thrown. A DBNull
                            ' value cannot be converted to a String, however, and throws into the
                            ' Catch.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                ' Cells 1 to 3 are written in order. If column 1 or column 2 holds
                                ' Nothing, its ToString throws after cell 1 has already been
                                ' replaced.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                                FRM.DGV1.Rows(QS_ROWNO).Cells(2).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                                FRM.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            Else
                                ' A blank pick clears the whole target row, as in the item cases.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    ' As in the form60 branch, a blank column 0 writes an empty
                                    ' string into every cell of form54's row QS_ROWNO.
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                            FRM.DGV1.Select()
                        End With
                        ' C1 is hidden and DGV1 selected after either outcome of the test above.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form69. The flow matches codes 6001 and 6004 but passes "004"
                    ' as the second code.
                    Case 6901, 6904
                        ' Both 6901 and 6904 find form69 by name, write cell 1 of row QS_ROWNO and
                        ' then make one FillDgvWithItemNo call.
                        Dim FRM As Form69 = Application.OpenForms("Form69")
                        With DGrid01.Rows
                            ' The same Trim(Value) test as in the form60 item branch decides
                            ' between filling and clearing the row.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 6901 the call passes "6901" and "004", with the trimmed
                                ' number first and form69's DGV1 and C1 as the grid pair.
                                If form6list = 6901 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "6901", "004")
                                End If
                                ' For 6904 the same call is made with "6904"; the second code
                                ' string stays "004".
                                If form6list = 6904 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "6904", "004")
                                End If
                            Else
                                ' A blank pick clears every column of form69's row QS_ROWNO, so no
                                ' cell from the earlier item stays on that line.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                            ' DGV1 is selected inside the With block, and again below once C1 is
                            ' hidden.
                            FRM.DGV1.Select()
                        End With
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Tax pick for form60: this fills the rate, tax amount and line total of the
                    ' row being edited.
                    Case 6009
                        ' The tax branch reads both grids. The rate and the text fields come from
                        ' the picked row, while cell 9 of form60's row QS_ROWNO supplies the
                        ' amount that the rate is applied to.
                        Dim FRM As Form60 = Application.OpenForms("Form60")
                        With DGrid01.Rows
                            ' Tax fields are filled only when the target row already has a value
                            ' in cell 1. If cell 1 holds Nothing, ToString throws before anything
                            ' is written, the Catch logs it, and this window stays open.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' The rate comes from column 4 of the picked row. Text that is not
                                ' numeric throws here, before any target cell has changed.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                ' Columns 2, 3, 6 and 0 of the picked row go to cells 34 to 37 as
                                ' trimmed text. Cells 32 and 33 are then derived from cells 31 and
                                ' 9, in that order.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                ' Trim turns the cell's value into text. A numeric 5 in column 3
                                ' is stored in cell 35 as "5", and a Nothing becomes an empty
                                ' string instead of throwing.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                ' Column 6 goes to cell 36 in the same way, so an empty cell there
                                ' does not stop the tax calculation that follows.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                ' Cell 37 receives column 0 of the picked row, the same column the
                                ' item branches copy into cell 1.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' Tax amount: the rate in cell 31 times the line amount in cell 9,
                                ' divided by 100 and rounded to DECIMAL_NO places. With a rate of
                                ' 15, an amount of 199.99 and DECIMAL_NO 2, this gives 15 × 199.99
                                ' / 100 = 29.9985, stored as "30.00". Cell 31 already holds
                                ' formatted text here, so the product depends on VB converting
                                ' that text back to a number. That is why cell 31 must be written
                                ' before this line.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' Line total: the amount plus the rounded tax, so the example
                                ' above gives 199.99 + 30.00 = 229.99. It is stored as a plain
                                ' Double, while cells 31 and 32 hold formatted text. FormatNumber
                                ' and Double.Parse both follow the current culture, so any group
                                ' separator written into cell 32 parses back the same way.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' C1 is hidden and DGV1 selected even when cell 1 was blank and no tax
                        ' field changed.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Tax-related pick for form4. Only cells 16 and 17 are filled, from columns 6
                    ' and 0, and nothing is derived.
                    Case 4030, 4031, 4040, 4041
                        ' Four codes share this branch, and none of them is tested inside it.
                        ' 4030, 4031, 4040 and 4041 therefore all write the same two cells of
                        ' form4's row QS_ROWNO.
                        Dim FRM As Form4 = Application.OpenForms("Form4")
                        With DGrid01.Rows
                            ' Runs only when the target row already has a value in cell 1.
                            ' ToString throws if that cell holds Nothing.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' Column 6 of the picked row is trimmed into cell 16. No rate
                                ' formatting or tax calculation follows, unlike the 6009 family.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(16).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                ' Column 0 goes to cell 17 as trimmed text; a Nothing there is
                                ' stored as an empty string.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(17).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' These two steps run even when cell 1 was blank and nothing was copied.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Tax pick for form69, computed the same way as code 6009: cell 32 = cell 31 ×
                    ' cell 9 / 100, and cell 33 = cell 9 + cell 32.
                    Case 6909
                        ' This branch has no Else. A blank cell 1 on form69's row skips straight
                        ' to hiding C1, and cells 31 to 37 keep their earlier values.
                        Dim FRM As Form69 = Application.OpenForms("Form69")
                        With DGrid01.Rows
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' With DECIMAL_NO set to 3 and a rate of 5 in column 4, cell 31
                                ' receives the text "5.000". The tax on the next lines is then
                                ' computed from that text.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' The same rounding applies here: a rate of 5 on an amount of 80
                                ' gives 4.00 and a line total of 84.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' In the example above, the total is stored as the Double 84, not
                                ' as the text "84.00".
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            End If
                        End With
                        ' Both steps run whether or not cell 1 passed the test above.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form65's filter fields. The name column depends on LANG: 0
                    ' uses column 1, 1 uses column 2, and any other value leaves the name
                    ' unchanged.
                    Case 6501
                        ' This target uses text boxes rather than a grid, so QS_ROWNO is not read
                        ' in this branch.
                        Dim FRM As Form65 = Application.OpenForms("Form65")
                        With DGrid01.Rows
                            ' Trim on the raw Value treats a Nothing in column 0 as blank. Nothing
                            ' is copied then, and only RDALL changes below.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                ' With LANG 0 the name comes from column 1. A picked row of ("A1",
                                ' "Bolt", "Schraube") puts "Bolt" into CombItmname.
                                If LANG = 0 Then
                                    FRM.CombItmname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                                ElseIf LANG = 1 Then
                                    ' With LANG 1 the same row puts "Schraube" into CombItmname. A
                                    ' Nothing in column 2 throws on ToString before TxtItmNo is
                                    ' written.
                                    FRM.CombItmname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                                End If
                                If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                    ' The number is written untrimmed, although the test above
                                    ' trimmed it.
                                    FRM.TxtItmNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                                Else
                                    FRM.TxtItmNo.Text = ""
                                End If
                            End If
                            ' RDALL is checked after every pick, including a blank one.
                            FRM.RDALL.Checked = True
                        End With
                    ' Item pick for form44. Column 0 feeds the name box and column 1 the number
                    ' box, the reverse of most other cases here.
                    Case 4405
                        ' Form44 is another target without a grid, so QS_ROWNO is not read here.
                        ' No Select call follows, so focus is not moved on form44.
                        Dim FRM As Form44 = Application.OpenForms("Form44")
                        With DGrid01.Rows
                            ' Nothing is written when column 0 is blank, so both boxes keep their
                            ' earlier text.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                ' The name box receives column 0 untrimmed.
                                FRM.CombItmname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                                ' Column 1 is tested with Trim on the raw Value, so a Nothing
                                ' there counts as blank and takes the Else branch instead of
                                ' throwing.
                                If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value) <> "" Then
                                    FRM.TxtItmNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                                Else
                                    ' A blank column 1 empties TxtItmNo, so no number from an
                                    ' earlier pick is left beside the new name.
                                    FRM.TxtItmNo.Text = ""
                                End If
                            End If
                        End With
                    ' Tax pick for form76, computed as in code 6009: rate in 31, tax in 32, and
                    ' line total in 33.
                    Case 7609
                        ' A form named Form76 must be open. The tax steps below read cell 9 of its
                        ' row QS_ROWNO as the amount.
                        Dim FRM As Form76 = Application.OpenForms("Form76")
                        With DGrid01.Rows
                            ' When cell 1 of the target row is an empty string, none of cells 31
                            ' to 37 change.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' A rate of 7.5 in column 4 with DECIMAL_NO 2 is stored as "7.50".
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' Continuing the example, "7.50" on an amount of 40 gives 7.5 × 40
                                ' / 100 = 3, stored as "3.00".
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' The total for that row is 40 + 3 = 43, parsed back from the text
                                ' in cells 9 and 32.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' C1 is hidden whether or not the tax fields were filled.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Tax pick for form77, computed as in code 6009: rate in 31, tax in 32, and
                    ' line total in 33.
                    Case 7709
                        ' Form77 is found by name. Its row QS_ROWNO must already hold an amount in
                        ' cell 9 for the derived cells to come out as numbers.
                        Dim FRM As Form77 = Application.OpenForms("Form77")
                        With DGrid01.Rows
                            ' Only a target row whose cell 1 is non-empty gets a rate; an empty
                            ' row is left alone.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' DECIMAL_NO sets the digits after the point for both cell 31 and
                                ' cell 32. The tax is therefore computed from the rate after it
                                ' has been rounded to text, not from the raw column 4 value.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' Both operands may be text, and VB converts each to Double before
                                ' multiplying. If cell 9 holds an empty string, that conversion
                                ' throws after cells 31 and 34 to 37 have already been written.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' Cell 33 is written last, so if either parse fails, cells 31 to
                                ' 32 and 34 to 37 keep their new values while cell 33 keeps its
                                ' old one.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' C1 is hidden after the tax cells are settled, and DGV1 then takes focus.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()

                    ' Tax pick for form70, computed as in code 6009: rate in 31, tax in 32, and
                    ' line total in 33.
                    Case 7009
                        ' Form70 is found by name, and its row QS_ROWNO receives the same cells as
                        ' in the other tax branches.
                        Dim FRM As Form70 = Application.OpenForms("Form70")
                        With DGrid01.Rows
                            ' The gate reads the target row's cell 1, not anything in the picked
                            ' row.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' Cell 31 always receives formatted text here, never the raw
                                ' column 4 value.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' The tax depends on cell 9 of form70's row, which this method
                                ' never writes, so the amount must already be in place.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' The total adds the unrounded amount in cell 9 to the rounded
                                ' tax. For an amount of 10.005 and a tax of "1.00", the total is
                                ' 11.005.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' C1 is hidden after the block, whichever way the test above went.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Tax pick for form71, computed as in code 6009: rate in 31, tax in 32, and
                    ' line total in 33.
                    Case 7109
                        ' Form71 is found by name. Cells 31 to 37 of its row QS_ROWNO follow the
                        ' same layout as in the 6009 branch.
                        Dim FRM As Form71 = Application.OpenForms("Form71")
                        With DGrid01.Rows
                            ' A Nothing in cell 1 throws on ToString here, before any tax cell
                            ' changes.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' The rate column must convert to a number; text such as "abc"
                                ' throws in FormatNumber.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' With a rate of 10 and an amount of 250, the tax is 10 × 250 /
                                ' 100 = 25, stored as "25.00" when DECIMAL_NO is 2.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' The total for that example is 250 + 25 = 275, held as a Double.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' These steps also run after a blank target row, so C1 is hidden and DGV1
                        ' is selected in either case.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Tax pick for form74, computed as in code 6009: rate in 31, tax in 32, and
                    ' line total in 33.
                    Case 7409
                        ' Form74 is found by name, and its row QS_ROWNO takes the rate, tax and
                        ' total in cells 31 to 33.
                        Dim FRM As Form74 = Application.OpenForms("Form74")
                        With DGrid01.Rows
                            ' The rate is applied only to a row whose cell 1 is already filled.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' Cell 31 is written before cell 32 is derived, because the tax is
                                ' read back from it.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' A rate of 0 gives a tax of 0 whatever the amount, so cell 33
                                ' then equals cell 9.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' Double.Parse follows the current culture, so cell 9 must hold a
                                ' number written the way that culture expects.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' C1 is hidden once the tax cells are written, or straight away when cell
                        ' 1 was blank.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Tax pick for form75, computed as in code 6009: rate in 31, tax in 32, and
                    ' line total in 33.
                    Case 7509
                        ' Form75 is found by name, and the same cells 31 to 37 are filled on its
                        ' row QS_ROWNO.
                        Dim FRM As Form75 = Application.OpenForms("Form75")
                        With DGrid01.Rows
                            ' A target row whose cell 1 is empty is left unchanged.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value.ToString <> "" Then
                                ' Column 4 of the picked row gives the rate, rounded to DECIMAL_NO
                                ' places as text.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value = FormatNumber(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value, DECIMAL_NO)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(34).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(35).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(36).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value)
                                FRM.DGV1.Rows(QS_ROWNO).Cells(37).Value = Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value)
                                ' With a rate of 20 and an amount of 12.5, the tax is 20 × 12.5 /
                                ' 100 = 2.5, stored as "2.50" when DECIMAL_NO is 2.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value = FormatNumber((FRM.DGV1.Rows(QS_ROWNO).Cells(31).Value * FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value) / 100, DECIMAL_NO)
                                ' The total for that example is 12.5 + 2.5 = 15.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(33).Value = ((Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(9).Value)) + (Double.Parse(FRM.DGV1.Rows(QS_ROWNO).Cells(32).Value)))
                            Else
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                Next J
                            End If
                        End With
                        ' C1 is hidden in both outcomes of the cell 1 test.
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form70, passing "005" as the second code.
                    Case 7001, 7004
                        ' Codes 7001 and 7004 both land here, write cell 1 of form70's row
                        ' QS_ROWNO and then make one FillDgvWithItemNo call.
                        Dim FRM As Form70 = Application.OpenForms("Form70")
                        With DGrid01.Rows
                            ' Trim on the raw Value lets a Nothing in column 0 take the clearing
                            ' branch.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                ' The number goes to cell 1 untrimmed, while FillDgvWithItemNo
                                ' below receives it trimmed.
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString


                                ' For 7001 the call passes "7001" and "005" together with form70's
                                ' DGV1 and C1.
                                If form6list = 7001 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7001", "005")
                                End If
                                ' For 7004 only the first code string changes, to "7004".
                                If form6list = 7004 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7004", "005")
                                End If

                            Else
                                ' A blank pick writes an empty string into every column of
                                ' form70's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                            ' DGV1 is selected here, and again after C1 is hidden below.
                            FRM.DGV1.Select()
                        End With
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form71, passing "006" as the second code.
                    Case 7101, 7104
                        ' Codes 7101 and 7104 both target form71. Cell 1 of row QS_ROWNO is
                        ' written before the FillDgvWithItemNo call.
                        Dim FRM As Form71 = Application.OpenForms("Form71")
                        With DGrid01.Rows
                            ' This uses the same blank test as the other item branches: Nothing or
                            ' spaces in column 0 clear the row.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7101 the call passes "7101" and "006".
                                If form6list = 7101 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7101", "006")
                                End If
                                If form6list = 7104 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "1704", "006")
                                End If

                            Else
                                ' A blank pick empties every column of form71's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                            FRM.DGV1.Select()
                        End With
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form74, passing "011" as the second code.
                    Case 7401, 7404
                        ' Codes 7401 and 7404 target form74. Unlike the form60 item branch, DGV1
                        ' is not selected inside the block.
                        Dim FRM As Form74 = Application.OpenForms("Form74")
                        With DGrid01.Rows
                            ' A blank or Nothing column 0 leads to the clearing loop.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7401 the call passes "7401" and "011" with form74's DGV1 and
                                ' C1.
                                If form6list = 7401 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7401", "011")
                                End If
                                If form6list = 7404 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "4704", "011")
                                End If
                            Else
                                ' A blank pick empties every column of form74's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        ' C1 is hidden before the selection is moved to cell 3.
                        FRM.C1.Visible = False
                        ' For these forms the selection moves to cell 3 rather than cell 4, and
                        ' again only while that cell is visible.
                        If FRM.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                            ' Selecting cell 3 adds it to the grid selection; DGV1 then takes
                            ' focus at the end of the branch.
                            FRM.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                        End If
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form75, passing "012" as the second code.
                    Case 7501, 7504
                        ' Codes 7501 and 7504 target form75, with the same cell 3 selection step
                        ' as form74.
                        Dim FRM As Form75 = Application.OpenForms("Form75")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7501 the call passes "7501" and "012".
                                If form6list = 7501 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7501", "012")
                                End If
                                ' For 7504 the first code string becomes "7504"; the second stays
                                ' "012".
                                If form6list = 7504 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7504", "012")
                                End If
                            Else
                                ' A blank pick clears every column of form75's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        FRM.C1.Visible = False
                        ' Cell 3 is selected only while its row and column are both visible.
                        If FRM.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                            FRM.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                        End If
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form76, passing "013" as the second code.
                    Case 7601, 7604
                        ' Codes 7601 and 7604 target form76 and end by selecting cell 3 when it is
                        ' visible.
                        Dim FRM As Form76 = Application.OpenForms("Form76")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7601 the call passes "7601" and "013".
                                If form6list = 7601 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7601", "013")
                                End If
                                ' For 7604 the call passes "7604" and "013".
                                If form6list = 7604 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7604", "013")
                                End If
                            Else
                                ' A blank pick clears every column of form76's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        FRM.C1.Visible = False
                        ' Cell 3 is left unselected when its row or column is hidden.
                        If FRM.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                            FRM.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                        End If
                        FRM.DGV1.Select()

                    ' Item pick for form77, passing "014" as the second code.
                    Case 7701, 7704
                        ' Codes 7701 and 7704 target form77 in the same way as form76.
                        Dim FRM As Form77 = Application.OpenForms("Form77")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7701 the call passes "7701" and "014".
                                If form6list = 7701 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7701", "014")
                                End If
                                ' For 7704 the call passes "7704" and "014".
                                If form6list = 7704 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7704", "014")
                                End If
                            Else
                                ' A blank pick clears every column of form77's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        FRM.C1.Visible = False
                        ' As in the form74 to form76 branches, the selection goes to cell 3, not
                        ' cell 4.
                        If FRM.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                            FRM.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                        End If
                        FRM.DGV1.Select()
                    ' Item pick for form78, passing "052" as the second code.
                    Case 7801, 7804
                        ' Codes 7801 and 7804 target form78. This branch moves no cell selection;
                        ' it only hides C1 and selects DGV1.
                        Dim FRM As Form78 = Application.OpenForms("Form78")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7801 the call passes "7801" and "052".
                                If form6list = 7801 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7801", "052")
                                End If
                                ' For 7804 the call passes "7804" and "052".
                                If form6list = 7804 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7804", "052")
                                End If
                            Else
                                ' A blank pick clears every column of form78's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        ' DGV1 is selected both before and after C1 is hidden.
                        FRM.DGV1.Select()
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form72, passing "051" as the second code.
                    Case 7201, 7204
                        ' Codes 7201 and 7204 target form72, following the same fill-or-clear
                        ' pattern as form78.
                        Dim FRM As Form72 = Application.OpenForms("Form72")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7201 the call passes "7201" and "051".
                                If form6list = 7201 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7201", "051")
                                End If
                                If form6list = 7204 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "2704", "051")
                                End If
                            Else
                                ' A blank pick clears every column of form72's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        ' No cell selection is moved here; focus simply goes to DGV1.
                        FRM.DGV1.Select()
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()
                    ' Item pick for form73, passing "032" as the second code.
                    Case 7301, 7304
                        ' Codes 7301 and 7304 target form73.
                        Dim FRM As Form73 = Application.OpenForms("Form73")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7301 the call passes "7301" and "032".
                                If form6list = 7301 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7301", "032")
                                End If
                                If form6list = 7304 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "3704", "032")
                                End If
                            Else
                                ' A blank pick clears every column of form73's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        FRM.DGV1.Select()
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()


                    ' Item pick for form79, passing "031" as the second code.
                    Case 7901, 7904
                        ' Codes 7901 and 7904 target form79, with the same fill-or-clear pattern.
                        Dim FRM As Form79 = Application.OpenForms("Form79")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                                ' For 7901 the call passes "7901" and "031".
                                If form6list = 7901 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7901", "031")
                                End If
                                ' For 7904 the call passes "7904" and "031".
                                If form6list = 7904 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "7904", "031")
                                End If
                            Else
                                ' A blank pick clears every column of form79's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        FRM.DGV1.Select()
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()



                    ' Item pick for form18, passing "033" as the second code.
                    Case 1801, 1804
                        ' Codes 1801 and 1804 target form18's grid row QS_ROWNO.
                        Dim FRM As Form18 = Application.OpenForms("Form18")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(1).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString


                                ' For 1801 the call passes "1801" and "033".
                                If form6list = 1801 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "1801", "033")
                                End If
                                ' For 1804 the call passes "1804" and "033".
                                If form6list = 1804 Then
                                    FillDgvWithItemNo(Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value), FRM.DGV1, FRM.C1, "1804", "033")
                                End If

                            Else
                                ' A blank pick clears every column of form18's row QS_ROWNO.
                                For J = 0 To FRM.DGV1.Columns.Count - 1
                                    FRM.DGV1.Rows(QS_ROWNO).Cells(J).Value = ""
                                Next J
                            End If
                        End With
                        FRM.DGV1.Select()
                        FRM.C1.Visible = False
                        FRM.DGV1.Select()

                    ' Number pick for form93. Code 9301 fills CombNoCopy01 and code 9302 fills
                    ' CombNo, and both then move focus to TxtDesc1.
                    Case 9301
                        ' Form93 is a target without a grid, so QS_ROWNO is not used for either
                        ' 9301 or 9302.
                        Dim FRM As Form93 = Application.OpenForms("Form93")
                        With DGrid01.Rows
                            ' ToString is used here, so a Nothing in column 0 throws and the
                            ' window stays open.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' A blank column leaves CombNoCopy01 with its earlier text;
                                ' nothing clears it first.
                                FRM.CombNoCopy01.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        ' Focus goes to TxtDesc1 even when nothing was copied.
                        FRM.TxtDesc1.Select()
                    Case 9302
                        ' This uses the same lookup as 9301; only the receiving control differs.
                        Dim FRM As Form93 = Application.OpenForms("Form93")
                        With DGrid01.Rows
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' CombNo receives column 0 untrimmed, as CombNoCopy01 does for
                                ' 9301.
                                FRM.CombNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        FRM.TxtDesc1.Select()
                    ' Item pick for form84: only the number is copied, and focus stays on that
                    ' box.
                    Case 8407
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' Column 0 must hold a value, because ToString on Nothing throws.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' No name or price is copied for this code, only the number.
                                FRM.TxtItmNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        FRM.TxtItmNo.Select()
                    ' Item pick for form48. Number, name and price come from columns 0, 1 and 6,
                    ' and each is copied only when column 0 is non-blank.
                    Case 4807
                        ' Form48 is found by name, and three text boxes are filled from one picked
                        ' row.
                        Dim FRM As Form48 = Application.OpenForms("Form48")
                        With DGrid01.Rows
                            ' All three tests below read column 0, so a blank number leaves the
                            ' name and price unchanged as well.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.TxtItmNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' A Nothing in column 1 throws here after TxtItmNo has already
                                ' been written.
                                FRM.TxtItmName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' The price is copied from column 6 as text, with no number
                                ' formatting.
                                FRM.TxtItmPrice.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(6).Value.ToString
                            End If
                        End With
                        ' Focus returns to the number box after the copy.
                        FRM.TxtItmNo.Select()
                    ' Item pick for form81. Both boxes are cleared first, so a blank column or an
                    ' unexpected LANG leaves them empty instead of stale.
                    Case 8102
                        ' Form81 is found by name; both boxes are emptied before anything is read.
                        Dim FRM As Form81 = Application.OpenForms("Form81")
                        With DGrid01.Rows
                            FRM.TxtItmNo.Text = ""
                            FRM.CmbItmName.Text = ""
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' A blank column 0 leaves TxtItmNo empty, because it was cleared
                                ' just above.
                                FRM.TxtItmNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            ' Any LANG other than 0 or 1 skips both branches, so CmbItmName stays
                            ' empty.
                            If LANG = 0 Then
                                ' The blank test reads column 1 even when LANG is 1 and the name
                                ' is taken from column 2.
                                If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                    ' With LANG 0, a row ("A1", "Bolt", "Schraube") puts "Bolt"
                                    ' into CmbItmName.
                                    FRM.CmbItmName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                                End If
                            ElseIf LANG = 1 Then
                                If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                    ' With LANG 1 the same row puts "Schraube" into CmbItmName, as
                                    ' long as column 1 is non-blank.
                                    FRM.CmbItmName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                                End If
                            End If
                        End With
                        ' Focus jumps on to the customer number rather than staying on the item.
                        FRM.TxtCustNo.Select()
                    ' Account pick for form17. The address is cleared, so no address from a
                    ' previously chosen account is kept.
                    Case 171
                        ' Form17 is found by name; the number, name and address boxes are handled
                        ' one by one.
                        Dim FRM As Form17 = Application.OpenForms("Form17")
                        With DGrid01.Rows
                            ' A blank account number leaves MAccNo as it was.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.MAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            ' The name is tested separately, so a row with a number but no name
                            ' updates only MAccNo.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.MAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            FRM.MAccAddress.Text = ""
                        End With
                        ' Focus moves on to CmbMovTo after the account is filled in.
                        FRM.CmbMovTo.Select()


                    ' Pick for form38's grid. Columns 0 and 1 fill cells 2 and 3, and column 2
                    ' fills cell 19 when column 1 is non-blank.
                    Case 3801, 3803
                        ' Codes 3801 and 3803 both fill form38's grid row QS_ROWNO, and neither is
                        ' tested inside the branch.
                        Dim FRM As Form38 = Application.OpenForms("Form38")
                        With DGrid01.Rows
                            ' Both the test and the copy use ToString, so a Nothing in column 0
                            ' throws.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(2).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            ' Column 1 goes to cell 3 only when it is non-blank.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' A Nothing in column 2 throws here after cells 2 and 3 may already
                            ' have changed.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(19).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' C1 is hidden inside the With block, before the cell selection moves.
                            FRM.C1.Visible = False
                            ' Selection moves to cell 3 only while it is visible, then DGV1 takes
                            ' focus.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                            End If
                            FRM.DGV1.Select()
                        End With

                    ' Same grid copy as codes 3801 and 3803, targeting form39.
                    Case 3901, 3903
                        ' Codes 3901 and 3903 fill form39's grid row QS_ROWNO with the same column
                        ' map.
                        Dim FRM As Form39 = Application.OpenForms("Form39")
                        With DGrid01.Rows
                            ' A blank column 0 leaves cell 2 as it was.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(2).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(3).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' Cell 19 takes column 2, but only when column 1 is non-blank.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(19).Value = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            FRM.C1.Visible = False
                            ' The selection goes to cell 3, the same cell as for form38.
                            If FRM.DGV1.Rows(QS_ROWNO).Cells(3).Visible = True Then
                                FRM.DGV1.Rows(QS_ROWNO).Cells(3).Selected = True
                            End If
                            FRM.DGV1.Select()
                        End With
                    ' Debit account pick for form38. Column 1 is the name and column 0 the number,
                    ' and each is written only when non-blank.
                    Case 3802
                        ' Form38 is also the target of 3801 and 3803. This code fills its debit
                        ' account boxes instead of the grid.
                        Dim FRM As Form38 = Application.OpenForms("Form38")
                        With DGrid01.Rows
                            ' A Nothing in column 1 throws here, before any box changes.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.Combdbacc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' The number box is filled separately, so a blank column 0 keeps its
                            ' earlier number.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.Txtdbaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        ' Focus goes to the number box rather than the name.
                        FRM.Txtdbaccno.Select()

                    ' Credit account pick for form39, following the same name and number rule as
                    ' code 3802.
                    Case 3902
                        ' Form39 is found by name for its credit account boxes.
                        Dim FRM As Form39 = Application.OpenForms("Form39")
                        With DGrid01.Rows
                            ' A blank name column leaves CombCrAcc with its earlier text.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.CombCrAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' A blank number column leaves TxtCrAccno with its earlier text.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.TxtCrAccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        ' Focus ends on the credit account number.
                        FRM.TxtCrAccno.Select()

                    ' Credit account pick for form12. Blank columns leave the existing text in
                    ' place.
                    Case 1201

                        ' Form12 is found by name; this code and 1202 fill its credit and debit
                        ' account pairs.
                        Dim FRM As Form12 = Application.OpenForms("Form12")
                        With DGrid01.Rows
                            ' Column 1 gives the name and is written only when non-blank.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.Combcracc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' Column 0 gives the number and is written only when non-blank.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.Txtcraccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        ' Focus moves to the credit account number box.
                        FRM.Txtcraccno.Select()

                    ' Owner pick for form89. Name, number and mobile come from columns 1, 0 and 3,
                    ' then focus moves to the car type.
                    Case 8903
                        ' Form89 is found by name, and three owner fields are filled from one
                        ' picked row.
                        Dim FRM As Form89 = Application.OpenForms("Form89")
                        With DGrid01.Rows
                            ' Each field below has its own blank test, so a row with no mobile
                            ' still updates the name and number.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.TxtOwnerName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.TxtOwnerNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            ' The mobile comes from column 3, which must not hold Nothing.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value.ToString) <> "" Then
                                FRM.TxtCustMobileNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value.ToString
                            End If
                        End With
                        ' Focus moves to the car type after the owner fields are filled.
                        FRM.CmbCarType.Select()

                    ' Customer pick for form89. Only the name and number are copied, and focus
                    ' again moves to the car type.
                    Case 8904
                        ' Form89 is looked up again, for its customer fields this time.
                        Dim FRM As Form89 = Application.OpenForms("Form89")
                        With DGrid01.Rows
                            ' A blank name column leaves TxtCustName as it was.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.TxtCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' A blank number column leaves TxtCustNo as it was.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        ' Focus goes to CmbCarType, as with code 8903.
                        FRM.CmbCarType.Select()

                    ' Customer pick for form52. The number is copied only when column 1 is
                    ' non-blank, and the name and mobile only when column 0 is non-blank.
                    Case 5206
                        ' Form52 is found by name, and three customer fields are filled.
                        Dim FRM As Form52 = Application.OpenForms("Form52")
                        With DGrid01.Rows
                            ' With a row ("C9", "", ...), column 1 is blank, so TxtCustAccNo is
                            ' not set even though the number "C9" exists.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.TxtCustAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' The name comes from column 1 and is written even when that
                                ' column is blank, as long as column 0 is not.
                                FRM.TxtCustAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' The mobile comes from column 3 under the column 0 test; a
                                ' Nothing there throws.
                                FRM.TxtCustMobile.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value.ToString
                            End If
                        End With
                        ' Focus moves to the notes box after the customer fields are filled.
                        FRM.TxtCustNotes.Select()

                    ' Customer pick for form20. Focus moves on to the amount field.
                    Case 2003

                        ' Form20 is found by name for its customer name and number.
                        Dim FRM As Form20 = Application.OpenForms("Form20")
                        With DGrid01.Rows
                            ' A blank name column leaves the name box unchanged.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.TxtCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                            ' A blank number column leaves the number box unchanged.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                        End With
                        ' Focus moves to TxtComAmnt once the customer is set.
                        FRM.TxtComAmnt.Select()

                    ' Credit account pick for form42: column 0 is the number and column 1 the
                    ' name.
                    Case 4201

                        ' Form42 is found by name for its credit account pair.
                        Dim FRM As Form42 = Application.OpenForms("Form42")
                        With DGrid01.Rows
                            ' The number is written only when column 0 is non-blank.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                FRM.TxtCrAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            End If
                            ' The name is written only when column 1 is non-blank.
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString) <> "" Then
                                FRM.TxtCrAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            End If
                        End With
                        ' Focus ends on the name box rather than the number.
                        FRM.TxtCrAccName.Select()

                    ' The combo's list is emptied first, so after a non-blank pick it holds only
                    ' the chosen number.
                    Case 2801
                        ' Form28 is found by name; its combo's list is rebuilt from the pick.
                        Dim FRM As Form28 = Application.OpenForms("Form28")
                        With DGrid01.Rows
                            ' Clearing the items also leaves no selected item, so a blank pick
                            ' leaves the combo with an empty list.
                            FRM.CombNo.Items.Clear()
                            If Trim(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString) <> "" Then
                                ' The number is added exactly as read, without trimming.
                                FRM.CombNo.Items.Add(DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString)
                                ' Index 0 is the item just added, so the combo shows the picked
                                ' number.
                                FRM.CombNo.SelectedIndex = 0
                            End If
                        End With
                        ' Focus goes to the combo after it has been rebuilt.
                        FRM.CombNo.Select()
                    ' Debit account pick for form12. There is no blank test here, so blank columns
                    ' overwrite the fields.
                    Case 1202

                        ' This is the debit account pair on form12; code 1201 fills its credit
                        ' pair.
                        Dim FRM As Form12 = Application.OpenForms("Form12")
                        With DGrid01.Rows
                            ' The name is read from column 1 with ToString, so Nothing throws
                            ' here.
                            FRM.Combdbacc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.Txtdbaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the debit number box.
                        FRM.Txtdbaccno.Select()

                    ' Customer pick for form60. Name and number are cleared first, so an
                    ' unexpected LANG leaves the name blank rather than stale. Mobile and address
                    ' come from columns 3 and 4.
                    Case 6006
                        ' Form60 is found by name for its first customer fields.
                        Dim FRM As Form60 = Application.OpenForms("Form60")
                        With DGrid01.Rows
                            ' Clearing before filling means LANG 2 leaves CmbCustName empty
                            ' instead of showing the previous customer.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0, a row ("C17", "North Store", "Nord Laden", ...)
                                ' shows "North Store".
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the same row shows "Nord Laden".
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written whatever LANG holds.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' The mobile and address are not cleared first, so they take columns 3
                            ' and 4 directly; a Nothing there throws.
                            FRM.TxtCustMobil.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value.ToString
                            FRM.TxtCustAddress.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value.ToString
                        End With
                        ' Focus returns to the customer number box.
                        FRM.TxtCustNo.Select()

                    ' Customer pick for form54. All three fields are cleared before filling, and
                    ' the mobile comes from column 3.
                    Case 5406
                        ' Form54 is found by name for its customer fields, separate from its grid
                        ' branches 5401 and 5404.
                        Dim FRM As Form54 = Application.OpenForms("Form54")
                        With DGrid01.Rows
                            ' Name, number and mobile are all emptied before filling.
                            FRM.TxtCustAccName.Text = ""
                            FRM.TxtCustAccNo.Text = ""
                            FRM.TxtCustMobile.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.TxtCustAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.TxtCustAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCustAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' The mobile is read from column 3 with ToString, so it must hold a
                            ' value.
                            FRM.TxtCustMobile.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value.ToString
                        End With
                        ' Focus ends on the mobile box.
                        FRM.TxtCustMobile.Select()
                    ' Customer pick for form80, following the same clear-then-fill rule, with the
                    ' name chosen by LANG.
                    Case 8006
                        ' Form80 is found by name for its customer name and number.
                        Dim FRM As Form80 = Application.OpenForms("Form80")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the customer number.
                        FRM.TxtCustNo.Select()
                    ' Customer pick for form81, following the same clear-then-fill rule, with the
                    ' name chosen by LANG.
                    Case 8106
                        ' Form81 is found by name for its customer fields; code 8102 fills its
                        ' item fields.
                        Dim FRM As Form81 = Application.OpenForms("Form81")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the customer number.
                        FRM.TxtCustNo.Select()
                    ' Account pick for form7. The fields are cleared first, and the name column
                    ' depends on LANG.
                    Case 706

                        ' Form7 is found by name; code 701 fills the same two boxes without
                        ' clearing them first.
                        Dim FRM As Form7 = Application.OpenForms("Form7")
                        With DGrid01.Rows
                            ' Both boxes are emptied before filling.
                            FRM.Combaccname.Text = ""
                            FRM.Txtaccno.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.Combaccname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.Combaccname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The account number is written for every LANG value.
                            FRM.Txtaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus goes to the number box, while code 701 ends on the name box.
                        FRM.Txtaccno.Select()
                    ' First account pick for form22; code 2207 fills the second account pair.
                    Case 2206
                        ' Form22 is found by name, and its first account pair is filled.
                        Dim FRM As Form22 = Application.OpenForms("Form22")
                        With DGrid01.Rows
                            ' Both boxes of the first pair are emptied before filling.
                            FRM.CmbAcc01Name.Text = ""
                            FRM.TxtAcc01No.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbAcc01Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbAcc01Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtAcc01No.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the first account number.
                        FRM.TxtAcc01No.Select()

                    Case 2207
                        ' Form22 is found by name again for its second account pair.
                        Dim FRM As Form22 = Application.OpenForms("Form22")
                        With DGrid01.Rows
                            ' Only the second pair is cleared; the first pair keeps its values.
                            FRM.CmbAcc02Name.Text = ""
                            FRM.TxtAcc02No.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbAcc02Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbAcc02Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtAcc02No.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the second account number.
                        FRM.TxtAcc02No.Select()
                    ' Second customer pick for form60. It also copies the mobile, address and VAT
                    ' number from columns 3, 4 and 5.
                    Case 6012
                        ' Form60 is looked up for its second customer fields; code 6006 fills the
                        ' first.
                        Dim FRM As Form60 = Application.OpenForms("Form60")
                        With DGrid01.Rows
                            ' Only the name and number are emptied; the mobile, address and VAT
                            ' boxes are simply overwritten below.
                            FRM.CmbCust2Name.Text = ""
                            FRM.TxtCust2Accno.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCust2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCust2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCust2Accno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' Columns 3, 4 and 5 are each read with ToString, so the picked row
                            ' must fill all of them.
                            FRM.TxtCust2Mobile.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(3).Value.ToString
                            FRM.TxtCust2Address.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(4).Value.ToString
                            ' TxtvatNo receives column 5 untrimmed.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the second customer's number.
                        FRM.TxtCust2Accno.Select()

                    ' Customer pick for form69. The VAT number comes from column 5 of the picked
                    ' row.
                    Case 6906
                        ' Form69 is found by name for its customer fields.
                        Dim FRM As Form69 = Application.OpenForms("Form69")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' A Nothing in column 5 throws here after the name and number are
                            ' already set.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the customer number.
                        FRM.TxtCustNo.Select()

                    ' Customer pick for form70. The VAT number comes from column 5.
                    Case 7006
                        ' Form70 is found by name for its first customer fields.
                        Dim FRM As Form70 = Application.OpenForms("Form70")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' The VAT number is the last write, so an earlier throw leaves it
                            ' unchanged.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the customer number.
                        FRM.TxtCustNo.Select()
                    ' Second customer pick for form70. Only the name and number are copied.
                    Case 7008
                        ' Form70 is looked up again for its second customer fields.
                        Dim FRM As Form70 = Application.OpenForms("Form70")
                        With DGrid01.Rows
                            ' Only the second customer's name and number are cleared.
                            FRM.CmbCust2Name.Text = ""
                            FRM.TxtCust2Accno.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCust2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCust2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' No VAT number is copied for this code.
                            FRM.TxtCust2Accno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the second customer's number.
                        FRM.TxtCust2Accno.Select()
                    ' Vendor pick for form74. Only the name and number are copied.
                    Case 7406
                        ' Form74 is found by name for its vendor fields.
                        Dim FRM As Form74 = Application.OpenForms("Form74")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbVendorName.Text = ""
                            FRM.TxtVendorNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtVendorNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the vendor number.
                        FRM.TxtVendorNo.Select()


                    ' Second vendor pick for form74. The VAT number also comes from column 5.
                    Case 7412
                        ' Form74 is looked up again for its second vendor fields.
                        Dim FRM As Form74 = Application.OpenForms("Form74")
                        With DGrid01.Rows
                            ' Only the second vendor's name and number are cleared.
                            FRM.CmbVndr2Name.Text = ""
                            FRM.TxtVndr2Accno.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbVndr2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbVndr2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtVndr2Accno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' TxtvatNo takes column 5 as read, with no trimming.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the second vendor's number.
                        FRM.TxtVndr2Accno.Select()
                    ' Vendor pick for form75, with the VAT number from column 5.
                    Case 7506
                        ' Form75 is found by name for its vendor fields.
                        Dim FRM As Form75 = Application.OpenForms("Form75")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbVendorName.Text = ""
                            FRM.TxtVendorNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtVendorNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' The VAT number comes from column 5 of the picked row.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the vendor number.
                        FRM.TxtVendorNo.Select()
                    ' Vendor pick for form76, with the VAT number from column 5.
                    Case 7606
                        ' Form76 is found by name for its first vendor fields.
                        Dim FRM As Form76 = Application.OpenForms("Form76")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbVendorName.Text = ""
                            FRM.TxtVendorNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtVendorNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' The VAT number comes from column 5 and is written last.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the vendor number.
                        FRM.TxtVendorNo.Select()
                    ' Second vendor pick for form76. Only the name and number are copied.
                    Case 7608
                        ' Form76 is looked up again for its second vendor fields.
                        Dim FRM As Form76 = Application.OpenForms("Form76")
                        With DGrid01.Rows
                            ' Only the second vendor's name and number are cleared.
                            FRM.CmbVndr2Name.Text = ""
                            FRM.TxtVndr2Accno.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbVndr2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbVndr2Name.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' No VAT number is copied for this code.
                            FRM.TxtVndr2Accno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the second vendor's number.
                        FRM.TxtVndr2Accno.Select()

                    ' Vendor pick for form77, with the VAT number from column 5.
                    Case 7706
                        ' Form77 is found by name for its vendor fields.
                        Dim FRM As Form77 = Application.OpenForms("Form77")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbVendorName.Text = ""
                            FRM.TxtVendorNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtVendorNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' The VAT number comes from column 5 of the picked row.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the vendor number.
                        FRM.TxtVendorNo.Select()
                    ' Vendor pick for form78. Only the name and number are copied.
                    Case 7806
                        ' Form78 is found by name for its vendor fields.
                        Dim FRM As Form78 = Application.OpenForms("Form78")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbVendorName.Text = ""
                            FRM.TxtVendorNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbVendorName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtVendorNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the vendor number.
                        FRM.TxtVendorNo.Select()
                    ' Customer pick for form71, with the VAT number from column 5.
                    Case 7106
                        ' Form71 is found by name for its customer fields.
                        Dim FRM As Form71 = Application.OpenForms("Form71")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                            ' The VAT number comes from column 5 of the picked row.
                            FRM.TxtvatNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(5).Value.ToString
                        End With
                        ' Focus ends on the customer number.
                        FRM.TxtCustNo.Select()
                    ' Customer pick for form72. Only the name and number are copied.
                    Case 7206
                        ' Form72 is found by name for its customer fields.
                        Dim FRM As Form72 = Application.OpenForms("Form72")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the customer number.
                        FRM.TxtCustNo.Select()

                    ' Sales account pick for form60. The number is shown in a label, which then
                    ' takes focus.
                    Case 6007
                        ' Form60 is found by name for its sales account fields.
                        Dim FRM As Form60 = Application.OpenForms("Form60")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbSalesAcc.Text = ""
                            FRM.LblSalesAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives the account number from column 0 for every LANG
                            ' value.
                            FRM.LblSalesAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblSalesAccNo.Select()

                    ' Sales account pick for form69, following the same label rule as code 6007.
                    Case 6907

                        ' Form69 is found by name for its sales account fields.
                        Dim FRM As Form69 = Application.OpenForms("Form69")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbSalesAcc.Text = ""
                            FRM.LblSalesAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblSalesAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' This Select call targets the number label, as for form60.
                        FRM.LblSalesAccNo.Select()

                    ' Sales account pick for form70, following the same label rule as code 6007.
                    Case 7007
                        ' Form70 is found by name for its sales account fields.
                        Dim FRM As Form70 = Application.OpenForms("Form70")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbSalesAcc.Text = ""
                            FRM.LblSalesAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblSalesAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblSalesAccNo.Select()
                    ' Purchase account pick for form74. The number goes to the label LblPurAccNo.
                    Case 7407
                        ' Form74 is found by name for its purchase account fields.
                        Dim FRM As Form74 = Application.OpenForms("Form74")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbPurAcc.Text = ""
                            FRM.LblPurAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblPurAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblPurAccNo.Select()

                    ' Purchase account pick for form75, following the same label rule as code
                    ' 7407.
                    Case 7507
                        ' Form75 is found by name for its purchase account fields.
                        Dim FRM As Form75 = Application.OpenForms("Form75")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbPurAcc.Text = ""
                            FRM.LblPurAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblPurAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblPurAccNo.Select()
                    ' Purchase account pick for form76, following the same label rule as code
                    ' 7407.
                    Case 7607
                        ' Form76 is found by name for its purchase account fields.
                        Dim FRM As Form76 = Application.OpenForms("Form76")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbPurAcc.Text = ""
                            FRM.LblPurAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblPurAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblPurAccNo.Select()
                    ' Purchase account pick for form77, following the same label rule as code
                    ' 7407.
                    Case 7707
                        ' Form77 is found by name for its purchase account fields.
                        Dim FRM As Form77 = Application.OpenForms("Form77")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbPurAcc.Text = ""
                            FRM.LblPurAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblPurAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblPurAccNo.Select()
                    ' Purchase account pick for form78, following the same label rule as code
                    ' 7407.
                    Case 7807
                        ' Form78 is found by name for its purchase account fields.
                        Dim FRM As Form78 = Application.OpenForms("Form78")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbPurAcc.Text = ""
                            FRM.LblPurAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbPurAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblPurAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblPurAccNo.Select()
                    ' Sales account pick for form71, following the same label rule as code 6007.
                    Case 7107

                        ' Form71 is found by name for its sales account fields.
                        Dim FRM As Form71 = Application.OpenForms("Form71")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbSalesAcc.Text = ""
                            FRM.LblSalesAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblSalesAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblSalesAccNo.Select()
                    ' Sales account pick for form72, following the same label rule as code 6007.
                    Case 7207
                        ' Form72 is found by name for its sales account fields.
                        Dim FRM As Form72 = Application.OpenForms("Form72")
                        With DGrid01.Rows
                            ' The combo and the label are both emptied before filling.
                            FRM.CmbSalesAcc.Text = ""
                            FRM.LblSalesAccNo.Text = ""
                            If LANG = 0 Then
                                ' With LANG 0 the account name comes from column 1.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the account name comes from column 2.
                                FRM.CmbSalesAcc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The label receives column 0 for every LANG value.
                            FRM.LblSalesAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.LblSalesAccNo.Select()
                    Case 6008
                        Dim FRM As Form60 = Application.OpenForms("Form60")
                        With DGrid01.Rows
                        End With

                    ' Credit account pick for form13. There is no blank test, so blank columns
                    ' overwrite the fields.
                    Case 1301
                        ' Form13 is found by name; this code and 1302 fill its credit and debit
                        ' pairs.
                        Dim FRM As Form13 = Application.OpenForms("Form13")
                        With DGrid01.Rows
                            ' A Nothing in column 1 throws here, before the number is written.
                            FRM.Combcracc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.Txtcraccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the credit number box.
                        FRM.Txtcraccno.Select()

                    ' Account pick for form36. Codes 3602 to 3604 fill the first debit, second
                    ' debit and profit-and-loss account pairs.
                    Case 3601
                        ' Form36 is found by name; each of its four codes fills a different name
                        ' and number pair.
                        Dim FRM As Form36 = Application.OpenForms("Form36")
                        With DGrid01.Rows
                            ' The name always comes from column 1 here, whatever LANG holds.
                            FRM.Combaccname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.Txtaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                        End With
                        ' Focus goes to the name combo rather than the number.
                        FRM.Combaccname.Select()

                    Case 3602
                        ' Code 3602 fills the first debit pair on form36.
                        Dim FRM As Form36 = Application.OpenForms("Form36")
                        With DGrid01.Rows
                            ' Both the name and the number of this pair are written without a
                            ' blank test.
                            FRM.CmbDbAccName1.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.CmbDbAccNo1.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                        End With
                        ' Focus ends on the first debit name.
                        FRM.CmbDbAccName1.Select()
                    Case 3603
                        ' Code 3603 fills the second debit pair on form36.
                        Dim FRM As Form36 = Application.OpenForms("Form36")
                        With DGrid01.Rows
                            ' Column 1 gives the name and column 0 the number, as for 3602.
                            FRM.CmbDbAccName2.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.CmbDbAccNo2.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                        End With
                        ' Focus ends on the second debit name.
                        FRM.CmbDbAccName2.Select()

                    Case 3604
                        ' Code 3604 fills form36's profit-and-loss pair.
                        Dim FRM As Form36 = Application.OpenForms("Form36")
                        With DGrid01.Rows
                            ' The name is read from column 1 whatever LANG holds.
                            FRM.CmbPLAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.TxtPLAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                        End With
                        ' Focus ends on the profit-and-loss name.
                        FRM.CmbPLAccName.Select()

                    ' Debit account pick for form13. There is no blank test, so blank columns
                    ' overwrite the fields.
                    Case 1302
                        ' Form13 is looked up again for its debit pair.
                        Dim FRM As Form13 = Application.OpenForms("Form13")
                        With DGrid01.Rows
                            ' A Nothing in column 1 throws here, before the number is written.
                            FRM.Combdbacc.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.Txtdbaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on the debit number box.
                        FRM.Txtdbaccno.Select()
                    ' Account pick for form7 without clearing first, so an unexpected LANG keeps
                    ' the old name.
                    Case 701

                        ' Form7 is found by name; code 706 fills the same boxes after clearing
                        ' them.
                        Dim FRM As Form7 = Application.OpenForms("Form7")
                        With DGrid01.Rows
                            If LANG = 0 Then
                                ' With LANG 0 the name comes from column 1.
                                FRM.Combaccname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ElseIf LANG = 1 Then
                                ' With LANG 1 the name comes from column 2.
                                FRM.Combaccname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(2).Value.ToString
                            End If
                            ' The number is written for every LANG value, so with an unexpected
                            ' LANG the new number can sit beside the old name.
                            FRM.Txtaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                        End With
                        ' Focus goes to the name combo, while code 706 ends on the number box.
                        FRM.Combaccname.Select()

                    ' Account pick for form37. Focus moves on to TxtNewNo rather than the account
                    ' fields.
                    Case 3701
                        ' Form37 is found by name for its account pair.
                        Dim FRM As Form37 = Application.OpenForms("Form37")
                        With DGrid01.Rows
                            ' The name comes from column 1 and the number from column 0, with no
                            ' blank test.
                            FRM.Combaccname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.Txtaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                        End With
                        ' Focus skips past the account fields to TxtNewNo.
                        FRM.TxtNewNo.Select()

                    ' Account pick for form32. Column 1 is the name and column 0 the number.
                    Case 3201
                        ' Form32 is found by name for its account pair.
                        Dim FRM As Form32 = Application.OpenForms("Form32")
                        With DGrid01.Rows
                            ' The name comes from column 1 whatever LANG holds.
                            FRM.Combaccname.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.Txtaccno.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString

                        End With
                        ' Focus ends on the account name combo.
                        FRM.Combaccname.Select()

                    ' Customer pick for form84. The name always comes from column 1, whatever LANG
                    ' is, and focus moves to TxtVatArName.
                    Case 8401
                        ' Form84 is found by name, and this code fills its customer pair.
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' Both fields are emptied and then overwritten at once, so a Nothing
                            ' in column 1 throws and leaves both empty.
                            FRM.CmbCustName.Text = ""
                            FRM.TxtCustNo.Text = ""
                            FRM.CmbCustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ' The number comes from column 0 and is not trimmed.
                            FRM.TxtCustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.TxtVatArName.Select()

                    ' Debit account pair on form84. Codes 8403 to 8405 fill the matching credit
                    ' and other debit and credit pairs the same way.
                    Case 8402
                        ' Code 8402 fills one debit name and number pair on form84.
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' The number is cleared before the name here, the reverse of the order
                            ' used for the customer pair.
                            FRM.TxtDeselDbAccNO.Text = ""
                            FRM.CmbDeselDbAccName.Text = ""
                            ' The name comes from column 1 whatever LANG holds.
                            FRM.CmbDeselDbAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ' The number comes from column 0 of the picked row.
                            FRM.TxtDeselDbAccNO.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on this pair's name combo.
                        FRM.CmbDeselDbAccName.Select()

                    Case 8403
                        ' Code 8403 fills the matching credit pair on form84.
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' A throw on the next reads leaves both boxes of this pair empty.
                            FRM.TxtDeselCrAccNO.Text = ""
                            FRM.CmbDeselCrAccName.Text = ""
                            ' The name comes from column 1 whatever LANG holds.
                            FRM.CmbDeselCrAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.TxtDeselCrAccNO.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on this pair's name combo.
                        FRM.CmbDeselCrAccName.Select()
                    Case 8404
                        ' Code 8404 fills a second debit pair on form84.
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' Both boxes of the pair are emptied first.
                            FRM.TxtRadDbAccNo.Text = ""
                            FRM.CmbRadDbAccName.Text = ""
                            ' The name comes from column 1 and the number from column 0.
                            FRM.CmbRadDbAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.TxtRadDbAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on this pair's name combo.
                        FRM.CmbRadDbAccName.Select()
                    Case 8405
                        ' Code 8405 fills a second credit pair on form84.
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' Both boxes of the pair are emptied first.
                            FRM.TxtRadCrAccNo.Text = ""
                            FRM.CmbRadCrAccName.Text = ""
                            ' The name comes from column 1 and the number from column 0.
                            FRM.CmbRadCrAccName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.TxtRadCrAccNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        ' Focus ends on this pair's name combo.
                        FRM.CmbRadCrAccName.Select()
                    ' Customer pick for form84's second section. Focus moves on to Txt08PayArName.
                    Case 8408
                        ' Code 8408 fills the customer pair in form84's second section.
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.Cmb08CustName.Text = ""
                            FRM.Txt08CustNo.Text = ""
                            ' The name comes from column 1 whatever LANG holds.
                            FRM.Cmb08CustName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            ' The number comes from column 0 of the picked row.
                            FRM.Txt08CustNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.Txt08PayArName.Select()
                    ' Second pick for form84's second section. Focus moves on to Txt08CommMax.
                    Case 8409
                        ' Code 8409 fills another name and number pair in the same section.
                        Dim FRM As Form84 = Application.OpenForms("Form84")
                        With DGrid01.Rows
                            ' Both fields are emptied before filling.
                            FRM.Cmb08CommName.Text = ""
                            FRM.Txt08CommNo.Text = ""
                            ' The name comes from column 1 and the number from column 0.
                            FRM.Cmb08CommName.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(1).Value.ToString
                            FRM.Txt08CommNo.Text = DGrid01.Rows(DGrid01.SelectedRows(0).Index).Cells(0).Value.ToString
                        End With
                        FRM.Txt08CommMax.Select()


                End Select
            End If

            ' This is reached for every listed code, for unlisted codes and for a last-row pick.
            ' It is skipped only when an exception jumps to the Catch.
            Close()
        Catch ex As Exception
            ' True requests file names and line numbers, which the next line depends on. They only
            ' appear when a symbols file is present.
            Dim ST As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Strings.Right(ST.ToString(), Len(ST.ToString()) - ST.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
