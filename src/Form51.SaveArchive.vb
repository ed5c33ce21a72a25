Imports System.Data.OleDb
Imports System.Reflection

Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SAVEE()
    End Sub

    ''' <summary>
    ''' Saves the archive shown into Archives of the branch, as the item tree (Form46) saves a
    ''' group: a new root (STAT 1, level 1, no parent), a new archive under the selected one (STAT
    ''' 2, one level below its parent) or the one being edited (STAT 3); general (DSECONDRY 1) or
    ''' individual, with its contact details, notes and photo (the file LnkPhoto names, as
    ''' NODE_DATA reads it back). The tree is then read again and the saved archive selected.
    ''' </summary>
    Private Sub SAVEE()
        Try
            If STAT < 1 Or STAT > 3 Then Exit Sub
            Dim TCode As String = Trim(Txtaccno.Text)
            If TCode = "" Then
                MsgBox(MSGS_FTRE(20), MsgBoxStyle.Critical, MSGS_FTRE(13))
                Txtaccno.Select()
                Exit Sub
            End If
            If STAT <> 3 AndAlso DUPLICATE_BrnNo() Then Exit Sub
            Dim Names() As String = {"DNAME", "DNAME2", "DSECONDRY", "DADDRESS", "DADDRESS2", "DPHONE", "DPHONE2", "DTELX", "DTELOTHER", "DEMPLOYEE", "DSLAES", "EMAIL",
                                     "DVALUEDATE", "DSTOP", "ACCSHOW_REM", "ACC_REM", "DSTOP_REM", "PHOTOPATH", "PHOTONAME"}
            Dim Vals As New List(Of Object)({Trim(Txtaccar.Text), Trim(Txtaccen.Text), If(Chkgeneral.Checked, 1, 0), Trim(TxtAdress1.Text), Trim(TxtAdress2.Text), Trim(TxtTel.Text),
                                             Trim(TxtFax.Text), Trim(TxtMobile.Text), Trim(TxtOther.Text), Trim(TxtEmp.Text), Trim(CombSales.Text), Trim(TxtEmail.Text),
                                             If(IsDate(TxtAccDate.Text), CObj(DateValue(TxtAccDate.Text)), DBNull.Value), If(ChkAccStop.Checked, "1", "0"), If(ChkAccNotes.Checked, "1", "0"),
                                             Trim(TxtAccNotes.Text), Trim(TxtAccStop.Text), Trim(LnkPhoto.Text), Trim(LnkPhoto.Text)})
            Dim Conn As New OleDbConnection(SqlProviderStr)
            Conn.Open()
            Dim Cmd As OleDbCommand
            If STAT = 3 Then
                Cmd = New OleDbCommand("UPDATE Archives" & Brn_NO & " SET " & String.Join(" = ? , ", Names) & " = ? WHERE DCODE1 = ?", Conn)
                Vals.Add(TCode)
            Else
                Dim TParent As String = If(STAT = 2, Trim(Txtparaccno.Text), "")
                Dim TLevel As Integer = 1
                If STAT = 2 Then TLevel = Val(ArchRows("SELECT DLEVEL FROM Archives" & Brn_NO & " WHERE DCODE1 = ?", TParent).Rows(0).Item("DLEVEL").ToString) + 1
                Cmd = New OleDbCommand("INSERT INTO Archives" & Brn_NO & " (" & String.Join(" , ", Names) & " , DCODE1 , DCODE2 , DLEVEL) VALUES (" & String.Join(" , ", Enumerable.Repeat("?", Names.Length + 3)) & ")", Conn)
                Vals.AddRange(New Object() {TCode, TParent, TLevel})
            End If
            For Each V As Object In Vals
                Cmd.Parameters.AddWithValue("?", V)
            Next
            Cmd.ExecuteNonQuery()
            Cmd.Dispose()
            Conn.Close()
            STAT = 0
            TrV1.Nodes.Clear()
            For I As Integer = 1 To Get_MaxLevel("Archives" & Brn_NO, "Archives" & Brn_NO)
                G_loadtree1(I, TrV1, "Archives" & Brn_NO, "Archives" & Brn_NO, Brn_NO)
            Next
            TrV1.Enabled = True
            BtnNew.Checked = False : BtnNew.Enabled = True
            BtnEdit.Checked = False : BtnEdit.Enabled = True
            BtnRoot.Checked = False : BtnRoot.Enabled = True
            BtnSave.Checked = False : BtnSave.Enabled = False
            BtnTree.Enabled = True
            Dim Found() As TreeNode = TrV1.Nodes.Find(TCode, True)
            If Found.Length > 0 Then TrV1.SelectedNode = Found(0) Else LOCKED()
        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ERROR_CODE("'" & Err.Description & "'", Trim(Me.Text) & ":" & Trim(MethodBase.GetCurrentMethod.Name.ToString), "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking the photo's link opens the photo with the system's viewer, as a land's
    ''' photo opens (ShowUrl).
    ''' </summary>
    Private Sub LnkPhoto_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LnkPhoto.DoubleClick
        If Trim(LnkPhoto.Text) <> "" Then ShowUrl(Trim(LnkPhoto.Text))
    End Sub

    ''' <summary>
    ''' A right click on the window opens its pop-up menu (the re-design window), as on the other
    ''' screens.
    ''' </summary>
    Private Sub Form51_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then PopUpMenu.Show(MousePosition)
    End Sub

    ''' <summary>
    ''' The tree is light yellow while it has the focus, so the user sees that the arrow keys move
    ''' through the archives.
    ''' </summary>
    Private Sub TrV1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrV1.GotFocus, TrV1.LostFocus
        TrV1.BackColor = If(TrV1.Focused, Color.LightYellow, Color.White)
    End Sub

End Class
