' A small SQL Server stand-in for the payroll program: a console program that listens on 127.0.0.1
' and answers Mono's System.Data.SqlClient (TDS) from SQLite files.
' Usage: mono SqlServerStub.exe <port> <dataDir> <schemaDir>
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Sub Main(args As String())
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: SqlServerStub <port> <dataDir> [<schemaDir>]")
            Environment.Exit(2)
        End If
        Engine.DataDir = IO.Path.GetFullPath(args(1))
        IO.Directory.CreateDirectory(Engine.DataDir)
        If args.Length > 2 Then Engine.SchemaDir = IO.Path.GetFullPath(args(2))
        Funcs.Register()
        Dim l As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        l.Start()
        Console.WriteLine("listening " & args(0))
        Console.Out.Flush()
        Do
            Dim c = l.AcceptTcpClient()
            c.NoDelay = True
            Dim t As New Thread(AddressOf New Session(c).Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module
