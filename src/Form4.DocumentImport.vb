Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a stored journal entry (018): the one chosen in CombNo, or in new mode the one chosen
    ''' in CombNoCopy01 to copy (its lines only). Each Vou row is one grid line, read back the way
    ''' SAVEE writes it: a debit line has FCODE, a credit line TCODE; 1 debit, 2 credit, 3 account,
    ''' 4 name, 5 reference, 6 remark, 7 cheque, 8 cheque date, 9 invoice, 10 cost centre,
    ''' 11 currency, 12 rate, 13/14 currency amount, 15 reference number, 16 VAT number, 18 to 21
    ''' the free texts.
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            ' In new mode (BTN_STAT 1) the number comes from the copy list, and otherwise from
            ' CombNo. A blank number loads nothing and leaves the form as it is.
            Dim DocNo As String = If(BTN_STAT = 1, Trim(CombNoCopy01.Text), Trim(CombNo.Text))
            If DocNo = "" Then Exit Sub
            ' OleDb binds the three "?" placeholders by position, so the parameters below must
            ' stay in the order FTYPE, ONUMBER, CODE2. Sorting by DNum fixes the order of the grid
            ' lines.
            Dim da As New OleDbDataAdapter("SELECT * FROM Vou" & Brn_NO & " WHERE OriFTYPE = '018' And FTYPE = ? And ONUMBER = ? And CODE2 = ? ORDER BY DNum", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            ' Val reads only a leading number, so "12a" searches for entry 12 and text with no
            ' digits searches for 0.
            da.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(LOC_TYPE & GetLocNo(LOC_TYPE)))
            Dim dt As New DataTable("VouTbl")
            da.Fill(dt)
            da.Dispose()
            ' When no entry matches, the grid and header stay as the caller left them: already
            ' cleared, or rebuilt for a copy.
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            ' Header fields are read from the first row only, and never when copying. A copy keeps
            ' the new entry's own date, number and creation stamp that CLEAR_ALL set.
            If BTN_STAT <> 1 Then
                ' A stored value that is not a date leaves the mask at the value CLEAR_ALL put
                ' there.
                If IsDate(R0.Item("FDATE")) Then MskFDATE.Text = Format(CDate(R0.Item("FDATE")), "dd/MM/yyyy")
                TxtGregNo.Text = R0.Item("GRegNo").ToString
                TXT2.Text = Trim(R0.Item("FixExcname").ToString)
                If IsDate(R0.Item("U_DATE_A")) Then MskUDateA.Text = Format(CDate(R0.Item("U_DATE_A")), "dd/MM/yyyy")
                If IsDate(R0.Item("U_TIME_A")) Then MskUTimeA.Text = Format(CDate(R0.Item("U_TIME_A")), "HH:mm:ss")
                TxtEstUserNo.Text = R0.Item("USER_NO").ToString
                TxtEstUserName.Text = R0.Item("USERNAME").ToString
            End If
            For I As Integer = 0 To dt.Rows.Count - 1
                ' The user's placeholder row at the bottom is not counted. Example: 3 filled rows
                ' plus the placeholder gives Rows.Count 4 and a limit of 3. With 5 stored lines, a
                ' row is added at I = 3 (limit then 4) and again at I = 4.
                If I >= DGV1.Rows.Count - If(DGV1.AllowUserToAddRows, 1, 0) Then DGV1.Rows.Add()
                Dim R As DataRow = dt.Rows(I)
                Dim Row As DataGridViewRow = DGV1.Rows(I)
                ' Any non-blank FCODE makes the line a debit, so a row holding both codes is shown
                ' as a debit and its TCODE is not read.
                Dim IsDb As Boolean = Trim(R.Item("FCODE").ToString) <> ""
                ' Column 0 is numbered 1, 2, 3 by position in the result, not taken from DNum.
                Row.Cells(0).Value = I + 1
                If IsDb Then
                    ' Val gives 0 for a blank amount, so an empty AMOUNT still shows as zero with
                    ' DECIMAL_NO decimals.
                    Row.Cells(1).Value = FormatNumber(Val(R.Item("AMOUNT").ToString), DECIMAL_NO)
                    Row.Cells(3).Value = Trim(R.Item("FCODE").ToString)
                    Row.Cells(4).Value = Trim(R.Item("FNAME").ToString)
                    ' amount2 is copied as raw text, to column 13 on debit lines and to column 14
                    ' on credit lines.
                    Row.Cells(13).Value = R.Item("amount2").ToString
                Else
                    Row.Cells(2).Value = FormatNumber(Val(R.Item("AMOUNT").ToString), DECIMAL_NO)
                    Row.Cells(3).Value = Trim(R.Item("TCODE").ToString)
                    Row.Cells(4).Value = Trim(R.Item("TNAME").ToString)
                    Row.Cells(14).Value = R.Item("amount2").ToString
                End If
                Row.Cells(5).Value = Trim(R.Item("REF").ToString)
                Row.Cells(6).Value = Trim(R.Item("REMARK").ToString)
                Row.Cells(7).Value = Trim(R.Item("CHK_NO").ToString)
                ' A cheque date that is not a valid date leaves the cell empty.
                If IsDate(R.Item("CHK_DATE")) Then Row.Cells(8).Value = Format(CDate(R.Item("CHK_DATE")), "dd/MM/yyyy")
                Row.Cells(9).Value = Trim(R.Item("INVOICE_NO").ToString)
                Row.Cells(10).Value = Trim(R.Item("Cost_Center").ToString)
                Row.Cells(11).Value = Trim(R.Item("CurrName").ToString)
                Row.Cells(12).Value = R.Item("ch_rate2").ToString
                Row.Cells(15).Value = Trim(R.Item("Cash_no").ToString)
                Row.Cells(16).Value = Trim(R.Item("AccVatNo").ToString)
                ' G runs from 1 to 4 and fills cells 18 to 21 from GNot01 to GNot04. Cell 17 is
                ' not written here.
                For G As Integer = 1 To 4
                    Row.Cells(17 + G).Value = Trim(R.Item("GNot0" & G).ToString)
                Next
            Next
            ' Debit and credit totals are worked out again from the grid just filled.
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loading by number is skipped in new mode, so picking from CombNo cannot overwrite an entry
    ''' being made (as on the voucher screens, Form39).
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            ' Clearing first matters because IMPORTDATA only overwrites as many rows as it loads.
            ' Without it, extra lines from the previous entry would stay below the new ones.
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Copying another entry is allowed only in new mode; only the grid is rebuilt.
    ''' </summary>
    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                ' The grid is rebuilt with the same arguments as in Load rather than through
                ' CLEAR_ALL, so the new entry's number, date and user fields stay as they are.
                GDataGV_PREPARE("DSJVC", "DSJVC", Me, DGV1, "تجهيز شبكة القيود اليومية", "102")
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        ' Enter reloads even when the selection did not change, for example after a number is
        ' typed in.
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CombNocopy1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        ' Enter in the copy box re-runs the copy in the same way.
        If e.KeyCode = Keys.Enter Then CombNocopy01_SelectedIndexChanged(sender, e)
    End Sub

End Class
