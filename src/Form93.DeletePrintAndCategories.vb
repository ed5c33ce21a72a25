Imports System.Reflection

Partial Public Class Form93
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the item shown, after a Yes, through DELETE_Itm: it refuses (and says why) while
    ''' the item has an opening balance, sales, purchases or other movements. The screen then goes
    ''' back to review mode.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Try
            If BTN_STAT <> 3 Or Trim(TxtCode.Text) = "" Then Exit Sub
            If MsgBox(If(LANG = 1, "Delete this item?", "هل تريد حذف هذا الصنف ؟"), MsgBoxStyle.YesNo, MSGS93(1)) <> MsgBoxResult.Yes Then Exit Sub
            DELETE_Itm(Val(TxtCode.Text))
            Call BtnREVIEW_Click(BtnReview, EventArgs.Empty)
            BtnReview.Checked = True
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Previews the label of the item shown (its first unit, BrcPrntCase 1) in the label design
    ''' chosen (CmbBrcList), the page that the unit print buttons print (DocToPrint02).
    ''' </summary>
    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        Try
            If Trim(TxtCode.Text) = "" Then Exit Sub
            BrcPrntCase = 1
            PPD02.Document = DocToPrint02
            PPD02.ShowDialog()
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Enter in a category or unit list goes on to the next box; in the first category it also
    ''' looks the typed name up, as choosing it from the list does.
    ''' </summary>
    Private Sub CmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCategory1.KeyDown, CmbCategory2.KeyDown, CmbCategory3.KeyDown, CmbCategory4.KeyDown, CmbU1Name.KeyDown, CmbU2Name.KeyDown, CmbU3Name.KeyDown, CmbU4Name.KeyDown, CmbU5Name.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If sender Is CmbCategory1 Then CmbCategory1_SelectedIndexChanged(sender, e)
        Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
    End Sub

    ''' <summary>
    ''' The first category is a point-of-sale group (DefCard FType '4702': Name Arabic, Address
    ''' English, as Form10 shows them): its ID and its name in the other language go beside it,
    ''' the values SAVEE stores as GroupID, GroupAr and GroupEn.
    ''' </summary>
    Private Sub CmbCategory1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCategory1.SelectedIndexChanged
        Try
            LblCat01ID.Text = "" : LblCat01Name.Text = ""
            If Trim(CmbCategory1.Text) = "" Then Exit Sub
            Dim da As New System.Data.OleDb.OleDbDataAdapter("Select * From DefCard" & Brn_NO & " Where FType = '4702' And " & If(LANG = 1, "Address", "Name") & " = ?", New System.Data.OleDb.OleDbConnection(SqlProviderStr))
            da.SelectCommand.Parameters.AddWithValue("?", Trim(CmbCategory1.Text))
            Dim Tb As New DataTable("CatTbl")
            da.Fill(Tb)
            da.Dispose()
            If Tb.Rows.Count = 0 Then Exit Sub
            LblCat01ID.Text = Tb.Rows(0).Item("ID").ToString
            LblCat01Name.Text = Trim(Tb.Rows(0).Item(If(LANG = 1, "Name", "Address")).ToString)
        Catch ex As Exception
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod().Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(New StackTrace(ex, True).ToString, Len(New StackTrace(ex, True).ToString) - New StackTrace(ex, True).ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' A service item (type 1) keeps no stock: its reorder limit, maximum and opening balances
    ''' are open only for a stock item (type 0).
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbType.SelectedIndexChanged
        TxtLimit.Enabled = CmbType.SelectedIndex <> 1
        TxtMax.Enabled = CmbType.SelectedIndex <> 1
        TP2.Enabled = CmbType.SelectedIndex <> 1
    End Sub

    Private Sub CombNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CombNo.LostFocus
        ' A typed number that is not the item shown is loaded on leaving the box.
        If Trim(CombNo.Text) <> "" And Trim(CombNo.Text) <> Trim(TxtCode.Text) Then CombNo_SelectedIndexChanged(sender, e)
    End Sub

End Class
