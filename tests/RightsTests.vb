Imports System.Reflection

' Departments, user groups and the groups' members and rights (ufrmDept, ufrmTrant, ufrmMytrant),
' opened from the 系统管理 menu as SYS01, and what the rights given there let a member do.
Public Class RightsTests
    Implements IDisposable

    ''' <summary>
    ''' Seeds group 5 (code '05') with no subgroups, the serving employees E200 and E201 in
    ''' department 1, and one tbysdept row with ISUP 0 so a test can see it turn to 1; then signs in
    ''' as SYS01, so every test starts from these rows as the administrator.
    ''' </summary>
    Public Sub New()
        Db.Load("INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (5, '05', N'出纳', 0, 'F', 'T', 'F')",
                "INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, 部門, DEPT, PwdValidDays, zzzt) VALUES " &
                "(200, 'E200', N'张三', 'E200', 'E200', 'pw', '1', N'管理部', 1, N'在职'), (201, 'E201', N'李四', 'E201', 'E201', 'pw', '1', N'管理部', 1, N'在职')",
                "INSERT INTO tbysdept (SYSID, SUBID, LEV, ISUP) VALUES (0, 0, 0, 0)")
        Program.Start("SYS01")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ''' <summary>
    ''' Finds the control by name with Ctl and raises its OnClick through Raise, which works for any
    ''' Control type, not only buttons.
    ''' </summary>
    Private Shared Sub Click(frm As Control, name As String)
        Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty)
    End Sub

    ' Clicks an item of the window's menus (tsmi1 增加同级, tsmi2 增加下级 / 不选多行(列), ...).
    Private Shared Sub Menu(frm As Form, name As String)
        ' The item is read by reflection as an instance property, public or not, of the form's own
        ' type; PerformClick then runs its Click handlers as a user's click would.
        CType(frm.GetType.GetProperty(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), ToolStripItem).PerformClick()
    End Sub

    ' Selects the tree node named "[code]name".
    Private Shared Function Pick(frm As Form, name As String) As TreeNode
        ' Walks the whole tree depth first, parents before their children, so the first node in
        ' that order whose text matches is the one selected.
        Dim tv = Ctl(Of TreeView)(frm, "tvData")
        Dim nodes As New List(Of TreeNode)
        ' The lambda calls walk through the captured variable, which holds the lambda itself by
        ' the time it runs, so each node's child collection is walked in turn.
        Dim walk As Action(Of TreeNodeCollection) = Sub(c)
                                                        For Each n As TreeNode In c
                                                            nodes.Add(n) : walk(n.Nodes)
                                                        Next
                                                    End Sub
        walk(tv.Nodes)
        ' The "]" anchors the match to the whole name after the code: "[3]华东区" matches 华东区, but
        ' "]部" does not match "[2]销售部". With no match, SelectedNode becomes Nothing and Nothing is
        ' returned, which the group test relies on after a delete.
        tv.SelectedNode = nodes.FirstOrDefault(Function(n) n.Text.EndsWith("]" & name))
        Return tv.SelectedNode
    End Function

    ' Types the name and saves, answering No to "continue adding?".
    Private Shared Sub Save(frm As Form, name As String)
        Ctl(Of TextBox)(frm, "txtNam").Text = name
        ' Every prompt shown while Button1 runs is answered No, so the form does not stay ready to
        ' add another.
        Using d As New Dialogs(Dialogs.No)
            Click(frm, "Button1")
        End Using
    End Sub

    <Fact>
    Public Sub DepartmentsAreAddedAsChildOrSiblingAndRenamed()
        Dim frm = Program.Open("部门设置")
        ' Shown readies a child of the root.
        Save(frm, "销售部")
        Pick(frm, "销售部")
        ' tsmi2 readies a child of the picked node, so 华东区 gets preid 2 and level 2.
        Menu(frm, "tsmi2") : Save(frm, "华东区")
        ' The sibling is of the picked 销售部, not of 华东区 just saved, as the expected row 4|0|1
        ' shows.
        Menu(frm, "tsmi1") : Save(frm, "财务部")
        Pick(frm, "财务部")
        ' With a node picked and no menu chosen, saving renames it in place: sysid 4 keeps its row
        ' and only 部門名稱 changes.
        Save(frm, "财务中心")
        ' sysid>1 leaves out the root 0 and the seeded department 1. Fields are
        ' sysid|preid|level|tmphas|name; only 销售部 has a child, so only it has tmphas T.
        Assert.Equal("2|0|1|T|销售部,3|2|2|F|华东区,4|0|1|F|财务中心",
                     Db.Scalar("select group_concat(concat(sysid,'|',preid,'|',部門級別,'|',tmphas,'|',部門名稱) order by sysid) from departments where sysid>1"))
        ' Tree nodes read "[sysid]name", and a child node sits under its parent's node.
        Assert.Equal("[3]华东区", Pick(frm, "华东区").Text)
        Assert.Equal("[2]销售部", Pick(frm, "华东区").Parent.Text)
        Assert.Equal("[4]财务中心", Pick(frm, "财务中心").Text)
        ' The budget reports' department hierarchy is marked for the rebuild.
        Assert.Equal(1S, Db.Scalar("select isup from tbysdept"))
    End Sub

    <Fact>
    Public Sub ALeafIsDeletedButNeitherTheRootNorANameGivenTwice()
        Dim frm = Program.Open("部门设置")
        Ctl(Of TextBox)(frm, "txtNam").Text = "管理部"
        ' Saving a name already present fails with an exception whose inner message contains
        ' "Duplicate", and no row is added: the count stays at the root and 管理部.
        Assert.Contains("Duplicate", Assert.ThrowsAny(Of Exception)(Sub() Click(frm, "Button1")).InnerException.Message)
        Assert.Equal(2L, Db.Scalar("select count(*) from departments"))

        Pick(frm, "管理部")
        ' The delete prompt is answered Yes, so the leaf 管理部 is removed; the root alone remains
        ' with tmphas F.
        Using d As New Dialogs(Dialogs.Yes)
            Click(frm, "Button2")
        End Using
        Assert.Equal("0|F", Db.Scalar("select group_concat(concat(sysid,'|',tmphas)) from departments"))
        Pick(frm, "公司")
        ' Dialogs with no answers only collects the message; the root refuses deletion and the
        ' count stays at 1.
        Using d As New Dialogs()
            Click(frm, "Button2")
            Assert.Equal({"根节点不允许删除！"}, d.Messages)
        End Using
        Assert.Equal(1L, Db.Scalar("select count(*) from departments"))
    End Sub

    <Fact>
    Public Sub GroupsAreAddedWithTheSuperRightFlagAndDeletedSoftlyButNotTheAdministrators()
        Dim frm = Program.Open("用户分组")
        Pick(frm, "出纳")
        Menu(frm, "tsmi2")
        ' chkStore ticked gives the new group isck T.
        Ctl(Of CheckBox)(frm, "chkStore").Checked = True
        Save(frm, "审核")
        ' The new group gets sysid 6 under 出纳, whose code 05 is read through the join, and the
        ' parent's tmphas turns T because it now has a child.
        Assert.Equal("6|05|T|T", Db.Scalar("select concat(g.sysid,'|',p.群組編號,'|',g.isck,'|',p.tmphas) from groups g join groups p on p.sysid=g.preid where g.群組名稱='审核'"))

        Pick(frm, "审核")
        Using d As New Dialogs(Dialogs.Yes)
            Click(frm, "Button2")
        End Using
        ' The delete is soft: row 6 stays with avaid F, and the parent's tmphas goes back to F.
        Assert.Equal("F|F", Db.Scalar("select concat(g.avaid,'|',p.tmphas) from groups g join groups p on p.sysid=g.preid where g.sysid=6"))
        ' The unavailable group is no longer in the tree, so Pick finds nothing.
        Assert.Null(Pick(frm, "审核"))

        Pick(frm, "系统管理员")
        Using d As New Dialogs(Dialogs.Yes)
            Click(frm, "Button2")
            ' The confirmation is asked before the refusal, so Yes is given and still nothing is
            ' deleted; group 1 keeps avaid T.
            Assert.Equal({"是否确定要删除？", "不能删除管理员组！"}, d.Messages)
        End Using
        Assert.Equal("T", Db.Scalar("select avaid from groups where sysid=1"))
    End Sub

    <Fact>
    Public Sub WithNoGroupsTheFirstOneSavedIsTheRoot()
        Db.Exec("DELETE FROM groups")
        Dim frm = Program.Open("用户分组")
        ' Shown readies the root.
        Save(frm, "全部群组")
        ' On an empty table the first group saved gets sysid 0 and preid 0.
        Assert.Equal("0|0|全部群组", Db.Scalar("select group_concat(concat(sysid,'|',preid,'|',群組名稱)) from groups"))
        Assert.Equal("[0]全部群组", Pick(frm, "全部群组").Text)
    End Sub

    <Fact>
    Public Sub MembersArePickedAndTheTickedOnesDeletedButNeverSYS01()
        Dim frm = Program.Open("用户权限")
        Pick(frm, "出纳")
        ' The picker's work is queued with BeginInvoke so that it runs on the picker's message
        ' loop after the answering callback returns: every row whose 員工編號 starts with "E" is
        ' ticked in col0 and btnImp imports them.
        Using d As New Dialogs(Sub(f) f.BeginInvoke(Sub()
                                                        For Each r As DataGridViewRow In Ctl(Of DataGridView)(f, "dgvData").Rows
                                                            r.Cells("col0").Value = CStr(r.Cells("員工編號").Value).StartsWith("E")
                                                        Next
                                                        Raise(Ctl(Of Button)(f, "btnImp"), "OnClick", EventArgs.Empty)
                                                    End Sub))
            Click(frm, "Button7")
        End Using
        ' Both imported employees join group 5 with department 1, their own rights off (isusrtrt
        ' 0) and the group's on (isgrptrt 1).
        Assert.Equal("E200|张三|1|0|1,E201|李四|1|0|1", Db.Scalar("select group_concat(concat(yhgh,'|',yhnam,'|',yhbm,'|',isusrtrt,'|',isgrptrt) order by yhgh) from tbsysuser where grpid=5"))

        Dim users = Ctl(Of DataGridView)(frm, "dgvUser")
        ' 高级 opens the current member's own rights.
        users.CurrentCell = users.Rows(0).Cells("YHGH")
        Dim adv As Form = Nothing
        Using d As New Dialogs(Sub(f)
                                   adv = f
                                   f.Close()
                               End Sub)
            ' The answer records the window 高级 opens and closes it at once, so Button1's click
            ' returns.
            Click(frm, "Button1")
        End Using
        Assert.IsType(Of ufrmUsradv)(adv)
        ' The current member reaches ufrmUsradv through sysUtils.pubStrTmp1, which holds that
        ' row's YHGH.
        Assert.Equal(CStr(users.Rows(0).Cells("YHGH").Value), sysUtils.pubStrTmp1)

        ' Only rows with tempCheck ticked are deleted by Button5, after its confirmation is
        ' answered Yes.
        users.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("YHGH").Value) = "E200").Cells("tempCheck").Value = True
        Using d As New Dialogs(Dialogs.Yes)
            Click(frm, "Button5")
        End Using
        Assert.Equal("E201", Db.Scalar("select group_concat(yhgh) from tbsysuser where grpid=5"))
        ' The only member's 组权限, cleared in the list read again, is saved with 存储.
        Pick(frm, "系统管理员")
        Pick(frm, "出纳")
        users.CurrentCell = users.Rows(0).Cells("ISGRPTRT")
        ' The check box is changed through its editing cell between BeginEdit and EndEdit, as a
        ' click would change it, rather than by setting Value.
        users.BeginEdit(False)
        CType(users.CurrentCell, IDataGridViewEditingCell).EditingCellFormattedValue = False
        users.EndEdit()
        Click(frm, "Button6")
        Assert.Equal(False, Db.Scalar("select isgrptrt from tbsysuser where grpid=5"))

        Pick(frm, "系统管理员")
        ' Row 0 of the administrators' list is SYS01, ticked for deletion.
        Ctl(Of DataGridView)(frm, "dgvUser").Rows(0).Cells("tempCheck").Value = True
        Using d As New Dialogs(Dialogs.Yes)
            Click(frm, "Button5")
            ' Message 0 is the confirmation; message 1 is the refusal, and SYS01 stays in group 1.
            Assert.Equal("不能删除管理员SYS01", d.Messages(1))
        End Using
        Assert.Equal("SYS01", Db.Scalar("select group_concat(yhgh) from tbsysuser where grpid=1"))
    End Sub

    ' The tick menu sets the selected rows (row mode) or every row; refresh reloads what is saved;
    ' a subsystem shows only its modules.
    <Fact>
    Public Sub TheTickMenuSetsRowsOrTheGridAndTheSubsystemNarrowsIt()
        Dim frm = Program.Open("用户权限")
        Pick(frm, "出纳")
        Dim grid = Ctl(Of DataGridView)(frm, "DataGridView1")
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "部门设置")
        ' Each row is a module whose name is in cell 0, followed by 22 rights check boxes in cells
        ' 1 to 22; ticks writes them as a 22-character string of 1s and 0s.
        Dim ticks As Func(Of DataGridViewRow, String) = Function(r) String.Concat(Enumerable.Range(1, 22).Select(Function(i) If(CBool(r.Cells(i).Value), "1", "0")))
        row.Selected = True
        ' tsmi1 ticks every right of the selected row and tsmi3 clears them; tsmi8 ticks the whole
        ' grid and tsmi9 clears it.
        Menu(frm, "tsmi1")
        Assert.Equal(New String("1"c, 22), ticks(row))
        Menu(frm, "tsmi3")
        Assert.Equal(New String("0"c, 22), ticks(row))
        Menu(frm, "tsmi8")
        Assert.True(grid.Rows.Cast(Of DataGridViewRow).All(Function(r) ticks(r) = New String("1"c, 22)))
        Menu(frm, "tsmi9")
        Assert.True(grid.Rows.Cast(Of DataGridViewRow).All(Function(r) ticks(r) = New String("0"c, 22)))
        Menu(frm, "tsmi8")
        ' Button12 reloads from the database; nothing was saved for group 5, so all of tsmi8's
        ' ticks are gone.
        Click(frm, "Button12")
        Assert.True(grid.Rows.Cast(Of DataGridViewRow).All(Function(r) ticks(r) = New String("0"c, 22)))

        Ctl(Of ComboBox)(frm, "ComboBox1").SelectedItem = "系统管理"
        ' Choosing the subsystem 系统管理 leaves only the modules with dirbh 90; both lists are sorted
        ' ordinally so that row order does not matter.
        Assert.Equal(CStr(Db.Scalar("select group_concat(modnam) from tbsysmenusub where dirbh=90")).Split(","c).OrderBy(Function(t) t, StringComparer.Ordinal),
                     grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).OrderBy(Function(t) t, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub ARightTakenInTheGridIsMissingInTheModuleTheMemberOpensAfterwards()
        ' E200 is in group 5 with own rights off and the group's on, and the group may add, save,
        ' delete and open module 10100.
        Db.Exec("INSERT INTO tbsysuser (GRPID, YHID, YHGH, YHNAM, ISUSRTRT, ISGRPTRT) VALUES (5, 200, 'E200', N'张三', 0, 1)")
        Db.Exec("INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, NEW, SAV, DEL, `SHOW`) VALUES (1, 5, 0, 10100, 1, 1, 1, 1)")
        Dim frm = Program.Open("用户权限")
        Pick(frm, "出纳")
        Dim grid = Ctl(Of DataGridView)(frm, "DataGridView1")
        ' The group's rows, one per module, are added on picking it; the grid shows the module names.
        Assert.Equal(CInt(Db.Scalar("select count(*) from tbsysmenusub")), grid.Rows.Count)
        Assert.Contains("部门设置", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))

        ' Column mode: 不选多行(列) clears the selected column (DEL, right T3) in every row.
        Dim rb2 = Ctl(Of RadioButton)(frm, "rb2")
        rb2.Checked = True
        ' Setting Checked alone is not relied on: OnClick is raised too, so the form switches to
        ' column mode.
        Raise(rb2, "OnClick", EventArgs.Empty)
        grid.Columns("DEL").Selected = True
        Menu(frm, "tsmi2")
        Using d As New Dialogs()
            ' Button11 saves the grid's rights for the group.
            Click(frm, "Button11")
            Assert.Equal({"分配权限成功！"}, d.Messages)
        End Using
        ' Of new, save, delete and show, only delete was cleared.
        Assert.Equal("1101", Db.Scalar("select concat(new,sav,del,`show`) from tbsystrant where isgrp=1 and grpusrid=5 and modbh=10100"))

        ' The member sees only the module the group may open, and may add and save but not delete.
        Program.Start("E200", "pw")
        Assert.Null(Program.MenuItem("用户分组"))
        Assert.Null(Program.MenuItem("用户权限"))
        Dim dept = Program.Open("部门设置")
        ' btnAdd and Button1 follow the add and save rights and stay enabled; Button2 follows the
        ' delete right just taken away.
        Assert.Equal({True, True, False}, {"btnAdd", "Button1", "Button2"}.Select(Function(b) Ctl(Of Button)(dept, b).Enabled))
    End Sub
End Class
