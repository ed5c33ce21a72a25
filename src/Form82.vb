Imports System.Data.OleDb

''' <summary>
''' Builds a per-item trade movement report from PurInv and SalInv. The run handler reads both
''' tables, each with the branch suffix and an optional user condition. It keeps lines whose
''' document type is one of eight codes and, in period mode, whose date lies in the chosen range.
''' Quantities and amounts are summed into an eight-figure array per item, then turned into text
''' rows sorted by item number, with a net quantity column and a grand total row, and passed to
''' Form32.ShowRep. The radio buttons and the condition checkbox only enable inputs, and closing the
''' form calls HomePageShow.
''' </summary>
Public Class Form82
    ' Trade movement of the items: per item, the quantities and amounts purchased, returned to
    ' vendors, sold and returned by customers in the period, from the invoice lines in PurInv and
    ' SalInv.

    Private Sub Form82_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking RdAll raises the shared CheckedChanged handler, so the date boxes start empty
        ' and disabled.
        RdAll.Checked = True
        Prg1.Visible = False
    End Sub

    ''' <summary>
    ''' The handler is wired to both radio buttons, so whichever one changes, the date boxes follow
    ''' RdInd. In period mode both dates default to today; otherwise they are cleared.
    ''' </summary>
    Private Sub RdAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdAll.CheckedChanged, RdInd.CheckedChanged
        MskFROM.Enabled = RdInd.Checked
        MskTO.Enabled = RdInd.Checked
        MskFROM.Text = If(RdInd.Checked, Format(Now.Date, "dd/MM/yyyy"), "")
        MskTO.Text = If(RdInd.Checked, Format(Now.Date, "dd/MM/yyyy"), "")
    End Sub

    Private Sub ChkCond_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCond.CheckedChanged
        TxtSqlCond.Enabled = ChkCond.Checked
    End Sub

    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Try
            ' The dates are validated only in period mode, because in all-dates mode they are
            ' empty and never read.
            If RdInd.Checked And (Not IsDate(MskFROM.Text) Or Not IsDate(MskTO.Text)) Then
                MsgBox(" التاكد من قيم التاريخ " & vbCrLf & "Check the date values", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Prg1.Visible = True
            Prg1.Value = 10
            ' Document types: 011/012 purchases, 013/014 purchase returns, 003/004 sales, 005/006
            ' sales returns. Each item's line holds the eight figures in this order.
            Dim Cols() As String = {"011", "012", "013", "014", "003", "004", "005", "006"}
            ' Slot pairs the types in Cols: figure Slot*2 holds the quantity and Slot*2+1 the
            ' amount. For example, "013" is at index 2, so Slot is 1, its quantity goes to figure
            ' 2 and its amount to figure 3.
            Dim Slot() As Integer = {0, 0, 1, 1, 2, 2, 3, 3}
            Dim Names As New Dictionary(Of String, String)
            Dim Figs As New Dictionary(Of String, Double())
            ' The same Where clause is appended to both tables, so the user condition may only use
            ' columns that exist in both PurInv and SalInv.
            Dim SqlCond As String = If(ChkCond.Checked And Trim(TxtSqlCond.Text) <> "", " Where (" & Trim(TxtSqlCond.Text) & ")", "")
            Dim cn As New OleDbConnection(SqlProviderStr)
            For Each Tbl As String In New String() {"PurInv", "SalInv"}
                Dim da As New OleDbDataAdapter("Select ItmNo , ItmName1 , OriFTYPE , QUAN , ItmShad , AMOUNT , FDATE From " & Tbl & Brn_NO & SqlCond & " Order by ItmNo", cn)
                Dim dt As New DataTable("CustTbl")
                ' Fill opens and closes the connection itself, so the loop needs no explicit Open.
                da.Fill(dt)
                da.Dispose()
                For Each r As DataRow In dt.Rows
                    ' Types outside Cols give -1 and the line is skipped.
                    Dim k As Integer = Array.IndexOf(Cols, Trim(r.Item("OriFTYPE").ToString))
                    If k < 0 Then Continue For
                    ' Lines whose FDATE is not a date are not filtered and are counted even in
                    ' period mode. The range is inclusive at both ends, with the time part
                    ' dropped.
                    If RdInd.Checked And IsDate(r.Item("FDATE")) Then
                        Dim d As Date = CDate(r.Item("FDATE")).Date
                        If d < DateValue(MskFROM.Text) Or d > DateValue(MskTO.Text) Then Continue For
                    End If
                    Dim TNo As String = Trim(r.Item("ItmNo").ToString)
                    ' The item name is taken from the first line met for that item; later names
                    ' are ignored.
                    If Not Figs.ContainsKey(TNo) Then Figs(TNo) = New Double(7) {} : Names(TNo) = r.Item("ItmName1").ToString
                    Dim Shad As Double = Val(r.Item("ItmShad").ToString)
                    ' Quantity is scaled by ItmShad, and 0 or a non-numeric value counts as 1.
                    ' QUAN 3 with ItmShad 12 adds 36; with ItmShad 0 it adds 3. The amount is
                    ' added unscaled.
                    Figs(TNo)(Slot(k) * 2) += Val(r.Item("QUAN").ToString) * If(Shad = 0, 1, Shad)
                    Figs(TNo)(Slot(k) * 2 + 1) += Val(r.Item("AMOUNT").ToString)
                Next
                ' Progress goes from 10 to 40 and then 70 after the two tables.
                Prg1.Value += 30
            Next
            cn.Close()

            Dim rep As New DataTable
            For Each h As String In If(LANG = 0, New String() {"رقم الصنف", "اسم الصنف", "كمية المشتريات", "قيمة المشتريات", "كمية مردود المشتريات", "قيمة مردود المشتريات", "كمية المبيعات", "قيمة المبيعات", "كمية مردود المبيعات", "قيمة مردود المبيعات", "صافي الكمية"}, _
                                                New String() {"Item No", "Item", "Purchases Qty", "Purchases", "Pur. Returns Qty", "Pur. Returns", "Sales Qty", "Sales", "Sal. Returns Qty", "Sal. Returns", "Net Qty"})
                rep.Columns.Add(h)
            Next
            Dim Tot(7) As Double
            Dim Keys As New List(Of String)(Figs.Keys)
            ' Item numbers are sorted as text, so "10" comes before "9".
            Keys.Sort()
            For Each TNo As String In Keys
                Dim f() As Double = Figs(TNo)
                Dim Row As New List(Of Object) From {TNo, Names(TNo)}
                For i As Integer = 0 To 7
                    ' FormatNumber returns text, which matches the untyped (string) columns added
                    ' above.
                    Row.Add(FormatNumber(f(i), 2))
                    Tot(i) += f(i)
                Next
                ' Net quantity is purchases minus purchase returns minus sales plus sales returns.
                ' Buying 100, returning 5, selling 60 and taking back 2 gives 37.
                Row.Add(FormatNumber(f(0) - f(2) - f(4) + f(6), 2))
                rep.Rows.Add(Row.ToArray)
            Next
            Dim TRow As New List(Of Object) From {"***", If(LANG = 0, "الاجمــألي", "Total")}
            For i As Integer = 0 To 7
                TRow.Add(FormatNumber(Tot(i), 2))
            Next
            TRow.Add(FormatNumber(Tot(0) - Tot(2) - Tot(4) + Tot(6), 2))
            rep.Rows.Add(TRow.ToArray)
            Prg1.Value = 90
            ' The title gets the date range only in period mode.
            Form32.ShowRep(rep, Trim(Me.Text) & If(RdInd.Checked, "  " & MskFROM.Text & " - " & MskTO.Text, ""))
            Prg1.Visible = False
        Catch ex As Exception
            Prg1.Visible = False
            ShowErr(ex, "BtnExe_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form82_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
