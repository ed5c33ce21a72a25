' Keeps the archive tree's screen in step with the database. The print button writes each
' top-level node's position into Itmtree. Selecting a node loads its data through NODE_DATA. Enter
' moves the focus on. The typed archive number is checked against the branch's Archives table when
' its box loses focus in new mode, and SAVEE checks it again.
Imports ADODB
Imports System.Data.OleDb

Partial Public Class Form51
    Inherits System.Windows.Forms.Form

    Private Sub acc_arrangment()
        Dim NDCOD As String = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        Dim cmd As New ADODB.Command
        cmd.CommandText = "SELECT * FROM Itmtree where dcode1 = ? "
        Dim prmCod As ADODB.Parameter = cmd.CreateParameter("DCODE1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255)
        cmd.Parameters.Append(prmCod)
        MDIParent1.TPrg1.Minimum = 0
        MDIParent1.TPrg1.Maximum = TrV1.Nodes.Count
        MDIParent1.TPrg1.Value = 0
        With rs
            For I As Integer = 1 To TrV1.Nodes.Count
                NDCOD = TrV1.Nodes(I - 1).Name
                prmCod.Value = NDCOD
                ' The same command is opened again for each node with the new parameter value, and
                ' a keyset, pessimistic cursor lets the field be updated in place.
                .Open(cmd, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
                If .BOF And .EOF Then
                    Exit Sub
                Else
                    .MoveFirst()

                    .Fields("acc_arrang").Value = I
                    .Update()
                End If
                .Close()
                MDIParent1.TPrg1.Value = MDIParent1.TPrg1.Value + 1
            Next
        End With
        rs = Nothing
        cn.Close()
    End Sub

    Private Sub Btnprint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnprint.Click
        acc_arrangment()
    End Sub

    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim CKRT As Integer
        ' Enter is turned into Tab so the focus moves to the next box, and any other key passes
        ' through.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub TrV1_AfterSelect(ByVal sender As Object, ByVal e As TreeViewEventArgs) Handles TrV1.AfterSelect
        NODE_DATA()
    End Sub

    ''' <summary>
    ''' Warns when the number typed is already an archive of the branch and reselects it; returns
    ''' True then, so the save refuses the number too.
    ''' </summary>
    Private Function DUPLICATE_BrnNo() As Boolean
        ' The warning takes the focus from the number box, whose LostFocus asks again: that call
        ' says nothing.
        Static Warning As Boolean
        If Warning Then Return False
        Dim Baran As String = ""
        Dim cn As New Connection
        cn.Open(SqlProviderStr)
        Dim rs As New Recordset
        Dim cmd As New ADODB.Command
        ' The lookup uses the branch's own table, Archives plus Brn_NO, with the trimmed number.
        cmd.CommandText = "SELECT * FROM Archives" & Brn_NO & " WHERE DCODE1 = ? "
        cmd.Parameters.Append(cmd.CreateParameter("DCODE1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Txtaccno.Text)))
        With rs
            .Open(cmd, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            ' An empty recordset, with BOF and EOF both true, means the number is free, and the
            ' function then keeps its default False.
            If .BOF And .EOF Then
            Else
                Warning = True
                MsgBox(MSGS_FTRE(1), MsgBoxStyle.Critical, MSGS_FTRE(13))
                Warning = False
                ' Selecting the whole number lets the user type a new one over it.
                Txtaccno.SelectionStart = 0
                Txtaccno.SelectionLength = Len(Txtaccno.Text)
                Txtaccno.Select()
                DUPLICATE_BrnNo = True
            End If
            .Close()
        End With
        rs = Nothing
        cn.Close()
    End Function

    Private Sub Txtaccno_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Txtaccno.LostFocus
        ' Runs only for new entries. It warns and reselects the text; SAVEE checks again.
        If STAT = 2 Or STAT = 1 Then
            DUPLICATE_BrnNo()
        End If
    End Sub

End Class
