Imports System.Data.OleDb

Public Class Form87

    ''' <summary>
    ''' Runs when the form closes, by whatever route, so HomePageShow is called after the Exit
    ''' button as well as after the window's own close box.
    ''' </summary>
    Private Sub Form87_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Call HomePageShow()
        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Runs the English layout first, then sets the default radio choices, then fills both seller
    ''' lists from DefCard plus the branch number. Both lists take rows with Ftype '001'.
    ''' CmbSmanName takes WORKTYPE 0 and CmbSmanName2 takes WORKTYPE 1, showing the Name column.
    ''' </summary>
    Private Sub Form87_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call EngDes()
            ' Checking these radios fires RdAll_CheckedChanged and RdAll_CheckedChanged01, which
            ' set the seller controls and clear the date boxes before the lists are filled.
            RdAll.Checked = True
            RdAllTime.Checked = True

            Call GFILL_cmbbox(DATA_PATH & "\DefCard.Mdb", "Select  * From DefCard" & Brn_NO & "  Where Ftype = '001' And BrnNo = '" & Brn_NO & "' And WORKTYPE = 0 ", "Name", CmbSmanName)
            Call GFILL_cmbbox(DATA_PATH & "\DefCard.Mdb", "Select  * From DefCard" & Brn_NO & "  Where Ftype = '001' And BrnNo = '" & Brn_NO & "' And WORKTYPE = 1 ", "Name", CmbSmanName2)
            windno(87) = 1
            ' BtnExe_Click puts each checked box's Name straight into the Oriftype filter, so
            ' these four codes are the values matched in Vou. Renaming a box in the designer has
            ' no effect because Load overwrites it here.
            ChkCashSale.Name = "003"
            ChkCreditSale.Name = "004"
            ChkRcptNrml.Name = "055"
            ChkRcptCplx.Name = "056"

            ' Matches the RdAll state: the seller number is read-only and the first seller list is
            ' disabled. The progress bar stays hidden until a report runs.
            TxtSmanNo.ReadOnly = True
            CmbSmanName.Enabled = False
            Prg1.Visible = False

        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the Dnum of the chosen seller by matching its name, with quotes escaped, on the
    ''' same branch and Ftype '001' rows. No WORKTYPE filter is applied. The box is cleared first,
    ''' so if the lookup throws it stays empty.
    ''' </summary>
    Private Sub CmbSmanName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSmanName.SelectedIndexChanged
        Try

            TxtSmanNo.Text = ""
            TxtSmanNo.Text = GetGeneralString(DATA_PATH & "\DefCard.Mdb", "DefCard", "Select  * From DefCard" & Brn_NO & "  Where Ftype = '001' And BrnNo = '" & Brn_NO & "' And Name = '" & SqlEsc(Trim(CmbSmanName.Text)) & "' ", "Dnum")

        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value sits safely inside a quoted SQL literal, for example
    ''' ab'c becomes ab''c. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlEsc(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return Replace(value.ToString(), "'", "''")
    End Function

    ''' <summary>
    ''' Builds the sales report in stages, and the progress bar tracks them. First the choices are
    ''' validated, then a fresh temporary SQL table is prepared. Next a WHERE clause is built from
    ''' the ticked document types, the seller and the period. The matching Vou rows are copied into
    ''' the temporary table one by one, and finally Form8 is set up and shown over that table.
    ''' </summary>
    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Dim msg As String = ""
        Dim Mmsg As String = ""
        Dim DateMsg02 As String = "" '-	" التاكد من تاريخ البداية"
        Dim DateMsg03 As String = "" '-	" التاكد من تاريخ النهاية"
        Dim MNotFound As String = ""

        ' Picks the message texts for the current language; LANG 0 gives Arabic and LANG 1 gives
        ' English.
        If LANG = 0 Then
            msg = " بــرجاء اختيار نوع السند المطلوب * "
            Mmsg = " التاكد من قيم التاريخ * "
            DateMsg02 = " التاكد من تاريخ البداية "
            DateMsg03 = " التاكد من تاريخ النهاية "
            MNotFound = "برجاء تصحيح الاختيار/الاختيارات التالية"
        ElseIf LANG = 1 Then
            msg = "Please select the required bond type *"
            Mmsg = "Check date values *"
            DateMsg02 = "Check the start date"
            DateMsg03 = "Check the end date"
            MNotFound = "Please correct the following choice (s)"
        End If

        Prg1.Visible = True
        ' Lowering Maximum to 0 first clamps any Value left over from an earlier run, then the 0
        ' to 100 range is restored.
        Prg1.Maximum = 0
        Prg1.Maximum = 100
        Prg1.Value = 0

        ' If no seller choice is set, all sellers is used; the same happens for the period at the
        ' next check.
        If Not RdAll.Checked And Not RdSelect.Checked _
            And Not RdSelect2.Checked Then
            RdAll.Checked = True
        End If

        If Not RdAllTime.Checked And Not RdSelectTime.Checked Then
            RdAllTime.Checked = True
        End If

        Dim ErrMsg As String = ""
        Dim SqlText As String = ""

        ' One ticked check box anywhere in GRB1 is enough, so the loop stops at the first one it
        ' finds.
        Dim CheckTypes As Boolean = False
        For Each ctr As Object In GRB1.Controls
            If TypeOf ctr Is CheckBox Then
                If ctr.Checked = True Then
                    CheckTypes = True
                    Exit For
                End If
            End If
        Next

        If Not CheckTypes Then
            ErrMsg = ErrMsg & Trim(msg) & vbCrLf
        End If

        Prg1.Value = 10
        'Date
        If RdSelectTime.Checked Then
            ' Empty bounds produce one combined date message. Otherwise each bound is checked on
            ' its own, so if only MskTO fails IsDate, only the end-date line is added.
            If Trim(MskFROM.Text) = "" Or Trim(MskTO.Text) = "" Then
                ErrMsg = ErrMsg & Trim(Mmsg) & vbCrLf
            Else
                If Not (IsDate(MskFROM.Text)) Then
                    ErrMsg = ErrMsg & Trim(DateMsg02) & vbCrLf
                End If
                If Not (IsDate(MskTO.Text)) Then
                    ErrMsg = ErrMsg & Trim(DateMsg03) & vbCrLf
                End If
            End If
        End If

        ' All problems are shown together under one heading line, and the jump to Nexte skips the
        ' whole report.
        If Trim(ErrMsg) <> "" Then
            ErrMsg = Trim(MNotFound) & vbCrLf & ErrMsg
            MessageBox.Show(ErrMsg, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            GoTo Nexte
        End If

        Prg1.Value = 25
        Dim SSTbl As String
        ' KillTempFileSql returns the name of the temporary table to use. CreateTblWithoutName
        ' then creates it on the SQL server from the script in SqlCreatFiles\SSDATA.txt under
        ' Sfiles_PATH. An empty name stops the report.
        SSTbl = KillTempFileSql("SSDATA")
        If Trim(SSTbl) <> "" Then
            CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH.Trim & "\SqlCreatFiles\" & "SSDATA" & ".txt").Trim, SSTbl.Trim)
        Else
            MsgBox("لا يمكن التعامل مع ملف البيانات ... انهاء التقرير" & vbCrLf & "Cannot handle data file ... end report", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
            Exit Sub
        End If

        Prg1.Value = 35
        Dim SqlCond As String
        SqlCond = ""

        ' Joins the codes of the ticked boxes with Or, in the order GRB1.Controls lists them. For
        ' example, ticking 003 and 055 gives "(  Oriftype = '003'  Or  Oriftype = '055')". The
        ' parentheses keep the Or group apart from the And conditions added after it.
        For Each ctr As Object In GRB1.Controls
            If TypeOf ctr Is CheckBox Then
                If ctr.Checked = True Then
                    If SqlCond = "" Then
                        SqlCond = SqlCond & "  Oriftype = '" & Trim(ctr.name) & "' "
                    Else
                        SqlCond = SqlCond & " Or  Oriftype = '" & Trim(ctr.name) & "'"
                    End If
                End If
            End If
        Next

        If SqlCond <> "" Then SqlCond = "(" & SqlCond & ")"

        ' RdSelect filters on SellerName using the first list's text; RdSelect2 filters on
        ' SellerName2 using the second list's text.
        If RdSelect.Checked Then
            If SqlCond = "" Then
                SqlCond = SqlCond & "  SellerName =  '" & SqlEsc(Trim(CmbSmanName.Text)) & "'  "
            Else
                SqlCond = SqlCond & " And  SellerName =  '" & SqlEsc(Trim(CmbSmanName.Text)) & "'  "
            End If
        End If

        '=================================================
        If RdSelect2.Checked Then
            If SqlCond = "" Then
                SqlCond = SqlCond & "  SellerName2 =  '" & SqlEsc(Trim(CmbSmanName2.Text)) & "'  "
            Else
                SqlCond = SqlCond & " And  SellerName2 =  '" & SqlEsc(Trim(CmbSmanName2.Text)) & "'  "
            End If
        End If
        '=================================================

        If RdSelectTime.Checked Then
            ' DateValue keeps only the date part, so both bounds are written as month-first text
            ' ending in 00:00:00, and both ends are inclusive.
            If SqlCond = "" Then
                SqlCond = SqlCond & "  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            Else
                SqlCond = SqlCond & " And  fdate >=  '" & Format(DateValue(MskFROM.Text), "MM/dd/yyyy HH:mm:ss") & "'  and  fdate <=  '" & Format(DateValue(MskTO.Text), "MM/dd/yyyy HH:mm:ss") & "' "
            End If
        End If

        If Trim(SqlCond) <> "" Then
            ' Only rows with VouArrangeNo '0' reach the report, whatever other conditions are set.
            SqlCond = " Where " & SqlCond & " And VouArrangeNo = '0' "
        Else
            SqlCond = " Where VouArrangeNo = '0' "
        End If

        Dim CheckF As Boolean = True
        Prg1.Value = 50

        Dim sqlconn As New OleDbConnection
        Dim Sqlcmd As New OleDbCommand
        Dim SqlStr As String = ""

        ' Reads the filtered Vou rows for the branch through SqlProviderStr, ordered by Dnum, into
        ' a DataTable held in memory.
        sqlconn = New OleDbConnection(SqlProviderStr)
        Try
            sqlconn.Open()
            Prg1.Value = 60

            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            da = New OleDbDataAdapter("Select * FROM Vou" & Brn_NO & " " & SqlCond & " order by Dnum asc ", sqlconn)

            dt = New DataTable("DCustTbl")
            da.Fill(dt)
            If dt.Rows.Count > 0 Then
                ' Each source row becomes one INSERT on the same open connection.
                For i As Integer = 0 To dt.Rows.Count - 1

                    ' FDATE is written into the text as a formatted literal, and the other 19
                    ' columns use ? markers. OleDb binds parameters by position, not by name, so
                    ' the AddWithValue calls below must follow this column order exactly.
                    SqlStr = "Insert INto " & SSTbl.Trim & " (" & _
                                "                            OriFtype         ,   " & _
                                "                           Ftype       ,   " & _
                                "                           DocName           ,   " & _
                                "                           FDATE                                                  ,   " & _
                                "                           FCODE          ,   " & _
                                "                        TCode       ,   " & _
                                "                           FNAme       ,   " & _
                                "                           TName       ,   " & _
                                "                           AMOUNT      ,   " & _
                                "                           SELLERNAME       ,   " & _
                                "                           SELLERNAME2       ,   " & _
                                "                           REMARK       ,   " & _
                                "                           REF       ,   " & _
                                "                           USER_NO        ,   " & _
                                "                           USERNAME       ,   " & _
                                "                           DNUMBER      ,   " & _
                                "                           Paid      ,    " & _
                                "                               RemAmnt                                           ,   " & _
                                "                           VatAmnt       ,   " & _
                                "                           TotAmntAfVat       ) Values  (? ,  ?, ?,'" & Format(DateValue(dt.Rows(i).Item("FDATE")), "MM/dd/yyyy HH:mm:ss") & "' , ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ? )"

                    Sqlcmd = New OleDbCommand(SqlStr, sqlconn)
                    ' A blank amount counts as 0; the values go in as parameters in the order of the ? markers.
                    Dim TAmount As Double = If(IsDBNull(dt.Rows(i).Item("AMOUNT")), 0, dt.Rows(i).Item("AMOUNT"))
                    Dim TPaid As Double = If(IsDBNull(dt.Rows(i).Item("Paid")), 0, dt.Rows(i).Item("Paid"))
                    Sqlcmd.Parameters.AddWithValue("@OriFtype", dt.Rows(i).Item("OriFtype").ToString)
                    Sqlcmd.Parameters.AddWithValue("@Ftype", dt.Rows(i).Item("Ftype").ToString)
                    ' The target column DocName is filled from the source column DocTypeName, and
                    ' DNUMBER below comes from ONumber.
                    Sqlcmd.Parameters.AddWithValue("@DocName", dt.Rows(i).Item("DocTypeName").ToString)
                    Sqlcmd.Parameters.AddWithValue("@FCode", dt.Rows(i).Item("FCode").ToString)
                    Sqlcmd.Parameters.AddWithValue("@TCode", dt.Rows(i).Item("Tcode").ToString)
                    Sqlcmd.Parameters.AddWithValue("@FName", dt.Rows(i).Item("FName").ToString)
                    Sqlcmd.Parameters.AddWithValue("@TName", dt.Rows(i).Item("TName").ToString)
                    Sqlcmd.Parameters.AddWithValue("@AMOUNT", TAmount)
                    Sqlcmd.Parameters.AddWithValue("@SELLERNAME", dt.Rows(i).Item("SELLERNAME").ToString)
                    Sqlcmd.Parameters.AddWithValue("@SELLERNAME2", dt.Rows(i).Item("SELLERNAME2").ToString)
                    Sqlcmd.Parameters.AddWithValue("@REMARK", dt.Rows(i).Item("REMARK").ToString)
                    Sqlcmd.Parameters.AddWithValue("@REF", dt.Rows(i).Item("REF").ToString)
                    Sqlcmd.Parameters.AddWithValue("@USER_NO", dt.Rows(i).Item("USER_NO").ToString)
                    Sqlcmd.Parameters.AddWithValue("@USERNAME", dt.Rows(i).Item("USERNAME").ToString)
                    Sqlcmd.Parameters.AddWithValue("@DNUMBER", dt.Rows(i).Item("ONumber"))
                    Sqlcmd.Parameters.AddWithValue("@Paid", TPaid)
                    ' The remaining amount is the amount minus what was paid. For example, 500 and
                    ' 200 give 300, and a null Paid leaves the full 500.
                    Sqlcmd.Parameters.AddWithValue("@RemAmnt", TAmount - TPaid)
                    ' Null VAT figures are stored as 0, like the amount and paid values.
                    Sqlcmd.Parameters.AddWithValue("@VatAmnt", If(IsDBNull(dt.Rows(i).Item("VatAmnt")), 0, dt.Rows(i).Item("VatAmnt")))
                    Sqlcmd.Parameters.AddWithValue("@TotAmntAfVat", If(IsDBNull(dt.Rows(i).Item("TotAmntAfVat")), 0, dt.Rows(i).Item("TotAmntAfVat")))
                    Sqlcmd.ExecuteNonQuery()
                    Sqlcmd.Dispose()
                Next
            Else
                ' No rows means nothing was inserted. The no-data message is shown only after the
                ' connection has closed.
                CheckF = False
            End If

            ' The Finally block closes the connection once more. It also runs when the Catch block
            ' leaves through Exit Sub, so the connection is closed on the error path too.
            sqlconn.Close() : dt.Clear() : da.Dispose() : sqlconn.Close()
        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
            Exit Sub
        Finally
            sqlconn.Close()
        End Try

        If Not CheckF Then
            MessageBox.Show("لا توجد بيانات" & vbCrLf & "no Data Found", "رساله تنبيه .. Alert Message", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            GoTo Nexte
        End If

        '--------------------------------------------------------
        Prg1.Value = 80
        ' Both settings tell Form8 to use the SSDes01 layout. Form8 is only shown at the end,
        ' after RepGridBuiltSql has run.
        Form8.TxtDesFile.Text = "SSDes01"
        Form8.TxtDesTbl.Text = "SSDes01"
        Prg1.Visible = False
        Dim SqlRepCond As String = ""

        ' The text in TxtSqlCond is used only while ChkCond is ticked and the box is not empty. It
        ' is wrapped as a Where clause and passed to RepGridBuiltSql.
        If ChkCond.Checked Then
            If TxtSqlCond.Text <> "" Then
                SqlRepCond = " Where " & Trim(TxtSqlCond.Text) & " "
            End If
        End If

        ' Passes the temporary table's name as both of the table arguments, along with the SSdes
        ' and 01 layout keys.
        Call RepGridBuiltSql("SSdes", "SSdes", "01", _
                         SSTbl.Trim, SSTbl.Trim, 2, "", _
                         Trim(SqlRepCond), "")

        ' Gives Form8 the temporary table's name and a caption in the current language before
        ' showing it.
        Form8.TxtTemp.Text = SSTbl
        If LANG = 0 Then
            Form8.Lbl1.Text = "تقرير :مبيعات المندوبين"
        Else
            Form8.Lbl1.Text = "Report: Sales of Delegates"
        End If
        Form8.Text = Form8.Lbl1.Text
        Form8.Show()
Nexte:
    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosed, which returns to the home page.
    ''' </summary>
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Try
            Me.Close()
        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the second seller's Dnum with the same WORKTYPE 1 filter used to fill CmbSmanName2.
    ''' The box is cleared first in case the lookup fails.
    ''' </summary>
    Private Sub CmbSmanName2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSmanName2.SelectedIndexChanged
        Try
            TxtSmanNo2.Text = ""
            TxtSmanNo2.Text = GetGeneralString(DATA_PATH & "\DefCard.Mdb", "DefCard", "Select  * From DefCard" & _
                              Brn_NO & "  Where Ftype = '001' And BrnNo = '" & Brn_NO & _
                      "' And Name = '" & SqlEsc(Trim(CmbSmanName2.Text)) & "' And WORKTYPE = 1  ", "Dnum")
        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three seller radios. CheckedChanged fires for the radio being unchecked as
    ''' well as the one being checked, so this runs twice per switch, and the second run sees the
    ''' final state. Every run clears both seller numbers and both names, so an old selection never
    ''' carries over into the next filter.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdAll.CheckedChanged, RdSelect.CheckedChanged, RdSelect2.CheckedChanged
        Try
            TxtSmanNo.Text = ""
            CmbSmanName.Text = ""

            TxtSmanNo2.Text = ""
            CmbSmanName2.Text = ""

            ' Enables only the list that matches the checked radio; with all sellers, neither list
            ' can be used.
            If RdAll.Checked Then
                TxtSmanNo.ReadOnly = True
                CmbSmanName.Enabled = False
                CmbSmanName2.Enabled = False

            ElseIf RdSelect.Checked Then
                TxtSmanNo.ReadOnly = False
                CmbSmanName.Enabled = True
                CmbSmanName2.Enabled = False

            ElseIf RdSelect2.Checked Then
                TxtSmanNo.ReadOnly = False
                CmbSmanName.Enabled = False
                CmbSmanName2.Enabled = True

            End If
        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Full period disables and empties both date boxes, and the empty boxes skip the date filter
    ''' in BtnExe_Click. A chosen period enables both boxes, fills each with today's date as text,
    ''' and moves focus to the start date.
    ''' </summary>
    Private Sub RdAll_CheckedChanged01(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdAllTime.CheckedChanged, RdSelectTime.CheckedChanged

        If RdAllTime.Checked Then
            MskFROM.Enabled = False
            MskTO.Enabled = False
            MskFROM.Text = ""
            MskTO.Text = ""
        ElseIf RdSelectTime.Checked Then
            MskFROM.Enabled = True
            MskTO.Enabled = True
            MskFROM.Text = Now.Date
            MskTO.Text = Now.Date
            MskFROM.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Shared by both date boxes; the sender's Name picks which box is handled. The whole text is
    ''' selected so that typing replaces the date instead of adding to it.
    ''' </summary>
    Private Sub MskFrom_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MskFROM.GotFocus, _
   MskTO.GotFocus
        Select Case Trim(sender.name)
            Case Is = "MskFROM"
                MskFROM.Focus()
                MskFROM.SelectionStart = 0
                MskFROM.SelectionLength = Len(MskFROM.Text)
            Case Is = "MskTO"
                MskTO.Focus()
                MskTO.SelectionStart = 0
                MskTO.SelectionLength = Len(MskTO.Text)
        End Select
    End Sub
    ''' <summary>
    ''' Pressing Enter in the start date moves the cursor on to the end date.
    ''' </summary>
    Private Sub MskFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    MskFROM.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                MskTO.Focus()
            End If
        Catch myerror As Exception
            Dim st As New StackTrace(myerror, True)
            Call ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod().Name.ToString()), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString(), Microsoft.VisualBasic.Len(st.ToString()) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub


    ''' <summary>
    ''' Runs only when LANG is 1. FindAllChildren(Me) collects the form's controls, and each one is
    ''' switched to left-to-right. The groups, boxes, radios and buttons then get English texts and
    ''' new Left positions. For any other language the designer layout stays as it is.
    ''' </summary>
    Private Sub EngDes()

        If LANG = 1 Then
            Dim RarcreatMkOrFromBox As New List(Of Control)
            RarcreatMkOrFromBox.Clear()
            RarcreatMkOrFromBox = FindAllChildren(Me)

            For r As Integer = 0 To RarcreatMkOrFromBox.Count - 1
                RarcreatMkOrFromBox(r).RightToLeft = System.Windows.Forms.RightToLeft.No
            Next

            GRB1.Text = "Select Document"

            ChkCashSale.Left = 50
            ChkCashSale.Text = "Cash Sales"

            ChkCreditSale.Left = 50
            ChkCreditSale.Text = "Credit Sales"

            ChkRcptNrml.Left = 300
            ChkRcptNrml.Text = "Recebt Document"

            ChkRcptCplx.Left = 300
            ChkRcptCplx.Text = "Complex Recebt Document"

            GRB2.Text = "Select Seller"

            RdAll.Left = 30
            RdAll.Text = "All Salles"
            RdSelect.Left = 30
            RdSelect.Text = "Select Sales"


            RdSelect2.Left = 30
            RdSelect2.Text = "Select Second Sales"

            TxtSmanNo.Left = 200
            CmbSmanName.Left = 290

            TxtSmanNo2.Left = 200
            CmbSmanName2.Left = 290

            GroupBox1.Text = "Select Period"
            RdAllTime.Left = 30
            RdAllTime.Text = "Full Period"
            RdSelectTime.Left = 30
            RdSelectTime.Text = "Period From"
            MskFROM.Left = 200
            Label2.Left = 330
            Label2.Text = "To"
            MskTO.Left = 380

            BtnExit.Left = 495
            BtnExit.Text = "Exit"
            BtnExe.Left = 330
            BtnExe.Text = "Execute"
            Prg1.Left = 5
        End If
    End Sub

    ''' <summary>
    ''' Handles BtnCond. It sets TCondNo to 8701 and fills Form62's field list from SSDes01 rows
    ''' with Task '102', showing HeadA or HeadE by language. It then passes this form's Name and
    ''' narrows Form62 to its GRB2 group. MDIParent1 is disabled before Form62 is shown.
    ''' </summary>
    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCond.Click
        TCondNo = 8701
        Dim ccTbl As String = "SSDes01"
        Form62.TxtDesFile.Text = ccTbl.Trim
        If LANG = 0 Then Call FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & ccTbl.Trim & " Where Task = '102' ", "HeadA", Form62.CmbFields)
        If LANG = 1 Then Call FILL_cmbbox01("", "Select HeadA, HeadE, Field from " & ccTbl.Trim & " Where Task = '102' ", "HeadE", Form62.CmbFields)
        Form62.TxtForm.Text = Me.Name.Trim
        Form62.GRB1.Visible = False
        Form62.Width = 358
        Form62.GRB2.Left = 3
        Form62.GRB2.Top = 2

        MDIParent1.Enabled = False

        Form62.Show()
    End Sub

    ''' <summary>
    ''' Keeps BtnCond usable only while ChkCond is ticked, and that tick is also what makes
    ''' BtnExe_Click apply TxtSqlCond.
    ''' </summary>
    Private Sub ChkCond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCond.CheckedChanged
        If ChkCond.Checked Then
            BtnCond.Enabled = True
        ElseIf Not ChkCond.Checked Then
            BtnCond.Enabled = False
        End If
    End Sub
End Class
