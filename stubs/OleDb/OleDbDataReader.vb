' Stand-in for System.Data.OleDb.OleDbDataReader over SQLite (Mono.Data.Sqlite), for running WINAPP
' under Mono. The results are read into memory when the command runs; each column gets the .NET type
' that its declared SQL type names (SQLite keeps declared types), so values come back as SQL Server
' or Jet would give them (Int32, Decimal, DateTime, String, Boolean, Byte() ...; DBNull stays DBNull).
Imports System.Data.Common
Imports System.Globalization
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataReader
        Inherits DbDataReader

        Friend Class ResultSet
            Public Names As String()
            Public DeclTypes As String()
            Public Types As Type()
            Public Rows As New List(Of Object())
        End Class

        Friend ReadOnly Results As New List(Of ResultSet)
        Private _set As Integer = 0
        Private _row As Integer = -1
        Private _closed As Boolean = False
        Private _affected As Integer = -1

        ' Reads every result of an SQLite reader, typing each column from its declared type.
        Friend Sub New(ByVal r As SqliteDataReader, ByVal affectedExtra As Integer)
            ' Every result is read in full before the constructor returns, so rows are held in
            ' memory rather than streamed from the provider as OleDb does.
            Do
                If r.FieldCount > 0 Then
                    Dim rs As New ResultSet
                    Dim n As Integer = r.FieldCount
                    rs.Names = New String(n - 1) {}
                    rs.DeclTypes = New String(n - 1) {}
                    rs.Types = New Type(n - 1) {}
                    For i As Integer = 0 To n - 1
                        rs.Names(i) = r.GetName(i)
                        rs.DeclTypes(i) = r.GetDataTypeName(i)
                        rs.Types(i) = TypeForDecl(rs.DeclTypes(i))
                    Next
                    While r.Read()
                        Dim vals(n - 1) As Object
                        For i As Integer = 0 To n - 1
                            Dim v As Object
                            Try
                                ' Sqlite hands a REAL back as a Single; a Double column is read whole.
                                v = If(rs.Types(i) Is GetType(Double) AndAlso Not r.IsDBNull(i), r.GetDouble(i), r.GetValue(i))
                            Catch ex As Exception
                                Try
                                    v = r.GetString(i)
                                Catch ex2 As Exception
                                    v = DBNull.Value
                                End Try
                            End Try
                            vals(i) = v
                        Next
                        rs.Rows.Add(vals)
                    End While
                    ' Columns without a declared type (expressions) take the type their values share.
                    For i As Integer = 0 To n - 1
                        ' Expression columns take their type from the values, not from the server.
                        ' For example, COUNT(*) yields SQLite Int64 values, so the column becomes
                        ' Long, where SQL Server reports Int32.
                        If rs.Types(i) Is Nothing Then rs.Types(i) = InferType(rs.Rows, i)
                        For Each vals As Object() In rs.Rows
                            vals(i) = ConvertTo(vals(i), rs.Types(i))
                        Next
                    Next
                    Results.Add(rs)
                End If
            Loop While r.NextResult()
            _affected = r.RecordsAffected
            If affectedExtra >= 0 Then _affected = affectedExtra
            r.Close()
        End Sub

        Friend Sub New(ByVal rs As ResultSet, ByVal affected As Integer)
            If rs IsNot Nothing Then Results.Add(rs)
            _affected = affected
        End Sub

        ' SQL Server / Jet type name -> .NET type. Nothing for an expression column with no type.
        Friend Shared Function TypeForDecl(ByVal decl As String) As Type
            If String.IsNullOrEmpty(decl) Then Return Nothing
            Dim t As String = decl.ToUpperInvariant
            ' UNIQUEIDENTIFIER maps to String here, where SQL Server through OLE DB returns Guid
            ' values.
            If t.Contains("CHAR") OrElse t.Contains("TEXT") OrElse t.Contains("MEMO") OrElse t.Contains("CLOB") OrElse t.Contains("STRING") OrElse t.Contains("NOTE") OrElse t.Contains("XML") OrElse t.Contains("UNIQUEIDENTIFIER") Then Return GetType(String)
            If t.Contains("IMAGE") OrElse t.Contains("BINARY") OrElse t.Contains("BLOB") OrElse t.Contains("OLEOBJECT") OrElse t.Contains("LONGBINARY") Then Return GetType(Byte())
            If t.Contains("BIGINT") Then Return GetType(Long)
            If t.Contains("SMALLINT") Then Return GetType(Short)
            If t.Contains("TINYINT") OrElse t = "BYTE" Then Return GetType(Byte)
            If t = "BIT" OrElse t.Contains("YESNO") OrElse t.Contains("BOOL") OrElse t.Contains("LOGICAL") Then Return GetType(Boolean)
            If t.Contains("INT") OrElse t.Contains("LONG") OrElse t.Contains("COUNTER") OrElse t.Contains("AUTOINCREMENT") Then Return GetType(Integer)
            If t.Contains("DATE") OrElse t.Contains("TIME") Then Return GetType(DateTime)
            If t.Contains("MONEY") OrElse t.Contains("CURRENCY") OrElse t.Contains("DEC") OrElse t.Contains("NUMERIC") Then Return GetType(Decimal)
            If t.Contains("SINGLE") Then Return GetType(Single)
            If t.Contains("FLOAT") OrElse t.Contains("DOUBLE") OrElse t.Contains("REAL") OrElse t.Contains("NUM") Then Return GetType(Double)
            Return GetType(String)
        End Function

        Private Shared Function InferType(ByVal rows As List(Of Object()), ByVal i As Integer) As Type
            Dim sawLong As Boolean, sawDouble As Boolean, sawText As Boolean, sawBlob As Boolean, allDates As Boolean = True
            Dim sawAny As Boolean
            For Each vals As Object() In rows
                Dim v As Object = vals(i)
                If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                sawAny = True
                If TypeOf v Is String Then
                    sawText = True
                    If allDates AndAlso Not IsIsoDate(CStr(v)) Then allDates = False
                ElseIf TypeOf v Is Byte() Then
                    sawBlob = True
                ElseIf TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                    sawDouble = True
                ElseIf TypeOf v Is DateTime Then
                Else
                    sawLong = True
                End If
            Next
            If Not sawAny Then Return GetType(String)
            If sawBlob Then Return GetType(Byte())
            If sawText Then Return If(allDates AndAlso Not sawLong AndAlso Not sawDouble, GetType(DateTime), GetType(String))
            If sawDouble Then Return GetType(Double)
            If sawLong Then Return GetType(Long)
            Return GetType(DateTime)
        End Function

        Private Shared Function IsIsoDate(ByVal s As String) As Boolean
            Return Text.RegularExpressions.Regex.IsMatch(s, "^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}:\d{2}(\.\d+)?)?$")
        End Function

        Private Shared ReadOnly DateFormats As String() = {"yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "MM/dd/yyyy HH:mm:ss", "MM/dd/yyyy", "M/d/yyyy H:mm:ss", "M/d/yyyy", "M/d/yyyy h:mm:ss tt", "yyyy/MM/dd", "yyyy/MM/dd HH:mm:ss", "HH:mm:ss"}

        Friend Shared Function ParseDate(ByVal s As String) As Object
            s = s.Trim
            If s = "" Then Return New DateTime(1900, 1, 1)
            Dim d As DateTime
            If DateTime.TryParseExact(s, DateFormats, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            If DateTime.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            If DateTime.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            Return DBNull.Value
        End Function

        ' Brings a value read from SQLite to the column's .NET type.
        Friend Shared Function ConvertTo(ByVal v As Object, ByVal t As Type) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If t Is Nothing OrElse v.GetType Is t Then Return v
            Try
                If t Is GetType(String) Then
                    If TypeOf v Is Byte() Then Return Text.Encoding.UTF8.GetString(DirectCast(v, Byte()))
                    If TypeOf v Is DateTime Then Return OleDbSql.DateText(DirectCast(v, DateTime))
                    If TypeOf v Is Double Then Return DirectCast(v, Double).ToString("R", CultureInfo.InvariantCulture)
                    If TypeOf v Is Boolean Then Return If(CBool(v), "1", "0")
                    Return Convert.ToString(v, CultureInfo.InvariantCulture)
                End If
                If t Is GetType(DateTime) Then
                    If TypeOf v Is String Then Return ParseDate(CStr(v))
                    If TypeOf v Is Double OrElse TypeOf v Is Long OrElse TypeOf v Is Integer Then Return DateTime.FromOADate(CDbl(v))
                    Return Convert.ToDateTime(v, CultureInfo.InvariantCulture)
                End If
                If t Is GetType(Byte()) Then
                    If TypeOf v Is String Then Return Text.Encoding.UTF8.GetBytes(CStr(v))
                    Return v
                End If
                If t Is GetType(Boolean) Then
                    If TypeOf v Is String Then
                        Dim s As String = CStr(v).Trim
                        If String.Equals(s, "true", StringComparison.OrdinalIgnoreCase) Then Return True
                        If String.Equals(s, "false", StringComparison.OrdinalIgnoreCase) OrElse s = "" Then Return False
                        Return Val(s) <> 0
                    End If
                    Return Convert.ToDouble(v, CultureInfo.InvariantCulture) <> 0
                End If
                ' Numbers: text that is not a number reads as Val does ("" -> 0).
                If TypeOf v Is String Then v = Val(CStr(v))
                If TypeOf v Is Boolean Then v = If(CBool(v), 1, 0)
                If TypeOf v Is DateTime Then v = DirectCast(v, DateTime).ToOADate
                If t Is GetType(Integer) OrElse t Is GetType(Short) OrElse t Is GetType(Byte) OrElse t Is GetType(Long) Then
                    Dim d As Double = Convert.ToDouble(v, CultureInfo.InvariantCulture)
                    d = Math.Round(d)
                    If t Is GetType(Integer) Then
                        ' A value beyond Int32 range comes back as Long, so a cell can differ from
                        ' the Int32 that GetFieldType reports for its column.
                        If d > Integer.MaxValue OrElse d < Integer.MinValue Then Return CLng(d)
                        Return CInt(d)
                    End If
                    If t Is GetType(Short) Then Return CShort(d)
                    If t Is GetType(Byte) Then Return CByte(d)
                    Return CLng(d)
                End If
                Return Convert.ChangeType(v, t, CultureInfo.InvariantCulture)
            Catch ex As Exception
                ' Any failed conversion silently becomes DBNull, where the provider would either
                ' return the stored value or raise an error.
                Return DBNull.Value
            End Try
        End Function

        Private ReadOnly Property Current As ResultSet
            Get
                If _set < Results.Count Then Return Results(_set)
                Return Nothing
            End Get
        End Property

        Friend ReadOnly Property CurrentResult As ResultSet
            Get
                Return Current
            End Get
        End Property

        Private Function Cell(ByVal i As Integer) As Object
            Dim rs As ResultSet = Current
            If rs Is Nothing OrElse _row < 0 OrElse _row >= rs.Rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
            Return rs.Rows(_row)(i)
        End Function

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Dim rs As ResultSet = Current
                Return If(rs Is Nothing, 0, rs.Names.Length)
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Dim rs As ResultSet = Current
                Return rs IsNot Nothing AndAlso rs.Rows.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return _closed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return _affected
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Cell(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Cell(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Sub Close()
            ' Closing only sets a flag. It does not close the connection, even when the command
            ' asked for CloseConnection.
            _closed = True
        End Sub

        Public Overrides Function Read() As Boolean
            Dim rs As ResultSet = Current
            ' After Close, Read returns False, where OleDbDataReader throws
            ' InvalidOperationException.
            If rs Is Nothing OrElse _closed Then Return False
            If _row < rs.Rows.Count Then _row += 1
            Return _row < rs.Rows.Count
        End Function

        Public Overrides Function NextResult() As Boolean
            _set += 1
            _row = -1
            Return _set < Results.Count
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return Current.Names(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Dim rs As ResultSet = Current
            For i As Integer = 0 To rs.Names.Length - 1
                If String.Equals(rs.Names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Throw New IndexOutOfRangeException(name)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return Current.DeclTypes(ordinal)
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return Current.Types(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return Cell(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Dim n As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To n - 1
                values(i) = Cell(i)
            Next
            Return n
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return TypeOf Cell(ordinal) Is DBNull
        End Function

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            ' The typed getters convert through Convert rather than requiring the stored type. For
            ' example, GetInt32 on a Decimal cell converts it, where OleDb throws
            ' InvalidCastException.
            Return Convert.ToBoolean(Cell(ordinal))
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(Cell(ordinal))
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim b As Byte() = DirectCast(Cell(ordinal), Byte())
            If buffer Is Nothing Then Return b.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, b.Length - dataOffset)))
            Array.Copy(b, dataOffset, buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(Cell(ordinal))
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Dim s As String = Convert.ToString(Cell(ordinal))
            If buffer Is Nothing Then Return s.Length
            Dim n As Integer = CInt(Math.Max(0, Math.Min(length, s.Length - dataOffset)))
            s.CopyTo(CInt(dataOffset), buffer, bufferOffset, n)
            Return n
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return Convert.ToDateTime(Cell(ordinal))
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(Cell(ordinal))
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(Cell(ordinal))
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(Cell(ordinal))
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            ' The Guid is parsed from text, since the stored value is a String here.
            Return New Guid(Convert.ToString(Cell(ordinal)))
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(Cell(ordinal))
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(Cell(ordinal))
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(Cell(ordinal))
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            ' A DBNull cell returns "" because Convert.ToString gives an empty string, where OleDb
            ' throws InvalidCastException.
            Return Convert.ToString(Cell(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetSchemaTable() As DataTable
            Dim rs As ResultSet = Current
            If rs Is Nothing Then Return Nothing
            Dim dt As New DataTable("SchemaTable")
            dt.Columns.Add("ColumnName", GetType(String))
            dt.Columns.Add("ColumnOrdinal", GetType(Integer))
            dt.Columns.Add("ColumnSize", GetType(Integer))
            dt.Columns.Add("DataType", GetType(Type))
            dt.Columns.Add("AllowDBNull", GetType(Boolean))
            dt.Columns.Add("IsKey", GetType(Boolean))
            dt.Columns.Add("IsUnique", GetType(Boolean))
            dt.Columns.Add("IsAutoIncrement", GetType(Boolean))
            dt.Columns.Add("IsReadOnly", GetType(Boolean))
            dt.Columns.Add("IsLong", GetType(Boolean))
            dt.Columns.Add("BaseColumnName", GetType(String))
            dt.Columns.Add("BaseTableName", GetType(String))
            dt.Columns.Add("DataTypeName", GetType(String))
            For i As Integer = 0 To rs.Names.Length - 1
                ' ColumnSize is always -1, AllowDBNull always True, the key, unique,
                ' auto-increment, read-only and long flags always False, and BaseTableName always
                ' DBNull, unlike OleDb, which reports the provider's metadata.
                dt.Rows.Add(rs.Names(i), i, -1, rs.Types(i), True, False, False, False, False, False, rs.Names(i), DBNull.Value, rs.DeclTypes(i))
            Next
            Return dt
        End Function
    End Class

End Namespace
