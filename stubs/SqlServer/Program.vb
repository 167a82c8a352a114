' Stands in for Microsoft SQL Server: listens on 127.0.0.1 and serves each TDS client on its own thread.
' Settings (environment): SQLSERVER_PORT (or --port N, default 1433), SQLSERVER_DATABASE (when the login names none,
' default CLIENTE), SQLSERVER_TRACE, MARIADB_SOCKET or MARIADB_HOST/MARIADB_PORT, MARIADB_USER, MARIADB_PASSWORD.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySqlConnector

Public Module Settings
    ' Not strict, so inserts take '' for numbers and cut long text as SQL Server's callers expect.
    Public Const SqlMode As String = "MSSQL"

    ' SQLSERVER_TRACE=1 prints every statement as sent to the engine.
    Public ReadOnly Trace As Boolean = Setting("SQLSERVER_TRACE", "") = "1"

    Public Function Setting(name As String, fallback As String) As String
        Dim v = Environment.GetEnvironmentVariable(name)
        Return If(String.IsNullOrEmpty(v), fallback, v)
    End Function

    Public ReadOnly Property Database As String
        Get
            Return Setting("SQLSERVER_DATABASE", "CLIENTE")
        End Get
    End Property

    Public Function MariaDb(database As String) As String
        Dim b As New MySqlConnectionStringBuilder With {
            .UserID = Setting("MARIADB_USER", "root"), .Password = Setting("MARIADB_PASSWORD", ""), .Database = database,
            .AllowUserVariables = True, .ConvertZeroDateTime = True, .GuidFormat = MySqlGuidFormat.None, .Pooling = False,
            .CharacterSet = "utf8mb4", .DefaultCommandTimeout = 0, .AllowPublicKeyRetrieval = True}
        Dim socket = Setting("MARIADB_SOCKET", "")
        If socket <> "" Then
            b.Server = socket : b.ConnectionProtocol = MySqlConnectionProtocol.UnixSocket
        Else
            b.Server = Setting("MARIADB_HOST", "127.0.0.1") : b.Port = CUInt(Setting("MARIADB_PORT", "3306"))
        End If
        Return b.ConnectionString
    End Function
End Module

Module Program
    Sub Main(args As String())
        Encoding.RegisterProvider(CodePagesEncodingProvider.Instance)
        Dim port = CInt(Setting("SQLSERVER_PORT", "1433"))
        For i = 0 To args.Length - 2
            If args(i) = "--port" Then port = CInt(args(i + 1))
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1," & port)
        Do
            Dim c = listener.AcceptTcpClient()
            c.NoDelay = True
            Dim t As New Thread(AddressOf New Session(c).Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub
End Module
