Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form49
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The procedures of a maintenance order, in their order: the index is the stage kept in
    ''' MntOrd.LastEvntIndx (the workshop board, Form55, shows the orders by it), as the events
    ''' report (Form92) lists them.
    ''' </summary>
    Private ReadOnly EvNamesAr() As String = {"اختر الاجراء", "استلام المهمة", "بداية المهمة", "انتهاء المهمة"}
    ''' <summary>
    ''' Must keep the same length and order as EvNamesAr. The save writes both names from one index,
    ''' and the cancel maps a stored Arabic name back to its index. Entry 0 is only a prompt and is
    ''' never saved, because the save needs an index above 0.
    ''' </summary>
    Private ReadOnly EvNamesEn() As String = {"Select process", "Receipt process", "Start process", "Finish process"}
    ' The maintenance kinds of the order screen (Form54, MntOrd.MaintName) in both languages:
    ' periodic reports read the preventive orders, normal reports the normal ones.
    Private ReadOnly KindPeriodic() As Object = {"وقائية", "Preventive"}
    ''' <summary>
    ''' Each kind is matched in both languages with OR, so an order is found whichever language its
    ''' maintenance kind was stored in.
    ''' </summary>
    Private ReadOnly KindNormal() As Object = {"عادية", "Normal"}

    ''' <summary>
    ''' Turns the list into the array Qry takes. The values must be in the same order as the ? marks
    ''' in SqlStr.
    ''' </summary>
    Private Function Qry49(ByVal SqlStr As String, ByVal Vals As List(Of Object)) As DataTable
        Return Qry(SqlStr, Vals.ToArray())
    End Function

    ''' <summary>
    ''' Logs the message, the form caption joined to TProc, Err.Number, and the part of the stack
    ''' trace text after its last letter "e".
    ''' </summary>
    Private Sub Err49(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub

    ''' <summary>
    ''' Every order query and update filters CODE2 on this value, so each location sees and changes
    ''' only its own orders.
    ''' </summary>
    Private Function Loc49() As String
        Return Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
    End Function

    ''' <summary>
    ''' The screen serves both maintenance reports (MaintRepcase set by the caller before Show: 0
    ''' periodic, tabs 1 and 2; 55 normal, tabs 3 and 4). The procedure lists are filled, the
    ''' procedure panels closed until "new task" is pressed.
    ''' </summary>
    Private Sub Form49_Load30(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs once per opening. Which page pair stays depends only on MaintRepcase, so the caller
        ' must set it before the form loads.
        Try
            windno(49) = 1
            ' Both procedure lists get the same entries, and each entry's position in the list is
            ' its stage number. The arrays must therefore be added whole and in order, or
            ' SelectedIndex would stop matching LastEvntIndx.
            For Each Cmb As ComboBox In New ComboBox() {CmbEvent, Cmb03Event}
                Cmb.Items.Clear()
                Cmb.Items.AddRange(If(LANG = 1, EvNamesEn, EvNamesAr))
            Next
            ' The engineer and technician lists differ only in the FType value they read. Both are
            ' limited to entries whose Pic equals LOC_TYPE followed by ShRoom_NO.
            For Each Cmb As ComboBox In New ComboBox() {CmbEngName, Cmb03EngName}
                FILL_cmbbox01("", "Select * From Defcard" & Trim(Brn_NO) & " Where FType = '919' And Pic = '" & Trim(LOC_TYPE) & Trim(ShRoom_NO) & "'  ", "Name", Cmb)
            Next
            For Each Cmb As ComboBox In New ComboBox() {CmbTechName, Cmb03TechName}
                FILL_cmbbox01("", "Select * From Defcard" & Trim(Brn_NO) & " Where FType = '920' And Pic = '" & Trim(LOC_TYPE) & Trim(ShRoom_NO) & "'  ", "Name", Cmb)
            Next
            ' The procedure panels stay hidden until an order is chosen and "new task" is pressed.
            GRB3.Visible = False : GRB33.Visible = False
            ' Each filter input starts enabled only if its checkbox is already checked.
            BtnCarSearch.Enabled = ChkTestCar.Checked
            MskFrom.Enabled = ChkTestDate.Checked : MskTo.Enabled = ChkTestDate.Checked
            TxtKmFrom.ReadOnly = Not ChkTestKm.Checked : TxtKmTo.ReadOnly = Not ChkTestKm.Checked
            TxtSearchCard.Enabled = ChkMaintcard.Checked
            ' Any MaintRepcase other than 55, not only 0, keeps the periodic pages 1 and 2.
            If MaintRepcase = 55 Then
                ' The kept page is chosen before the first one goes: Mono shows no page when the
                ' selected one is removed.
                Tab1.SelectedTab = TP3
                Tab1.TabPages.Remove(TP1) : Tab1.TabPages.Remove(TP2)
            Else
                Tab1.TabPages.Remove(TP3) : Tab1.TabPages.Remove(TP4)
            End If
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the maintenance orders of the location of one kind that meet the conditions, with
    ''' their last procedure; an order's lines (one MntOrd row each) show as one order.
    ''' </summary>
    Private Sub ShowOrders(ByVal Grid As DataGridView, ByVal Kind() As Object, ByVal Cond As String, ByVal Vals As List(Of Object))
        ' The location and both kind values go at the front of the list, because their three ?
        ' marks come before the marks in Cond. The caller's list is changed in place.
        Vals.InsertRange(0, New Object() {Loc49(), Kind(0), Kind(1)})
        ' DISTINCT over the eight selected columns is what merges an order's lines into one row.
        ' The procedure column is chosen by LANG and renamed LastEvnt, so the grid layout is the
        ' same in both languages.
        Dim dt As DataTable = Qry49("SELECT DISTINCT DocNo , DocDate , CarDocNo , CarLwhano , CustName , KmRead , " & If(LANG = 1, "LastEvntNameEn", "LastEvntNameAr") & " AS LastEvnt , LastEvntIndx FROM MntOrd" & Brn_NO &
                                    " WHERE CODE2 = ? AND (MaintName = ? OR MaintName = ?)" & Cond & " ORDER BY DocNo", Vals)
        Grid.DataSource = dt
        ' The eight headings match the eight selected columns by position. The last one belongs to
        ' LastEvntIndx.
        Dim Heads() As String = If(LANG = 1, New String() {"No.", "Date", "Car No.", "Plate", "Customer", "Km", "Last process", ""},
                                             New String() {"الرقم", "التاريخ", "رقم المركبة", "اللوحة", "العميل", "كم", "اخر اجراء", ""})
        For I As Integer = 0 To Grid.Columns.Count - 1
            Grid.Columns(I).HeaderText = Heads(I)
        Next
        ' Column 7 holds LastEvntIndx. It is hidden, but BtnEventExec_Click reads it as the
        ' order's current stage.
        Grid.Columns(7).Visible = False
    End Sub

    ''' <summary>
    ''' The periodic maintenance report: preventive orders by date, kilometres and car.
    ''' </summary>
    Private Sub BtnExcute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcute.Click
        Try
            ' The dates are checked only when the date filter is on. The other filters are not
            ' validated.
            If ChkTestDate.Checked And (Not IsDate(MskFrom.Text) Or Not IsDate(MskTo.Text)) Then
                MsgBox("التاكد من قيم التاريخ .. Check the date values", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Dim Cond As String = ""
            Dim Vals As New List(Of Object)
            If ChkTestDate.Checked Then
                ' Each filter adds its SQL and its values together, which keeps the marks and the
                ' values in step. For example, with the date and car filters on, Cond has three
                ' marks and Vals has [from, to, car]. ShowOrders then puts the location and two
                ' kinds in front, giving six values for six marks.
                Cond = Cond & " AND DocDate >= ? AND DocDate <= ?"
                Vals.Add(DateValue(MskFrom.Text)) : Vals.Add(DateValue(MskTo.Text))
            End If
            If ChkTestKm.Checked Then
                Cond = Cond & " AND KmRead >= ? AND KmRead <= ?"
                ' Val reads the leading number and gives 0 for empty or non-numeric text. So
                ' "12abc" filters from 12, and a blank "to" box keeps only readings of 0 or less.
                Vals.Add(Val(TxtKmFrom.Text)) : Vals.Add(Val(TxtKmTo.Text))
            End If
            If ChkTestCar.Checked Then
                Cond = Cond & " AND CarDocNo = ?"
                Vals.Add(Trim(TxtCarNo.Text))
            End If
            ShowOrders(DGV1, KindPeriodic, Cond, Vals)
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' The normal maintenance report: normal orders, or the chosen maintenance card (order).
    ''' </summary>
    Private Sub Btn03Excute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn03Excute.Click
        Try
            Dim Cond As String = ""
            Dim Vals As New List(Of Object)
            ' The card number is the only filter of the normal report. With the box unchecked,
            ' every normal order of the location is shown.
            If ChkMaintcard.Checked Then
                Cond = " AND DocNo = ?"
                Vals.Add(Trim(TxtCardNo.Text))
            End If
            ShowOrders(DGV3, KindNormal, Cond, Vals)
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' New task: opens the procedure panel for the order chosen in the report, proposing its next
    ''' procedure, today's date and time and its kilometres.
    ''' </summary>
    Private Sub BtnEventExec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEventExec.Click, Btn03EventExec.Click
        Try
            ' One handler serves both pages. The sender decides whether the page-3 controls or the
            ' page-1 controls are used.
            Dim P3 As Boolean = sender Is Btn03EventExec
            Dim Grid As DataGridView = If(P3, DGV3, DGV1)
            Dim Grb As GroupBox = If(P3, GRB33, GRB3)
            Dim Cmb As ComboBox = If(P3, Cmb03Event, CmbEvent)
            If Grid.CurrentRow Is Nothing OrElse Grid.CurrentRow.Index < 0 OrElse Grid.Columns.Count = 0 Then
                MsgBox("اختر طلب الصيانة من النتيجة .. Choose the maintenance order in the result", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Dim R As DataGridViewRow = Grid.CurrentRow
            ' Reads the current stage from the hidden LastEvntIndx column. Val of an empty cell's
            ' text gives 0, which is the stage of a new order.
            Dim Last As Integer = Val(R.Cells(7).Value.ToString)
            ' The order number is kept in the panel's Tag, and the save reads it from there.
            ' Moving the grid selection afterwards therefore does not change which order is saved.
            Grb.Tag = Trim(R.Cells(0).Value.ToString)
            Grb.Visible = True
            Dim LblLast As Label = If(P3, Lbl03LastEventIndex, LblLastEventIndex)
            Dim LblInfo As Label = If(P3, Lbl03EventInfo, LblEventInfo)
            Dim Msk As MaskedTextBox = If(P3, Msk03EventDATE, MskEventDATE)
            Dim DTP As DateTimePicker = If(P3, DTP03EventTime, DTPEventTime)
            Dim Km As TextBox = If(P3, Txt03Currkm, Txtcurrkm)
            ' This label is the stage the combo handler compares against, so the current stage
            ' cannot be saved again.
            LblLast.Text = Last
            ' Shows the order number, plate and last procedure name from columns 0, 3 and 6.
            LblInfo.Text = Trim(R.Cells(0).Value.ToString) & " / " & Trim(R.Cells(3).Value.ToString) & " / " & Trim(R.Cells(6).Value.ToString)
            ' Resetting to -1 first makes the next assignment always raise SelectedIndexChanged.
            ' That re-checks the save button against the new label even when the proposed index
            ' equals the old one.
            Cmb.SelectedIndex = -1
            ' Proposes the next stage, capped at the last entry. For example, stage 0 gives 1.
            ' Stage 3 gives Min(4, 3) = 3, which equals the current stage, so the save button
            ' stays disabled.
            Cmb.SelectedIndex = Math.Min(Last + 1, Cmb.Items.Count - 1)
            Msk.Text = Now.Date
            DTP.Value = Now
            ' The kilometres come from the order's KmRead in column 5.
            Km.Text = R.Cells(5).Value.ToString
            Cmb.Select()
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' A procedure can be saved once one is chosen that is not the order's current one.
    ''' </summary>
    Private Sub CmbEvent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEvent.SelectedIndexChanged, Cmb03Event.SelectedIndexChanged
        Try
            Dim P3 As Boolean = sender Is Cmb03Event
            Dim Cmb As ComboBox = sender
            Dim BtnSav As Button = If(P3, Btn03SaveEvent, BtnSaveEvent)
            ' Saving is allowed for any stage above 0 except the current one. For example, with
            ' current stage 1, entries 2 and 3 enable the button, and so does going back to 1 from
            ' a later stage.
            BtnSav.Enabled = Cmb.SelectedIndex > 0 And Cmb.SelectedIndex <> Val(If(P3, Lbl03LastEventIndex, LblLastEventIndex).Text)
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Records the procedure for the order (a MaintEvents row with the order's car and kind) and
    ''' makes it the order's last procedure, then shows the report again.
    ''' </summary>
    Private Sub BtnSaveEvent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveEvent.Click, Btn03SaveEvent.Click
        Try
            Dim P3 As Boolean = sender Is Btn03SaveEvent
            Dim Grb As GroupBox = If(P3, GRB33, GRB3)
            Dim Cmb As ComboBox = If(P3, Cmb03Event, CmbEvent)
            Dim Msk As MaskedTextBox = If(P3, Msk03EventDATE, MskEventDATE)
            Dim Ev As Integer = Cmb.SelectedIndex
            ' Tag is Nothing before any new task and "" after a save. Both give "", which the
            ' check below refuses.
            Dim DocNo As String = If(Grb.Tag, "").ToString
            If DocNo = "" Or Ev <= 0 Or Not IsDate(Msk.Text) Then
                MsgBox("اختر الاجراء وتاريخه .. Choose the process and its date", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' The order is read again for its car and kind. When the order has several lines, the
            ' first row returned supplies them.
            Dim Ord As DataTable = Qry49("SELECT * FROM MntOrd" & Brn_NO & " WHERE CODE2 = ? AND DocNo = ?", New List(Of Object)({Loc49(), DocNo}))
            ' An order that is no longer in the location ends the save without a message.
            If Ord.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = Ord.Rows(0)
            ' The date comes from the mask and the time from the picker. They are stored in
            ' separate columns.
            Dim EvDate As Date = DateValue(Msk.Text)
            Dim EvTime As Date = If(P3, DTP03EventTime, DTPEventTime).Value
            ' The order number fills both DocNo and MaintDocNo, and DocTypeName gets the form
            ' caption. ServiceType takes the order's MaintName, which is the column the history
            ' query filters by kind.
            Exe("INSERT INTO MaintEvents" & Brn_NO & " (EventName , EventNameEn , DocNo , MaintDocNo , CarDocNo , CarLwhano , CarVehicleNo , DocDate , Ftime , TechName , EngName , EventKmRead , DocTypeName , ServiceType) VALUES (? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ? , ?)",
                  EvNamesAr(Ev), EvNamesEn(Ev), DocNo, DocNo, R0.Item("CarDocNo").ToString, R0.Item("CarLwhano").ToString, R0.Item("CarVehicleNo").ToString, EvDate, EvTime,
                  Trim(If(P3, Cmb03TechName, CmbTechName).Text), Trim(If(P3, Cmb03EngName, CmbEngName).Text), Val(If(P3, Txt03Currkm, Txtcurrkm).Text), Trim(Me.Text), R0.Item("MaintName").ToString)
            ' The WHERE matches CODE2 and DocNo, so every line of the order gets the new last
            ' procedure.
            Exe("UPDATE MntOrd" & Brn_NO & " SET LastEvntIndx = ? , LastEvntNameAr = ? , LastEvntNameEn = ? , LastEvntDate = ? , LastEvntTime = ? WHERE CODE2 = ? AND DocNo = ?",
                  Ev, EvNamesAr(Ev), EvNamesEn(Ev), EvDate, EvTime, Loc49(), DocNo)
            ' Clearing Tag means a second save without a new "new task" fails the order check.
            Grb.Visible = False : Grb.Tag = ""
            ' Runs the same report again with its current filters, so the grid shows the new last
            ' procedure.
            If P3 Then Btn03Excute_Click(Btn03Excute, EventArgs.Empty) Else BtnExcute_Click(BtnExcute, EventArgs.Empty)
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    Private Sub Btn03Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn03Exit.Click
        ' Clearing the selection also disables the save button through the combo handler.
        Cmb03Event.SelectedIndex = -1
        GRB33.Visible = False
    End Sub

    ''' <summary>
    ''' The procedures recorded for the orders of the report's kind, by date and car (periodic) or
    ''' maintenance card (normal).
    ''' </summary>
    Private Sub BtnEvHstry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEvHstry.Click, Btn04EvHstry.Click
        Try
            Dim P4 As Boolean = sender Is Btn04EvHstry
            ' Page 4 lists normal orders and page 2 lists periodic ones.
            Dim Kind() As Object = If(P4, KindNormal, KindPeriodic)
            Dim MskF As MaskedTextBox = If(P4, Msk04EvFromDate, MskEvFromDate)
            Dim MskT As MaskedTextBox = If(P4, Msk04EvToDate, MskEvToDate)
            Dim Cond As String = ""
            ' The two kind values lead the list, because the ServiceType marks come before those
            ' in Cond.
            Dim Vals As New List(Of Object)({Kind(0), Kind(1)})
            If If(P4, Chk04EvToDate, ChkEvToDate).Checked Then
                If Not IsDate(MskF.Text) Or Not IsDate(MskT.Text) Then
                    MsgBox("التاكد من قيم التاريخ .. Check the date values", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                    Exit Sub
                End If
                Cond = Cond & " AND DocDate >= ? AND DocDate <= ?"
                Vals.Add(DateValue(MskF.Text)) : Vals.Add(DateValue(MskT.Text))
            End If
            ' The card filter exists only on page 4 and the car filter only on page 2. Each adds
            ' its mark and value together.
            If P4 And Chk04CardEv.Checked Then
                Cond = Cond & " AND DocNo = ?" : Vals.Add(Trim(Txt04CardNo.Text))
            ElseIf Not P4 And ChkCarEv.Checked Then
                Cond = Cond & " AND CarDocNo = ?" : Vals.Add(Trim(TxtcarNoEv.Text))
            End If
            Dim Grid As DataGridView = If(P4, DGV4, DGV2)
            ' Column 0 is DNum. It is hidden below, but BtnEvDel_Click reads it to find the row to
            ' delete.
            Grid.DataSource = Qry49("SELECT DNum , DocNo , CarDocNo , CarLwhano , " & If(LANG = 1, "EventNameEn", "EventName") & " AS EvName , DocDate , Ftime , EventKmRead , TechName , EngName FROM MaintEvents" & Brn_NO &
                                    " WHERE (ServiceType = ? OR ServiceType = ?)" & Cond & " ORDER BY DNum", Vals)
            ' The ten headings match the ten selected columns by position.
            Dim Heads() As String = If(LANG = 1, New String() {"", "Order", "Car No.", "Plate", "Process", "Date", "Time", "Km", "Technician", "Engineer"},
                                                 New String() {"", "الطلب", "رقم المركبة", "اللوحة", "الاجراء", "التاريخ", "الوقت", "كم", "الفني", "المهندس"})
            For I As Integer = 0 To Grid.Columns.Count - 1
                Grid.Columns(I).HeaderText = Heads(I)
            Next
            Grid.Columns(0).Visible = False
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the procedure chosen in the history: its row goes, and the order's last procedure
    ''' becomes the one recorded before it (none: the order is new again).
    ''' </summary>
    Private Sub BtnEvDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEvDel.Click, Btn04EvDel.Click
        Try
            Dim P4 As Boolean = sender Is Btn04EvDel
            Dim Grid As DataGridView = If(P4, DGV4, DGV2)
            If Grid.CurrentRow Is Nothing OrElse Grid.Columns.Count = 0 Then Exit Sub
            ' The row is identified by DNum from column 0. Its order number comes from column 1.
            Dim DNum As Integer = Val(Grid.CurrentRow.Cells(0).Value.ToString)
            Dim DocNo As String = Trim(Grid.CurrentRow.Cells(1).Value.ToString)
            If MsgBox("هل تريد الغاء الاجراء ؟" & vbCrLf & "Cancel this process?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            ' Only the chosen procedure row is deleted. The order's other procedures stay.
            Exe("DELETE FROM MaintEvents" & Brn_NO & " WHERE DNum = ?", DNum)
            ' The order's remaining procedures are read in DNum order, and the last one becomes
            ' the order's last procedure.
            Dim Rest As DataTable = Qry49("SELECT EventName , EventNameEn , DocDate , Ftime FROM MaintEvents" & Brn_NO & " WHERE DocNo = ? ORDER BY DNum", New List(Of Object)({DocNo}))
            If Rest.Rows.Count = 0 Then
                ' With nothing left, the order goes back to stage 0 with empty names and no date
                ' or time. The next "new task" then proposes stage 1.
                Exe("UPDATE MntOrd" & Brn_NO & " SET LastEvntIndx = 0 , LastEvntNameAr = '' , LastEvntNameEn = '' , LastEvntDate = NULL , LastEvntTime = NULL WHERE CODE2 = ? AND DocNo = ?", Loc49(), DocNo)
            Else
                Dim RL As DataRow = Rest.Rows(Rest.Rows.Count - 1)
                ' The stage is recovered by looking up the stored Arabic name in EvNamesAr. A name
                ' not found gives -1, which Math.Max turns into 0. For example, the name at index
                ' 2 gives stage 2.
                Exe("UPDATE MntOrd" & Brn_NO & " SET LastEvntIndx = ? , LastEvntNameAr = ? , LastEvntNameEn = ? , LastEvntDate = ? , LastEvntTime = ? WHERE CODE2 = ? AND DocNo = ?",
                      Math.Max(Array.IndexOf(EvNamesAr, RL.Item("EventName").ToString), 0), RL.Item("EventName").ToString, RL.Item("EventNameEn").ToString, RL.Item("DocDate"), RL.Item("Ftime"), Loc49(), DocNo)
            End If
            ' Reloads the history of the same page with its current conditions.
            BtnEvHstry_Click(If(P4, Btn04EvHstry, BtnEvHstry), EventArgs.Empty)
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    ''' <summary>
    ''' Entering the history conditions proposes today for the empty dates.
    ''' </summary>
    Private Sub GRB21_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GRB21.Enter, GRB41.Enter
        Try
            ' Only boxes without a valid date get today, so dates already typed are kept.
            For Each M As MaskedTextBox In If(sender Is GRB41, New MaskedTextBox() {Msk04EvFromDate, Msk04EvToDate}, New MaskedTextBox() {MskEvFromDate, MskEvToDate})
                If Not IsDate(M.Text) Then M.Text = Now.Date
            Next
        Catch ex As Exception
            Err49(ex, MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

End Class
