Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Security.Permissions
Imports System.Data.OleDb

Partial Public Class Form92
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The customers report checks the optional range, then copies the matching rows of Cod plus
    ''' the branch number into a fresh temporary table. It builds the grid from that table with the
    ''' CstDes design, then sets Form8's captions.
    ''' </summary>
    Private Sub Btn02Exe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn02Exe.Click
        ' Turning Visible off and then on redisplays the bar before it restarts from 0.
        PRG2.Visible = False
        PRG2.Visible = True
        PRG2.Minimum = 0
        PRG2.Maximum = 100
        PRG2.Value = 0

        Dim CheckString2 As String = ""
        PRG2.Value = 10

        If Rd02Ind.Checked Then
            ' A blank box produces one combined message. IsDate runs only when both boxes have
            ' text.
            If Trim(Msk02From.Text) = "" Or Trim(Msk02To.Text) = "" Then
                CheckString2 = CheckString2 & " التاكد من قيم التاريخ * .. Check the date values " & vbNewLine
            Else
                If Not IsDate(Msk02From.Text) Then
                    CheckString2 = CheckString2 & " التاكد من تاريخ البداية .. Check the start date" & vbNewLine
                End If
                If Not IsDate(Msk02To.Text) Then
                    CheckString2 = CheckString2 & " التاكد من تاريخ النهاية .. Check the End date" & vbNewLine
                End If
            End If
        End If

        If Trim(CheckString2) <> "" Then
            CheckString2 = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbNewLine & "Please correct the following selection(s)" & vbNewLine & CheckString2
            MessageBox.Show(CheckString2, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        PRG2.Value = 20
        Lnk2.Visible = True
        Lnk2.Text = " Operation Start ....."
        Lnk2.Refresh()

        Dim SqlSelCriteria As String = ""
        Dim SqlOrderType As String = ""

        ' SqlSelCriteria is still empty here, so the first branch sets the range as a bare
        ' condition.
        If Rd02Ind.Checked Then
            If SqlSelCriteria = "" Then
                SqlSelCriteria = " DvalueDate >=  '" & Format(VB.DateValue(Msk02From.Text), "MM/dd/yyyy HH:mm:ss") & "' and  DvalueDate <=  '" & Format(VB.DateValue(Msk02To.Text), "MM/dd/yyyy HH:mm:ss") & "' "

            Else
                SqlSelCriteria = "(" & SqlSelCriteria & ")" & " And ( DvalueDate >=  '" & Format(VB.DateValue(Msk02From.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  DvalueDate <=  '" & Format(VB.DateValue(Msk02To.Text), "MM/dd/yyyy HH:mm:ss") & "' )"
            End If
        End If

        If Trim(SqlSelCriteria) <> "" Then
            ' The fixed account filter (DAcc_Type0 '1', DAcc_Type '1', DAcc_Type2 '3', DSECONDRY
            ' 0) is applied in both branches. The date range is joined to it with And, so the
            ' full-period mode still lists only these accounts.
            SqlSelCriteria = " Where " & "DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2= '3' And DSECONDRY = 0 And " & SqlSelCriteria & ""
        Else
            SqlSelCriteria = " Where " & "DAcc_Type0 = '1' And DAcc_Type = '1' And DAcc_Type2= '3' And DSECONDRY = 0  "
        End If

        SqlOrderType = " Order by DNum ASC "

        PRG2.Value = 30
        Dim CsSqlCreateTbl As String = ""
        ' KillTempFileSql gives the temporary table name for CstData, and an empty name ends the
        ' report with a message. CreateTblWithoutName then creates the table from the script in
        ' SqlCreatFiles\CstData.txt under Sfiles_PATH.
        CsSqlCreateTbl = KillTempFileSql("CstData")
        If Trim(CsSqlCreateTbl) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\" & "CstData" & ".txt").Trim, CsSqlCreateTbl.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & " Cannot handle data file ... Finish report ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alarm Message")
            Exit Sub
        End If

        PRG2.Value = 40


        Dim SqlConnection1 As New OleDbConnection
        Dim SqlConnection2 As New OleDbConnection
        SqlConnection1 = New OleDbConnection(SqlProviderStr)
        SqlConnection1.Open()
        SqlConnection2 = New OleDbConnection(SqlProviderStr)
        SqlConnection2.Open()
        Dim InsertToTabl, InsertFromTabl As String
        ' The two lists pair up by position. The last source expression, DoldAcc+DcAcc-DdAcc,
        ' fills CURBAL: for example, old 100, credit 30 and debit 50 give 80.
        InsertFromTabl = "DCODE1,DCODE2,DName,DOldAcc1,DOldAcc2,DoldAcc,DdAcc,DcAcc,DACC_type,DAcc_Type2,DName2,DADDRESS,DADDRESS2,DPHONE,DPHONE2,DTELX,DLEVEL,DVALUEDATE,DoldAcc+DcAcc-DdAcc"
        InsertToTabl = "DCODE1  ,DCODE2,DName,DOldAcc1,DOldAcc2,DoldAcc,DdAcc,DcAcc,DACC_type,DAcc_Type2,DName2,DADDRESS,DADDRESS2,DPHONE,DPHONE2,DTELX,DLEVEL,DVALUEDATE,    CURBAL         "
        ' A single INSERT … SELECT copies all matching rows inside the database. The grid later
        ' applies its own ORDER BY to the temporary table.
        InsertToTabl = "INSERT INTO " & CsSqlCreateTbl & " (" & InsertToTabl & ")" & " SELECT " & InsertFromTabl & " FROM " & "Cod" & Brn_NO & " " & SqlSelCriteria & SqlOrderType & ""
        Dim SqlCommand1 As New OleDbCommand
        ' The insert runs on SqlConnection2, and both connections are closed after it.
        SqlCommand1 = New OleDbCommand(InsertToTabl, SqlConnection2)
        SqlCommand1.ExecuteNonQuery()
        SqlCommand1.Dispose()
        SqlConnection1.Close()
        SqlConnection2.Close()

        PRG2.Value = 50

        ' The page-two condition filters the temporary table, not Cod, and it becomes the whole
        ' Where clause with no parentheses. It is used only when ChkCond2 is ticked and the text
        ' is not empty.
        Dim flcond As String = ""
        If ChkCond2.Checked Then
            If TxtSqlCond2.Text <> "" Then
                flcond = " Where " & Trim(TxtSqlCond2.Text) & " "
            End If
        End If
        ' The grid reads the temporary table through the CstDes design, ordered by DNum and then
        ' DLevel.
        RepGridBuiltSql("CstDes", "CstDes", "01", CsSqlCreateTbl.Trim, CsSqlCreateTbl.Trim, 2, "", Trim(flcond), " ORDER BY DNum ASC , DLevel Asc")
        PRG2.Value = 60

        Form8.TXTCURRLEVEL.Text = 1
        Form8.Txtsmn.Text = 0
        ' GRB21 is this page's full-period choice and Rd02Ind is its range choice. The label
        ' repeats the typed mask texts.
        If LANG = 0 Then Form8.Text = "تقرير بيانات العملاء " Else Form8.Text = "Customers entries report"
        If GRB21.Checked Then
            If LANG = 0 Then Form8.Lbl1.Text = Form8.Text & " " & "تقرير بيانات العملاء عن الفتره : كامله " Else Form8.Lbl1.Text = Form8.Text & "Customer Data for the period: full "
        ElseIf Rd02Ind.Checked Then
            If LANG = 0 Then Form8.Lbl1.Text = Form8.Text & " " & "تقرير بيانات العملاء عن " & "   " & "الفترة : من " & Trim(Msk02From.Text) & " الي " & Trim(Msk02To.Text) Else Form8.Lbl1.Text = Form8.Text & " " & "Report Customers Data " & "   " & "Period: from " & Trim(Msk02From.Text) & " TO : " & Trim(Msk02To.Text)

        End If

        ' Only the bar is hidden here; Lnk2 keeps its text and stays visible.
        PRG2.Visible = False

    End Sub


    ''' <summary>
    ''' One handler is wired to the range radios of pages one and two, but it reads only page two's
    ''' choice. A change on RdInd or RdAll re-applies page two's current state.
    ''' </summary>
    Private Sub Rd02All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GRB21.CheckedChanged, Rd02Ind.CheckedChanged, RdInd.CheckedChanged, RdAll.CheckedChanged

        Try

            If GRB21.Checked Then
                ' Full period: the boxes are cleared and locked, so no old range stays behind.
                Msk02From.Enabled = False
                Msk02To.Enabled = False
                Msk02From.Text = ""
                Msk02To.Text = ""
            ElseIf Rd02Ind.Checked Then
                Msk02From.Enabled = True
                Msk02To.Enabled = True
                ' Assigning a Date to Text uses the current culture's date format, and IsDate
                ' parses it back under the same culture. An immediate run therefore covers today.
                Msk02From.Text = System.DateTime.Now.Date
                Msk02To.Text = System.DateTime.Now.Date
                Msk02From.Focus()
            End If
        Catch ex As Exception

            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    ''' <summary>
    ''' This handler gives the two page-two date boxes the same select-all-on-focus behaviour as the
    ''' page-one boxes.
    ''' </summary>
    Private Sub Msk02From_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Msk02From.GotFocus, Msk02To.GotFocus
        Try

            Dim obj1 As String = Trim(sender.name)
            Select Case obj1
                Case "Msk02From"
                    Msk02From.Focus()
                    Msk02From.SelectionStart = 0
                    Msk02From.SelectionLength = Len(Msk02From.Text)
                Case "Msk02To"
                    Msk02To.Focus()
                    Msk02To.SelectionStart = 0
                    Msk02To.SelectionLength = Len(Msk02To.Text)
            End Select

        Catch ex As Exception

            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try
    End Sub

    Private Sub Msk02From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Msk02From.KeyDown
        Try
            ' Enter moves from the start date to the end date; Msk02To has no such handler.
            If e.KeyCode = Keys.Enter Then Msk02To.Focus()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Btn02exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn02exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' HomePageShow runs however the form closes, whether from either exit button or the window
    ''' frame.
    ''' </summary>
    Private Sub Form92_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            HomePageShow()
        Catch ex As Exception

            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))


        End Try
    End Sub

    ''' <summary>
    ''' FILL_LIST fills the car lists first, and then the TP1 checkboxes are cleared. Clearing fires
    ''' ChkCarType_CheckedChanged only for boxes that were ticked, so the lines below lock every
    ''' filter box explicitly.
    ''' </summary>
    Private Sub Form92_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        windno(92) = 1
        ' The condition buttons start disabled and open only while their ChkCond box is ticked.
        BtnCond1.Enabled = False
        BtnCond2.Enabled = False
        BtnCond3.Enabled = False
        BtnCond4.Enabled = False
        BtnCond5.Enabled = False
        FILL_LIST()

        ' ob is typed Object, so .Checked is resolved at run time. Only CheckBox controls reach
        ' that call.
        For Each ob As Object In TP1.Controls
            If TypeOf ob Is CheckBox Then
                ob.Checked = False
            End If
        Next
        FillGrbWithLocsAsChk(GRB3, False, False, True)

        'GRB08 : BY MSK + CMBBOX
        MskFrom.Text = "" : MskTo.Text = "" : RdAll.Checked = True
        ' Every filter box starts locked to match the cleared checkboxes.
        CmbCarType.Enabled = False : CmbCarModel.Enabled = False : CmbCarFactory.Enabled = False : TxtCarYear.ReadOnly = True
        CmbcarColor.Enabled = False : CmbOwnerType.Enabled = False : CmbRegType.Enabled = False

        'GRB02 : BY MASK ONLY
        Msk02From.Text = "" : Msk02To.Text = "" : GRB21.Checked = True

        'GRB03 SELECT CUSTOMER
        Msk03From.Text = "" : Msk03To.Text = "" : Rd03All.Checked = True

        'GRB04 SELECT CUSTOMER BY CAT
        Msk04From.Text = "" : Msk04To.Text = "" : Rd04All.Checked = True


        'GRB05 JOB'S EVENT
        Msk05From.Text = "" : Msk05To.Text = "" : Rd05All.Checked = True
        ' Item 0 is the prompt and items 1 to 3 are the same three steps in both languages, so
        ' each index means the same step whatever the language. Any LANG other than 0 or 1 leaves
        ' the list empty.
        If LANG = 0 Then
            Cmb05Event.Items.Add("اختر الاجراء")
            Cmb05Event.Items.Add("استلام المهمة")
            Cmb05Event.Items.Add("بداية المهمة")
            Cmb05Event.Items.Add("انتهاء المهمة")
        ElseIf LANG = 1 Then
            Cmb05Event.Items.Add("Select process")
            Cmb05Event.Items.Add("Receipt process")
            Cmb05Event.Items.Add("Start process")
            Cmb05Event.Items.Add("Finish process")
        End If

        ' Both lists read Defcard plus the branch number, with FType '919' for Cmb05EngName and
        ' '920' for Cmb05TechName. They keep only rows whose Pic equals LOC_TYPE followed by
        ' ShRoom_NO, and they show the Name column.
        FILL_cmbbox01("", "Select * From Defcard" & Trim(Brn_NO) & " Where FType = '919' And Pic = '" & Trim(LOC_TYPE) & Trim(ShRoom_NO) & "'  ", "Name", Cmb05EngName)
        FILL_cmbbox01("", "Select * From Defcard" & Trim(Brn_NO) & " Where FType = '920' And Pic = '" & Trim(LOC_TYPE) & Trim(ShRoom_NO) & "'  ", "Name", Cmb05TechName)

        ' The page-three and page-five inputs start locked, like the filter boxes above.
        TxtCardNo.ReadOnly = True
        Txt03CustName.ReadOnly = True
        Cmb05Event.Enabled = False
        Cmb05TechName.Enabled = False
        Cmb05EngName.Enabled = False
    End Sub


    ''' <summary>
    ''' Each ChkCond box sets the Enabled state of its own BtnCond to match its Checked value.
    ''' </summary>
    Private Sub ChkCond1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCond1.CheckedChanged, ChkCond2.CheckedChanged, ChkCond3.CheckedChanged, ChkCond4.CheckedChanged, ChkCond5.CheckedChanged

        Dim IndexStr As String
        IndexStr = Trim(sender.Name).ToUpper
        Select Case IndexStr
            Case ("ChkCond1").ToUpper
                If ChkCond1.Checked Then
                    BtnCond1.Enabled = True
                ElseIf Not ChkCond1.Checked Then
                    BtnCond1.Enabled = False
                End If
            Case ("ChkCond2").ToUpper
                If ChkCond2.Checked Then
                    BtnCond2.Enabled = True
                ElseIf Not ChkCond2.Checked Then
                    BtnCond2.Enabled = False
                End If
            Case ("ChkCond3").ToUpper
                If ChkCond3.Checked Then
                    BtnCond3.Enabled = True
                ElseIf Not ChkCond3.Checked Then
                    BtnCond3.Enabled = False
                End If
            Case ("ChkCond4").ToUpper
                If ChkCond4.Checked Then
                    BtnCond4.Enabled = True
                ElseIf Not ChkCond4.Checked Then
                    BtnCond4.Enabled = False
                End If
            Case ("ChkCond5").ToUpper
                If ChkCond5.Checked Then
                    BtnCond5.Enabled = True
                ElseIf Not ChkCond5.Checked Then
                    BtnCond5.Enabled = False
                End If

        End Select
    End Sub

    ''' <summary>
    ''' This works like BtnCond2 but uses RecDes01 and 9203. It uses two separate Ifs, so the list
    ''' is filled only when LANG is 0 or 1.
    ''' </summary>
    Private Sub BtnCond3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond3.Click
        TCondNo = 9203
        Dim TableRec As String = "RecDes01"

        Form62.TxtDesFile.Text = Trim(TableRec)

        If LANG = 0 Then FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & Trim(TableRec) & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        If LANG = 1 Then FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & Trim(TableRec) & " Where Task = '102' ", "HeadE", Form62.CmbFields)

        Form62.TxtForm.Text = Me.Name.Trim()
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2

        MDIParent1.Enabled = False
        Form62.Show()
    End Sub


    ''' <summary>
    ''' The reception report follows the customers flow, but it copies from RecCar plus the branch
    ''' number, filtered by DocDate. There is no fixed filter, so in full-period mode the Where is
    ''' left out and every row is copied.
    ''' </summary>
    Private Sub Btn03Exe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn03Exe.Click
        PRG3.Visible = False
        PRG3.Visible = True
        PRG3.Minimum = 0
        PRG3.Maximum = 100
        PRG3.Value = 0
        Dim CheckString2 As String = ""
        PRG3.Value = 10

        If Rd03Ind.Checked Then
            If Trim(Msk03From.Text) = "" Or Trim(Msk03To.Text) = "" Then

                CheckString2 = CheckString2 & " التاكد من قيم التاريخ * .. Check the date values " & vbNewLine
            Else
                If Not IsDate(Msk03From.Text) Then

                    CheckString2 = CheckString2 & " التاكد من تاريخ البداية .. Check the start date" & vbNewLine
                End If
                If Not IsDate(Msk03To.Text) Then

                    CheckString2 = CheckString2 & " التاكد من تاريخ النهاية .. Check the End date" & vbNewLine
                End If
            End If
        End If

        If Trim(CheckString2) <> "" Then

            CheckString2 = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbNewLine & "Please correct the following selection(s)" & vbNewLine & CheckString2

            MessageBox.Show(CheckString2, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

            Exit Sub

        End If
        PRG3.Value = 20
        Lnk3.Visible = True
        Lnk3.Text = " Operation Start ....."
        Lnk3.Refresh()


        Dim SqlSelCriteria As String = ""
        Dim SqlOrderType As String = ""

        If Rd03Ind.Checked Then
            If SqlSelCriteria = "" Then
                SqlSelCriteria = " DocDate >=  '" & Format(VB.DateValue(Msk03From.Text), "MM/dd/yyyy HH:mm:ss") & "' and  DocDate <=  '" & Format(VB.DateValue(Msk03To.Text), "MM/dd/yyyy HH:mm:ss") & "' "

            Else
                SqlSelCriteria = "(" & SqlSelCriteria & ")" & " And ( DocDate >=  '" & Format(VB.DateValue(Msk03From.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  DocDate <=  '" & Format(VB.DateValue(Msk03To.Text), "MM/dd/yyyy HH:mm:ss") & "' )"
            End If
        End If

        ' A Where clause is added only when a range was built.
        If Trim(SqlSelCriteria) <> "" Then
            SqlSelCriteria = " Where " & SqlSelCriteria & ""

        End If
        SqlOrderType = " Order by ID ASC "

        PRG3.Value = 30
        Dim CsSqlCreateTbl As String = ""
        CsSqlCreateTbl = KillTempFileSql("RecData")
        If Trim(CsSqlCreateTbl) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\" & "RecData" & ".txt").Trim, CsSqlCreateTbl.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & " Cannot handle data file ... Finish report ", MsgBoxStyle.Critical, "رسالة تنبيه .. Alarm Message")
            Exit Sub
        End If

        PRG3.Value = 40


        Dim SqlConnection1 As New OleDbConnection
        Dim SqlConnection2 As New OleDbConnection
        SqlConnection1 = New OleDbConnection(SqlProviderStr)
        SqlConnection1.Open()
        SqlConnection2 = New OleDbConnection(SqlProviderStr)
        SqlConnection2.Open()
        Dim InsertToTabl, InsertFromTabl As String


        ' Both lists name the same 19 columns in the same order, so each column is copied to its
        ' namesake.
        InsertFromTabl = "DocNo,DocDate,Ftime,CarDocNo,CarVehicleNo,CarLwhano,OwnerType,Carnotes,CustId,CustName,CustMobile,FuelName,MaintNAme,CarProblem,KmRead,USER_NO,UserName,MntOrdRelat,MntOrdNo"
        InsertToTabl = "DocNo  ,DocDate,Ftime,CarDocNo,CarVehicleNo,CarLwhano,OwnerType,Carnotes,CustId,CustName,CustMobile,FuelName,MaintNAme,CarProblem,KmRead,USER_NO,UserName,MntOrdRelat,MntOrdNo"
        InsertToTabl = "INSERT INTO " & CsSqlCreateTbl & " (" & InsertToTabl & ")" & " SELECT " & InsertFromTabl & " FROM " & "RecCar" & Brn_NO & " " & SqlSelCriteria & SqlOrderType & ""
        Dim SqlCommand1 As New OleDbCommand
        SqlCommand1 = New OleDbCommand(InsertToTabl, SqlConnection2)
        SqlCommand1.ExecuteNonQuery()
        SqlCommand1.Dispose()
        SqlConnection1.Close()
        SqlConnection2.Close()

        PRG3.Value = 50

        ' The page-three condition filters the temporary RecData table and applies only when
        ' ChkCond3 is ticked and its text is not empty.
        Dim flcond As String = ""
        If ChkCond3.Checked Then
            If TxtSqlCond3.Text <> "" Then
                flcond = " Where " & Trim(TxtSqlCond3.Text) & " "
            End If
        End If
        ' The grid reads the temporary table through the RecDes design, with the same DNum and
        ' DLevel order as the customers page.
        RepGridBuiltSql("RecDes", "RecDes", "01", CsSqlCreateTbl.Trim, CsSqlCreateTbl.Trim, 2, "", Trim(flcond), " ORDER BY DNum ASC , DLevel Asc")
        PRG3.Value = 60
        Form8.TXTCURRLEVEL.Text = 1
        Form8.Txtsmn.Text = 0
        If LANG = 0 Then Form8.Text = "تقرير بيانات الاستقبال " Else Form8.Text = "Recept entries report"

        If Rd03All.Checked Then
            If LANG = 0 Then Form8.Lbl1.Text = Form8.Text & " " & "تقرير بيانات الاستقبال عن الفتره : كامله " Else Form8.Lbl1.Text = Form8.Text & "Recept Data for the period: full "
        ElseIf Rd03Ind.Checked Then
            If LANG = 0 Then Form8.Lbl1.Text = Form8.Text & " " & "تقرير بيانات الاستقبال عن " & "   " & "الفترة : من " & Trim(Msk03From.Text) & " الي " & Trim(Msk03To.Text) Else Form8.Lbl1.Text = Form8.Text & " " & "Recept Customers Data " & "   " & "Period: from " & Trim(Msk03From.Text) & " TO : " & Trim(Msk03To.Text)

        End If
        PRG3.Visible = False

    End Sub

    ''' <summary>
    ''' These are page three's own radios. Range mode fills both boxes with today's date and focuses
    ''' the start; full-period mode clears and locks them.
    ''' </summary>
    Private Sub Rd03All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rd03All.CheckedChanged, Rd03Ind.CheckedChanged

        Try

            If Rd03All.Checked Then
                Msk03From.Enabled = False
                Msk03To.Enabled = False
                Msk03From.Text = ""
                Msk03To.Text = ""
            ElseIf Rd03Ind.Checked Then
                Msk03From.Enabled = True
                Msk03To.Enabled = True
                Msk03From.Text = System.DateTime.Now.Date
                Msk03To.Text = System.DateTime.Now.Date
                Msk03From.Focus()
            End If
        Catch ex As Exception

            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))

        End Try

    End Sub


End Class
