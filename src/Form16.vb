Imports System.Data.OleDb
Public Class Form16
    ''' <summary>
    ''' Tick counter for Timer1_Tick; it counts 0 to 10 and then returns to 0, which sets how many
    ''' dots the wait label shows.
    ''' </summary>
    Dim Er As Integer = 0
    ''' <summary>
    ''' Growing run of dots that Timer1_Tick adds to "please Wait"; it is cleared each time Er
    ''' reaches 10.
    ''' </summary>
    Dim u As String = ""
    Private Sub B4_Click(sender As System.Object, e As System.EventArgs) Handles B4.Click
        ' Builds the journal report in stages: check the choices, build a WHERE clause, create a
        ' temp table, fill it with split debit and credit lines, then hand it to RepGridBuiltSql
        ' and set Form8's captions. Prg1 is set to fixed values along the way. The bar stays
        ' hidden until the location check passes.
        Prg1.Visible = False
        If Not SelLoc() Then 'check that at least one location is selected
            MsgBox("يجب اختيار موقع واحد علي الاقل" & vbCrLf & " You must select at least one location", MsgBoxStyle.Critical, "رسالة ننبيه .. Alarm Message")
            Exit Sub
        End If
        Prg1.Visible = True
        Prg1.Minimum = 0
        Prg1.Maximum = 100
        Prg1.Value = 0
        Dim StrE As String = ""
        Dim StrA As String = ""
        Dim Bf As Boolean = False
        ' Only the first ticked document-type box matters here. Later code relies on this check:
        ' once it passes, Str2 is never empty.
        For Each sctrl As Object In GRB2.Controls
            If TypeOf sctrl Is CheckBox Then
                If (sctrl.Checked = True) Then
                    Bf = True
                    Exit For
                End If
            End If
        Next
        If Bf = False Then
            StrE = StrE & " بــرجاء اختيار نوع السند المطلوب * " & vbCrLf
        End If
        Prg1.Value = 10
        ' Dates are checked only for the "period from" choice. With the full-period choice the
        ' date boxes are cleared and ignored.
        If RdInd.Checked = True Then
            If (Trim(MskFrom.Text) = "" Or (Trim(MskTo.Text) = "")) Then
                StrE = StrE & " التاكد من قيم التاريخ * .. Check the date values " & vbCrLf
            Else
                If IsDate(MskFrom.Text) = False Then
                    StrE = StrE & " التاكد من تاريخ البداية .. Check the start date" & vbCrLf
                End If
                If IsDate(MskTo.Text) = False Then
                    StrE = StrE & " التاكد من تاريخ النهاية .. Check the End date" & vbCrLf
                End If
            End If
        End If
        ' All messages are gathered first and shown in one box, so the user sees every problem at
        ' once and nothing is written to the database.
        If Not Trim(StrE) = "" Then
            StrE = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & "Please correct the following selection(s)" & vbCrLf & StrE
            MessageBox.Show(StrE, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        Prg1.Value = 20

        Lnk1.Visible = True
        Lnk1.Text = " Operation Start ....."
        Lnk1.Refresh()
        Dim Str2 As String = ""
        Dim Str3 As String = ""
        ' Each ticked box's Name holds a DocType value loaded by LoadDocS, so the names become the
        ' Oriftype values. For boxes named X and Y, the result is "  Oriftype = 'X'  Or  Oriftype
        ' = 'Y'".
        For Each sctrl As Object In GRB2.Controls
            If TypeOf sctrl Is CheckBox Then
                If (sctrl.Checked = True) Then
                    If Str2 = "" Then
                        Str2 = Str2 & "  Oriftype = '" & Trim(sctrl.name) & "' "
                    Else
                        Str2 = Str2 & " Or  Oriftype = '" & Trim(sctrl.name) & "'"
                    End If
                End If
            End If
        Next
        ' DateValue drops any time part, so both bounds are compared at 00:00:00. The type filter
        ' is put in parentheses first so that its Or terms do not bind with the date And.
        If RdInd.Checked = True Then
            If Str2 = "" Then
                Str2 = Str2 & "  fdate >=  '" & Format(DateValue(MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'" & "                   and  fdate <=  '" & Format(DateValue(MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                Str2 = "(" & Str2 & ")" & " And ( fdate >=  '" & Format(DateValue(MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'" & "  and  fdate <=  '" & Format(DateValue(MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' )"
            End If
        End If
        If Not Trim(Str2) = "" Then
            Str2 = " Where (" & Str2 & ")"
        End If
        Str2 = Str2
        Str3 = " Order by ONumber "
        Prg1.Value = 30
        '''''''''''''''''''''creat a temp file '''''''''''''''''''''''''
        Dim TmpTbl As String = ""
        ' KillTempFileSql returns the name to use for the work table. An empty name stops the
        ' report before any SQL runs.
        TmpTbl = KillTempFileSql("JeData")
        If Not Trim(TmpTbl) = "" Then
            ' The table's columns come from the script SqlCreatFiles\JeData.txt under Sfiles_PATH,
            ' so that script must define every column named in Str22.
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\JeData.txt").Trim, TmpTbl.Trim)  'Module3
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & " Cannot handle data file ... Finish report ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alarm Message")
            Exit Sub
        End If
        Prg1.Value = 40
        Dim OldConn As New OleDbConnection
        Dim OldConn2 As New OleDbConnection
        OldConn = New OleDbConnection(SqlProviderStr)   ''Module3
        OldConn.Open()
        OldConn2 = New OleDbConnection(SqlProviderStr)   'Modul3
        OldConn2.Open()
        ' Str22 (target columns) and Str23 (source expressions) pair up by position. Changing the
        ' order or count in one means changing the other. Here FCODE/FNAME become AccNo/AccName,
        ' AMOUNT goes to Debite, and 0 goes to Credite.
        Dim Str22 As String = "FTYPE  ,CODE2    ,JNUMBER    ,FDATE    ,AccNo    ,AccName  ,Debite    , Credite  ,AMOUNT    ,USER_NO    ,USERNAME    ,SELLER    ,SELLERNAME    ,REMARK    ,REF    ,CHK_NO    ,CHK_DATE    ,BANK_NAME    ,Cost_Center    ,U_DATE_A    ,U_TIME_A    ,U_DATE_E    ,U_TIME_E    ,INVOICE_NO    ,GRegNo    ,Cash_no    ,RestAccNo    ,RestAccName    , GNot01    ,GNot02    ,GNot03    ,GNot04    , DNum ,DoctypeName,FTime    "
        Dim Str23 As String = "FTYPE    ,CODE2    ,ONUMBER    ,FDATE    ,FCODE    ,FNAME    ,AMOUNT    ,    0     ,AMOUNT    ,USER_NO    ,USERNAME    ,SELLER    ,SELLERNAME    ,REMARK    ,REF    ,CHK_NO    ,CHK_DATE    ,BANK_NAME    ,Cost_Center    ,U_DATE_A    ,U_TIME_A    ,U_DATE_E    ,U_TIME_E    ,INVOICE_NO    ,GRegNo    ,Cash_no    ,RestAccNo    ,RestAccName    , GNot01    ,GNot02    ,GNot03    ,GNot04    , DNum ,DoctypeName,U_Time_A "
        Dim cmd As OleDbCommand
        ' The first pass copies from the branch table VOU plus Brn_NO. It takes only rows with a
        ' from-code and no to-code, as debit lines. GetLocsCond is added before ORDER BY so that
        ' it stays inside the WHERE clause.
        Dim SSQL As String = "INSERT INTO " & TmpTbl & " (" & Str22 & ") SELECT " & Str23 & " FROM VOU" & Brn_NO & " " & Str2 & " And (FCode <> '' And TCode = '' )" & GetLocsCond() & Str3 & ""
        cmd = New OleDbCommand()
        cmd = New OleDbCommand(SSQL, OldConn2)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        Str22 = "FTYPE  ,CODE2    ,JNUMBER    ,FDATE    ,AccNo    ,AccName  ,Debite, Credite  ,AMOUNT    ,USER_NO    ,USERNAME    ,SELLER    ,SELLERNAME    ,REMARK    ,REF    ,CHK_NO    ,CHK_DATE    ,BANK_NAME    ,Cost_Center    ,U_DATE_A    ,U_TIME_A    ,U_DATE_E    ,U_TIME_E    ,INVOICE_NO    ,GRegNo    ,Cash_no    ,RestAccNo    ,RestAccName    , GNot01    ,GNot02    ,GNot03    ,GNot04    , DNum ,DoctypeName,FTime "
        ' The second column set mirrors the first. TCODE/TNAME fill the account, and AMOUNT moves
        ' to Credite with Debite set to 0. In both passes U_Time_A fills FTime.
        Str23 = "  FTYPE  ,CODE2    ,ONUMBER    ,FDATE    ,TCODE    ,TNAME    ,0     ,AMOUNT    ,AMOUNT    ,USER_NO    ,USERNAME    ,SELLER    ,SELLERNAME    ,REMARK    ,REF    ,CHK_NO    ,CHK_DATE    ,BANK_NAME    ,Cost_Center    ,U_DATE_A    ,U_TIME_A    ,U_DATE_E    ,U_TIME_E    ,INVOICE_NO    ,GRegNo    ,Cash_no    ,RestAccNo    ,RestAccName    , GNot01    ,GNot02    ,GNot03    ,GNot04    , DNum ,DoctypeName,U_Time_A "
        ' The second pass takes rows with a to-code and no from-code, as credit lines. Rows where
        ' both codes are filled, or both are empty, match neither pass and are left out of the
        ' report.
        SSQL = "INSERT INTO " & TmpTbl & " (" & Str22 & ") SELECT " & Str23 & " FROM VOU" & Brn_NO & " " & Str2 & " And (FCode = '' And TCode <> '' )" & GetLocsCond() & Str3 & ""
        cmd = New OleDbCommand(SSQL, OldConn2)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        OldConn.Close()
        OldConn2.Close()
        Prg1.Value = 50
        Dim StrCond As String = ""
        ' The extra condition is used only while ChkCond is ticked. It is applied to the temp
        ' table, not to VOU, so it must refer to temp-table column names.
        If ChkCond.Checked = True Then
            If TxtSqlCond.Text <> "" Then
                StrCond = " Where " & Trim(TxtSqlCond.Text) & " "
            End If
        End If
        ' "JeDes" with "01" names the same layout that BtnCond_Click opens as JeDes01. Rows come
        ' out ordered by date, then entry time, then DNum.
        RepGridBuiltSql("JeDes", "JeDes", "01", TmpTbl.Trim, TmpTbl.Trim, 2, "", Trim(StrCond), " ORDER BY FDATE ASC , U_Time_A Asc , DNum Asc")
        Prg1.Value = 60
        ' LANG 0 gives Arabic captions and any other value gives English. The title always starts
        ' with Form8.Text, followed by the period description.
        Form8.TXTCURRLEVEL.Text = 1
        Form8.Txtsmn.Text = 0
        If LANG = 0 Then
            Form8.Text = "تقرير دفتر القيود اليومية"
        Else
            Form8.Text = "Journal entries report"
        End If
        ' The period label is set only for RdAll or RdInd. If neither radio is checked, Lnk1's old
        ' text stays.
        If RdAll.Checked = True Then
            If LANG = 0 Then
                Form8.Lbl1.Text = Form8.Text & " تقرير دفتر القيود اليومية عن الفتره : كامله "
            Else
                Form8.Lbl1.Text = Form8.Text & "Journal entries for the period: full "
            End If
        ElseIf RdInd.Checked = True Then

            If LANG = 0 Then
                Form8.Lbl1.Text = Form8.Text & " تقرير دفتر القيود اليومية عن    الفترة : من " & Trim(MskFrom.Text) & " الي " & Trim(MskTo.Text)
            Else
                Form8.Lbl1.Text = Form8.Text & " Report journal entries    Period: from " & Trim(MskFrom.Text) & " TO : " & Trim(MskTo.Text)
            End If
        End If
        Prg1.Visible = False
    End Sub

    Private Function SelLoc() As Boolean
        ' Returns True as soon as "all locations" is ticked or any one location box is ticked. The
        ' loop casts every child of GRB3 to CheckBox, so GRB3 must hold only check boxes.
        SelLoc = True
        If Not ChkAllLocs.Checked Then
            For Each RdBtn As CheckBox In GRB3.Controls
                If RdBtn.Checked Then
                    Return SelLoc
                End If
            Next
            SelLoc = False
        End If
    End Function
    Private Function GetLocsCond() As String
        ' Returns an empty string when all locations are ticked or none are ticked. In both cases
        ' no location filter is added to the query.
        GetLocsCond = ""
        If ChkAllLocs.Checked Then
            Exit Function
        Else
            ' Only ticked boxes add a term, and the first one has no leading Or. For boxes named A
            ' and B the result is " And  (  Code2 = 'A' Or Code2 = 'B' ) ", ready to append after
            ' the WHERE clause.
            For Each RdBtn As CheckBox In GRB3.Controls
                If Trim(GetLocsCond) = "" Then
                    If RdBtn.Checked Then
                        GetLocsCond = " Code2 = '" & Trim(RdBtn.Name) & "'"
                    End If
                Else
                    If RdBtn.Checked Then
                        GetLocsCond = GetLocsCond & " Or Code2 = '" & Trim(RdBtn.Name) & "'"
                    End If
                End If
            Next
        End If
        If Not Trim(GetLocsCond) = "" Then
            GetLocsCond = " And  ( " & GetLocsCond & " ) "
        End If
    End Function

    Private Sub ChkAllLocs_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkAllLocs.CheckedChanged
        If ChkAllLocs.Checked Then
            ' Ticking "all" ticks every location box and locks the group, so GetLocsCond and
            ' SelLoc see the all-locations case. Unticking only unlocks the group and leaves the
            ' boxes ticked.
            For Each RdBtn As CheckBox In GRB3.Controls
                RdBtn.Checked = True
                GRB3.Enabled = False
            Next
        Else
            If Not ChkAllLocs.Checked Then
                GRB3.Enabled = True
            End If
        End If
    End Sub

    Private Sub Form16_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' If HomePageShow fails, the error is logged and the form still closes.
            HomePageShow()
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form16_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            EngDes()
            lblText.Hide()
            ' Sets entry 16 of windno to 1 when this form loads.
            windno(16) = 1
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
            Lnk1.Visible = False
            Lnk1.Refresh()
            ' The document-type boxes must exist before the user opens the form. ChkSAll and B4
            ' read them from GRB2.
            LoadDocS()
            Prg1.Visible = False
            ' The dates are cleared after being set to today. The form opens with empty dates
            ' until RdInd is chosen, which fills them with today again.
            MskFrom.Text = ""
            MskTo.Text = ""
            FillGrbWithLocsAsChk(GRB3, True, True, True)
            ' This is set after the location boxes are created. If it changes the check state, the
            ' handler then ticks all of them and locks GRB3.
            ChkAllLocs.Checked = True

        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub LoadDocS()
        Try
            Dim OldConn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim ds As New DataTable
            OldConn = New OleDbConnection(SqlProviderStr)                           'Module3
            ' Only DesDeskTop rows with DocSorcNo '0' become document types. DocType is the box
            ' name used later in the Oriftype filter, and TIconTitle is its caption.
            da = New OleDbDataAdapter("SELECT DocSorcNo , DocType , TIconTitle  FROM DesDeskTop Where DocSorcNo = '0'  ", OldConn)
            ds = New DataTable("CustTbl")
            da.Fill(ds)
            If Not ds.Rows.Count = 0 Then
                Dim CHK1 As New CheckBox
                Dim YY1 As Integer = 35
                Dim XX1 As Integer = 5
                For i = 0 To ds.Rows.Count - 1
                    ' Rows with a blank DocType get no box and do not move the next box down.
                    If Not Trim(ds.Rows(i).Item("DocType").ToString) = "" Then
                        CHK1 = New CheckBox
                        CHK1.BackColor = SystemColors.Control
                        CHK1.Name = Trim(ds.Rows(i).Item("DocType").ToString)
                        If Not Trim(ds.Rows(i).Item("TIconTitle").ToString) = "" Then
                            CHK1.Text = Trim(ds.Rows(i).Item("TIconTitle").ToString)
                        End If
                        CHK1.Width = 246
                        CHK1.Height = 22
                        CHK1.Font = New System.Drawing.Font(CHK1.Font.FontFamily, 9)
                        ' Every box sits at left 35. Top starts at 5 and grows by 23 (22 height
                        ' plus 1 gap), so the third box sits at top 51.
                        CHK1.Left = YY1
                        CHK1.Top = XX1
                        GRB2.Controls.Add(CHK1)
                        XX1 = XX1 + 23
                    End If
                Next
            End If
            ds.Clear()
            da.Dispose()
            OldConn.Close()
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub ChkSAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkSAll.CheckedChanged
        Try
            If ChkSAll.Checked = True Then
                ' Sets every document-type box in GRB2 to ChkSAll's new state. Other controls in
                ' the group are skipped.
                For Each sctrl In GRB2.Controls
                    If TypeOf sctrl Is CheckBox Then
                        sctrl.Checked = True
                    End If
                Next
            ElseIf ChkSAll.Checked = False Then
                For Each sctrl In GRB2.Controls
                    If TypeOf sctrl Is CheckBox Then
                        sctrl.Checked = False
                    End If
                Next
            End If
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Try
            ' Over an 11-tick cycle the label shows 1 to 10 dots. On the 11th tick Er is 10, so u
            ' and Er reset and the label shows no dots.
            u = u & "."
            If (Er = 10) Then
                u = ""
                Er = 0
            Else
                Er += 1
            End If
            lblText.Text = "please Wait" & u
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves both radios, so it runs for the one being unchecked and the one being
    ''' checked. Only the current state decides the result.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdAll.CheckedChanged, RdInd.CheckedChanged
        Try
            ' Full period disables and clears the date boxes, because B4_Click does not read them
            ' in this case.
            If RdAll.Checked = True Then
                MskFrom.Enabled = False
                MskTo.Enabled = False
                MskFrom.Text = ""
                MskTo.Text = ""
            ElseIf RdInd.Checked = True Then
                MskFrom.Enabled = True
                MskTo.Enabled = True
                ' Choosing a period fills both boxes with today so they pass IsDate at once. Focus
                ' goes to the start date.
                MskFrom.Text = Now.Date
                MskTo.Text = Now.Date
                MskFrom.Focus()
            End If
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFrom_GotFocus(sender As System.Object, e As System.EventArgs) Handles MskFrom.GotFocus, MskTo.GotFocus
        Try
            ' sender.name is late-bound, so any control given this handler must have a Name
            ' property. Selecting the whole text lets the user type over the date.
            Select Case Trim(sender.name)
                Case "MskFrom"
                    MskFrom.Focus()
                    MskFrom.SelectionStart = 0
                    MskFrom.SelectionLength = Len(MskFrom.Text)
                Case "MskTo"
                    MskTo.Focus()
                    MskTo.SelectionStart = 0
                    MskTo.SelectionLength = Len(MskTo.Text)
                Case Else
            End Select
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub MskFrom_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MskFrom.KeyDown
        Try
            ' Enter moves from the start date to the end date. MskTo has no such handler.
            If (e.KeyCode = Keys.Enter) Then
                MskTo.Focus()
            End If
        Catch ex As Exception
            Dim st1 As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st1.ToString, (Microsoft.VisualBasic.Len(st1.ToString)) - st1.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

    Private Sub EngDes()
        ' Only LANG 1 changes the layout. It turns off right-to-left on every control returned by
        ' FindAllChildren and moves the controls to fixed English positions with English captions.
        If LANG = 1 Then
            Dim Arr_List As New List(Of Control)
            Arr_List.Clear()
            Arr_List = FindAllChildren(Me)
            For i As Integer = 0 To Arr_List.Count - 1
                Arr_List(i).RightToLeft = Windows.Forms.RightToLeft.No
            Next
            Label1.Left = 2
            Label1.Text = " Select Request Document "

            GRB2.Left = 2
            ChkSAll.Left = 2
            ChkSAll.Text = "Select All"

            GroupBox1.Left = 329
            GroupBox1.Text = "Period Data"

            GRB3.Left = 648
            GRB3.Text = "Locations"
            ChkAllLocs.Left = 648
            ChkAllLocs.Text = "All ocations"

            Button1.Left = 693
            Button1.Text = "Exit"
            B4.Left = 528
            B4.Text = "Execute"
            Prg1.Left = 48
            Lnk1.Left = 4
            RdAll.Left = 10
            RdAll.Text = "Full Period"
            RdInd.Left = 10
            RdInd.Text = "Period From"
            MskFrom.Left = 129
            LblTo.Left = 266
            LblTo.Text = "To"
            MskTo.Left = 299
        End If
    End Sub

    Private Sub MskFrom_MaskInputRejected(sender As System.Object, e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles MskFrom.MaskInputRejected

    End Sub

    Private Sub BtnCond_Click(sender As System.Object, e As System.EventArgs) Handles BtnCond.Click
        ' Sets TCondNo to 1601 and prepares Form62 to build a condition for this form. TxtForm
        ' records the caller's name.
        TCondNo = 1601
        Dim Desfn As String = "JeDes01"
        Form62.TxtDesFile.Text = Desfn.Trim
        If LANG = 0 Then
            ' The field list comes from JeDes01 rows with Task '102'. LANG 0 shows HeadA, LANG 1
            ' shows HeadE, and any other value leaves CmbFields unfilled.
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & Desfn.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & Desfn.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2
        ' MDIParent1 is disabled before Form62 is shown with Show, not ShowDialog. Form62
        ' therefore runs without a modal block, and the main window stays disabled until something
        ' enables it again.
        MDIParent1.Enabled = False
        Form62.Show()
    End Sub

    Private Sub ChkCond_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkCond.CheckedChanged
        ' BtnCond is enabled only while ChkCond is ticked. This matches B4_Click, which uses
        ' TxtSqlCond only in that state.
        If ChkCond.Checked = True Then
            BtnCond.Enabled = True
        ElseIf ChkCond.Checked = False Then
            BtnCond.Enabled = False
        End If
    End Sub

End Class
