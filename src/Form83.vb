Imports System.Data.OleDb

''' <summary>
''' Produces one of two customer reports, chosen by which group box is visible. Customers come from
''' the branch's COD table and voucher lines from Vou. Each voucher line becomes a dated debit for
''' its FCODE customer and a dated credit for its TCODE customer, held in two dictionaries keyed by
''' DCODE1. The age branch computes each balance at a date and spreads it over the newest debits in
''' periods of P days. The monthly branch recomputes each customer's cumulative balance at every
''' month end of the year. Either result is shown through Form32.ShowRep, and closing the form calls
''' HomePageShow.
''' </summary>
Public Class Form83
    ' Two customer reports, chosen by the caller through the visible group: GRB1, the age of the
    ' customers' debts at a date (the debit balance spread over the newest debits first, in
    ' periods of TxtDays days); GRB2, each customer's balance at the end of every month of a year.

    Private Sub Form83_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MskTO.Text = Format(Now.Date, "dd/MM/yyyy")
        TxtYear.Text = Now.Year.ToString
        Prg1.Visible = False
    End Sub

    Private Sub ChkCond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCond.CheckedChanged
        TxtSqlCond.Enabled = ChkCond.Checked
    End Sub

    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Try
            Dim IsAge As Boolean = GRB1.Visible
            ' TxtDays must be positive because it becomes the divisor P of the period index below.
            If IsAge And (Not IsDate(MskTO.Text) Or Val(TxtDays.Text) <= 0) Then
                MsgBox(" التاكد من التاريخ وطول الفترة " & vbCrLf & "Check the date and the period length", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            ' The year is checked against 1900 to 9999 because New Date(Y, m, ...) for the month
            ' ends would throw outside the Date range.
            If Not IsAge And (Val(TxtYear.Text) < 1900 Or Val(TxtYear.Text) > 9999) Then
                MsgBox(" التاكد من السنة " & vbCrLf & "Check the year", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Prg1.Visible = True
            Prg1.Value = 10
            Dim cn As New OleDbConnection(SqlProviderStr)
            Dim SqlStr As String = "Select * From COD" & Brn_NO & " Where DACC_TYPE0 = '1' And DACC_TYPE = '1' And DSECONDRY = 0"
            ' The user condition is wrapped in parentheses so an Or inside it cannot widen the
            ' account-type filter.
            If ChkCond.Checked And Trim(TxtSqlCond.Text) <> "" Then SqlStr &= " And (" & Trim(TxtSqlCond.Text) & ")"
            Dim da As New OleDbDataAdapter(SqlStr & " Order by DNum", cn)
            Dim Cust As New DataTable("CustTbl")
            da.Fill(Cust)
            ' All voucher lines are loaded without a date filter; dates are applied in memory per
            ' report.
            da = New OleDbDataAdapter("Select FCODE , TCODE , AMOUNT , FDATE From Vou" & Brn_NO, cn)
            Dim VouTb As New DataTable("CustTbl")
            da.Fill(VouTb)
            da.Dispose()
            cn.Close()
            Prg1.Value = 40

            ' Each customer's dated debits and credits.
            Dim Dbs As New Dictionary(Of String, List(Of KeyValuePair(Of Date, Double)))
            Dim Crs As New Dictionary(Of String, List(Of KeyValuePair(Of Date, Double)))
            For Each r As DataRow In Cust.Rows
                ' Every loaded customer gets empty lists first, so the lookups in both reports
                ' never miss a key.
                Dbs(Trim(r.Item("DCODE1").ToString)) = New List(Of KeyValuePair(Of Date, Double))
                Crs(Trim(r.Item("DCODE1").ToString)) = New List(Of KeyValuePair(Of Date, Double))
            Next
            For Each r As DataRow In VouTb.Rows
                ' Voucher lines without a valid date are dropped from both reports.
                If Not IsDate(r.Item("FDATE")) Then Continue For
                Dim d As Date = CDate(r.Item("FDATE")).Date
                Dim a As Double = Val(r.Item("AMOUNT").ToString)
                ' Codes that are not among the loaded customers are ignored. A line between two
                ' customers counts as a debit for one and a credit for the other.
                If Dbs.ContainsKey(Trim(r.Item("FCODE").ToString)) Then Dbs(Trim(r.Item("FCODE").ToString)).Add(New KeyValuePair(Of Date, Double)(d, a))
                If Crs.ContainsKey(Trim(r.Item("TCODE").ToString)) Then Crs(Trim(r.Item("TCODE").ToString)).Add(New KeyValuePair(Of Date, Double)(d, a))
            Next
            Prg1.Value = 60

            Dim rep As New DataTable
            Dim TName As String = If(LANG = 0, "DNAME", "DNAME2")
            If IsAge Then
                Dim TDate As Date = DateValue(MskTO.Text), P As Integer = Val(TxtDays.Text)
                ' With P = 30 the period headings read up to 30, 31 - 60, 61 - 90 and over 90.
                For Each h As String In If(LANG = 0, New String() {"رقم الحساب", "اسم العميل", "الرصيد", "حتى " & P & " يوم", P + 1 & " - " & 2 * P, 2 * P + 1 & " - " & 3 * P, "اكثر من " & 3 * P}, _
                                                    New String() {"Acc. No", "Customer", "Balance", "Up to " & P & " days", P + 1 & " - " & 2 * P, 2 * P + 1 & " - " & 3 * P, "Over " & 3 * P})
                    rep.Columns.Add(h)
                Next
                Dim Tot(4) As Double
                For Each r As DataRow In Cust.Rows
                    Dim TNo As String = Trim(r.Item("DCODE1").ToString)
                    ' Opening balance is DOLDACC1 minus DOLDACC2, and movements dated on or before
                    ' TDate are applied to it.
                    Dim Opn As Double = Val(r.Item("DOLDACC1").ToString) - Val(r.Item("DOLDACC2").ToString)
                    Dim Blnc As Double = Opn
                    For Each kv In Dbs(TNo)
                        If kv.Key <= TDate Then Blnc += kv.Value
                    Next
                    For Each kv In Crs(TNo)
                        If kv.Key <= TDate Then Blnc -= kv.Value
                    Next
                    ' Customers with a zero or credit balance are left out of the age report and
                    ' its totals.
                    If Blnc <= 0 Then Continue For
                    ' The balance is made of the newest debits; what is left is the opening
                    ' balance, counted in the oldest period.
                    Dim Ages(3) As Double, Rest As Double = Blnc
                    ' Only debits up to the report date are used, sorted newest first so the
                    ' balance is matched against the latest debits.
                    Dim L As List(Of KeyValuePair(Of Date, Double)) = Dbs(TNo).FindAll(Function(x) x.Key <= TDate)
                    L.Sort(Function(x, y) y.Key.CompareTo(x.Key))
                    For Each kv In L
                        If Rest <= 0 Then Exit For
                        Dim Part As Double = Math.Min(Rest, kv.Value)
                        ' Period index is (age in days - 1) \ P, clamped to 0..3. With P = 30 and
                        ' the report date 31/03, a debit of 01/03 is 30 days old and goes to
                        ' period 0, while one of 28/02 is 31 days old and goes to period 1. A
                        ' debit on the report date itself also falls in period 0.
                        Ages(Math.Min(3, Math.Max(0, (TDate - kv.Key).Days - 1) \ P)) += Part
                        Rest -= Part
                    Next
                    ' Balance not covered by debits is treated as opening balance and goes to the
                    ' oldest period.
                    If Rest > 0 Then Ages(3) += Rest
                    rep.Rows.Add(TNo, r.Item(TName).ToString, FormatNumber(Blnc, 2), FormatNumber(Ages(0), 2), FormatNumber(Ages(1), 2), FormatNumber(Ages(2), 2), FormatNumber(Ages(3), 2))
                    ' Tot(0) sums balances and Tot(1) to Tot(4) the four periods.
                    Tot(0) += Blnc
                    For i As Integer = 0 To 3
                        Tot(i + 1) += Ages(i)
                    Next
                Next
                rep.Rows.Add("***", If(LANG = 0, "الاجمــألي", "Total"), FormatNumber(Tot(0), 2), FormatNumber(Tot(1), 2), FormatNumber(Tot(2), 2), FormatNumber(Tot(3), 2), FormatNumber(Tot(4), 2))
                Form32.ShowRep(rep, Trim(Me.Text) & "  " & MskTO.Text)
            Else
                Dim Y As Integer = Val(TxtYear.Text)
                rep.Columns.Add(If(LANG = 0, "رقم الحساب", "Acc. No"))
                rep.Columns.Add(If(LANG = 0, "اسم العميل", "Customer"))
                For m As Integer = 1 To 12
                    rep.Columns.Add(m & "/" & Y)
                Next
                For Each r As DataRow In Cust.Rows
                    Dim TNo As String = Trim(r.Item("DCODE1").ToString)
                    Dim Row As New List(Of Object) From {TNo, r.Item(TName).ToString}
                    For m As Integer = 1 To 12
                        ' Dates are stored without time, so comparing against midnight of the
                        ' month end includes that whole day.
                        Dim MEnd As Date = New Date(Y, m, Date.DaysInMonth(Y, m))
                        ' The balance is rebuilt from the opening for each month, so each column
                        ' is cumulative over all earlier movements, including those before the
                        ' chosen year. Every customer is listed, even at zero, and no total row is
                        ' added.
                        Dim Blnc As Double = Val(r.Item("DOLDACC1").ToString) - Val(r.Item("DOLDACC2").ToString)
                        For Each kv In Dbs(TNo)
                            If kv.Key <= MEnd Then Blnc += kv.Value
                        Next
                        For Each kv In Crs(TNo)
                            If kv.Key <= MEnd Then Blnc -= kv.Value
                        Next
                        Row.Add(FormatNumber(Blnc, 2))
                    Next
                    rep.Rows.Add(Row.ToArray)
                Next
                Form32.ShowRep(rep, Trim(Me.Text) & "  " & Y)
            End If
            Prg1.Visible = False
        Catch ex As Exception
            Prg1.Visible = False
            ShowErr(ex, "BtnExe_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form83_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
