Imports System.Data.OleDb

''' <summary>
''' Builds a cost-centre statement in three steps. On load, the form fills the centre names and
''' defaults to the whole period. The user then picks a centre, either directly or through the
''' Form45 search. BtnExe_Click reads the branch's voucher table, filters and totals it in memory,
''' and hands the finished table to ShowRep, which fills Form8 and hides the desktop FORMZ. The
''' voucher query matches Cost_Center against the centre's name as typed in Combaccname, so Txtaccno
''' is shown for reference and plays no part in the filter. Closing the form returns to the home
''' page through HomePageShow.
''' </summary>
Public Class Form32
    ' Statement of one cost centre: every voucher line that carries it in Vou.Cost_Center, with a
    ' running balance, shown in the report window Form8.

    Private Sub Form32_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FillCostCenters(Combaccname)
            ' Checking RdAll raises RdAll_CheckedChanged, which disables and clears both date
            ' boxes, so the first run covers every date.
            RdAll.Checked = True
            Prg1.Visible = False
        Catch ex As Exception
            ShowErr(ex, "Form32_Load")
        End Try
    End Sub

    Private Sub Combaccname_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combaccname.SelectedIndexChanged
        Try
            Dim cn As New OleDbConnection(SqlProviderStr)
            ' Only non-secondary centres (DSECONDRY = 0) are matched. When the name is not found,
            ' the code box is cleared rather than left holding the previous centre's code.
            Dim da As New OleDbDataAdapter("SELECT DCODE1 FROM costCOD WHERE DSECONDRY = 0 And DNAME = ?", cn)
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Combaccname.Text))
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            da.Dispose()
            cn.Close()
            Txtaccno.Text = If(dt.Rows.Count > 0, dt.Rows(0).Item("DCODE1").ToString, "")
        Catch ex As Exception
            ShowErr(ex, "Combaccname_SelectedIndexChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so one switch raises it twice, once per button. Both calls read
    ''' RdInd.Checked, so the final state is the same. Choosing a range starts both ends at today's
    ''' date.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdAll.CheckedChanged, RdInd.CheckedChanged
        MskFROM.Enabled = RdInd.Checked
        MskTO.Enabled = RdInd.Checked
        If RdInd.Checked Then
            MskFROM.Text = Format(Now.Date, "dd/MM/yyyy")
            MskTO.Text = Format(Now.Date, "dd/MM/yyyy")
        Else
            MskFROM.Text = ""
            MskTO.Text = ""
        End If
    End Sub

    Private Sub BtnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSearch.Click
        Try
            ' Form45 returns the pick into Combaccname and Txtaccno (case 3201).
            form6list = 3201
            Form45.searchTxt.Text = ""
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            ShowErr(ex, "BtnSearch_Click")
        End Try
    End Sub

    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Try
            If Trim(Combaccname.Text) = "" Then
                MsgBox("برجاء اختيار مركز التكلفة" & vbCrLf & "Select the cost center", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' The dates are checked only when a range is chosen. With RdAll the empty boxes are
            ' never parsed.
            If RdInd.Checked And (Not IsDate(MskFROM.Text) Or Not IsDate(MskTO.Text)) Then
                MsgBox(" التاكد من قيم التاريخ " & vbCrLf & "Check the date values", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Prg1.Visible = True
            Prg1.Value = 10
            Dim cn As New OleDbConnection(SqlProviderStr)
            ' Every line of the centre is fetched and the date range is applied in the loop below.
            ' Ordering by date and then DNum makes the running balance build in posting order.
            Dim da As New OleDbDataAdapter("Select FDATE , DocTypeName , ONUMBER , FCODE , FNAME , TCODE , TNAME , AMOUNT , REMARK From Vou" & Brn_NO & " Where Cost_Center = ? Order by FDATE , DNum", cn)
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Combaccname.Text))
            Dim dt As New DataTable("CustTbl")
            da.Fill(dt)
            da.Dispose()
            cn.Close()
            Prg1.Value = 50

            Dim rep As New DataTable
            For Each h As String In If(LANG = 0, New String() {"التاريخ", "نوع السند", "رقم السند", "رقم الحساب", "اسم الحساب", "مدين", "دائن", "الرصيد", "البيان"}, _
                                                New String() {"Date", "Document", "Doc. No", "Acc. No", "Account", "Debit", "Credit", "Balance", "Remark"})
                rep.Columns.Add(h)
            Next
            Dim Blnc, TDb, TCr As Double
            For Each r As DataRow In dt.Rows
                ' Lines whose FDATE is not a date are left out of both the listing and the totals.
                ' The range is inclusive at both ends, and DateValue reads the dd/MM/yyyy text by
                ' the current culture.
                If Not IsDate(r.Item("FDATE")) Then Continue For
                Dim d As Date = CDate(r.Item("FDATE")).Date
                If RdInd.Checked Then
                    If d < DateValue(MskFROM.Text) Or d > DateValue(MskTO.Text) Then Continue For
                End If
                ' A line with a debit account code counts as a debit and any other as a credit,
                ' with the balance being debits minus credits. For example, a debit of 100 then a
                ' credit of 30 gives balances of 100.00 and 70.00, and totals of 100.00 and 30.00.
                Dim IsDb As Boolean = Trim(r.Item("FCODE").ToString) <> ""
                Dim Amnt As Double = Val(r.Item("AMOUNT").ToString)
                If IsDb Then Blnc += Amnt : TDb += Amnt Else Blnc -= Amnt : TCr += Amnt
                rep.Rows.Add(Format(d, "dd/MM/yyyy"), r.Item("DocTypeName").ToString, r.Item("ONUMBER").ToString, _
                             If(IsDb, r.Item("FCODE"), r.Item("TCODE")).ToString, If(IsDb, r.Item("FNAME"), r.Item("TNAME")).ToString, _
                             If(IsDb, FormatNumber(Amnt, 2), ""), If(IsDb, "", FormatNumber(Amnt, 2)), FormatNumber(Blnc, 2), r.Item("REMARK").ToString)
            Next
            ' The total row's balance equals the last running balance, since both come from Blnc.
            rep.Rows.Add("***", If(LANG = 0, "الاجمــألي", "Total"), "", "", "", FormatNumber(TDb, 2), FormatNumber(TCr, 2), FormatNumber(Blnc, 2), "")
            Prg1.Value = 90
            ShowRep(rep, If(LANG = 0, "كشف حساب مركز تكلفة : ", "Cost center statement: ") & Trim(Combaccname.Text) & _
                         If(RdInd.Checked, "  " & MskFROM.Text & " - " & MskTO.Text, ""))
            Prg1.Visible = False
        Catch ex As Exception
            Prg1.Visible = False
            ShowErr(ex, "BtnExe_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Puts a finished report table into the report window Form8 and shows it, as the report
    ''' builders in Module1 do. The other report screens of this part (Form63, Form82, Form83) use
    ''' it too.
    ''' </summary>
    Friend Shared Sub ShowRep(ByVal rep As DataTable, ByVal TTitle As String)
        With Form8.DGV1
            .DataSource = Nothing
            .Columns.Clear()
            .RowsDefaultCellStyle.ForeColor = Color.FromKnownColor(KnownColor.Blue)
            .ColumnHeadersDefaultCellStyle.Font = New Font("TAHOMA", 9, FontStyle.Bold)
            .ColumnHeadersDefaultCellStyle.BackColor = Color.FromKnownColor(KnownColor.LightSkyBlue)
            ' Columns are made from the table's column names, and each row is added by position
            ' through ItemArray, so the caller's column order becomes the display order.
            .ColumnCount = rep.Columns.Count
            For c As Integer = 0 To rep.Columns.Count - 1
                .Columns(c).HeaderText = rep.Columns(c).ColumnName
                .Columns(c).Name = rep.Columns(c).ColumnName
            Next
            For Each r As DataRow In rep.Rows
                .Rows.Add(r.ItemArray)
            Next
        End With
        Form8.Lbl1.Text = TTitle
        Form8.Text = TTitle
        Form8.TXTHLEVEL.Text = 0
        Form8.MdiParent = MDIParent1
        FORMZ.Hide()
        Form8.WindowState = FormWindowState.Normal
        Form8.Show()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form32_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ' Takes the handler's name as an argument, because reflection inside this helper would
        ' return ShowErr itself.
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
