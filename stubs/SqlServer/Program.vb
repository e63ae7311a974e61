' Stand-in for Microsoft SQL Server: a small server that speaks enough TDS (the protocol of
' SQL Server) for System.Data.SqlClient and keeps its data in SQLite. It listens on
' 127.0.0.1 only; the engine (Engine*.vb) runs the T-SQL on SQLite, the Tds*.vb files talk
' to the clients.
'   dotnet run --project stubs/SqlServer -- <port> <sqlite file> [schema script]
'   e.g. dotnet run --project stubs/SqlServer -- 14330 /tmp/capadatos.db db/CapaDatos.sql
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: SqlServer <port> <sqlite file> [schema script]")
            Return 2
        End If
        Dim port = Integer.Parse(args(0))
        Dim engine As New Engine(args(1), If(args.Length > 2, args(2), Nothing))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SqlServer stand-in listening on 127.0.0.1:" & port)
        Dim spid = 50
        Do
            Dim client = listener.AcceptTcpClient()
            spid = If(spid >= 32000, 51, spid + 1)
            Dim session As New TdsSession(client, engine, spid)
            Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Function
End Module
