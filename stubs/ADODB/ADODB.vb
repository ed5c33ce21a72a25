' Stand-in for ADODB (ActiveX Data Objects) over SQLite, for running WINAPP under Mono: Connection,
' Recordset, Command, Parameter, Fields/Field and the enums the code names, working through the
' System.Data.OleDb stand-in (stubs/OleDb), so they read and write the same SQLite files.
' A Recordset keeps its rows in memory; for a single-table SELECT (or a table name) it also keeps each
' row's rowid, so Update after AddNew inserts a row and Update after changing Fields updates that row.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace Global.ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenForwardOnly = 0
        adOpenKeyset = 1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
        adLockBatchOptimistic = 4
    End Enum

    Public Enum DataTypeEnum
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum EditModeEnum
        adEditNone = 0
        adEditInProgress = 1
        adEditAdd = 2
    End Enum

    Friend Module AdoErrors
        Friend Function Fail(ByVal number As Integer, ByVal text As String) As COMException
            Return New COMException(text, number)
        End Function
        Friend Function NoCurrentRecord() As COMException
            Return Fail(&H800A0BCD, "Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
        End Function
        Friend Function IsOpen() As COMException
            Return Fail(&H800A0E79, "Operation is not allowed when the object is open.")
        End Function
        Friend Function IsClosed() As COMException
            Return Fail(&H800A0E78, "Operation is not allowed when the object is closed.")
        End Function
    End Module

    Public Class Connection
        Friend Db As OleDbConnection
        Private _connStr As String = ""

        Public Property ConnectionString As String
            Get
                Return _connStr
            End Get
            Set(ByVal value As String)
                _connStr = If(value, "")
            End Set
        End Property

        Public ReadOnly Property State As Integer
            Get
                Return If(Db IsNot Nothing AndAlso Db.State = ConnectionState.Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        ''' <summary>
        ''' UserID, Password and Options are ignored here, and only the connection string reaches
        ''' the OleDb connection, whereas ADO hands the user name and password to the provider.
        ''' </summary>
        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "", Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If State = ObjectStateEnum.adStateOpen Then Throw IsOpen()
            If ConnectionString <> "" Then _connStr = ConnectionString
            Db = New OleDbConnection(_connStr)
            Db.Open()
        End Sub

        Public Sub Close()
            If State <> ObjectStateEnum.adStateOpen Then Throw IsClosed()
            Db.Close()
            Db = Nothing
        End Sub

        ' Runs the text; a row-returning statement comes back as an open, read-only Recordset.
        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            ' Options is ignored here, so flags such as adExecuteNoRecords change nothing and the
            ' text always runs through a reader.
            If State <> ObjectStateEnum.adStateOpen Then Throw IsClosed()
            Dim rs As New Recordset
            Using cmd As New OleDbCommand(CommandText, Db)
                Dim r As OleDbDataReader = cmd.ExecuteReader()
                RecordsAffected = r.RecordsAffected
                If r.CurrentResult IsNot Nothing Then rs.Load(r, Me, Nothing, Nothing)
            End Using
            Return rs
        End Function
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput
        Public Property Size As Integer
        Public Property Value As Object
    End Class

    Public Class Parameters
        Implements IEnumerable
        Private ReadOnly _list As New List(Of Parameter)

        Public Sub Append(ByVal Object1 As Object)
            _list.Add(DirectCast(Object1, Parameter))
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Parameter
            Get
                ' A name that matches no parameter gives Nothing here, unlike ADO, which raises
                ' error 3265 (item cannot be found in the collection).
                If TypeOf Index Is String Then Return _list.Find(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return _list(CInt(Index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.GetEnumerator()
        End Function
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = 0, Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function
    End Class

    Public Class Field
        Private ReadOnly _rs As Recordset
        Private ReadOnly _index As Integer

        Friend Sub New(ByVal rs As Recordset, ByVal index As Integer)
            _rs = rs
            _index = index
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _rs.ColNames(_index)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return _rs.GetCell(_index)
            End Get
            Set(ByVal v As Object)
                _rs.SetCell(_index, v)
            End Set
        End Property
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly _rs As Recordset

        Friend Sub New(ByVal rs As Recordset)
            _rs = rs
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return If(_rs.ColNames Is Nothing, 0, _rs.ColNames.Count)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return New Field(_rs, _rs.ColumnIndex(Index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim l As New List(Of Field)
            For i As Integer = 0 To Count - 1
                l.Add(New Field(_rs, i))
            Next
            Return l.GetEnumerator()
        End Function
    End Class

    Public Class Recordset
        Private Const RowIdCol As String = "__rowid__"
        Private _open As Boolean
        Private _conn As Connection
        Private _ownConn As Boolean
        Private _table As String
        Private _selectList As String
        Friend ColNames As List(Of String)
        Private _rows As List(Of Object())
        Private _rowIds As List(Of Long)
        Private _pos As Integer
        Private _deleted As Boolean
        Private _adding As Boolean
        Private _editing As Boolean
        Private _buffer As Object()
        Private ReadOnly _changed As New HashSet(Of Integer)
        Private ReadOnly _fields As Fields

        Public Sub New()
            _fields = New Fields(Me)
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                Return _fields
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return _fields(Index)
            End Get
        End Property

        Public ReadOnly Property State As Integer
            Get
                Return If(_open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public ReadOnly Property EditMode As EditModeEnum
            Get
                Return If(_adding, EditModeEnum.adEditAdd, If(_editing, EditModeEnum.adEditInProgress, EditModeEnum.adEditNone))
            End Get
        End Property

        ' Drops the pending AddNew or field changes without writing them.
        Public Sub CancelUpdate()
            If Not _open Then Throw IsClosed()
            _adding = False
            _editing = False
            _changed.Clear()
        End Sub

        Public ReadOnly Property BOF As Boolean
            Get
                If Not _open Then Throw IsClosed()
                Return _rows.Count = 0 OrElse _pos < 0
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                If Not _open Then Throw IsClosed()
                Return _rows.Count = 0 OrElse _pos >= _rows.Count
            End Get
        End Property

        ' Source: SQL text, a table name or a Command; ActiveConnection: a Connection or a connection string.
        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing, Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional ByVal Options As Integer = -1)
            ' CursorType, LockType and Options are ignored. Every recordset here can move
            ' backwards, and one opened on a single plain table query can be updated. This holds
            ' even under ADO's defaults of forward-only and read-only, with which ADO refuses
            ' AddNew and Update.
            If _open Then Throw IsOpen()
            Dim values As New List(Of Object)
            Dim sql As String
            If TypeOf Source Is Command Then
                Dim c As Command = DirectCast(Source, Command)
                sql = c.CommandText
                If ActiveConnection Is Nothing Then ActiveConnection = c.ActiveConnection
                ' Only each parameter's Value is bound, by its position in append order. Name,
                ' Type, Size and Direction play no part, whereas ADO uses the declared Type and
                ' Size when it binds.
                For Each p As Parameter In c.Parameters
                    values.Add(p.Value)
                Next
            Else
                sql = CStr(Source).Trim
            End If
            _ownConn = False
            If TypeOf ActiveConnection Is Connection Then
                _conn = DirectCast(ActiveConnection, Connection)
            Else
                _conn = New Connection
                _conn.Open(CStr(ActiveConnection))
                _ownConn = True
            End If
            If _conn.State <> ObjectStateEnum.adStateOpen Then Throw IsClosed()
            If Regex.IsMatch(sql, "^[\w\[\]\.#$@]+$") AndAlso Not sql.ToLowerInvariant.StartsWith("select") Then sql = "SELECT * FROM " & sql

            ' A single-table SELECT is updatable: its rows are read with their rowids.
            _table = Nothing
            Dim m As Match = Regex.Match(sql, "^\s*select\s+(top\s+\d+\s+)?(.+?)\s+from\s+([\w\[\]\.#$@]+)((?:\s+(?:where|order)\b.*)?)\s*;?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then
                Dim cols As String = m.Groups(2).Value
                Dim tail As String = m.Groups(4).Value
                If Not Regex.IsMatch(cols, "\bdistinct\b|\b(sum|count|min|max|avg)\s*\(|\bselect\b", RegexOptions.IgnoreCase) AndAlso
                   Not Regex.IsMatch(tail, "\b(group\s+by|union|join)\b", RegexOptions.IgnoreCase) Then
                    _table = m.Groups(3).Value
                    _selectList = cols
                    sql = "SELECT " & m.Groups(1).Value & "rowid AS " & RowIdCol & ", " & cols & " FROM " & _table & tail
                End If
            End If

            Using cmd As New OleDbCommand(sql, _conn.Db)
                For Each v As Object In values
                    cmd.Parameters.AddWithValue("?", v)
                Next
                Load(cmd.ExecuteReader(), _conn, _table, _selectList)
            End Using
        End Sub

        ' Takes the current result of a stand-in reader as this recordset's rows.
        Friend Sub Load(ByVal r As OleDbDataReader, ByVal conn As Connection, ByVal table As String, ByVal selectList As String)
            Dim res = r.CurrentResult
            _conn = conn
            _table = table
            _selectList = selectList
            ColNames = New List(Of String)(res.Names)
            _rows = res.Rows
            _rowIds = Nothing
            Dim idx As Integer = ColNames.FindIndex(Function(n) n = RowIdCol)
            If idx >= 0 Then
                _rowIds = New List(Of Long)
                ColNames.RemoveAt(idx)
                For i As Integer = 0 To _rows.Count - 1
                    Dim row As New List(Of Object)(_rows(i))
                    _rowIds.Add(Convert.ToInt64(row(idx)))
                    row.RemoveAt(idx)
                    _rows(i) = row.ToArray
                Next
            Else
                _table = Nothing
            End If
            _pos = 0
            _deleted = False
            _adding = False
            _editing = False
            _changed.Clear()
            _open = True
        End Sub

        Friend Function ColumnIndex(ByVal Index As Object) As Integer
            If Not _open Then Throw IsClosed()
            If TypeOf Index Is String Then
                Dim i As Integer = ColNames.FindIndex(Function(n) String.Equals(n, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If i < 0 Then Throw Fail(&H800A0CC1, "Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return i
            End If
            Dim k As Integer = CInt(Index)
            If k < 0 OrElse k >= ColNames.Count Then Throw Fail(&H800A0CC1, "Item cannot be found in the collection corresponding to the requested name or ordinal.")
            Return k
        End Function

        Private Function CurrentRow() As Object()
            If _adding OrElse _editing Then Return _buffer
            If _deleted OrElse _pos < 0 OrElse _pos >= _rows.Count Then Throw NoCurrentRecord()
            Return _rows(_pos)
        End Function

        Friend Function GetCell(ByVal i As Integer) As Object
            Return CurrentRow()(i)
        End Function

        Friend Sub SetCell(ByVal i As Integer, ByVal v As Object)
            If Not _adding AndAlso Not _editing Then
                _buffer = DirectCast(CurrentRow().Clone, Object())
                _editing = True
            End If
            _buffer(i) = If(v, DBNull.Value)
            _changed.Add(i)
        End Sub

        Public Sub AddNew()
            If Not _open Then Throw IsClosed()
            If _adding OrElse _editing Then Update()
            _buffer = New Object(ColNames.Count - 1) {}
            For i As Integer = 0 To _buffer.Length - 1
                _buffer(i) = DBNull.Value
            Next
            _changed.Clear()
            _adding = True
        End Sub

        Private Sub NeedTable()
            If _table Is Nothing Then Throw Fail(&H800A0CB3, "Current Recordset does not support updating. This may be a limitation of the provider, or of the selected locktype.")
        End Sub

        Private Function Run(ByVal sql As String, ByVal values As List(Of Object)) As OleDbDataReader
            Using cmd As New OleDbCommand(sql, _conn.Db)
                For Each v As Object In values
                    cmd.Parameters.AddWithValue("?", v)
                Next
                Return cmd.ExecuteReader()
            End Using
        End Function

        ' Writes the pending AddNew (INSERT) or field changes (UPDATE of the row by its rowid).
        Public Sub Update()
            If Not _open Then Throw IsClosed()
            If _adding Then
                NeedTable()
                Dim cols As New List(Of String), marks As New List(Of String), vals As New List(Of Object)
                For Each i As Integer In _changed
                    cols.Add("[" & ColNames(i) & "]") : marks.Add("?") : vals.Add(_buffer(i))
                Next
                If cols.Count = 0 Then
                    Run("INSERT INTO " & _table & " DEFAULT VALUES", vals)
                Else
                    Run("INSERT INTO " & _table & " (" & String.Join(", ", cols) & ") VALUES (" & String.Join(", ", marks) & ")", vals)
                End If
                Dim newId As Long = Convert.ToInt64(Run("SELECT last_insert_rowid()", New List(Of Object)).CurrentResult.Rows(0)(0))
                ' The new row as stored (identity and default values included) becomes the current row.
                Dim res = Run("SELECT " & _selectList & " FROM " & _table & " WHERE rowid = ?", New List(Of Object) From {newId}).CurrentResult
                _rows.Add(If(res.Rows.Count > 0, res.Rows(0), _buffer))
                _rowIds.Add(newId)
                _pos = _rows.Count - 1
                _deleted = False
            ElseIf _editing Then
                NeedTable()
                If _changed.Count > 0 Then
                    Dim sets As New List(Of String), vals As New List(Of Object)
                    For Each i As Integer In _changed
                        sets.Add("[" & ColNames(i) & "] = ?") : vals.Add(_buffer(i))
                    Next
                    vals.Add(_rowIds(_pos))
                    Run("UPDATE " & _table & " SET " & String.Join(", ", sets) & " WHERE rowid = ?", vals)
                End If
                _rows(_pos) = _buffer
            End If
            _adding = False
            _editing = False
            _changed.Clear()
        End Sub

        Public Sub Delete()
            If Not _open Then Throw IsClosed()
            NeedTable()
            If _adding OrElse _editing Then
                _adding = False : _editing = False : _changed.Clear()
            End If
            If _deleted OrElse _pos < 0 OrElse _pos >= _rows.Count Then Throw NoCurrentRecord()
            Run("DELETE FROM " & _table & " WHERE rowid = ?", New List(Of Object) From {_rowIds(_pos)})
            _rows.RemoveAt(_pos)
            _rowIds.RemoveAt(_pos)
            _deleted = True
        End Sub

        ' Moving off a changed record saves it first, as ADO does.
        Private Sub Leave()
            If Not _open Then Throw IsClosed()
            If _adding OrElse _editing Then Update()
        End Sub

        Public Sub MoveFirst()
            Leave()
            _pos = 0 : _deleted = False
        End Sub

        Public Sub MoveLast()
            Leave()
            _pos = _rows.Count - 1 : _deleted = False
            If _rows.Count = 0 Then _pos = 0
        End Sub

        Public Sub MoveNext()
            Leave()
            ' After Delete the following row has already moved up into _pos.
            If _deleted Then
                _deleted = False
                Return
            End If
            If _pos >= _rows.Count Then Throw NoCurrentRecord()
            _pos += 1
        End Sub

        Public Sub MovePrevious()
            Leave()
            If _pos < 0 Then Throw NoCurrentRecord()
            _pos -= 1 : _deleted = False
        End Sub

        Public Sub Close()
            If Not _open Then Throw IsClosed()
            _open = False
            _adding = False
            _editing = False
            _changed.Clear()
            _rows = Nothing
            _rowIds = Nothing
            If _ownConn Then _conn.Close()
            _conn = Nothing
        End Sub
    End Class

End Namespace
