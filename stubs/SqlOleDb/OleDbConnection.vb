' Stand-in for SQL Server's OLE DB provider (SQLOLEDB), which Mono leaves unimplemented: the
' connection hands on to a MariaDB server through MySqlConnector. The connection string stays as
' the code writes it (Provider=SQLOLEDB;Data Source=<host>\<instance>;User ID;Password;Initial
' Catalog): the host names the server (this machine for ".", "(local)", localhost, 127.0.0.1 or
' the machine name), the instance part names nothing, and the environment variable
' SQLOLEDB_SERVER ("host" or "host:port") points every connection elsewhere. Port 3306.
Imports System.Data.Common
Imports MySqlConnector

Public Class OleDbConnection
    Inherits DbConnection

    Private connString As String = ""
    Friend Inner As MySqlConnection
    Friend Settings As MySqlConnectionStringBuilder
    ' Initial Catalog as written ("" for master).
    Friend Catalog As String = ""
    ' The reader open on Inner, if any.
    Friend ActiveReader As OleDbDataReader

    Public Sub New()
    End Sub

    Public Sub New(ByVal connectionString As String)
        Me.ConnectionString = connectionString
    End Sub

    Public Overrides Property ConnectionString As String
        Get
            Return connString
        End Get
        Set(ByVal value As String)
            connString = If(value, "")
        End Set
    End Property

    ' MySqlConnector's settings for a SQLOLEDB connection string.
    Friend Shared Function ToMySql(ByVal text As String) As MySqlConnectionStringBuilder
        Dim src As New DbConnectionStringBuilder()
        src.ConnectionString = text
        Dim host As String = Setting(src, "Data Source").Split("\"c)(0).Trim()
        Dim port As UInteger = 3306
        Dim server As String = Environment.GetEnvironmentVariable("SQLOLEDB_SERVER")
        If Not String.IsNullOrEmpty(server) Then
            host = server
            Dim colon As Integer = server.LastIndexOf(":"c)
            If colon > 0 Then host = server.Substring(0, colon) : port = CUInt(server.Substring(colon + 1))
        ElseIf host = "" OrElse host = "." OrElse Array.IndexOf(New String() {"(local)", "localhost", "127.0.0.1", Environment.MachineName.ToLower()}, host.ToLower()) >= 0 Then
            host = "127.0.0.1"
        End If
        Dim b As New MySqlConnectionStringBuilder()
        b.Server = host
        b.Port = port
        b.UserID = Setting(src, "User ID")
        b.Password = Setting(src, "Password")
        Dim catalog As String = Setting(src, "Initial Catalog")
        If catalog.ToLower() <> "master" Then b.Database = catalog
        Dim timeout As String = Setting(src, "ConnectionTimeout")
        If timeout = "" Then timeout = Setting(src, "Connect Timeout")
        If Val(timeout) > 0 Then b.ConnectionTimeout = CUInt(Val(timeout))
        b.CharacterSet = "utf8mb4"
        b.AllowUserVariables = True
        b.ConvertZeroDateTime = True
        b.IgnoreCommandTransaction = True
        b.Pooling = True
        Return b
    End Function

    Private Shared Function Setting(ByVal src As DbConnectionStringBuilder, ByVal key As String) As String
        Dim value As Object = Nothing
        If src.TryGetValue(key, value) Then Return CStr(value)
        Return ""
    End Function

    Public Overrides Sub Open()
        If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
        Settings = ToMySql(connString)
        Catalog = Settings.Database
        Inner = New MySqlConnection(Settings.ConnectionString)
        Inner.Open()
    End Sub

    Public Overrides Sub Close()
        If ActiveReader IsNot Nothing Then ActiveReader.Close()
        If Inner IsNot Nothing Then Inner.Close()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then Close()
        MyBase.Dispose(disposing)
    End Sub

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            If Inner Is Nothing Then Return ConnectionState.Closed
            Return Inner.State
        End Get
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            If State = ConnectionState.Open Then Return Inner.Database
            Return ToMySql(connString).Database
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return ToMySql(connString).Server
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return Inner.ServerVersion
        End Get
    End Property

    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        Inner.ChangeDatabase(databaseName)
    End Sub

    ' The code opens no transaction.
    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        Throw New NotSupportedException("SqlOleDb: transactions are not supported.")
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New OleDbCommand("", Me)
    End Function

    ' The session a command runs on. A reader read to its end is closed first; while one is still
    ' being read the command gets a new implicit connection of its own, as SQLOLEDB gives it.
    Friend Function Session(ByRef implicit As Boolean) As MySqlConnection
        implicit = False
        If ActiveReader IsNot Nothing AndAlso Not ActiveReader.IsClosed Then
            If ActiveReader.Ended Then
                ActiveReader.Close()
            Else
                implicit = True
                Dim extra As New MySqlConnection(Settings.ConnectionString)
                extra.Open()
                Return extra
            End If
        End If
        Return Inner
    End Function
End Class
