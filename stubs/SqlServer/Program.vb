' Stand-in for Microsoft SQL Server, for running and testing the program without the real server.
' A small TDS 7.4 server over SQLite: usage  dotnet SqlServer.dll PORT DATAFOLDER
' Listens on 127.0.0.1:PORT only; each database is the SQLite file DATAFOLDER/NAME.db.
' Speaks what the program's client library sends: PRELOGIN (no encryption), LOGIN7 with any SQL login,
' SQL batches, RPC sp_executesql and stored procedures by name, transaction requests, attention, pooled resets.
' T-SQL is translated to SQLite (TSql.vb); results are typed from declared column types (Exec.vb, TdsOut.vb).
' Environment variable SQLSTANDIN_TRACE=1 prints each translated statement and its parameters to stderr.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: SqlServer PORT DATAFOLDER")
            Return 2
        End If
        System.Text.Encoding.RegisterProvider(System.Text.CodePagesEncodingProvider.Instance)
        SQLitePCL.Batteries_V2.Init()
        Dim folder = IO.Path.GetFullPath(args(1))
        IO.Directory.CreateDirectory(folder)
        Dim port = Integer.Parse(args(0))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Console.Out.Flush()
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim t As New Thread(Sub() Call New Session(client, folder).Run()) With {.IsBackground = True}
            t.Start()
        Loop
    End Function
End Module
