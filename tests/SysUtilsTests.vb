Imports SqlOleDb

' The rules of sysUtils that the jobs rest on.
Public Class SysUtilsTests
    <Fact>
    Public Sub ReadValueConvertsChineseAndReadsEmptyValuesAsEmptyText()
        Assert.Equal("简体与繁体", sysUtils.readValue("簡體與繁體", "J"))
        Assert.Equal("簡體與繁體", sysUtils.readValue("简体与繁体", "F"))
        Assert.Equal("簡體 x", sysUtils.readValue("簡體 x", ""))
        Assert.Equal("12.5", sysUtils.readValue(12.5D))
        Assert.Equal("", sysUtils.readValue(Nothing, "J"))
        Assert.Equal("", sysUtils.readValue(DBNull.Value, ""))
    End Sub

    <Fact>
    Public Sub ExecSqlThrowsOnAnErrorAndLeavesItsCommandAndReader()
        Db.Fresh("CREATE TABLE T_ONE (ID INT)", "INSERT INTO T_ONE VALUES (7)")
        Dim cmd As OleDbCommand = Nothing
        Assert.ThrowsAny(Of Exception)(Sub() sysUtils.ExecSQL("INSERT INTO T_NONE VALUES (1)", False, sysUtils.pubRead1, True, cmd))
        sysUtils.ExecSQL("SELECT ID FROM T_ONE", True, sysUtils.pubRead1, True, cmd)
        Assert.Equal("SELECT ID FROM T_ONE", cmd.CommandText)
        Assert.True(sysUtils.pubRead1.Read())
        Assert.Equal(7, CInt(sysUtils.pubRead1.GetValue(0)))
        ' The reader left open is closed by the next call that is given it.
        Dim first = sysUtils.pubRead1
        sysUtils.ExecSQL("UPDATE T_ONE SET ID = 8", False, sysUtils.pubRead1, True, sysUtils.pubComm2)
        Assert.True(first.IsClosed)
        Assert.Equal(8, CInt(Db.Scalar("SELECT ID FROM T_ONE")))
    End Sub
End Class
