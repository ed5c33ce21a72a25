' Switches the voucher form between new-entry mode (BTN_STAT = 1) and edit mode (BTN_STAT = 2),
' locks or unlocks its inputs, fills the voucher-number and cost-center lists from the database,
' and recomputes the grid totals. New mode shows TXTNO with a proposed serial and fills
' CombNoCopy01 for copying an existing voucher. Edit mode shows CombNo, bound to saved numbers,
' and picking one loads it through CLEAR_ALL then IMPORTDATA. Both mode buttons first ask
' ChangeCase38 and stop if it returns False, and end by resetting SmethngChnged38. Most methods
' catch exceptions and report them through ERROR_CODE rather than rethrowing.
Imports System.Data.OleDb

Partial Class Form38
    Inherits System.Windows.Forms.Form
#Region "Delegates"
#Region "FUNCTION DELEGATES"
#Region "LOCK & UNLOCK OBJECTS"
    ''' <summary>
    ''' Puts the number inputs, grid, total boxes and debit-account combo into read-only or disabled
    ''' state, changing each property only when it is not already in that state.
    ''' </summary>
    Private Sub LOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = False Then TXTNO.ReadOnly = True
            If CombNo.Enabled = True Then CombNo.Enabled = False
            If DGV1.ReadOnly = False Then DGV1.ReadOnly = True
            If TXTTOTDB.ReadOnly = False Then TXTTOTDB.ReadOnly = True
            If TXTTOTCR.ReadOnly = False Then TXTTOTCR.ReadOnly = True
            If TXTDFRNT.ReadOnly = False Then TXTDFRNT.ReadOnly = True
            If TXTBLNC.ReadOnly = False Then TXTBLNC.ReadOnly = True
            If Combdbacc.Enabled = True Then Combdbacc.Enabled = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Reverses LOCK_OBJECTS for the number inputs, grid and debit-account combo only; the four
    ''' total boxes keep whatever read-only state they had.
    ''' </summary>
    Private Sub UNLOCK_OBJECTS()
        Try
            If TXTNO.ReadOnly = True Then TXTNO.ReadOnly = False
            If CombNo.Enabled = False Then CombNo.Enabled = True
            If DGV1.ReadOnly = True Then DGV1.ReadOnly = False
            If Combdbacc.Enabled = False Then Combdbacc.Enabled = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
#End Region
#End Region
#End Region
    ''' <summary>
    ''' Starts a new voucher: the user confirms through ChangeCase38, the typed number box replaces
    ''' the number list, and the grid and header are reset before a fresh serial is proposed.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            ' A False result cancels the switch and leaves the current mode and data untouched.
            Dim CH_CHANGE As Boolean = ChangeCase38()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged38 = False
            BTN_STAT = 1 '1 means new addition
            UNLOCK_OBJECTS()
            ' TXTNO is blanked both before and after it is made visible, so it comes up empty.
            If TXTNO.Visible = False Then
                TXTNO.Text = ""
                TXTNO.Visible = True
                TXTNO.Text = ""
            End If
            ' A new voucher takes a typed number, so the saved-number list and its up, down and
            ' search buttons are hidden.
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
            ' Fills the copy list with existing "056" vouchers for this form's Tag and the
            ' location code made of LOC_TYPE plus GetLocNo(LOC_TYPE); choosing one imports it into
            ' the new voucher.
            FIL_Import_LIST_Copy01(CombNoCopy01, "056", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The serial is taken after CLEAR_ALL, so the proposed number is not wiped by the
            ' reset.
            TXTNO.Text = SERIAL_VOU("Vou" & Brn_NO & " ", "056", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            FixAccountsRmdanSpecial()
            TXTNO.Select()
            TxtGregNo.Text = SERIAL_GRegNo()
            ' Cleared once more after all the programmatic filling above, so the new voucher
            ' starts marked unchanged.
            SmethngChnged38 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the grid columns from the "DsCplxRe" layout, then blanks totals, header, account
    ''' and cost-center fields and stamps the current date, time and user as the entry data.
    ''' </summary>
    Private Sub CLEAR_ALL()
        Try
            ' Removing the columns first keeps GDataGV_PREPARE from adding a second set to the
            ' grid.
            DGV1.Columns.Clear()
            GDataGV_PREPARE("DsCplxRe", "DsCplxRe", Me, DGV1, "تجهيز شبكة سند القبض المتعدد", "102")
            ' Relies on GDataGV_PREPARE leaving at least one row; otherwise this indexing throws
            ' and the catch reports it.
            DGV1.Rows(0).Cells(1).Value = 0
            TXTTOTDB.Text = ""
            TXTTOTCR.Text = ""
            TXTDFRNT.Text = ""
            TXTBLNC.Text = ""
            MskFDATE.Text = Date.Now
            TxtGregNo.Text = ""
            TxtGNotes.Text = ""
            TxtGRef.Text = ""
            Combdbacc.Text = ""
            Txtdbaccno.Text = ""
            CmbCostCenter.Text = ""
            LblCostNo.Text = ""
            If C1.Visible = True Then C1.Text = "" : C1.Visible = False
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Leaving C1 recalculates the totals from the grid.
    ''' </summary>
    Private Sub C1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.LostFocus
        Try
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sums column 1 as the credit total over rows whose column 2 is not blank; rows with blank
    ''' column 2 are skipped entirely.
    ''' </summary>
    Private Sub TOT_DBCR()
        Try
            Dim I2 As Integer
            Dim NO_TOT_CR As Double = 0

            ' Example: rows with column 2 filled and column 1 values 100 and 50, plus a row with
            ' blank column 2 holding 30, give a credit total of 150.
            For I2 = 0 To DGV1.RowCount - 1
                If Trim(DGV1.Rows(I2).Cells(2).Value) <> "" Then
                    ' A blank amount is written back as 0 and adds nothing to the total.
                    If Trim(DGV1.Rows(I2).Cells(1).Value) = "" Then
                        DGV1.Rows(I2).Cells(1).Value = 0
                    Else
                        NO_TOT_CR = NO_TOT_CR + DGV1.Rows(I2).Cells(1).Value
                    End If
                    ' A blank column 11 defaults to 1, formatted to DECIMAL_NO decimals, before
                    ' CurrCharge runs for that row.
                    If Trim(DGV1.Rows(I2).Cells(11).Value) = "" Then
                        DGV1.Rows(I2).Cells(11).Value = FormatNumber(1, DECIMAL_NO)
                    Else
                    End If
                    CurrCharge(I2)
                Else
                End If
            Next
            TXTTOTCR.Text = FormatNumber(NO_TOT_CR, DECIMAL_NO)
            ' Debit total and difference are always shown as zero here; only the credit side is
            ' summed.
            TXTTOTDB.Text = FormatNumber(0, DECIMAL_NO)
            TXTDFRNT.Text = FormatNumber(0, DECIMAL_NO)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Saving is fully delegated to SAVEE with argument 0; there is no local error handling.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE(0)
    End Sub
    ''' <summary>
    ''' Selects the whole number on entry so typing replaces it.
    ''' </summary>
    Private Sub TXTNO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.GotFocus
        Try
            If Trim(TXTNO.Text) <> "" Then
                TXTNO.SelectionStart = 0
                TXTNO.SelectionLength = TXTNO.TextLength
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Shared key filter for TXTNO and CombNo: digits, backspace and "." pass, anything else is
    ''' dropped by turning KeyAscii into 0 and marking the event handled, so typing "a" inserts
    ''' nothing.
    ''' </summary>
    Private Sub TXTNO_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TXTNO.KeyPress, CombNo.KeyPress
        Try
            Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
            Dim S As String = Chr(KeyAscii)

            If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then
                KeyAscii = 0
            End If

            eventArgs.KeyChar = Chr(KeyAscii)
            If KeyAscii = 0 Then
                eventArgs.Handled = True
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Only in new mode with TXTNO visible, a typed number already used for "056" at this Tag and
    ''' location is rejected with a message and replaced by a freshly generated serial.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            Dim vou_dupl As Boolean = False
            vou_dupl = vou_DUPLICATE_NO(" Vou" & Brn_NO & " ", "056", Trim(Me.Tag), Val(TXTNO.Text), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            If vou_dupl = True Then
                MsgBox(MSGS38(10), MsgBoxStyle.Critical, MSGS38(7))
                TXTNO.Text = ""
                TXTNO.Text = SERIAL_VOU("Vou" & Brn_NO & " ", "056", Trim(Me.Tag), Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                TXTNO.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Enters edit mode: after confirmation the number box is hidden, the saved-number list with
    ''' its navigation and search buttons is shown, and the list is refilled.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        Try
            Dim CH_CHANGE As Boolean = ChangeCase38()
            If CH_CHANGE = False Then Exit Sub
            SmethngChnged38 = False
            BTN_STAT = 2 ' 2 means Editing
            UNLOCK_OBJECTS()
            If TXTNO.Visible = True Then
                TXTNO.Visible = False : TXTNO.Text = ""
            End If
            If CombNo.Visible = False Then
                CombNo.Visible = True
                BUP.Visible = True
                BDN.Visible = True
                BtnSearch.Visible = True
                CombNo.Text = ""
            End If
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' Refilled after CLEAR_ALL so the list reflects the vouchers currently saved.
            FIL_BRNNO_LIST()
            CombNo.Select()
            ' If binding left a number in the combo, that voucher is loaded immediately instead of
            ' waiting for a selection.
            If Trim(CombNo.Text) <> "" Then CombNo_SelectedIndexChanged(sender, e)
            SmethngChnged38 = False
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Binds CombNo to the distinct saved voucher numbers of type "056" for this location and form
    ''' Tag, in ascending order, and records how long the query took in start_time, stop_time and
    ''' elapsed_time.
    ''' </summary>
    Private Sub FIL_BRNNO_LIST()
        Try
            start_time = Now()
            ' Detaching the old source first lets the rebind start from an empty list.
            CombNo.DataSource = Nothing
            Dim CntN As OleDbConnection = New OleDbConnection
            Dim COM = New OleDbDataAdapter
            Dim DT As New DataTable
            CntN = New OleDbConnection(SqlProviderStr)
            ' OleDb matches "?" markers by position, not name, so the CODE2 value must be added
            ' before the FTYPE value; the branch number is concatenated into the table name.
            COM = New OleDbDataAdapter("SELECT distinct  Onumber  FROM VOU" & Brn_NO & " WHERE CODE2 = ? AND OriFTYPE = '056' AND  FTYPE = ?  order by Onumber", CntN)
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            COM.SelectCommand.Parameters.AddWithValue("@FTYPE", Trim(Me.Tag))

            DT = New DataTable("CustTbl")
            COM.Fill(DT)
            ' Display and value members are set before DataSource so the combo binds to Onumber
            ' directly.
            CombNo.ValueMember = "Onumber"
            CombNo.DisplayMember = "Onumber"
            CombNo.DataSource = DT
            stop_time = Now()
            elapsed_time = stop_time.Subtract(start_time)
            ' The adapter and connection are released only on this success path; an exception
            ' skips them.
            COM.Dispose() : CntN.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Fills the cost-center combo with entries whose DSECONDRY is 0, ordered by Dnum, showing
    ''' Dname when LANG is 0 and Dname2 when LANG is 1; other LANG values leave the members unset.
    ''' </summary>
    Private Function Fill_CostCenter()
        Try
            CmbCostCenter.DataSource = Nothing
            Dim CntN As OleDbConnection = New OleDbConnection
            Dim COM = New OleDbDataAdapter
            Dim DT As New DataTable
            CntN = New OleDbConnection(SqlProviderStr)
            COM = New OleDbDataAdapter("SELECT Dname, DName2  FROM Cod" & Brn_NO & " WHERE DSECONDRY = 0  order by Dnum", CntN)
            DT = New DataTable("CustTbl")
            COM.Fill(DT)
            If LANG = 0 Then
                CmbCostCenter.ValueMember = "Dname"
                CmbCostCenter.DisplayMember = "Dname"
            ElseIf LANG = 1 Then
                CmbCostCenter.ValueMember = "Dname2"
                CmbCostCenter.DisplayMember = "Dname2"
            End If
            CmbCostCenter.DataSource = DT
            COM.Dispose() : CntN.Close()
            ' Cleared after binding so no cost center appears chosen until the user picks one.
            CmbCostCenter.Text = ""
            LblCostNo.Text = ""
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Function
    ''' <summary>
    ''' Outside new mode, a non-blank number clears the form and loads that voucher; in new mode the
    ''' list change is ignored.
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Only in new mode: the grid layout is rebuilt without CLEAR_ALL, so the proposed serial and
    ''' header fields stay while IMPORTDATA copies the chosen voucher.
    ''' </summary>
    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                GDataGV_PREPARE("DsCplxRe", "DsCplxRe", Me, DGV1, "تجهيز شبكة سند القبض المتعدد", "102")
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Enter in CombNo loads the typed number the same way as picking it from the list.
    ''' </summary>
    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                CombNo_SelectedIndexChanged(sender, e)
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
