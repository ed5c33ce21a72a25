Imports System.IO
Imports System.Windows.Forms.DataGridView
Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form92
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both period boxes of this tab share one handler. The sender's Name decides which box is
    ''' meant, and its whole text is selected so that a typed date replaces the old one instead of
    ''' being inserted into it.
    ''' </summary>
    Private Sub Msk03From_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Msk03To.GotFocus, Msk03From.GotFocus
        Try
            Select Case Trim(sender.name)
                Case "Msk03From"
                    With Me.Msk03From
                        .Focus()
                        .SelectionStart = 0
                        .SelectionLength = Len(Me.Msk03From.Text)
                    End With

                Case "Msk03To"

                    With Me.Msk03To
                        .Focus()
                        .SelectionStart = 0
                        .SelectionLength = Len(Me.Msk03To.Text)
                    End With

            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the start box moves straight to the end box of the same period.
    ''' </summary>
    Private Sub Msk03From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Msk03From.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Me.Msk03To.Focus()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Btn3exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn03exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens Form62 to build an extra condition for the maintenance order report. TCondNo is set to
    ''' 9204 before Form62 appears, while BtnCond5 sets 9205, so this shared value separates the two
    ''' reports. The field list comes from the MntDes01 rows with Task '102': HeadA for LANG 0 and
    ''' HeadE for LANG 1. Any other LANG leaves the list as it was.
    ''' </summary>
    Private Sub BtnCond4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond4.Click
        Dim DesFile As String = ""
        TCondNo = 9204
        DesFile = "MntDes01"
        Form62.TxtDesFile.Text = DesFile.Trim
        If LANG = 0 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & DesFile.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & DesFile.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If
        ' Form62 gets this form's name, and only its GRB2 group stays visible, moved to the
        ' top-left corner of a 358-pixel-wide window.
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2
        ' The main window takes no input while Form62 is open.
        MDIParent1.Enabled = False
        Form62.Show()
    End Sub

    ''' <summary>
    ''' Builds the maintenance order report in five steps. It checks the period, copies the matching
    ''' mntOrd rows of this branch into a fresh temporary table, and lets RepGridBuiltSql lay that
    ''' table out with any user condition. It then sets Form8's captions. PRG4 advances 10, 20 … 60
    ''' along these steps and is hidden at the end.
    ''' </summary>
    Private Sub Btn04Exe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn04Exe.Click
        Dim Pmt1 As String = ""
        Dim Qury As String = ""
        Dim Msgr As String = ""

        PRG4.Visible = False
        PRG4.Visible = True
        PRG4.Minimum = 0
        PRG4.Maximum = 100
        PRG4.Value = 0

        Msgr = ""
        Qury = ""
        PRG4.Value = 10
        ' Dates are checked only for a chosen period. An empty box gives the single "Check the
        ' date values" line; otherwise each box that IsDate rejects adds its own line.
        If Rd04Ind.Checked = True Then
            If Trim(Msk04From.Text) = "" Or Trim(Msk04To.Text) = "" Then
                Msgr = Msgr + " التاكد من قيم التاريخ * .. Check the date values " & vbCrLf
            Else
                If Not IsDate(Msk04From.Text) Then
                    Msgr = Msgr + " التاكد من تاريخ البداية .. Check the start date" & vbCrLf
                End If
                If Not IsDate(Msk04To.Text) Then
                    Msgr = Msgr + " التاكد من تاريخ النهاية .. Check the End date" & vbCrLf
                End If
            End If
        End If

        ' All problems are shown together in one message, and the handler stops before any table
        ' is created.
        If Trim(Msgr) <> "" Then
            Msgr = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & "Please correct the following selection(s)" & vbCrLf & Msgr
            MessageBox.Show(Msgr, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        PRG4.Value = 20


        Lnk4.Visible = True
        Lnk4.Text = " Operation Start ....."
        Lnk4.Refresh()
        Pmt1 = ""
        Qury = ""

        ' Pmt1 is still empty here, so the first branch builds the filter. DateValue keeps only
        ' the date part, so both bounds are written as MM/dd/yyyy with 00:00:00.
        If Rd04Ind.Checked = True Then
            If Pmt1 = "" Then
                Pmt1 = " DocDate >=  '" & Format(DateValue(Msk04From.Text), "MM/dd/yyyy HH:mm:ss") & "' and  DocDate <=  '" & Format(DateValue(Msk04To.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                Pmt1 = "(" & Pmt1 & ")" & " And ( " & " DocDate >=  '" & Format(DateValue(Msk04From.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  " & " DocDate <=  '" & Format(DateValue(Msk04To.Text), "MM/dd/yyyy HH:mm:ss") & "' )"
            End If
        End If


        ' An order is one MntOrd row per line (Form54 SAVEE); its first line stands for it here.
        If Trim(Pmt1) <> "" Then
            Pmt1 = " Where " & Pmt1 & " And LineNo <= 1 "
        Else
            Pmt1 = " Where LineNo <= 1 "
        End If

        ' Rows are copied in ascending ID order.
        Qury = " Order by ID ASC "

        PRG4.Value = 30

        Dim FileName As String = ""
        FileName = ""

        ' KillTempFileSql returns the name of the temporary table. An empty name ends the report
        ' before any connection is opened; otherwise the table is created from the script text in
        ' SqlCreatFiles\MntData.txt under Sfiles_PATH.
        FileName = KillTempFileSql("MntData")
        If Trim(FileName) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\MntData.txt").Trim, FileName.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & " Cannot handle data file ... Finish report ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alarm Message")
            Exit Sub
        End If


        PRG4.Value = 40

        ' Both connections are opened, but the insert runs on CDB2. The Finally closes both even
        ' when the insert throws; that error is not caught here and leaves the handler afterwards.
        Dim CDB1 As New OleDbConnection
        Dim CDB2 As New OleDbConnection
        CDB1 = New OleDbConnection(SqlProviderStr)
        CDB1.Open()

        CDB2 = New OleDbConnection(SqlProviderStr)
        CDB2.Open()

        'The insert statement
        Dim Insert As String
        Dim StrFld As String
        Dim InsFields As String

        ' INSERT … SELECT pairs the columns by position, so StrFld and InsFields must list the
        ' same columns in the same order. A column added to one needs the same place in the other
        ' and a column in the MntData script.
        InsFields = "ID,DocNo,DocDate,Ftime,CarDocNo,CarVehicleNo,CarLwhano,CustId,CustName,CustMobile,FuelName,MaintNAme,KmRead,EngName,TechName,TotalAmount,LastEvntNameAr,LastEvntNameEn,LastEvntDate,LastEvntTime,RecDocrelate,RecDocNo,SalDocRelate,SalDocNo,SalOriFTYPE"

        StrFld = "ID  ,DocNo,DocDate,Ftime,CarDocNo,CarVehicleNo,CarLwhano,CustId,CustName,CustMobile,FuelName,MaintNAme,KmRead,EngName,TechName,TotalAmount,LastEvntNameAr,LastEvntNameEn,LastEvntDate,LastEvntTime,RecDocrelate,RecDocNo,SalDocRelate,SalDocNo,SalOriFTYPE"

        ' The source table is mntOrd followed by Brn_NO. The statement ends in the Where filter
        ' and then " Order by ID ASC ".
        Insert = "INSERT INTO " & FileName & " (" & StrFld & ") SELECT " & InsFields & " FROM mntOrd" & Brn_NO & " " & Pmt1 & Qury & ""

        Dim InsertCmd As New OleDbCommand
        InsertCmd = New OleDbCommand(Insert, CDB2)

        Try
            InsertCmd.ExecuteNonQuery()
        Finally
            InsertCmd.Dispose()
            CDB1.Close()
            CDB2.Close()
        End Try

        PRG4.Value = 50

        Dim SqlCondStr As String = ""
        ' The condition built in Form62 is used only when ChkCond4 is ticked and its text is not
        ' empty. It filters the temporary table, not mntOrd.
        If ChkCond4.Checked = True Then
            If TxtSqlCond4.Text <> "" Then
                SqlCondStr = " Where " & Trim(TxtSqlCond4.Text) & " "
            End If
        End If

        ' The grid lists orders by ID, and within one ID by DLevel.
        Call RepGridBuiltSql("mntDes", "MntDes", "01", FileName.Trim, FileName.Trim, 2, "", Trim(SqlCondStr), " ORDER BY ID ASC , DLevel Asc")

        PRG4.Value = 60
        ' Form8 starts at level 1 with Txtsmn at 0 before its captions are set.
        Form8.TXTCURRLEVEL.Text = 1
        Form8.Txtsmn.Text = 0

        If LANG = 0 Then
            Form8.Text = "تقرير بيانات طلب الخدمة "
        Else
            Form8.Text = "Maintenance Order report"
        End If

        ' Lbl1 repeats Form8's title followed by the period. "Full" is shown when all dates are
        ' chosen; otherwise the From and To texts appear exactly as typed.
        If (Rd04All.Checked = True) Then
            If LANG = 0 Then
                Form8.Lbl1.Text = Form8.Text & " تقرير بيانات طلب الصيانة عن الفتره : كامله "
            Else
                Form8.Lbl1.Text = Form8.Text & "Maintenance order for the period: full "
            End If
        ElseIf (Rd04Ind.Checked = True) Then

            If LANG = 0 Then
                Form8.Lbl1.Text = Form8.Text & " تقرير بيانات طلب الصيانة عن    الفترة : من " & Trim(Msk04From.Text) & " الي " & Trim(Msk04To.Text)
            Else
                Form8.Lbl1.Text = Form8.Text & " Recept Customers Data    Period: from " & Trim(Msk04From.Text) & " TO : " & Trim(Msk04To.Text)
            End If
        End If

        PRG4.Visible = False

    End Sub


    ''' <summary>
    ''' Handles both radio buttons, so it runs for the one being cleared as well as the one being
    ''' set; the branch follows whichever is checked. All dates empties and locks the boxes, so
    ''' Btn04Exe skips their checks. A period fills both boxes with today's date and puts the cursor
    ''' on the start box.
    ''' </summary>
    Private Sub Rd04All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rd04Ind.CheckedChanged, Rd04All.CheckedChanged

        Try
            If Rd04All.Checked = True Then
                Msk04From.Enabled = False
                Msk04To.Enabled = False
                Msk04From.Text = ""
                Msk04To.Text = ""
            ElseIf Rd04Ind.Checked = True Then
                Msk04From.Enabled = True
                Msk04To.Enabled = True
                Msk04From.Text = Now.Date
                Msk04To.Text = Now.Date
                Msk04From.Focus()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Same whole-text selection as the third tab, for this tab's two period boxes.
    ''' </summary>
    Private Sub Msk04From_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Msk04To.GotFocus, Msk04From.GotFocus
        Try
            Select Case Trim(sender.name)
                Case "Msk04From"
                    With Me.Msk04From
                        .Focus()
                        .SelectionStart = 0
                        .SelectionLength = Len(Me.Msk04From.Text)
                    End With

                Case "Msk04To"

                    With Me.Msk04To
                        .Focus()
                        .SelectionStart = 0
                        .SelectionLength = Len(Me.Msk04To.Text)
                    End With

            End Select
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter in the start box moves to the end box.
    ''' </summary>
    Private Sub Msk04From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Msk04From.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Me.Msk04To.Focus()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    Private Sub Btn5exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn05exit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Same as BtnCond4, but for the events report: field list from EvtDes01 and TCondNo 9205.
    ''' </summary>
    Private Sub BtnCond5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond5.Click
        Dim DesFile As String = ""
        TCondNo = 9205
        DesFile = "EvtDes01"
        Form62.TxtDesFile.Text = DesFile.Trim
        If LANG = 0 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & DesFile.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & DesFile.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2
        MDIParent1.Enabled = False
        Form62.Show()
    End Sub

    ''' <summary>
    ''' Builds the events report the same way as Btn04Exe, from the MaintEvents table of this
    ''' branch. Card number, event, technician and engineer can narrow it further, each as a bound
    ''' parameter.
    ''' </summary>
    Private Sub Btn05Exe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn05Exe.Click
        Dim Pmt1 As String = ""
        Dim Qury As String = ""
        Dim Msgr As String = ""

        PRG5.Visible = False
        PRG5.Visible = True
        PRG5.Minimum = 0
        PRG5.Maximum = 100
        PRG5.Value = 0

        Msgr = ""
        Qury = ""
        PRG5.Value = 10
        If Rd05Ind.Checked = True Then
            If Trim(Msk05From.Text) = "" Or Trim(Msk05To.Text) = "" Then
                Msgr = Msgr + " التاكد من قيم التاريخ * .. Check the date values " & vbCrLf
            Else
                If Not IsDate(Msk05From.Text) Then
                    Msgr = Msgr + " التاكد من تاريخ البداية .. Check the start date" & vbCrLf
                End If
                If Not IsDate(Msk05To.Text) Then
                    Msgr = Msgr + " التاكد من تاريخ النهاية .. Check the End date" & vbCrLf
                End If
            End If
        End If

        If Trim(Msgr) <> "" Then
            Msgr = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & "Please correct the following selection(s)" & vbCrLf & Msgr
            MessageBox.Show(Msgr, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        PRG5.Value = 20


        Lnk5.Visible = True
        Lnk5.Text = " Operation Start ....."
        Lnk5.Refresh()
        Pmt1 = ""
        Qury = ""
        ' OleDb binds "?" by position, so each filter below adds its "?" to Pmt1 and its value to
        ' PrmVals at the same time. This keeps the two in one order. For example, card and
        ' technician ticked give " DocNo =  ?  And  TechName =  ? " with PrmVals holding the card
        ' number, then the technician.
        Dim PrmVals As New List(Of String)

        ' Pmt1 is empty here, so the date filter always comes first when a period is chosen.
        If Rd05Ind.Checked = True Then
            If Pmt1 = "" Then
                Pmt1 = " DocDate >=  '" & Format(DateValue(Msk05From.Text), "MM/dd/yyyy HH:mm:ss") & "' and  DocDate <=  '" & Format(DateValue(Msk05To.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                Pmt1 = "(" & Pmt1 & ")" & " And ( " & " DocDate >=  '" & Format(DateValue(Msk05From.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  " & " DocDate <=  '" & Format(DateValue(Msk05To.Text), "MM/dd/yyyy HH:mm:ss") & "' )"
            End If
        End If


        If ChkMaintcard.Checked = True Then
            If Pmt1 = "" Then
                Pmt1 = " DocNo =  ? "
            Else
                Pmt1 = Pmt1 & " And " & " DocNo =  ? "
            End If
            PrmVals.Add(Trim(TxtCardNo.Text))
        End If


        If Chk05EvtName.Checked = True Then
            If Pmt1 = "" Then
                Pmt1 = " EventName =  ? "
            Else
                Pmt1 = Pmt1 & " And " & " EventName =  ? "
            End If
            PrmVals.Add(Trim(Cmb05Event.Text))
        End If

        If Chk05TechName.Checked = True Then
            If Pmt1 = "" Then
                Pmt1 = " TechName =  ? "
            Else
                Pmt1 = Pmt1 & " And " & " TechName =  ? "
            End If
            PrmVals.Add(Trim(Cmb05TechName.Text))
        End If

        If Chk05EngName.Checked = True Then
            If Pmt1 = "" Then
                Pmt1 = " EngName =  ? "
            Else
                Pmt1 = Pmt1 & " And " & " EngName =  ? "
            End If
            PrmVals.Add(Trim(Cmb05EngName.Text))
        End If


        ' Unlike the order report there is no LineNo filter: every matching event row is copied.
        ' With nothing ticked, no Where is added at all.
        If Trim(Pmt1) <> "" Then
            Pmt1 = " Where " & Pmt1 & ""
        End If

        Qury = " Order by ID ASC "

        PRG5.Value = 30

        Dim FileName As String = ""
        FileName = ""

        FileName = KillTempFileSql("EvtData")
        If Trim(FileName) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\EvtData.txt").Trim, FileName.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & " Cannot handle data file ... Finish report ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alarm Message")
            Exit Sub
        End If
        ' The temporary table is named by KillTempFileSql("EvtData") and created from
        ' SqlCreatFiles\EvtData.txt, with the same stop when no name is returned.
        PRG5.Value = 40

        Dim CDB1 As New OleDbConnection
        Dim CDB2 As New OleDbConnection
        CDB1 = New OleDbConnection(SqlProviderStr)
        CDB1.Open()

        CDB2 = New OleDbConnection(SqlProviderStr)
        CDB2.Open()

        'The insert statement
        Dim Insert As String
        Dim StrFld As String
        Dim InsFields As String


        ' Same positional pairing as in the order report: these two lists and the EvtData script
        ' must keep the same columns in the same order.
        InsFields = "EventName,CarDocNo,DocNo,CarVehicleNo,CarLwhano,DocDate,Ftime,TechName,EngName,EventNameen,MaintDocno,ItmNo,EventKmRead,DoctypeName,ItmName,ServIceType,DGV4Price,DGV4Quntity,DGV4Amount"

        StrFld = "EventName  ,CarDocNo,DocNo,CarVehicleNo,CarLwhano,DocDate,Ftime,TechName,EngName,EventNameen,MaintDocno,ItmNo,EventKmRead,DoctypeName,ItmName,ServIceType,DGV4Price,DGV4Quntity,DGV4Amount"

        Insert = "INSERT INTO " & FileName & " (" & StrFld & ") SELECT " & InsFields & " FROM MaintEvents" & Brn_NO & " " & Pmt1 & Qury & ""

        Dim InsertCmd As New OleDbCommand
        InsertCmd = New OleDbCommand(Insert, CDB2)
        ' AddWithValue's name "?" plays no part; only the order of the added values counts.
        For Each PrmVal As String In PrmVals
            InsertCmd.Parameters.AddWithValue("?", PrmVal)
        Next

        Try
            InsertCmd.ExecuteNonQuery()
        Finally
            InsertCmd.Dispose()
            CDB1.Close()
            CDB2.Close()
        End Try

        PRG5.Value = 50

        Dim SqlCondStr As String = ""
        If ChkCond5.Checked = True Then
            If TxtSqlCond5.Text <> "" Then
                SqlCondStr = " Where " & Trim(TxtSqlCond5.Text) & " "
            End If
        End If

        ' The event grid is ordered by ID alone.
        Call RepGridBuiltSql("EvtDes", "EvtDes", "01", FileName.Trim, FileName.Trim, 2, "", Trim(SqlCondStr), " ORDER BY ID ASC ")

        PRG5.Value = 60
        Form8.TXTCURRLEVEL.Text = 1
        Form8.Txtsmn.Text = 0

        If LANG = 0 Then
            Form8.Text = "تقرير بيانات الاجراءات "
        Else
            Form8.Text = "Events Order report"
        End If

        ' Only the English captions say "Events" here; the period text is built as in the order
        ' report.
        If (Rd05All.Checked = True) Then
            If LANG = 0 Then
                Form8.Lbl1.Text = Form8.Text & " تقرير بيانات طلب الصيانة عن الفتره : كامله "
            Else
                Form8.Lbl1.Text = Form8.Text & "Events for the period: full "
            End If
        ElseIf (Rd05Ind.Checked = True) Then

            If LANG = 0 Then
                Form8.Lbl1.Text = Form8.Text & " تقرير بيانات ألاجراءات عن    الفترة : من " & Trim(Msk05From.Text) & " الي " & Trim(Msk05To.Text)
            Else
                Form8.Lbl1.Text = Form8.Text & " Recept Customers Data    Period: from " & Trim(Msk05From.Text) & " TO : " & Trim(Msk05To.Text)
            End If
        End If

        PRG5.Visible = False

    End Sub

    ''' <summary>
    ''' Same lock-and-clear or enable-with-today logic as Rd04All_CheckedChanged, for the events
    ''' period boxes.
    ''' </summary>
    Private Sub Rd05All_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rd05Ind.CheckedChanged, Rd05All.CheckedChanged
        Try
            If Rd05All.Checked = True Then
                Msk05From.Enabled = False
                Msk05To.Enabled = False
                Msk05From.Text = ""
                Msk05To.Text = ""
            ElseIf Rd05Ind.Checked = True Then
                Msk05From.Enabled = True
                Msk05To.Enabled = True
                Msk05From.Text = Now.Date
                Msk05To.Text = Now.Date
                Msk05From.Focus()
            End If
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


End Class
