Imports System.Data.OleDb

''' <summary>
''' Form47 loads the current opening balances into the grid and into a snapshot, lets the user edit
''' amounts and pick accounts, and saves only the differences. Accounts come from one of three
''' places: typed numbers, the in-grid combo C1, or Form45. Both of the last two rely on the shared
''' QS_ROWNO to know the target row. Saving compares the summed grid rows with the snapshot, posts
''' each nonzero change, and then reloads, so the snapshot always matches the stored balances.
''' </summary>
Public Class Form47
    ' The opening entry: the opening debit and credit balances (DOLDACC1 / DOLDACC2) of the
    ' posting accounts, entered as one entry. Saving adds each account's change to the account
    ' and, through ADD_DOLDACC, to all its parents.
    ' Grid columns: 0 serial, 1 debit, 2 credit, 3 account number, 4 account name (cells 3 and 4
    ' are the ones Form45 fills for codes 4701 and 4702).
    Private OldDb As New Dictionary(Of String, Double)
    ''' <summary>
    ''' OldDb and OldCr hold the debit and credit values as loaded, keyed by the trimmed account
    ''' number; saving subtracts them from the grid sums, so only the change is ever added to the
    ''' table.
    ''' </summary>
    Private OldCr As New Dictionary(Of String, Double)

    Private Sub Form47_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DGV1.ColumnCount = 5
            ' LANG = 0 selects the Arabic headers and name columns, and any other value selects
            ' English, throughout the form.
            Dim Heads() As String = If(LANG = 0, New String() {"م", "مدين", "دائن", "رقم الحساب", "اسم الحساب"}, New String() {"Ser", "Debit", "Credit", "Acc. No", "Account"})
            Dim Widths() As Integer = {40, 110, 110, 100, 250}
            For c As Integer = 0 To 4
                DGV1.Columns(c).HeaderText = Heads(c)
                DGV1.Columns(c).Width = Widths(c)
            Next
            ' Serial is renumbered by CalcTotals and the name comes from a lookup, so neither
            ' column is typed directly.
            DGV1.Columns(0).ReadOnly = True
            DGV1.Columns(4).ReadOnly = True
            ' C1 is filled with posting-account names (DSECONDRY = 0) in the current language and
            ' stays hidden until a name cell is double-clicked.
            GFILL_cmbbox("", "Select * from COD" & Brn_NO & " WHERE DSECONDRY = 0 Order by DNum Asc", If(LANG = 0, "Dname", "Dname2"), C1)
            C1.Visible = False
            LoadEntry()
        Catch ex As Exception
            ShowErr(ex, "Form47_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from accounts with a nonzero opening balance and resets the snapshot at
    ''' the same time, so the two always start equal.
    ''' </summary>
    Private Sub LoadEntry()
        DGV1.Rows.Clear()
        OldDb.Clear()
        OldCr.Clear()
        Dim dt As DataTable = Qry("Select DCODE1 , DNAME , DNAME2 , DOLDACC1 , DOLDACC2 From COD" & Brn_NO & " Where DSECONDRY = 0 And (DOLDACC1 <> 0 Or DOLDACC2 <> 0) Order by DNum")
        For Each r As DataRow In dt.Rows
            Dim TNo As String = Trim(r.Item("DCODE1").ToString)
            OldDb(TNo) = Val(r.Item("DOLDACC1").ToString)
            OldCr(TNo) = Val(r.Item("DOLDACC2").ToString)
            ' The serial passed here is replaced by CalcTotals, which numbers rows from 1.
            DGV1.Rows.Add(DGV1.Rows.Count, OldDb(TNo), OldCr(TNo), TNo, r.Item(If(LANG = 0, "DNAME", "DNAME2")).ToString)
        Next
        CalcTotals()
    End Sub

    Private Sub CalcTotals()
        Dim TDb, TCr As Double
        For Each r As DataGridViewRow In DGV1.Rows
            ' The uncommitted new row is skipped so it is neither numbered nor totalled.
            If r.IsNewRow Then Continue For
            r.Cells(0).Value = r.Index + 1
            ' Val yields 0 for empty or non-numeric text, so rows 100/0 and 0/100 give totals of
            ' 100.00 each, and a cell holding "abc" adds nothing.
            TDb += Val(Convert.ToString(r.Cells(1).Value))
            TCr += Val(Convert.ToString(r.Cells(2).Value))
        Next
        LblDbTot.Text = FormatNumber(TDb, 2)
        LblCrTot.Text = FormatNumber(TCr, 2)
    End Sub

    Private Sub DGV1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        Try
            ' Only an edited account number triggers the lookup; an unknown number blanks the
            ' name, and saving rejects it.
            If e.ColumnIndex = 3 Then
                Dim dt As DataTable = Qry("Select DNAME , DNAME2 From COD" & Brn_NO & " Where DSECONDRY = 0 And DCODE1 = ?", Trim(Convert.ToString(DGV1.Rows(e.RowIndex).Cells(3).Value)))
                DGV1.Rows(e.RowIndex).Cells(4).Value = If(dt.Rows.Count > 0, dt.Rows(0).Item(If(LANG = 0, "DNAME", "DNAME2")).ToString, "")
            End If
            CalcTotals()
        Catch ex As Exception
            ShowErr(ex, "DGV1_CellEndEdit")
        End Try
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A double click on the account name drops the account list over the cell.
        If e.RowIndex < 0 Or e.ColumnIndex <> 4 Then Exit Sub
        ' QS_ROWNO records the row that C1 will fill once a name is chosen.
        QS_ROWNO = e.RowIndex
        Dim rc As Rectangle = DGV1.GetCellDisplayRectangle(4, e.RowIndex, True)
        C1.SetBounds(DGV1.Left + rc.Left, DGV1.Top + rc.Top, rc.Width, rc.Height)
        C1.Text = Convert.ToString(DGV1.Rows(e.RowIndex).Cells(4).Value)
        C1.Visible = True
        C1.BringToFront()
        C1.Select()
    End Sub

    Private Sub C1_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.SelectionChangeCommitted
        Try
            ' Guards against a row index that no longer exists after rows were removed.
            If Val(QS_ROWNO) >= DGV1.Rows.Count Then Exit Sub
            ' Adding a row inserts it at the placeholder's index, so QS_ROWNO then points at a
            ' real, committed row.
            If DGV1.Rows(Val(QS_ROWNO)).IsNewRow Then DGV1.Rows.Add()
            ' The text matches either the Arabic or the English name, and the first matching
            ' account wins.
            Dim dt As DataTable = Qry("Select DCODE1 From COD" & Brn_NO & " Where DSECONDRY = 0 And (DNAME = ? Or DNAME2 = ?)", Trim(C1.Text), Trim(C1.Text))
            If dt.Rows.Count > 0 Then
                DGV1.Rows(Val(QS_ROWNO)).Cells(3).Value = dt.Rows(0).Item("DCODE1").ToString
                DGV1.Rows(Val(QS_ROWNO)).Cells(4).Value = Trim(C1.Text)
            End If
            C1.Visible = False
            CalcTotals()
            DGV1.Select()
        Catch ex As Exception
            ShowErr(ex, "C1_SelectionChangeCommitted")
        End Try
    End Sub

    Private Sub C1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.Leave
        C1.Visible = False
    End Sub

    Private Sub BtnAccSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccSearch.Click
        Try
            ' Form45 writes the account into cells 3 and 4 of row QS_ROWNO (code 4701).
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            ' As with C1, a placeholder row is turned into a real row before its index is handed
            ' over.
            If DGV1.CurrentRow.IsNewRow Then DGV1.Rows.Add()
            QS_ROWNO = DGV1.CurrentRow.Index
            ' Code 4701 makes Form45 search the COD table of this branch.
            form6list = 4701
            ' If the box held text, clearing it fires Form45's TextChanged, which reloads the
            ' unfiltered list.
            Form45.searchTxt.Text = ""
            MDIParent1.Enabled = False
            Form45.Show()
        Catch ex As Exception
            ShowErr(ex, "BtnAccSearch_Click")
        End Try
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Try
            DGV1.EndEdit()
            CalcTotals()
            ' The formatted totals are compared, so differences below 0.005 count as balanced.
            If LblDbTot.Text <> LblCrTot.Text Then
                If MsgBox("القيد غير متوازن .. هل تريد الحفظ ؟" & vbCrLf & "The entry does not balance .. save anyway?", MsgBoxStyle.YesNo, "رسالة تنبيه .. Alert Message") <> MsgBoxResult.Yes Then Exit Sub
            End If
            Dim NewDb As New Dictionary(Of String, Double), NewCr As New Dictionary(Of String, Double)
            For Each r As DataGridViewRow In DGV1.Rows
                If r.IsNewRow Then Continue For
                Dim TNo As String = Trim(Convert.ToString(r.Cells(3).Value))
                If TNo = "" Then Continue For
                If Qry("Select DCODE1 From COD" & Brn_NO & " Where DSECONDRY = 0 And DCODE1 = ?", TNo).Rows.Count = 0 Then
                    MsgBox("رقم حساب غير صحيح : " & TNo & vbCrLf & "Wrong account number: " & TNo, MsgBoxStyle.Critical, "رسالة تنبيه .. Alert Message")
                    Exit Sub
                End If
                ' Several rows for one account are summed; debits of 50 and 30 on the same account
                ' give 80.
                NewDb(TNo) = If(NewDb.ContainsKey(TNo), NewDb(TNo), 0) + Val(Convert.ToString(r.Cells(1).Value))
                NewCr(TNo) = If(NewCr.ContainsKey(TNo), NewCr(TNo), 0) + Val(Convert.ToString(r.Cells(2).Value))
            Next
            ' Accounts taken off the grid go back to zero.
            For Each TNo As String In OldDb.Keys
                ' An account that was loaded but no longer appears gets 0, so its whole old
                ' balance is reversed.
                If Not NewDb.ContainsKey(TNo) Then NewDb(TNo) = 0 : NewCr(TNo) = 0
            Next
            Dim cn As New OleDbConnection(SqlProviderStr)
            cn.Open()
            For Each TNo As String In NewDb.Keys
                ' For example, an old debit of 100 and a new one of 80 give dDb = -20, which is
                ' added to DOLDACC1.
                Dim dDb As Double = NewDb(TNo) - If(OldDb.ContainsKey(TNo), OldDb(TNo), 0)
                Dim dCr As Double = NewCr(TNo) - If(OldCr.ContainsKey(TNo), OldCr(TNo), 0)
                ' Unchanged accounts are skipped, so neither they nor their parents are written.
                If dDb = 0 And dCr = 0 Then Continue For
                Dim cmd As New OleDbCommand("Update COD" & Brn_NO & " Set DOLDACC1 = DOLDACC1 + ? , DOLDACC2 = DOLDACC2 + ? Where DCODE1 = ?", cn)
                cmd.Parameters.AddWithValue("?", dDb)
                cmd.Parameters.AddWithValue("?", dCr)
                cmd.Parameters.AddWithValue("?", TNo)
                cmd.ExecuteNonQuery()
                ' DOLDACC is recomputed after the increment, so it reflects the new credit minus
                ' the new debit.
                cmd = New OleDbCommand("Update COD" & Brn_NO & " Set DOLDACC = DOLDACC2 - DOLDACC1 Where DCODE1 = ?", cn)
                cmd.Parameters.AddWithValue("?", TNo)
                cmd.ExecuteNonQuery()
                cmd.Dispose()
                ' Parents receive the same deltas, not the new totals, which keeps them consistent
                ' with repeated saves.
                ADD_DOLDACC(TNo, dDb, dCr, 0)
            Next
            cn.Close()
            ' Reloading makes the snapshot equal to the stored values, so saving again without
            ' edits posts nothing.
            LoadEntry()
            MsgBox("تم حفظ القيد الافتتاحي" & vbCrLf & "Opening entry saved", MsgBoxStyle.Information, "رسالة .. Message")
        Catch ex As Exception
            ShowErr(ex, "BtnSave_Click")
        End Try
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub Form47_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        HomePageShow()
    End Sub

    ''' <summary>
    ''' Reports the error with the form title and the procedure name supplied by the caller.
    ''' </summary>
    Private Sub ShowErr(ByVal ex As Exception, ByVal TProc As String)
        Dim st As New StackTrace(ex, True)
        ERROR_CODE("'" & ex.Message & "'", Trim(Me.Text) & ":" & TProc, "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
    End Sub
End Class
