' Prepares and opens Form62 as a field picker filled from the CRDes01 rows for task 102, and
' reports whether any location is chosen through the check boxes in GRB3.
Partial Class Form92
    Inherits System.Windows.Forms.Form

    Private Sub BtnCond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond1.Click

        TCondNo = 9201

        Dim LcFileName$ = "CRDes01"
        Form62.TxtDesFile.Text = LcFileName.Trim
        If LANG = 0 Then
            ' LANG picks the column shown in CmbFields: 0 uses HeadA, 1 uses HeadE, and any other
            ' value leaves the list unfilled.
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & LcFileName.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & LcFileName.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2
        ' MDIParent1 is disabled before Form62 is shown non-modally.
        MDIParent1.Enabled = False
        Form62.Show()

    End Sub

    Private Function SelLoc() As Boolean
        SelLoc = True
        If Me.ChkAllLocs.Checked = False Then
            ' Returns True at the first checked box in GRB3, so it returns False only when
            ' ChkAllLocs and every box in GRB3 are unchecked.
            For Each cnt As CheckBox In GRB3.Controls
                If cnt.Checked = True Then
                    Exit Function
                End If
            Next
            SelLoc = False
        End If
    End Function

End Class
