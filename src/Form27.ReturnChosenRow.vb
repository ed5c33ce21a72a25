Partial Public Class Form27
    Inherits System.Windows.Forms.Form
#Region "المواقع المختلفة"

    ''' <summary>
    ''' Confirms the lookup. It copies values from the chosen row of DGV1 into the open form that
    ''' form27list names, moves focus there and closes this dialog. Search27Type picks the source
    ''' row: 1 reads DGV1.SelectedRows(0) and 0 reads the row at index LASTROW. With any other
    ''' value, the branches that test it copy nothing, but focus still moves and the dialog still
    ''' closes. Any failure jumps to the Catch block, so Me.Close is skipped and the dialog stays
    ''' open. Failures include a caller form that is not open, no selected row, an out-of-range row
    ''' index, or a DBNull cell value that cannot convert to String for a Text property.
    ''' </summary>
    Private Sub B3_Click(sender As Object, e As EventArgs) Handles B3.Click
        ' Every step from re-enabling the parent through Me.Close runs inside this one Try. An
        ' exception on any line skips the rest of the branch and Me.Close alike. That covers a
        ' caller form that is not open, an empty selection or a bad row index. Values already
        ' written into the caller before the failing line stay there, because nothing here puts
        ' the old values back.
        Try
            ' The parent is re-enabled before the Select Case, so it is usable again even when a
            ' branch throws and this dialog stays open.
            My.Forms.MDIParent1.Enabled = True
            ' The parent is activated before any branch runs, so this happens even for a
            ' form27list value that matches no case. Each branch then selects one control on its
            ' caller form as its last step, which makes that control the active one within the
            ' caller.
            My.Forms.MDIParent1.Select()

            ' Apart from 4, each code begins with the number of the caller form it writes to: 3804
            ' writes to Form38 and 7004 to Form70. There is no Case Else, so an unknown code
            ' copies nothing, yet the dialog still closes below.
            Select Case form27list
                ' No code value appears in more than one case below, so the order of the cases
                ' does not change which branch runs, and a value added again further down would
                ' never be reached. Trace for this branch: form27list 4, Search27Type 1, QS_ROWNO
                ' 0 and a selected row holding "A12" in column 2 leave "A12" in column 10 of row 0
                ' of Form4's grid.
                Case 4
                    ' OpenForms returns Nothing when no open form has this name. The first member
                    ' access on ffrm then throws and lands in the Catch block.
                    Dim ffrm = CType(Application.OpenForms("Form4"), Form4)
                    ' Search27Type decides where the copied value comes from, not whether the rest
                    ' of the branch runs. A value such as 2 matches neither test, so column 10
                    ' keeps its old value. Yet C1 is still hidden, the cell can still be selected
                    ' and Form4's grid still gets the focus.
                    If Search27Type = 1 Then
                        ' SelectedRows lists only rows selected as whole rows. If DGV1 lets the
                        ' user select single cells, SelectedRows can be empty while a cell is
                        ' highlighted. SelectedRows(0) then throws after the blank write, so the
                        ' caller's cell is left empty while the dialog stays open.
                        With DGV1.Rows
                            ' The blank write comes before the real one, so the cell passes
                            ' through an empty value on every pick, even when the same value is
                            ' chosen again.
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ' QS_ROWNO must index an existing row of the caller's grid. Column 2
                            ' of the chosen row goes into that row's column 10.
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ' In LASTROW mode this branch reads the same column 2 as selected-row
                        ' mode.
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ' C1 is hidden after the copy, whichever Search27Type path ran. When
                    ' Search27Type is neither 1 nor 0, no line above touches row QS_ROWNO, so an
                    ' invalid QS_ROWNO first throws on the next line, after C1 has already been
                    ' hidden.
                    ffrm.C1.Visible = False
                    ' The cell is selected only when it is visible. Focus moves to the caller's
                    ' grid either way.
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ' Form4's grid is the last control selected, after the optional cell
                    ' selection. Within Form4 the grid therefore holds the focus, with that cell
                    ' among its selected cells when the cell is visible.
                    ffrm.DGV1.Select()
                ' Form38 and Form39 receive the value in column 8 rather than column 10.
                Case 3804
                    ' Trace for LASTROW mode: form27list 3804, Search27Type 0 and LASTROW 5 put
                    ' column 2 of DGV1 row 5 straight into column 8 of Form38 row QS_ROWNO. Like
                    ' every LASTROW path among the grid cases, it writes no blank first, so only
                    ' selected-row mode passes the cell through an empty value.
                    Dim ffrm = CType(Application.OpenForms("Form38"), Form38)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ' This blank write is the first use of row QS_ROWNO on Form38. A
                            ' QS_ROWNO past the end of Form38's grid throws right here, before any
                            ' value of the chosen row is read, and the dialog stays open.
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Selected = True
                    ffrm.DGV1.Select()
                Case 3904
                    ' Trace: form27list 3904, Search27Type 1 and a selected row with "K7" in
                    ' column 2 leave "K7" in column 8 of Form39 row QS_ROWNO. C1 on Form39 is then
                    ' hidden and Form39's grid is focused. Form39 is also the caller for 3901 and
                    ' 3902, which fill its CombNo and CombNoCopy01 instead.
                    Dim ffrm = CType(Application.OpenForms("Form39"), Form39)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(8).Selected = True
                    ffrm.DGV1.Select()
                ' Cases 6003 through 7903 repeat the Case 4 copy into column 10, each against its
                ' own form.
                Case 6003
                    ' Form60 serves five codes: 6003 here writes column 10 of its grid, 6002
                    ' writes cells 5 and 26, 6004 the cost center fields, 6010 CombNo and 6011
                    ' CombNoCopy01. Only form27list decides which of these Form60 fields change.
                    ' Trace: Search27Type 0 with LASTROW 2 copies column 2 of DGV1 row 2 into
                    ' column 10 of Form60 row QS_ROWNO.
                    Dim ffrm = CType(Application.OpenForms("Form60"), Form60)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 6903
                    ' Trace: Search27Type 1 with 250 in column 2 of the selected row leaves 250 in
                    ' column 10 of Form69 row QS_ROWNO. The Value assignment itself does no
                    ' conversion to String, unlike the Text assignments in the cost center and
                    ' CombNo branches further down.
                    Dim ffrm = CType(Application.OpenForms("Form69"), Form69)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7003
                    ' Form70 is fetched by five codes (7002, 7003, 7004, 7010 and 7011), and one
                    ' click runs only one of these branches. A single confirmation therefore never
                    ' fills a grid cell and a cost center field together. Each takes its own pass
                    ' through this dialog with its own form27list.
                    Dim ffrm = CType(Application.OpenForms("Form70"), Form70)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    ' If QS_ROWNO names a real row but column 10 of it is hidden, the value is
                    ' still written and the grid still focused; only the cell selection is
                    ' skipped. DataGridViewCell.Visible is False when either its row or its column
                    ' is hidden.
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7403
                    ' Trace: form27list 7403 with Search27Type 1 and QS_ROWNO 3 blanks and then
                    ' refills column 10 of Form74 row 3 from column 2 of the selected DGV1 row. It
                    ' then hides C1 on Form74 and selects that cell if it is visible, before
                    ' focusing Form74's grid.
                    Dim ffrm = CType(Application.OpenForms("Form74"), Form74)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7503
                    Dim ffrm = CType(Application.OpenForms("Form75"), Form75)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7603
                    ' The column 10 write needs Form76's grid to have at least QS_ROWNO + 1 rows.
                    ' With QS_ROWNO 5 and a grid of five rows (indexes 0 to 4), the blank write
                    ' throws and the chosen value is never copied.
                    Dim ffrm = CType(Application.OpenForms("Form76"), Form76)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7703
                    ' When Form77 is not open, ffrm is Nothing but no error happens yet, since the
                    ' Search27Type test reads only this dialog's values. The exception comes at
                    ' the first ffrm access inside the chosen branch, or at ffrm.C1 when
                    ' Search27Type is neither 0 nor 1.
                    Dim ffrm = CType(Application.OpenForms("Form77"), Form77)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7803
                    ' Trace: Search27Type 0 with LASTROW 1 copies column 2 of DGV1 row 1 into
                    ' column 10 of Form78 row QS_ROWNO without blanking it first. If LASTROW is
                    ' out of range, the read throws before Form78's cell changes at all.
                    Dim ffrm = CType(Application.OpenForms("Form78"), Form78)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7103
                    ' Every grid branch reads column 2 of DGV1 in both modes. For these codes the
                    ' two Search27Type paths therefore differ only in which row of DGV1 is used,
                    ' never in which column.
                    Dim ffrm = CType(Application.OpenForms("Form71"), Form71)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7203
                    ' Trace: form27list 7203, Search27Type 0 and LASTROW 0 copy column 2 of DGV1's
                    ' first row into column 10 of Form72 row QS_ROWNO. LASTROW must be a row index
                    ' of this dialog's DGV1, while QS_ROWNO must be a row index of Form72's grid.
                    ' The two indexes are checked against different grids.
                    Dim ffrm = CType(Application.OpenForms("Form72"), Form72)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7303
                    Dim ffrm = CType(Application.OpenForms("Form73"), Form73)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7903
                    ' This is the last of the thirteen column 10 grid branches. Form79 is also
                    ' reached by 7902 for cells 5 and 26, by 7904 for the cost center fields and
                    ' by 7911 for CombNoCopy01.
                    Dim ffrm = CType(Application.OpenForms("Form79"), Form79)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = ""
                            ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Value = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                ' Column 2 of the chosen row goes to CmbCostCenter and column 1 to
                ' LblCostCenterNo. Both are blanked first, so a read that fails partway never
                ' leaves an old number beside a new name.
                Case 6004 'Call Car cost center
                    ' The 04 ending does not mean one action for every form. 3804 and 3904 copy
                    ' into a grid column, while 6004 and the eleven cost center codes after 3204
                    ' write CmbCostCenter and LblCostCenterNo. Reading a code's meaning from its
                    ' last two digits alone can point to the wrong branch.
                    Dim ffrm = CType(Application.OpenForms("Form60"), Form60)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ' A DBNull in column 2 throws on this assignment, after both fields
                            ' were blanked. The caller is then left with an empty cost center name
                            ' and number while this dialog stays open.
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ' C1 is hidden only when both Text assignments succeeded, since any failure
                    ' above jumps straight to the Catch block.
                    ffrm.C1.Visible = False
                    ' This branch wrote only to the cost center controls, yet it still selects a
                    ' cell at QS_ROWNO, so QS_ROWNO must still be a valid row index in the
                    ' caller's grid.
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()

                ' LANG picks the name column: 0 reads column 2 and 1 reads column 3. Any other
                ' LANG value leaves Combaccname blank after the clear, while Txtaccno is still
                ' filled from column 1.
                Case 3204 'select bankACC name
                    ' Form32 is reached by this code alone, and RDALL is the focus target of no
                    ' other branch. No C1 is hidden here.
                    Dim ffrm = CType(Application.OpenForms("Form32"), Form32)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.Combaccname.Text = ""
                            ffrm.Txtaccno.Text = ""
                            ' Trace: LANG 1 in selected-row mode sets Combaccname from column 3
                            ' and Txtaccno from column 1, so column 2 is never read; with LANG 0,
                            ' column 3 is never read. LANG is read separately in each Search27Type
                            ' path, but both paths test it the same way.
                            If LANG = 0 Then
                                ffrm.Combaccname.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ElseIf LANG = 1 Then
                                ffrm.Combaccname.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value
                            End If
                            ' Txtaccno is filled after the name, so a DBNull in column 1 leaves
                            ' the new account name showing beside a blank account number when the
                            ' Catch block runs.
                            ffrm.Txtaccno.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.Combaccname.Text = ""
                        ffrm.Txtaccno.Text = ""
                        If LANG = 0 Then
                            ffrm.Combaccname.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ElseIf LANG = 1 Then
                            ffrm.Combaccname.Text = DGV1.Rows.Item(LASTROW).Cells(3).Value
                        End If
                        ' The LASTROW path keeps the same order: row LASTROW supplies both the
                        ' name and column 1. If LASTROW is out of range, the first read throws
                        ' with both fields already blank.
                        ffrm.Txtaccno.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ' This branch never touches a caller grid, so QS_ROWNO is not read here.
                    ffrm.RDALL.Select()
                ' This is the same cost center copy as 6004. Cases 7004 through 7904 repeat it for
                ' their own forms.
                Case 6904 'Call Car cost center
                    ' Nothing in the cost center branches reads LANG, so column 2 fills
                    ' CmbCostCenter whatever LANG holds, unlike the Form32 account name.
                    Dim ffrm = CType(Application.OpenForms("Form69"), Form69)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    ' If QS_ROWNO is not a row of Form69's grid, this line throws after the cost
                    ' center fields are already filled. The caller then shows the new values while
                    ' this dialog stays open.
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7004 'Call Car cost center
                    ' Trace: form27list 7004 and Search27Type 1, with 12 in column 1 and "Depot"
                    ' in column 2 of the selected row. CmbCostCenter.Text becomes "Depot" and
                    ' LblCostCenterNo.Text becomes "12", the Integer turned into text by the
                    ' implicit conversion to String that these Text assignments use.
                    Dim ffrm = CType(Application.OpenForms("Form70"), Form70)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7404 'Call Car cost center
                    Dim ffrm = CType(Application.OpenForms("Form74"), Form74)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7504 'Call Car cost center
                    Dim ffrm = CType(Application.OpenForms("Form75"), Form75)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7604 'Call Car cost center
                    Dim ffrm = CType(Application.OpenForms("Form76"), Form76)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7704 'Call Car cost center
                    Dim ffrm = CType(Application.OpenForms("Form77"), Form77)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7804 'Call Car cost center
                    ' Trace: Search27Type 0 with LASTROW 4 copies column 2 and then column 1 of
                    ' DGV1 row 4 into Form78's cost center name and number. The selected row is
                    ' not read at all in this mode.
                    Dim ffrm = CType(Application.OpenForms("Form78"), Form78)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7104 'Call Car cost center
                    Dim ffrm = CType(Application.OpenForms("Form71"), Form71)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7204 'Call Car cost center
                    ' Both Search27Type paths blank the two fields before reading DGV1. Even a
                    ' LASTROW outside DGV1 therefore leaves Form72's cost center name and number
                    ' empty when the Catch block runs.
                    Dim ffrm = CType(Application.OpenForms("Form72"), Form72)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                Case 7304 'Call Car cost center
                    Dim ffrm = CType(Application.OpenForms("Form73"), Form73)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                ' This closes the twelve cost center branches: 6004, 6904 and 7004 through 7904.
                ' Each blanks both fields, copies columns 2 and 1, hides C1, selects column 10 of
                ' row QS_ROWNO when visible and focuses the caller's grid.
                Case 7904 'Call Car cost center
                    Dim ffrm = CType(Application.OpenForms("Form79"), Form79)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbCostCenter.Text = ""
                            ffrm.LblCostCenterNo.Text = ""
                            ffrm.CmbCostCenter.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                            ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbCostCenter.Text = ""
                        ffrm.LblCostCenterNo.Text = ""
                        ffrm.CmbCostCenter.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                        ffrm.LblCostCenterNo.Text = DGV1.Rows.Item(LASTROW).Cells(1).Value
                    End If
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(10).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(10).Selected = True
                    ffrm.DGV1.Select()
                ' Selected-row mode takes the key from column 1, while LASTROW mode takes it from
                ' column 2. Code 401 fills CombNo and 402 fills CombNoCopy01 on the same form. The
                ' pairs 3801/3802, 3901/3902, 1201/1202 and 1301/1302 split their fields the same
                ' way.
                Case 401  '''''''''''''' CAR SRL'
                    ' Trace: form27list 401 with Search27Type 0 and LASTROW 3 reads column 2 of
                    ' DGV1 row 3 into CombNo. The same pick with Search27Type 1 would read column
                    ' 1 of the selected row, so the two modes give the same text only when those
                    ' columns hold the same value.
                    Dim ffrm = CType(Application.OpenForms("Form4"), Form4)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ' This branch neither hides C1 nor selects a cell; after filling CombNo it
                    ' only moves the focus to Form4's grid.
                    ffrm.DGV1.Select()
                Case 402  '''''''''''''' CAR SRL'
                    ' Form4 is the caller for three codes: 4 writes column 10 of its grid, 401
                    ' fills CombNo and this one fills CombNoCopy01. The last two read the same
                    ' columns in each mode.
                    Dim ffrm = CType(Application.OpenForms("Form4"), Form4)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNoCopy01.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()

                Case 3801  '''''''''''''' CAR SRL'
                    Dim ffrm = CType(Application.OpenForms("Form38"), Form38)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()

                Case 3802  '''''''''''''' CAR SRL'
                    ' Trace: form27list 3802, Search27Type 0 and LASTROW 2 set Form38's
                    ' CombNoCopy01 from column 2 of DGV1 row 2 and leave CombNo as it was. 3801
                    ' would set CombNo and leave CombNoCopy01 alone.
                    Dim ffrm = CType(Application.OpenForms("Form38"), Form38)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNoCopy01.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()

                Case 3901  '''''''''''''' CAR SRL'
                    ' Trace: form27list 3901 with Search27Type 1 and "C-204" in column 1 of the
                    ' selected row sets Form39's CombNo to "C-204". With Search27Type 0 and
                    ' LASTROW 0 it would take column 2 of DGV1's first row instead.
                    Dim ffrm = CType(Application.OpenForms("Form39"), Form39)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 3902  '''''''''''''' CAR SRL'
                    Dim ffrm = CType(Application.OpenForms("Form39"), Form39)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNoCopy01.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                ' Contract and rent-type picks send focus to MskFDATE instead of the caller's
                ' grid.
                Case 1201  ' CALL CONTRACT'
                    ' Form12 serves 1201, 1202 and 1204, and each ends by selecting MskFDATE.
                    ' After any of these picks, Form12's date field is the control focused there.
                    Dim ffrm = CType(Application.OpenForms("Form12"), Form12)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.MskFDATE.Select()
                Case 1202  ' CALL CONTRACT'
                    ' CombNoCopy01 on Form12 is written without clearing it first, so a failed
                    ' read leaves its previous text in place.
                    Dim ffrm = CType(Application.OpenForms("Form12"), Form12)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNoCopy01.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.MskFDATE.Select()
                ' Only selected-row mode copies anything here: column 1 to Combinvno and column 5
                ' to TxtInvLoc. With Search27Type 0, both fields keep their earlier text.
                Case 1204  ' CALL INVOICE NO
                    ' Trace: a selected row with "INV-9" in column 1 and "B2" in column 5 sets
                    ' Combinvno to "INV-9" and TxtInvLoc to "B2". If column 5 holds DBNull,
                    ' Combinvno already shows the new number when the Catch block runs and
                    ' TxtInvLoc keeps its old text.
                    Dim ffrm = CType(Application.OpenForms("Form12"), Form12)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.Combinvno.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                            ffrm.TxtInvLoc.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(5).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 1301 'SELECT RENT TYPE
                    ' Form13 serves only 1301 and 1302, which split CombNo and CombNoCopy01 the
                    ' way 1201 and 1202 do for Form12. Both return focus to MskFDATE.
                    Dim ffrm = CType(Application.OpenForms("Form13"), Form13)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.MskFDATE.Select()
                Case 1302 'SELECT RENT TYPE
                    Dim ffrm = CType(Application.OpenForms("Form13"), Form13)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNoCopy01.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.MskFDATE.Select()
                ' This branch ignores Search27Type and always reads the selected row. It writes
                ' column 1 into cell 5 and column 2 into cell 26 of row QS_ROWNO. Only cell 5 is
                ' blanked first; cell 26 is overwritten directly. Case 7902 and the "from rent no"
                ' cases below repeat this for their own forms.
                Case 6002
                    ' Trace: a selected row holding 31 in column 1 and "X" in column 2 leaves 31
                    ' in cell 5 and "X" in cell 26 of Form60 row QS_ROWNO. Cell 26 is written
                    ' last, so if reading column 2 fails, cell 5 already holds the new number
                    ' while cell 26 keeps its old value.
                    Dim ffrm = CType(Application.OpenForms("Form60"), Form60)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ' C1 is hidden only after both cells were written; a failed read above leaves
                    ' C1 as it was.
                    ffrm.C1.Visible = False
                    ' Visibility is tested on column 5 here, the cell just written.
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7902
                    ' With QS_ROWNO 0 and a selected row holding "N5" in column 1 and 40 in column
                    ' 2, Form79 row 0 ends with "N5" in cell 5 and 40 in cell 26.
                    Dim ffrm = CType(Application.OpenForms("Form79"), Form79)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 1802  'from rent no
                    ' Form18 is reached by this code alone. Trace: QS_ROWNO 2 with 88 in column 1
                    ' and "Z" in column 2 of the selected row writes 88 to cell 5 and "Z" to cell
                    ' 26 of Form18 row 2.
                    Dim ffrm = CType(Application.OpenForms("Form18"), Form18)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 6902 'from rent no
                    Dim ffrm = CType(Application.OpenForms("Form69"), Form69)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7002 'from rent no
                    ' The first use of QS_ROWNO is the blank write, so an invalid QS_ROWNO throws
                    ' before SelectedRows is read and Form70's grid is left unchanged.
                    Dim ffrm = CType(Application.OpenForms("Form70"), Form70)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7402 'from rent no
                    Dim ffrm = CType(Application.OpenForms("Form74"), Form74)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7502 'from rent no
                    Dim ffrm = CType(Application.OpenForms("Form75"), Form75)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7602 'from rent no
                    ' With no row selected in DGV1, the blank write has already emptied cell 5 of
                    ' Form76 row QS_ROWNO when SelectedRows(0) throws on the next line. Cell 26 is
                    ' left untouched.
                    Dim ffrm = CType(Application.OpenForms("Form76"), Form76)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7702 'from rent no
                    Dim ffrm = CType(Application.OpenForms("Form77"), Form77)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7802 'from rent no
                    ' Only cell 5 is tested for visibility and selected. Cell 26 is written but
                    ' never selected, so the focus lands on Form78's grid with at most cell 5
                    ' marked.
                    Dim ffrm = CType(Application.OpenForms("Form78"), Form78)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7102 'from rent no
                    Dim ffrm = CType(Application.OpenForms("Form71"), Form71)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                Case 7202 'from rent no
                    Dim ffrm = CType(Application.OpenForms("Form72"), Form72)
                    With DGV1.Rows
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = ""
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(26).Value = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.C1.Visible = False
                    If ffrm.DGV1.Rows(QS_ROWNO).Cells(5).Visible = True Then ffrm.DGV1.Rows.Item(QS_ROWNO).Cells(5).Selected = True
                    ffrm.DGV1.Select()
                ' The CombNo picks 6010 and 6910 through 7210 follow the column split described at
                ' 401: column 1 in selected-row mode, column 2 in LASTROW mode.
                Case 6010
                    ' Trace: form27list 6010, Search27Type 0 and LASTROW 6 set Form60's CombNo
                    ' from column 2 of DGV1 row 6; in selected-row mode column 1 would be read
                    ' instead. Focus then goes to Form60's grid, not to MskFDATE as in 6011.
                    Dim ffrm = CType(Application.OpenForms("Form60"), Form60)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                ' Form48, Form52 and Form54 picks read column 0 and act only in selected-row mode.
                ' With Search27Type 0 nothing is copied, but focus moves and the dialog closes.
                Case 4802
                    ' Column 0 is read here, not the column 1 of the 401 style picks. The source
                    ' column is set per code, not by the name of the caller field.
                    Dim ffrm = CType(Application.OpenForms("Form48"), Form48)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                        End With
                    End If
                    ffrm.DGV1.Select()
                ' Both codes share one branch. form27list then decides whether CombNo (5410) or
                ' CombNoCopy01 (5411) is filled.
                Case 5410, 5411
                    ' Trace: form27list 5411 with "P2" in column 0 of the selected row sets
                    ' Form54's CombNoCopy01 to "P2" and leaves CombNo untouched. With Search27Type
                    ' 0 neither If line runs.
                    Dim ffrm = CType(Application.OpenForms("Form54"), Form54)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            If form27list = 5410 Then ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                            If form27list = 5411 Then ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                        End With
                    End If
                    ffrm.DGV1.Select()
                ' Customer picks always use the selected row, taking the card number from column 0
                ' and the name from column 2. Code 4910 fills the first Form49 pair and focuses
                ' DGV1; 4911 fills the second pair and focuses DGV4.
                Case 4910  'CUST NO
                    ' Neither field is cleared before the copy, so a DBNull in column 2 leaves the
                    ' new card number beside the earlier customer name.
                    Dim ffrm = CType(Application.OpenForms("Form49"), Form49)
                    With DGV1.Rows
                        ffrm.TxtCardNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                        ffrm.Txt03CustName.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.DGV1.Select()
                ' This is the same customer copy for Form92, with focus going to Chk05EvtName.
                Case 9210  'CUST NO
                    ' Form92 is reached by this code alone. As with 4910, neither field is cleared
                    ' first, so a failed read of column 2 leaves the new card number beside the
                    ' previous name.
                    Dim ffrm = CType(Application.OpenForms("Form92"), Form92)
                    With DGV1.Rows
                        ffrm.TxtCardNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                        ffrm.Txt03CustName.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.Chk05EvtName.Select()
                Case 4911  'CUST NO
                    Dim ffrm = CType(Application.OpenForms("Form49"), Form49)
                    With DGV1.Rows
                        ffrm.Txt04CardNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                        ffrm.Txt04CustName.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value
                    End With
                    ffrm.DGV4.Select()
                Case 5202 'IN/out CUST No
                    ' Unlike 4802, this pick sends the focus to MskFDATE instead of the caller's
                    ' grid. Form52 is also reached through 5204, which copies car fields instead.
                    Dim ffrm = CType(Application.OpenForms("Form52"), Form52)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                        End With
                    End If
                    ffrm.MskFDATE.Select()
                Case 4803 'OUT No
                    ' Together 4802 and 4803 split Form48's CombNo and CombNoCopy01 the way 401
                    ' and 402 do for Form4. Both read column 0 and have no LASTROW path.
                    Dim ffrm = CType(Application.OpenForms("Form48"), Form48)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(0).Value
                        End With
                    End If
                    ffrm.DGV1.Select()
                Case 6910
                    ' Trace: Search27Type 1 with "R8" in column 1 of the selected row sets
                    ' Form69's CombNo to "R8". Search27Type 0 with LASTROW 3 would take column 2
                    ' of DGV1 row 3 instead.
                    Dim ffrm = CType(Application.OpenForms("Form69"), Form69)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7010
                    Dim ffrm = CType(Application.OpenForms("Form70"), Form70)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7410
                    Dim ffrm = CType(Application.OpenForms("Form74"), Form74)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7510
                    Dim ffrm = CType(Application.OpenForms("Form75"), Form75)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7610
                    Dim ffrm = CType(Application.OpenForms("Form76"), Form76)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7710
                    Dim ffrm = CType(Application.OpenForms("Form77"), Form77)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7810
                    Dim ffrm = CType(Application.OpenForms("Form78"), Form78)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7110
                    Dim ffrm = CType(Application.OpenForms("Form71"), Form71)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                Case 7210
                    ' This is the last of the ten codes ending in 10 (6010, 6910, 7010, 7410,
                    ' 7510, 7610, 7710, 7810, 7110 and 7210). All of them use the 401 column split
                    ' and focus the caller's grid.
                    Dim ffrm = CType(Application.OpenForms("Form72"), Form72)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CombNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ffrm.DGV1.Select()
                ' "OUT No" picks fill CombNoCopy01 from column 1 in selected-row mode only. With
                ' Search27Type 0 the field keeps what it held.
                Case 6011 'OUT No
                    ' Beyond filling CombNoCopy01 rather than CombNo, the OUT No picks move focus
                    ' to MskFDATE rather than to the caller's grid as the 6010 group does.
                    Dim ffrm = CType(Application.OpenForms("Form60"), Form60)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 6911 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form69"), Form69)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7011 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form70"), Form70)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7411 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form74"), Form74)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7511 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form75"), Form75)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7611 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form76"), Form76)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7711 'OUT No
                    ' Trace: Search27Type 1 with "O-12" in column 1 of the selected row sets
                    ' Form77's CombNoCopy01 to "O-12" and then focuses MskFDATE. With Search27Type
                    ' 0 only the focus moves.
                    Dim ffrm = CType(Application.OpenForms("Form77"), Form77)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7811 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form78"), Form78)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ' The number is added to the combo's items before Text is set. On a
                            ' drop-down-list combo, Text can only take a value that is already an
                            ' item. Every pick appends a new item, so choosing the same number
                            ' twice lists it twice. Cases 7211, 7311 and 7911 do the same.
                            ffrm.CombNoCopy01.Items.Add(DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value)
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7111 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form71"), Form71)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7211 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form72"), Form72)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ' Items.Add receives the cell's Object unchanged, so the new list item
                            ' keeps the cell's type, while the Text assignment on the next line
                            ' converts the same value to String. A cell whose Value is Nothing
                            ' makes Items.Add throw ArgumentNullException before Text is set.
                            ffrm.CombNoCopy01.Items.Add(DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value)
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7311 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form73"), Form73)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Items.Add(DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value)
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                Case 7911 'OUT No
                    Dim ffrm = CType(Application.OpenForms("Form79"), Form79)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CombNoCopy01.Items.Add(DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value)
                            ffrm.CombNoCopy01.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                ' CmbDocNo takes column 1 in selected-row mode only. With Search27Type 0 it is
                ' left as it was.
                Case 8901 ' CUST ORDER no
                    ' Form89 is reached by this code alone. Trace: "D-3" in column 1 of the
                    ' selected row becomes CmbDocNo's text and focus moves to Form89's MskFDATE.
                    ' With Search27Type 0 only the focus moves.
                    Dim ffrm = CType(Application.OpenForms("Form89"), Form89)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbDocNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                ' Column map for this car pick: 1 to TxtserNo, 8 to CmbOwnerType, 3 to TxtLwhaNo,
                ' 4 to TxtShasiNo, 7 to TxtCarYear. Case 5204 uses the same map without the year,
                ' and 5404 copies only columns 1 and 3.
                Case 4804 ' car bon
                    ' All five reads use the selected row, with no Search27Type test, and the
                    ' fields are set in the order shown. A DBNull in column 4, for example, leaves
                    ' TxtserNo, CmbOwnerType and TxtLwhaNo already updated and TxtShasiNo and
                    ' TxtCarYear unchanged.
                    Dim ffrm = CType(Application.OpenForms("Form48"), Form48)
                    With DGV1.Rows
                        ffrm.TxtserNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.CmbOwnerType.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(8).Value
                        ffrm.TxtLwhaNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value
                        ffrm.TxtShasiNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(4).Value
                        ffrm.TxtCarYear.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(7).Value
                    End With
                    ffrm.MskFDATE.Select()
                Case 5204 ' in bon
                    ' Trace: a selected row with 9 in column 1, "Private" in column 8, "L-55" in
                    ' column 3 and "SH1" in column 4 fills TxtserNo, CmbOwnerType, TxtLwhaNo and
                    ' TxtShasiNo in that order. Column 7 is never read for Form52.
                    Dim ffrm = CType(Application.OpenForms("Form52"), Form52)
                    With DGV1.Rows
                        ffrm.TxtserNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.CmbOwnerType.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(8).Value
                        ffrm.TxtLwhaNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value
                        ffrm.TxtShasiNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(4).Value
                    End With
                    ffrm.MskFDATE.Select()
                Case 5404 ' IN BON KASB
                    ' Form54 shares this dialog with 5410 and 5411. This code fills TxtserNo and
                    ' TxtLwhaNo from columns 1 and 3 regardless of Search27Type.
                    Dim ffrm = CType(Application.OpenForms("Form54"), Form54)
                    With DGV1.Rows
                        ffrm.TxtserNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.TxtLwhaNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value
                    End With
                    ' Form54's MskFDATE takes the focus here, while 5410 and 5411 leave Form54
                    ' with its grid focused.
                    ffrm.MskFDATE.Select()
                ' Codes 4904 and 4905 fill two separate car field pairs on Form49, each from
                ' columns 1 and 3. Focus goes to the search button that matches the pair.
                Case 4904 ' TXTCARNO
                    ' Trace: 14 in column 1 and "L-9" in column 3 of the selected row land in
                    ' TxtCarNo and txtCarLawha. 4905 would put the same two values into TxtcarNoEv
                    ' and CarlwhaNoEv instead.
                    Dim ffrm = CType(Application.OpenForms("Form49"), Form49)
                    With DGV1.Rows
                        ffrm.TxtCarNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.txtCarLawha.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value
                    End With
                    ' Select only gives BtnCarSearch the focus and does not raise its Click event,
                    ' so this line starts no search by itself.
                    ffrm.BtnCarSearch.Select()
                Case 4905 ' TXTCARNO
                    Dim ffrm = CType(Application.OpenForms("Form49"), Form49)
                    With DGV1.Rows
                        ffrm.TxtcarNoEv.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        ffrm.CarlwhaNoEv.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value
                    End With
                    ' BtnCarSerachEv gets the focus the way BtnCarSearch does for 4904, again
                    ' without raising its Click event.
                    ffrm.BtnCarSerachEv.Select()
                ' Selected-row mode only: column 3 goes to TxtLwhano and column 5 to TxtOwnerName.
                ' With Search27Type 0 nothing is copied.
                Case 2002 ' CAR NO 
                    ' Form20 serves 2001 and 2002. Trace: column 3 holding "L-40" and column 5
                    ' holding "Owner A" in the selected row fill TxtLwhano and TxtOwnerName. With
                    ' Search27Type 0 both keep their text and only the focus moves.
                    Dim ffrm = CType(Application.OpenForms("Form20"), Form20)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.TxtLwhano.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value
                            ffrm.TxtOwnerName.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(5).Value
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                ' Column 3 goes through ToString before Trim, so a DBNull there becomes an empty
                ' string. Picking a car also blanks TxtCustNo and TxtCustName, so customer text
                ' from an earlier pick does not stay beside the new car.
                Case 2502 ' CAR no 
                    ' Columns 5 and 2 go into Trim without ToString, so a DBNull in either of them
                    ' still throws. By then TxtLwhano has already been set from column 3, and for
                    ' column 2 TxtOwnerName too, while this dialog stays open.
                    Dim ffrm = CType(Application.OpenForms("Form25"), Form25)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.TxtLwhano.Text = Trim(DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(3).Value.ToString)
                            ffrm.TxtOwnerName.Text = Trim(DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(5).Value)
                            ffrm.CmbCarType.Text = Trim(DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(2).Value)
                            ' The customer fields are cleared only after the three car fields are
                            ' filled, so if any read above throws, the earlier customer text is
                            ' still in place.
                            ffrm.TxtCustNo.Text = ""
                            ffrm.TxtCustName.Text = ""
                        End With
                    ElseIf Search27Type = 0 Then
                    End If
                    ffrm.MskFDATE.Select()
                ' CmbDocNo takes column 1 in selected-row mode and column 2 in LASTROW mode.
                Case 2001 ' CUST 
                    ' Of the two Form20 codes, only this one has a LASTROW path. Trace:
                    ' Search27Type 0 with LASTROW 1 reads column 2 of DGV1 row 1 into CmbDocNo.
                    Dim ffrm = CType(Application.OpenForms("Form20"), Form20)
                    If Search27Type = 1 Then
                        With DGV1.Rows
                            ffrm.CmbDocNo.Text = DGV1.Rows.Item(DGV1.SelectedRows(0).Index).Cells(1).Value
                        End With
                    ElseIf Search27Type = 0 Then
                        ffrm.CmbDocNo.Text = DGV1.Rows.Item(LASTROW).Cells(2).Value
                    End If
                    ' Both Form20 codes end on MskFDATE, so the date field takes the focus after
                    ' either pick, whether or not anything was copied.
                    ffrm.MskFDATE.Select()
            End Select
            ' This line is reached only when no branch threw. It runs for every form27list value,
            ' including codes with no matching case.
            Me.Close()
        Catch ex As Exception
            ' Passing True asks the trace for file and line data, which is where the value cut out
            ' on the next line comes from.
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString()), "", Err.Number, Trim(Strings.Right(st.ToString(), Len(st.ToString()) - st.ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

#End Region
End Class
