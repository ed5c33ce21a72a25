' Rebuilds a group box as a vertical list of location check boxes for the current branch. Old
' controls are disposed, then WShow rows are read through OleDb and filtered by location type
' flags. Each remaining row becomes a check box whose name joins its type and code, so the current
' location can be pre-checked.
Imports ADODB
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Zen.Barcode
Partial Module Module1

    Public Sub FillGrbWithLocsAsChk(ByVal TGrb As System.Windows.Forms.GroupBox, ByVal AddAccLocs As Boolean, ByVal AddWhsLocs As Boolean, ByVal AddPosLocs As Boolean)
        ' The controls are copied to an array before clearing, so disposal does not walk a
        ' collection that changes under it. An empty box yields an empty array.
        Dim OldCtls(TGrb.Controls.Count - 1) As System.Windows.Forms.Control
        TGrb.Controls.CopyTo(OldCtls, 0)
        TGrb.Controls.Clear()
        For Each OldCtl As System.Windows.Forms.Control In OldCtls
            OldCtl.Dispose()
        Next

        Dim ChkBut As New System.Windows.Forms.CheckBox

        Dim CustCn As New OleDbConnection
        Dim CustDataAdapter As New OleDbDataAdapter
        Dim CustDataTable As New DataTable
        CustCn = New OleDbConnection(SqlProviderStr)
        ' The query leaves out the one row whose FType, Bran and Code are all '0'.
        CustDataAdapter = New OleDbDataAdapter("SELECT * FROM WShow where Bran = ?    And Not (FType = '0' And Bran='0' And Code = '0')  ", CustCn)
        CustDataAdapter.SelectCommand.Parameters.AddWithValue("@Bran", Trim(Brn_NO))
        CustDataTable = New DataTable("CustTbl")
        CustDataAdapter.Fill(CustDataTable)

        If CustDataTable.Rows.Count > 0 Then
            For I = 0 To CustDataTable.Rows.Count - 1

                If Trim(CustDataTable.Rows(I).Item("FType").ToString) = "" Then
                    Continue For
                End If

                ' Only types 0, 4 and 5 depend on the flags. Rows of any other non-blank type are
                ' always kept.
                If AddAccLocs = False And Trim(CustDataTable.Rows(I).Item("FType").ToString) = "0" Then
                    Continue For
                End If
                If AddWhsLocs = False And Trim(CustDataTable.Rows(I).Item("FType").ToString) = "4" Then
                    Continue For
                End If
                If AddPosLocs = False And Trim(CustDataTable.Rows(I).Item("FType").ToString) = "5" Then
                    Continue For
                End If

                If Trim(CustDataTable.Rows(I).Item("Code").ToString) = "" Then
                    Continue For
                Else
                    ChkBut = New System.Windows.Forms.CheckBox
                    ' For FType "4" and Code "12" the name is "412", which is the form matched
                    ' against the current location below.
                    ChkBut.Name = Trim(CustDataTable.Rows(I).Item("FType").ToString) & Trim(CustDataTable.Rows(I).Item("Code").ToString)
                    ChkBut.Text = CustDataTable.Rows(I).Item("Name").ToString
                    ChkBut.Width = TGrb.Width - 10
                    ChkBut.Height = 20
                    ChkBut.Left = 5
                    If TGrb.Controls.Count = 0 Then
                        ChkBut.Top = 25
                    Else
                        ' Position comes from the number of boxes already added. The third box
                        ' (count 2) sits at 20*2+25=65, and count 0 also gives 25.
                        ChkBut.Top = 20 * TGrb.Controls.Count + 25
                    End If
                    ChkBut.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
                    TGrb.Controls.Add(ChkBut)
                    ' A LOC_TYPE of "0" checks every box.
                    If Trim(LOC_TYPE & GetLocNo(LOC_TYPE)) = ChkBut.Name Or Trim(LOC_TYPE) = "0" Then   'chk current loc
                        ChkBut.Checked = True
                    Else
                        ChkBut.Checked = False
                    End If
                End If
            Next
        End If
        CustDataTable.Clear()
        CustDataAdapter.Dispose()
        CustCn.Close()
    End Sub
End Module
