' The SQL Server replacement (stubs/SqlServer): no SQL Server can be had here, so this small
' server answers Mono's SqlClient in TDS on 127.0.0.1 and runs each statement in PostgreSQL.
'   mono SqlServer.exe                      listens on the port of its settings (default 14330)
'   mono SqlServer.exe --load a.sql b.sql   runs T-SQL scripts into the database, batch by batch
' Settings come from SqlServer.exe.config (appSettings); --port N sets the port.
Imports System.Configuration
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Public Module Settings
    Public Port As Integer = 14330
    Public Login As String = "easyaccount"
    Public Password As String = "easyaccount"
    Public Database As String = "easyaccount"
    Public PostgreSQL As String = "Host=127.0.0.1;Port=54330;Database=easyaccount;Username=easyaccount;Password=easyaccount"
    Public PgDump As String = "pg_dump"

    Public Sub Read()
        Dim s = ConfigurationManager.AppSettings
        If s("Port") IsNot Nothing Then Port = CInt(s("Port"))
        Login = If(s("Login"), Login)
        Password = If(s("Password"), Password)
        Database = If(s("Database"), Database)
        PostgreSQL = If(s("PostgreSQL"), PostgreSQL)
        PgDump = If(s("PgDump"), PgDump)
    End Sub
End Module

Module Program
    Function Main(args As String()) As Integer
        Settings.Read()
        Dim portAt = Array.IndexOf(args, "--port")
        If portAt >= 0 Then Port = CInt(args(portAt + 1))
        If args.Length > 0 AndAlso args(0) = "--load" Then Return If(Postgres.Load(args.Skip(1)), 0, 1)
        Using pg As New Npgsql.NpgsqlConnection(Settings.PostgreSQL)
            pg.Open()
            Postgres.LoadColumns(pg)
        End Using
        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Console.WriteLine("SQL Server replacement listening on 127.0.0.1," & Port)
        While True
            Dim session As New TdsSession(listener.AcceptTcpClient())
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        End While
        Return 0
    End Function
End Module
