' Stand-in for SQL Server (not the product). A TDS server on 127.0.0.1 that the program's own
' System.Data.SqlClient code talks to unchanged; it keeps SHERCOGESTIONHOTEL, TPVHOSPEDERIA and PRIVAVIA in
' SQLite files and translates the program's T-SQL for SQLite.
'
' Usage: SqlServerStandIn [port=1433] [datadir=./sqldata] [schemadir=src/Database]
' Each database missing from datadir is created from <schemadir>/<NAME>.sql. Prints "listening on ..." when ready.
' SQLSTANDIN_LOG=1 logs every batch and its SQLite translation.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim port = If(args.Length > 0, Integer.Parse(args(0)), 1433)
        Dim dataDir = If(args.Length > 1, args(1), "sqldata")
        Dim schemaDir = If(args.Length > 2, args(2), IO.Path.Combine("src", "Database"))
        Try
            Engine.Init(dataDir, schemaDir)
        Catch ex As Exception
            Console.Error.WriteLine("SQL Server stand-in could not open its databases: " & ex.ToString())
            Return 1
        End Try
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port} (data in {Engine.DataDir})")
        Console.Out.Flush()
        Do
            Dim client = listener.AcceptTcpClient()
            Dim conn As New TdsConnection(client)
            Dim th As New Thread(AddressOf conn.Run) With {.IsBackground = True}
            th.Start()
        Loop
    End Function
End Module
