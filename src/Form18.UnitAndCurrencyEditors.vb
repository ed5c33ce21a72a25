' Maps a grid row's typed unit to one of the item's five stored units and conversion factors, and
' runs the currency dropdown that floats over grid DGV1. UnitInfo reads the item's record through
' ADODB on the SqlProviderStr connection and writes the unit name to column 5 and its factor to
' column 26. If no unit matches, it opens the Form27 picker instead. The currency combo commits
' its value with Enter, Down arrow or Escape. Enter then moves selection to the next editable
' visible cell and calls mouse_Dclick_dgv1, the same routine a grid double-click runs. Every
' handler sends exceptions to ERROR_CODE with the form caption, the method name and the tail of
' the stack trace.
Imports ADODB
Imports System.Data.SqlClient
Imports System.Drawing.Bitmap
Imports Zen.Barcode

Partial Public Class Form18
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Uses the first record of the item in itms plus Brn_NO, ordered by Dnum. If column 5 holds a
    ''' number from 1 to 5, that number picks the slot ItmUNITn/ItmUnitFn. Otherwise UnitName is
    ''' searched as a substring of slots 1 to 5 in order, so the first containing slot wins. For
    ''' example, typing "2" where ItmUNIT2 is "Box" and ItmUnitF2 is 12 gives "Box" and 12 formatted
    ''' to DECIMAL_NO decimals. A blank factor gives 1.
    ''' </summary>
    Function UnitInfo(ByVal ItmNo As String, ByVal UnitName As String)

        Try

            ' ItmNoForUnits is taken from grid column 1, not from the ItmNo argument, and stays
            ' empty when that cell is blank.
            ItmNoForUnits = ""
            If Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString) <> "" Then
                ItmNoForUnits = Trim(DGV1.Rows(DGV1.CurrentRow.Index).Cells(1).Value.ToString)
                ' Returning here, before the connection is opened, leaves nothing to close.
                If Trim(UnitName) = "" Then Exit Function
                Dim ObjCOnnn As New Connection
                ObjCOnnn.Open(SqlProviderStr)
                ' The Finally closes the connection on every path, including the GoTo UnitDone
                ' exits and exceptions that then reach the outer Catch.
                Try
                Dim ObjRs As New ADODB.Recordset
                ' Doubling single quotes lets both values sit inside the quoted SQL literals
                ' below.
                Dim SafeItmNo As String = Replace(ItmNo, "'", "''")
                Dim SafeUnit As String = Replace(UnitName, "'", "''")
                With ObjRs
                    ' Cursor type 1 and lock type 2 are the ADODB keyset cursor and pessimistic
                    ' locking. Only the first row in Dnum order is examined below.
                    .Open("SELECT * from itms" & Brn_NO & " WHERE Itmno = '" & SafeItmNo & "' ORDER BY Dnum ASC", ObjCOnnn, 1, 2)
                    ' With no rows for the item, neither branch runs and control falls to the
                    ' second query, which then also finds nothing and opens the picker.
                    If .BOF And .EOF Then
                    Else
                        .MoveFirst()
                        ' Val turns text such as "Box" into 0, so it goes to the name search. A
                        ' value like 2.5 passes this range test but equals none of 1 to 5, so it
                        ' skips all branches and reaches the fallback query.
                        If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) > 0 And Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) <= 5 Then
                            ' A chosen slot with an empty unit name clears column 5 and resets the
                            ' factor to 1 rather than keeping the typed number.
                            If Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 1 Then
                                If Trim(.Fields("ItmUNIT1").Value.ToString) <> "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT1").Value.ToString)
                                    If Trim(.Fields("ItmUnitF1").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF1").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF1").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                ' Jumping to UnitDone skips the exact-match query and the picker,
                                ' since the unit is settled.
                                GoTo UnitDone
                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 2 Then
                                If Trim(.Fields("ItmUNIT2").Value.ToString) <> "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT2").Value.ToString)
                                    If Trim(.Fields("ItmUnitF2").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF2").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF2").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                GoTo UnitDone
                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 3 Then
                                If Trim(.Fields("ItmUNIT3").Value.ToString) <> "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT3").Value.ToString)
                                    If Trim(.Fields("ItmUnitF3").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF3").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF3").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                GoTo UnitDone
                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 4 Then
                                If Trim(.Fields("ItmUNIT4").Value.ToString) <> "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT4").Value.ToString)
                                    If Trim(.Fields("ItmUnitF4").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF4").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF4").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                GoTo UnitDone
                            ElseIf Val(DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value) = 5 Then
                                If Trim(.Fields("ItmUNIT5").Value.ToString) <> "" Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT5").Value.ToString)
                                    If Trim(.Fields("ItmUnitF5").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF5").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF5").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                Else
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                End If
                                GoTo UnitDone
                            End If
                        Else
                            ' Contains is case-sensitive and partial, so "Pc" matches "Pcs" in an
                            ' earlier slot before an exact "Pc" in a later one.
                            If Trim(.Fields("ItmUNIT1").Value.ToString) <> "" Then
                                If Trim(.Fields("ItmUNIT1").Value.ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT1").Value.ToString)
                                    If Trim(.Fields("ItmUnitF1").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF1").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF1").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    GoTo UnitDone
                                End If
                            End If
                            If Trim(.Fields("ItmUNIT2").Value.ToString) <> "" Then
                                If Trim(.Fields("ItmUNIT2").Value.ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT2").Value.ToString)
                                    If Trim(.Fields("ItmUnitF2").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF2").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF2").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    GoTo UnitDone
                                End If
                            End If
                            If Trim(.Fields("ItmUNIT3").Value.ToString) <> "" Then
                                If Trim(.Fields("ItmUNIT3").Value.ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT3").Value.ToString)
                                    If Trim(.Fields("ItmUnitF3").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF3").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF3").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    GoTo UnitDone
                                End If
                            End If
                            If Trim(.Fields("ItmUNIT4").Value.ToString) <> "" Then
                                If Trim(.Fields("ItmUNIT4").Value.ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT4").Value.ToString)
                                    If Trim(.Fields("ItmUnitF4").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF4").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF4").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    GoTo UnitDone
                                End If
                            End If
                            If Trim(.Fields("ItmUNIT5").Value.ToString) <> "" Then
                                If Trim(.Fields("ItmUNIT5").Value.ToString).Contains(UnitName) Then
                                    DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = Trim(.Fields("ItmUNIT5").Value.ToString)
                                    If Trim(.Fields("ItmUnitF5").Value.ToString) <> "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = FormatNumber(.Fields("ItmUnitF5").Value, DECIMAL_NO)
                                    If Trim(.Fields("ItmUnitF5").Value.ToString) = "" Then DGV1.Rows(DGV1.CurrentRow.Index).Cells(26).Value = 1
                                    GoTo UnitDone
                                End If
                            End If
                        End If

                    End If
                    ' Reached only when no slot settled the unit, including the case where the
                    ' item has no rows.
                    .Close()
                    ' This query tests exact equality against all five unit columns and all rows
                    ' of the item, not just the first record checked above.
                    .Open("SELECT * from itms" & Brn_NO & " WHERE Itmno = '" & SafeItmNo & "' And (ItmUNIT1 = '" & SafeUnit & "' or ItmUNIT2 = '" & SafeUnit & "'  or ItmUNIT3 = '" & SafeUnit & "' or ItmUNIT4 = '" & SafeUnit & "' or ItmUNIT5 = '" & SafeUnit & "') ORDER BY Dnum ASC", ObjCOnnn, 1, 2)
                    ' When even the exact query finds nothing, the grid position is saved and the
                    ' list selector is opened in mode 1802. The typed unit is erased.
                    If .BOF And .EOF Then
                        ' QS_ROWNO and QS_COLNO hold the cell the picker result belongs to,
                        ' because the grid's current cell can change while Form27 is open.
                        QS_ROWNO = DGV1.CurrentRow.Index
                        QS_COLNO = DGV1.CurrentCell.ColumnIndex
                        C1.Text = "" : C1.Visible = False
                        form27list = 1802
                        Form27.Show()
                        ' The MDI parent is disabled so the user works only in Form27 until it is
                        ' dismissed.
                        MdiParent.Enabled = False
                        DGV1.Rows(DGV1.CurrentRow.Index).Cells(5).Value = ""
                    End If
                    .Close()
UnitDone:
                End With
                Finally
                ObjCOnnn.Close()
                End Try
            End If
        Catch ex As Exception
            ' The text passed as the last argument is whatever follows the final letter "e" in the
            ' stack trace string, trimmed.
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function


    ''' <summary>
    ''' The rate from GetChangePrice for the selected currency name goes into column 12. CurrCharge
    ''' is called only after that cell holds the new value.
    ''' </summary>
    Private Sub CmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCurrency.SelectedIndexChanged
        Try
            DGV1.CurrentRow.Cells(12).Value = GetChangePrice(Trim(CmbCurrency.Text))
            CurrCharge(DGV1.CurrentRow.Index)
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' True only while the KeyDown handler below replays a Down arrow through CmbCurrency_KeyPress.
    ''' That is how KeyPress tells this case from a real key character.
    ''' </summary>
    Private m_CurrencyDownKey As Boolean

    ''' <summary>
    ''' The Down arrow raises no KeyPress of its own, so it is forwarded with character 0. That
    ''' character is neither Enter nor Escape, so the m_CurrencyDownKey branch runs. The key is then
    ''' marked handled.
    ''' </summary>
    Private Sub CmbCurrency_KeyDownArrow(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCurrency.KeyDown
        If e.KeyCode = Keys.Down Then
            m_CurrencyDownKey = True
            CmbCurrency_KeyPress(sender, New System.Windows.Forms.KeyPressEventArgs(ChrW(0)))
            m_CurrencyDownKey = False
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter writes the combo text into the current cell and hides the combo. For columns 3 and 4
    ''' it also looks the item up from C1's text. It then advances to the next cell the user may
    ''' edit.
    ''' </summary>
    Private Sub CmbCurrency_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CmbCurrency.KeyPress
        Try
            If e.KeyChar = Convert.ToChar(Keys.Enter) Then
                DGV1.CurrentCell.Value = CmbCurrency.Text
                CmbCurrency.Visible = False
                Dim iCol As Integer = DGV1.CurrentCell.ColumnIndex
                Dim iRow As Integer = DGV1.CurrentRow.Index
                If iCol = 3 And Trim(C1.Text) <> "" Then Itm_No(C1.Text)
                If iCol = 4 And Trim(C1.Text) <> "" Then ItmName_info(C1.Text)


                Dim I As Integer = 1
                Do
                    If (iCol + I) = DGV1.ColumnCount Then
                        ' On the last row a new row is added. Every cell of the current row is
                        ' copied into the row above it and then blanked.
                        If DGV1.CurrentRow.Index = DGV1.RowCount - 1 Then
                            DGV1.Rows.Add()
                            For J = 0 To DGV1.ColumnCount - 1
                                DGV1.Rows(DGV1.CurrentRow.Index - 1).Cells(J).Value = DGV1.Rows(DGV1.CurrentRow.Index).Cells(J).Value
                                DGV1.Rows(DGV1.CurrentRow.Index).Cells(J).Value = ""
                            Next J
                        End If
                        iCol = 0
                        I = 1
                        iRow = iRow + 1
                    End If
                    If DGV1.Rows(iRow).Cells(iCol + I).ReadOnly = False And DGV1.Rows(iRow).Cells(iCol + I).Visible = True Then
                        DGV1.Rows(iRow).Cells(iCol + I).Selected = True
                        Exit Do
                    End If
                    I = I + 1
                Loop
                ' The same routine a double-click runs is applied to the newly selected cell.
                mouse_Dclick_dgv1()
            ElseIf m_CurrencyDownKey Then
                CmbCurrency.Visible = False
                If DGV1.CurrentRow.Index = DGV1.Rows.Count - 1 Then
                    DGV1.Rows.Add()
                Else
                    DGV1.CurrentCell.Value = CmbCurrency.Text
                End If
                DGV1.Select()
                DGV1.Refresh()
            ElseIf e.KeyChar = Convert.ToChar(Keys.Escape) Then 'when escape
                CmbCurrency.Visible = False : CmbCurrency.Enabled = False
                DGV1.Select() : DGV1.Refresh()

            End If
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' A double-click runs the same cell routine used after Enter in the currency combo.
    ''' </summary>
    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        Try
            mouse_Dclick_dgv1()
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A click on the grid hides both floating editors and empties C1, so any uncommitted text in
    ''' them is dropped.
    ''' </summary>
    Private Sub DGV1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.Click
        Try
            If C1.Visible = True Then C1.Visible = False
            If CmbCurrency.Visible = True Then CmbCurrency.Visible = False
            If C1.Enabled = True Then C1.Enabled = False
            C1.Text = ""
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' m_EditingRow records which row owns the editing control each time the grid starts an edit.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGV1.EditingControlShowing
        Try
            m_EditingRow = DGV1.CurrentRow.Index
        Catch ex As Exception
            Dim st As Object = New StackTrace(ex, True)
            ERROR_CODE("'" + Err.Description + "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
