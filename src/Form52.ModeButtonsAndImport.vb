Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form52
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enters new mode. TXTNO replaces the number list and receives the next free serial,
    ''' BtnImpData replaces BtnSearch, and the boxes are reset.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Try
            ' BTN_STAT is set first because the handlers reached by later steps read it.
            ' CombNo_SelectedIndexChanged loads nothing while it is 1, and IMPORTDATA and
            ' TXTNO_LostFocus branch on it.
            BTN_STAT = 1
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
            ' Set directly, because BtnSearch_VisibleChanged runs only when BtnSearch changes,
            ' which here happens only if the list was showing.
            BtnImpData.Visible = True
            CLEAR_ALL()
            If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
            ' New mode can save but not delete. BtnSave_EnabledChanged turns Save off again for a
            ' user whose V52Sav is False.
            If BtnSave.Enabled = False Then BtnSave.Enabled = True
            ' SERIAL_DOC returns one more than the largest stored DocNo for this location, or "1".
            TXTNO.Text = SERIAL_DOC()
            ' Focusing TXTNO selects the whole serial through TXTNO_GotFocus.
            TXTNO.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shared by Edit and Review. BtnDelete_Click also calls it with BtnReview as the sender to
    ''' return to review mode.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click, BtnReview.Click
        Try
            ' Edit and review both pick a stored reception from the number list; only edit can save.
            BTN_STAT = If(sender Is BtnEdit, 2, 3)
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
            ' Edit can save but not delete; review can delete but not save, so deletion only
            ' happens from review. BtnSave_EnabledChanged may still turn either button off by
            ' permission.
            If BTN_STAT = 2 Then
                If BtnDelete.Enabled = True Then BtnDelete.Enabled = False
                If BtnSave.Enabled = False Then BtnSave.Enabled = True
            Else
                If BtnDelete.Enabled = False Then BtnDelete.Enabled = True
                If BtnSave.Enabled = True Then BtnSave.Enabled = False
            End If
            ' The list is refilled on every entry so it reflects saves and deletions. Binding a
            ' non-empty table selects its first number, which can load that reception through
            ' CombNo_SelectedIndexChanged.
            FIL_BRNNO_LIST()
            CombNo.Select()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the shown reception, as the maintenance order screen (Form54) deletes an order.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            ' With no number chosen, nothing happens and the mode stays as it is.
            If CombNo.Text.Trim = "" Then Exit Sub
            If MsgBox(MSG_GENRAL(0), MsgBoxStyle.YesNo, MSG_GENRAL(1)) = MsgBoxResult.Yes Then
                Dim CntD As New OleDbConnection(SqlProviderStr)
                CntD.Open()
                ' OleDb parameters bind by position, so the two AddWithValue calls must follow the
                ' order of the ? marks; their names are not matched. The table name is built from
                ' Brn_NO, while the values go in as parameters.
                Dim CmdD As New OleDbCommand("DELETE FROM RecCar" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", CntD)
                ' CODE2 is LOC_TYPE followed by GetLocNo(LOC_TYPE). Every query in this file
                ' limits receptions to this same key.
                CmdD.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
                ' Val then CStr normalises the typed number: "0012" becomes 12 and is sent as
                ' "12", so leading zeros or trailing text still match the stored row.
                CmdD.Parameters.AddWithValue("@DocNo", CStr(Val(CombNo.Text)))
                CmdD.ExecuteNonQuery()
                CmdD.Dispose() : CntD.Close()
                If CombNo.Visible Then CombNo.Text = ""
            End If
            ' Whether or not the user confirmed, the form switches to review. Checking BtnReview
            ' restyles the buttons through BtnNew_CheckedChanged, and BtnEdit_Click sets BTN_STAT
            ' to 3, clears the boxes and reloads the list, which no longer holds a deleted number.
            BtnReview.Checked = True
            Call BtnEdit_Click(BtnReview, EventArgs.Empty)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            ' Nothing is printed until a number is present in one of the two boxes.
            If Trim(CombNo.Text) = "" And Trim(TXTNO.Text) = "" Then Exit Sub
            Dim PrvDlg As New PrintPreviewDialog
            PrvDlg.Document = pdocCoreSample
            ' The preview dialog renders pdocCoreSample, which raises PrintPage for each page.
            PrvDlg.ShowDialog()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub pdocCoreSample_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pdocCoreSample.PrintPage
        Try
            ' The number comes from CombNo in edit and review mode and from TXTNO in new mode,
            ' whichever box is visible.
            Dim PDocNo As String = If(CombNo.Visible, Trim(CombNo.Text), Trim(TXTNO.Text))
            ' This filter is passed as text. Apostrophes in the CODE2 key are doubled (O'B becomes
            ' O''B), and the number passes through Val, so only its numeric value reaches the
            ' filter.
            g_pdocCoreSample_PrintPage("PDes", "PDes", "RecCar" & Brn_NO, "RecCar" & Brn_NO, "CODE2 = '" & Replace(Trim(LOC_TYPE & GetLocNo(LOC_TYPE)), "'", "''") & "' And DocNo = '" & CStr(Val(PDocNo)) & "' ", e)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Blanks the reception's boxes; the date and the user are today's and the current user.
    ''' </summary>
    Private Sub CLEAR_ALL()
        Try
            TxtserNo.Text = "" : TxtLwhaNo.Text = "" : TxtShasiNo.Text = ""
            CmbOwnerType.SelectedIndex = -1
            TxtCarNotes.Text = "" : TxtCarProblem.Text = ""
            TxtCustAccNo.Text = "" : TxtCustAccName.Text = "" : TxtCustMobile.Text = ""
            CmbFuelType.SelectedIndex = -1 : CmbMaintKind.SelectedIndex = -1
            ' Assigning a Date to Text converts it with the current culture. The time goes to
            ' MskUTimeA, and today's date also goes to MskUDateA.
            MskFDATE.Text = Date.Now
            MskUTimeA.Text = TimeOfDay
            MskUDateA.Text = Date.Now
            ' New and cleared receptions are attributed to the signed-in user. Outside new mode,
            ' IMPORTDATA overwrites these with the stored user.
            TxtEstUserNo.Text = USERNO
            TxtEstUserName.Text = USERNAME
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Returns the next document number for this location: with a stored maximum of 41 it returns
    ''' "42". With no rows for the location, MAX still returns one row holding DBNull, whose empty
    ''' text gives Val 0 and therefore "1".
    ''' </summary>
    Private Function SERIAL_DOC() As String
        Try
            Dim CntN As New OleDbConnection(SqlProviderStr)
            Dim COM As New OleDbDataAdapter("SELECT MAX(DocNo) AS MaxNo FROM RecCar" & Brn_NO & " WHERE CODE2 = ?", CntN)
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim DT As New DataTable("CustTbl")
            ' Fill opens and closes the connection itself when given a closed one.
            COM.Fill(DT)
            COM.Dispose() : CntN.Close()
            If DT.Rows.Count > 0 Then Return CStr(Val(DT.Rows(0).Item("MaxNo").ToString) + 1)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
        ' Reached only when the query fails or returns no row, so a failure also yields "1".
        Return "1"
    End Function

    Private Sub FIL_BRNNO_LIST()
        Try
            ' The old table is detached first, so ValueMember and DisplayMember are set with no
            ' source before the new table is bound.
            CombNo.DataSource = Nothing
            Dim CntN As New OleDbConnection(SqlProviderStr)
            ' Each DocNo appears once, in ascending order, for this location only; BDN and BUP
            ' step through this order.
            Dim COM As New OleDbDataAdapter("SELECT distinct  DocNo  FROM RecCar" & Brn_NO & " WHERE CODE2 = ?  order by DocNo", CntN)
            COM.SelectCommand.Parameters.AddWithValue("@CODE2", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim DT As New DataTable("CustTbl")
            COM.Fill(DT)
            CombNo.ValueMember = "DocNo"
            CombNo.DisplayMember = "DocNo"
            ' DocNo is set as both value and display member before the table is bound, so the list
            ' shows document numbers from the start.
            CombNo.DataSource = DT
            COM.Dispose() : CntN.Close()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shows a stored reception (its RecCar row, read back the way SAVEE writes it): the one
    ''' chosen in CombNo, or in new mode the car and customer of the one chosen in CombNoCopy01.
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            ' New mode reads CombNoCopy01, the reception to copy from; edit and review read
            ' CombNo.
            Dim DocNo As String = If(BTN_STAT = 1, Trim(CombNoCopy01.Text), Trim(CombNo.Text))
            If DocNo = "" Then Exit Sub
            ' The adapter gets its own connection, which Fill opens and closes. The ? parameters
            ' are positional again: CODE2 first, DocNo second.
            Dim da As New OleDbDataAdapter("SELECT * FROM RecCar" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("?", CStr(Val(DocNo)))
            Dim dt As New DataTable("RecCarTbl")
            da.Fill(dt)
            da.Dispose()
            ' A number with no row leaves the boxes as they are.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            TxtserNo.Text = Trim(R0.Item("CarDocNo").ToString)
            TxtLwhaNo.Text = Trim(R0.Item("CarLwhano").ToString)
            TxtShasiNo.Text = Trim(R0.Item("CarVehicleNo").ToString)
            ' OwnerType is the list index. A stored "1" selects the second entry, while a value of
            ' 2 or more, beyond the two entries, is skipped.
            If Val(R0.Item("OwnerType").ToString) < CmbOwnerType.Items.Count Then CmbOwnerType.SelectedIndex = Val(R0.Item("OwnerType").ToString)
            TxtCustAccNo.Text = Trim(R0.Item("CustId").ToString)
            TxtCustAccName.Text = Trim(R0.Item("CustName").ToString)
            TxtCustMobile.Text = Trim(R0.Item("CustMobile").ToString)
            ' Fuel type and maintenance kind are restored by their stored names, not by index.
            CmbFuelType.Text = Trim(R0.Item("FuelName").ToString)
            CmbMaintKind.Text = Trim(R0.Item("MaintName").ToString)
            ' In new mode only the car and customer are copied. Notes, problem, date, time and
            ' user stay as they were, so the new reception keeps today's date and the current
            ' user.
            If BTN_STAT <> 1 Then
                TxtCarNotes.Text = Trim(R0.Item("CarNotes").ToString)
                TxtCarProblem.Text = Trim(R0.Item("CarProblem").ToString)
                ' IsDate guards each conversion, so an empty or invalid stored value leaves the
                ' box unchanged. The date is shown as day/month/year.
                If IsDate(R0.Item("DocDate")) Then MskFDATE.Text = Format(CDate(R0.Item("DocDate")), "dd/MM/yyyy")
                If IsDate(R0.Item("Ftime")) Then DTPFTime.Value = CDate(R0.Item("Ftime"))
                TxtEstUserNo.Text = R0.Item("USER_NO").ToString
                TxtEstUserName.Text = Trim(R0.Item("UserName").ToString)
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Outside new mode, each newly chosen number clears the boxes first, so a number without a row
    ''' shows an empty reception instead of the previous one.
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
            CLEAR_ALL()
            IMPORTDATA()
        End If
    End Sub

    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        ' There is no CLEAR_ALL here: in new mode the copied car and customer are written over the
        ' boxes, while notes already typed stay.
        If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then IMPORTDATA()
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        ' Enter loads the typed number even when typing did not change the selected index. With
        ' KeyPreview on, Form2_KeyDown has already moved focus by the time this runs.
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CombNocopy1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        ' Same as CombNo_KeyDown, for the copy list in new mode.
        If e.KeyCode = Keys.Enter Then CombNocopy01_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' In new mode a typed number that another reception already uses is replaced by the next one.
    ''' </summary>
    Private Sub TXTNO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTNO.LostFocus
        Try
            ' Only new mode with TXTNO showing checks for a taken number.
            If BTN_STAT <> 1 Or TXTNO.Visible = False Then Exit Sub
            Dim da As New OleDbDataAdapter("SELECT DocNo FROM RecCar" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            da.SelectCommand.Parameters.AddWithValue("?", CStr(Val(TXTNO.Text)))
            Dim dt As New DataTable("RecCarTbl")
            da.Fill(dt)
            da.Dispose()
            ' A taken number is replaced. If 7 is typed and stored numbers reach 41, the box
            ' becomes "42" and takes focus again, with its text selected by TXTNO_GotFocus.
            If dt.Rows.Count > 0 Then
                MsgBox(MSG_GENRAL(0), MsgBoxStyle.Critical, MSG_GENRAL(1))
                TXTNO.Text = SERIAL_DOC()
                TXTNO.Select()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
