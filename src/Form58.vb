''' <summary>
''' Lets the user pick one account from a filtered list and store its number as PL_Acc in the Wshow
''' row keyed by Brn_NO. Load fills the combo from the COD table whose name ends in Brn_NO, then
''' preselects the name of the currently saved account. Choosing an entry refreshes the number
''' label, and Delete clears both the combo and the label. Button2 writes the label back, so the
''' label, not the combo text, is what gets saved, and closing the form calls HomePageShow.
''' </summary>
Public Class Form58

    Private Sub Form58_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub
    Private Sub Form58_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Marks slot 58 of windno as set while this form is loaded.
            windno(58) = 1
            Me.Text = Trim(MDIParent1.FinancialCenterMenu.Text)

            ' Cleared before filling so no stale text remains if the saved-account lookup returns
            ' nothing.
            CmbPlAccs.Text = ""
            ' Only rows whose three type columns equal '2', '2' and '13' are listed, ordered by
            ' DNum, with Dname as the display text.
            FILL_cmbbox("Cod", "Select * from COD" & Brn_NO & " WHERE DACC_TYPE0 = '2' And DACC_TYPE = '2' And DACC_TYPE2 = '13' Order by DNum", "Dname", CmbPlAccs)

            ' Reads PL_ACC from the same Wshow row that Button2 updates (ftype '0', with BRAN and
            ' CODE both Brn_NO) and turns the stored number into a name for display.
            CmbPlAccs.Text = GET_ACCnamr(GetGeneralString(DATA_PATH & "\wshow.mdb", "Wshow", " Select * from wshow Where  ftype = '0' And BRAN = '" & Brn_NO & "' And CODE = '" & Brn_NO & "' ", "PL_ACC"))

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), _
                           "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbPlAccs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbPlAccs.KeyDown
        Try
            ' Delete empties the selection and the label, so a following Button2 click writes an
            ' empty PL_Acc.
            If e.KeyCode = Keys.Delete Then
                LblPLAccNo.Text = ""
                CmbPlAccs.SelectedIndex = -1
                Exit Sub
            End If
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), _
                           "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CmbPlAccs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbPlAccs.SelectedIndexChanged
        Try
            ' Reset first so a blank selection or a failed lookup leaves no old number behind.
            LblPLAccNo.Text = ""
            If Trim(CmbPlAccs.Text) <> "" Then LblPLAccNo.Text = GET_ACCNO(Trim(CmbPlAccs.Text), 0)
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), _
                           "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try

            Me.Close()
        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), _
                           "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try


            ' An empty label still runs an update that stores '' rather than skipping it, so
            ' clearing the account is saved.
            If Trim(LblPLAccNo.Text) <> "" Then


                ' Single quotes are doubled so the value stays inside one SQL string literal.
                GeneralOleDbCommand("update Wshow set PL_Acc = '" & Replace(Trim(LblPLAccNo.Text), "'", "''") & "' Where ftype = '0' And BRAN = '" & Brn_NO & "' And CODE = '" & Brn_NO & "' ", 0, "Wshow", "")

            Else
                GeneralOleDbCommand("update Wshow set PL_Acc = '' Where ftype = '0' And BRAN = '" & Brn_NO & "' And CODE = '" & Brn_NO & "' ", 0, "Wshow", "")

            End If

        Catch ex As Exception
            Dim st As Object = New System.Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), _
                           "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
