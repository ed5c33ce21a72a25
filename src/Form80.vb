Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class Form80
    ''' <summary>
    ''' Handles the sales Execute button. It checks the form's choices, builds a WHERE clause for
    ''' the branch voucher table, copies the matching rows into a fresh temporary table and hands
    ''' that table to RepGridBuiltSql. Form8's caption fields are set last. BtnPurExe_Click is a
    ''' near copy of this method for the GRB3 group and the PaData/PaDes names, so a change here
    ''' usually needs the same change there.
    ''' </summary>
    Private Sub B4_Click(sender As Object, e As EventArgs) Handles BtnSaleExe.Click
        Dim ErrStr As String
        ErrStr = ""
        start_time = Now
        Prg1.Visible = True
        Prg1.Minimum = 0
        Prg1.Maximum = 100
        Prg1.Value = 0
        Dim txt01 As String
        txt01 = ""
        Dim SqlTb01 As String
        Dim SqlCmnd As String
        Dim Fbln As Boolean
        Dim MyCn As OleDbConnection
        Dim MyCmd As OleDbCommand
        Dim SqlStr, SqlStr2 As String
        Dim TempTb As String
        Dim MyDa As OleDbDataAdapter
        Dim MyDt As DataTable
        Dim r, C As Object
        SqlTb01 = ""
        Fbln = False
        ' Only the first checked CheckBox in GRB2 matters here. Other control types in the group
        ' are skipped, so at least one document-type box must be ticked before anything runs.
        For Each r In GRB2.Controls
            If TypeOf r Is CheckBox Then
                If r.Checked = True Then
                    Fbln = True
                    Exit For
                End If
            End If
        Next
        ' Validation messages pile up in ErrStr so the user sees every problem in one dialog, not
        ' one problem per click.
        If Fbln = False Then ErrStr += " بــرجاء اختيار نوع السند المطلوب * " & vbCrLf
        Prg1.Value = 10
        ' The dates are checked only for the individual-period option. Under RdAll the masked
        ' boxes are cleared and disabled, so they are never read.
        If RdInd.Checked = True Then
            If Trim(MskFrom.Text) = "" Or Trim(MskTo.Text) = "" Then
                ErrStr += " التاكد من قيم التاريخ * " & vbCrLf
            Else
                If IsDate(MskFrom.Text) = False Then ErrStr += " التاكد من تاريخ البداية " & vbCrLf
                If IsDate(MskTo.Text) = False Then ErrStr += " التاكد من تاريخ النهاية " & vbCrLf
            End If
        End If
        ' All checks finish before the temp table is created or the database is touched, so bad
        ' input leaves nothing behind.
        If Trim(ErrStr) <> "" Then
            ErrStr = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & ErrStr
            MessageBox.Show(ErrStr, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        Prg1.Value = 20
        SqlTb01 = ""
        ' Each checked box adds its Name as an OriFType value. Form16_Load renames the fixed boxes
        ' to codes such as "003", and LoadDocS names added boxes after DocType, so the Name is the
        ' filter value and not a designer name. For example, with boxes "003" and "005" checked
        ' the clause becomes Oriftype = '003' Or Oriftype = '005'.
        For Each C In GRB2.Controls
            If TypeOf C Is CheckBox Then
                If C.Checked = True Then
                    If SqlTb01 = "" Then
                        SqlTb01 += "   Oriftype = '" & Trim(C.name) & "' "
                    Else
                        SqlTb01 += " Or  Oriftype = '" & Trim(C.name) & "'  "
                    End If
                End If
            End If
        Next

        ' The OR chain is wrapped in parentheses so the AND terms added next apply to the whole
        ' list, not just its last term.
        If SqlTb01 <> "" Then SqlTb01 = "(" & SqlTb01 & ")"
        If RdInd.Checked = True Then
            If SqlTb01 = "" Then
                ' DateValue drops any time part, so both bounds are formatted with a time of
                ' 00:00:00 in month/day/year order. Whether the first term gets an " And " prefix
                ' depends on whether SqlTb01 is still empty.
                SqlTb01 += "  ( fdate >=  '" & Format(DateValue(MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' ) "
            Else
                SqlTb01 += " And  ( fdate >=  '" & Format(DateValue(MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' ) "
            End If
        End If
        ' The customer filter is added last and uses two positional ? markers. They are the only
        ' markers in the statement, so the two parameters added later line up with them by
        ' position.
        If Trim(TxtCustNo.Text) <> "" Then
            If SqlTb01 = "" Then
                SqlTb01 += "  ( FCode = ? or TCode = ? ) "
            Else
                SqlTb01 += " And  ( FCode = ? or TCode = ? ) "
            End If
        End If
        Prg1.Value = 30
        ' VouArrangeNo = '1' is always required. With no other condition the clause is just that
        ' test; otherwise the built terms are joined to it with And.
        If Trim(SqlTb01) <> "" Then
            SqlTb01 = " Where VouArrangeNo = '1' And " & SqlTb01 & ""
        Else
            SqlTb01 = " Where VouArrangeNo = '1' "
        End If
        Prg1.Value = 40
        TempTb = ""
        ' KillTempFileSql gives back the name of the table used for this run. An empty name stops
        ' the report with a message before any SQL runs. The table is then created from the CaData
        ' script file under Sfiles_PATH.
        TempTb = KillTempFileSql("CaData")
        If Trim(TempTb) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\" & "CaData" & ".txt").Trim, TempTb.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير") : Exit Sub
        End If
        Prg1.Value = 45
        Dim myConnect As New OleDbConnection
        ' The INSERT runs on the SqlProviderStr connection and names TempTb without a prefix, so
        ' the table created just above must be reachable through that connection.
        myConnect = New OleDbConnection(SqlProviderStr)
        myConnect.Open()
        Dim MyCmd01 As OleDbCommand
        ' Values are reshaped while copying from VOU plus Brn_NO. AMOUNT becomes AMOUNT-VatAmnt,
        ' NetAmount gets the gross Amount, NetProfit is AMOUNT-VatAmnt-InvCost, CNUMBER takes
        ' ONUMBER, REMARK takes Cash_no and CustName takes Cust2Name. For example, Amount 115,
        ' VatAmnt 15 and InvCost 60 store AMOUNT 100, NetAmount 115 and NetProfit 40.
        SqlStr = "INSERT INTO " & TempTb.Trim & " (" & "  OriFtype,    FTYPE,    CODE2,   CNUMBER ,    FDATE,    FCODE,    TCODE,    FNAME,    TNAME,    AMOUNT            ,    USER_NO,    USERNAME,    SELLER,    SELLERNAME,    REMARK ,    REF,    CHK_NO,    CHK_DATE,    BANK_NAME,    Cost_Center,    U_DATE_A,    U_TIME_A,    U_DATE_E,    U_TIME_E,    INVOICE_NO,    GRegNo,   VouTotDisc ,   InvCost ,   AccVatNo ,   VatAmnt,NetAmount  , NetProfit             , Dnum ,DoctypeName,CustName ,ItmTotQnt" & ") SELECT " & "    OriFTYPE,    FTYPE,    CODE2,   ONUMBER ,    FDATE,    FCODE,    TCODE,    FNAME,    TNAME,    AMOUNT-VatAmnt    ,    USER_NO,    USERNAME,    SELLER,    SELLERNAME,    Cash_no,    REF,    CHK_NO,    CHK_DATE,    BANK_NAME,    Cost_Center,    U_DATE_A,    U_TIME_A,    U_DATE_E,    U_TIME_E,    INVOICE_NO,    GRegNo,   VouTotDisc ,   InvCost ,   AccVatNo ,   VatAmnt,Amount     , AMOUNT-VatAmnt-InvCost, Dnum ,DoctypeName,Cust2Name,ItmTotQnt" & " FROM VOU" & Brn_NO & "  " & SqlTb01 & ""
        MyCmd01 = New OleDbCommand
        MyCmd01 = New OleDbCommand(SqlStr, myConnect)
        ' Both parameters get the same trimmed customer number, so a voucher matches when that
        ' account is on either its from side or its to side. OleDb binds by order, not by the
        ' names given here.
        If Trim(TxtCustNo.Text) <> "" Then
            MyCmd01.Parameters.AddWithValue("FCode", Trim(TxtCustNo.Text))
            MyCmd01.Parameters.AddWithValue("TCode", Trim(TxtCustNo.Text))
        End If

        ' A failed insert is logged through ERROR_CODE and ends the method. The Finally block
        ' still disposes the command and closes the connection on both paths.
        Try
            Dim UpdateRows01 As Integer = MyCmd01.ExecuteNonQuery()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        Finally
            MyCmd01.Dispose()
            myConnect.Close()
        End Try
        GeneralOleDbCommand01("update " & TempTb.Trim & " Set VatAmnt = 1 * VatAmnt Where OriFType = '005' or OriFType = '006'  ", Temp_Path & "\" & TempTb & "")
        Prg1.Value = 50
        ' SQL PROGRAM STATMENT
        Dim _SqlCmd, MyWhereStr2 As String
        _SqlCmd = ""
        ' The free-text condition is used only when ChkCond is ticked. It is applied as a WHERE on
        ' the temporary table, so it must name that table's columns, not VOU's.
        If ChkCond.Checked = True Then
            If TxtSqlCond.Text <> "" Then _SqlCmd = " Where " & Trim(TxtSqlCond.Text) & " "
        End If
        ' The report grid is built over the temporary table using the CaDes layout, sorted by
        ' date, then entry time, then Dnum, so entries on the same day keep their entry order.
        RepGridBuiltSql("CaDes", "CaDes", "01", TempTb.Trim, TempTb.Trim, 2, "", _SqlCmd.Trim, " ORDER BY FDATE ASC , U_Time_A Asc , Dnum Asc")
        Prg1.Value = 70
        Form8.TXTCURRLEVEL.Text = 1
        Form8.Txtsmn.Text = 0

        Form8.Text = "تقرير النشــاط التجاري"
        ' The heading label is set only when one of the two period options is checked; otherwise
        ' Lbl1 keeps its earlier text. Unlike the purchase handler, this method always uses the
        ' Arabic caption whatever LANG holds.
        If RdAll.Checked = True Then
            Form8.Lbl1.Text = Form8.Text & " تقرير دفتر القيود اليومية عن الفتره : كامله "
        ElseIf RdInd.Checked = True Then
            Form8.Lbl1.Text = Form8.Text & " تقرير دفتر القيود اليومية عن الفتره : كامله   الفترة : من " & Trim(MskFrom.Text) & " الي " & Trim(MskTo.Text)
        End If

        Prg1.Visible = False
    End Sub
    ''' <summary>
    ''' Runs HomePageShow whenever the form closes, including through BtnExit, and logs any failure
    ''' instead of letting it escape the close.
    ''' </summary>
    Private Sub Form16_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sets windno(80), defaults both dates to today and gives each fixed document-type box its
    ''' code as its Name. The two Execute handlers rely on those Names for their OriFType filters.
    ''' </summary>
    Private Sub Form16_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            windno(80) = 1
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
            ChkCashSales.Name = "003"
            ChkCreditSales.Name = "004"
            ChkReCash.Name = "005"
            ChkReCredit.Name = "006"

            ChkPurCa.Name = "011"
            ChkPurCr.Name = "012"
            ChkPurReCa.Name = "013"
            ChkPurReCr.Name = "014"

            ' GRB3 is given GRB2's size and position so the two groups sit in the same place.
            ' ChkSAll and BtnSearch_Click both decide which one is active by which group or
            ' Execute button is visible.
            BtnPurExe.Top = 211
            Prg1.Visible = False
            GRB3.Width = GRB2.Width
            GRB3.Left = GRB2.Left
            GRB3.Top = GRB2.Top
            ' EngDes runs last so that, when LANG is 1, its English text and left-to-right
            ' positions replace the layout set above.
            EngDes()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Adds one CheckBox to GRB2 for each DesDeskTop row with DocSorcNo '0' and a non-blank
    ''' DocType. Each box is named after its DocType, so the sales Execute handler filters on these
    ''' values just as it does on the fixed boxes.
    ''' </summary>
    Private Sub LoadDocS()
        Try

            Dim MyCn As OleDbConnection
            Dim MyDa As OleDbDataAdapter
            Dim MyDt As DataTable
            MyCn = New OleDbConnection()
            MyDa = New OleDbDataAdapter()
            MyDt = New DataTable()
            MyCn = New OleDbConnection(SqlProviderStr)
            ' The adapter opens and closes MyCn itself during Fill, because the connection is
            ' closed when Fill is called.
            MyDa = New OleDbDataAdapter("SELECT DocSorcNo , DocType , TIconTitle  FROM DesDeskTop Where DocSorcNo = '0' ", MyCn)
            MyDt = New DataTable("CustTbl")
            MyDa.Fill(MyDt)
            If MyDt.Rows.Count <> 0 Then
                Dim Chekbox01 As New CheckBox
                Dim Start_T, datacounter As Integer
                ' Boxes are stacked in one column, starting 5 pixels from the top and 25 pixels
                ' apart. For example, the third added box sits at Top 55.
                Start_T = 35
                datacounter = 5
                For i As Integer = 0 To MyDt.Rows.Count - 1
                    If Trim(MyDt.Rows(i).Item("DocType").ToString) <> "" Then
                        Chekbox01 = New CheckBox
                        Chekbox01.BackColor = System.Drawing.SystemColors.GradientActiveCaption
                        ' A blank TIconTitle leaves the box with no caption but still adds it,
                        ' because the DocType test above is the only filter.
                        Chekbox01.Name = Trim(MyDt.Rows(i).Item("DocType").ToString)
                        If Trim(MyDt.Rows(i).Item("TIconTitle").ToString) <> "" Then
                            Chekbox01.Text = Trim(MyDt.Rows(i).Item("TIconTitle").ToString)
                        End If
                        Chekbox01.Width = 246
                        Chekbox01.Height = 24
                        Chekbox01.Font = New System.Drawing.Font(Chekbox01.Font.FontFamily, 10)
                        Chekbox01.Left = Start_T
                        Chekbox01.Top = datacounter
                        GRB2.Controls.Add(Chekbox01)
                        datacounter = datacounter + 25
                    End If
                Next
            End If
            MyDt.Clear()
            MyDa.Dispose()
            MyCn.Close()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Every CheckBox in both groups is cleared first, so boxes in the hidden group never stay
    ''' ticked. Then, if ChkSAll is on, all boxes in the visible group are ticked.
    ''' </summary>
    Private Sub ChkSAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSAll.CheckedChanged
        Dim r As Object
        Try
            For Each r In GRB2.Controls
                If TypeOf r Is CheckBox Then r.Checked = False
            Next
            For Each r In GRB3.Controls
                If TypeOf r Is CheckBox Then r.Checked = False
            Next
            If ChkSAll.Checked = True Then
                Dim r01 As Object
                ' Boxes are ticked only when exactly one of GRB2 and GRB3 is visible. If both or
                ' neither are visible, everything stays cleared.
                If GRB2.Visible = True And GRB3.Visible = False Then
                    For Each r01 In GRB2.Controls
                        If TypeOf r01 Is CheckBox Then r01.Checked = True
                    Next
                ElseIf GRB2.Visible = False And GRB3.Visible = True Then
                    For Each r01 In GRB3.Controls
                        If TypeOf r01 Is CheckBox Then r01.Checked = True
                    Next
                End If
            ElseIf ChkSAll.Checked = False Then
                Dim r02 As Object
                If GRB2.Visible = True And GRB3.Visible = False Then
                    For Each r02 In GRB2.Controls
                        If TypeOf r02 Is CheckBox Then r02.Checked = False
                    Next
                ElseIf GRB2.Visible = False And GRB3.Visible = True Then
                    For Each r02 In GRB3.Controls
                        If TypeOf r02 Is CheckBox Then r02.Checked = False
                    Next
                End If
            End If
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Closing the form raises FormClosed, which runs Form16_FormClosed and HomePageShow.
    ''' </summary>
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles BtnExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Handles the purchase Execute button in the same way as the sales handler, but reads GRB3's
    ''' boxes, uses the PaData script and the PaDes layout, and sets the report titles by LANG. The
    ''' whole body sits inside one Try, so a failure at any step is logged.
    ''' </summary>
    Private Sub BtnPurExe_Click(sender As Object, e As EventArgs) Handles BtnPurExe.Click
        Try
            Dim ErrStr As String
            ErrStr = ""
            start_time = Now
            Prg1.Visible = True
            Prg1.Minimum = 0
            Prg1.Maximum = 100
            Prg1.Value = 0
            Dim txt01 As String
            txt01 = ""
            Dim SqlTb01 As String
            Dim SqlCmnd As String
            Dim Fbln As Boolean
            Dim MyCn As OleDbConnection
            Dim MyCmd As OleDbCommand
            Dim SqlStr, SqlStr2 As String
            Dim TempTb As String
            Dim MyDa As OleDbDataAdapter
            Dim MyDt As DataTable
            Dim r, C As Object
            SqlTb01 = ""
            Fbln = False
            ' As in the sales handler, one ticked CheckBox in GRB3 is enough to pass this check.
            For Each r In GRB3.Controls
                If TypeOf r Is CheckBox Then
                    If r.Checked = True Then
                        Fbln = True
                        Exit For
                    End If
                End If
            Next
            If Fbln = False Then ErrStr += " بــرجاء اختيار نوع السند المطلوب * " & vbCrLf
            Prg1.Value = 10
            If RdInd.Checked = True Then
                If Trim(MskFrom.Text) = "" Or Trim(MskTo.Text) = "" Then
                    ErrStr += " التاكد من قيم التاريخ * " & vbCrLf
                Else
                    If IsDate(MskFrom.Text) = False Then ErrStr += " التاكد من تاريخ البداية " & vbCrLf
                    If IsDate(MskTo.Text) = False Then ErrStr += " التاكد من تاريخ النهاية " & vbCrLf
                End If
            End If
            If Trim(ErrStr) <> "" Then
                ErrStr = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & ErrStr
                MessageBox.Show(ErrStr, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            Prg1.Value = 20
            SqlTb01 = ""
            ' Uses the codes "011" to "014" given to the purchase boxes at load, plus any other
            ' CheckBox in GRB3, as OriFType values.
            For Each C In GRB3.Controls
                If TypeOf C Is CheckBox Then
                    If C.Checked = True Then
                        If SqlTb01 = "" Then
                            SqlTb01 += "  Oriftype = '" & Trim(C.name) & "' "
                        Else
                            SqlTb01 += " Or  Oriftype = '" & Trim(C.name) & "'"
                        End If
                    End If
                End If
            Next
            If SqlTb01 <> "" Then SqlTb01 = "(" & SqlTb01 & ")"
            If RdInd.Checked = True Then
                If SqlTb01 = "" Then
                    SqlTb01 += "  ( fdate >=  '" & Format(DateValue(MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' ) "
                Else
                    SqlTb01 += " And  ( fdate >=  '" & Format(DateValue(MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' ) "
                End If
            End If
            If Trim(TxtCustNo.Text) <> "" Then
                If SqlTb01 = "" Then
                    SqlTb01 += "  ( FCode = ? or TCode = ? ) "
                Else
                    SqlTb01 += " And  ( FCode = ? or TCode = ? ) "
                End If
            End If

            If Trim(SqlTb01) <> "" Then
                SqlTb01 = " Where VouArrangeNo = '1' And " & SqlTb01 & ""
            Else
                SqlTb01 = " Where VouArrangeNo = '1' "
            End If
            ' Here the progress bar moves to 30 only after the full WHERE clause is built, one
            ' step later than in the sales handler.
            Prg1.Value = 30
            TempTb = ""
            ' The temporary table for purchases comes from the PaData script file, so its columns
            ' must match the INSERT list below.
            TempTb = KillTempFileSql("PaData")
            If Trim(TempTb) <> "" Then
                CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\" & "PaData" & ".txt").Trim, TempTb.Trim)
            Else
                MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير") : Exit Sub
            End If

            Prg1.Value = 40
            Dim myConnect As New OleDbConnection
            myConnect = New OleDbConnection(SqlProviderStr)
            myConnect.Open()
            Dim MyCmd01 As OleDbCommand
            ' The mapping matches the sales copy except that there is no NetProfit column, and
            ' Cust2Name fills both the Cust2Name and CustName columns. AMOUNT still gets
            ' AMOUNT-VatAmnt and NetAmount the gross Amount.
            SqlStr = "INSERT INTO " & TempTb.Trim & " (" & "  OriFtype,    FTYPE,    CODE2,   CNUMBER,    FDATE,    FCODE,    TCODE,    FNAME,    TNAME,    AMOUNT            ,    USER_NO,    USERNAME,    SELLER,    SELLERNAME,    REMARK ,    REF,    CHK_NO,    CHK_DATE,    BANK_NAME,    Cost_Center,    U_DATE_A,    U_TIME_A,    U_DATE_E,    U_TIME_E,    INVOICE_NO,    GRegNo ,   VouTotDisc ,   InvCost,   AccVatNo,   VatAmnt,NetAmount , Cust2Name , Dnum ,DoctypeName,CustName ,ItmTotQnt" & ") SELECT " & "    OriFTYPE,    FTYPE,    CODE2,   ONUMBER,    FDATE,    FCODE,    TCODE,    FNAME,    TNAME,    AMOUNT-VatAmnt    ,    USER_NO,    USERNAME,    SELLER,    SELLERNAME,    Cash_no,    REF,    CHK_NO,    CHK_DATE,    BANK_NAME,    Cost_Center,    U_DATE_A,    U_TIME_A,    U_DATE_E,    U_TIME_E,    INVOICE_NO,    GRegNo,    VouTotDisc,    InvCost,   AccVatNo,   VatAmnt,Amount    , Cust2Name , Dnum ,DoctypeName,Cust2Name,ItmTotQnt" & " FROM VOU" & Brn_NO & "  " & SqlTb01 & ""
            MyCmd01 = New OleDbCommand
            MyCmd01 = New OleDbCommand(SqlStr, myConnect)
            ' The two parameters must be added in the same order as the ? markers in the customer
            ' clause. Both carry the same trimmed account number.
            If Trim(TxtCustNo.Text) <> "" Then
                MyCmd01.Parameters.AddWithValue("FCode", Trim(TxtCustNo.Text))
                MyCmd01.Parameters.AddWithValue("TCode", Trim(TxtCustNo.Text))
            End If
            ' There is no Catch at this level, so an insert failure is handled by the outer Catch
            ' after the Finally block closes the connection.
            Try
                Dim UpdateRows01 As Integer = MyCmd01.ExecuteNonQuery()
            Finally
                MyCmd01.Dispose()
                myConnect.Close()
            End Try
            GeneralOleDbCommand01("update " & TempTb.Trim & " Set VatAmnt = 1 * VatAmnt Where OriFType = '013' or OriFType = '014'  ", Temp_Path & "\" & TempTb & "")
            Prg1.Value = 50
            ' SQL PROGRAM STATMENT
            Dim _SqlCmd, MyWhereStr2 As String
            _SqlCmd = ""
            If ChkCond.Checked = True Then
                If TxtSqlCond.Text <> "" Then _SqlCmd = " Where " & Trim(TxtSqlCond.Text) & " "
            End If
            RepGridBuiltSql("PaDes", "PaDes", "01", TempTb.Trim, TempTb.Trim, 2, "", _SqlCmd.Trim, " ORDER BY FDATE ASC , U_Time_A Asc , Dnum Asc")
            Prg1.Value = 70
            Form8.TXTCURRLEVEL.Text = 1
            Form8.Txtsmn.Text = 0
            ' LANG 0 selects Arabic captions and any other value selects English. Form8's main
            ' caption is set first because Lbl1's text is built from it.
            If LANG = 0 Then
                Form8.Text = "تقرير حركة المشتريات"
            Else
                Form8.Text = "Purchasing Traffic Report"
            End If
            If RdAll.Checked = True Then
                If LANG = 0 Then
                    Form8.Lbl1.Text = Form8.Text & " تقرير دفتر القيود اليومية عن الفتره : كامله "
                Else
                    Form8.Lbl1.Text = Form8.Text & " Journal entries for the period: full "
                End If

            ElseIf RdInd.Checked = True Then
                If LANG = 0 Then
                    Form8.Lbl1.Text = Form8.Text & " تقرير دفتر القيود اليومية عن  :   الفترة : من " & Trim(MskFrom.Text) & " الي " & Trim(MskTo.Text)
                Else
                    Form8.Lbl1.Text = Form8.Text & "Report journal entries   Date : From " & Trim(MskFrom.Text) & " To " & Trim(MskTo.Text)
                End If

            End If

            Prg1.Visible = False
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Handles both radio buttons, so one switch fires this twice. Each call reads the current
    ''' state, so both calls arrive at the same result. Choosing RdAll clears and locks the dates,
    ''' which the Execute handlers then skip.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(sender As Object, e As EventArgs) Handles RdInd.CheckedChanged, RdAll.CheckedChanged
        If RdAll.Checked = True Then
            MskFrom.Enabled = False
            MskTo.Enabled = False
            MskFrom.Text = ""
            MskTo.Text = ""
        ElseIf RdInd.Checked = True Then
            MskFrom.Enabled = True
            MskTo.Enabled = True
            ' Choosing the individual period resets both boxes to today's date and moves focus to
            ' the start date.
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
            MskFrom.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Shared by both date boxes. The sender's Name picks which box gets its whole text selected,
    ''' so typing replaces the old date instead of adding to it.
    ''' </summary>
    Private Sub MskFrom_GotFocus(sender As Object, e As EventArgs) Handles MskFrom.GotFocus, MskTo.GotFocus
        Dim ID As String
        ID = Trim(sender.name)
        Select Case ID
            Case "MskFrom"
                MskFrom.Focus()
                MskFrom.SelectionStart = 0
                MskFrom.SelectionLength = Len(MskFrom.Text)
            Case "MskTo"
                MskTo.Focus()
                MskTo.SelectionStart = 0
                MskTo.SelectionLength = Len(MskTo.Text)
        End Select
        Exit Sub
    End Sub
    ''' <summary>
    ''' Pressing Enter in the start date moves the cursor to the end date. MskTo has no such
    ''' handler, so Enter there does nothing more.
    ''' </summary>
    Private Sub MskFrom_KeyDown(sender As Object, e As KeyEventArgs) Handles MskFrom.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then MskTo.Focus()
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Sets form15list. When StockSearchType is not 1, it also sets form6list, opens Form45 with an
    ''' empty search box and disables both MDIParent1 and this form's MDI parent while the search is
    ''' open. When StockSearchType is 1, only form15list changes.
    ''' </summary>
    Private Sub BtnAccSearch_Click(sender As Object, e As EventArgs) Handles BtnAccSearch.Click
        Try
            form15list = 6006
            If StockSearchType = 1 Then
            Else
                form6list = 8006
                Form45.searchTxt.Text = ""
                Form45.searchTxt.Focus()
                Form45.searchTxt.Select()
                MDIParent1.Enabled = False
                Form45.Show()
            End If
            If StockSearchType <> 1 Then Me.MdiParent.Enabled = False
        Catch ex As Exception
            Dim st As StackTrace = New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Microsoft.VisualBasic.Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Does anything only when LANG is 1. It switches every control found by FindAllChildren to
    ''' left-to-right and then moves and relabels the controls with fixed English positions and
    ''' captions.
    ''' </summary>
    Private Sub EngDes()
        If LANG = 1 Then
            Dim controlList = New List(Of Control)

            controlList.Clear()
            Dim frm As Form = Me
            controlList = FindAllChildren(frm)
            For XC As Integer = 0 To controlList.Count - 1
                controlList.Item(XC).RightToLeft = Windows.Forms.RightToLeft.No
            Next
            Label1.Left = 2
            Label1.Text = "Select Request Documents"
            ChkSAll.Left = 2
            ChkSAll.Text = "Select All Documents"
            GRB2.Left = 2
            GRB3.Left = 2
            ' Boxes in both groups, including any added by LoadDocS, are lined up at Left 2 to
            ' match the left-to-right layout.
            For Each ctl As Control In GRB2.Controls
                If TypeOf ctl Is Windows.Forms.CheckBox Then
                    ctl.Left = 2
                End If
            Next
            For Each ctl As Control In GRB3.Controls
                If TypeOf ctl Is Windows.Forms.CheckBox Then
                    ctl.Left = 2
                End If
            Next
            GroupBox2.Left = 310
            LblCashAco.Left = 2
            LblCashAco.Text = "Select Acc."
            CmbCustName.Left = 103
            TxtCustNo.Left = 344
            BtnAccSearch.Left = 467


            GroupBox1.Left = 310
            GroupBox1.Text = "Select Period Info."
            RdAll.Left = 2
            RdAll.Text = "Full Period"
            RdInd.Left = 2
            RdInd.Text = "individual Per."
            MskFrom.Left = 118
            LblTo.Left = 225
            MskTo.Left = 290

            Prg1.Left = 4
            BtnSaleExe.Left = 535
            BtnSaleExe.Text = "Execute"
            BtnPurExe.Left = 535
            BtnPurExe.Text = "Execute"
            BtnExit.Left = 665
            BtnExit.Text = "Exit"
            ChkCashSales.Text = "Cash Sales"
            ChkCreditSales.Text = "Credit Sales"
            ChkReCash.Text = "Cash ReSales"
            ChkReCredit.Text = "Credit ReSales"
            ChkPurCa.Text = "Cash Purchase"
            ChkPurCr.Text = "Credit Purchase"
            ChkPurReCa.Text = "Cash RePurchase"
            ChkPurReCr.Text = "Credit RePurchase"
        End If
    End Sub
    ''' <summary>
    ''' Opens Form62 to build a custom condition. The field list comes from the descriptor table
    ''' that matches the visible Execute button: Cades01 for sales, PaDes01 for purchases. Only rows
    ''' with Task '102' are offered.
    ''' </summary>
    Private Sub BtnSearch_Click(sender As Object, e As EventArgs) Handles BtnCond.Click
        Dim TableStr As String
        TCondNo = 8001
        TableStr = ""
        If BtnSaleExe.Visible = True And BtnPurExe.Visible = False Then
            TableStr = "Cades01"
        ElseIf BtnSaleExe.Visible = False And BtnPurExe.Visible = True Then
            TableStr = "PaDes01"
        End If
        Form62.TxtDesFile.Text = TableStr.Trim
        ' Both languages run the same query. LANG only chooses whether the combo shows the Arabic
        ' (HeadA) or English (HeadE) field titles.
        If LANG = 0 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & TableStr.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        ElseIf LANG = 1 Then
            FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & TableStr.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        End If

        ' Form62 is told this form's name and is shown in a narrow layout, with GRB1 hidden and
        ' MDIParent1 disabled until it is closed.
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2
        MDIParent1.Enabled = False
        Form62.Show()
    End Sub
    ''' <summary>
    ''' The condition button is usable only while ChkCond is ticked. That is also the only state in
    ''' which the Execute handlers read TxtSqlCond.
    ''' </summary>
    Private Sub ChkCond_CheckedChanged(sender As Object, e As EventArgs) Handles ChkCond.CheckedChanged
        If ChkCond.Checked = True Then
            BtnCond.Enabled = True
        ElseIf ChkCond.Checked = False Then
            BtnCond.Enabled = False
        End If
    End Sub

End Class
