' Stand-in for Microsoft SQL Server: splits a T-SQL batch into statements and rewrites each one for SQLite
' (DB..TABLE, TOP n, WITH(NOLOCK), SCOPE_IDENTITY(), + between texts, ISNULL/LEN/GETDATE, text compared with a date ...).
Imports System.Text.RegularExpressions

Module Translator

    Private ReadOnly TokenRx As New Regex(
        "\s+|--[^\n]*|/\*[\s\S]*?\*/|[Nn]?'(?:[^']|'')*'|\[[^\]]*\]|""[^""]*""|@@?[\w$#]+|[\p{L}_#][\w$#]*|\d+(?:\.\d*)?(?:[eE][-+]?\d+)?|\.\.|<>|!=|<=|>=|.",
        RegexOptions.Compiled)
    ''' <summary>Words that begin a new statement when met outside parentheses (T-SQL needs no semicolons).</summary>
    Private ReadOnly Starters As New HashSet(Of String) From {"SELECT", "INSERT", "UPDATE", "DELETE", "BEGIN", "COMMIT", "ROLLBACK",
        "USE", "SET", "DECLARE", "CREATE", "DROP", "ALTER", "TRUNCATE", "EXEC", "EXECUTE", "PRINT", "IF", "SAVE"}
    Private ReadOnly Hints As New HashSet(Of String) From {"NOLOCK", "ROWLOCK", "UPDLOCK", "HOLDLOCK", "READPAST", "READUNCOMMITTED",
        "READCOMMITTED", "TABLOCK", "TABLOCKX", "PAGLOCK", "XLOCK", "NOWAIT", "SERIALIZABLE", "REPEATABLEREAD"}
    Private ReadOnly TextFunctions As New HashSet(Of String) From {"REPLACE", "LTRIM", "RTRIM", "TRIM", "UPPER", "LOWER", "SUBSTRING", "STR"}
    Private ReadOnly Renamed As New Dictionary(Of String, String) From {
        {"ISNULL", "IFNULL"}, {"LEN", "LENGTH"}, {"SUBSTRING", "SUBSTR"}, {"SCOPE_IDENTITY", "last_insert_rowid"}}

    ''' <summary>The statements of a batch, each a list of tokens (whitespace tokens kept, comments made blank).</summary>
    Function Split(sql As String) As List(Of List(Of String))
        Dim all As New List(Of List(Of String)), cur As New List(Of String)
        Dim depth = 0, first = "", prev = "", sawValues = False
        For Each m As Match In TokenRx.Matches(sql)
            Dim t = If(m.Value.StartsWith("--") OrElse m.Value.StartsWith("/*"), " ", m.Value), u = t.ToUpperInvariant()
            If depth = 0 AndAlso (t = ";" OrElse (first <> "" AndAlso Starts(u, first, prev, sawValues))) Then
                all.Add(cur) : cur = New List(Of String) : first = "" : prev = "" : sawValues = False
                If t = ";" Then Continue For
            End If
            If t = "(" Then depth += 1
            If t = ")" Then depth = Math.Max(0, depth - 1)
            If t.Trim() <> "" Then
                If first = "" Then first = u
                If u = "VALUES" AndAlso depth = 0 Then sawValues = True
                prev = u
            End If
            cur.Add(t)
        Next
        all.Add(cur)
        Return all.Where(Function(s) s.Any(Function(t) t.Trim() <> "")).ToList()
    End Function

    Private Function Starts(u As String, first As String, prev As String, sawValues As Boolean) As Boolean
        If Not Starters.Contains(u) OrElse prev = "." OrElse prev = "ON" OrElse prev = "AS" Then Return False
        If u = "SELECT" Then Return Not (first = "INSERT" AndAlso Not sawValues) AndAlso Not {"UNION", "ALL", "EXCEPT", "INTERSECT"}.Contains(prev)
        If u = "SET" Then Return first <> "UPDATE" AndAlso first <> "CREATE" AndAlso first <> "ALTER"
        Return True
    End Function

    ''' <summary>The n-th significant word of a statement, upper case ("" if there is none).</summary>
    Function Word(statement As List(Of String), n As Integer) As String
        Dim words = statement.Where(Function(t) t.Trim() <> "").ToList()
        Return If(n < words.Count, Unbracket(words(n)).ToUpperInvariant(), "")
    End Function

    Function IsCreateTable(statement As List(Of String)) As Boolean
        Return Word(statement, 0) = "CREATE" AndAlso Word(statement, 1) = "TABLE"
    End Function

    Function Unbracket(t As String) As String
        Return If(t.StartsWith("[") OrElse t.StartsWith(""""), t.Substring(1, Math.Max(t.Length - 2, 0)), t)
    End Function

    ''' <summary>Rewrites one statement for SQLite. currentDb becomes SQLite's "main"; parameter names are made upper
    ''' case and collected in used. Tokens are rewritten in place; LIMITs are inserted at the end.</summary>
    Function Translate(statement As List(Of String), currentDb As String, params As IDictionary(Of String, Object), used As List(Of String)) As String
        Dim t = statement.ToList(), limits As New Dictionary(Of Integer, String) ' LIMIT n to put before token i
        For i = 0 To t.Count - 1
            Dim s = t(i), u = s.ToUpperInvariant()
            If s.Trim() = "" Then Continue For
            Dim nx = NextSig(t, i)
            If u.StartsWith("N'") Then
                t(i) = s.Substring(1)
            ElseIf u = "@@IDENTITY" Then
                t(i) = "last_insert_rowid()"
            ElseIf u = "@@ROWCOUNT" Then
                t(i) = "changes()"
            ElseIf u.StartsWith("@") Then
                t(i) = If(ComparedToDate(t, i, params, u), "TCONV(" & u & ",'datetime')", u)
                If Not used.Contains(u) Then used.Add(u)
            ElseIf s = "+" Then ' T-SQL joins texts with +
                If IsText(t, PrevSig(t, i), params, False) OrElse IsText(t, nx, params, True) Then t(i) = "||"
            ElseIf IsWord(s) AndAlso At(t, i + 1) = ".." AndAlso IsWord(At(t, i + 2)) Then ' DB..TABLE
                t(i) = SchemaFor(s, currentDb) : t(i + 1) = "."
            ElseIf IsWord(s) AndAlso At(t, i + 1) = "." AndAlso Unbracket(At(t, i + 2)).ToUpperInvariant() = "DBO" AndAlso At(t, i + 3) = "." Then ' DB.dbo.TABLE
                t(i) = SchemaFor(s, currentDb) : t(i + 2) = "" : t(i + 3) = ""
            ElseIf Unbracket(u) = "DBO" AndAlso At(t, i + 1) = "." AndAlso At(t, PrevSig(t, i)) <> "." Then ' dbo.TABLE
                t(i) = "" : t(i + 1) = ""
            ElseIf IsWord(s) AndAlso {"FROM", "JOIN", "INTO", "UPDATE"}.Contains(At(t, PrevSig(t, i)).ToUpperInvariant()) AndAlso
                    At(t, nx) <> "." AndAlso At(t, nx) <> ".." AndAlso (At(t, nx) <> "(" OrElse At(t, PrevSig(t, i)).ToUpperInvariant() = "INTO") Then
                t(i) = "main." & s ' an unqualified table is in the current database (SQLite would also search the attached ones)
            ElseIf s = "(" AndAlso Hints.Contains(At(t, nx).ToUpperInvariant()) Then ' WITH(NOLOCK), (NOLOCK)
                Dim close = MatchClose(t, i), w = PrevSig(t, i)
                If w >= 0 AndAlso t(w).ToUpperInvariant() = "WITH" Then t(w) = ""
                For k = i To close
                    t(k) = ""
                Next
            ElseIf u = "TOP" AndAlso {"SELECT", "DISTINCT", "ALL"}.Contains(At(t, PrevSig(t, i)).ToUpperInvariant()) Then
                Dim count = At(t, nx)
                t(i) = "" : t(nx) = ""
                If count = "(" Then
                    Dim close = MatchClose(t, nx)
                    count = String.Concat(t.GetRange(nx + 1, close - nx - 1)).Trim().ToUpperInvariant()
                    For k = nx To close
                        t(k) = ""
                    Next
                End If
                If count.StartsWith("@") AndAlso Not used.Contains(count) Then used.Add(count)
                limits(MatchClose(t, i - 1)) = " LIMIT " & count & " " ' where its parenthesis closes, or at the end
            ElseIf u = "GETDATE" AndAlso At(t, nx) = "(" Then
                t(i) = "strftime('%Y-%m-%d %H:%M:%f','now','localtime')" : t(nx) = "" : t(NextSig(t, nx)) = ""
            ElseIf Renamed.ContainsKey(u) AndAlso At(t, nx) = "(" Then
                t(i) = Renamed(u)
            End If
        Next
        For Each l In limits.OrderByDescending(Function(p) p.Key)
            t.Insert(l.Key, l.Value)
        Next
        Return String.Concat(t)
    End Function

    Private Function SchemaFor(db As String, currentDb As String) As String
        Return If(Unbracket(db).Equals(currentDb, StringComparison.OrdinalIgnoreCase), "main", "[" & Unbracket(db) & "]")
    End Function

    Private Function IsWord(t As String) As Boolean
        Return t <> "" AndAlso (Char.IsLetter(t(0)) OrElse t(0) = "_"c OrElse t(0) = "["c OrElse t(0) = """"c)
    End Function

    Private Function At(t As List(Of String), i As Integer) As String
        Return If(i >= 0 AndAlso i < t.Count, t(i), "")
    End Function

    Private Function NextSig(t As List(Of String), i As Integer) As Integer
        Do
            i += 1
        Loop While i < t.Count AndAlso t(i).Trim() = ""
        Return i
    End Function

    Private Function PrevSig(t As List(Of String), i As Integer) As Integer
        Do
            i -= 1
        Loop While i >= 0 AndAlso t(i).Trim() = ""
        Return i
    End Function

    ''' <summary>Index of the ")" that closes the parenthesis opened at or before i (t.Count when none does).</summary>
    Private Function MatchClose(t As List(Of String), i As Integer) As Integer
        Dim depth = If(At(t, i) = "(", 0, 1)
        For k = Math.Max(i, 0) To t.Count - 1
            If t(k) = "(" Then depth += 1
            If t(k) = ")" Then depth -= 1 : If depth = 0 Then Return k
        Next
        Return t.Count
    End Function

    ''' <summary>Whether text parameter u is compared with a datetime column: SQL Server converts it to datetime.</summary>
    Private Function ComparedToDate(t As List(Of String), i As Integer, params As IDictionary(Of String, Object), u As String) As Boolean
        Dim op = PrevSig(t, i), v As Object = Nothing, type As String = Nothing
        Return {"=", "<>", "!=", "<", ">", "<=", ">="}.Contains(At(t, op)) AndAlso params IsNot Nothing AndAlso params.TryGetValue(u, v) AndAlso
            TypeOf v Is String AndAlso Store.ColumnTypes.TryGetValue(Unbracket(At(t, PrevSig(t, op))), type) AndAlso Store.KindOf(type) = "datetime"
    End Function

    ''' <summary>Whether the operand at j of a + is text: a string literal, a text parameter, a text column or a
    ''' text function such as REPLACE(...).</summary>
    Private Function IsText(t As List(Of String), j As Integer, params As IDictionary(Of String, Object), forward As Boolean) As Boolean
        Dim s = At(t, j), u = s.ToUpperInvariant()
        If s.StartsWith("'") OrElse u.StartsWith("N'") Then Return True
        If s.StartsWith("@") Then
            Dim v As Object = Nothing
            Return params IsNot Nothing AndAlso params.TryGetValue(u, v) AndAlso TypeOf v Is String
        End If
        If s = ")" AndAlso Not forward Then
            Dim depth = 0
            For k = j To 0 Step -1
                If t(k) = ")" Then depth += 1
                If t(k) = "(" Then depth -= 1 : If depth = 0 Then Return TextFunctions.Contains(At(t, PrevSig(t, k)).ToUpperInvariant())
            Next
        End If
        If Not IsWord(s) Then Return False
        If forward Then
            Dim k = NextSig(t, j)
            If At(t, k) = "(" Then Return TextFunctions.Contains(u)
            While At(t, k) = "." OrElse At(t, k) = ".." ' qualified name: the column is its last part
                j = NextSig(t, k) : k = NextSig(t, j)
            End While
        End If
        Dim type As String = Nothing
        Return Store.ColumnTypes.TryGetValue(Unbracket(At(t, j)), type) AndAlso Store.KindOf(type) = "text"
    End Function

End Module
