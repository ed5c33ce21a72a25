' Stand-in for System.Data.OleDb over SQLite, for running WINAPP under Mono: the one place where the
' SQL Server / Jet SQL that WINAPP sends is turned into SQLite and run. It maps, in the forms the code
' uses: ISNULL -> IFNULL, LEN -> LENGTH, Val(x), GETDATE(), [dbo]./dbo., TOP n -> LIMIT n, Jet's
' "delete * from", #date# and 'MM/dd/yyyy [HH:mm:ss]' date literals (dates are stored as
' 'yyyy-MM-dd[ HH:mm:ss]'), IDENTITY(s,i) columns (a plain column filled by a trigger), ADD DEFAULT
' ... FOR col, SELECT ... INTO, UPDATE a INNER JOIN b ON ... SET ... and UPDATE x SET ... FROM a x
' INNER JOIN b y ON ..., sys.databases (the .db files of the folder), CREATE/DROP DATABASE
' (create/delete FOLDER/<name>.db) and syscolumns/object_id.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module OleDbSql

        Private Const RxOpt As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Private Const NameRx As String = "(\[[^\]]+\]|[\w#$@]+(?:\.[\w#$@]+)?)"

        ' Canonical stored form of a date: 'yyyy-MM-dd', or 'yyyy-MM-dd HH:mm:ss' with a time.
        Friend Function DateText(ByVal d As DateTime) As String
            If d.TimeOfDay.Ticks = 0 Then Return d.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
            Return d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        Private Function Bare(ByVal n As String) As String
            n = n.Trim
            If n.StartsWith("[") AndAlso n.EndsWith("]") Then n = n.Substring(1, n.Length - 2).Replace("]]", "]")
            If n.StartsWith("""") AndAlso n.EndsWith("""") AndAlso n.Length > 1 Then n = n.Substring(1, n.Length - 2)
            Return n
        End Function

        Private Function Q(ByVal n As String) As String
            Return "[" & Bare(n).Replace("]", "]]") & "]"
        End Function

        ' A value as SQLite stores it.
        Private Function ToSqlite(ByVal v As Object) As Object
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
            If TypeOf v Is DateTime Then Return DateText(DirectCast(v, DateTime))
            If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
            ' A whole number binds as an integer: SQLite compares a text column with it as the text
            ' '1' (not '1.0'), so a text column equals the number as on SQL Server.
            If (TypeOf v Is Decimal OrElse TypeOf v Is Single OrElse TypeOf v Is Double) AndAlso Convert.ToDouble(v) = Math.Floor(Convert.ToDouble(v)) AndAlso Math.Abs(Convert.ToDouble(v)) < 1.0E+15 Then Return Convert.ToInt64(v)
            If TypeOf v Is Decimal OrElse TypeOf v Is Single Then Return Convert.ToDouble(v)
            If TypeOf v Is Char Then Return v.ToString
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            If TypeOf v Is Guid Then Return v.ToString
            If TypeOf v Is String OrElse TypeOf v Is Byte() OrElse TypeOf v Is Double Then Return v
            If TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Short OrElse TypeOf v Is Byte OrElse TypeOf v Is SByte OrElse TypeOf v Is UShort OrElse TypeOf v Is UInteger Then Return Convert.ToInt64(v)
            If TypeOf v Is ULong Then Return Convert.ToDouble(v)
            Return v.ToString
        End Function

        ' A date written as a string literal or #...#: US month/day/year or year/month/day, optional time.
        Private Function DateLiteral(ByVal s As String) As String
            Dim m As Match = Regex.Match(s, "^\s*(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2}))?\s*([AP]M)?)?\s*$", RegexOptions.IgnoreCase)
            Dim y, mo, d As Integer
            If m.Success Then
                mo = CInt(m.Groups(1).Value) : d = CInt(m.Groups(2).Value) : y = CInt(m.Groups(3).Value)
            Else
                m = Regex.Match(s, "^\s*(\d{4})[/-](\d{1,2})[/-](\d{1,2})(?:[ T](\d{1,2}):(\d{2})(?::(\d{2})(?:\.\d+)?)?\s*([AP]M)?)?\s*$", RegexOptions.IgnoreCase)
                If Not m.Success Then Return Nothing
                y = CInt(m.Groups(1).Value) : mo = CInt(m.Groups(2).Value) : d = CInt(m.Groups(3).Value)
            End If
            If mo < 1 OrElse mo > 12 OrElse d < 1 OrElse d > DateTime.DaysInMonth(y, mo) Then Return Nothing
            Dim h As Integer = If(m.Groups(4).Success, CInt(m.Groups(4).Value), 0)
            Dim mi As Integer = If(m.Groups(5).Success, CInt(m.Groups(5).Value), 0)
            Dim se As Integer = If(m.Groups(6).Success, CInt(m.Groups(6).Value), 0)
            If m.Groups(7).Success Then
                If m.Groups(7).Value.ToUpperInvariant = "PM" AndAlso h < 12 Then h += 12
                If m.Groups(7).Value.ToUpperInvariant = "AM" AndAlso h = 12 Then h = 0
            End If
            If h > 23 OrElse mi > 59 OrElse se > 59 Then Return Nothing
            Return DateText(New DateTime(y, mo, d, h, mi, se))
        End Function

        ' Replaces each '...' literal by a marker so rewrites never touch text inside literals.
        Private Function Mask(ByVal sql As String, ByVal lits As List(Of String)) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "["c Then
                    Dim j As Integer = sql.IndexOf("]"c, i + 1)
                    If j < 0 Then j = sql.Length - 1
                    sb.Append(sql, i, j - i + 1)
                    i = j + 1
                ElseIf c = "'"c Then
                    Dim lit As New StringBuilder
                    Dim j As Integer = i + 1
                    While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then
                                lit.Append("'"c) : j += 2 : Continue While
                            End If
                            Exit While
                        End If
                        lit.Append(sql(j)) : j += 1
                    End While
                    Dim text As String = lit.ToString
                    ' Any quoted literal that reads as a date is rewritten to the yyyy-MM-dd form,
                    ' even where it is meant as plain text, so '12/31/2020 5:00 PM' written to a
                    ' text column is stored as '2020-12-31 17:00:00', whereas SQL Server would
                    ' keep the characters as given.
                    Dim asDate As String = DateLiteral(text)
                    lits.Add(If(asDate, text))
                    sb.Append(ChrW(1)).Append(lits.Count - 1).Append(ChrW(2))
                    i = j + 1
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString
        End Function

        Private Function Unmask(ByVal sql As String, ByVal lits As List(Of String)) As String
            Return Regex.Replace(sql, ChrW(1) & "(\d+)" & ChrW(2), Function(m) "'" & lits(CInt(m.Groups(1).Value)).Replace("'", "''") & "'")
        End Function

        Private Function AddLit(ByVal lits As List(Of String), ByVal text As String) As String
            lits.Add(text)
            Return ChrW(1) & CStr(lits.Count - 1) & ChrW(2)
        End Function

        ' Rewrites name(args) calls, args matched by brackets, through f(args).
        Private Function RewriteCall(ByVal sql As String, ByVal fname As String, ByVal f As Func(Of String, String)) As String
            Dim rx As New Regex("\b" & fname & "\s*\(", RegexOptions.IgnoreCase)
            Dim m As Match = rx.Match(sql)
            While m.Success
                Dim depth As Integer = 1, j As Integer = m.Index + m.Length
                While j < sql.Length AndAlso depth > 0
                    If sql(j) = "("c Then depth += 1
                    If sql(j) = ")"c Then depth -= 1
                    j += 1
                End While
                If depth <> 0 Then Exit While
                Dim inner As String = sql.Substring(m.Index + m.Length, j - 1 - (m.Index + m.Length))
                Dim repl As String = f(inner)
                sql = sql.Substring(0, m.Index) & repl & sql.Substring(j)
                m = rx.Match(sql, m.Index + repl.Length)
            End While
            Return sql
        End Function

        ' Splits on commas that are not inside brackets.
        Private Function SplitTop(ByVal s As String) As List(Of String)
            Dim parts As New List(Of String)
            Dim depth As Integer = 0, start As Integer = 0
            For i As Integer = 0 To s.Length - 1
                If s(i) = "("c Then depth += 1
                If s(i) = ")"c Then depth -= 1
                If s(i) = ","c AndAlso depth = 0 Then
                    parts.Add(s.Substring(start, i - start)) : start = i + 1
                End If
            Next
            parts.Add(s.Substring(start))
            Return parts
        End Function

        ' SQL Server / Jet text (literals masked) -> SQLite text (literals masked).
        Private Function Translate(ByVal sql As String, ByVal lits As List(Of String)) As String
            ' #date# literals (Jet)
            sql = Regex.Replace(sql, "#([^#\r\n]{6,30})#", Function(m)
                                                                Dim d As String = DateLiteral(m.Groups(1).Value)
                                                                If d Is Nothing Then Return m.Value
                                                                Return AddLit(lits, d)
                                                            End Function)
            sql = Regex.Replace(sql, "\[dbo\]\s*\.\s*|\bdbo\s*\.\s*", "", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bN(" & ChrW(1) & ")", "$1")
            sql = Regex.Replace(sql, "\bISNULL\s*\(", "IFNULL(", RegexOptions.IgnoreCase)
            ' SQLite's LENGTH counts trailing spaces, while SQL Server's LEN leaves them out, so
            ' LEN('ab  ') gives 2 on SQL Server and 4 here.
            sql = Regex.Replace(sql, "\bLEN\s*\(", "LENGTH(", RegexOptions.IgnoreCase)
            ' This gives local time as text with whole seconds, while SQL Server's GETDATE returns
            ' a datetime value that carries fractions of a second.
            sql = Regex.Replace(sql, "\bGETDATE\s*\(\s*\)", "datetime('now','localtime')", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bdelete\s+\*\s+from\b", "DELETE FROM", RegexOptions.IgnoreCase)
            sql = RewriteCall(sql, "val", Function(a) "CAST((" & a & ") AS REAL)")
            ' SELECT [DISTINCT] TOP n ... -> SELECT [DISTINCT] ... LIMIT n
            Dim top As Match = Regex.Match(sql, "^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s+", RxOpt)
            ' Only a bare-number TOP n right after the first SELECT (or SELECT DISTINCT) is
            ' rewritten. TOP (n), TOP n PERCENT, WITH TIES and a TOP inside a subquery pass
            ' through unchanged. SQL Server accepts these forms, but they are not valid SQLite.
            If top.Success Then
                sql = top.Groups(1).Value & sql.Substring(top.Length)
                sql = Regex.Replace(sql, "\s*;?\s*$", "") & " LIMIT " & top.Groups(2).Value
            End If
            Return sql
        End Function

        ' Turns the i-th ? into @pi, so every value binds by position.
        Private Function NumberParams(ByVal sql As String) As String
            Dim n As Integer = 0
            Return Regex.Replace(sql, "\?", Function(m)
                                               n += 1
                                               Return "@p" & n
                                           End Function)
        End Function

        Private Function NewCommand(ByVal conn As OleDbConnection, ByVal tr As SqliteTransaction, ByVal sql As String, ByVal values As List(Of Object)) As SqliteCommand
            Dim c As SqliteCommand = conn.Inner.CreateCommand
            c.CommandText = sql
            c.CommandTimeout = 30
            If tr IsNot Nothing Then c.Transaction = tr
            For i As Integer = 0 To values.Count - 1
                If Regex.IsMatch(sql, "@p" & (i + 1) & "\b") Then c.Parameters.Add(New SqliteParameter("@p" & (i + 1), ToSqlite(values(i))))
            Next
            Return c
        End Function

        Private Function RunSql(ByVal conn As OleDbConnection, ByVal tr As SqliteTransaction, ByVal sql As String, ByVal values As List(Of Object)) As OleDbDataReader
            Using c As SqliteCommand = NewCommand(conn, tr, sql, values)
                Return New OleDbDataReader(c.ExecuteReader(), -1)
            End Using
        End Function

        Private Function Scalar(ByVal conn As OleDbConnection, ByVal tr As SqliteTransaction, ByVal sql As String, ByVal ParamArray args As Object()) As Object
            Using c As SqliteCommand = conn.Inner.CreateCommand
                c.CommandText = sql
                If tr IsNot Nothing Then c.Transaction = tr
                For i As Integer = 0 To args.Length - 1
                    c.Parameters.Add(New SqliteParameter("@a" & i, args(i)))
                Next
                Return c.ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' The step of IDENTITY(seed, step) is never used, because values follow the rowid and so
        ''' rise by one. The trigger fires only when the column is NULL, so an explicit value is
        ''' kept. SQL Server honours the step and rejects explicit values unless IDENTITY_INSERT is
        ''' on.
        ''' </summary>
        Private Function IdentityTrigger(ByVal table As String, ByVal col As String, ByVal offset As Long) As String
            Return "CREATE TRIGGER " & Q("wa_identity_" & Bare(table) & "_" & Bare(col)) & " AFTER INSERT ON " & Q(table) & " WHEN NEW." & Q(col) & " IS NULL BEGIN UPDATE " & Q(table) & " SET " & Q(col) & " = NEW.rowid + " & offset & " WHERE rowid = NEW.rowid; END;"
        End Function

        Private Function Done(ByVal affected As Integer) As OleDbDataReader
            Return New OleDbDataReader(CType(Nothing, OleDbDataReader.ResultSet), affected)
        End Function

        ' Runs one command text on the connection and returns all of its results in memory.
        Friend Function Execute(ByVal conn As OleDbConnection, ByVal tr As SqliteTransaction, ByVal sqlText As String, ByVal values As List(Of Object)) As OleDbDataReader
            Dim lits As New List(Of String)
            Dim sql As String = NumberParams(Translate(Mask(sqlText.Trim, lits), lits))
            Dim m As Match

            ' Select Name from sys.databases: the .db files of the Data Source folder.
            If Regex.IsMatch(sql, "^\s*select\s+name\s+from\s+(master\.)?sys\.databases\s*;?\s*$", RxOpt) Then
                Dim rs As New OleDbDataReader.ResultSet
                rs.Names = New String() {"name"} : rs.DeclTypes = New String() {"nvarchar"} : rs.Types = New Type() {GetType(String)}
                ' Unlike SQL Server, whose sys.databases also lists system databases such as
                ' master and tempdb, only the folder's .db files appear here, sorted ignoring
                ' case. A missing folder gives an empty result instead of an error.
                If Directory.Exists(conn.FolderPath) Then
                    Dim files As String() = Directory.GetFiles(conn.FolderPath, "*.db")
                    Array.Sort(files, StringComparer.OrdinalIgnoreCase)
                    For Each f As String In files
                        rs.Rows.Add(New Object() {Path.GetFileNameWithoutExtension(f)})
                    Next
                End If
                Return New OleDbDataReader(rs, -1)
            End If

            ' CREATE DATABASE name [ON ...] / DROP DATABASE name: FOLDER/name.db.
            m = Regex.Match(sql, "^\s*(create|drop)\s+database\s+" & NameRx, RxOpt)
            If m.Success Then
                Dim dbName As String = Bare(m.Groups(2).Value)
                Dim file As String = OleDbConnection.ResolveCase(Path.Combine(conn.FolderPath, dbName & ".db"))
                If m.Groups(1).Value.ToLowerInvariant = "create" Then
                    If IO.File.Exists(file) Then Throw New OleDbException("Database '" & dbName & "' already exists. Choose a different database name.")
                    Directory.CreateDirectory(conn.FolderPath)
                    IO.File.Create(file).Close()
                Else
                    If Not IO.File.Exists(file) Then Throw New OleDbException("Cannot drop the database '" & dbName & "', because it does not exist or you do not have permission.")
                    IO.File.Delete(file)
                End If
                Return Done(-1)
            End If

            ' SELECT Name FROM syscolumns WHERE id = object_id(x): the column names of table x.
            m = Regex.Match(sql, "^\s*select\s+name\s+from\s+syscolumns\s+where\s+id\s*=\s*object_id\s*\((.*)\)\s*;?\s*$", RxOpt)
            If m.Success Then
                Dim arg As String = m.Groups(1).Value.Trim
                Dim tableName As String
                Dim pm As Match = Regex.Match(arg, "^@p(\d+)$")
                If pm.Success Then
                    tableName = CStr(values(CInt(pm.Groups(1).Value) - 1))
                Else
                    tableName = Unmask(arg, lits).Trim("'"c)
                End If
                tableName = Bare(Regex.Replace(tableName.Trim, "^(\[dbo\]|dbo)\.", "", RegexOptions.IgnoreCase))
                Return RunSql(conn, tr, "SELECT name AS Name FROM pragma_table_info(@p1)", New List(Of Object) From {tableName})
            End If

            ' SELECT * INTO new FROM old ...: new gets old's declared columns, then old's rows.
            m = Regex.Match(sql, "^\s*select\s+(.*?)\s+into\s+" & NameRx & "\s+from\s+" & NameRx & "(.*)$", RxOpt)
            If m.Success Then
                Dim cols As String = m.Groups(1).Value.Trim, newT As String = m.Groups(2).Value, oldT As String = m.Groups(3).Value
                Dim rest As String = Regex.Replace(m.Groups(4).Value, "\s*;\s*$", "")
                Dim createSql As Object = Nothing
                If cols = "*" Then createSql = Scalar(conn, tr, "SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @a0 COLLATE NOCASE", Bare(oldT))
                If createSql IsNot Nothing AndAlso Not TypeOf createSql Is DBNull Then
                    ' Only the table name in the stored CREATE TABLE is replaced, so the copy
                    ' keeps the old table's defaults and its CHECK and UNIQUE constraints. SQL
                    ' Server's SELECT INTO copies neither defaults nor constraints.
                    Dim ddl As String = Regex.Replace(CStr(createSql), "^\s*create\s+table\s+(""[^""]+""|\[[^\]]+\]|`[^`]+`|[^\s(]+)\s*\(", "CREATE TABLE " & Q(newT) & " (", RxOpt)
                    ' As in SQL Server, the copy keeps an identity column but not its primary key.
                    Dim idCols As New List(Of String)
                    ddl = Regex.Replace(ddl, "(""[^""]+""|\[[^\]]+\]|\w+)\s+integer\s+primary\s+key(\s+autoincrement)?", Function(im)
                                                                                                                     idCols.Add(im.Groups(1).Value.Trim(""""c))
                                                                                                                     Return im.Groups(1).Value & " INTEGER"
                                                                                                                 End Function, RxOpt)
                    Dim script As New StringBuilder(ddl & ";")
                    For Each idc As String In idCols
                        script.Append(IdentityTrigger(newT, idc, 0))
                    Next
                    Using c As SqliteCommand = conn.Inner.CreateCommand
                        c.CommandText = "SELECT name FROM sqlite_master WHERE type = 'trigger' AND name LIKE @a0 ESCAPE '\'"
                        c.Parameters.Add(New SqliteParameter("@a0", "wa\_identity\_" & Bare(oldT).Replace("_", "\_") & "\_%"))
                        If tr IsNot Nothing Then c.Transaction = tr
                        Using r As SqliteDataReader = c.ExecuteReader
                            While r.Read
                                script.Append(IdentityTrigger(newT, r.GetString(0).Substring(("wa_identity_" & Bare(oldT) & "_").Length), 0))
                            End While
                        End Using
                    End Using
                    ' Generated columns (pragma table_info leaves them out) take no values.
                    Dim colList As String = CStr(Scalar(conn, tr, "SELECT group_concat('""' || name || '""', ',') FROM pragma_table_info(@a0)", Bare(oldT)))
                    script.Append("INSERT INTO " & Q(newT) & " (" & colList & ") SELECT " & colList & " FROM " & oldT & rest)
                    Return RunSql(conn, tr, Unmask(script.ToString, lits), values)
                End If
                Return RunSql(conn, tr, Unmask("CREATE TABLE " & Q(newT) & " AS SELECT " & cols & " FROM " & oldT & rest, lits), values)
            End If

            ' UPDATE a INNER JOIN b ON cond SET ... [WHERE ...] (Jet), and SQL Server's UPDATE x SET ...
            ' FROM a [AS] x INNER JOIN b [AS] y ON cond [WHERE ...]: one update per joined pair, as Jet does.
            m = Regex.Match(sql, "^\s*update\s+" & NameRx & "\s+inner\s+join\s+" & NameRx & "\s+on\s+(.*?)\s+set\s+(.*?)(?:\s+where\s+(.*?))?\s*;?\s*$", RxOpt)
            Dim ms As Match = Regex.Match(sql, "^\s*update\s+(\w+)\s+set\s+(.*?)\s+from\s+" & NameRx & "\s+(?:as\s+)?(\w+)\s+inner\s+join\s+" & NameRx & "\s+(?:as\s+)?(\w+)\s+on\s+(.*?)(?:\s+where\s+(.*?))?\s*;?\s*$", RxOpt)
            If m.Success OrElse (ms.Success AndAlso String.Equals(ms.Groups(1).Value, ms.Groups(4).Value, StringComparison.OrdinalIgnoreCase)) Then
                ' a, b: the tables as named in FROM; ra, rb: the names their rowids are taken by.
                Dim a As String = m.Groups(1).Value, b As String = m.Groups(2).Value, ra As String = a, rb As String = b
                Dim cond As String = m.Groups(3).Value, setList As String = m.Groups(4).Value, whr As Group = m.Groups(5)
                If Not m.Success Then
                    a = ms.Groups(3).Value & " AS " & ms.Groups(4).Value : ra = ms.Groups(4).Value
                    b = ms.Groups(5).Value & " AS " & ms.Groups(6).Value : rb = ms.Groups(6).Value
                    cond = ms.Groups(7).Value : setList = ms.Groups(2).Value : whr = ms.Groups(8)
                End If
                Dim sets As New List(Of String)
                For Each s As String In SplitTop(setList)
                    Dim eq As Integer = s.IndexOf("="c)
                    Dim lhs As String = s.Substring(0, eq).Trim
                    If lhs.Contains(".") Then lhs = lhs.Substring(lhs.LastIndexOf("."c) + 1)
                    sets.Add(lhs & " = " & s.Substring(eq + 1).Trim)
                Next
                Dim pairSql As String = Unmask("SELECT " & ra & ".rowid, " & rb & ".rowid FROM " & a & " INNER JOIN " & b & " ON " & cond & If(whr.Success, " WHERE " & whr.Value, ""), lits)
                Dim pairs As New List(Of Long())
                Using c As SqliteCommand = NewCommand(conn, tr, pairSql, values)
                    Using r As SqliteDataReader = c.ExecuteReader
                        While r.Read
                            pairs.Add(New Long() {r.GetInt64(0), r.GetInt64(1)})
                        End While
                    End Using
                End Using
                Dim updSql As String = Unmask("UPDATE " & a & " SET " & String.Join(", ", sets) & " FROM " & b & " WHERE " & ra & ".rowid = @ra AND " & rb & ".rowid = @rb", lits)
                Dim ownTr As SqliteTransaction = Nothing
                If tr Is Nothing Then ownTr = conn.Inner.BeginTransaction()
                Try
                    Using c As SqliteCommand = NewCommand(conn, If(tr, ownTr), updSql, values)
                        Dim pa As New SqliteParameter("@ra", DbType.Int64), pb As New SqliteParameter("@rb", DbType.Int64)
                        c.Parameters.Add(pa) : c.Parameters.Add(pb)
                        For Each p As Long() In pairs
                            pa.Value = p(0) : pb.Value = p(1)
                            c.ExecuteNonQuery()
                        Next
                    End Using
                    If ownTr IsNot Nothing Then ownTr.Commit()
                Catch
                    If ownTr IsNot Nothing Then ownTr.Rollback()
                    Throw
                End Try
                Return Done(pairs.Count)
            End If

            ' ALTER TABLE t ADD DEFAULT (x) FOR col: a trigger fills col when a row is added without it.
            m = Regex.Match(sql, "^\s*alter\s+table\s+" & NameRx & "\s+add\s+(?:constraint\s+\S+\s+)?default\s+(.*?)\s+for\s+" & NameRx & "\s*;?\s*$", RxOpt)
            If m.Success Then
                Dim t As String = m.Groups(1).Value, col As String = m.Groups(3).Value
                ' The trigger runs after the insert and fills the column whenever it is NULL, so
                ' an explicit NULL is replaced too, whereas a SQL Server default applies only when
                ' the column is left out of the INSERT. A NOT NULL column left out still fails,
                ' since SQLite checks it before the trigger runs.
                Dim trg As String = "DROP TRIGGER IF EXISTS " & Q("wa_default_" & Bare(t) & "_" & Bare(col)) & "; CREATE TRIGGER " & Q("wa_default_" & Bare(t) & "_" & Bare(col)) & " AFTER INSERT ON " & Q(t) & " WHEN NEW." & Q(col) & " IS NULL BEGIN UPDATE " & Q(t) & " SET " & Q(col) & " = " & m.Groups(2).Value & " WHERE rowid = NEW.rowid; END;"
                Return RunSql(conn, tr, Unmask(trg, lits), values)
            End If

            ' ALTER TABLE t DROP COLUMN c: the stand-in's triggers on c go first.
            m = Regex.Match(sql, "^\s*alter\s+table\s+" & NameRx & "\s+drop\s+column\s+" & NameRx & "\s*;?\s*$", RxOpt)
            If m.Success Then
                Dim t As String = Bare(m.Groups(1).Value), col As String = Bare(m.Groups(2).Value)
                Return RunSql(conn, tr, "DROP TRIGGER IF EXISTS " & Q("wa_identity_" & t & "_" & col) & "; DROP TRIGGER IF EXISTS " & Q("wa_default_" & t & "_" & col) & "; ALTER TABLE " & Q(t) & " DROP COLUMN " & Q(col) & ";", values)
            End If

            ' IDENTITY(seed, step) columns: a plain column numbered from the rowid by a trigger.
            Const IdentRx As String = "(\s+not\s+null)?\s+identity\s*\(\s*(\d+)\s*,\s*\d+\s*\)(?:\s+not\s+null|\s+null|\s+primary\s+key(?:\s+(?:non)?clustered)?)*"
            m = Regex.Match(sql, "^\s*alter\s+table\s+" & NameRx & "\s+add\s+(?:column\s+)?" & NameRx & "\s+(\w+)(?:\s+primary\s+key)?" & IdentRx & "\s*;?\s*$", RxOpt)
            If m.Success Then
                Dim t As String = m.Groups(1).Value, col As String = m.Groups(2).Value
                ' For example, IDENTITY(100, 5) gives offset 99, so rows with rowids 1, 2 and 3
                ' get 100, 101 and 102, where SQL Server would give 100, 105 and 110. Rows already
                ' in the table are numbered from their rowids.
                Dim offset As Long = CLng(m.Groups(5).Value) - 1
                Return RunSql(conn, tr, "ALTER TABLE " & Q(t) & " ADD " & Q(col) & " " & m.Groups(3).Value & "; UPDATE " & Q(t) & " SET " & Q(col) & " = rowid + " & offset & "; " & IdentityTrigger(t, col, offset), values)
            End If
            m = Regex.Match(sql, "^\s*create\s+table\s+" & NameRx & "\s*\(", RxOpt)
            If m.Success Then
                Dim t As String = m.Groups(1).Value
                Dim triggers As New StringBuilder
                sql = Regex.Replace(sql, "(\[[^\]]+\]|\w+)(\s+\[?\w+\]?(?:\s*\(\s*\d+\s*(?:,\s*\d+\s*)?\))?)" & IdentRx, Function(im)
                                                                                                                 triggers.Append(IdentityTrigger(t, im.Groups(1).Value, CLng(im.Groups(4).Value) - 1))
                                                                                                                 Return im.Groups(1).Value & im.Groups(2).Value
                                                                                                             End Function, RxOpt)
                sql = Regex.Replace(sql, "\s+(?:(?:textimage_)?on\s+\[primary\])", "", RxOpt)
                sql = Regex.Replace(sql, "\s+(?:non)?clustered\b", "", RxOpt)
                sql = Regex.Replace(sql, "\s*;?\s*$", ";") & triggers.ToString
            End If

            Return RunSql(conn, tr, Unmask(sql, lits), values)
        End Function

    End Module

End Namespace
