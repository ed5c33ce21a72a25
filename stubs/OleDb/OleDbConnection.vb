' Stand-in for System.Data.OleDb (connection, transaction, schema guid, exception) over SQLite
' (Mono.Data.Sqlite), for running WINAPP under Mono, which has no OLE DB and no SQL Server.
' "Provider=sqloledb;Data Source=FOLDER;Initial Catalog=DB;..." opens the SQLite file FOLDER/DB.db;
' "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=FILE.MDB" opens FILE.MDB, itself an SQLite file.
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connStr As String = ""
        Private _state As ConnectionState = ConnectionState.Closed
        Friend Inner As SqliteConnection
        Friend IsJet As Boolean
        Friend IsMaster As Boolean
        Friend FolderPath As String = ""
        Friend FilePath As String = ""
        Private _catalog As String = ""
        Private _dataSource As String = ""
        Private _provider As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connStr
            End Get
            Set(ByVal value As String)
                If _state <> ConnectionState.Closed Then Throw New InvalidOperationException("The connection is open.")
                _connStr = If(value, "")
                ParseConnectionString()
            End Set
        End Property

        ' Splits "key=value;..." and works out which SQLite file the string names.
        Private Sub ParseConnectionString()
            _provider = "" : _dataSource = "" : _catalog = ""
            For Each part As String In _connStr.Split(";"c)
                Dim eq As Integer = part.IndexOf("="c)
                ' Parts without "=" are skipped, and a missing Provider key is not an error,
                ' unlike OleDb, which throws ArgumentException for both.
                If eq <= 0 Then Continue For
                Dim key As String = part.Substring(0, eq).Trim.ToLowerInvariant
                Dim val As String = part.Substring(eq + 1).Trim.Trim(""""c, "'"c)
                Select Case key
                    Case "provider" : _provider = val
                    Case "data source", "server", "address", "addr" : _dataSource = val
                    Case "initial catalog", "database" : _catalog = val
                End Select
            Next
            IsJet = _provider.ToLowerInvariant.Contains("jet") OrElse _provider.ToLowerInvariant.Contains("ace")
            IsMaster = False
            If IsJet Then
                FilePath = NormalisePath(_dataSource)
                FolderPath = Path.GetDirectoryName(FilePath)
            Else
                FolderPath = NormalisePath(_dataSource)
                If _catalog = "" OrElse String.Equals(_catalog, "master", StringComparison.OrdinalIgnoreCase) Then
                    IsMaster = True
                    FilePath = ""
                Else
                    FilePath = ResolveCase(Path.Combine(FolderPath, _catalog & ".db"))
                End If
            End If
        End Sub

        ' Windows paths may arrive with backslashes; file names may differ in case from the disk.
        Friend Shared Function NormalisePath(ByVal p As String) As String
            If p Is Nothing Then Return ""
            p = p.Trim.Replace("\"c, "/"c)
            Do While p.Contains("//") AndAlso Not p.StartsWith("//")
                p = p.Replace("//", "/")
            Loop
            Return ResolveCase(p)
        End Function

        Friend Shared Function ResolveCase(ByVal p As String) As String
            If p = "" OrElse File.Exists(p) OrElse Directory.Exists(p) Then Return p
            Dim dir As String = Path.GetDirectoryName(p)
            Dim name As String = Path.GetFileName(p)
            If String.IsNullOrEmpty(dir) OrElse name = "" Then Return p
            dir = ResolveCase(dir)
            If Directory.Exists(dir) Then
                For Each e As String In Directory.GetFileSystemEntries(dir)
                    If String.Equals(Path.GetFileName(e), name, StringComparison.OrdinalIgnoreCase) Then Return e
                Next
            End If
            Return Path.Combine(dir, name)
        End Function

        Public Overrides ReadOnly Property Database As String
            Get
                Return If(IsJet, "", _catalog)
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return _dataSource
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This reports the SQLite library version, not the version of the database product
                ' the provider would report.
                Return SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return _state
            End Get
        End Property

        ''' <summary>
        ''' This also works on a closed connection, where OleDbConnection throws
        ''' InvalidOperationException. It always switches to a catalog file, even for a Jet
        ''' connection.
        ''' </summary>
        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Dim wasOpen As Boolean = _state = ConnectionState.Open
            Close()
            _catalog = databaseName
            FilePath = ResolveCase(Path.Combine(FolderPath, _catalog & ".db"))
            IsMaster = False
            If wasOpen Then Open()
        End Sub

        Public Overrides Sub Open()
            If _state = ConnectionState.Open Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim target As String
            If IsMaster Then
                ' No catalog, or master, opens an empty in-memory SQLite database, not a server's
                ' master database, so master's system tables are absent.
                target = ":memory:"
            Else
                If Not File.Exists(FilePath) Then
                    If IsJet Then
                        Throw New OleDbException("Could not find file '" & FilePath & "'.")
                    Else
                        Throw New OleDbException("Cannot open database """ & _catalog & """ requested by the login. The login failed.")
                    End If
                End If
                target = FilePath
            End If
            Inner = New SqliteConnection("Data Source=" & target & ";Version=3;")
            Try
                Inner.Open()
                Using c As SqliteCommand = Inner.CreateCommand
                    c.CommandText = "PRAGMA synchronous=OFF;"
                    c.ExecuteNonQuery()
                End Using
            Catch ex As SqliteException
                Inner.Dispose() : Inner = Nothing
                Throw New OleDbException(ex.Message, ex)
            End Try
            _state = ConnectionState.Open
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then
                Inner.Close()
                Inner.Dispose()
                Inner = Nothing
            End If
            If _state <> ConnectionState.Closed Then
                _state = ConnectionState.Closed
                OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            If _state <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is closed.")
            ' The requested isolation level is ignored, and the transaction always reports
            ' Serializable, unlike OleDb, which passes the level to the provider.
            Return New OleDbTransaction(Me, Inner.BeginTransaction())
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        ' Tables: one row per user table with the OLE DB schema rowset columns.
        Public Function GetOleDbSchemaTable(ByVal schema As Guid, ByVal restrictions As Object()) As DataTable
            ' The schema Guid is never checked, so any Guid returns this table list. Only the name
            ' and type restrictions filter it; catalog and schema restrictions are ignored. The
            ' GUID, PROPID and dates are always DBNull.
            If _state <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is closed.")
            Dim dt As New DataTable("Tables")
            For Each col As String In New String() {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE", "DESCRIPTION"}
                dt.Columns.Add(col, GetType(String))
            Next
            dt.Columns.Add("TABLE_GUID", GetType(Guid))
            dt.Columns.Add("TABLE_PROPID", GetType(Long))
            dt.Columns.Add("DATE_CREATED", GetType(DateTime))
            dt.Columns.Add("DATE_MODIFIED", GetType(DateTime))
            Dim wantName As String = Nothing, wantType As String = Nothing
            If restrictions IsNot Nothing Then
                If restrictions.Length > 2 AndAlso restrictions(2) IsNot Nothing Then wantName = CStr(restrictions(2))
                If restrictions.Length > 3 AndAlso restrictions(3) IsNot Nothing Then wantType = CStr(restrictions(3))
            End If
            Using c As SqliteCommand = Inner.CreateCommand
                c.CommandText = "SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite[_]%' ESCAPE '\' ORDER BY name"
                Using r As SqliteDataReader = c.ExecuteReader
                    While r.Read
                        Dim ttype As String = If(r.GetString(1) = "view", "VIEW", "TABLE")
                        If wantType IsNot Nothing AndAlso Not String.Equals(wantType, ttype, StringComparison.OrdinalIgnoreCase) Then Continue While
                        If wantName IsNot Nothing AndAlso Not String.Equals(wantName, r.GetString(0), StringComparison.OrdinalIgnoreCase) Then Continue While
                        dt.Rows.Add(If(IsJet, CObj(DBNull.Value), _catalog), If(IsJet, CObj(DBNull.Value), "dbo"), r.GetString(0), ttype, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value)
                    End While
                End Using
            End Using
            Return dt
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private _conn As OleDbConnection
        Friend Inner As SqliteTransaction

        Friend Sub New(ByVal conn As OleDbConnection, ByVal tr As SqliteTransaction)
            _conn = conn
            Inner = tr
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return _conn
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _conn
            End Get
        End Property

        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return IsolationLevel.Serializable
            End Get
        End Property

        Public Overrides Sub Commit()
            Inner.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Inner.Rollback()
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Public Shared ReadOnly Tables As Guid = New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
    End Class

    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits DbException

        ''' <summary>
        ''' Only a message and inner exception are kept. There is no Errors collection or provider
        ''' error code as in OleDbException.
        ''' </summary>
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub

        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

End Namespace
