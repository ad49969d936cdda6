' Stand-in for Microsoft SQL Server (Express): a console server that speaks the part of TDS 7.4
' that SqlClient uses, on 127.0.0.1:1433, answers the SQL Browser (SSRP, UDP 1434) for a named
' instance such as SQLEXPRESS, and hands each statement on to MariaDB (see Session, Translator).
'
'   mono SqlServer.exe [--port 1433] [--ssrp-port 1434] [--bind 127.0.0.1]
'                      [--mariadb "Server=127.0.0.1;Port=3306"] [--instance SQLEXPRESS] [--verbose]
'
' The login's user, password and database are MariaDB's (see start.sh, which sets them up).
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Friend Class Settings
    Public Port As Integer = 1433
    Public SsrpPort As Integer = 1434
    Public Bind As String = "127.0.0.1"
    ''' <summary>Where MariaDB is; user, password and database come from each login.</summary>
    Public MariaDb As String = "Server=127.0.0.1;Port=3306"
    Public Instance As String = "SQLEXPRESS"
    Public Verbose As Boolean
    Public DumpCommand As String = "mariadb-dump"
    Public ClientCommand As String = "mariadb"

    Public ReadOnly Property ServerName As String
        Get
            Return Environment.MachineName & "\" & Instance
        End Get
    End Property

    Public Shared Function Parse(args As String()) As Settings
        Dim s As New Settings()
        Dim i As Integer = 0
        While i < args.Length
            Dim name As String = args(i).TrimStart("-"c).ToLowerInvariant()
            Dim value As String = If(i + 1 < args.Length, args(i + 1), "")
            Select Case name
                Case "port" : s.Port = CInt(value) : i += 1
                Case "ssrp-port" : s.SsrpPort = CInt(value) : i += 1
                Case "bind" : s.Bind = value : i += 1
                Case "mariadb" : s.MariaDb = value : i += 1
                Case "instance" : s.Instance = value : i += 1
                Case "dump" : s.DumpCommand = value : i += 1
                Case "client" : s.ClientCommand = value : i += 1
                Case "verbose" : s.Verbose = True
                Case Else : Throw New ArgumentException("unknown option " & args(i))
            End Select
            i += 1
        End While
        Return s
    End Function
End Class

Public Module Programa

    Public Function Main(args As String()) As Integer
        Dim settings As Settings
        Try
            settings = Settings.Parse(args)
        Catch ex As Exception
            Console.Error.WriteLine(ex.Message)
            Return 2
        End Try
        Dim address As IPAddress = IPAddress.Parse(settings.Bind)
        Dim listener As New TcpListener(address, settings.Port)
        listener.Start()
        If settings.SsrpPort > 0 Then
            Dim browser As New Thread(Sub() AnswerBrowser(address, settings)) With {.IsBackground = True}
            browser.Start()
        End If
        Console.WriteLine("SQL Server stand-in listening on " & settings.Bind & ":" & settings.Port & " (instance " & settings.Instance & "), MariaDB at " & settings.MariaDb)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim session As New Session(client, settings)
            Dim worker As New Thread(AddressOf session.Run) With {.IsBackground = True}
            worker.Start()
        Loop
    End Function

    ''' <summary>
    ''' SSRP (the SQL Server Browser): a client that names an instance (127.0.0.1\SQLEXPRESS)
    ''' asks UDP 1434 for its TCP port; every instance name is answered with this server's port.
    ''' </summary>
    Private Sub AnswerBrowser(address As IPAddress, settings As Settings)
        Try
            Using udp As New UdpClient(New IPEndPoint(address, settings.SsrpPort))
                Do
                    Dim from As New IPEndPoint(IPAddress.Any, 0)
                    Dim request As Byte()
                    Try
                        request = udp.Receive(from)
                    Catch ex As SocketException
                        Continue Do
                    End Try
                    If request.Length = 0 Then Continue Do
                    Dim instance As String = settings.Instance
                    Select Case request(0)
                        Case &H4 ' CLNT_UCAST_INST: the instance name, ending in 0
                            If request.Length > 1 Then instance = Encoding.ASCII.GetString(request, 1, request.Length - 1).TrimEnd(ChrW(0))
                        Case &H2, &H3 ' CLNT_BCAST_EX, CLNT_UCAST_EX: all instances
                        Case Else
                            Continue Do
                    End Select
                    Dim text As String = "ServerName;" & Environment.MachineName & ";InstanceName;" & instance &
                        ";IsClustered;No;Version;14.0.4000.0;tcp;" & settings.Port & ";;"
                    Dim body As Byte() = Encoding.ASCII.GetBytes(text)
                    Dim reply(body.Length + 2) As Byte
                    reply(0) = &H5
                    reply(1) = CByte(body.Length And &HFF)
                    reply(2) = CByte(body.Length >> 8)
                    Buffer.BlockCopy(body, 0, reply, 3, body.Length)
                    udp.Send(reply, reply.Length, from)
                Loop
            End Using
        Catch ex As SocketException
            Console.Error.WriteLine("SSRP on UDP " & settings.SsrpPort & " not answered: " & ex.Message)
        End Try
    End Sub
End Module
