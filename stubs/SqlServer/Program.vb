' Stands in for Microsoft SQL Server: a TDS listener on 127.0.0.1 answering the ERP from a SQLite file.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Function Main(args As String()) As Integer
        Dim port = 1433, file = "erp.db", schema As String = Nothing, seed As String = Nothing, fresh = False
        Dim listener As TcpListener
        Try
            For i = 0 To args.Length - 1
                Select Case args(i)
                    Case "--port" : i += 1 : port = CInt(args(i))
                    Case "--db" : i += 1 : file = args(i)
                    Case "--schema" : i += 1 : schema = args(i)
                    Case "--seed" : i += 1 : seed = args(i)
                    Case "--fresh" : fresh = True
                    Case Else : Throw New ArgumentException("unknown argument " & args(i))
                End Select
            Next
            Db.Open(file, fresh, schema, seed)
            ' This stub accepts connections only from this machine, while SQL Server listens on
            ' whatever addresses its network configuration enables.
            listener = New TcpListener(IPAddress.Loopback, port)
            listener.Start()
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Console.Error.WriteLine("usage: SqlServer [--port N] [--db FILE] [--schema FILE] [--seed FILE] [--fresh]")
            Return 1
        End Try
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Console.Out.Flush()
        Dim spid = 50
        Do
            Dim c = listener.AcceptTcpClient()
            c.NoDelay = True
            spid += 1
            Dim t As New Thread(AddressOf New TdsSession(c, spid).Serve) With {.IsBackground = True}
            t.Start()
        Loop
    End Function
End Module
