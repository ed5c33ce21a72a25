' Provides a searchable grid: text typed in TXTSEARCH filters DGV1 rows on the column chosen in
' CombBrn, and the arrow keys step through only the visible rows. BtnDn and BtnUp run DGVSearch
' forwards or backwards from EndSearchRow. DGVSearch matches by prefix, exact value or substring,
' depending on which radio button is checked. Enter in the text box and a double-click on a cell
' both call B3_Click. Get27Docno maps numeric codes to three-digit code strings, and every handler
' sends caught exceptions to ERROR_CODE.
Partial Public Class Form27
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' EndSearchRow holds the index of the last row DGVSearch matched and is where the up and down
  ''' buttons start their next search; it stays unchanged when a search finds nothing, so a repeated
  ''' press starts from the same place.
  ''' </summary>
  Dim LASTROW, PREVIEWROW, EndSearchRow As Integer

  ''' <summary>
  ''' R1, R2 and R3 pick DGVSearch's match mode: R1 is an exact match, R2 a prefix match and R3 a
  ''' substring match.
  ''' </summary>
  Friend WithEvents R3 As System.Windows.Forms.RadioButton
  Friend WithEvents R2 As System.Windows.Forms.RadioButton
  Friend WithEvents R1 As System.Windows.Forms.RadioButton
  Friend WithEvents l1 As System.Windows.Forms.Label
  Friend WithEvents L2 As System.Windows.Forms.Label
  ''' <summary>
  ''' The searched grid column is CombBrn.SelectedIndex + 1, so combo item 0 maps to grid column 1.
  ''' </summary>
  Friend WithEvents CombBrn As System.Windows.Forms.ComboBox
  Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
  Friend WithEvents Lbl2 As System.Windows.Forms.Label

  ''' <summary>
  ''' Codes are paired (for example 6910 and 6911 both give "004"), except 7710, which has no
  ''' partner. Codes not listed leave T27DESC at its initial value. With no declared return type the
  ''' function returns Object, and after a caught exception it returns Nothing.
  ''' </summary>
  Private Function Get27Docno(ByVal T27DocNo As Integer)
    Try
      Dim T27DESC As String = ""
      Select Case T27DocNo
        Case 0
          T27DESC = "003"
        Case 6010, 6011
          T27DESC = "003"
        Case 6910, 6911
          T27DESC = "004"
        Case 1
          T27DESC = "004"
        Case 7010, 7011
          T27DESC = "005"
        Case 7110, 7111
          T27DESC = "006"
        Case 7210, 7211
          T27DESC = "051"
        Case 7310, 7311
          T27DESC = "032"
        Case 7410, 7411
          T27DESC = "011"
        Case 7510, 7511
          T27DESC = "012"
        Case 7610, 7611
          T27DESC = "013"
        Case 7710
          T27DESC = "014"
        Case 7810, 7811
          T27DESC = "052"
        Case 7910, 7911
          T27DESC = "031"
        Case 1810, 1811
          T27DESC = "033"
      End Select
      Get27Docno = T27DESC
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ' ERROR_CODE receives the message, "form title:method name", the error number and the
      ' stack-trace text after its last lowercase "e".
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Function

  Private Sub TXTSEARCH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TXTSEARCH.KeyDown
    Try
      ' G walks row indexes away from the selected row, skipping rows hidden by the text filter.
      Dim G As Integer
      If DGV1.RowCount = 0 Then Exit Sub
      If DGV1.SelectedRows.Count = 0 Then Exit Sub
      ' This needs a selected row. An empty grid or no selection exits before this line.
      G = DGV1.SelectedRows(0).Index
      ' Down moves to the nearest visible row below. For example, with row 2 selected and rows 3
      ' and 4 hidden, G goes 2, 3, 4, then row 5 is selected and Lbl2 shows 5. The loop also stops
      ' when it reaches the last row.
      If e.KeyCode = Keys.Down Then
        If DGV1.SelectedRows(0).Index = DGV1.RowCount - 1 Then Exit Sub
        While True
          If DGV1.Rows(G + 1).Visible = True Then
            Lbl2.Text = G + 1
            DGV1.Rows(G + 1).Selected = True
            Exit While
          Else
            If G + 1 = DGV1.RowCount - 1 Then Exit While
          End If
          G += 1
        End While
      ElseIf e.KeyCode = Keys.Up Then
        ' Up mirrors Down, searching toward row 0. The While condition stops it before G - 1
        ' becomes negative.
        If DGV1.SelectedRows(0).Index = 0 Then Exit Sub
        While G <> 0
          If DGV1.Rows(G - 1).Visible = True Then
            Lbl2.Text = G - 1
            DGV1.Rows(G - 1).Selected = True
            Exit While
          Else
            If G = 0 Then Exit While
          End If
          G -= 1
        End While
      End If
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  Private Sub TXTSEARCH_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TXTSEARCH.KeyPress
    Try
      ' Enter runs the same action as double-clicking a cell.
      If e.KeyChar = Convert.ToChar(Keys.Return) Then
        B3_Click(sender, e)
      End If
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  Private Sub TXTADDRESS_TextChanged(sender As System.Object, e As System.EventArgs) Handles TXTSEARCH.TextChanged
    Try
      ' Each text change re-filters DGV1 on the chosen column, then selects the first row still
      ' visible. GetFirstRow returns -1 when no row is visible, and that case selects nothing.
      showHideRowsByObject(TXTSEARCH, DGV1, CombBrn.SelectedIndex + 1)
      Dim as1 As DataGridViewRowCollection = DGV1.Rows
      Dim FirstVisible As Integer = as1.GetFirstRow(DataGridViewElementStates.Visible)
      If FirstVisible <> -1 Then DGV1.Rows(FirstVisible).Selected = True
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  Private Sub B2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDn.Click
    Try
      ' The forward search starts one row after the last match. When that row would be past the
      ' end, only a message is shown. L2 then shows the row count and EndSearchRow.
      If EndSearchRow + 1 >= DGV1.RowCount Then
        MsgBox("نهاية البحث")
      Else
        DGVSearch(EndSearchRow + 1, 1, 1)
      End If
      L2.Text = "rows =" & DGV1.RowCount & " E=" & EndSearchRow
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  Private Sub B1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUp.Click
    Try
      ' The backward search starts one row before the last match. When the last match is row 0,
      ' there is nothing earlier to search.
      If EndSearchRow = 0 Then
        MsgBox("بدايه البحث")
      Else
        DGVSearch(EndSearchRow - 1, -1, 1)
      End If
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  ''' <summary>
  ''' SStep is 1 or -1 and sets the direction. EndSearch is the last row going forward or row 0
  ''' going back. UpDnCase 1 shows a message when the scan reaches EndSearch without a match;
  ''' UpDnCase 0 instead removes the last character of the search text. For example, with 10 rows
  ''' and EndSearchRow 3, a forward call scans rows 4 to 9 and a match at 6 sets EndSearchRow to 6.
  ''' If StartSearch is already past EndSearch, the loop does not run.
  ''' </summary>
  Private Sub DGVSearch(ByVal StartSearch As Integer, ByVal SStep As Integer, ByVal UpDnCase As Integer)
    Try
      Dim EndSearch As Integer

      ' Blank or whitespace-only search text exits without changing EndSearchRow or the selection.
      If Trim(TXTSEARCH.Text) = "" Then
        Exit Sub
      End If

      EndSearch = DGV1.RowCount - 1
      If SStep = -1 Then EndSearch = 0

      LASTROW = 0
      PREVIEWROW = 0
      Dim T As Integer
      Dim SearchString As String
      SearchString = Trim(TXTSEARCH.Text)

      If R2.Checked = True Then

        ' The first row whose trimmed cell text starts with the trimmed search text is selected
        ' and scrolled to the top if it is not on screen. Exit Sub then skips the trimming and
        ' caret code below, so that code runs only after a miss.
        For T = StartSearch To EndSearch Step SStep
          If Trim(DGV1.Rows(T).Cells(CombBrn.SelectedIndex + 1).Value.ToString).StartsWith(Trim(TXTSEARCH.Text)) Then
            DGV1.Rows(T).Selected = True
            If DGV1.Rows(T).Displayed = False Then
              DGV1.FirstDisplayedScrollingRowIndex = T
            End If
            LASTROW = T
            EndSearchRow = T
            Exit Sub
          ElseIf T = EndSearch Then
            If UpDnCase = 1 Then
              If EndSearch <> 0 Then
                MsgBox("نهاية البحث" & vbCrLf & "End of the search")
              Else
                MsgBox("بداية البحث" & vbCrLf & "End of the search")
              End If
            End If
            Exit For
          End If
        Next T

        ' In UpDnCase 0 a failed prefix search drops the last typed character, so the text keeps
        ' the longest prefix that matched.
        If UpDnCase = 0 Then
          If Len(TXTSEARCH.Text) <> 0 Then
            TXTSEARCH.Text = Microsoft.VisualBasic.Left(Trim(TXTSEARCH.Text), Len(TXTSEARCH.Text) - 1)
          End If
        End If
        ' The caret goes back to the end of the text box so typing continues after the last
        ' character.
        TXTSEARCH.SelectionStart = Len(TXTSEARCH.Text) + 1

      ElseIf R1.Checked = True Then

        For T = StartSearch To EndSearch Step SStep
          ' The exact mode compares the whole trimmed cell value with the trimmed search text, so
          ' a partial match is not enough.
          If Trim(Trim(DGV1.Rows(T).Cells(CombBrn.SelectedIndex + 1).Value)) = SearchString Then
            DGV1.Rows(T).Selected = True
            If DGV1.Rows(T).Displayed = False Then DGV1.FirstDisplayedScrollingRowIndex = T
            LASTROW = T
            EndSearchRow = T
            Exit Sub
          ElseIf T = EndSearch Then
            If UpDnCase = 1 Then
              If EndSearch <> 0 Then
                MsgBox("نهاية البحث" & vbCrLf & "End of the search")
              Else
                MsgBox("بداية البحث" & vbCrLf & "End of the search")
              End If
            End If
            Exit For
          End If
        Next T

        TXTSEARCH.SelectionStart = Len(TXTSEARCH.Text) + 1
        ' This is reached only after no row matched, and it clears the highlight on the grid's
        ' current row.
        DGV1.CurrentRow.Selected = False

      ElseIf R3.Checked = True Then

        For T = StartSearch To EndSearch Step SStep
          ' The substring mode accepts a match anywhere in the trimmed cell text. After a miss, l1
          ' shows the search text that remains.
          If Trim(Trim(DGV1.Rows(T).Cells(CombBrn.SelectedIndex + 1).Value).ToString).Contains(Trim(TXTSEARCH.Text)) Then
            DGV1.Rows(T).Selected = True
            If DGV1.Rows(T).Displayed = False Then
              DGV1.FirstDisplayedScrollingRowIndex = T
            End If
            LASTROW = T
            EndSearchRow = T
            Exit Sub
          ElseIf T = EndSearch Then
            If UpDnCase = 1 Then
              If EndSearch <> 0 Then
                MsgBox("نهاية البحث" & vbCrLf & "End of the search")
              Else
                MsgBox("بداية البحث" & vbCrLf & "End of the search")
              End If
            End If
            Exit For
          End If
        Next T

        If UpDnCase = 0 Then
          If Len(TXTSEARCH.Text) <> 0 Then
            TXTSEARCH.Text = Microsoft.VisualBasic.Left(Trim(TXTSEARCH.Text), Len(TXTSEARCH.Text) - 1)
          End If
        End If
        TXTSEARCH.SelectionStart = Len(TXTSEARCH.Text) + 1
        l1.Text = Trim(TXTSEARCH.Text)
      End If
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  Private Sub DGV1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellClick

  End Sub

  ''' <summary>
  ''' A double-click on a cell runs B3_Click, the same as pressing Enter in the search box.
  ''' </summary>
  Private Sub DGV1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
    Try
      B3_Click(sender, e)
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  Private Sub TXTSEARCH_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TXTSEARCH.KeyUp
    Try
      If e.KeyCode = Keys.Enter Then
      End If
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub

  Private Sub B4_Click(sender As System.Object, e As System.EventArgs) Handles B4.Click
    Try
      ' MDIParent1 is re-enabled and focused before this form closes, so control returns to it.
      MDIParent1.Enabled = True
      MDIParent1.Select()
      Me.Close()
    Catch ex As Exception
      Dim st As New StackTrace(ex, True)
      ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Try
  End Sub
End Class
