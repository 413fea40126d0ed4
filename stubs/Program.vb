' SqlServerStandIn: stands in for Microsoft SQL Server for ralteNo's tests and tries.
'
' It listens on 127.0.0.1:PORT and speaks the part of the TDS protocol that Mono's own
' System.Data.SqlClient sends (PRELOGIN, LOGIN7, SQL batches, sp_executesql RPCs, attention).
' Each catalog (the login's database) is one SQLite file DATADIR/<catalog>.sqlite, made on first
' use by running SCHEMAFILE (T-SQL) through the same rewriting as every other statement.
'
' Usage: mono SqlServerStandIn.exe PORT DATADIR SCHEMAFILE
Module Program

    Function Main(args As String()) As Integer
        If args.Length <> 3 Then
            Console.Error.WriteLine("usage: SqlServerStandIn PORT DATADIR SCHEMAFILE")
            Return 2
        End If
        CultureInfo.DefaultThreadCurrentCulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Dim port As Integer = CInt(args(0))
        SqliteCatalog.DataDir = Path.GetFullPath(args(1))
        SqliteCatalog.SchemaFile = Path.GetFullPath(args(2))
        Directory.CreateDirectory(SqliteCatalog.DataDir)
        If Not File.Exists(SqliteCatalog.SchemaFile) Then
            Console.Error.WriteLine("schema file not found: " & SqliteCatalog.SchemaFile)
            Return 2
        End If

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServerStandIn listening on 127.0.0.1:" & port & ", data in " & SqliteCatalog.DataDir)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim session As New TdsSession(client)
            Dim worker As New Thread(AddressOf session.Run)
            worker.IsBackground = True
            worker.Start()
        Loop
    End Function

End Module
