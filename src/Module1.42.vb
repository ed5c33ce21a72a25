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
