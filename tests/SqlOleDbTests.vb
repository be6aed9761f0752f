Imports System.IO
Imports SqlOleDb

' The SQL Server stand-in: the T-SQL it rewrites for MariaDB, and sp_attach_db.
Public Class SqlOleDbTests
    Private Function Query(sql As String) As Object
        Using c As New OleDbConnection("Provider=SQLOLEDB;Data Source=" & Db.Server & ";Password=SA;User ID=SA;Initial Catalog=JYFY1")
            c.Open()
            Return New OleDbCommand(sql, c).ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub TSqlIsRewrittenForMariaDb()
        Db.Fresh("CREATE TABLE T_A (ID INT, NAM VARCHAR(20), DAT DATETIME, FLAG BOOLEAN, `SHOW` VARCHAR(9))",
                 "INSERT INTO T_A VALUES (1, 'a', '2014-03-05 10:00:00', NULL, 's'), (2, NULL, NULL, 1, NULL), (3, 'c', NULL, 0, NULL)")
        Assert.Equal("x", Query("select isnull(NAM, N'x') from T_A where ID = 2"))
        Assert.Equal(3, CInt(Query("select top 1 ID from T_A order by ID desc")))
        Assert.Equal("2014-03-05", Query("select convert(varchar(10), DAT, 23) from T_A where ID = 1"))
        Assert.Equal("1", Query("select convert(varchar, ID) from T_A where ID = 1"))
        Assert.Equal("a-1", Query("select NAM + '-' + convert(varchar, ID) from T_A where ID = 1"))
        Assert.Equal(4, CInt(Query("select ID + 3 from T_A where ID = 1")))
        Assert.Equal("a", Query("select [NAM] from [T_A] where [ID] = 1"))
        Assert.Equal("s", Query("select isnull(SHOW,'') from T_A where ID = 1"))
        ' isnull keeps a bit a bit, as on SQL Server.
        Assert.Equal(False, Query("select isnull(FLAG,0) FLAG from T_A where ID = 1"))
        Query("delete T_A where ID = 3")
        Assert.Equal(2, CInt(Query("select count(*) from T_A")))
    End Sub

    <Fact>
    Public Sub AttachCreatesTheDatabaseFromTheScriptBesideTheDataFile()
        Dim dir = Path.Combine(Path.GetTempPath(), "attach-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "JYFY_Data.sql"), "CREATE TABLE T_B (ID INT);" & vbLf & "INSERT INTO T_B VALUES (5);")
        Db.Exec("DROP DATABASE IF EXISTS JYFY_ATTACH", "")
        Using c As New OleDbConnection("Provider=SQLOLEDB;Data Source=" & Db.Server & ";Password=SA;User ID=SA;Initial Catalog=master")
            c.Open()
            Dim attach As New OleDbCommand("EXEC sp_attach_db @dbname = N'JYFY_ATTACH', @filename1 = N'" & dir.Replace("/", "\") & "\JYFY_Data.mdf', @filename2 = N'" & dir.Replace("/", "\") & "\JYFY_Log.LDF'", c)
            attach.ExecuteNonQuery()
        End Using
        Assert.Equal(5, CInt(Db.Scalar("SELECT ID FROM T_B", "JYFY_ATTACH")))
        Db.Exec("DROP DATABASE JYFY_ATTACH", "")
        Directory.Delete(dir, True)
    End Sub
End Class
