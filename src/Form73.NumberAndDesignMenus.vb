' Handles the number box, the grid-design menus and the item grid's shortcut keys on this screen.
' TXTNO_LostFocus checks a number typed in new mode against SalInv rows with the same origin type
' 032, form Tag and location code, and puts the next serial in its place when the number is taken.
' SaveDsMenu stores each grid column's layout in the design table DesDelvVou. The re-design item
' hands Form85 the same file and table names and makes the form's controls movable and resizable.
' DGV1_KeyUp shows an item's opening balance in Form66 (F4), reopens the cell editor (Backspace),
' copies from the row above (F3) and adds or compacts rows (Down).
Imports System.Reflection
Imports MoveResizeControl

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' In new mode a typed number that another document of this type already uses is replaced
    ''' by the next free serial, as the voucher screens (Form39) do.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            ' Only new mode (BTN_STAT 1) with the number box on show is checked; in edit and
            ' review modes the stored number is kept as it is.
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            ' The location code is LOC_TYPE followed by GetLocNo(LOC_TYPE), the same key SAVEE and
            ' IMPORTDATA use, so the check sees exactly the rows those methods write and read for
            ' this location.
            Dim DUPLICATE As Boolean = vou_DUPLICATE_NO(" SalInv" & Brn_NO & " ", "032", Trim(Me.Tag), Val(TXTNO.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            If DUPLICATE = True Then
                ' The box is cleared after the message closes, and the next line fills it with the
                ' next free serial for this type and location.
                MsgBox(MSGS73(10), MsgBoxStyle.Critical, MSG_GENRAL(0)) : TXTNO.Text = ""
                TXTNO.Text = SERIAL_VOU("SalInv" & Brn_NO & " ", "032", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                ' Focus goes back to the number box so the user sees the replacement before moving
                ' on.
                TXTNO.Select()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Stores the current layout of DGV1 in the design table so the grid opens the same way next
    ''' time.
    ''' </summary>
    Private Sub SaveDsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        Try
            For ZX As Integer = 0 To Me.DGV1.ColumnCount - 1
                ' Save_Grid_Des is called once per column index, from 0 to ColumnCount - 1, with
                ' DesDelvVou as both the design file and the table name.
                Save_Grid_Des("DesDelvVou", "DesDelvVou", ZX, Me.DGV1, 1, -1)
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Opens the re-design window (Form85) for this screen and makes its controls movable and
    ''' resizable, as Form71 does; the mode buttons stay fixed.
    ''' </summary>
    Private Sub ReDesWindowTSM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReDesWindow73TSM.Click
        ' The list is rebuilt from FindAllChildren on each use, so it holds the controls the form
        ' has now.
        oList73.Clear()
        oList73 = FindAllChildren(Me)
        ' Form85 receives this form's name and the design file and table names, which tell it
        ' which screen and which design rows it is editing.
        Form85.BringToFront()
        Form85.TopMost = True
        Form85.TxtTFormName.Text = Me.Name
        Form85.TxtDsnFile.Text = "DesDelvVou"
        Form85.TxtDsnTbl.Text = "DesDelvVou"
        Form85.Show()
        ' The controls are bound only the first time this item is used; they stay bound until the
        ' window closes.
        Dim Bound73 As Boolean = worker.boundControls.Count > 0
        For Each myObj In oList73
            ' Every control is enabled on each pass, even when binding is skipped, so controls
            ' disabled by the current mode can still be moved.
            myObj.Enabled = True
            If Bound73 Then Continue For
            ' The seven mode and action buttons are passed over and keep their place.
            If Not (Trim(myObj.Name) = "BtnNew" Or Trim(myObj.Name) = "BtnEdit" Or Trim(myObj.Name) = "BtnDelete" Or Trim(myObj.Name) = "BtnReview" Or Trim(myObj.Name) = "BtnSave" Or Trim(myObj.Name) = "Btnprint" Or Trim(myObj.Name) = "BtnExit") Then
                ' Labels and check boxes are wrapped in a ResizeableControl; every other control
                ' is added to worker.boundControls together with its parent.
                If TypeOf (myObj) Is Label Or TypeOf (myObj) Is CheckBox Then
                    rc73 = New ResizeableControl(myObj)
                Else
                    worker.boundControls.Add(New controlHandler.boundControl(myObj.Parent, myObj))
                End If
            End If
        Next
        ' bindControls runs on every use, also when the list of bound controls is not changed.
        worker.bindControls()
    End Sub

    ''' <summary>
    ''' Shortcut keys on the item grid, handled after the key is released; F4 is checked first and
    ''' leaves at once.
    ''' </summary>
    Private Sub DGV1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyUp

        Try
            If e.KeyCode = Keys.F4 Then
                ' F4 needs an item number in column 1 of the current row; for a blank, DBNull or
                ' missing value nothing happens.
                If (DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value IsNot Nothing AndAlso _
                         DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value IsNot System.DBNull.Value AndAlso _
                         Not String.IsNullOrEmpty(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString)) = False Then Exit Sub

                ' Form66's grid is set up for this branch and then filled from the branch's
                ' warehouse file WHS<Brn_NO>.Mdb with the opening balance of that item.
                Call DGVItmOpPrepare(Form66.DGV1, Brn_NO)
                GetItmOpenBalanceForDgv(DATA_PATH & "\WHS" & Brn_NO & ".Mdb", DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString, Form66.DGV1)
                ' The MDI parent is disabled while Form66 is open; this handler does not enable it
                ' again.
                Me.MdiParent.Enabled = False
                Form66.Show()

                Exit Sub
            End If
            ' Backspace puts the caret at the end of C1, and mouse_Dclick_dgv1 then opens the
            ' editor over the current cell, loading C1 from the cell and selecting its text.
            If e.KeyCode = Keys.Back Then
                If (e.KeyCode = Keys.Back) Then
                    C1.Text = (C1.Text)
                    C1.SelectionStart = Strings.Len(C1.Text)
                End If
                mouse_Dclick_dgv1()
            Else
                If e.KeyCode = Keys.F3 Then

                    ' F3 copies from the row above. Above column 4 only the current column is
                    ' copied: on row 3, column 7, the cell takes row 2's column 7. Row 0 has no
                    ' row above and stays unchanged.
                    If DGV1.CurrentCell.ColumnIndex > 4 Then
                        If DGV1.CurrentRow.Index > 0 Then DGV1.CurrentCell.Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(DGV1.CurrentCell.ColumnIndex).Value
                    ElseIf DGV1.CurrentCell.ColumnIndex = 1 Or DGV1.CurrentCell.ColumnIndex = 2 Then
                        ' Columns 1 and 2 are copied as a pair and the totals are worked out
                        ' again; columns 3 and 4 are also copied as a pair, but without
                        ' recalculating.
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(1).Value
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(2).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(2).Value
                        TOT_DBCR()
                    ElseIf DGV1.CurrentCell.ColumnIndex = 3 Or DGV1.CurrentCell.ColumnIndex = 4 Then
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(3).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(3).Value
                        If DGV1.CurrentRow.Index > 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value = DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(4).Value
                    End If

                Else
                    ' F4 has already left the method, so this branch does nothing.
                    If e.KeyCode = Keys.F4 Then
                    ElseIf e.KeyCode = Keys.Down Then
                        '-----------چود لاضافه سطر جديد اذا كان اخر سطر
                        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 And Not Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value) = "" Then
                            DGV1.Rows.Add()
                        End If
                        ' When the last row has an item and the row before it is blank in columns
                        ' 1 and 2, the last row's values move up into that row and the last row is
                        ' cleared. With 5 rows, row 3 blank and row 4 filled, row 4's values go to
                        ' row 3 and row 4 is left empty.
                        If Not Trim(DGV1.Rows(DGV1.RowCount - 1).Cells(1).Value) = "" Then
                            If Trim(DGV1.Rows(DGV1.RowCount - 2).Cells(1).Value) = "" And Trim(DGV1.Rows(DGV1.RowCount - 2).Cells(2).Value) = "" Then
                                For I = 0 To DGV1.ColumnCount - 1
                                    DGV1.Rows(DGV1.RowCount - 2).Cells(I).Value = DGV1.Rows(DGV1.RowCount - 1).Cells(I).Value
                                    DGV1.Rows(DGV1.RowCount - 1).Cells(I).Value = ""
                                Next
                            End If
                        End If

                    End If
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Strings.Right(st.ToString(), Strings.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
