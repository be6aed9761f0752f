Imports System.Reflection
Imports RALBETRA

' The budget subjects module 200100 (ufrmyssyskm with its dialog ufrmYsbybm), opened from the
' menu as ufrmMain opens it; departments 管理部 (1) and 销售部 (2), 张三 (E200) in 销售部, and
' the accounting period July 2014.
Public Class BudgetSubjectTests
    Implements IDisposable

    ''' <summary>
    ''' Typed as ufrmyssyskm because the constructor casts what Program.Open returns; the cast fails
    ''' if the menu opens a different form.
    ''' </summary>
    Private frm As ufrmyssyskm

    ''' <summary>
    ''' Department 2 and its employee E200 are seeded before the program starts, so the screen opens
    ''' with both. The department test expects one line for each of departments 1 and 2.
    ''' </summary>
    Public Sub New()
        Db.Load("INSERT INTO departments (sysid, 部門編號, 部門名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (2, '2', N'销售部', 0, 'F', 'T', 'F')",
                "INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, 部門, DEPT, zzzt) VALUES (200, 'E200', N'张三', 'E200', 'E200', '', '2', N'销售部', N'在职')")
        Program.Start("SYS01")
        frm = CType(Program.Open("预算科目"), ufrmyssyskm)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ' The initialisation dialog's answer: the amount, the spending principle and control mode by
    ' their place in the lists, and for "two" the department.
    Private Function Params(amount As Decimal, Optional dept As Integer = 0) As Action(Of Form)
        ' SelectedIndex 1 and 2 give 遵守55%原则 and 超预算拒绝, as the saved line shows. cmbBM is set by
        ' value, so dept must be a department id that the list holds.
        Return Loaded(Sub(f)
                          Ctl(Of NumericUpDown)(f, "numJE").Value = amount
                          Ctl(Of ComboBox)(f, "cmbZCYZ").SelectedIndex = 1
                          Ctl(Of ComboBox)(f, "cmbKZFS").SelectedIndex = 2
                          Ctl(Of ComboBox)(f, "cmbBM").SelectedValue = CLng(dept)
                          Ctl(Of Button)(f, "btnOk").PerformClick()
                      End Sub)
    End Function

    Private Sub Click(name As String)
        Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty)
        Pump(50)
    End Sub

    Private Function Box(name As String) As Control
        Return Ctl(Of Control)(frm, name)
    End Function

    ''' <summary>
    ''' Reads a property of that name or, when there is none, a field, public or not. If neither
    ''' exists, GetField returns Nothing and the call fails.
    ''' </summary>
    Private Function Member(Of T)(name As String) As T
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p = frm.GetType.GetProperty(name, flags)
        Return CType(If(p IsNot Nothing, p.GetValue(frm), frm.GetType.GetField(name, flags).GetValue(frm)), T)
    End Function

    Private Function Rows(grid As String, col As String) As String()
        ' The new-row placeholder is excluded, and each cell is turned into text by
        ' sysUtils.readValue.
        Return Ctl(Of DataGridView)(frm, grid).Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) sysUtils.readValue(r.Cells(col).Value)).ToArray
    End Function

    Private Function Pop(tag As String) As List(Of String)
        ' The item is looked up before Run, so a missing tag fails outside the dialog scope.
        Dim item = Member(Of ContextMenuStrip)("cmsPop").Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = tag)
        Return Run(Sub() item.PerformClick())
    End Function

    Private Function Scalar(sql As String) As String
        Return sysUtils.readValue(Db.Scalar(sql))
    End Function

    ' Saves the new subject now on the screen under this name.
    Private Sub Save(name As String)
        Box("txtKMMC").Text = name
        ' The save must raise exactly the success message; any other message fails the assertion.
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
    End Sub

    ' Double-clicks the list row of the subject with this code.
    Private Sub OpenRow(code As String)
        Dim grid = Ctl(Of DataGridView)(frm, "dgvView")
        ' Making the code cell current decides which row the grid double-click opens.
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("KMBH").Value) = code).Cells("KMBH")
        Raise(grid, "OnDoubleClick", EventArgs.Empty)
        Pump(100)
    End Sub

    <Fact>
    Public Sub ANewSubjectIsNumberedAndSavedWithItsPeriodByYearQuarterOrMonth()
        ' The first subject of an empty table is numbered 0001.
        Assert.Equal("0001", Box("txtKMBH").Text)
        Assert.Equal({"管理费用", "销售费用"}, CType(Box("cmbTYPNAM"), ComboBox).Items.Cast(Of String))
        Save("差旅费")
        ' The first subject gets SYSBH 2. The default period stores HSWB N with the year 2014 in
        ' DWRATE; MEMO is the name, and YER is the period 201407.
        Assert.Equal("2|0001|差旅费|管理费用|N|2014|0.0000|0001|2|差旅费|201407", Scalar("SELECT CONCAT_WS('|', SYSBH, KMBH, KMMC, TYPNAM, HSWB, DWRATE, TMP5, PX1, PXID1, MEMO, YER) FROM TBYSSYSKM"))
        CType(Box("cmbHSWBMC"), ComboBox).SelectedItem = "季度预算"
        Save("差旅费")
        ' A quarterly budget stores J with DWRATE 20143: the year followed by quarter 3, the
        ' quarter holding July.
        Assert.Equal("J|20143", Scalar("SELECT CONCAT_WS('|', HSWB, DWRATE) FROM TBYSSYSKM"))
        CType(Box("cmbHSWBMC"), ComboBox).SelectedItem = "月度预算"
        Save("差旅费")
        ' A monthly budget stores Y with 201407. COUNT 1 shows that the three saves updated one
        ' subject instead of adding rows.
        Assert.Equal("Y|201407|1", Scalar("SELECT CONCAT_WS('|', HSWB, DWRATE, COUNT(*)) FROM TBYSSYSKM"))
    End Sub

    <Fact>
    Public Sub ASubjectWithoutANameIsRefused()
        Box("txtKMMC").Text = ""
        Assert.Equal({"预算科目名称是必填项目!"}, Run(Sub() Click("Button1")))
        ' The refused save wrote no row.
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM TBYSSYSKM"))
    End Sub

    <Fact>
    Public Sub AChildSubjectTakesItsParentsPathAndAParentWithChildrenKeepsItsPlace()
        Save("差旅费")
        Click("btnAdd")
        ' btnXsj opens the picker of parent subjects, and its first row, 0001, is taken.
        Run(Sub() Click("btnXsj"),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "dgvData")
                       g.CurrentCell = g.Rows(0).Cells("科目代号")
                       Ctl(Of Button)(f, "btnImp").PerformClick()
                   End Sub))
        ' The parent's code and name fill txtEXP1 and txtEXP2, and its SYSBH 2 fills txtEXP3.
        Assert.Equal({"0001", "差旅费", "2"}, {Box("txtEXP1").Text, Box("txtEXP2").Text, Box("txtEXP3").Text})
        Save("国内差旅")
        ' The child, SYSBH 3, gets 0002. TMP5 is 1 here against the parent's 0. Both levels fill
        ' PX1/PX2 and PXID1/PXID2, MEMO joins the names with an underscore, and EXP3 holds the
        ' parent's 2.
        Assert.Equal("0002|1.0000|0001|0002|2|3|差旅费_国内差旅|2", Scalar("SELECT CONCAT_WS('|', KMBH, TMP5, PX1, PX2, PXID1, PXID2, MEMO, EXP3) FROM TBYSSYSKM WHERE SYSBH=3"))
        ' Back clears the parent.
        Raise(Box("txtEXP1"), "OnKeyDown", New KeyEventArgs(Keys.Back))
        ' EXP3 goes back to 0, the value a subject without a parent carries.
        Assert.Equal({"", "", "0"}, {Box("txtEXP1").Text, Box("txtEXP2").Text, Box("txtEXP3").Text})
        ' The parent, which now has a child, cannot be moved under another subject.
        OpenRow("0001")
        Assert.Equal({"操作不符合规则:差旅费已存在下级科目,因此不得变更其上级科目！"}, Run(Sub() Click("btnXsj")))
    End Sub

    <Fact>
    Public Sub DepartmentBudgetsAreAddedOnceForEveryLowestDepartmentAndSavedUnderTheSubject()
        Save("差旅费")
        ' The second call with the same 5000 adds no line, so there is still one line for each
        ' department, 1 and 2. The subject total is 2 × 5000 = 10000.
        Run(Sub() Click("btnDept"), Params(5000))
        Run(Sub() Click("btnDept"), Params(5000))
        Assert.Equal({"1", "2"}, Rows("dgvMain", "KMBH"))
        Assert.Equal("10000", Val(Box("txtDAT02").Text).ToString)
        Save("差旅费")
        ' A line keeps the department code in KMBH, the subject's SYSBH 2 in EXP3 and its code in
        ' EXP1, the amount in DAT02, and subject_department in MEMO.
        Assert.Equal("0|1|1|5000.0000|遵守55%原则|超预算拒绝|差旅费_管理部|1.0000|0001|2014", Scalar("SELECT CONCAT_WS('|', TYPID, DAT07N, ISQMTH, DAT02, QTHSXM, EASYCODE, MEMO, TMP5, EXP1, DWRATE) FROM TBYSSYSXM WHERE EXP3=2 AND KMBH='1'"))
        ' The subject's DAT02 carries the sum of its two lines, 5000 + 5000.
        Assert.Equal("10000.0000|2", Scalar("SELECT CONCAT_WS('|', DAT02, (SELECT COUNT(*) FROM TBYSSYSXM)) FROM TBYSSYSKM WHERE SYSBH=2"))
    End Sub

    <Fact>
    Public Sub PersonalBudgetsAreAddedForThePeopleWithTheirDepartment()
        Save("差旅费")
        ' Only 张三's line is saved. It is coded by 員工編號, with SYSBH 200 in DAT07N and the
        ' department 2 in TYPID and TYPBH.
        Run(Sub() Click("btnPerson"), Params(800))
        Save("差旅费")
        Assert.Equal("E200|张三|2|2|销售部|200|0|800.0000", Scalar("SELECT CONCAT_WS('|', KMBH, KMMC, TYPID, TYPBH, TYPNAM, DAT07N, ISQMTH, DAT02) FROM TBYSSYSXM"))
    End Sub

    <Fact>
    Public Sub SingleBudgetsAreAddedForTheObjectsTickedInTheChosenDepartment()
        Save("差旅费")
        ' Params(300, 2) chooses 销售部. The second answer receives that department's objects, the
        ' department itself and E200, and ticks only E200 in col0.
        Run(Sub() Click("btnTwo"), Params(300, 2),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "dgvData")
                       Assert.Equal({"2", "E200"}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("对象编号").Value)))
                       g.Rows(1).Cells("col0").Value = True
                       Ctl(Of Button)(f, "btnImp").PerformClick()
                   End Sub))
        Save("差旅费")
        ' Only the ticked object is saved, with the dialog's 300.
        Assert.Equal("E200|2|200|0|300.0000", Scalar("SELECT CONCAT_WS('|', KMBH, TYPID, DAT07N, ISQMTH, DAT02) FROM TBYSSYSXM"))
    End Sub

    <Fact>
    Public Sub InitialisingNeedsASavedSubjectWithoutChildrenAndStopsWhenTheDialogIsCancelled()
        ' All four buttons refuse on the unsaved subject; btnGW has its own message about expense
        ' standards.
        Assert.Equal({"执行初始化预算以前先点击[存储]按钮保存当前科目!"}, Run(Sub() Click("btnDept")))
        Assert.Equal({"执行初始化预算以前先点击[存储]按钮保存当前科目!"}, Run(Sub() Click("btnPerson")))
        Assert.Equal({"执行初始化预算以前先点击[存储]按钮保存当前科目!"}, Run(Sub() Click("btnTwo")))
        Assert.Equal({"执行初始化报销标准以前先点击[存储]按钮保存当前费用科目!"}, Run(Sub() Click("btnGW")))
        Save("差旅费")
        ' Cancelling the dialog through DialogResult adds no line.
        Run(Sub() Click("btnPerson"), Sub(f) f.DialogResult = DialogResult.Cancel)
        Assert.Empty(Rows("dgvMain", "KMBH"))
        ' The inserted row's EXP3 2 makes it a child of the saved subject, and that alone blocks
        ' btnDept.
        Db.Exec("INSERT INTO TBYSSYSKM (SYSBH, KMBH, KMMC, EXP3) VALUES (3, '0002', N'国内差旅', 2)")
        Assert.Equal({"当前预算科目已经有下级科目,所以不能执行初始化预算对象的操作!"}, Run(Sub() Click("btnDept")))
    End Sub

    <Fact>
    Public Sub TickingALineApprovesItAndDeletingALineOrStandardTakesEffectOnSave()
        Save("差旅费")
        Run(Sub() Click("btnDept"), Params(5000))
        Click("btnGW")
        Dim lines = Ctl(Of DataGridView)(frm, "dgvMain")
        ' Ticking SHJG at once fills SHZT with 已审核 and SHGH with the user, SYS01.
        lines.Rows(0).Cells("SHJG").Value = True
        Assert.Equal({"已审核", "SYS01"}, {CStr(lines.Rows(0).Cells("SHZT").Value), CStr(lines.Rows(0).Cells("SHGH").Value)})
        ' The total still counts both lines until one is deleted and saved.
        Assert.Equal("10000", Val(Box("txtDAT02").Text).ToString)
        lines.CurrentCell = lines.Rows(1).Cells("KMBH")
        ' btnDelrow acts on the current row, here the second line. Like btnDelrow1 on the
        ' standards grid, it takes effect only on save.
        Click("btnDelrow")
        Dim posts = Ctl(Of DataGridView)(frm, "dgv1")
        posts.CurrentCell = posts.Rows(0).Cells("GWMC")
        Click("btnDelrow1")
        Save("差旅费")
        ' One line is left, and it is approved.
        Assert.Equal("1|1|已审核", Scalar("SELECT CONCAT_WS('|', COUNT(*), MAX(SHJG), MAX(SHZT)) FROM TBYSSYSXM"))
        Assert.Equal("职员", Scalar("SELECT GROUP_CONCAT(GWMC) FROM TBYSSYSBZ"))
        ' With no current cell, btnDelrow answers with a message instead of deleting.
        lines.CurrentCell = Nothing
        Assert.Equal({"请点击要删除的表格行(删除以后需要[存储]按钮才生效)"}, Run(Sub() Click("btnDelrow")))
    End Sub

    <Fact>
    Public Sub PostStandardsAreSeededOnceFromThePostListAndSaved()
        Save("差旅费")
        Click("btnGW")
        ' The second click adds nothing; the grid still holds one row for each post.
        Click("btnGW")
        Assert.Equal({"经理", "职员"}, Rows("dgv1", "GWMC"))
        Assert.Equal({"不确定", "不确定"}, Rows("dgv1", "JTGJ"))
        Ctl(Of DataGridView)(frm, "dgv1").Rows(0).Cells("ZSBZ").Value = 300
        Save("差旅费")
        ' ZSBZ 300 is saved for 经理 only, and BH holds the subject's SYSBH 2 on each standard.
        Assert.Equal("经理:300.0000:2,职员:0.0000:2", Scalar("SELECT GROUP_CONCAT(CONCAT_WS(':', GWMC, ZSBZ, BH) ORDER BY GWMC) FROM TBYSSYSBZ"))
        ' The post list opens in the code-table screen.
        Run(Sub() Click("btnGWLB"),
            Loaded(Sub(f)
                       ' Closing the code-table screen lets Run return.
                       Assert.Equal({"经理", "职员"}, Ctl(Of DataGridView)(f, "dgvData").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("colVAL").Value)))
                       f.Close()
                   End Sub))
    End Sub

    <Fact>
    Public Sub ApprovingASubjectLocksItsInitialisationAndItsDeletionUntilUndone()
        Save("差旅费")
        ' Button5 shows the menu, and Pop("A") approves: SHJG becomes 1 and SHGH the user.
        Click("Button5")
        Pop("A")
        Assert.Equal("已审核|1|SYS01", Scalar("SELECT CONCAT_WS('|', SHZT, SHJG, SHGH) FROM TBYSSYSKM"))
        For Each b In {"btnTwo", "btnDept", "btnPerson", "btnDelrow", "btnXsj"}
            ' The button name is passed as the message, so a failure names the button.
            Assert.False(Box(b).Enabled, b)
        Next
        ' Reopening the approved subject still leaves btnDept disabled, and its delete is refused.
        OpenRow("0001")
        Assert.False(Box("btnDept").Enabled)
        Assert.Equal({"确定要删除？", "操作违规:删除操作未能完成!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        ' Button6 with item E undoes the approval and enables initialisation again.
        Click("Button6")
        Pop("E")
        Assert.Equal("未审核|0", Scalar("SELECT CONCAT_WS('|', SHZT, SHJG) FROM TBYSSYSKM"))
        Assert.True(Box("btnDept").Enabled)
    End Sub

    <Fact>
    Public Sub DeletingASubjectDeletesItsBudgetLines()
        Save("差旅费")
        Run(Sub() Click("btnDept"), Params(5000))
        Save("差旅费")
        Assert.Equal({"确定要删除？", "已经完成删除!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        ' Both counts are zero: the subject's lines go with it.
        Assert.Equal("0|0", Scalar("SELECT CONCAT_WS('|', (SELECT COUNT(*) FROM TBYSSYSKM), (SELECT COUNT(*) FROM TBYSSYSXM))"))
    End Sub

    <Fact>
    Public Sub TheCategoryTreeShowsTheSubjectsOfTheChosenCategory()
        Save("差旅费")
        Click("btnAdd")
        CType(Box("cmbTYPNAM"), ComboBox).SelectedItem = "销售费用"
        Save("广告费")
        Dim tree = Ctl(Of TreeView)(frm, "tvData")
        ' The root's children are the categories; each subject sits under the one chosen in
        ' cmbTYPNAM.
        Assert.Equal({"[01]管理费用", "[02]销售费用"}, tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        tree.SelectedNode = tree.Nodes(0).Nodes(1)
        Pump(50)
        ' Selecting a category lists only its subjects, and selecting the root lists all of them.
        Assert.Equal({"0002"}, Rows("dgvView", "KMBH"))
        tree.SelectedNode = tree.Nodes(0)
        Pump(50)
        Assert.Equal({"0001", "0002"}, Rows("dgvView", "KMBH"))
    End Sub
End Class
