' Handles keyboard, focus and label events on the form and filters grid rows by typed text.
' Pressing Enter in DGV1 runs the B3 click handler, painting and showing the form both return
' focus to TXTSEARCH, clicking Lbl2 copies the third cell of the first visible row into it, and
' showHideRowsByObject hides rows whose chosen column lacks the search text. Each non-empty
' handler catches exceptions and reports them to ERROR_CODE with the form title and method name.
Partial Public Class Form27
    Inherits System.Windows.Forms.Form

    Private Sub CombBrn_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombBrn.SelectedIndexChanged

    End Sub


    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter reuses B3's click logic, passing the key event arguments on as the click's
                ' arguments.
                B3_Click(sender, e)
            End If


        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try

            ' Paint fires on every redraw, so focus is pulled back to TXTSEARCH each time the form
            ' repaints.
            TXTSEARCH.Select()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form6_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            TXTSEARCH.Select()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Lbl2_Click(sender As Object, e As EventArgs) Handles Lbl2.Click
        Try
            Dim ROW As DataGridViewRowCollection = DGV1.Rows
            ' When no row is visible this returns -1, the indexer below then throws, and the catch
            ' reports it.
            Dim FIRST_ROW As Integer = ROW.GetFirstRow(DataGridViewElementStates.Visible)
            ' Cells(2) is the third column of that row.
            Lbl2.Text = DGV1.Rows(FIRST_ROW).Cells(2).Value
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub
    Private Sub showHideRowsByObject(ByVal objTextbox As TextBox, ByVal objGrid As DataGridView, ByVal numGridCol As Integer)
        Try

            Dim i As Integer

            Dim currName As String
            Dim currFilter As String

            currFilter = UCase(Trim(objTextbox.Text))
            ' A blank filter shows every row, including the last one.
            If currFilter = Nothing Or currFilter & "x" = "x" Or currFilter = "" Then
                With objGrid
                    For i = 0 To .Rows.Count - 1
                        .Rows(i).Visible = True
                    Next
                End With
            Else

                With objGrid

                    ' Stopping at Count - 2 leaves the last row's visibility unchanged while a
                    ' filter is active.
                    For i = 0 To .Rows.Count - 2
                        ' Rows with an empty cell in the filtered column are hidden.
                        If (objGrid.Item(numGridCol, i).Value Is Nothing) Then
                            .Rows(i).Visible = False
                        Else
                            currName = UCase(Trim(objGrid.Item(numGridCol, i).Value.ToString))
                            ' InStr returns a 1-based position or 0, so filter "AB" on "CAB" gives
                            ' 2 and the row stays visible.
                            If (InStr(currName, currFilter, CompareMethod.Text) <> 0) Then
                                .Rows(i).Visible = True
                            Else
                                .Rows(i).Visible = False

                            End If
                        End If

                    Next

                End With
            End If

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE(("'" & Err.Description & "'"), Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


End Class
