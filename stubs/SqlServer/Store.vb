' Stand-in for Microsoft SQL Server: the databases. Database X is the SQLite file <data>/X.db, made from the
' T-SQL schema <schema>/X.sql on first use; triggers made from the schema convert stored values the way
' SQL Server converts them into each declared column type ('' and 'yyyyMMdd' into datetime, 'True' into bit ...).
Imports System.Collections.Concurrent
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Module Store

    Public DataFolder As String, SchemaFolder As String
    ''' <summary>Declared type (lower case) of the columns of all databases, by column name; the translator asks it
    ''' whether a + between a column and something else joins text.</summary>
    Public ReadOnly ColumnTypes As New ConcurrentDictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Ready As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Public Const Canonical = "yyyy-MM-dd HH:mm:ss.fff"
    ' Mono.Data.Sqlite sets the journal mode of main at every open (Delete unless told): WAL lets readers and one
    ' writer work side by side and never needs to switch a database that another connection has open. A write
    ' waits up to 20 s for another connection's transaction, less than SqlClient's 30 s command timeout.
    Private Const Options = ";Version=3;Journal Mode=WAL;Default Timeout=20"
    Private Const Failed = "#ERR"

    Sub Init()
        SqliteFunction.RegisterFunction(GetType(ConvertFunction))
        For Each name In Databases()
            Ensure(name)
        Next
    End Sub

    ''' <summary>The databases there are: one for each schema file.</summary>
    Function Databases() As String()
        Return Directory.GetFiles(SchemaFolder, "*.sql").Select(Function(f) Path.GetFileNameWithoutExtension(f)).OrderBy(Function(n) n).ToArray()
    End Function

    ''' <summary>Opens a session's connection: the current database is SQLite's main, every other one is attached
    ''' under its own name, so DB..TABLE reaches any of them.</summary>
    Function Open(database As String) As SqliteConnection
        Dim all = Databases()
        Dim current = all.FirstOrDefault(Function(d) d.Equals(database, StringComparison.OrdinalIgnoreCase))
        If current Is Nothing AndAlso Not database.Equals("master", StringComparison.OrdinalIgnoreCase) Then
            Throw New SqlError(4060, $"Cannot open database ""{database}"" requested by the login. The login failed.")
        End If
        For Each name In all
            Ensure(name)
        Next
        Dim c As New SqliteConnection("Data Source=" & If(current Is Nothing, ":memory:", FileOf(current)) & Options)
        c.Open()
        Exec(c, "PRAGMA busy_timeout=20000")
        For Each name In all.Where(Function(n) n IsNot current)
            Exec(c, $"ATTACH DATABASE '{FileOf(name).Replace("'", "''")}' AS [{name}]")
        Next
        Return c
    End Function

    Private Function FileOf(name As String) As String
        Return Path.Combine(DataFolder, name & ".db")
    End Function

    ''' <summary>Creates database file X.db from X.sql if it does not exist yet, and learns its column types.</summary>
    Private Sub Ensure(name As String)
        SyncLock Ready
            If Ready.Contains(name) Then Return
            Dim file = FileOf(name), create = Not IO.File.Exists(file)
            Using c As New SqliteConnection("Data Source=" & file & Options)
                c.Open()
                Try
                    ' PRAGMA user_version keeps a checksum of the schema file the database was made from.
                    Dim script = IO.File.ReadAllText(Path.Combine(SchemaFolder, name & ".sql")), sum = 0L
                    For Each ch In script
                        sum = (sum * 31 + AscW(ch)) And &H7FFFFFFF
                    Next
                    If create Then
                        Exec(c, "BEGIN")
                        For Each statement In Translator.Split(Regex.Replace(script, "^\s*GO\s*$", ";", RegexOptions.Multiline Or RegexOptions.IgnoreCase))
                            If Translator.IsCreateTable(statement) Then
                                CreateTable(c, "main", String.Concat(statement))
                            ElseIf Translator.Word(statement, 0) <> "SET" Then
                                Exec(c, Translator.Translate(statement, name, Nothing, New List(Of String)))
                            End If
                        Next
                        Exec(c, $"PRAGMA user_version={sum}")
                        Exec(c, "COMMIT")
                        Program.Log($"created database {name} ({file}) from {name}.sql")
                    ElseIf CLng(Rows(c, "PRAGMA user_version")(0)(0)) <> sum Then
                        Program.Log($"warning: {file} was made from an older {name}.sql; delete it (stand-in stopped) to have it made again")
                    End If
                    LearnColumns(c, "main")
                Catch ex As Exception
                    c.Close()
                    If create Then Array.ForEach({file, file & "-wal", file & "-shm"}, AddressOf IO.File.Delete)
                    Throw New SqlError(1801, $"Database '{name}' could not be created from {name}.sql: {SqlError.From(ex).Message}")
                End Try
            End Using
            Ready.Add(name)
        End SyncLock
    End Sub

    ''' <summary>Runs a T-SQL CREATE TABLE in SQLite: IDENTITY becomes INTEGER PRIMARY KEY AUTOINCREMENT, (max) a big
    ''' length, texts compare without case as SQL Server's CI collations do; then adds the conversion triggers.</summary>
    Sub CreateTable(c As SqliteConnection, schema As String, sql As String)
        Dim m = Regex.Match(sql, "^\s*CREATE\s+TABLE\s+([\w\[\]\.]+)\s*\(", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New SqlError(102, "Incorrect syntax near 'TABLE'.")
        Dim table = m.Groups(1).Value.Split("."c).Last().Trim("["c, "]"c)
        Dim body = sql.Substring(m.Length), depth = 1, i = 0
        While i < body.Length AndAlso depth > 0 ' cut at the parenthesis that closes the column list (drops ON [PRIMARY] ...)
            If body(i) = "("c Then depth += 1 Else If body(i) = ")"c Then depth -= 1
            i += 1
        End While
        body = body.Substring(0, Math.Max(i - 1, 0))
        For Each rule In {
            ({"\b(big|small|tiny)?int\s+IDENTITY\s*(\(\s*\d+\s*,\s*\d+\s*\))?(\s+NOT\s+NULL)?(\s+PRIMARY\s+KEY)?(\s+(NON)?CLUSTERED)?", "INTEGER PRIMARY KEY AUTOINCREMENT"}),
            ({"\(\s*max\s*\)", "(2147483647)"}),
            ({"\s+COLLATE\s+\w+", ""}),
            ({"\b(n?varchar|n?char|n?text|sysname)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE"}),
            ({"\b(NON)?CLUSTERED\b", ""}),
            ({"\bGETDATE\s*\(\s*\)", "(strftime('%Y-%m-%d %H:%M:%f','now','localtime'))"})}
            body = Regex.Replace(body, rule(0), rule(1), RegexOptions.IgnoreCase)
        Next
        Exec(c, $"CREATE TABLE {schema}.[{table}] ({body})")

        ' One check per converted column, then one UPDATE that stores every value in its column's form.
        Dim checks As New StringBuilder, sets As New List(Of String)
        For Each col In TableInfo(c, schema, table)
            Dim kind = KindOf(col.Value)
            If kind Is Nothing OrElse col.Value = "integer" Then Continue For
            checks.Append($"SELECT RAISE(ABORT,'{Message(kind)}') WHERE TCONV(NEW.[{col.Key}],'{col.Value}') IS '{Failed}'; ")
            If kind <> "text" Then sets.Add($"[{col.Key}]=TCONV([{col.Key}],'{col.Value}')")
        Next
        If sets.Count > 0 Then checks.Append($"UPDATE [{table}] SET {String.Join(",", sets)} WHERE rowid=NEW.rowid;")
        If checks.Length > 0 Then
            For Each ev In {"INSERT", "UPDATE"}
                Exec(c, $"CREATE TRIGGER {schema}.[{table}_{ev}_convert] AFTER {ev} ON [{table}] BEGIN {checks} END")
            Next
        End If
        LearnColumns(c, schema)
    End Sub

    ''' <summary>Name and declared type (lower case) of each column of a table.</summary>
    Private Function TableInfo(c As SqliteConnection, schema As String, table As String) As IEnumerable(Of KeyValuePair(Of String, String))
        Return Rows(c, $"PRAGMA {schema}.table_info([{table}])").Select(Function(r) New KeyValuePair(Of String, String)(CStr(r(1)), CStr(r(2)).ToLowerInvariant()))
    End Function

    Private Sub LearnColumns(c As SqliteConnection, schema As String)
        For Each t In Rows(c, $"SELECT name FROM {schema}.sqlite_master WHERE type='table'")
            For Each col In TableInfo(c, schema, CStr(t(0)))
                ColumnTypes(col.Key) = col.Value
            Next
        Next
    End Sub

    Private Function Rows(c As SqliteConnection, sql As String) As List(Of Object())
        Dim list As New List(Of Object())
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            Using r = cmd.ExecuteReader()
                While r.Read()
                    Dim values(r.FieldCount - 1) As Object
                    r.GetValues(values) : list.Add(values)
                End While
            End Using
        End Using
        Return list
    End Function

    Sub Exec(c As SqliteConnection, sql As String)
        Using cmd = c.CreateCommand()
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>What a declared type converts as: datetime, bit, int, decimal, float, text (length checked), or Nothing.</summary>
    Function KindOf(type As String) As String
        Select Case Regex.Match(type, "^\s*(\w+)").Groups(1).Value.ToLowerInvariant()
            Case "datetime", "smalldatetime", "date", "datetime2" : Return "datetime"
            Case "bit" : Return "bit"
            Case "int", "integer", "bigint", "smallint", "tinyint" : Return "int"
            Case "decimal", "numeric", "money", "smallmoney" : Return "decimal"
            Case "float", "real", "double" : Return "float"
            Case "nvarchar", "varchar", "nchar", "char", "sysname", "ntext", "text" : Return "text"
        End Select
        Return Nothing
    End Function

    Private Function Message(kind As String) As String
        Select Case kind
            Case "datetime" : Return "Conversion failed when converting date and/or time from character string."
            Case "decimal", "float" : Return "Error converting data type nvarchar to numeric."
            Case "text" : Return "String or binary data would be truncated."
        End Select
        Return $"Conversion failed when converting the nvarchar value to data type {kind}."
    End Function

    Private ReadOnly DateFormats As String() = {"yyyyMMdd", "yyyyMMdd HH:mm", "yyyyMMdd HH:mm:ss", "yyyyMMdd HH:mm:ss.FFF",
        "yyyy-MM-dd", "yyyy-MM-dd HH:mm", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-ddTHH:mm:ss.FFFFFFF", "HH:mm", "HH:mm:ss"}

    ''' <summary>A value as SQL Server stores it in a column of the given declared type, or "#ERR" when SQL Server
    ''' would refuse the conversion. Dates are kept as text in the Canonical form, bits as 0/1.</summary>
    Function ToColumn(v As Object, type As String) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull OrElse TypeOf v Is Byte() Then Return v
        Dim inv = CultureInfo.InvariantCulture, raw = Convert.ToString(v, inv), s = raw.Trim(), d As Decimal
        Dim size = Regex.Match(type, "\(\s*(\d+)\s*(?:,\s*(\d+)\s*)?\)")
        Dim isNumber = Decimal.TryParse(s, NumberStyles.Float, inv, d)
        Select Case KindOf(type)
            Case "text"
                Return If(size.Success AndAlso CLng(size.Groups(1).Value) <= 8000 AndAlso raw.Length > CLng(size.Groups(1).Value), Failed, v)
            Case "datetime"
                If TypeOf v Is Date Then Return CDate(v).ToString(Canonical, inv)
                If s = "" Then Return "1900-01-01 00:00:00.000"
                Dim t As Date
                If Date.TryParseExact(s, DateFormats, inv, DateTimeStyles.NoCurrentDateDefault, t) Then
                    If t.Year = 1 Then t = New Date(1900, 1, 1).Add(t.TimeOfDay) ' a time alone is on 1900-01-01
                    Return t.ToString(Canonical, inv)
                End If
            Case "bit"
                If s.Equals("true", StringComparison.OrdinalIgnoreCase) Then Return 1L
                If s.Equals("false", StringComparison.OrdinalIgnoreCase) OrElse s = "" Then Return 0L
                If isNumber Then Return If(d <> 0, 1L, 0L)
            Case "int"
                If s = "" Then Return 0L
                If isNumber Then Return CLng(Decimal.Truncate(d))
            Case "decimal"
                If isNumber Then Return CDbl(Math.Round(d, If(size.Groups(2).Success, CInt(size.Groups(2).Value), If(type.StartsWith("money"), 4, 0)), MidpointRounding.AwayFromZero))
            Case "float"
                If s = "" Then Return 0.0
                Dim f As Double
                If Double.TryParse(s, NumberStyles.Float, inv, f) Then Return f
            Case Else
                Return v
        End Select
        Return Failed
    End Function

End Module

''' <summary>TCONV(value, declaredType): the SQLite function the conversion triggers call.</summary>
<SqliteFunction(Name:="TCONV", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class ConvertFunction
    Inherits SqliteFunction

    Public Overrides Function Invoke(args As Object()) As Object
        Try
            Return Store.ToColumn(args(0), Convert.ToString(args(1)))
        Catch ex As Exception
            Return "#ERR"
        End Try
    End Function
End Class
