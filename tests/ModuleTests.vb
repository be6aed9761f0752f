Imports System.Reflection
Imports RALBETRA

' The module screens' jobs (ufrmTabOne with ufrmClient) on the customers module 110100, opened
' from the menu as ufrmMain opens it; customer 0001 甲公司 has one contact.
Public Class ModuleTests
    Implements IDisposable

    Private frm As ufrmClient

    Public Sub New()
        ' E200's group 5 gets only NEW, SAV and SHOW on module 110100, so delete, approval, print
        ' and log stay closed to that user.
        Db.Load("INSERT INTO Customers (SYSBH, 客戶編號, 客戶簡稱, 客戶全稱, 電話, 傳真, 開始日期, SH_CHKSTATE, BLSTATE, 稅率, 每月結帳日, 次月對帳日, 支付日, 天, 信用額度, YED, XYTS) " &
                "VALUES (1, '0001', N'甲公司', N'甲公司全称', '111', '112', '2014-07-01', N'未审核', N'正常', 0, 0, 0, 0, 0, 0, 0, 0)",
                "INSERT INTO CUSTDET1 (BH, NAM, ZW) VALUES (1, N'赵六', N'经理')",
                "INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, 部門, DEPT, zzzt) VALUES (200, 'E200', N'张三', 'E200', 'E200', 'pw', '1', N'管理部', N'在职')",
                "INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (5, '05', N'业务', 0, 'F', 'T', 'F')",
                "INSERT INTO tbsysuser (GRPID, YHID, YHGH, YHNAM, ISUSRTRT, ISGRPTRT) VALUES (5, 200, 'E200', N'张三', 0, 1)",
                "INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, NEW, SAV, `SHOW`) VALUES (1, 5, 0, 110100, 1, 1, 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    Private Sub Open(Optional user As String = "SYS01", Optional pwd As String = "")
        Program.Start(user, pwd)
        ' The module opens through its menu caption, as the main window opens it.
        frm = CType(Program.Open("客户资料"), ufrmClient)
    End Sub

    Private Sub Click(name As String)
        Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty)
        ' Pump(50) gives messages posted by the click time to run before the test continues.
        Pump(50)
    End Sub

    Private Function Box(name As String) As Control
        Return Ctl(Of Control)(frm, name)
    End Function

    Private Function Member(Of T)(name As String) As T
        ' VB exposes WithEvents controls as properties and other members as fields, so the
        ' property is looked up first and the field is the fallback.
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
        Dim p = frm.GetType.GetProperty(name, flags)
        Return CType(If(p IsNot Nothing, p.GetValue(frm), frm.GetType.GetField(name, flags).GetValue(frm)), T)
    End Function

    ' Opens the grid's menu as a right click does (Mono sets the menu's source control only then).
    Private Function RightClick(grid As DataGridView) As ContextMenuStrip
        Dim menu = Member(Of ContextMenuStrip)("cmsMenu")
        ' SetSourceControl is non-public; calling it lets handlers that read the menu's
        ' SourceControl find the grid.
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(menu, {grid})
        menu.Show(grid, Point.Empty)
        Return menu
    End Function

    Private Function Grid() As DataGridView
        Return Ctl(Of DataGridView)(frm, "dgvView")
    End Function

    ' Double-clicks the grid row of the customer with this code.
    Private Sub OpenRow(code As String)
        ' First throws if no row carries the code, failing the test at once.
        Dim row = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("客戶編號").Value) = code)
        DoubleClickCell(Grid, row.Cells("客戶簡稱"))
    End Sub

    Private Function Rows(grid As DataGridView, col As String) As String()
        ' The grid's blank new row is skipped; each cell goes through sysUtils.readValue and comes
        ' back as text.
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) sysUtils.readValue(r.Cells(col).Value)).ToArray
    End Function

    ' Clicks the item of the approval pop-up menu with this tag.
    Private Function Pop(tag As String) As List(Of String)
        ' The approval items are found by Tag, e.g. "A" for the first step and "E" to withdraw it;
        ' Run returns the messages the click shows.
        Dim item = Member(Of ContextMenuStrip)("cmsPop").Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = tag)
        Return Run(Sub() item.PerformClick())
    End Function

    Private Sub Fill(name As String, phone As String)
        Box("TextBox2").Text = name
        Box("TextBox9").Text = phone
        ' The fax is the phone plus "9", so phone "221" gives fax "2219", distinct from the seeded
        ' 111 and 112.
        Box("TextBox10").Text = phone & "9"
    End Sub

    Private Function Scalar(sql As String) As String
        ' Going through readValue turns numeric results such as COUNT(*) into text.
        Return sysUtils.readValue(Db.Scalar(sql))
    End Function

    <Fact>
    Public Sub OpeningShowsTheCustomersAndANewNumberedRecord()
        Open()
        Assert.Equal("客户资料", frm.Text)
        Assert.Equal({"0001"}, Rows(Grid, "客戶編號"))
        ' A new record is ready: the next code by getNumber, the user as creator, steps at their start.
        Assert.Equal({"0002", "SYS01", "未审核", "正常"}, {Box("txtBH").Text, Box("TextBox38").Text, Box("TextBox30").Text, Box("TextBox35").Text})
        ' The number is given by the form, not typed.
        Assert.True(CType(Box("txtBH"), TextBox).ReadOnly)
        Assert.Equal({"A", "B", "C"}, CType(Box("ComboBox2"), ComboBox).Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SaveWritesANewCustomerWithTheNextIdAndLogsIt()
        Open()
        Fill("乙公司全称", "221")
        ' Typing the full name fills the short name: 乙公司全称 becomes 乙公司全.
        Assert.Equal("乙公司全", Box("txtJC").Text)
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' After the first save the label shows the new SYSBH, 2, the next after the seeded 1.
        Assert.Equal("2", Member(Of Label)("lbSysbh").Text)
        ' The saved row takes the type A, first of ComboBox2's items, and 允許出貨 0.
        Assert.Equal("0002|乙公司全|221|SYS01|未审核|A|0", Scalar("SELECT CONCAT_WS('|', 客戶編號, 客戶簡稱, 電話, CJR, SH_CHKSTATE, 客戶類別, 允許出貨) FROM Customers WHERE SYSBH=2"))
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM tbsysevent WHERE BH=110100 AND SYSBH=2 AND SHTYP='[编辑->保存]'"))
        ' Saved again it is changed, not added.
        Box("TextBox13").Text = "北京路1号"
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' The save also copies the company address into 送貨地址.
        Assert.Equal("北京路1号|北京路1号", Scalar("SELECT CONCAT_WS('|', 公司地址, 送貨地址) FROM Customers WHERE SYSBH=2"))
        ' The count stays 2 because lbSysbh is no longer 0 and the record is updated.
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM Customers"))
    End Sub

    <Fact>
    Public Sub SaveRefusesMissingFieldsRepeatedPhonesAndBlankRequiredColumns()
        Open()
        Fill("乙公司全称", "")
        ' An empty phone, and so an empty fax, refuses the save.
        Assert.Equal({"客户编号、名称、简称、电话、传真必填！"}, Run(Sub() Click("Button1")))
        Fill("乙公司全称", "111")
        Box("TextBox10").Text = "112"
        ' Phone 111 and fax 112 both match customer 0001, and lbSysbh still 0 shows nothing was
        ' written.
        Assert.Equal({"客户档案中相同电话号码或传真号码的资料已经存在，不能重复建档！"}, Run(Sub() Click("Button1")))
        Assert.Equal("0", Member(Of Label)("lbSysbh").Text)
        ' A column its format makes required (yellow) must be filled.
        Db.Exec("INSERT INTO tbsysformat (MODBH, TABNAM, GRDNAM, EMPNO, COLNAM, ISMUST) VALUES (110100, 'Customers', 'dgvView', '', '客戶英名', 1)")
        Open()
        Fill("乙公司全称", "221")
        Assert.Equal(Color.Yellow, Box("TextBox5").BackColor)
        Assert.Equal({"有必填项目尚未填写！(默认黄色背景为必填项目)"}, Run(Sub() Click("Button1")))
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM Customers"))
    End Sub

    <Fact>
    Public Sub OpeningARowShowsItAndItsContactsAndCopyMakesANewCustomerWithThem()
        Open()
        OpenRow("0001")
        Assert.Equal({"1", "0001", "甲公司全称", "111"}, {Member(Of Label)("lbSysbh").Text, Box("txtBH").Text, Box("TextBox2").Text, Box("TextBox9").Text})
        Assert.Equal({"赵六"}, Rows(Ctl(Of DataGridView)(frm, "dgvLXR"), "NAM"))
        ' The copy starts a new record with SYSBH 0 and number 0002 but keeps the shown contact.
        Click("btnCopynow")
        Assert.Equal({"0", "0002"}, {Member(Of Label)("lbSysbh").Text, Box("txtBH").Text})
        Fill("甲公司全称", "331")
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' The contact is copied to customer 2 while the original's row stays, so CUSTDET1 holds 2
        ' rows.
        Assert.Equal("赵六|1|2", Scalar("SELECT CONCAT_WS('|', GROUP_CONCAT(NAM), COUNT(*)) FROM CUSTDET1 WHERE BH=2") & "|" & Scalar("SELECT COUNT(*) FROM CUSTDET1"))
    End Sub

    <Fact>
    Public Sub ContactAndCompetitorRowsAreSavedWithTheCustomerAndDropped()
        Open()
        Fill("乙公司全称", "221")
        ' Two contacts and a competitor typed into the new customer's empty grids.
        Dim lxr = Ctl(Of DataGridView)(frm, "dgvLXR")
        For Each nam In {"钱七", "孙八"}
            ' Each name goes into the grid's new row, adding one contact per pass.
            TypeCell(lxr, lxr.NewRowIndex, "NAM", nam)
        Next
        ' Down twice from the last: the row below is left untyped and not kept.
        Raise(lxr, "OnKeyDown", New KeyEventArgs(Keys.Down))
        Raise(lxr, "OnKeyDown", New KeyEventArgs(Keys.Down))
        Member(Of TabControl)("tabDet1").SelectedIndex = 1
        Dim rivals = Ctl(Of DataGridView)(frm, "dgvDS")
        ' Reading Handle creates the window of the grid on the tab just selected.
        Assert.NotEqual(IntPtr.Zero, rivals.Handle)
        TypeCell(rivals, rivals.NewRowIndex, "NAM", "丁公司")
        Member(Of TabControl)("tabDet1").SelectedIndex = 0
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' CUSTDET1 counts 3, the two new contacts plus customer 1's seeded one; the competitor is
        ' CUSTDET2's only row.
        Assert.Equal("钱七,孙八|丁公司|3|1", Scalar("SELECT CONCAT_WS('|', (SELECT GROUP_CONCAT(NAM ORDER BY SYSBH) FROM CUSTDET1 WHERE BH=2), (SELECT GROUP_CONCAT(NAM) FROM CUSTDET2 WHERE BH=2), (SELECT COUNT(*) FROM CUSTDET1), (SELECT COUNT(*) FROM CUSTDET2))"))
        ' Opened again, the customer shows them; 删除当前表格行 drops the current contact and the
        ' save deletes it.
        OpenRow("0002")
        Assert.Equal({"钱七", "孙八"}, Rows(lxr, "NAM"))
        ' The current cell picks the first contact for btnDelnow.
        lxr.CurrentCell = lxr.Rows(0).Cells("NAM")
        Click("btnDelnow")
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        Assert.Equal("孙八", Scalar("SELECT GROUP_CONCAT(NAM) FROM CUSTDET1 WHERE BH=2"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheCustomerWithItsDetailsAndLogsIt()
        Open()
        OpenRow("0001")
        ' Dialogs.Yes answers the delete question.
        Assert.Equal({"确定要删除？", "已经完成删除!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        ' The customer, its contact and none of customer 1's details remain, and one delete event
        ' is logged.
        Assert.Equal("0|0|1", Scalar("SELECT CONCAT_WS('|', (SELECT COUNT(*) FROM Customers), (SELECT COUNT(*) FROM CUSTDET1), (SELECT COUNT(*) FROM tbsysevent WHERE SHTYP='[编辑->删除]' AND SYSBH=1))"))
        Assert.Empty(Rows(Grid, "客戶編號"))
        ' After deletion the form goes back to a new record, SYSBH 0.
        Assert.Equal("0", Member(Of Label)("lbSysbh").Text)
    End Sub

    <Fact>
    Public Sub AUserWithoutTheRightsCannotDeleteApproveOrPrint()
        Open("E200", "pw")
        OpenRow("0001")
        ' Only saving stays open, matching the NEW and SAV rights seeded for group 5.
        Assert.True(Box("Button1").Enabled)
        Assert.False(Box("Button2").Enabled)
        Assert.False(Box("Button4").Enabled)
        Assert.False(Box("Button5").Enabled)
        Assert.False(Box("btnLook").Enabled)
    End Sub

    <Fact>
    Public Sub ApprovalStepsSetAndClearTheirFieldsAndAnApprovedCustomerIsLocked()
        Open()
        OpenRow("0001")
        Click("Button5")
        ' Button5 opens the step menu, listing only the visible steps.
        Assert.Equal({"审核", "冻结信用"}, Member(Of ContextMenuStrip)("cmsPop").Items.Cast(Of ToolStripItem).Where(Function(i) i.Visible).Select(Function(i) i.Text))
        ' The step names no procedure: its message says the step is done.
        Assert.Equal({"操作已经成功！"}, Pop("A"))
        ' Approval writes the state, the approver's name and the approver's account.
        Assert.Equal("已审核|管理员|SYS01", Scalar("SELECT CONCAT_WS('|', SH_CHKSTATE, SH_NAM1, SH_GH1) FROM Customers WHERE SYSBH=1"))
        Assert.Equal({"已审核", "管理员"}, {Box("TextBox30").Text, Box("TextBox31").Text})
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM tbsysevent WHERE SHTYP='[处理->审核]' AND SYSBH=1"))
        ' The step's condition refuses a second approval; its limits refuse changes and deletion.
        Assert.Equal({"处理被取消:违背操作规则！"}, Pop("A"))
        Assert.Equal({"操作失败,本笔资料不允许被修改和存储！"}, Run(Sub() Click("Button1")))
        Assert.Equal({"确定要删除？", "操作违规:删除操作未能完成!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        ' Button6 opens the reverse-step menu; "E" withdraws the approval and clears its fields.
        Click("Button6")
        Pop("E")
        Assert.Equal("未审核||", Scalar("SELECT CONCAT_WS('|', SH_CHKSTATE, SH_NAM1, SH_GH1) FROM Customers WHERE SYSBH=1"))
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM tbsysevent WHERE SHTYP='[反处理->反审核]' AND SYSBH=1"))
    End Sub

    ' Customers 0002 and 0003; saved queries for SYS01: the first page (up to mid-August), a
    ' favourite (甲类) and a restriction that hides 0003.
    Private Sub MoreCustomers()
        ' 0001 started on 2014-07-01, 0002 on 2014-08-10 and 0003 on 2014-08-20, around the first
        ' page's cutoff of 2014-08-15.
        Db.Exec("INSERT INTO Customers (SYSBH, 客戶編號, 客戶簡稱, 電話, 開始日期) VALUES (2, '0002', N'乙公司', '221', '2014-08-10'), (3, '0003', N'丙公司', '331', '2014-08-20')")
        Db.Exec("INSERT INTO tbsysfind (MODBH, FINDNAM, FINDSQL, FINDTYP) VALUES (110100, N'首页', '開始日期<''2014-08-15''', N'首頁'), " &
                "(110100, N'甲类', '客戶簡稱 like N''甲%''', N'常用'), (110100, N'限丙', '客戶編號<>''0003''', N'限制')")
        Db.Exec("INSERT INTO tbsysfindyh (BH, GH, FINDNAM) VALUES (110100, 'SYS01', N'首页'), (110100, 'SYS01', N'甲类'), (110100, 'SYS01', N'限丙')")
    End Sub

    <Fact>
    Public Sub FindByWordDatesSavedAndAdvancedQueriesWithinTheRestrictions()
        MoreCustomers()
        Open()
        ' Opening applies the first page and the restriction, leaving 0001 and 0002.
        Assert.Equal({"0001", "0002"}, Rows(Grid, "客戶編號"))
        Box("TextBox1").Text = "公司"
        Raise(Box("TextBox1"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        ' The word 公司 matches all three, but the restriction still drops 0003.
        Assert.Equal({"0001", "0002"}, Rows(Grid, "客戶編號"))
        Box("TextBox1").Text = ""
        CType(Box("chkDat"), CheckBox).Checked = True
        CType(Box("dat1"), DateTimePicker).Value = #8/1/2014#
        CType(Box("dat2"), DateTimePicker).Value = #8/31/2014#
        Click("btnFind")
        ' The August range matches 0002 and 0003; the restriction leaves 0002.
        Assert.Equal({"0002"}, Rows(Grid, "客戶編號"))
        Member(Of ToolStripMenuItem)("tsmFind").DropDownItems(0).PerformClick()
        ' The favourite's condition 客戶簡稱 like 甲% keeps only 0001.
        Assert.Equal({"0001"}, Rows(Grid, "客戶編號"))
        Member(Of ToolStripMenuItem)("tmsFindFirst").PerformClick()
        Assert.Equal({"0001", "0002"}, Rows(Grid, "客戶編號"))
        Run(Sub() Member(Of ToolStripMenuItem)("tsmShare").PerformClick(),
            Loaded(Sub(f)
                       ' The condition 客户编号 >= 0002 matches 0002 and 0003, and the restriction
                       ' leaves 0002.
                       Ctl(Of DataGridView)(f, "dgvCond").Rows.Add("客户编号", ">=", "0002")
                       Ctl(Of Button)(f, "btnOk").PerformClick()
                   End Sub))
        Assert.Equal({"0002"}, Rows(Grid, "客戶編號"))
    End Sub

    <Fact>
    Public Sub PickersFillTheSalesRepTheAssistantAndTheDate()
        Open()
        Run(Sub() Raise(Box("TextBox3"), "OnDoubleClick", EventArgs.Empty),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "dgvData")
                       ' Selecting E200's row and pressing btnImp fills the sales rep's number and
                       ' name.
                       g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("員工編號").Value) = "E200").Cells("員工編號")
                       Ctl(Of Button)(f, "btnImp").PerformClick()
                   End Sub))
        Assert.Equal({"E200", "张三"}, {Box("TextBox3").Text, Box("TextBox23").Text})
        Box("txtYWZL").Text = "SYS01"
        ' Enter looks the typed account up and shows its name.
        Raise(Box("txtYWZL"), "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal("管理员", Box("TextBox29").Text)
        Box("txtYWZL").Text = "S"
        ' Editing the account clears the name until it is looked up again.
        Assert.Equal("", Box("TextBox29").Text)
        Member(Of TabControl)("tcMain").SelectedIndex = 1
        Click("btnKSRQ")
        Dim cal = Member(Of MonthCalendar)("dat")
        Assert.True(cal.Visible)
        cal.SetDate(#8/15/2014#)
        Raise(cal, "OnDateSelected", New DateRangeEventArgs(#8/15/2014#, #8/15/2014#))
        ' The chosen date is written as yyyy-MM-dd, and the calendar is then hidden.
        Assert.Equal("2014-08-15", Box("TextBox15").Text)
        Assert.False(cal.Visible)
    End Sub

    <Fact>
    Public Sub TheLogListsTheRecordsEvents()
        ' The module's first record.
        Db.Exec("DELETE FROM Customers")
        Open()
        Fill("乙公司全称", "221")
        Run(Sub() Click("Button1"))
        Dim events As String() = Nothing
        Run(Sub() Click("btnLook"),
            Loaded(Sub(f)
                       ' The event types are read before the log window is closed.
                       events = Rows(Ctl(Of DataGridView)(f, "dgvData"), "事件类别")
                       f.Close()
                   End Sub))
        Assert.Equal({"[编辑->保存]"}, events)
    End Sub

    <Fact>
    Public Sub PrintNeedsTheApprovalWhenSetAndPreviewsTheRecord()
        ' With PRINTROWS 1 printing waits for the approval, as the first click shows.
        Db.Exec("UPDATE tbsysmenusub SET PRINTROWS=1 WHERE BH=110100")
        Open()
        OpenRow("0001")
        Assert.Equal({"打印操作只有通过审核方可执行！", "打印未成功执行!"}, Run(Sub() Click("Button4")))
        Pop("A")
        Run(Sub() Click("Button4"))
        ' After approval the print opens exactly one report window.
        Dim rep = Application.OpenForms.OfType(Of ufrmShowRep).Single
        Dim viewer = Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "rvView")
        Dim source = viewer.LocalReport.DataSources.Single
        Assert.Equal("DataSet1", source.Name)
        ' The report data holds only the current record.
        Assert.Equal({"0001"}, CType(source.Value, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("客戶編號"))))
        Assert.EndsWith("\report\repClient.rdlc", viewer.LocalReport.ReportPath)
        rep.Close()
    End Sub

    <Fact>
    Public Sub TheGridExportsToExcelAndKeepsAChangedColumnTitle()
        Open()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath, "customers.xls")
        ' Deleting first means the file read below comes from this export; File.Delete skips a
        ' missing file.
        IO.File.Delete(file)
        RightClick(Grid)
        ' Dialogs.File answers the save dialog with this path.
        Run(Sub() Member(Of ToolStripMenuItem)("tsmExcel").PerformClick(), Dialogs.File(file))
        Using fs = IO.File.OpenRead(file)
            Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
            ' GetRow(1) is the first row under the column titles.
            Assert.Contains("甲公司", sheet.GetRow(1).Cells.Select(Function(c) c.ToString))
        End Using
        RightClick(Grid)
        Run(Sub() Member(Of ToolStripMenuItem)("tsmShowOrder").PerformClick(),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "DataGridView2")
                       g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("colhead").Value) = "客户简称").Cells("colhead").Value = "简称"
                       ' Clearing the current cell ends the edit so the new title is kept.
                       g.CurrentCell = Nothing
                       Ctl(Of Button)(f, "Button8").PerformClick()
                       Ctl(Of Button)(f, "Button1").PerformClick()
                   End Sub))
        ' Opening again rebuilds the grid from stored formats, so the changed title shows.
        Open()
        Assert.Equal("简称", Grid.Columns("客戶簡稱").HeaderText)
    End Sub

    <Fact>
    Public Sub AStepRunsItsProcedureAndShowsItsAnswer()
        ' The step passes the customer number as pStrbh and shows the OUT value pStr as its
        ' message: here 0001 followed by the notice text.
        Db.Exec("CREATE PROCEDURE spTestChk(IN pSysbh BIGINT, IN pStrbh VARCHAR(50), IN pTmp VARCHAR(50), OUT pStr VARCHAR(200)) SET pStr = CONCAT(pStrbh, N' 已通知业务员')")
        Db.Exec("UPDATE tbsysmenusub SET HJ1_PROC='spTestChk' WHERE BH=110100")
        Open()
        OpenRow("0001")
        Click("Button5")
        Assert.Equal({"0001 已通知业务员"}, Pop("A"))
    End Sub

    ' The customer module with the approval flow (ISFLOW 'Y'): its two steps become flow stages of
    ' each new customer, approved in turn through the approval dialog.
    <Fact>
    Public Sub TheFlowApprovesStageByStageAndTheLastStageSetsTheStepAndCanBeWithdrawn()
        Db.Exec("UPDATE tbsysmenuext SET ISFLOW='Y' WHERE BH=110100")
        Open()
        Fill("乙公司全称", "221")
        Run(Sub() Click("Button1"))
        Dim stages = Function() Scalar("SELECT GROUP_CONCAT(CONCAT_WS(':', HJFH, ISHOT, ISOK, ISFIRSTHJ, ISLASTHJ, CHK_A) ORDER BY XH) FROM TBYSFLOW WHERE MODH=110100 AND SYSH=2")
        ' Each stage reads HJFH:ISHOT:ISOK:ISFIRSTHJ:ISLASTHJ:CHK_A; A is current and first, B
        ' last, both with approver 102.
        Assert.Equal("A:1:0:1:0:102,B:0:0:0:1:102", stages())
        ' The approval dialog is accepted through btnYes.
        Dim approve = Loaded(Sub(f) Ctl(Of Button)(f, "btnYes").PerformClick())
        Click("Button5")
        Dim item = Member(Of ContextMenuStrip)("cmsPop").Items(0)
        Assert.Equal("审核", item.Text)
        Run(Sub() item.PerformClick(), approve)
        ' After stage A is approved, A is done and B becomes current.
        Assert.Equal("A:0:1:1:0:102,B:1:0:0:1:102", stages())
        Click("Button5")
        item = Member(Of ContextMenuStrip)("cmsPop").Items(0)
        Assert.Equal("信用控制", item.Text)
        Run(Sub() item.PerformClick(), approve)
        ' The last stage sets BLSTATE to 冻结 and 理貨組 to the approver's name.
        Assert.Equal("冻结|管理员", Scalar("SELECT CONCAT_WS('|', BLSTATE, 理貨組) FROM Customers WHERE SYSBH=2"))
        Assert.Equal("[审核通过],[审核通过]", Scalar("SELECT GROUP_CONCAT(MEMO ORDER BY ITEMID) FROM TBYSFLOWDET WHERE SYSH=2"))
        Click("Button6")
        item = Member(Of ContextMenuStrip)("cmsPop").Items(0)
        Assert.Equal("解冻信用", item.Text)
        Run(Sub() item.PerformClick(), approve)
        Assert.Equal("正常", Scalar("SELECT BLSTATE FROM Customers WHERE SYSBH=2"))
        ' Withdrawing restores BLSTATE to 正常 but leaves the stages as approved.
        Assert.Equal("A:0:1:1:0:102,B:1:0:0:1:102", stages())
    End Sub

    <Fact>
    Public Sub AttachmentsAreAddedShownAndDeleted()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath, "licence.png")
        ' A 4-by-4 image lets its width prove later that the stored file was loaded.
        Using bmp As New Bitmap(4, 4)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Open()
        OpenRow("0001")
        ' The name asked keeps its default 客户背景图; the file is chosen in the open dialog.
        Assert.Equal({"添加图像成功) "}, Run(Sub() Click("Button7"), Sub(f) f.DialogResult = DialogResult.OK, Dialogs.File(file)))
        ' The image is stored under the customer number.
        Assert.Equal("0001|客户背景图", Scalar("SELECT CONCAT_WS('|', CUS, FILESN) FROM t_cusfiles"))
        CType(Box("TabControl1"), TabControl).SelectedIndex = 2
        Dim list = CType(Box("lvPic"), ListView)
        Assert.Equal({"客户背景图"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        list.Items(0).Selected = True
        Click("lvPic")
        ' Width 4 shows the stored image was read back.
        Assert.Equal(4, CType(Box("Pic"), PictureBox).Image.Width)
        Assert.Equal({"要删除此图档吗？"}, Run(Sub() Click("Button3"), Dialogs.Yes))
        Assert.Empty(list.Items)
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM t_cusfiles"))
    End Sub

    <Fact>
    Public Sub TheMainMenuOpensTheSettingsOfTheModuleInFrontForAUserWithTheRight()
        ' tsmSX is read again each time because the main window changes on each Start.
        Dim settings = Function() CType(GetType(ufrmMain).GetProperty("tsmSX", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Program.Main), ToolStripMenuItem)
        Open()
        Dim tag As Object = Nothing
        Run(Sub() settings().PerformClick(), Loaded(Sub(f)
                                                      tag = f.Tag
                                                      f.Close()
                                                  End Sub))
        ' The settings form receives the module number as its Tag.
        Assert.Equal("110100", tag)
        Open("E200", "pw")
        Dim shown = False
        ' E200 has no settings right, so no form opens.
        Run(Sub() settings().PerformClick(), Sub(f) shown = True)
        Assert.False(shown)
    End Sub
End Class
