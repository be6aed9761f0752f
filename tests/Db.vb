Imports MySqlConnector
Imports Microsoft.Win32

' The test database: MariaDB on this machine (scripts/start-mariadb.sh), login SA/SA, and the
' HKCU\FYERP key the program reads its connection from.
Public Module Db
    Public ReadOnly Server As String = Environment.MachineName & "\FY"

    Public Function Connect(Optional database As String = "") As MySqlConnection
        Dim c As New MySqlConnection("Server=127.0.0.1;User ID=SA;Password=SA;CharacterSet=utf8mb4;Database=" & database)
        c.Open()
        Return c
    End Function

    Public Sub Exec(sql As String, Optional database As String = "JYFY1")
        Using c = Connect(database), cmd As New MySqlCommand(sql, c)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(sql As String, Optional database As String = "JYFY1") As Object
        Using c = Connect(database), cmd As New MySqlCommand(sql, c)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' A fresh JYFY1 holding the given statements' tables, and the registry pointing at it.
    Public Sub Fresh(ParamArray statements() As String)
        Exec("DROP DATABASE IF EXISTS JYFY1; CREATE DATABASE JYFY1", "")
        For Each s In statements
            Exec(s)
        Next
        Register()
    End Sub

    ' A fresh JYFY1 made from the program's JYFY_Data.sql the way its first run makes it (the
    ' stand-in's sp_attach_db), then the given statements; the registry points at it.
    Public Sub Load(ParamArray statements() As String)
        Exec("DROP DATABASE IF EXISTS JYFY1", "")
        Dim dir = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Db).Assembly.Location), "..", "..", "003_RALBETRA", "src"))
        Using c As New SqlOleDb.OleDbConnection("Provider=SQLOLEDB;Data Source=" & Server & ";Password=SA;User ID=SA;Initial Catalog=master")
            c.Open()
            Dim attach As New SqlOleDb.OleDbCommand("EXEC sp_attach_db @dbname = N'JYFY1', @filename1 = N'" & dir & "\JYFY_Data.mdf'", c)
            attach.ExecuteNonQuery()
        End Using
        For Each s In statements
            Exec(s)
        Next
        Register()
    End Sub

    Public Sub Register()
        Dim key = Registry.CurrentUser.CreateSubKey("FYERP")
        key.SetValue("SERVERNAM", Server)
        key.SetValue("USER", "SA")
        key.SetValue("PWD", "SA")
        ' The connection the login builds from that key.
        sysUtils.pubConn.Close()
        sysUtils.pubConn.ConnectionString = "Provider=SQLOLEDB;Data Source=" & Server & ";Password=SA;User ID=SA;Initial Catalog=JYFY1;ConnectionTimeout=0"
    End Sub
End Module
