' Stand-in for Microsoft SQL Server: one client connection, from PRELOGIN and LOGIN7 to its last request
' (SQL batches, sp_executesql RPCs, transaction manager requests, attentions, pooled-connection resets).
Imports System.Net.Sockets
Imports System.Threading
Imports Mono.Data.Sqlite

Class Session

    Private Shared LastId, LastTransaction As Long
    Private ReadOnly Id As Long = Interlocked.Increment(LastId)
    Private ReadOnly Client As TcpClient
    Private Tds As TdsChannel
    Private Db As SqliteConnection
    Private LoginDb As String = "master", CurrentDb As String = "master"
    Private Transaction As Long ' descriptor of the open transaction, 0 when there is none
    Private NoCount As Boolean, WasReset As Boolean

    Sub New(client As TcpClient)
        Me.Client = client
    End Sub

    Sub Run()
        Try
            Tds = New TdsChannel(Client.GetStream())
            Do
                Dim m = Tds.Receive()
                If m Is Nothing Then Exit Do
                If (m.Status And &H18) <> 0 Then Reset((m.Status And &H10) <> 0) ' a pooled connection is being reused
                Select Case m.Kind
                    Case &H12 : Tds.Send(PreloginReply())
                    Case &H10 : Login(m)
                    Case &H1
                        m.SkipAllHeaders()
                        Execute(m.Rest(), Nothing, False)
                    Case &H3 : Rpc(m)
                    Case &HE : TransactionRequest(m)
                    Case &H6 ' attention: every request has been answered in full already
                        Dim t As New Tokens
                        t.Done(&HFD, &H20, 0, 0) : Tds.Send(t)
                    Case Else
                        Program.Log($"#{Id} unsupported TDS message type 0x{m.Kind:X2}; closing") : Exit Do
                End Select
            Loop
        Catch ex As Exception
            If Not TypeOf ex Is IOException AndAlso Not TypeOf ex Is ObjectDisposedException Then Program.Log($"#{Id} dropped: {ex}")
        Finally
            Try
                If Transaction <> 0 Then EndTransaction(New Tokens, False)
                Db?.Dispose()
                Client.Close()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>PRELOGIN reply: version 15.0.2000, encryption not supported (the client says Encrypt=False), no MARS.</summary>
    Private Shared Function PreloginReply() As Tokens
        Dim t As New Tokens
        t.Write(New Byte() {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 4, 4, 0, 38, 0, 1, &HFF,
                            15, 0, 7, &HD0, 0, 0, 2, 0, 0, 0, 0, 0, 0})
        Return t
    End Function

    ''' <summary>LOGIN7: any user and password; the login's database becomes the current one.</summary>
    Private Sub Login(m As TdsMessage)
        Dim d = m.Data, t As New Tokens
        Dim tdsVersion = BitConverter.ToInt32(d, 4), packetSize = BitConverter.ToInt32(d, 8)
        Dim user = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 40), 2 * BitConverter.ToUInt16(d, 42))
        Dim database = Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, 68), 2 * BitConverter.ToUInt16(d, 70))
        If database = "" Then database = "master"
        Try
            OpenDatabase(database)
        Catch ex As Exception
            Dim e = SqlError.From(ex)
            Program.Log($"#{Id} login {user} to {database} refused: {e.Message}")
            t.ErrorToken(e.Number, 14, e.Message) : t.Done(&HFD, 2, 0, 0) : Tds.Send(t)
            Return
        End Try
        LoginDb = CurrentDb
        t.EnvChange(1, CurrentDb, "master")
        t.EnvChange(7, Tokens.Collation, {})
        t.EnvChange(2, "us_english", "")
        t.EnvChange(4, packetSize.ToString(), Tds.PacketSize.ToString())
        t.LoginAck(tdsVersion)
        t.Done(&HFD, 0, 0, 0)
        Tds.Send(t)
        Tds.PacketSize = Math.Max(512, Math.Min(32767, packetSize))
        Program.Log($"#{Id} login {user} to {CurrentDb} (TDS {tdsVersion:X8}, packet size {packetSize})")
    End Sub

    Private Sub OpenDatabase(name As String)
        Dim c = Store.Open(name)
        Db?.Dispose()
        Db = c
        CurrentDb = If(Store.Databases().FirstOrDefault(Function(d) d.Equals(name, StringComparison.OrdinalIgnoreCase)), "master")
    End Sub

    ''' <summary>sp_reset_connection: rolls back what the last user left open (unless told to keep the transaction)
    ''' and returns to the login's database and settings.</summary>
    Private Sub Reset(keepTransaction As Boolean)
        If Not keepTransaction AndAlso Transaction <> 0 Then EndTransaction(New Tokens, False)
        NoCount = False : WasReset = True
        If Not CurrentDb.Equals(LoginDb, StringComparison.OrdinalIgnoreCase) Then OpenDatabase(LoginDb)
    End Sub

    ''' <summary>An RPC request: sp_executesql with its statement, its parameter declarations and its parameters.</summary>
    Private Sub Rpc(m As TdsMessage)
        m.SkipAllHeaders()
        Dim nameLength = m.ReadUInt16()
        Dim proc = If(nameLength = &HFFFF, "#" & m.ReadUInt16(), m.Chars(nameLength))
        m.ReadUInt16() ' option flags
        Dim values As New List(Of Object), params As New Dictionary(Of String, Object)
        Try
            While m.Peek() >= 0 AndAlso m.Peek() < &H80 ' &H80 / &HFF would start another RPC of a batch
                Dim name = m.Chars(m.ReadByte()).ToUpperInvariant()
                m.ReadByte() ' status flags
                Dim v = m.Value()
                values.Add(v)
                If values.Count > 2 Then params(If(name.StartsWith("@"), name, "@" & name)) = v
            End While
            If proc <> "#10" AndAlso Not proc.EndsWith("sp_executesql", StringComparison.OrdinalIgnoreCase) Then
                ' Only sp_executesql runs here. Any other procedure gets error 2812, even one that
                ' SQL Server itself provides.
                Throw New SqlError(2812, $"Could not find stored procedure '{proc}'.")
            End If
        Catch ex As Exception
            Dim e = SqlError.From(ex), t As New Tokens
            t.ErrorToken(e.Number, 16, e.Message) : t.Done(&HFE, 2, 0, 0) : Tds.Send(t)
            Program.Log($"#{Id} RPC {proc} => ERROR {e.Message}")
            Return
        End Try
        Execute(CStr(values(0)), params, True)
    End Sub

    ''' <summary>Runs a batch statement by statement. Each statement ends in a DONE (DONEINPROC inside the RPC) with
    ''' its row count; a failing one sends an ERROR token and ends the batch, as a SQL Server batch-aborting error does.</summary>
    Private Sub Execute(sql As String, params As Dictionary(Of String, Object), rpc As Boolean)
        Dim t As New Tokens, doneToken = If(rpc, &HFF, &HFD), summary As New List(Of String), failed = False
        For Each statement In Translator.Split(sql)
            Try
                summary.Add(RunStatement(statement, params, t, doneToken))
            Catch ex As Exception
                Dim e = SqlError.From(ex)
                t.ErrorToken(e.Number, 16, e.Message)
                t.Done(doneToken, 3, 0, 0)
                summary.Add($"ERROR {e.Number}: {e.Message}") : failed = True
                ' Any error ends the batch here. SQL Server goes on to the next statement after a
                ' statement-terminating error, such as a key violation, unless XACT_ABORT is on.
                Exit For
            End Try
        Next
        If rpc Then t.ReturnStatus(If(failed, -6, 0))
        t.Done(If(rpc, &HFE, &HFD), If(failed, 2, 0), 0, 0)
        Tds.Send(t)
        Dim oneLine = Text.RegularExpressions.Regex.Replace(sql, "\s+", " ").Trim()
        Program.Log($"#{Id}{If(WasReset, " (reset)", "")} {If(rpc, "RPC", "SQL")} {If(oneLine.Length > 160, oneLine.Substring(0, 160) & "…", oneLine)} => {String.Join("; ", summary)}")
        WasReset = False
    End Sub

    Private Function RunStatement(statement As List(Of String), params As Dictionary(Of String, Object), t As Tokens, doneToken As Integer) As String
        Dim first = Translator.Word(statement, 0), second = Translator.Word(statement, 1)
        Select Case first
            Case "BEGIN", "COMMIT", "ROLLBACK"
                If first = "BEGIN" AndAlso second <> "TRAN" AndAlso second <> "TRANSACTION" Then Throw New SqlError(102, "Incorrect syntax near 'BEGIN'.")
                If first = "BEGIN" Then BeginTransaction(t) Else EndTransaction(t, first = "COMMIT")
                t.Done(doneToken, 1, 0, 0) : Return first
            Case "USE"
                If Transaction <> 0 Then Throw New SqlError(226, "USE statement not allowed within multi-statement transaction.")
                Dim old = CurrentDb
                OpenDatabase(second)
                t.EnvChange(1, CurrentDb, old) : t.Done(doneToken, 1, 0, 0) : Return "USE " & CurrentDb
            Case "SET"
                ' Every SET option except NOCOUNT is dropped, so options such as XACT_ABORT or
                ' DATEFORMAT, which SQL Server applies for the session, have no effect.
                If second = "NOCOUNT" Then NoCount = Translator.Word(statement, 2) = "ON"
                t.Done(doneToken, 1, 0, 0) : Return "SET (ignored)"
        End Select
        If Translator.IsCreateTable(statement) Then
            Store.CreateTable(Db, "main", String.Concat(statement))
            t.Done(doneToken, 1, 0, 0) : Return "CREATE TABLE"
        End If

        Dim used As New List(Of String)
        Using cmd = Db.CreateCommand()
            cmd.CommandText = Translator.Translate(statement, CurrentDb, params, used)
            For Each name In used
                Dim v As Object = Nothing
                If params Is Nothing OrElse Not params.TryGetValue(name, v) Then Throw New SqlError(137, $"Must declare the scalar variable ""{name}"".")
                cmd.Parameters.AddWithValue(name, ForSqlite(v))
            Next
            Using r = cmd.ExecuteReader()
                If r.FieldCount = 0 Then
                    Dim count = Math.Max(r.RecordsAffected, 0)
                    t.Done(doneToken, If(NoCount, 1, &H11), If(first = "INSERT", &HC3, If(first = "DELETE", &HC4, &HC5)), count)
                    Return $"{count} row(s) affected"
                End If
                Dim rows As New List(Of Object())
                While r.Read()
                    Dim values(r.FieldCount - 1) As Object
                    r.GetValues(values)
                    rows.Add(values)
                End While
                Dim cols = Enumerable.Range(0, r.FieldCount).Select(Function(i) Column.Describe(r.GetName(i), r.GetDataTypeName(i), rows, i)).ToArray()
                t.ColMetadata(cols)
                For Each row In rows
                    t.Row(cols, row)
                Next
                t.Done(doneToken, If(NoCount, 1, &H11), &HC1, rows.Count)
                Return $"{rows.Count} row(s)"
            End Using
        End Using
    End Function

    ''' <summary>A parameter value as SQLite takes it; dates in the form the datetime columns store.</summary>
    Private Shared Function ForSqlite(v As Object) As Object
        If TypeOf v Is Date Then Return CDate(v).ToString(Store.Canonical, Globalization.CultureInfo.InvariantCulture)
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Decimal Then Return CDbl(v)
        If TypeOf v Is Guid Then Return v.ToString()
        Return v
    End Function

    ''' <summary>A transaction manager request (what SqlTransaction sends): begin, commit or rollback.</summary>
    Private Sub TransactionRequest(m As TdsMessage)
        m.SkipAllHeaders()
        Dim request = m.ReadUInt16(), t As New Tokens
        Try
            Select Case request
                Case 5 ' TM_BEGIN_XACT: isolation level, name
                    BeginTransaction(t)
                Case 7, 8 ' TM_COMMIT_XACT / TM_ROLLBACK_XACT: name, flags (1: begin a new one)
                    m.Chars(m.ReadByte())
                    Dim flags = If(m.Peek() < 0, 0, m.ReadByte())
                    EndTransaction(t, request = 7)
                    If (flags And 1) <> 0 Then BeginTransaction(t)
                Case Else
                    ' SQL Server also carries out save-point requests, which SqlTransaction.Save
                    ' sends. Here they fail with error 8016, like any other request not listed.
                    Throw New SqlError(8016, $"Transaction manager request {request} is not supported by the stand-in.")
            End Select
            t.Done(&HFD, 0, 0, 0)
            Program.Log($"#{Id}{If(WasReset, " (reset)", "")} TM {If(request = 5, "BEGIN", If(request = 7, "COMMIT", "ROLLBACK"))}")
            WasReset = False
        Catch ex As Exception
            Dim e = SqlError.From(ex)
            t.ErrorToken(e.Number, 16, e.Message) : t.Done(&HFD, 2, 0, 0)
            Program.Log($"#{Id} TM {request} => ERROR {e.Message}")
        End Try
        Tds.Send(t)
    End Sub

    Private Sub BeginTransaction(t As Tokens)
        ' SQL Server accepts a nested BEGIN TRAN and counts it in @@TRANCOUNT, committing only at
        ' the outermost COMMIT. Here the second BEGIN fails with error 8017.
        If Transaction <> 0 Then Throw New SqlError(8017, "A transaction is already open on this connection (nested transactions are not supported by the stand-in).")
        ' BEGIN IMMEDIATE takes SQLite's write lock on the whole database file at once. A second
        ' session's transaction on the same database therefore cannot begin until this one ends,
        ' where SQL Server would lock only the rows it touches.
        Store.Exec(Db, "BEGIN IMMEDIATE")
        Transaction = Interlocked.Increment(LastTransaction)
        t.EnvChange(8, BitConverter.GetBytes(Transaction), {})
    End Sub

    Private Sub EndTransaction(t As Tokens, commit As Boolean)
        If Transaction = 0 Then Throw New SqlError(If(commit, 3902, 3903), $"The {If(commit, "COMMIT", "ROLLBACK")} TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        Try
            Store.Exec(Db, If(commit, "COMMIT", "ROLLBACK")) ' a failed COMMIT leaves the transaction open for ROLLBACK
        Catch ex As Exception When Not commit ' SQLite may have rolled it back by itself already
        End Try
        t.EnvChange(If(commit, 9, 10), {}, BitConverter.GetBytes(Transaction))
        Transaction = 0
    End Sub

End Class
