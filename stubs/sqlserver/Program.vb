' Stand-in for Microsoft SQL Server used for running and testing mirivo; not a database server.
' It listens on 127.0.0.1, speaks the part of TDS that Mono's SqlClient uses, and runs each
' statement, rewritten from T-SQL, on a SQLite file.
'
'   dotnet run --project stubs/sqlserver -- [port] [sqlite-file] [schema-file]
'
' Defaults: port 1433, mirivo.db and src/Database/mirivo.sql, both relative to the current folder.
' A SQLite file that does not exist is created and the schema (T-SQL batches separated by GO) is
' loaded into it.

Module Program

    Function Main(args As String()) As Integer
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Dim port = If(args.Length > 0, Integer.Parse(args(0), CultureInfo.InvariantCulture), 1433)
        Dim dbFile = Path.GetFullPath(If(args.Length > 1, args(1), "mirivo.db"))
        Dim schemaFile = Path.GetFullPath(If(args.Length > 2, args(2), Path.Combine("src", "Database", "mirivo.sql")))
        Dim engine As Engine
        Try
            engine = New Engine(dbFile, schemaFile)
        Catch ex As Exception
            Console.Error.WriteLine("sqlserver: " & ex.Message)
            Return 1
        End Try
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Dim spid = 51
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim session As New Session(client, engine, spid)
            spid += 1
            Dim t As New Thread(AddressOf session.Run)
            t.IsBackground = True
            t.Start()
        Loop
    End Function

End Module
