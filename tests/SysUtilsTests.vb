Imports SqlOleDb

' The rules of sysUtils that the jobs rest on.
Public Class SysUtilsTests
    <Fact>
    Public Sub ReadValueConvertsChineseAndReadsEmptyValuesAsEmptyText()
        ' "J" converts traditional characters to simplified and "F" the other way; "" returns the
        ' text as it is.
        Assert.Equal("简体与繁体", sysUtils.readValue("簡體與繁體", "J"))
        Assert.Equal("簡體與繁體", sysUtils.readValue("简体与繁体", "F"))
        Assert.Equal("簡體 x", sysUtils.readValue("簡體 x", ""))
        Assert.Equal("12.5", sysUtils.readValue(12.5D))
        ' Nothing and DBNull are both read as empty text, with or without a conversion code.
        Assert.Equal("", sysUtils.readValue(Nothing, "J"))
        Assert.Equal("", sysUtils.readValue(DBNull.Value, ""))
    End Sub

    <Fact>
    Public Sub ExecSqlThrowsOnAnErrorAndLeavesItsCommandAndReader()
        Db.Fresh("CREATE TABLE T_ONE (ID INT)", "INSERT INTO T_ONE VALUES (7)")
        Dim cmd As OleDbCommand = Nothing
        ' A failing statement throws instead of returning quietly.
        Assert.ThrowsAny(Of Exception)(Sub() sysUtils.ExecSQL("INSERT INTO T_NONE VALUES (1)", False, sysUtils.pubRead1, True, cmd))
        ' The reader and command are filled through the by-reference arguments: with True,
        ' pubRead1 is left open on the query's rows and cmd holds its text.
        sysUtils.ExecSQL("SELECT ID FROM T_ONE", True, sysUtils.pubRead1, True, cmd)
        Assert.Equal("SELECT ID FROM T_ONE", cmd.CommandText)
        Assert.True(sysUtils.pubRead1.Read())
        Assert.Equal(7, CInt(sysUtils.pubRead1.GetValue(0)))
        ' The reader left open is closed by the next call that is given it.
        Dim first = sysUtils.pubRead1
        sysUtils.ExecSQL("UPDATE T_ONE SET ID = 8", False, sysUtils.pubRead1, True, sysUtils.pubComm2)
        Assert.True(first.IsClosed)
        ' The update ran despite the open reader it had to close first.
        Assert.Equal(8, CInt(Db.Scalar("SELECT ID FROM T_ONE")))
    End Sub
End Class

' The module and field rules of sysUtils.
Public Class SysUtilsModuleTests
    ''' <summary>
    ''' Module 900100 has master table T_REC and ISFLOW Y; group 5 may open and find in it, and user
    ''' 200's own rights row adds save. Both kinds of rights are switched on for that member.
    ''' </summary>
    Public Sub New()
        Db.Load("INSERT INTO tbsysmenusub (BH, MODNAM, MASTTAB, MASTKEY) VALUES (900100, N'測試模塊', 'T_REC', 'SYSBH')",
                "INSERT INTO tbsysmenuext (BH, ISFLOW) VALUES (900100, 'Y')",
                "INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (5, '05', N'出纳', 0, 'F', 'T', 'F')",
                "INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, zzzt) VALUES (200, 'E200', N'张三', 'E200', 'E200', '', N'在职')",
                "INSERT INTO tbsysuser (GRPID, YHID, YHGH, YHNAM, ISUSRTRT, ISGRPTRT) VALUES (5, 200, 'E200', N'张三', 1, 1)",
                "INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, `SHOW`, FIND) VALUES (1, 5, 0, 900100, 1, 1)",
                "INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, SAV) VALUES (0, 200, 5, 900100, 1)",
                "CREATE TABLE T_REC (SYSBH BIGINT, NAM VARCHAR(20), OK BOOLEAN)")
        ' ModInit reads the rights of sysUtils.pubEmpId, with pubEmpTrant "0".
        sysUtils.pubEmpId = "200"
        sysUtils.pubEmpTrant = "0"
    End Sub

    <Fact>
    Public Sub QuotingAndLookups()
        ' AddYh trims with mode 3 and wraps in single quotes; with mode 0 the leading space stays.
        Assert.Equal("'a b'", sysUtils.AddYh(" a b ", 3))
        Assert.Equal("' a'", sysUtils.AddYh(" a", 0))
        ' FormatLike trims and wraps in % and quotes for a LIKE.
        Assert.Equal("'%x%'", sysUtils.FormatLike(" x "))
        ' With no matching row the lookup returns empty text, not Nothing.
        Assert.Equal("", sysUtils.getFieldValue("T_REC", "NAM", "where SYSBH=1"))
        Db.Exec("INSERT INTO T_REC VALUES (1, N'甲', 1)")
        Assert.Equal("甲", sysUtils.getFieldValue("T_REC", "NAM", "where SYSBH=1"))
    End Sub

    <Fact>
    Public Sub ModInitReadsTheModuleAndTheUsersRights()
        Dim hash As New Hashtable
        sysUtils.ModInit("900100", hash)
        Assert.Equal("測試模塊", hash("MODNAM"))
        Assert.Equal("T_REC", hash("MASTTAB"))
        ' Module fields with no value read as empty text.
        Assert.Equal("", hash("HJ1_HJNAM"))
        Assert.Equal("Y", hash("ISFLOW"))
        ' Open and find from the group, save from the user's own rights, nothing else.
        Assert.Equal({"1", "1", "1", "0", "0"}, {CStr(hash("T17")), CStr(hash("T15")), CStr(hash("T2")), CStr(hash("T3")), CStr(hash("T1"))})
        sysUtils.pubEmpTrant = "1"
        sysUtils.ModInit("900100", hash)
        ' With pubEmpTrant "1", T3 reads "1" although no rights row grants it.
        Assert.Equal("1", hash("T3"))
    End Sub

    <Fact>
    Public Sub ShowValueFindsABlankRequiredField()
        Dim frm As New Form
        Dim grid As New DataGridView With {.Name = "dgvView"}
        Dim box As New Panel
        Dim txtNam As New TextBox With {.Tag = "NAM"}
        box.Controls.Add(txtNam)
        frm.Controls.AddRange({grid, box})
        ' One format row makes NAM a shown, required column with a traditional-script header.
        Db.Exec("INSERT INTO tbsysformat (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, COLHEAD, COLDISPLAYXH, COLSHOW, ISMUST) VALUES (900100, 'T_REC', 'dgvView', '', 'NAM', N'名稱', 1, 1, 1)")
        sysUtils.initGridColumns(900100, "T_REC", grid, "E200", False, "(isshow=1)", False, False)
        ' The BOOLEAN column OK, absent from tbsysformat, is still added, as a check box column.
        Assert.IsType(Of DataGridViewCheckBoxColumn)(grid.Columns("OK"))
        ' The header is shown in simplified script.
        Assert.Equal("名称", grid.Columns("NAM").HeaderText)
        sysUtils.ShowValue(box, frm, grid, 1)
        ' Mode 1 paints the box of a required field yellow.
        Assert.Equal(Color.Yellow, txtNam.BackColor)
        ' pubStrTmp3 is cleared before each mode 2 call, so the check sees only what that call
        ' wrote.
        sysUtils.pubStrTmp3 = ""
        sysUtils.ShowValue(box, frm, grid, 2)
        ' Mode 2 puts the name of the blank required field, taken from the box's Tag, into
        ' pubStrTmp3.
        Assert.Equal("NAM", sysUtils.pubStrTmp3)
        txtNam.Text = "乙"
        sysUtils.pubStrTmp3 = ""
        sysUtils.ShowValue(box, frm, grid, 2)
        Assert.Equal("", sysUtils.pubStrTmp3)
        frm.Dispose()
    End Sub
End Class
