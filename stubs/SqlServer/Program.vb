' Stand-in for Microsoft SQL Server: the console program that listens for SqlClient connections.
' Usage: mono SqlServer.exe [port] [dataFolder] [schemaFolder] [--sql database "T-SQL"]; defaults come from
' SqlServer.exe.config.
Imports System.Configuration
Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program

    Private ReadOnly LogLock As New Object

    Function Main(args As String()) As Integer
        CultureInfo.DefaultThreadCurrentCulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Dim exeDir = AppDomain.CurrentDomain.BaseDirectory
        Dim port = CInt(If(args.Length > 0, args(0), Setting("Port", "14333")))
        Store.DataFolder = Path.GetFullPath(Path.Combine(exeDir, If(args.Length > 1, args(1), Setting("DataFolder", "data"))))
        Store.SchemaFolder = Path.GetFullPath(Path.Combine(exeDir, If(args.Length > 2, args(2), Setting("SchemaFolder", "Database"))))
        If Not Directory.Exists(Store.SchemaFolder) Then
            Console.Error.WriteLine("Schema folder not found: " & Store.SchemaFolder)
            Console.Error.WriteLine("Usage: mono SqlServer.exe [port] [dataFolder] [schemaFolder] [--sql database ""T-SQL""]")
            Return 1
        End If
        ' This listens on the loopback address only, on port 14333 unless configured otherwise,
        ' whereas a default SQL Server instance uses 1433 and can accept remote clients.
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        Try
            Directory.CreateDirectory(Store.DataFolder)
            Store.Init()
            ' ... <schemaFolder> --sql <database> "<T-SQL>" runs one batch without a client and ends, for
            ' instance to add the rows that other modules of the larger program keep.
            If args.Length > 5 AndAlso args(3) = "--sql" Then
                Using c = Store.Open(args(4))
                    For Each statement In Translator.Split(args(5))
                        Store.Exec(c, Translator.Translate(statement, args(4), Nothing, New List(Of String)))
                    Next
                End Using
                Return 0
            End If
            listener.Start()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 1
        End Try
        Log($"listening on 127.0.0.1:{port}; databases {String.Join(", ", Store.Databases())} in {Store.DataFolder} from {Store.SchemaFolder}")
        Do
            Try
                Dim client = listener.AcceptTcpClient()
                client.NoDelay = True
                Dim session As New Session(client)
                Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
                worker.Start()
            Catch ex As Exception
                Log("accept failed: " & ex.Message)
            End Try
        Loop
    End Function

    Private Function Setting(key As String, fallback As String) As String
        Dim value = ConfigurationManager.AppSettings(key)
        Return If(String.IsNullOrEmpty(value), fallback, value)
    End Function

    Sub Log(line As String)
        SyncLock LogLock
            Console.WriteLine(Date.Now.ToString("HH:mm:ss.fff") & " " & line)
        End SyncLock
    End Sub

End Module
