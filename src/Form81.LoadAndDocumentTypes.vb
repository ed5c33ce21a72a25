' Builds an item-movement report from the document types the user ticks in GRB2 and an optional
' date range. B4_Click_01 checks the selection and turns it into a WHERE clause, where each
' checkbox's Name holds a type code (Form16_Load assigns these). It then sets up Form8's grid
' columns from the MiDes table and copies MiData.MDB to a free temp name. Next it appends filtered
' rows from the SalInv, PurInv and ItmMov branch tables into Midata, fills quantity columns by
' type code, calls RepGridBuilt03 and shows Form8. Every handler sends exceptions to ERROR_CODE.
Imports System.Data.OleDb
Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the report in fixed stages: validate, filter, grid layout, temp copy, three
    ''' INSERT…SELECT statements, six UPDATEs, then display. Each stage opens and closes its own
    ''' connections, and the stages must keep this order because the UPDATEs act on rows the inserts
    ''' just added.
    ''' </summary>
    Private Sub B4_Click_01(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Connections and commands start as Nothing at method scope so the Catch block can tell
        ' which ones were created and close only those.
        Dim cn As OleDbConnection = Nothing, cn1 As OleDbConnection = Nothing, cn2 As OleDbConnection = Nothing
        Dim cmd As OleDbCommand = Nothing, cmd3 As OleDbCommand = Nothing
        Try
            ' start_time is taken here and stop_time after the work is done, and elapsed_time
            ' holds their difference.
            start_time = Now()
            Dim MSG1 As String = ""
            Dim MSG11 As String = ""
            ' ------------- تحقق من صحة الاختيار  ----------------------------------
            Dim ISCHK As Boolean = False
            ' One ticked checkbox is enough, so the loop stops at the first one. CHK is typed
            ' Object, so .Checked is resolved by late binding.
            For Each CHK As Object In GRB2.Controls
                If TypeOf CHK Is CheckBox Then
                    If CHK.Checked = True Then
                        ISCHK = True
                        Exit For
                    End If
                End If
            Next

            ' Problems are collected in MSG1 so they can all be reported in one message. The date
            ' fields are checked only when RdInd is selected, so a whole-period run skips them.
            If ISCHK = False Then MSG1 = MSG1 + " بــرجاء اختيار نوع السند المطلوب * " & vbCrLf
            If RdInd.Checked Then
                If Trim(MskFrom.Text) = "" Or Trim(MskTo.Text) = "" Then
                    MSG1 = MSG1 + " التاكد من قيم التاريخ * " & vbCrLf
                Else
                    If IsDate(MskFrom.Text) = False Then MSG1 = MSG1 + " التاكد من تاريخ البداية " & vbCrLf
                    If IsDate(MskTo.Text) = False Then MSG1 = MSG1 + " التاكد من تاريخ النهاية " & vbCrLf
                End If
            End If
            ' On any problem the heading is added, a right-aligned error box is shown and the
            ' method returns before Form8 or any database is touched.
            If Not Trim(MSG1) = "" Then
                MSG1 = "برجاء تصحيح الاختيار/الاختيارات التالية" & vbCrLf & MSG1
                MessageBox.Show(MSG1, "رساله تنبيه", MessageBoxButtons.OK, MessageBoxIcon.Error _
                          , MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            Dim SJOIN As String = ""
            ' Each ticked checkbox adds its Name as an ftype term, joined by Or. For example, with
            ' boxes named 003 and 005 ticked, SJOIN becomes "ftype = '003'  Or  ftype = '005'".
            For Each CHK As Object In GRB2.Controls
                If TypeOf CHK Is CheckBox Then
                    If CHK.Checked = True Then
                        If SJOIN = "" Then
                            SJOIN = SJOIN & "  ftype = '" & Trim(CHK.name) & "' "
                        Else
                            SJOIN = SJOIN & " Or  ftype = '" & Trim(CHK.name) & "'"
                        End If
                    End If
                End If
            Next
            ' The date range is placed in front of the type terms, and the Or terms are wrapped in
            ' parentheses so they stay grouped under the And. Dates are written MM/dd/yyyy inside
            ' # marks, which is the month-first form Access date literals expect.
            If RdInd.Checked Then
                If SJOIN = "" Then
                    SJOIN = SJOIN & "  fdate >=  # " & Format(DateValue(MskFrom.Text), "MM/dd/yyyy") & " #  and  fdate <=  # " & _
                            Format(DateValue(MskTo.Text), "MM/dd/yyyy") & " # "
                Else
                    SJOIN = " fdate >=  # " & Format(DateValue(MskFrom.Text), "MM/dd/yyyy") & " #  and  fdate <=  # " & _
                            Format(DateValue(MskTo.Text), "MM/dd/yyyy") & " #   And ( " & SJOIN & ")"
                End If

            End If
            ' "Where" is added only when some condition exists. With RdAll selected, the clause
            ' holds only the type terms.
            If Not Trim(SJOIN) = "" Then SJOIN = " Where  " & SJOIN
            ' Form8 stays minimized while it is rebuilt and is restored to Normal at the very end.
            Form8.MdiParent = MDIParent1
            Form8.WindowState = FormWindowState.Minimized
            Form8.DGV1.Columns.Clear()
            Form8.DGV1.ColumnHeadersDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.White)
            Form8.DGV1.RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
            Form8.DGV1.ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold Or FontStyle.Regular)
            Form8.TxtDesFile.Text = "MiDES01"
            Form8.TxtDesTbl.Text = "MiDES"
            cn = New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            cn = New OleDbConnection(SqlProviderStr)
            ' Each MiDes row describes one grid column, so row i sets column i. The header comes
            ' from HEADA1, or from HEADA when HEADA1 is blank. A blank WIDTH, SDIS or DisIndex
            ' leaves the grid default, and an SDIS of 0 hides the column.
            da = New OleDbDataAdapter("SELECT *  FROM MiDes ", cn)
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                ' The grid gets exactly as many columns as MiDes has rows.
                Form8.DGV1.ColumnCount = Val(dt.Rows.Count)
                Dim i As Integer
                For i = 0 To dt.Rows.Count - 1
                    If Not Trim(dt.Rows(i).Item("HEADA1").ToString) = "" Then
                        Form8.DGV1.Columns(i).HeaderText = Trim(dt.Rows(i).Item("HEADA1").ToString)
                    Else
                        Form8.DGV1.Columns(i).HeaderText = Trim(dt.Rows(i).Item("HEADA").ToString)
                    End If
                    If Not Trim(dt.Rows(i).Item("WIDTH").ToString) = "" Then
                        Form8.DGV1.Columns(i).Width = Val(dt.Rows(i).Item("WIDTH"))
                    End If
                    If Not Trim(dt.Rows(i).Item("SDIS").ToString) = "" Then
                        Form8.DGV1.Columns(i).Visible = IIf(Val(dt.Rows(i).Item("SDIS")) = 0, False, True)
                    End If
                    If Not Trim(dt.Rows(i).Item("DisIndex").ToString) = "" Then
                        Form8.DGV1.Columns(i).DisplayIndex = Val(dt.Rows(i).Item("DisIndex"))
                    End If
                Next i
            End If
            dt.Clear()
            da.Dispose()
            cn.Close()
            Dim RSTR1 As String = ""
            Dim IRST As Integer = 0
            ' The temp name is built from the current minute and second without padding, so minute
            ' 7 and second 5 give MiData75.mdb. If that file exists, the loop waits one second and
            ' tries the new time. After eleven names that all exist, it shows a message and
            ' returns.
            Do
                RSTR1 = "MiData" & Val(Minute(Now)) & Val(Second(Now)) & ".mdb"

                ' Dir returns an empty string when no file matches, so the jump leaves the loop
                ' holding a free name.
                If Dir(Application.StartupPath & "\TEMP\" & RSTR1, FileAttribute.Normal) = "" Then GoTo Aa1
                If IRST = 10 Then MsgBox("لا يمكن انشاء الملف المؤقت برجاء اعادة المحاولة مرة اخري  ") : Exit Sub
                IRST = IRST + 1
                System.Threading.Thread.Sleep(1000)
            Loop Until IRST > 10
Aa1:
            If Not Trim(RSTR1) = "" Then
                ' The MiData.MDB file in DATA_PATH is copied to Temp_Path under the new name, and
                ' Form8.TxtTemp records that name.
                FileCopy(DATA_PATH & "\MiData.MDB", Temp_Path & "\" & RSTR1)
                Form8.TxtTemp.Text = RSTR1
            Else
                MsgBox("لا يمكن نسخ الملف المؤقت برجاء اعادة المحاولة مرة اخري  ")
                Exit Sub
            End If
            cn1 = New OleDbConnection
            cn2 = New OleDbConnection
            cn1 = New OleDbConnection(SqlProviderStr) : cn1.Open()
            cn2 = New OleDbConnection(SqlProviderStr) : cn2.Open()
            ' DeStr lists the Midata target columns and Dstr2 the source columns. They are matched
            ' by position, so both lists must keep the same count (22) and order. For example,
            ' ONUMBER fills MNUMBER, Sellerno fills SELLER, SELLER fills SELLERNAME, DocNotes
            ' fills REMARK and DocRef fills Ref.
            Dim DeStr As String = "OriFtype               , FTYPE           ,            DoctypeName ,             CODE2 ,            MNUMBER,            FDATE,            ItmNo,             ItmName1,            Quan,             PRICE ," & _
                                            "            AMOUNT,            USER_NO,            USERNAME,             SELLER   ,             SELLERNAME,            REMARK  ,             Ref        ,            Cost_Center ,            U_DATE_A,             U_TIME_A,            U_DATE_E ,            U_TIME_E "
            Dim Dstr2 As String = "SalInv.OriFTYPE      ,SalInv.FTYPE,SalInv.DoctypeName , SalInv.CODE2,SalInv.ONUMBER,SalInv.FDATE,SalInv.ItmNo,SalInv.ItmName1,SalInv.QUAN,SalInv.PRICE,SalInv.AMOUNT,SalInv.USER_NO,SalInv.USERNAME,SalInv.Sellerno,SalInv.SELLER            ,SalInv.DocNotes,SalInv.DocRef,SalInv.CostCenter   ,SalInv.UDATEA    ,SalInv.UTIMEA    ,SalInv.UDATEE    ,SalInv.UTIMEE     "
            ' The source is the SalInv table in a file under DATA_PATH whose name ends with
            ' Brn_NO. SJOIN filters which source rows are copied.
            Dim Strsql As String = "INSERT INTO Midata (" & DeStr & ") SELECT " & Dstr2 & " FROM " & DATA_PATH & "\SalInv" & Brn_NO & ".SalInv " & SJOIN & ""
            cmd = New OleDbCommand
            cmd = New OleDbCommand(Strsql, cn2)
            ' Only cn2 runs the insert, and the command is disposed before both connections close.
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn1.Close()
            cn2.Close()

            '____________________________________________________________________________________________________________

            cn1 = New OleDbConnection(SqlProviderStr) : cn1.Open()
            cn2 = New OleDbConnection(SqlProviderStr) : cn2.Open()
            ' In this block CODE2 comes before DoctypeName in both lists, so the pair still lines
            ' up. Any edit must change both lists of a block together.
            DeStr = "        OriFtype ,             FTYPE,             CODE2,             DoctypeName ,               MNUMBER,             FDATE,             ItmNo,             ItmName1,              Quan,             PRICE,             AMOUNT,              USER_NO,             USERNAME ,             SELLER   ,             SELLERNAME ,             REMARK               ,Ref                      ,Cost_Center           ,U_DATE_A              ,U_TIME_A             ,U_DATE_E              ,U_TIME_E                "
            Dstr2 = "PurInv.OriFTYPE,PurInv.FTYPE,PurInv.CODE2,PurInv.DoctypeName , PurInv.ONUMBER,PurInv.FDATE,PurInv.ItmNo,PurInv.ItmName1,PurInv.Quan,PurInv.PRICE,PurInv.AMOUNT,PurInv.USER_NO,PurInv.UserName   ,PurInv.Sellerno,PurInv.SELLER             ,PurInv.DocNotes,PurInv.DocRef,PurInv.CostCenter,PurInv.UDATEA,PurInv.UTIMEA,PurInv.UDATEE,PurInv.UTIMEE "
            Strsql = "INSERT INTO Midata (" & DeStr & ") SELECT " & Dstr2 & " FROM " & DATA_PATH & "\PurInv" & Brn_NO & ".PurInv " & SJOIN & ""
            cmd = New OleDbCommand(Strsql, cn2)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn1.Close()
            cn2.Close()

            '____________________________________________________________________________________________________________
            cn1 = New OleDbConnection(SqlProviderStr) : cn1.Open()
            cn2 = New OleDbConnection(SqlProviderStr) : cn2.Open()
            DeStr = "           OriFtype  ,                  FTYPE,                CODE2,                 DoctypeName,                MNUMBER,                FDATE,                 ItmNo,                ItmName1,                Quan ,                PRICE,                AMOUNT,                 USER_NO,                USERNAME,                SELLER      ,     SELLERNAME,                REMARK  ,                 Ref                      ,Cost_Center,          U_DATE_A ,           U_TIME_A,           U_DATE_E ,           U_TIME_E "
            ' The ItmMov rows go into Midata with the same column mapping as the blocks above.
            Dstr2 = "ItmMov.OriFTYPE ,ItmMov.FTYPE,ItmMov.CODE2,ItmMov.DoctypeName,ItmMov.ONUMBER ,ItmMov.FDATE,ItmMov.ItmNo,ItmMov.ItmName1,ItmMov.Quan,ItmMov.PRICE,ItmMov.AMOUNT,ItmMov.USER_NO,ItmMov.USERNAME,ItmMov.SELLERNo,ItmMov.SELLER,ItmMov.DocNotes,ItmMov.DocRef,ItmMov.CostCenter,ItmMov.UDATEA,ItmMov.UTIMEA,ItmMov.UDATEE,ItmMov.UTIMEE "
            Strsql = "INSERT INTO Midata (" & DeStr & ") SELECT " & Dstr2 & " FROM " & DATA_PATH & "\ItmMov" & Brn_NO & ".ItmMov " & SJOIN & ""
            cmd = New OleDbCommand(Strsql, cn2)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            cn1.Close()
            cn2.Close()
            '____________________________________________________________________________________________________________
            cn = New OleDbConnection(SqlProviderStr) : cn.Open()
            da = New OleDbDataAdapter("SELECT *  FROM MiData ", cn)
            cmd3 = New OleDbCommand
            Dim strsql2 As String = ""
            ' The six UPDATEs copy Quan into one category column and one direction column, chosen
            ' by OriFtype. For example, a '005' row with Quan 4 gets SalesQnt 4 and InQnt 4, and a
            ' '032' row with Quan 4 gets DelvQnt 4 and OutQnt 4. Rows with other codes are not
            ' changed by these statements.
            cmd3 = New OleDbCommand("Update Midata Set SalesQnt = Quan , OutQnt = Quan Where OriFtype  = '003' OR OriFtype  = '004'", cn)
            cmd3.ExecuteNonQuery() : cmd3.Dispose()

            ' 1 * Quan gives the same value as Quan, so SalesQnt here matches the 003/004 case in
            ' sign.
            cmd3 = New OleDbCommand("Update Midata Set SalesQnt = 1 * Quan , InQnt = Quan Where OriFtype  = '005' OR OriFtype  = '006'", cn)
            cmd3.ExecuteNonQuery() : cmd3.Dispose()

            cmd3 = New OleDbCommand("Update Midata Set PurOnt =  Quan , InQnt = Quan Where OriFtype  = '011' OR OriFtype  = '012'", cn)
            cmd3.ExecuteNonQuery() : cmd3.Dispose()

            cmd3 = New OleDbCommand("Update Midata Set PurOnt =  1 * Quan , OutQnt = Quan Where OriFtype  = '013' OR OriFtype  = '014'", cn)
            cmd3.ExecuteNonQuery() : cmd3.Dispose()

            cmd3 = New OleDbCommand("Update Midata Set RecQnt =   Quan , InQnt = Quan Where OriFtype  = '031' ", cn)
            cmd3.ExecuteNonQuery() : cmd3.Dispose()

            cmd3 = New OleDbCommand("Update Midata Set DelvQnt =   Quan , OutQnt = Quan Where OriFtype  = '032' ", cn)
            cmd3.ExecuteNonQuery() : cmd3.Dispose()
            cn.Close()
            ' RepGridBuilt03 gets the description table name, the temp file name RSTR1 and the
            ' MiData table name before Form8 is titled and shown.
            RepGridBuilt03("Mides", "Mides", "01", RSTR1, "MiData", 98, "")
            Form8.TxtTemp.Text = RSTR1
            Form8.Lbl1.Text = "تقرير : حركة الاصنـــاف"
            Form8.Text = Form8.Lbl1.Text
            stop_time = Now()
            elapsed_time = stop_time.Subtract(start_time)
            ' The title ends with either the whole-period wording or the raw from/to text exactly
            ' as typed.
            If RdAll.Checked = True Then
                Form8.Lbl1.Text = Form8.Lbl1.Text + " تقرير : حركة الاصنـــاف عن الفترة : كاملة"
            Else
                Form8.Lbl1.Text = Form8.Lbl1.Text + "  الفترة : من " & Trim(MskFrom.Text) & " الي " & Trim(MskTo.Text)
            End If
            ' Form8 is shown and then restored, so the user sees it only once it is fully built.
            Form8.Show()
            Form8.WindowState = FormWindowState.Normal
        Catch ex As Exception
            Dim st As New Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
            ' Only objects that were actually created are disposed or closed, because the others
            ' are still Nothing.
            If cmd IsNot Nothing Then cmd.Dispose()
            If cmd3 IsNot Nothing Then cmd3.Dispose()
            If cn1 IsNot Nothing Then cn1.Close()
            If cn2 IsNot Nothing Then cn2.Close()
            If cn IsNot Nothing Then cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' When this form closes, HomePageShow is called.
    ''' </summary>
    Private Sub Form16_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            HomePageShow()
        Catch ex As Exception
            Dim st As New Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Both date boxes default to today, so choosing a range works at once. The checkbox Names set
    ''' here are the codes B4_Click_01 puts into ftype = '…' terms, so they must match the ftype and
    ''' OriFtype values in the source tables. Location choice stays off because GRB3 and ChkAllLocs
    ''' are disabled after GRB3 is filled.
    ''' </summary>
    Private Sub Form16_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            windno(81) = 1
            MskFrom.Text = Now.Date
            MskTo.Text = Now.Date
            ChkCashSales.Name = "003"
            ChkCreditSales.Name = "004"
            ChkReCashSales.Name = "005"
            ChkReCreditSales.Name = "006"

            ChkCashPur.Name = "011"
            ChkCreditPur.Name = "012"
            ChkReCashPur.Name = "013"
            ChkReCreditPur.Name = "014"

            ChkReceiptDoc.Name = "031"
            ChkDelvryDoc.Name = "032"

            Prg1.Visible = False : Chk01.BackColor = Color.FromArgb(-4599318)
            EngDes()
            FillGrbWithLocsAsChk(GRB3, False, True, True) : GRB3.Enabled = False
            ChkAllLocs.Checked = False : ChkAllLocs.Enabled = False

        Catch ex As Exception
            Dim st As New Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Adds one GRB2 checkbox for each DesDeskTop row with DocSorcNo '0' and a non-blank DocType.
    ''' Its Name is the DocType, so B4_Click_01 and ChkSAll handle it like the fixed checkboxes.
    ''' Boxes start at left 35, top 5, and each one is 25 pixels below the last; rows with a blank
    ''' DocType are skipped without leaving a gap.
    ''' </summary>
    Private Sub LoadDocS()
        Try
            Dim cn As New OleDbConnection
            Dim da As New OleDbDataAdapter
            Dim dt As New DataTable
            cn = New OleDbConnection(SqlProviderStr)
            da = New OleDbDataAdapter("SELECT DocSorcNo , DocType , TIconTitle  FROM DesDeskTop Where DocSorcNo = '0' ", cn)
            dt = New DataTable("CustTbl")
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                Dim NewChkBox As New CheckBox
                Dim TOPLEFT As Integer = 35 : Dim ITOP As Integer = 5
                Dim I As Integer
                For I = 0 To dt.Rows.Count - 1
                    If Not Trim(dt.Rows(I).Item("DocType").ToString) = "" Then
                        NewChkBox = New CheckBox
                        NewChkBox.BackColor = SystemColors.GradientActiveCaption
                        NewChkBox.Name = Trim(dt.Rows(I).Item("DocType").ToString)
                        ' A blank TIconTitle leaves the checkbox with empty text, but it is still
                        ' added and can still be ticked.
                        If Not Trim(dt.Rows(I).Item("TIconTitle").ToString) = "" Then
                            NewChkBox.Text = Trim(dt.Rows(I).Item("TIconTitle").ToString)
                        End If
                        ' A height of 24 with a step of 25 leaves a one-pixel gap between stacked
                        ' boxes.
                        NewChkBox.Width = 246 : NewChkBox.Height = 24 : NewChkBox.Font = New Font(NewChkBox.Font.FontFamily, 10)
                        NewChkBox.Left = TOPLEFT : NewChkBox.Top = ITOP
                        GRB2.Controls.Add(NewChkBox) : ITOP = ITOP + 25
                    End If
                Next I
            End If
            dt.Clear() : da.Dispose() : cn.Close()
        Catch ex As Exception
            Dim st As New Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Closing here raises the FormClosed handler, which calls HomePageShow.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim st As New Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
    ''' <summary>
    ''' Every checkbox in GRB2, including any added by LoadDocS, is set to match ChkSAll.
    ''' </summary>
    Private Sub ChkSAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSAll.CheckedChanged
        Try
            If ChkSAll.Checked = True Then
                For Each CHK As Object In GRB2.Controls
                    If TypeOf CHK Is CheckBox Then CHK.Checked = True
                Next
            ElseIf ChkSAll.Checked = False Then
                For Each CHK As Object In GRB2.Controls
                    If TypeOf CHK Is CheckBox Then CHK.Checked = False
                Next
            End If
        Catch ex As Exception
            Dim st As New Diagnostics.StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub
End Class
