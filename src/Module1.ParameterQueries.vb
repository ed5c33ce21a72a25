Imports System.Data.OleDb

Partial Module Module1

    ''' <summary>
    ''' Reads a query on the main database into a table; the values are bound to its "?" marks in
    ''' order.
    ''' </summary>
    Public Function Qry(ByVal SqlStr As String, ByVal ParamArray Vals() As Object) As DataTable
        Dim cn As New OleDbConnection(SqlProviderStr)
        Dim da As New OleDbDataAdapter(SqlStr, cn)
        For Each v As Object In Vals
            da.SelectCommand.Parameters.AddWithValue("?", v)
        Next
        Dim dt As New DataTable("CustTbl")
        da.Fill(dt)
        da.Dispose()
        cn.Close()
        Return dt
    End Function

    ''' <summary>
    ''' The number of the branch's individual account with this name (Arabic or English), or ""
    ''' when there is none.
    ''' </summary>
    Public Function AccNoFromName(ByVal TName As String) As String
        Dim dt As DataTable = Qry("Select DCODE1 From COD" & Brn_NO & " Where DSECONDRY = 0 And (DNAME = ? Or DNAME2 = ?)", Trim(TName), Trim(TName))
        If dt.Rows.Count > 0 Then Return Trim(dt.Rows(0).Item("DCODE1").ToString)
        Return ""
    End Function

    ''' <summary>
    ''' Runs a command on the main database; the values are bound to its "?" marks in order.
    ''' </summary>
    Public Sub Exe(ByVal SqlStr As String, ByVal ParamArray Vals() As Object)
        Dim cn As New OleDbConnection(SqlProviderStr)
        cn.Open()
        Dim cmd As New OleDbCommand(SqlStr, cn)
        For Each v As Object In Vals
            cmd.Parameters.AddWithValue("?", v)
        Next
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
    End Sub

End Module
