' Builds a tree of branch root nodes from the Wshow table over the SQL connection, then reads a
' data folder from the local path database and shows the directory path and name stored for row
' DNum 1 of SepPerds. AddPers adds SepPerds rows as children under those roots. It finds each
' parent by the "0"-prefixed branch Name that p_loadtree10 sets, so it depends on the tree being
' loaded first. Errors in AddPers go to ERROR_CODE.
Imports ADODB

Public Class Form59


    ''' <summary>
    ''' Folder read from path.Mdb in Load; SepPerds.MDB is opened inside it, so it must be set
    ''' before those lookups.
    ''' </summary>
    Private TSepFileFullPath As String = ""


    Private Sub Form59_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        p_loadtree10(TrV1)
        TSepFileFullPath = GetGeneralString(ProgFolder_PATH & "\path.Mdb", "Path",
                                        "Select DataPath From Path", "DataPath")
        Dim SName As String = ""
        ' Both lookups read the DNum 1 row; for example, TDirPath "D:\a" and TDirName "b" give
        ' "D:\a\b".
        SName = GetGeneralString(TSepFileFullPath & "\SepPerds.MDB", "SepPerds",
                                            "Select * from SepPerds Where DNum = 1 ", "TDirPath")
        SName = SName & "\" & GetGeneralString(TSepFileFullPath & "\SepPerds.MDB", "SepPerds",
                                              "Select * from SepPerds Where DNum = 1 ", "TDirName")
        MsgBox(SName)

    End Sub

    Private Sub Form59_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub

    Sub p_loadtree10(ByVal trev As TreeView)
        ' Declared with 11 slots (0 to 10); the twelfth matching row, at x = 11, triggers the
        ' first ReDim Preserve, which grows the array one slot at a time.
        Dim RootNode(10) As TreeNode
        Dim rootNode2() As TreeNode
        Dim RootNode4 As TreeNode
        Dim RootNode5 As New TreeNode
        Dim IDX As Integer = 0
        Dim CN As Connection
        Dim rs As Recordset
        CN = New Connection
        CN.Open(SqlProviderStr)
        rs = New Recordset
        rs.Open("SELECT * FROM Wshow Where ftype = '0'  And Not(ftype = '0' And BRAN = '0' and CODE = '0')  ", _
                CN, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
        If (rs.BOF And rs.EOF) Then
        Else
            rs.MoveFirst()
            Dim x As Integer = 0
            While Not (rs.EOF())
                ' Repeats the SQL filter on each row, so only ftype "0" rows that are not the
                ' all-zero row become roots.
                If rs.Fields("ftype").Value = "0" AndAlso _
                   Not (rs.Fields("ftype").Value = "0" And rs.Fields("bran").Value = "0" And rs.Fields("code").Value = "0") Then
                    If x > UBound(RootNode) Then
                        ReDim Preserve RootNode(x)
                    End If
                    RootNode(x) = New TreeNode(rs.Fields("code").Value.ToString())
                    ' This "0"+Bran key is what AddPers passes to Find; the code given to the
                    ' constructor is overwritten by name on the next lines.
                    RootNode(x).Name = "0" & rs.Fields("Bran").Value.ToString
                    RootNode(x).Tag = rs.Fields("Dnum").Value.ToString
                    RootNode(x).Text = rs.Fields("name").Value.ToString
                    RootNode(x).ImageIndex = 3
                    RootNode(x).SelectedImageIndex = 3

                    trev.Nodes.Add(RootNode(x))

                    x = x + 1

                End If
                rs.MoveNext()
            End While
        End If
        rs.Close()
        rs = Nothing
        CN.Close()


    End Sub


    Private Sub AddPers()
        Try


            Dim CN As Connection
            Dim rs As Recordset
            CN = New Connection
            CN.Open(SqlProviderStr)
            rs = New Recordset
            rs.Open("SELECT * FROM SepPerds ", CN, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockPessimistic)
            If (rs.BOF And rs.EOF) Then

            Else
                rs.MoveFirst()
                Dim Nod1() As TreeNode
                Dim x As Integer = 0
                While Not (rs.EOF())
                    Nod1 = Me.TrV1.Nodes.Find("0" & rs.Fields("BrnNo").Value.ToString, True)
                    ' Uses the first match; the child's key is Dnum, its text is SepTitle, and
                    ' image index 4 is used for both states.
                    Nod1(0).Nodes.Add(rs.Fields("Dnum").Value.ToString, rs.Fields("SepTitle").Value.ToString, 4, 4)
                    rs.MoveNext()
                End While
            End If
            rs.Close()
            rs = Nothing
            CN.Close()

        Catch ex As Exception
            Dim st As New StackTrace(ex, True)
            ' The final argument is the part of the stack trace text after its last lowercase "e".
            ERROR_CODE("'" & Err.Description & "'", Trim(Text) & ":" & Trim(Reflection.MethodBase.GetCurrentMethod.Name.ToString),
                       "", Err.Number, Trim(Microsoft.VisualBasic.Right(st.ToString, Len(st.ToString) - st.ToString.LastIndexOf("e") - 1)))
        End Try

    End Sub

 
End Class
