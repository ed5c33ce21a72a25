' Drives the new, edit and save flow of a voucher-entry form. New prepares a blank entry with the
' next serial number. Edit swaps the typed number box for a list of existing numbers read from the
' VOU table, and Save hands off to SAVEE. New and Edit first consult ChangeCase39, then set
' BTN_STAT to 1 or 2; later handlers read that flag to decide whether to check duplicates, load a
' picked voucher or copy one into a new entry. CLEAR_ALL rebuilds the grid and resets header
' fields, and TOT_DBCR recomputes totals from the grid rows.
Imports System.Data.OleDb

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the number box, number list, grid and credit-account list editable again; each check
    ''' only writes the property when the control is not already in the wanted state.
    ''' </summary>
    Private Sub UNLOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = True Then TXTNO.ReadOnly = False
            If CombNo.Enabled = False Then CombNo.Enabled = True
            If DGV1.ReadOnly = True Then DGV1.ReadOnly = False
            If CombCrAcc.Enabled = False Then CombCrAcc.Enabled = True
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The last argument keeps the trimmed stack-trace text after its final letter "e";
            ' when file info is present that tail is the number following the word "line".
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click     'NEW 
        Try
            ' A False result from ChangeCase39 leaves the form exactly as it is.
            Dim OKTOSAVE As Boolean = ChangeCase39()
            If OKTOSAVE = False Then Exit Sub
            SmethngChnged39 = False
            ' Mode 1 means a new entry: TXTNO_LostFocus runs its duplicate check only in this
            ' mode, and only the copy list reacts to selections.
            BTN_STAT = 1
            UNLOCK_OBJECTS()

            ' In new mode the free-typed TXTNO replaces CombNo, and its text is emptied both
            ' before and after it is shown.
            If TXTNO.Visible = False Then TXTNO.Text = "" : TXTNO.Visible = True : TXTNO.Text = ""
            ' Hides the navigation and search buttons that only serve picking an existing number.
            If CombNo.Visible = True Then
                CombNo.Text = ""
                CombNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
                BtnSearch.Visible = False
                BtnImpData.Visible = True
                CombNo.Text = ""
            End If
            BtnImpData.Visible = True
            ' Fills CombNoCopy01 with type "067" vouchers for this form's Tag and location code;
            ' picking one while BTN_STAT is 1 copies its data into the new entry.
            FIL_Import_LIST_Copy01(CombNoCopy01, "067", Trim(Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            ' Runs before the serial number is written below, so the fresh number is not wiped by
            ' the reset.
            CLEAR_ALL()

            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' Uses the same "Vou" plus branch prefix, type "067", Tag and location code that
            ' FIL_BRNNO_LIST queries.
            TXTNO.Text = SERIAL_VOU("Vou" & Brn_NO & " ", "067", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            FixAccountsRmdanSpecial()
            TXTNO.Select()
            TxtGregNo.Text = SERIAL_GRegNo()
            ' Cleared again after every field was filled, leaving the new entry in an unchanged
            ' state.
            SmethngChnged39 = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid columns through GDataGV_PREPARE, blanks the totals and header fields, and
    ''' stamps the current date, time and user.
    ''' </summary>
    Private Sub CLEAR_ALL()
        Try
            DGV1.Columns.Clear()
            GDataGV_PREPARE("DsCplxPe", "DsCplxPe", Me, DGV1, "تجهيز شبكة سند القبض المتعدد", "102")
            ' Relies on GDataGV_PREPARE leaving at least one row; otherwise Rows(0) throws and the
            ' error is only logged.
            DGV1.Rows(0).Cells(1).Value = 0
            TXTTOTDB.Text = ""
            TXTTOTCR.Text = ""
            TXTDFRNT.Text = ""
            TXTBLNC.Text = ""
            MskFDATE.Text = Date.Now
            TxtGregNo.Text = "" : TxtGNotes.Text = "" : TxtGRef.Text = ""
            CombCrAcc.Text = "" : TxtCrAccno.Text = ""
            CmbCostCenter.Text = ""
            LblCostNo.Text = ""
            ' Both assignments sit inside the one-line If, so C1 is emptied and hidden only when
            ' it was showing.
            If C1.Visible = True Then C1.Text = "" : C1.Visible = False
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub C1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus
        Try
            ' Totals are refreshed whenever C1 loses focus.
            TOT_DBCR()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Sums column 1 over rows that have a value in column 2, filling blanks in columns 1 and 11 on
    ''' the way.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            Dim TOTDB As Double = 0
            For i As Integer = 0 To DGV1.RowCount - 1 Step 1
                ' Rows with a blank column 2 are skipped entirely: not summed, not defaulted and
                ' not passed to CurrCharge.
                If Trim(DGV1.Rows(i).Cells(2).Value) = "" Then Continue For
                ' A blank amount is written back as 0 and adds nothing to the total.
                If Trim(DGV1.Rows(i).Cells(1).Value) = "" Then
                    DGV1.Rows(i).Cells(1).Value = 0
                Else
                    ' For example, rows holding 100 and 250.5 give TOTDB = 350.5, shown with
                    ' DECIMAL_NO decimals.
                    TOTDB += DGV1.Rows(i).Cells(1).Value
                End If
                ' A blank column 11 defaults to 1 formatted with DECIMAL_NO, so "1.00" when
                ' DECIMAL_NO is 2.
                If Trim(DGV1.Rows(i).Cells(11).Value) = "" Then DGV1.Rows(i).Cells(11).Value = FormatNumber(1, DECIMAL_NO)
                ' Called after the defaults above, so CurrCharge sees columns 1 and 11 filled for
                ' this row.
                CurrCharge(i)
            Next
            TXTTOTDB.Text = FormatNumber(TOTDB, DECIMAL_NO)
            ' The credit total and the difference are always shown as zero; only the debit total
            ' reflects the grid.
            TXTTOTCR.Text = FormatNumber(0, DECIMAL_NO)
            TXTDFRNT.Text = FormatNumber(0, DECIMAL_NO)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click 'Save
        Try
            ' SAVEE does all of the saving work and is called with 0.
            SAVEE(0)

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus     'Auto Select
        Try
            ' Selecting the whole number on focus lets typing replace it; an empty box is left
            ' alone.
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shared by TXTNO and CombNo: only the digits 0 to 9, backspace (8) and the point (46) get
    ''' through.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Select Case KeyAscii
                Case 48 To 57
                Case 8 'Backspace
                Case 46 'Point (.)
                Case Else
                    ' Any other key becomes character 0 and is marked handled, so the control
                    ' never receives it.
                    KeyAscii = 0
            End Select
            eventArgs.KeyChar = Chr(KeyAscii)
            If (KeyAscii = 0) Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            ' The duplicate check runs only for a new entry whose number is typed into TXTNO.
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            Dim DUPLICATE As Boolean = False
            ' Val reads the leading number of the text, so "12" gives 12 and an empty box gives 0.
            DUPLICATE = vou_DUPLICATE_NO(" Vou" & Brn_NO & " ", "067", Trim(Me.Tag), Val(TXTNO.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            If DUPLICATE = True Then
                ' On a duplicate the user is warned, a fresh serial replaces the typed number and
                ' focus returns to the box.
                MsgBox(MSGS39(10), MsgBoxStyle.Critical, MSG_GENRAL(0)) : TXTNO.Text = ""
                TXTNO.Text = SERIAL_VOU("Vou" & Brn_NO & " ", "067", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                TXTNO.Select()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click       'EDIT
        Try
            Dim OKTOSAVE As Boolean = ChangeCase39()
            If OKTOSAVE = False Then Exit Sub
            SmethngChnged39 = False
            ' Mode 2 means editing: CombNo_SelectedIndexChanged loads the picked voucher only
            ' outside mode 1.
            BTN_STAT = 2
            UNLOCK_OBJECTS()
            If TXTNO.Visible = True Then TXTNO.Visible = False : TXTNO.Text = ""
            ' Everything after Then belongs to the one-line If, so the buttons are shown and the
            ' text is cleared only when CombNo was hidden.
            If CombNo.Visible = False Then CombNo.Visible = True : BUP.Visible = True : BDN.Visible = True : BtnSearch.Visible = True : CombNo.Text = ""
            CLEAR_ALL()

            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' Reloads the existing numbers before focus moves to the list.
            FIL_BRNNO_LIST()
            CombNo.Select()
            ' If binding left a number showing, its voucher is loaded at once by calling the
            ' selection handler directly.
            If Trim(CombNo.Text) <> "" Then CombNo_SelectedIndexChanged(sender, e)
            SmethngChnged39 = False
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Lists the distinct Onumber values of type "067" vouchers for the current location code and
    ''' form Tag, and records the query's elapsed time in the shared timing fields.
    ''' </summary>
    Private Sub FIL_BRNNO_LIST()
        Try
            start_time = Now
            CombNo.DataSource = Nothing
            Dim CONX As New OleDbConnection
            Dim ADPTR As New OleDbDataAdapter
            Dim DTSET As New DataTable

            CONX = New OleDbConnection(SqlProviderStr)
            ADPTR = New OleDbDataAdapter("SELECT distinct  Onumber  FROM VOU" & Brn_NO & " WHERE CODE2 = ? AND OriFtype = '067' AND  FTYPE = ?  order by Onumber", CONX)
            ' OleDb binds "?" placeholders by position, not by name, so CODE2 must be added before
            ' FTYPE to match the query text.
            ADPTR.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            ADPTR.SelectCommand.Parameters.AddWithValue("@FTYPE", Trim(Me.Tag))
            DTSET = New DataTable("CustTbl")

            ADPTR.Fill(DTSET)
            ' The value and display members are set before DataSource so the list binds to Onumber
            ' straight away.
            CombNo.ValueMember = "Onumber"
            CombNo.DisplayMember = "Onumber"
            CombNo.DataSource = DTSET
            stop_time = Now
            elapsed_time = stop_time.Subtract(start_time)

            ADPTR.Dispose() : CONX.Close()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loads top-level cost centers (DSECONDRY = 0) ordered by Dnum; LANG 0 shows Dname, LANG 1
    ''' shows Dname2, and any other LANG leaves the members unset.
    ''' </summary>
    Private Function Fill_CostCenter()
        Try
            CmbCostCenter.DataSource = Nothing
            Dim CONX As New OleDbConnection
            Dim ADPTR As New OleDbDataAdapter
            Dim DTSET As New DataTable
            CONX = New OleDbConnection(SqlProviderStr)
            ADPTR = New OleDbDataAdapter("SELECT Dname,DName2  FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0  order by Dnum", CONX)
            DTSET = New DataTable("CustTbl")

            ADPTR.Fill(DTSET)
            If LANG = 0 Then
                CmbCostCenter.ValueMember = "Dname"
                CmbCostCenter.DisplayMember = "Dname"
            ElseIf LANG = 1 Then
                CmbCostCenter.ValueMember = "Dname2"
                CmbCostCenter.DisplayMember = "Dname2"
            End If
            CmbCostCenter.DataSource = DTSET
            ADPTR.Dispose() : CONX.Close()
            ' Clears the text after binding so no cost center appears chosen and its number label
            ' stays empty.
            CmbCostCenter.Text = "" : LblCostNo.Text = ""
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Function

    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            ' Outside new mode a non-empty pick clears the form and then loads that voucher
            ' through IMPORTDATA.
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            ' Only in new mode; the grid is rebuilt without CLEAR_ALL, so header fields, including
            ' the new serial number, survive while the copied data is imported.
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                GDataGV_PREPARE("DsCplxPe", "DsCplxPe", Me, DGV1, "تجهيز شبكة سند القبض المتعدد", "102")
                IMPORTDATA()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        Try
            ' Pressing Enter loads the typed number just as picking it from the list does.
            If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNocopy1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        Try
            ' Pressing Enter in the copy list imports the typed voucher just as picking it does.
            If e.KeyCode = Keys.Enter Then CombNocopy01_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
