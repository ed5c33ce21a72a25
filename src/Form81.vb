Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler for the report: it validates the filter choices, builds one WHERE clause, and
    ''' copies matching rows from three branch tables into a newly created table. It then fills
    ''' quantity columns for each kind of row, hands the table to the report grid and shows Form8.
    ''' </summary>
    Private Sub B4_Click(ByVal sender As System.Object, _
                         ByVal e As System.EventArgs) Handles B4.Click

        ' Any exception from the whole sequence lands in the Catch at the end and is logged
        ' through ERROR_CODE. The table created below may already exist when that happens.
        Try
            Dim vMsg01, vMsg02, vMsg03, vMsg04, vMsg05, vMsg06 As String
            vMsg01 = ""
            vMsg02 = ""
            vMsg03 = ""
            vMsg04 = ""
            vMsg05 = ""
            vMsg06 = ""
            ' LANG 0 selects the Arabic message texts and LANG 1 the English ones.
            If LANG = 0 Then
                vMsg01 = " بــرجاء اختيار نوع السند المطلوب * "
                vMsg02 = " التاكد من قيم التاريخ * "
                vMsg03 = " التاكد من تاريخ البداية "
                vMsg04 = " التاكد من تاريخ النهاية "
                vMsg05 = "برجاء تصحيح الاختيار/الاختيارات التالية"
            ElseIf LANG = 1 Then
                vMsg01 = "Please select the required bond type *"
                vMsg02 = "Check date values *"
                vMsg03 = "Check the start date"
                vMsg04 = "Check the end date"
                vMsg05 = "Please correct the following choice (s)"
            End If
            ' start_time is paired with stop_time near the end to give elapsed_time for the run.
            start_time = Now
            Dim vCond_Add1, vCond_Add2 As String
            vCond_Add1 = ""
            vCond_Add2 = ""
            ' The bar runs from 0 to 32, and each finished stage moves it forward by five, up to
            ' 30.
            Prg1.Visible = True : Prg1.Minimum = 0 : Prg1.Maximum = 32 : Prg1.Value = 0
            'vCheck requered Fields 
            Dim IsFTypeChecked As Boolean = False
            ' Only CheckBox children of GRB2 are counted. The loop stops at the first checked box
            ' because one checked type is enough to pass this check.
            For Each gb In Me.GRB2.Controls
                If TypeOf (gb) Is CheckBox Then
                    If gb.Checked = True Then
                        IsFTypeChecked = True : Exit For
                    End If
                End If
            Next
            If IsFTypeChecked = False Then
                vCond_Add1 = vCond_Add1 & Trim(vMsg01) & vbCrLf
            End If
            ' The date fields are validated only when RdInd is selected, and the fdate filter
            ' below is added only in that same case.
            If Me.RdInd.Checked = True Then
                ' Blank fields produce only the general date message. The per-field IsDate checks
                ' run only when both fields have text, so the start message, the end message or
                ' both may be reported.
                If Trim(Me.MskFrom.Text) = "" Or Trim(Me.MskTo.Text) = "" Then
                    vCond_Add1 = vCond_Add1 & vMsg02 & vbCrLf
                Else
                    If Not IsDate(Me.MskFrom.Text) Then
                        vCond_Add1 = vCond_Add1 & Trim(vMsg03) & vbCrLf
                    End If
                    If Not IsDate(Me.MskTo.Text) Then
                        vCond_Add1 = vCond_Add1 & Trim(vMsg04) & vbCrLf
                    End If
                End If
            End If
            ' All failures are collected first and shown together in one right-aligned message,
            ' headed by vMsg05. Nothing is queried when any check has failed.
            If Trim(vCond_Add1) <> "" Then
                vCond_Add1 = Trim(vMsg05) & vbCrLf & vCond_Add1
                MessageBox.Show(vCond_Add1, "رساله تنبيه..Alert Message", MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            Dim ITCond As String = ""
            Prg1.Value = 5
            ' Each checked box's Name is used as an ftype value, so checkbox names must match the
            ' ftype codes stored in the tables. For example, boxes named X and Y give "ftype = 'X'
            ' Or ftype = 'Y'".
            For Each gb In Me.GRB2.Controls
                If TypeOf (gb) Is CheckBox Then
                    If gb.Checked = True Then
                        If ITCond = "" Then
                            ITCond = ITCond & "  ftype = '" & Trim(gb.name) & "' "
                        Else
                            ITCond = ITCond & " Or  ftype = '" & Trim(gb.name) & "'"
                        End If
                    End If
                End If
            Next

            ' The parentheses keep the Or list grouped when further clauses are joined to it with
            ' And.
            If ITCond <> "" Then
                ITCond = "(" & ITCond & ")"
            End If
            ' The date range is placed in front of the type list. DateValue drops any time part,
            ' so both bounds are written with a 00:00:00 time.
            If Me.RdInd.Checked = True Then
                If ITCond = "" Then
                    ITCond = ITCond & "  fdate >=  '" & Format(DateValue(Me.MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'" & " " & " and  fdate <=  '" & Format(DateValue(Me.MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' "
                Else
                    ITCond = " fdate >=  '" & Format(DateValue(Me.MskFrom.Text), "MM/dd/yyyy HH:mm:ss") & "'" & " " & " and  fdate <=  '" & Format(DateValue(Me.MskTo.Text), "MM/dd/yyyy HH:mm:ss") & "' " & "  And ( " & ITCond & ")"
                End If
            End If

            ' The customer and item filters apply only when their box is checked and the matching
            ' text box is not blank. Single quotes in the value are doubled so it stays inside the
            ' SQL literal.
            If Me.Chk01.Checked = True Then
                If Trim(TxtCustNo.Text) <> "" Then
                    If ITCond = "" Then
                        ITCond = ITCond & "  ( Cust2Accno = '" & Replace(Trim(TxtCustNo.Text), "'", "''") & "' ) "
                    Else
                        ITCond = ITCond & " And  ( Cust2Accno = '" & Replace(Trim(TxtCustNo.Text), "'", "''") & "' ) "
                    End If
                End If
            End If

            If Me.Chk02.Checked = True Then
                If Trim(TxtItmNo.Text) <> "" Then
                    If ITCond = "" Then
                        ITCond = ITCond & "  ( ItmNo = '" & Replace(Trim(TxtItmNo.Text), "'", "''") & "' ) "
                    Else
                        ITCond = ITCond & " And  ( ItmNo = '" & Replace(Trim(TxtItmNo.Text), "'", "''") & "' ) "
                    End If
                End If
            End If

            ' Where is added only here, so every clause added after this point starts with And.
            If Trim(ITCond) <> "" Then
                ITCond = " Where " & " " & ITCond
            End If

            ' GetLocsCond is called with the same two arguments for the test and again for the
            ' text, and its trimmed result is joined to the clause only when it is not blank.
            If Trim(GetLocsCond(Me.ChkAllLocs, Me.GRB3)) <> "" Then
                If Trim(ITCond) <> "" Then
                    ITCond = ITCond & " And " & Trim(GetLocsCond(Me.ChkAllLocs, Me.GRB3))
                Else
                    ITCond = Trim(GetLocsCond(Me.ChkAllLocs, Me.GRB3))
                End If
            End If
            Prg1.Value = 10

            Dim vDaTa As New OleDb.OleDbDataAdapter
            Dim Dtsr As New DataTable
            ' The value returned by KillTempFileSql is used as the table name.
            ' CreateTblWithoutName builds that table on the SQL server from the MiData script
            ' file, giving the INSERTs below their target.
            Dim vTblNameTmp As String = KillTempFileSql("MiData")
            Call CreateTblWithoutName(Trim(SqlServer_Name), SqlDb_Name.Trim, SqlUserName.Trim, SqlPwd.Trim, ReadTotStringFromTxtFile(Sfiles_PATH & "\SqlCreatFiles\MiData.txt").Trim, vTblNameTmp.Trim)
            Dim CN As New OleDb.OleDbConnection
            CN = New OleDb.OleDbConnection(SqlProviderStr)
            ' The Finally below closes this connection even when an INSERT or UPDATE fails, and
            ' the outer Catch then logs the error.
            CN.Open()
            Try
            Dim vQRYCREAT, vQRYCREAT01, vQRYCREAT02, vQRYCREAT2, CMDSTR2 As String
            Dim CMD2 As OleDb.OleDbCommand
            ' vQRYCREAT lists the target columns and vQRYCREAT01 the source columns in the same
            ' order. INSERT ... SELECT pairs them by position, so ONUMBER lands in MNUMBER,
            ' Sellerno in SELLER and DocNotes in REMARK. A new column must be added at the same
            ' position in both lists.
            vQRYCREAT = "OriFtype     , FTYPE      ,       DoctypeName ,        CODE2,       MNUMBER,       FDATE,       ItmNo,       ItmName1,   " & _
                        "    Quan,       PRICE,       AMOUNT,       USER_NO,       USERNAME,         SELLER  , SELLERNAME,         REMARK  ,          Ref   ,      Cost_Center, " & _
                        "    U_DATE_A,     U_TIME_A,     U_DATE_E,     U_TIME_E,       Dnum,       FCode,       FName,       TCode,       TName,       Cust2Accno,       Cust2Name"
            vQRYCREAT01 = "  OriFTYPE     ,FTYPE       ,       DoctypeName ,        CODE2,       ONUMBER,       FDATE,       ItmNo,       ItmName1,   " & _
                          "    QUAN,       PRICE,       AMOUNT,       USER_NO,       USERNAME,         Sellerno, SELLER    ,         DocNotes,          DocRef,      CostCenter ," & _
                          "     UDATEA  ,     UTIMEA  ,     UDATEE  ,     UTIMEE  ,       Dnum,       FCode,       FName,       TCode,       TName,       Cust2Accno,       Cust2Name"
            ' The source table name is SalInv followed by Brn_NO, so the branch number decides
            ' which table is read. The same ITCond filters all three sources.
            CMDSTR2 = "INSERT INTO " & vTblNameTmp.Trim & " " & "(" & vQRYCREAT & ")" _
                    & " " & "SELECT " & vQRYCREAT01 & " " & "FROM SalInv" & Brn_NO & " " & ITCond & " " & "" & ""
            CMD2 = New OleDb.OleDbCommand
            CMD2 = New OleDb.OleDbCommand(CMDSTR2, CN)
            CMD2.ExecuteNonQuery()
            CMD2.Dispose()
            Prg1.Value = 15
            ' For PurInv, CODE2 and DoctypeName swap places in both lists, so they still pair with
            ' the same columns as before.
            vQRYCREAT = "     OriFtype,       FTYPE,       CODE2,       DoctypeName,        MNUMBER,       FDATE,       ItmNo,       ItmName1,   " & _
                        "    Quan,       PRICE,       AMOUNT,       USER_NO,      USERNAME,         SELLER  ,   SELLERNAME,         REMARK  ,          Ref   ,      Cost_Center, " & _
                        "   U_DATE_A ,    U_TIME_A ,     U_DATE_E,     U_TIME_E,Dnum,FCode,FName,TCode,TName,Cust2Accno,Cust2Name"
            vQRYCREAT01 = "       OriFTYPE,       FTYPE,       CODE2,       DoctypeName,        ONUMBER,       FDATE,       ItmNo,       ItmName1,   " & _
                          "    Quan,       PRICE,       AMOUNT,       USER_NO,      UserName,         Sellerno,   SELLER    ,         DocNotes,          DocRef,      CostCenter ," & _
                          "    UDATEA   ,    UTIMEA   ,     UDATEE  ,     UTIMEE  ,Dnum,FCode,FName,TCode,TName,Cust2Accno,Cust2Name"
            CMDSTR2 = "INSERT INTO " & vTblNameTmp.Trim & " " & "(" & vQRYCREAT & ")" _
                   & " " & "SELECT " & vQRYCREAT01 & " " & "FROM PurInv" & Brn_NO & " " & ITCond & " " & "" & ""
            CMD2 = New OleDb.OleDbCommand(CMDSTR2, CN)
            CMD2.ExecuteNonQuery()
            CMD2.Dispose()
            Prg1.Value = 20
            ' The ItmMov insert leaves out FCode, FName, TCode and TName, so this insert does not
            ' fill those columns for its rows.
            vQRYCREAT = "     OriFtype,       FTYPE,       CODE2,       DoctypeName,       MNUMBER,       FDATE,       ItmNo,       ItmName1,   " & _
                        "    Quan,       PRICE,       AMOUNT,       USER_NO,       USERNAME,         SELLER  ,  SELLERNAME,         REMARK  , Ref   ,      Cost_Center, " & _
                        "    U_DATE_A,     U_TIME_A, U_DATE_E,     U_TIME_E,Dnum,Cust2Accno,Cust2Name"
            vQRYCREAT01 = "       OriFTYPE,       FTYPE,       CODE2,       DoctypeName,       ONUMBER,       FDATE,       ItmNo,       ItmName1,   " & _
                          "    Quan,       PRICE,       AMOUNT,       USER_NO,       USERNAME,         SELLERNo,  SELLER    ,         DocNotes, DocRef,      CostCenter ," & _
                          "     UDATEA  ,     UTIMEA  , UDATEE  ,     UTIMEE  ,Dnum,Cust2Accno,Cust2Name"
            CMDSTR2 = "INSERT INTO " & vTblNameTmp.Trim & " " & "(" & vQRYCREAT & ")" _
                   & " " & "SELECT " & vQRYCREAT01 & " " & "FROM ItmMov" & Brn_NO & " " & ITCond & " " & "" & ""
            CMD2 = New OleDb.OleDbCommand(CMDSTR2, CN)
            CMD2.ExecuteNonQuery()
            CMD2.Dispose()
            Prg1.Value = 25
            vDaTa = New OleDb.OleDbDataAdapter("SELECT *  FROM " & vTblNameTmp.Trim & " ", CN)
            Dim vCmd2 As New OleDb.OleDbCommand
            Dim vSaveWhereCond As String = ""

            ' Each UPDATE copies the shared Quan into kind-specific columns, chosen by OriFtype.
            ' Codes 003 and 004 put Quan in SalesQnt and OutQnt. Codes 005 and 006 put minus Quan
            ' in SalesQnt and Quan in InQnt, so a row with Quan 5 and OriFtype 005 gets SalesQnt
            ' -5 and InQnt 5. Rows with other codes keep these columns as the table was created.
            vCmd2 = New OleDb.OleDbCommand("Update " & vTblNameTmp.Trim & " " & "Set SalesQnt = Quan , OutQnt = Quan" & " " & "Where OriFtype  = '003' OR OriFtype  = '004'", CN)
            vCmd2.ExecuteNonQuery()
            vCmd2.Dispose()
            vCmd2 = New OleDb.OleDbCommand("Update " & vTblNameTmp.Trim & " " & "Set SalesQnt = -1 * Quan , InQnt = Quan" & " " & "Where OriFtype  = '005' OR OriFtype  = '006'", CN)
            vCmd2.ExecuteNonQuery()
            vCmd2.Dispose()
            ' Codes 011 and 012 set PurOnt to Quan and count it in InQnt. Codes 013 and 014 set
            ' PurOnt to minus Quan and count it in OutQnt.
            vCmd2 = New OleDb.OleDbCommand("Update " & vTblNameTmp.Trim & " " & "Set PurOnt =  Quan , InQnt = Quan" & " " & "Where OriFtype  = '011' OR OriFtype  = '012'", CN)
            vCmd2.ExecuteNonQuery()
            vCmd2.Dispose()
            vCmd2 = New OleDb.OleDbCommand("Update " & vTblNameTmp.Trim & " " & "Set PurOnt =  -1 * Quan , OutQnt = Quan" & " " & "Where OriFtype  = '013' OR OriFtype  = '014'", CN)
            vCmd2.ExecuteNonQuery()
            vCmd2.Dispose()
            ' Code 031 alone feeds RecQnt and InQnt, and code 032 alone feeds DelvQnt and OutQnt.
            vCmd2 = New OleDb.OleDbCommand("Update " & vTblNameTmp.Trim & " " & "Set RecQnt =   Quan , InQnt = Quan" & " " & "Where OriFtype  = '031' ", CN)
            vCmd2.ExecuteNonQuery()
            vCmd2.Dispose()
            vCmd2 = New OleDb.OleDbCommand("Update " & vTblNameTmp.Trim & " " & "Set DelvQnt =   Quan , OutQnt = Quan" & " " & "Where OriFtype  = '032' ", CN)
            vCmd2.ExecuteNonQuery()
            vCmd2.Dispose()
            Prg1.Value = 30
            Finally
            CN.Close()
            End Try
            ' The free-text condition from TxtSqlCond goes to the grid builder, not to the
            ' INSERTs, so it must use the new table's column names.
            Dim vConFilter As String = ""
            If ChkCond.Checked = True Then
                If TxtSqlCond.Text <> "" Then
                    vConFilter = " Where " & Trim(TxtSqlCond.Text) & " "
                End If
            End If
            ' RepGridBuiltSql reads the new table with that filter, sorted by FDATE, then
            ' U_Time_A, then Dnum. Rows from the same day therefore keep their time and document
            ' order.
            RepGridBuiltSql("Mides", "Mides", "01", vTblNameTmp.Trim, vTblNameTmp.Trim, 2, "", vConFilter.Trim, " ORDER BY FDATE ASC , U_Time_A Asc , Dnum Asc")
            ' Form8 receives the table name in TxtTemp, so it can still find the data after this
            ' handler ends.
            Form8.TxtTemp.Text = vTblNameTmp.Trim
            If LANG = 0 Then
                Form8.Lbl1.Text = "تقرير : حركة الاصنـــاف"
            Else
                Form8.Lbl1.Text = "Report: Class Movement"
            End If
            ' The caption is copied before the period text is appended, so the window title shows
            ' only the base report title.
            Form8.Text = Form8.Lbl1.Text
            Prg1.Visible = False : LinkLabel1.Text = "" : LinkLabel1.Refresh()
            stop_time = Now()
            elapsed_time = stop_time.Subtract(start_time)
            ' RdAll adds a full-period suffix to the label. Otherwise the masked date texts,
            ' trimmed but not reformatted, describe the period.
            If RdAll.Checked = True Then
                If LANG = 0 Then
                    Form8.Lbl1.Text = Form8.Lbl1.Text & " تقرير : حركة الاصنـــاف عن الفترة : كاملة"
                Else
                    Form8.Lbl1.Text = Form8.Lbl1.Text & "Report: Class MovementAbout the period: FULL"
                End If
            Else
                If LANG = 0 Then
                    Form8.Lbl1.Text = Form8.Lbl1.Text & "  الفترة : من " & Trim(Me.MskFrom.Text) & " الي " & Trim(Me.MskTo.Text)
                Else
                    Form8.Lbl1.Text = Form8.Lbl1.Text & "  Period : From " & Trim(Me.MskFrom.Text) & " To " & Trim(Me.MskTo.Text)
                End If
            End If

            Prg1.Visible = False

            Form8.Show()
            Form8.WindowState = FormWindowState.Normal
        Catch ex As Exception
            ' ERROR_CODE receives Err's description and number, the form and method names, and the
            ' part of the stack trace text after its last letter "e".
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

End Class
