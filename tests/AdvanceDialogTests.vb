' The advanced query (ufrmAdvance) and a user's advanced rights (ufrmUsradv), opened as their
' callers open them.
Public Class AdvanceDialogTests
    ' Opens the query builder on employees as ufrmFindOne's FindData does; reply fills it in.
    Private Function Advance(reply As Action(Of Form)) As String
        Db.Load()
        ' The table the query builder works on; pubStrTmp2 is cleared first so that the returned
        ' value comes only from this dialog, and a cancel leaves it "".
        sysUtils.pubStrTmp1 = "employees"
        sysUtils.pubStrTmp2 = ""
        Using d As New Dialogs(reply), frm As New ufrmAdvance
            frm.Tag = "110100"
            frm.ShowDialog()
        End Using
        Return sysUtils.pubStrTmp2
    End Function

    Private Shared Sub TwoConditions(f As Form)
        Dim grid = Ctl(Of DataGridView)(f, "dgvCond")
        ' Each row holds field, operator, value and a joiner; the joiner "或者" of the first row
        ' shows up as "or" between the two conditions in the expected expression.
        grid.Rows.Add("员工姓名", "包含", "管理", "或者")
        grid.Rows.Add("SYSBH", ">=", "100")
    End Sub

    <Fact>
    Public Sub AdvanceBuildsTheWhereExpressionOfItsRows()
        Dim strExp = Advance(Sub(f)
                                 TwoConditions(f)
                                 Ctl(Of Button)(f, "btnOk").PerformClick()
                             End Sub)
        ' The expected text names the field 員工姓名 rather than the 员工姓名 typed into the row, and
        ' quotes 100 as a literal.
        Assert.Equal("(員工姓名 like N'%管理%' or SYSBH>='100')", strExp)
        ' The built expression must also run as a where clause, matching exactly one employee.
        Assert.Equal(1L, CLng(Db.Scalar("select count(*) from employees where " & strExp)))
    End Sub

    <Fact>
    Public Sub AdvanceCancelledGivesNoExpression()
        Assert.Equal("", Advance(Sub(f)
                                     TwoConditions(f)
                                     Ctl(Of Button)(f, "btnCancel").PerformClick()
                                 End Sub))
    End Sub

    <Fact>
    Public Sub UsradvSavesATickedRightThatModInitGivesTheUser()
        ' User 201 (E201) belongs to group 5 (出纳), and two modules, 990110 and 990120, are added.
        Db.Load("INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (5, '05', '出纳', 0, 'F', 'T', 'F')",
                "INSERT INTO TBSYSUSER (GRPID, YHID, YHGH, YHNAM, YHBM, ISUSRTRT, ISGRPTRT) VALUES (5, 201, 'E201', '张三', '1', 0, 0)",
                "INSERT INTO tbsysmenusub (BH, MODNAM) VALUES (990110, '备用金'), (990120, '出纳余额')")
        ' As the login leaves it.
        sysUtils.pubConn.ConnectionString = "Provider=SQLOLEDB;Data Source=" & Db.Server & ";Password=SA;User ID=SA;Initial Catalog=JYFY1"
        sysUtils.pubStrTmp1 = "E201"
        Using frm As New ufrmUsradv, d As New Dialogs()
            frm.Show()
            Pump()
            Dim grid = Ctl(Of DataGridView)(frm, "dgvTrant")
            ' One row a module for the user's group.
            Assert.Equal(CInt(Db.Scalar("select count(*) from tbsysmenusub")), grid.Rows.Count)
            ' Only 出纳余额 is ticked, so after saving, ModInit gives T2 "1" for 990120 but "0" for
            ' 990110.
            Dim row = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("MODNAM").Value) = "出纳余额")
            Assert.Equal("出纳", row.Cells("GRPNAM").Value)
            row.Cells("SAV").Value = True
            Ctl(Of Button)(frm, "btnSav").PerformClick()
            Assert.Equal({"分配权限成功！"}, d.Messages)
        End Using
        ' The identity ModInit reads, set as a login for E201 would leave it, with pubEmpTrant
        ' "0".
        sysUtils.pubEmpId = "201" : sysUtils.pubEmpNo = "E201" : sysUtils.pubEmpTrant = "0"
        Dim hash As New Hashtable
        sysUtils.ModInit("990120", hash)
        Assert.Equal({"0", "1"}, {hash("T1"), hash("T2")})
        sysUtils.ModInit("990110", hash)
        Assert.Equal("0", hash("T2"))
    End Sub
End Class
