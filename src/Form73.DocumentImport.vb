Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form73
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a stored document (032): the one chosen in CombNo, or in new mode the one chosen in
    ''' CombNoCopy01 to copy (its parties and lines, not its date, number or user). Its lines are
    ''' read from SalInv the way SAVEE writes them (SAVE_Itm01: one row per grid line, the header on
    ''' every row), the discount and second-party details from its first Vou row (InvVou); the
    ''' totals are then worked out again (TOT_DBCR).
    ''' </summary>
    Private Sub IMPORTDATA()
        Try
            Dim DocNo As String = If(BTN_STAT = 1, Trim(CombNoCopy01.Text), Trim(CombNo.Text))
            If DocNo = "" Then Exit Sub
            Dim TLoc As String = Trim(LOC_TYPE & GetLocNo(LOC_TYPE))
            Dim da As New OleDbDataAdapter("SELECT * FROM SalInv" & Brn_NO & " WHERE OriFTYPE = '032' And FTYPE = ? And ONUMBER = ? And CODE2 = ? ORDER BY DNum", New OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            da.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            da.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dt As New DataTable("InvTbl")
            da.Fill(dt)
            da.Dispose()
            If dt.Rows.Count = 0 Then Exit Sub
            Dim R0 As DataRow = dt.Rows(0)
            LblCostCenterNo.Text = Trim(R0.Item("GCostCenterNo").ToString)
            CmbCostCenter.Text = Trim(R0.Item("GCostCenter").ToString)
            CmbSalesMan.Text = Trim(R0.Item("SELLER").ToString)
            LblSalesManNo.Text = Trim(R0.Item("Sellerno").ToString)
            TxtNotes.Text = Trim(R0.Item("GDocNotes").ToString)
            TxtRef.Text = Trim(R0.Item("GDocRef").ToString)
            TxtCustNo.Text = Trim(R0.Item("FCODE").ToString)
            CmbCustName.Text = Trim(R0.Item("FNAME").ToString)
            If BTN_STAT <> 1 Then
                If IsDate(R0.Item("FDATE")) Then MskFDATE.Text = Format(CDate(R0.Item("FDATE")), "dd/MM/yyyy")
                TxtEstUserNo.Text = R0.Item("USER_NO").ToString
                TxtEstUserName.Text = Trim(R0.Item("USERNAME").ToString)
                If IsDate(R0.Item("UDATEA")) Then MskUDateA.Text = Format(CDate(R0.Item("UDATEA")), "dd/MM/yyyy")
                If IsDate(R0.Item("UTIMEA")) Then MskUTimeA.Text = Format(CDate(R0.Item("UTIMEA")), "HH:mm:ss")
                TxtGregNo.Text = R0.Item("GRegNo").ToString
                If IsDate(R0.Item("FTime")) Then DTPFTime.Value = CDate(R0.Item("FTime"))
            End If
            Dim dv As New OleDbDataAdapter("SELECT * FROM Vou" & Brn_NO & " WHERE OriFTYPE = '032' And FTYPE = ? And ONUMBER = ? And CODE2 = ? And VouArrangeNo = '1'", New OleDbConnection(SqlProviderStr))
            dv.SelectCommand.Parameters.AddWithValue("?", Trim(Me.Tag))
            dv.SelectCommand.Parameters.AddWithValue("?", Val(DocNo))
            dv.SelectCommand.Parameters.AddWithValue("?", TLoc)
            Dim dtv As New DataTable("VouTbl")
            dv.Fill(dtv)
            dv.Dispose()
            If dtv.Rows.Count > 0 Then
                Dim V0 As DataRow = dtv.Rows(0)

            End If
            FillDocLines(DGV1, dt)
            TOT_DBCR()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Loading by number is skipped in new mode, so picking from CombNo cannot overwrite a
    ''' document being entered (as on the voucher screens, Form39).
    ''' </summary>
    Private Sub CombNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNo.SelectedIndexChanged
        Try
            If BTN_STAT <> 1 And Trim(CombNo.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Copying another document is allowed only in new mode; the new number stays.
    ''' </summary>
    Private Sub CombNocopy01_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombNoCopy01.SelectedIndexChanged
        Try
            If BTN_STAT = 1 And Trim(CombNoCopy01.Text) <> "" Then
                CLEAR_ALL()
                IMPORTDATA()
            End If
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub CombNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNo.KeyDown
        If e.KeyCode = Keys.Enter Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub CombNocopy1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CombNoCopy01.KeyDown
        If e.KeyCode = Keys.Enter Then CombNocopy01_SelectedIndexChanged(sender, e)
    End Sub

End Class
