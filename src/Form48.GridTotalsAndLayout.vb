' Keeps the item rows of the DGV1 grid consistent: blank numeric cells get defaults, values are
' formatted to DECIMAL_NO places, column 9 is derived from columns 6, 7 and 8, column 13 from
' columns 9 and 12, column 6 is totalled into TxtAmntTot, and a row can be reset to blank
' defaults. The row methods address cells only by fixed position, so they depend on the grid's
' column order. Other handlers return focus to the grid on scroll, show PopUpMenu on right-click,
' pass each column to Save_Grid_Des and open Form27 after setting shared values. Each method
' catches its exceptions and reports them through ERROR_CODE.
Imports System
Imports ADODB
Imports System.Type
Imports System.Reflection
Imports System.Windows.Forms
Partial Public Class Form48
    Inherits System.Windows.Forms.Form

    '############################################################################
    Private Sub CalAmount(ByVal TRowno As Integer)
        ' Normalizes the numeric cells of row TRowno, but only while the grid's current cell is in
        ' column 6, 7, 8, 9, 12 or 13; a current cell in any other column leaves the row
        ' untouched. The column test comes from CurrentCell while the writes go to TRowno.
        ' Non-blank cells are rewritten through FormatNumber to DECIMAL_NO places. Blank ones get
        ' a default: 1 for columns 6 and 12, and 0 for columns 7, 8, 9 and 13.
        Try
            If Me.DGV1.CurrentCell.ColumnIndex = 6 Or Me.DGV1.CurrentCell.ColumnIndex = 7 _
                Or Me.DGV1.CurrentCell.ColumnIndex = 8 Or Me.DGV1.CurrentCell.ColumnIndex = 9 Or Me.DGV1.CurrentCell.ColumnIndex = 12 Or Me.DGV1.CurrentCell.ColumnIndex = 13 Then
                'CURR
                If Trim(Me.DGV1.Rows(TRowno).Cells(6).Value) <> "" Then
                    Me.DGV1.Rows(TRowno).Cells(6).Value = FormatNumber(DGV1.Rows(TRowno).Cells(6).Value, DECIMAL_NO)
                Else
                    Me.DGV1.Rows(TRowno).Cells(6).Value = 1
                End If
                'CASH DS
                If Trim(Me.DGV1.Rows(TRowno).Cells(16).Value) <> "" Then
                    ' Columns 16 to 18 get their own non-blank value back without formatting, so
                    ' only a blank cell changes, becoming 1; a row prepared by PrepEmptyRpw
                    ' therefore ends up with 1 in all three.
                    Me.DGV1.Rows(TRowno).Cells(16).Value = DGV1.Rows(TRowno).Cells(16).Value
                Else
                    Me.DGV1.Rows(TRowno).Cells(16).Value = 1
                End If
                If Trim(Me.DGV1.Rows(TRowno).Cells(17).Value) <> "" Then
                    Me.DGV1.Rows(TRowno).Cells(17).Value = DGV1.Rows(TRowno).Cells(17).Value
                Else
                    Me.DGV1.Rows(TRowno).Cells(17).Value = 1
                End If
                If Trim(Me.DGV1.Rows(TRowno).Cells(18).Value) <> "" Then
                    Me.DGV1.Rows(TRowno).Cells(18).Value = DGV1.Rows(TRowno).Cells(18).Value
                Else
                    Me.DGV1.Rows(TRowno).Cells(18).Value = 1
                End If
                'DIS%
                If Trim(Me.DGV1.Rows(TRowno).Cells(7).Value.ToString) <> "" Then
                    Me.DGV1.Rows(TRowno).Cells(7).Value = FormatNumber(DGV1.Rows(TRowno).Cells(7).Value, DECIMAL_NO)
                Else
                    Me.DGV1.Rows(TRowno).Cells(7).Value = 0
                End If
                'VAT%
                If Trim(Me.DGV1.Rows(TRowno).Cells(8).Value) <> "" Then
                    Me.DGV1.Rows(TRowno).Cells(8).Value = FormatNumber(DGV1.Rows(TRowno).Cells(8).Value, DECIMAL_NO)
                Else
                    Me.DGV1.Rows(TRowno).Cells(8).Value = 0
                End If
                'AMOUNT
                If Trim(Me.DGV1.Rows(TRowno).Cells(9).Value.ToString) <> "" Then
                    Me.DGV1.Rows(TRowno).Cells(9).Value = FormatNumber(DGV1.Rows(TRowno).Cells(9).Value, DECIMAL_NO)
                Else
                    Me.DGV1.Rows(TRowno).Cells(9).Value = 0
                End If
                'VOLUME
                If Trim(Me.DGV1.Rows(TRowno).Cells(12).Value) <> "" Then
                    ' A 0 written by PrepEmptyRpw is not blank, so it stays 0 here and is only
                    ' reformatted; the default of 1 applies only to an empty cell.
                    Me.DGV1.Rows(TRowno).Cells(12).Value = FormatNumber(DGV1.Rows(TRowno).Cells(12).Value, DECIMAL_NO)
                Else
                    Me.DGV1.Rows(TRowno).Cells(12).Value = 1
                End If
                'PRICE PER VOLUME
                If Trim(Me.DGV1.Rows(TRowno).Cells(13).Value) <> "" Then
                    Me.DGV1.Rows(TRowno).Cells(13).Value = FormatNumber(DGV1.Rows(TRowno).Cells(13).Value, DECIMAL_NO)
                Else
                    Me.DGV1.Rows(TRowno).Cells(13).Value = 0
                End If
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Recomputes the totals boxes: TxtAmntTot gets the column 6 sum and TxtItmQnt gets
    ''' DGV1.RowCount. RowCount includes the new-row placeholder when the grid shows one, so with
    ''' three filled rows plus the placeholder the sum covers three rows while the count reads 4.
    ''' Cell values are added by late binding, so formatted strings are converted to Double before
    ''' adding.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            Dim TOTALAMNT As Double = 0
            Dim TOTCREDITAMNT As Double = 0
            Dim TOTAMTDISCNT As Double = 0
            Dim TOTVATAMT As Double = 0
            ' Sums column 6 over every row but the new-row placeholder (under Mono a value set on
            ' it is not kept while CellValueChanged still fires, which would call this again
            ' without end). Blank cells are written back as 0, so totalling changes the grid. For
            ' example, 2 and 3.5 total 5.5.
            For I As Integer = 0 To DGV1.RowCount - 1
                If DGV1.Rows(I).IsNewRow Then Continue For
                If Trim(DGV1.Rows(I).Cells(6).Value) = "" Then DGV1.Rows(I).Cells(6).Value = 0 'CURR
                TOTALAMNT = TOTALAMNT + DGV1.Rows(I).Cells(6).Value
            Next
            Me.TxtAmntTot.Text = TOTALAMNT
            Me.TxtItmQnt.Text = Me.DGV1.RowCount
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Returns the Index of the column whose DisplayIndex is one past CurColDisplayIndex, so moving
    ''' follows on-screen order rather than column order. For example, if column 12 is shown at
    ''' DisplayIndex 3, passing 2 returns 12. When no column has that DisplayIndex, as after the
    ''' last position, CURR_COL_INDEX keeps its initial 0 and 0 is returned. The function declares
    ''' no return type, so the result is an Object.
    ''' </summary>
    Private Function selectnextcol(ByVal CurColDisplayIndex As Integer, ByVal TCurrRow As Integer)
        Try
            Dim Z1 As Integer
            Dim CURR_COL_INDEX As Integer
            For Z1 = 0 To Me.DGV1.ColumnCount - 1
                If Me.DGV1.Columns(Z1).DisplayIndex = CurColDisplayIndex + 1 Then
                    CURR_COL_INDEX = Me.DGV1.Columns(Z1).Index
                    Exit For
                End If
            Next
            selectnextcol = CURR_COL_INDEX
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Try
        End Try
    End Function
    ''' <summary>
    ''' Resets cells 0 to 26 of row TRowNo: text columns become empty strings, column 6 becomes 1,
    ''' and columns 7, 8, 9, 12, 13, 19 and 20 become 0. Unlike CalAmount and CurrCharge, which turn
    ''' a blank column 12 into 1, this sets it to 0. A grid with fewer than 27 columns throws
    ''' partway through; cells already written keep their new values and the error is logged.
    ''' </summary>
    Private Sub PrepEmptyRpw(ByVal TRowNo As Integer)
        Try
            Me.DGV1.Rows(TRowNo).Cells(0).Value = ""  'SERIES CD
            Me.DGV1.Rows(TRowNo).Cells(1).Value = "" ' ProcNo
            Me.DGV1.Rows(TRowNo).Cells(2).Value = ""  'I_CODE
            Me.DGV1.Rows(TRowNo).Cells(3).Value = ""  'BARCODE
            Me.DGV1.Rows(TRowNo).Cells(4).Value = ""  'C_NAME
            Me.DGV1.Rows(TRowNo).Cells(5).Value = ""  'C_CODE
            Me.DGV1.Rows(TRowNo).Cells(6).Value = 1 'CURR
            Me.DGV1.Rows(TRowNo).Cells(7).Value = 0 'DIS%
            Me.DGV1.Rows(TRowNo).Cells(8).Value = 0 'VAT%
            Me.DGV1.Rows(TRowNo).Cells(9).Value = 0  'AMOUNT
            Me.DGV1.Rows(TRowNo).Cells(10).Value = "" 'SAT
            Me.DGV1.Rows(TRowNo).Cells(11).Value = ""  'UNIT NAME
            Me.DGV1.Rows(TRowNo).Cells(12).Value = 0 'VOLUME
            Me.DGV1.Rows(TRowNo).Cells(13).Value = 0  'PRICE PER VOLUME
            Me.DGV1.Rows(TRowNo).Cells(14).Value = ""  'REMARK
            Me.DGV1.Rows(TRowNo).Cells(15).Value = ""
            Me.DGV1.Rows(TRowNo).Cells(16).Value = "" 'CS BC NAME
            Me.DGV1.Rows(TRowNo).Cells(17).Value = "" 'CS BC CODE
            Me.DGV1.Rows(TRowNo).Cells(18).Value = "" 'CC BC NAME
            Me.DGV1.Rows(TRowNo).Cells(19).Value = 0  'UNIT CODE
            Me.DGV1.Rows(TRowNo).Cells(20).Value = 0   'UNIT QNT
            Me.DGV1.Rows(TRowNo).Cells(21).Value = ""   'JOB NAME
            Me.DGV1.Rows(TRowNo).Cells(22).Value = ""   'JOB CODE
            Me.DGV1.Rows(TRowNo).Cells(23).Value = ""   'GRANT NAME
            Me.DGV1.Rows(TRowNo).Cells(24).Value = "" 'GRANT CODE
            Me.DGV1.Rows(TRowNo).Cells(25).Value = "" 'POSID
            Me.DGV1.Rows(TRowNo).Cells(26).Value = "" 'SN NO

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Fills blank cells with formatted defaults, sets column 9 to column 6 times column 7, reduced
    ''' by column 8 percent when column 8 is not zero, then sets column 13 to column 9 divided by
    ''' column 12. Example: 2, 50 and 10 in columns 6, 7 and 8 give 100 - (100 / 100) * 10 = 90 in
    ''' column 9; with 3 in column 12, column 13 becomes 30, each formatted to DECIMAL_NO places. No
    ''' return value is set, so callers receive Nothing.
    ''' </summary>
    Private Function CurrCharge(ByVal CurrRowNo As Integer)
        Try
            If Trim(DGV1.Rows(CurrRowNo).Cells(6).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(6).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(7).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(7).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(8).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(9).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(0, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(12).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(12).Value = FormatNumber(1, DECIMAL_NO)
            If Trim(DGV1.Rows(CurrRowNo).Cells(13).Value) = "" Then DGV1.Rows(CurrRowNo).Cells(13).Value = FormatNumber(0, DECIMAL_NO)
            ' Column 9 is always overwritten from columns 6 and 7 at this point, so any amount
            ' typed into column 9 is replaced.
            DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' The cells hold FormatNumber strings, and late-bound comparison and arithmetic turn
            ' them back into numbers; the empty Then branch lets a zero column 8 keep the plain
            ' product.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value) = "" Or DGV1.Rows(CurrRowNo).Cells(8).Value = 0 Then
            Else
                DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(9).Value - ((DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value) / 100) * DGV1.Rows(CurrRowNo).Cells(8).Value, DECIMAL_NO)
            End If
            ' When Val reads column 8 as 0, column 9 is set to the plain product again, the same
            ' value computed before the column 8 check.
            If Trim(DGV1.Rows(CurrRowNo).Cells(8).Value.ToString) <> "" And Val(DGV1.Rows(CurrRowNo).Cells(8).Value) = 0 Then DGV1.Rows(CurrRowNo).Cells(9).Value = FormatNumber(DGV1.Rows(CurrRowNo).Cells(6).Value * DGV1.Rows(CurrRowNo).Cells(7).Value, DECIMAL_NO)
            ' This step reads and writes the grid's current row, not CurrRowNo, so it updates
            ' column 13 of CurrRowNo only when that row is current. A zero column 12, such as one
            ' left by PrepEmptyRpw, skips the division and leaves column 13 unchanged.
            If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value) <> 0 Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(13).Value = FormatNumber(DGV1.Rows(DGV1.CurrentRow.Index).Cells(9).Value / DGV1.Rows(DGV1.CurrentRow.Index).Cells(12).Value, DECIMAL_NO)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            ' Records which row owns the editor being shown; m_EditingRow keeps that index even
            ' after CurrentRow later moves, until the next editor appears.
            m_EditingRow = Me.DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    '#########################################################################################
    Private Sub DGV1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DGV1.Scroll
        Try
            ' Gives keyboard focus back to the grid whenever it scrolls.
            Me.DGV1.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Form4_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Handles presses on the form's own surface; presses on the grid or other child controls raise
    ''' those controls' events instead. A right-click clears the grid's selection and shows
    ''' PopUpMenu at MousePosition, which gives the cursor position in screen coordinates.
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
    '###################################################################################
    Private Sub MskFDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFDATE.GotFocus
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub ButonsSize()
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Try
        End Try
    End Sub
    Private Sub TxtGregNo_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Calls Save_Grid_Des once per column index, 0 through ColumnCount - 1, with the same names
    ''' and flags each time, so a 27-column grid makes 27 calls. An exception stops the loop, and
    ''' columns after the failing one are not passed.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveDsMenu.Click
        Try
            Dim ZX As Integer
            For ZX = 0 To Me.DGV1.ColumnCount - 1
                Call Save_Grid_Des("DesperMaint", "DesperMaint", ZX, Me.DGV1, 1, -1) '1 SAVE
            Next
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Try
        End Try
    End Sub
    '---------------------------------------------
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        ' Sets form27list and form2701list before showing Form27, so both are in place when it
        ' opens, then disables the MDI parent, which blocks input to it and its child forms, this
        ' one included. If this form has no MDI parent, MdiParent is Nothing and the last step
        ' throws after Form27 is already shown; the error is then logged.
        Try
            form27list = 4802
            form2701list = Trim(Me.Tag)
            Form27.Show()
            Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
