Imports System.Data.OleDb

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected account (DEL_NODE) and puts the buttons back as after loading, as the
    ''' cost centres tree (Form26) does.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            DEL_NODE()
            PROCES_CAMCEL()
            LOCKED()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected account: refused while other accounts hang under it (DCODE2) or it
    ''' has movements (DDACC, DCACC, as the accounts list Form11 refuses), asked for when its row
    ''' exists; its opening balance is taken back from its parents (ADD_DOLDACC) before the row
    ''' goes, then the node leaves the tree and the parent is shown. A new node not saved yet has
    ''' no row and only leaves the tree.
    ''' </summary>
    Private Sub DEL_NODE()
        Try
            If TrV1.SelectedNode Is Nothing Then Exit Sub
            Dim NxtParn As TreeNode = TrV1.SelectedNode.Parent
            If Qry("SELECT DCODE2 FROM Cod" & Brn_NO & " WHERE DCODE2 = ?", Trim(Txtaccno.Text)).Rows.Count > 0 Then
                MsgBox(" < " + MSGS_FTRE(19) + TrV1.SelectedNode.FullPath, MsgBoxStyle.Critical, MSGS_FTRE(21))
                Exit Sub
            End If
            Dim dt As DataTable = Qry("SELECT * FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Trim(Txtaccno.Text))
            If dt.Rows.Count > 0 Then
                If Val(dt.Rows(0).Item("DDACC").ToString) <> 0 Or Val(dt.Rows(0).Item("DCACC").ToString) <> 0 Then
                    MsgBox(" < " + MSGS_FTRE(19) + TrV1.SelectedNode.FullPath, MsgBoxStyle.Critical, MSGS_FTRE(21))
                    Exit Sub
                End If
                Dim MSGBOXTYP As Integer = MsgBox(" < " + MSGS_FTRE(25) + TrV1.SelectedNode.FullPath, MsgBoxStyle.YesNo, MSGS_FTRE(13))
                If MSGBOXTYP <> MsgBoxResult.Yes Then
                    TrV1.Select()
                    Exit Sub
                End If
                Dim OpDb As Double = Val(dt.Rows(0).Item("DOLDACC1").ToString), OpCr As Double = Val(dt.Rows(0).Item("DOLDACC2").ToString)
                If OpDb <> 0 Or OpCr <> 0 Then ADD_DOLDACC(Trim(Txtaccno.Text), -OpDb, -OpCr, 0)
                Dim Conn As New OleDbConnection(SqlProviderStr)
                Conn.Open()
                Dim comm As New OleDbCommand("DELETE FROM Cod" & Brn_NO & " WHERE DCODE1 = ?", Conn)
                comm.Parameters.AddWithValue("?", Trim(Txtaccno.Text))
                comm.ExecuteNonQuery()
                comm.Dispose() : Conn.Close()
            End If
            TrV1.SelectedNode.Remove()
            If TrV1.Enabled = False Then TrV1.Enabled = True
            If STAT = 1 Or STAT = 2 Then STAT = 0
            TrV1.SelectedNode = NxtParn
            If TrV1.SelectedNode IsNot Nothing Then TrV1.SelectedNode.Expand()
            TrV1.Select()
            NODE_DATA()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString(), Microsoft.VisualBasic.Len(New StackTrace(ex, True).ToString()) - New StackTrace(ex, True).ToString().LastIndexOf("e") - 1)))
        End Try
    End Sub

    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Txtaccno.KeyDown, Txtaccar.KeyDown, Txtaccen.KeyDown, Txtparaccno.KeyDown, Txtparaccname.KeyDown,
            Combtype0.KeyDown, Combtype1.KeyDown, Combtype2.KeyDown, CmbSubtype1.KeyDown, CombSales.KeyDown, CombScureAcc.KeyDown, CombCurr.KeyDown, CmbCplxAcc.KeyDown, CmbDepAcc.KeyDown,
            TxtOpBDb.KeyDown, TxtOpBCr.KeyDown, TxtOpBCurrDb.KeyDown, TxtOpBCurrCr.KeyDown, TxtLimtAm.KeyDown, TxtLimtDay.KeyDown, TxtAccNotes.KeyDown, TxtAccStop.KeyDown, ChkAccStop.KeyDown, ChkMobileMssg.KeyDown
        ' Enter moves focus the way Tab does, to the box after the one it was pressed in. With
        ' KeyPreview (set in Ftree_Load) the form sees the key first and moves on; the box's own
        ' event then selects that same next box again, so the focus moves once.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Me.SelectNextControl(If(sender Is Me, Me.ActiveControl, sender), True, True, True, True)
    End Sub

    ''' <summary>
    ''' A general account only groups others: its balances are the sums of its individual
    ''' accounts (savee carries each opening balance to the parents), so only an individual
    ''' account takes an opening balance.
    ''' </summary>
    Private Sub Chkindivd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chkindivd.CheckedChanged, Chkgeneral.CheckedChanged
        If Chkgeneral.Checked = True Then
            TxtOpBDb.ReadOnly = True
            TxtOpBCr.ReadOnly = True
        ElseIf Chkindivd.Checked = True Then
            TxtOpBDb.ReadOnly = False
            TxtOpBCr.ReadOnly = False
        End If
    End Sub

    ''' <summary>
    ''' A main account (level 1) groups the others, so it cannot be individual.
    ''' </summary>
    Private Sub LEVLE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEVLE.TextChanged
        If Val(LEVLE.Text) <= 1 Then
            Chkindivd.Enabled = False
        Else
            Chkindivd.Enabled = True
        End If
    End Sub

    Private Sub TxtOpB_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtOpBDb.KeyPress, TxtOpBCr.KeyPress, TxtOpBCurrDb.KeyPress, TxtOpBCurrCr.KeyPress,
            TxtLimtAm.KeyPress, TxtLimtDay.KeyPress, TxtAddRemAmount.KeyPress, TxtAddRemPers.KeyPress
        ' Amounts, days and rates: only digits, "." and backspace get through.
        Dim S As String = eventArgs.KeyChar
        If ((S < "0" Or S > "9")) And S <> Chr(8) And S <> "." Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Debit and credit opening balances are exclusive: a positive one clears the other to zero;
    ''' both are shown to DECIMAL_NO places.
    ''' </summary>
    Private Sub TxtOpBDb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBDb.LostFocus
        If Val(Replace(TxtOpBDb.Text, ",", "")) > 0 Then TxtOpBCr.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBDb.Text = FormatNumber(Val(Replace(TxtOpBDb.Text, ",", "")), DECIMAL_NO)
    End Sub

    Private Sub TxtOpBCr_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBCr.LostFocus
        If Val(Replace(TxtOpBCr.Text, ",", "")) > 0 Then TxtOpBDb.Text = FormatNumber(0, DECIMAL_NO)
        TxtOpBCr.Text = FormatNumber(Val(Replace(TxtOpBCr.Text, ",", "")), DECIMAL_NO)
    End Sub

    ''' <summary>
    ''' The balance box follows the opening balance: credit less debit plus the movements.
    ''' </summary>
    Private Sub TxtOpBCr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpBCr.TextChanged
        TxtBlnc.Text = FormatNumber(Val(Replace(TxtOpBCr.Text, ",", "")) - Val(Replace(TxtOpBDb.Text, ",", "")) + Val(Replace(TxtCrACC.Text, ",", "")) - Val(Replace(TxtDDACC.Text, ",", "")), DECIMAL_NO)
    End Sub

End Class
