Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form48
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BTN_STAT 1 marks new mode; SAVEE, IMPORTDATA, TXTNO_LostFocus and both list handlers branch
    ''' on it.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            BTN_STAT = 1
            ' New mode takes its number in TXTNO, so the stored-number list and its up, down and
            ' search buttons are hidden.
            If TXTNO.Visible = False Then
                TXTNO.Text = ""
                TXTNO.Visible = True
            End If
            If CombNo.Visible = True Then
                CombNo.Text = ""
                CombNo.Visible = False
                BDN.Visible = False
                BUP.Visible = False
                BtnSearch.Visible = False
            End If
            ' BtnImpData is shown only in new mode.
            BtnImpData.Visible = True
            ' The screen is cleared before the number is proposed, so the new card starts with an
            ' empty grid and today's date and user.
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' The proposed number is one past the highest stored for this location; for example,
            ' 15 after 14.
            TXTNO.Text = SERIAL_DOC()
            TXTNO.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click, BtnReview.Click
        Try
            ' Edit and review both pick a stored card from the number list; only edit can save.
            BTN_STAT = If(sender Is BtnEdit, 2, 3)
            ' Edit and review choose their number from CombNo, so the typed box is hidden and
            ' emptied.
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
            BtnImpData.Visible = False
            CLEAR_ALL()
            ' Edit can save but not delete, and review can delete but not save, so a card is
            ' removed only from review.
            If BTN_STAT = 2 Then
                If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
                If BtnSave.Enabled = False Then BtnSave.Enabled = True
            Else
                If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
                If BtnSave.Enabled = True Then BtnSave.Enabled = False
            End If
            ' The list is refilled on each mode change, so numbers saved or deleted since then
            ' appear or vanish.
            FIL_BRNNO_LIST()
            CombNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the shown maintenance card, as the maintenance order screen (Form54) deletes an order.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            ' Without a chosen number there is nothing to delete, and the mode is left unchanged.
            If CombNo.Text.Trim = "" Then Exit Sub
            If MsgBox(MSG_GENRAL(0), MsgBoxStyle.YesNo, MSG_GENRAL(1)) = MsgBoxResult.Yes Then
                Dim CntD As New OleDbConnection(SqlProviderStr)
                CntD.Open()
                ' Every row of the card goes, one per grid line, since all of them share the
                ' location code and number.
                Dim CmdD As New OleDbCommand("DELETE FROM PerMaint" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", CntD)
                CmdD.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                ' Val then CStr normalises the number the way SAVEE stores it, so a list entry
                ' '007' matches the stored '7'.
                CmdD.Parameters.AddWithValue("@DocNo", CStr(Val(CombNo.Text)))
                CmdD.ExecuteNonQuery()
                CmdD.Dispose() : CntD.Close()
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Confirmed or not, the screen returns to review mode with a refilled list.
            BtnReview.Checked = True
            Call BtnEdit_Click(BtnReview, EventArgs.Empty)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            ' Nothing is printed until a number has been chosen or typed.
            If Trim(CombNo.Text) = "" And Trim(TXTNO.Text) = "" Then Exit Sub
            Dim PrvDlg As New PrintPreviewDialog
            ' The preview drives pdocCoreSample, whose PrintPage handler below fetches the card.
            PrvDlg.Document = pdocCoreSample
            PrvDlg.ShowDialog()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            ' The visible box holds the current number: CombNo in edit and review, TXTNO in new
            ' mode.
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            ' This filter is built as text: quotes in the location code are doubled (A'1 becomes
            ' A''1), and the number passes through Val, so only a number reaches it.
            g_pdocCoreSample_PrintPage("PDes", "PDes", "PerMaint" & Brn_NO, "PerMaint" & Brn_NO, "CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' And DocNo = '" & CStr(Val(PDocNo)) & "' ", e)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the card's boxes and rebuilds the grid; the date and the user are today's and the current user.
    ''' </summary>
    Private Sub CLEAR_ALL()
        Try
            ' Columns are dropped and rebuilt from the design table, which also removes every line
            ' of the previous card.
            DGV1.Columns.Clear()
            GDataGV_PREPARE("DesperMaint", "DesperMaint", Me, DGV1, "تجهيز شبكة الصيانة الدورية", "102")
            TxtserNo.Text = "" : TxtLwhaNo.Text = "" : TxtShasiNo.Text = "" : TxtCarYear.Text = ""
            CmbOwnerType.Text = "" : TxtKmRead.Text = ""
            TxtItmNo.Text = "" : TxtItmName.Text = "" : TxtItmPrice.Text = ""
            TxtMaintDayes.Text = "" : TxtMaintKM.Text = "" : MskStartDate.Text = ""
            TxtMaintNotes.Text = "" : TxtNotes.Text = "" : TxtRef.Text = ""
            ' The date, time and user default to now and the signed-in user; IMPORTDATA overwrites
            ' them only outside new mode.
            MskFDATE.Text = Date.Now
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' MAX without GROUP BY returns one row even for a location with no cards, and its null MaxNo
    ''' gives Val 0 and so "1"; any failure also falls through to the "1" below.
    ''' </summary>
    Private Function SERIAL_DOC() As String
        Try
            Dim CntN As New OleDbConnection(SqlProviderStr)
            Dim COM As New OleDbDataAdapter("SELECT MAX(DocNo) AS MaxNo FROM PerMaint" & Brn_NO & " WHERE CODE2 = ?", CntN)
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim DT As New DataTable("CustTbl")
            ' Fill opens the closed connection itself and closes it again when done.
            COM.Fill(DT)
            COM.Dispose() : CntN.Close()
            If DT.Rows.Count > 0 Then Return CStr(Val(DT.Rows(0).Item("MaxNo").ToString) + 1)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
        Return "1"
    End Function

    Private Sub FIL_BRNNO_LIST()
        Try
            ' Unbinding first lets the members be set before the new table is bound.
            CombNo.DataSource = Nothing
            Dim CntN As New OleDbConnection(SqlProviderStr)
            ' DISTINCT collapses a card's per-line rows into one entry.
            Dim COM As New OleDbDataAdapter("SELECT distinct  DocNo  FROM PerMaint" & Brn_NO & " WHERE CODE2 = ?  order by DocNo", CntN)
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim DT As New DataTable("CustTbl")
            COM.Fill(DT)
            CombNo.ValueMember = "DocNo"
            CombNo.DisplayMember = "DocNo"
            CombNo.DataSource = DT
            COM.Dispose() : CntN.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows a stored card (its PerMaint rows, read back the way SAVEE writes them): the one
    ''' chosen in CombNo, or in new mode the car, item and lines of the one chosen in CombNoCopy01.
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            ' New mode reads the card chosen for copying, while edit and review read the card
            ' being shown.
            Dim DocNo As String = If(BTN_STAT = 1, Trim(CombNoCopy01.Text), Trim(CombNo.Text))
            If DocNo = "" Then Exit Sub
            ' LineNo order gives back the grid order that SAVEE wrote (LineNo 1, 2, 3 and so on).
            Dim da As New OleDbDataAdapter("SELECT * FROM PerMaint" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ? ORDER BY LineNo", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("?", CStr(Val(DocNo)))
            Dim dt As New DataTable("PerMaintTbl")
            da.Fill(dt)
            da.Dispose()
            ' If no rows match, the boxes keep what they held.
            If dt.Rows.Count = 0 Then Exit Sub
            ' Every row repeats the card's car, item and note fields, so the first row supplies
            ' them.
            Dim R0 As DataRow = dt.Rows(0)
            TxtserNo.Text = Trim(R0.Item("CarDocNo").ToString)
            TxtLwhaNo.Text = Trim(R0.Item("CarLwhano").ToString)
            TxtShasiNo.Text = Trim(R0.Item("CarVehicleNo").ToString)
            CmbOwnerType.Text = Trim(R0.Item("OwnerType").ToString)
            TxtCarYear.Text = Trim(R0.Item("CarYear").ToString)
            TxtKmRead.Text = R0.Item("KmRead").ToString
            TxtItmNo.Text = Trim(R0.Item("ServItmNo").ToString)
            TxtItmName.Text = Trim(R0.Item("ServItmName").ToString)
            ' The price is shown with DECIMAL_NO decimals; SAVEE strips the thousands separators
            ' again before storing it.
            TxtItmPrice.Text = FormatNumber(Val(R0.Item("ServItmPrice").ToString), DECIMAL_NO)
            TxtMaintDayes.Text = R0.Item("MaintDays").ToString
            TxtMaintKM.Text = R0.Item("MaintKm").ToString
            If IsDate(R0.Item("StartDate")) Then MskStartDate.Text = Format(CDate(R0.Item("StartDate")), "dd/MM/yyyy")
            TxtMaintNotes.Text = Trim(R0.Item("MaintNotes").ToString)
            TxtNotes.Text = Trim(R0.Item("DocNotes").ToString)
            TxtRef.Text = Trim(R0.Item("DocRef").ToString)
            ' When copying in new mode, the date, time and user stay as CLEAR_ALL set them, since
            ' they belong to the new card.
            If BTN_STAT <> 1 Then
                If IsDate(R0.Item("DocDate")) Then MskFDATE.Text = Format(CDate(R0.Item("DocDate")), "dd/MM/yyyy")
                If IsDate(R0.Item("Ftime")) Then DTPFTime.Value = CDate(R0.Item("Ftime"))
                TxtEstUserNo.Text = R0.Item("USER_NO").ToString
                TxtEstUserName.Text = Trim(R0.Item("UserName").ToString)
            End If
            Dim N As Integer = 0
            For I As Integer = 0 To dt.Rows.Count - 1
                Dim R As DataRow = dt.Rows(I)
                ' A card saved without lines has one row with an empty ItmNo, and that row adds no
                ' grid line.
                If Trim(R.Item("ItmNo").ToString) = "" Then Continue For
                ' A row is added once N reaches the real rows, leaving out the trailing new row;
                ' with 2 real rows plus the new row, N = 2 adds one.
                If N >= DGV1.Rows.Count - If(DGV1.AllowUserToAddRows, 1, 0) Then DGV1.Rows.Add()
                ' Cells up to index 9 are written, so a grid with fewer than 10 columns gets no
                ' lines.
                If DGV1.Rows(N).Cells.Count < 10 Then Exit For
                ' Column 0 is renumbered 1, 2, 3 from N rather than read from LineNo, so skipped
                ' rows leave no gaps.
                DGV1.Rows(N).Cells(0).Value = N + 1
                DGV1.Rows(N).Cells(1).Value = Trim(R.Item("ItmNo").ToString)
                DGV1.Rows(N).Cells(2).Value = Trim(R.Item("ItmName1").ToString)
                DGV1.Rows(N).Cells(5).Value = Trim(R.Item("UnitName").ToString)
                DGV1.Rows(N).Cells(6).Value = FormatNumber(Val(R.Item("Quan").ToString), DECIMAL_NO)
                DGV1.Rows(N).Cells(7).Value = FormatNumber(Val(R.Item("Price").ToString), DECIMAL_NO)
                DGV1.Rows(N).Cells(9).Value = FormatNumber(Val(R.Item("Amount").ToString), DECIMAL_NO)
                N += 1
            Next
            ' TOT_DBCR runs once, after all lines are in the grid.
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        ' Clearing first keeps a shorter card from showing lines left over from the previous one;
        ' in new mode this list is hidden and ignored.
        If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
            CLEAR_ALL()
            IMPORTDATA()
        End If
    End Sub

    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        ' Only new mode copies, and it does so without clearing, so the typed number in TXTNO
        ' stays.
        If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then IMPORTDATA()
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        ' Enter loads a typed number the same way as picking it from the list.
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CombNocopy1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        If e.KeyCode = Keys.Enter Then CombNocopy01_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' In new mode a typed number that another card already uses is replaced by the next one.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            ' The check runs only while creating a card, since edit and review use stored numbers.
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            Dim da As New OleDbDataAdapter("SELECT DocNo FROM PerMaint" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            ' Val then CStr matches the stored numbers, so typing '09' is checked as '9'.
            da.SelectCommand.Parameters.AddWithValue("?", CStr(Val(TXTNO.Text)))
            Dim dt As New DataTable("PerMaintTbl")
            da.Fill(dt)
            da.Dispose()
            If dt.Rows.Count > 0 Then
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                ' A clash is replaced by one past the highest stored number, and focus returns to
                ' TXTNO for another try.
                TXTNO.Text = SERIAL_DOC()
                TXTNO.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
