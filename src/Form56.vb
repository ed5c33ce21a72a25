Imports System.Data.OleDb

Public Class Form56
    ' Balancing the accounts of a branch (yearly balancing, Tarseed01TSM): the debit and credit
    ' totals DDACC / DCACC of every account are set again from the vouchers up to the chosen date,
    ' posting accounts first and then summed up through their parents. When another branch is
    ' chosen as target (MovedataTSM), the closing balances are then carried into that branch's
    ' accounts as their opening balances (DOLDACC1 / DOLDACC2 / DOLDACC), parents included.

    Private Sub Form56_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The list holds only rows of type '0', leaving out the one row whose BRAN and CODE
            ' are both '0'. Each row becomes one item of the form "BRAN - NAME" in both lists, and
            ' BrnOf later cuts the branch number back out of that text.
            Dim dt As DataTable = Qry("SELECT BRAN , NAME FROM Wshow WHERE FTYPE = '0' And Not (BRAN = '0' And CODE = '0') Order by BRAN")
            For Each r As DataRow In dt.Rows
                CmbFromBrn.Items.Add(Trim(r.Item("BRAN").ToString) & " - " & Trim(r.Item("NAME").ToString))
                CmbToBrn.Items.Add(Trim(r.Item("BRAN").ToString) & " - " & Trim(r.Item("NAME").ToString))
            Next
            For i As Integer = 0 To CmbFromBrn.Items.Count - 1
                ' Both lists start on the current branch, so by default the target equals the
                ' source and BtnExe only rebalances, with no carry-over.
                If BrnOf(CmbFromBrn.Items(i).ToString) = Trim(Brn_NO) Then CmbFromBrn.SelectedIndex = i : CmbToBrn.SelectedIndex = i
            Next
            MskTO.Text = Format(Now.Date, "dd/MM/yyyy")
            Prg1.Visible = False
        Catch ex As Exception
            ShowErr(ex, "Form56_Load")
        End Try
    End Sub

    Private Function BrnOf(ByVal TItem As String) As String
        ' Takes the text before the first " - ". For "3 - Main" it returns "3"; text without the
        ' separator comes back whole, trimmed.
        Return Trim(Split(TItem, " - ")(0))
    End Function

    ''' <summary>
    ''' Adds Amnt to the account and to each of its parents in Tot.
    ''' </summary>
    Private Sub AddUp(ByVal Tot As Dictionary(Of String, Double), ByVal Par As Dictionary(Of String, String), ByVal TNo As String, ByVal Amnt As Double)
        ' Guard stops the climb after 50 levels, so a parent chain that loops back on itself
        ' cannot run forever.
        Dim Guard As Integer = 0
        ' The climb also stops at an empty parent or at a code missing from Tot. A voucher code
        ' that is not in the chart therefore adds nothing. Example: for 1101 with parent 11, whose
        ' parent is 1 and has parent "", all three receive Amnt.
        Do While TNo <> "" And Tot.ContainsKey(TNo) And Guard < 50
            Tot(TNo) += Amnt
            TNo = If(Par.ContainsKey(TNo), Par(TNo), "")
            Guard += 1
        Loop
    End Sub

    Private Sub BtnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExe.Click
        Try
            ' Both lists need a selection and the date text must parse. Otherwise nothing is read
            ' or written.
            If CmbFromBrn.SelectedIndex < 0 Or CmbToBrn.SelectedIndex < 0 Or Not IsDate(MskTO.Text) Then
                MsgBox("برجاء اختيار الفروع والتاريخ" & vbCrLf & "Select the branches and the date", MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                Exit Sub
            End If
            Dim FBrn As String = BrnOf(CmbFromBrn.Text), TBrn As String = BrnOf(CmbToBrn.Text)
            Dim TDate As Date = DateValue(MskTO.Text)
            Prg1.Visible = True
            Prg1.Value = 5

            Dim Par As New Dictionary(Of String, String)
            Dim OldDb As New Dictionary(Of String, Double), OldCr As New Dictionary(Of String, Double)
            Dim SumDb As New Dictionary(Of String, Double), SumCr As New Dictionary(Of String, Double)
            Dim Leaf As New List(Of String)
            For Each r As DataRow In Qry("Select DCODE1 , DCODE2 , DSECONDRY , DOLDACC1 , DOLDACC2 From COD" & FBrn).Rows
                Dim TNo As String = Trim(r.Item("DCODE1").ToString)
                ' Blank codes are skipped. For a code that appears twice, only the first row is
                ' used.
                If TNo = "" Or Par.ContainsKey(TNo) Then Continue For
                Par(TNo) = Trim(r.Item("DCODE2").ToString)
                ' Val turns a blank or non-numeric opening balance into 0.
                OldDb(TNo) = Val(r.Item("DOLDACC1").ToString)
                OldCr(TNo) = Val(r.Item("DOLDACC2").ToString)
                ' Every account starts at zero, so an account with no vouchers is written back as
                ' 0 and not left at its old total.
                SumDb(TNo) = 0 : SumCr(TNo) = 0
                ' CBool throws on a null DSECONDRY. The outer Catch then logs it before anything
                ' has been written.
                If Not CBool(r.Item("DSECONDRY")) Then Leaf.Add(TNo)
            Next
            Prg1.Value = 20
            For Each r As DataRow In Qry("Select FCODE , TCODE , AMOUNT , FDATE From Vou" & FBrn).Rows
                ' Only the calendar date is compared, so vouchers later on TDate itself still
                ' count. A voucher whose FDATE is not a date is never skipped.
                If IsDate(r.Item("FDATE")) Then
                    If CDate(r.Item("FDATE")).Date > TDate Then Continue For
                End If
                Dim Amnt As Double = Val(r.Item("AMOUNT").ToString)
                ' Each voucher debits FCODE and credits TCODE with the same amount, each side up
                ' through its parents. Example: 500 from 1101 to 2101 adds 500 to SumDb of 1101,
                ' 11 and 1, and to SumCr of 2101, 21 and 2.
                If Trim(r.Item("FCODE").ToString) <> "" Then AddUp(SumDb, Par, Trim(r.Item("FCODE").ToString), Amnt)
                If Trim(r.Item("TCODE").ToString) <> "" Then AddUp(SumCr, Par, Trim(r.Item("TCODE").ToString), Amnt)
            Next
            Prg1.Value = 50

            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            ' Each account is updated with its own statement, so a failure part way leaves the
            ' accounts already written with their new totals.
            For Each TNo As String In Par.Keys
                Dim cmd As New OleDbCommand("Update COD" & FBrn & " Set DDACC = ? , DCACC = ? Where DCODE1 = ?", cn)
                cmd.Parameters.AddWithValue("?", SumDb(TNo))
                cmd.Parameters.AddWithValue("?", SumCr(TNo))
                cmd.Parameters.AddWithValue("?", TNo)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
            Next
            Prg1.Value = 70

            Dim TCount As Integer = 0
            ' Carry-over runs only when a different target branch was chosen.
            If TBrn <> FBrn Then
                ' The target's opening balances are rebuilt from the source's closing balances: the
                ' posting accounts take them and the parents take the sums of their children.
                Dim TPar As New Dictionary(Of String, String)
                Dim NewDb As New Dictionary(Of String, Double), NewCr As New Dictionary(Of String, Double)
                For Each r As DataRow In Qry("Select DCODE1 , DCODE2 From COD" & TBrn).Rows
                    Dim TNo As String = Trim(r.Item("DCODE1").ToString)
                    If TNo = "" Or TPar.ContainsKey(TNo) Then Continue For
                    TPar(TNo) = Trim(r.Item("DCODE2").ToString)
                    NewDb(TNo) = 0 : NewCr(TNo) = 0
                Next
                For Each TNo As String In Leaf
                    ' Posting accounts that the target chart lacks are skipped and not counted.
                    If Not TPar.ContainsKey(TNo) Then Continue For
                    ' The closing balance is opening plus movement, taken as credit minus debit.
                    ' Example: OldCr 0, SumCr 300, OldDb 100 and SumDb 500 give 300 − 600 = −300,
                    ' a debit of 300.
                    Dim Blnc As Double = (OldCr(TNo) + SumCr(TNo)) - (OldDb(TNo) + SumDb(TNo))
                    ' The sums climb the target's own parent chain (TPar), so the target hierarchy
                    ' decides the parent totals. A zero balance adds 0 on the debit side.
                    If Blnc > 0 Then AddUp(NewCr, TPar, TNo, Blnc) Else AddUp(NewDb, TPar, TNo, -Blnc)
                    ' Zero balances are counted too. TCount is the number of posting accounts
                    ' found in the target.
                    TCount += 1
                Next
                ' Every target account is written, so accounts with no match in the source get
                ' zero opening balances.
                For Each TNo As String In TPar.Keys
                    Dim cmd As New OleDbCommand("Update COD" & TBrn & " Set DOLDACC1 = ? , DOLDACC2 = ? , DOLDACC = ? Where DCODE1 = ?", cn)
                    cmd.Parameters.AddWithValue("?", NewDb(TNo))
                    cmd.Parameters.AddWithValue("?", NewCr(TNo))
                    ' DOLDACC holds the net, credit minus debit.
                    cmd.Parameters.AddWithValue("?", NewCr(TNo) - NewDb(TNo))
                    cmd.Parameters.AddWithValue("?", TNo)
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()
                Next
            End If
            cn.Close()
            Prg1.Value = 100
            Prg1.Visible = False
            LblInfo.Text = "تم ترصيد " & Par.Count & " حساب" & If(TBrn <> FBrn, " وترحيل " & TCount & " رصيد الي الفرع " & TBrn, "") & vbCrLf & _
                           Par.Count & " accounts balanced" & If(TBrn <> FBrn, ", " & TCount & " balances carried to branch " & TBrn, "")
            ReloadAccForm3Tree()
        Catch ex As Exception
            Prg1.Visible = False
            ShowErr(ex, "BtnExe_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form56_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ' The text after the last letter e of the stack trace is passed as the position of the
        ' error.
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
