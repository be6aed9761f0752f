Imports Microsoft.Reporting.WinForms

' The JalsaVio dialogs through their real forms, opened as the program opens them, signed in as
' the login leaves SYS01.
Public Class DialogTests
    ''' <summary>
    ''' Each test starts from a rebuilt JYFY1 and a known session. The constructor loads three
    ''' employees, two extra groups and a T_SRC source table, then sets the signed-in user and
    ''' empties the shared temp strings and hashes that the dialogs hand their results back through,
    ''' so no value survives from an earlier test.
    ''' </summary>
    Public Sub New()
        ' E03 is in department 'away', which the picker's condition in Picker filters out. Group
        ' 03 has AVAID 'F', and the tree tests expect it to be missing from vgroups.
        Db.Load("INSERT INTO employees (SYSBH, 員工編號, 員工姓名, 部門, 籍貫, 職務) VALUES (201, 'E01', N'张三', '1', N'北京', N'会计'), " &
                "(202, 'E02', N'李四', '2', N'上海', N'出纳'), (203, 'E03', N'王五', 'away', N'天津', N'司机')",
                "INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (2, '02', N'出纳组', 1, 'F', 'T', 'F'), (3, '03', N'停用组', 1, 'F', 'F', 'F')",
                "CREATE TABLE T_SRC (CODE VARCHAR(10), NAM VARCHAR(20), AMT DECIMAL(19,4))",
                "INSERT INTO T_SRC VALUES ('A01', N'办公用品', 100), ('A02', N'差旅费', 200), ('B01', N'办公桌', 300)")
        sysUtils.pubConn.ConnectionString = "Provider=SQLOLEDB;Data Source=" & Db.Server & ";Password=SA;User ID=SA;Initial Catalog=JYFY1;ConnectionTimeout=0"
        ' These are the session fields the login leaves for SYS01. The picker tests expect SYS01
        ' (管理员) among the employee rows, and pubEmpNo is what ModuleWindow passes to
        ' initGridColumns.
        sysUtils.pubEmpNo = "SYS01" : sysUtils.pubEmpId = "102" : sysUtils.pubEmpNam = "管理员" : sysUtils.pubEmpTrant = "0"
        sysUtils.pubStrTmp1 = "" : sysUtils.pubStrTmp2 = "" : sysUtils.pubStrTmp3 = ""
        ' The assertions read counts and keys from both hashes, so leftovers from another test
        ' would break them.
        sysUtils.pubTempHash1.Clear()
        sysUtils.pubTempHash2.Clear()
    End Sub


    ' Runs show, which opens a modal window, with Dialogs answering the windows in turn.
    Private Function Run(show As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        ' failure is shared with answer actions such as LoanTests' Pick, which store an exception
        ' there when they fail inside a dialog. Clearing it first keeps an old error from being
        ' reported against this call.
        failure = Nothing
        ' The answers are used in turn, one for each window that opens while show runs. The
        ' messages gathered during that time are what Run returns.
        Using d As New Dialogs(answers)
            show()
            ' Rethrowing with the captured exception as the inner one makes the test fail with the
            ' dialog's own error rather than with a later, misleading assertion.
            If failure IsNot Nothing Then Throw New Exception("In the dialog: " & failure.Message, failure)
            Return d.Messages
        End Using
    End Function

    ''' <summary>
    ''' Finds the named control anywhere under f and raises its protected OnClick, which runs that
    ''' control's Click handlers.
    ''' </summary>
    Private Shared Sub Click(f As Control, name As String)
        Raise(Ctl(Of Control)(f, name), "OnClick", EventArgs.Empty)
    End Sub

    ' The employee picker as ufrmClient's employee boxes set it up.
    Private Shared Function Picker(check As Boolean) As ufrmShowtip
        Dim frm As New ufrmShowtip
        frm.thisCheck = check : frm.thisImport = True : frm.thisCondition = True : frm.thisFilter = ""
        ' thisSql takes the column list, the where condition and the order, and is assigned the
        ' table name. The condition drops department 'away', so E03 never appears.
        frm.thisSql("員工編號,部門,員工姓名,籍貫,職務,sysbh", "(部門<>'away') and (1=1)", "order by 員工編號") = "employees"
        Return frm
    End Function

    ''' <summary>
    ''' Reads the 員工編號 of every grid row in display order, so filtered results can be compared as
    ''' arrays.
    ''' </summary>
    Private Shared Function Codes(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("員工編號").Value)).ToArray
    End Function

    <Fact>
    Public Sub PickerReturnsTheCurrentRowOrTheTickedRows()
        ' In single-select mode the current row is what btnImp returns. Row 1 in 員工編號 order is
        ' E02.
        Run(Sub() Picker(False).ShowDialog(),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "dgvData")
                       g.CurrentCell = g.Rows(1).Cells("員工編號")
                       Click(f, "btnImp")
                   End Sub))
        ' Results are keyed from 1: pubTempHash2 holds the grid rows and pubTempHash1 the matching
        ' DataRows.
        Assert.Equal(1, sysUtils.pubTempHash2.Count)
        Assert.Equal("E02", CType(sysUtils.pubTempHash2(1), DataGridViewRow).Cells("員工編號").Value)
        Assert.Equal("李四", CType(sysUtils.pubTempHash1(1), DataRow)("員工姓名"))

        Dim header As String = ""
        ' In check mode the returned rows are the ticked ones. Rows 0 and 2 are E01 and SYS01 (the
        ' order is E01, E02, SYS01), which gives the expected pair.
        Run(Sub() Picker(True).ShowDialog(),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "dgvData")
                       header = g.Columns(0).HeaderText
                       g.Rows(0).Cells("col0").Value = True
                       g.Rows(2).Cells("col0").Value = True
                       Click(f, "btnImp")
                   End Sub))
        ' Check mode is expected to add a first column headed 选 that holds the ticks.
        Assert.Equal("选", header)
        Assert.Equal({"E01", "SYS01"}, {1, 2}.Select(Function(i) CStr(CType(sysUtils.pubTempHash2(i), DataGridViewRow).Cells("員工編號").Value)))
        Assert.Equal({"张三", "管理员"}, {1, 2}.Select(Function(i) CStr(CType(sysUtils.pubTempHash1(i), DataRow)("員工姓名"))))
    End Sub

    <Fact>
    Public Sub PickerNarrowsByTheSearchWordAndTheUsersRestrictingQueries()
        Dim all As String() = Nothing, found As String() = Nothing
        Run(Sub() Picker(False).ShowDialog(),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "dgvData")
                       all = Codes(g)
                       ' Typing in txtKey is expected to filter the grid at once, with no button.
                       ' Of the three names, only 李四 (E02) contains 李.
                       Ctl(Of TextBox)(f, "txtKey").Text = "李"
                       found = Codes(g)
                       Click(f, "btnCanc")
                   End Sub))
        ' E03 is missing because its department is 'away'.
        Assert.Equal({"E01", "E02", "SYS01"}, all)
        Assert.Equal({"E02"}, found)

        ' The restricting queries given to the user join with "and", @EmpNo standing for the user.
        Db.Exec("INSERT INTO tbsysfind (MODBH, FINDNAM, FINDSQL, FINDTYP) VALUES (110100, 'R1', '部門<>''2''', N'限制'), " &
                "(110100, 'R2', '員工編號<>''@EmpNo''', N'限制'), (110100, 'R3', '1=2', N'限制'), (110100, 'R4', '1=2', N'常用')")
        ' Only R1 and R2 apply: both are 限制 and both are assigned to SYS01. R3 belongs to E01 and
        ' R4 is 常用. R1 drops department 2 (E02), and R2, with @EmpNo standing for SYS01, drops the
        ' user. That leaves E01 alone, as asserted below.
        Db.Exec("INSERT INTO tbsysfindyh (BH, GH, FINDNAM) VALUES (110100, 'SYS01', 'R1'), (110100, 'SYS01', 'R2'), (110100, 'SYS01', 'R4'), (110100, 'E01', 'R3')")
        Dim frm = Picker(False)
        ' findModBH selects the module whose restricting queries the picker looks up.
        frm.findModBH = "110100"
        Run(Sub() frm.ShowDialog(),
            Loaded(Sub(f)
                       found = Codes(Ctl(Of DataGridView)(f, "dgvData"))
                       Click(f, "btnCanc")
                   End Sub))
        Assert.Equal({"E01"}, found)
    End Sub

    <Fact>
    Public Sub PickerCancelClearsTheResults()
        ' Stale entries are seeded so the test shows that cancel empties both hashes rather than
        ' leaving them as they were.
        sysUtils.pubTempHash1.Add(1, "old")
        sysUtils.pubTempHash2.Add(1, "old")
        Run(Sub() Picker(True).ShowDialog(), Loaded(Sub(f) Click(f, "btnCanc")))
        Assert.Empty(sysUtils.pubTempHash1)
        Assert.Empty(sysUtils.pubTempHash2)
    End Sub

    <Fact>
    Public Sub ReportPreviewListsItsDataSourcesAndParameters()
        Dim bill As New DataTable("PRT")
        bill.Columns.Add("DJNO")
        bill.Rows.Add("JK14070001")
        sysUtils.pubTempHash1.Add(1, New ReportDataSource With {.Name = "DataSet1", .Value = bill})
        sysUtils.pubTempHash1.Add(2, New ReportDataSource With {.Name = "D1", .Value = New DataTable("D1")})
        sysUtils.pubStrTmp1 = "JKD"
        sysUtils.pubStrTmp2 = "打印預覽——借款单"
        ' The time text is expected to reach varTmp1 with 'z' shown as ':', e.g. "10z30" becomes
        ' "10:30".
        sysUtils.pubStrTmp3 = "2014-07-01 10z30"
        sysUtils.pubShareHash("prtp1") = "试用单位"
        sysUtils.pubShareHash("prtp2") = "管理员"
        ' prtp3 is a single space and no varPam3 is expected, so a blank value should give no
        ' parameter. After loading, all four keys are expected to be reset to "".
        sysUtils.pubShareHash("prtp3") = " "
        sysUtils.pubShareHash("prtp4") = "受控"
        Dim frm As New ufrmShowRep
        ' The form is shown non-modally and pumped so its Load code runs before the viewer is
        ' inspected.
        frm.Show()
        Pump()
        Dim report = Ctl(Of ReportViewer)(frm, "rvView").LocalReport
        ' pubStrTmp1 names the .rdlc file under the report folder.
        Assert.EndsWith("\report\JKD.rdlc", report.ReportPath)
        ' The names are sorted ordinally because the order of the data sources is not part of the
        ' expectation.
        Assert.Equal({"D1", "DataSet1"}, report.DataSources.Select(Function(d) d.Name).OrderBy(Function(n) n, StringComparer.Ordinal))
        Assert.Equal({"varTmp1=2014-07-01 10:30", "varPam1=试用单位", "varPam2=管理员", "varPam4=受控"},
                     report.GetParameters.Select(Function(p) p.Name & "=" & p.Values(0)))
        Assert.Equal("打印預覽——借款单", frm.Text)
        Assert.All({"prtp1", "prtp2", "prtp3", "prtp4"}, Sub(k) Assert.Equal("", sysUtils.pubShareHash(k)))
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub PrintChoiceReturnsTheChosenLayoutAndCancelClearsIt()
        Dim preset, shown As Boolean
        ' A preset of JKD2 is expected to check the second layout when the form opens. Only two
        ' code/title pairs are non-empty, so rb_Prt3 stays hidden.
        sysUtils.pubStrTmp3 = "JKD2"
        Run(Sub() Call New ufrmPrtkind("JKD1", "借款单", "JKD2", "借款单(横式)", "", "", "", "", "", "").ShowDialog(),
            Loaded(Sub(f)
                       preset = Ctl(Of RadioButton)(f, "rb_Prt2").Checked
                       shown = Ctl(Of RadioButton)(f, "rb_Prt3").Visible
                       Ctl(Of RadioButton)(f, "rb_Prt1").Checked = True
                       Click(f, "btnYes")
                   End Sub))
        Assert.True(preset)
        Assert.False(shown)
        ' Confirming leaves the chosen layout's code in pubStrTmp3, and btnNo empties it.
        Assert.Equal("JKD1", sysUtils.pubStrTmp3)
        Run(Sub() Call New ufrmPrtkind("JKD1", "借款单", "JKD2", "借款单(横式)", "", "", "", "", "", "").ShowDialog(),
            Loaded(Sub(f) Click(f, "btnNo")))
        Assert.Equal("", sysUtils.pubStrTmp3)
    End Sub

    <Fact>
    Public Sub ImportChoosesASourceThenReturnsTheTickedRows()
        ' Five rows: three columns of source 费用项目 ordered by XH, a default source marked ISDEF,
        ' and a stopped one with AVAID 'F'. Only 费用项目 is expected in the list, with the default
        ' source's name shown in txtDef.
        Db.Exec("INSERT INTO tbsyssource (MODH, IMPNAM, STAB, DTAB, ISAUTO, ISDEF, AVAID, SCOL, DCOL, SHEAD, KD, ISSHOW, ISFIND, XH) VALUES " &
                "(250021, N'费用项目', 'T_SRC', 'T_DST', 'F', 'F', 'T', 'CODE', 'BH', N'编号', 80, 'T', 'T', 1), " &
                "(250021, N'费用项目', 'T_SRC', 'T_DST', 'F', 'F', 'T', 'NAM', 'MC', N'名称', 120, 'T', 'T', 2), " &
                "(250021, N'费用项目', 'T_SRC', 'T_DST', 'F', 'F', 'T', 'AMT', 'JE', N'金额', 60, 'F', 'F', 3), " &
                "(250021, N'默认来源', 'T_DEF', 'T_DST', 'F', 'T', 'T', 'CODE', 'BH', N'编号', 80, 'T', 'T', 1), " &
                "(250021, N'停用来源', 'T_OFF', 'T_DST', 'F', 'F', 'F', 'CODE', 'BH', N'编号', 80, 'T', 'T', 1)")
        ' ufrmMore's import: the source, then its rows.
        Dim listed As String() = Nothing
        Dim defaultName As String = ""
        ' Tag carries the module number that the sources are looked up by.
        Dim sf As New ufrmSelect With {.Tag = "250021"}
        Run(Sub() sf.ShowDialog(),
            Loaded(Sub(f)
                       Dim lv = Ctl(Of ListView)(f, "lvList")
                       listed = lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
                       defaultName = Ctl(Of TextBox)(f, "txtDef").Text
                       lv.Items(0).Selected = True
                       ' Selecting the item is followed by the click event a user would cause,
                       ' before btnImp is pressed.
                       Raise(lv, "OnClick", EventArgs.Empty)
                       Click(f, "btnImp")
                   End Sub))
        Assert.Equal({"费用项目"}, listed)
        Assert.Equal("默认来源", defaultName)
        ' The chosen source hands back its source table in pubStrTmp1 and its destination table in
        ' pubStrTmp2.
        Assert.Equal({"T_SRC", "T_DST"}, {sysUtils.pubStrTmp1, sysUtils.pubStrTmp2})

        Dim shownCols As String() = Nothing, found As String() = Nothing
        ' The table names returned by ufrmSelect feed straight into ufrmShowsel.
        Dim ff As New ufrmShowsel With {.Tag = "250021", .vSour = sysUtils.pubStrTmp1, .vDest = sysUtils.pubStrTmp2, .LockIndex = 0, .CanFormat = True, .colWhe = "(1=1)"}
        Run(Sub() ff.ShowDialog(),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "dgvMain")
                       ' AMT has ISSHOW 'F', so only the check column 选中, 编号 and 名称 are expected
                       ' to be visible.
                       shownCols = g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToArray
                       ' 办公 matches the names of A01 办公用品 and B01 办公桌, not A02.
                       Ctl(Of TextBox)(f, "txtKey").Text = "办公"
                       found = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("BH").Value)).ToArray
                       ' Rows are expected to start ticked: unticking B01 leaves A01 as the only
                       ' returned row.
                       g.Rows(1).Cells("CheckOk").Value = 0
                       Ctl(Of RadioButton)(f, "rb2").Checked = True
                       Click(f, "btnImp")
                   End Sub))
        Assert.Equal({"选中", "编号", "名称"}, shownCols)
        Assert.Equal({"A01", "B01"}, found)
        Assert.Equal(1, sysUtils.pubTempHash1.Count)
        Dim row = CType(sysUtils.pubTempHash1(1), DataGridViewRow)
        Assert.Equal({"A01", "办公用品", "100"}, {CStr(row.Cells("BH").Value), CStr(row.Cells("MC").Value), Format(row.Cells("JE").Value, "0")})
        ' pubTempHash2 is expected to hold the destination columns in XH order: BH, MC, JE.
        Assert.Equal({"BH", "MC", "JE"}, {1, 2, 3}.Select(Function(i) CStr(sysUtils.pubTempHash2(i))))
        Assert.Equal("F", sysUtils.pubStrTmp3)
    End Sub

    <Fact>
    Public Sub ChooseReturnsTheSelectedItemAndCancelClearsIt()
        Dim frm As New ufrmChoose
        ' lv is taken from frm before it is shown, so the same ListView is filled here and checked
        ' after the dialog closes.
        Dim lv = Ctl(Of ListView)(frm, "lvSel")
        lv.Items.Add("甲")
        lv.Items.Add("乙")
        Dim msgs = Run(Sub() frm.ShowDialog(),
                       Loaded(Sub(f)
                                  ' With nothing selected, a double-click is expected to give the
                                  ' single message 请先选择一项.
                                  Raise(lv, "OnDoubleClick", EventArgs.Empty)
                                  lv.Items(1).Selected = True
                                  Raise(lv, "OnClick", EventArgs.Empty)
                                  Ctl(Of Button)(f, "btnOk").PerformClick()
                              End Sub))
        Assert.Equal({"请先选择一项"}, msgs)
        ' Unlike the pickers, this dialog keys its result by the string "1".
        Assert.Same(lv.Items(1), sysUtils.pubTempHash1("1"))
        Run(Sub() frm.ShowDialog(), Loaded(Sub(f) Click(f, "btnCancel")))
        Assert.Empty(sysUtils.pubTempHash1)
        frm.Dispose()
    End Sub

    ' A module window as ufrmTabOne: its Tag is the module, its grid's Tag the table shown, and its
    ' menu item 设置列显示 calls dgvMouseUp for the grid.
    Private Class ModuleWindow
        Inherits ufrmCommon
        ''' <summary>
        ''' The column-format code reads this grid's Name dgvView and its Tag, the table T_SRC.
        ''' </summary>
        Public ReadOnly Grid As New DataGridView With {.Name = "dgvView", .Tag = "T_SRC"}

        Public Sub New()
            ' Tag has to be set before initGridColumns, which is passed it as the module.
            Tag = "250021"
            Controls.Add(Grid)
            sysUtils.initGridColumns(Tag, "T_SRC", Grid, sysUtils.pubEmpNo, False, "(isshow=1)", True, True)
        End Sub

        Public Sub SetColumns()
            ' Calls the inherited handler directly, as the 设置列显示 menu item does, with no mouse
            ' event args.
            dgvMouseUp(Grid, Nothing)
        End Sub
    End Class

    <Fact>
    Public Sub ColumnFormatSavesReloadsAndMovesAColumn()
        Dim win As New ModuleWindow
        ' Without the right T22 the caller marks pubStrTmp1 "NoTrant": a message, no window.
        sysUtils.pubStrTmp1 = "NoTrant"
        ' Run gets no answers here, because the test expects only the refusal message and no
        ' window.
        Assert.Equal({"没有设置列显示的权限！"}, Run(Sub() win.SetColumns()))
        Assert.Equal("", sysUtils.pubStrTmp1)

        Dim seeded As String() = Nothing, saved As String() = Nothing, moved As String() = Nothing
        Run(Sub() win.SetColumns(),
            Loaded(Sub(f)
                       Dim g = Ctl(Of DataGridView)(f, "DataGridView2")
                       ' Each grid row stands for one column of T_SRC, and colhead holds its
                       ' header.
                       Dim heads = Function() g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("colhead").Value)).ToArray
                       seeded = heads()
                       ' Renames the header of row 1 (NAM), which is expected to be saved after
                       ' Button8 and Button13.
                       g.Rows(1).Cells("colhead").Value = "名称"
                       g.CurrentCell = Nothing
                       Click(f, "Button8")
                       Click(f, "Button13")
                       saved = heads()
                       g.CurrentCell = g.Rows(2).Cells("btnup")
                       ' A click in row 2's btnup column is expected to move AMT above 名称.
                       Raise(g, "OnCellClick", New DataGridViewCellEventArgs(0, 2))
                       moved = heads()
                       Click(f, "Button1")
                   End Sub))
        Assert.Equal({"CODE", "NAM", "AMT"}, seeded)
        Assert.Equal({"CODE", "名称", "AMT"}, saved)
        Assert.Equal({"CODE", "AMT", "名称"}, moved)
        ' The module window shows the new format when it builds its grid again.
        Dim again As New ModuleWindow
        ' A new window rebuilds its grid through initGridColumns. Ordered by DisplayIndex, its
        ' headers show the saved names and order.
        Assert.Equal({"CODE", "AMT", "名称"}, again.Grid.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(c) c.DisplayIndex).Select(Function(c) c.HeaderText))
        win.Dispose()
        again.Dispose()
    End Sub

    <Fact>
    Public Sub ColumnFormatKeepsTheMembersOfTheChosenGroup()
        ' Puts E01 into group 2 so dgvUser starts with that one member.
        Db.Exec("INSERT INTO tbsysuser (GRPID, YHID, YHGH, YHNAM, YHBM, ISUSRTRT, ISGRPTRT) VALUES (2, 201, 'E01', N'张三', '1', 0, 1)")
        Dim win As New ModuleWindow
        Dim tree As String() = Nothing, listed As String() = Nothing, added As String() = Nothing
        Run(Sub() win.SetColumns(),
            Loaded(Sub(f)
                       Dim tv = Ctl(Of TreeView)(f, "tvData")
                       ' The three levels are the root, group 01, and group 02 under it.
                       tree = {tv.Nodes(0).Text, tv.Nodes(0).Nodes(0).Text, tv.Nodes(0).Nodes(0).Nodes(0).Text}
                       tv.SelectedNode = tv.Nodes(0).Nodes(0).Nodes(0)
                       Dim g = Ctl(Of DataGridView)(f, "dgvUser")
                       listed = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("YHGH").Value)).ToArray
                       ' Button7 opens the employee picker (the second answer). It is expected to
                       ' offer only employees outside the group, so row 0 is E02.
                       Click(f, "Button7")
                       added = g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("YHGH").Value)).ToArray
                       g.Rows(0).Cells("tempCheck").Value = True
                       Click(f, "Button5")
                       Click(f, "Button1")
                   End Sub),
            Loaded(Sub(f)
                       ' The employee picker offers only those outside the group.
                       Dim g = Ctl(Of DataGridView)(f, "dgvData")
                       g.Rows(0).Cells("col0").Value = True
                       Click(f, "btnImp")
                   End Sub),
            Dialogs.Yes)
        Assert.Equal({"[0]全部群组", "[01]系统管理员", "[02]出纳组"}, tree)
        Assert.Equal({"E01"}, listed)
        Assert.Equal({"E01", "E02"}, added)
        ' The stored membership of group 2 is expected to be E01 and E02.
        Assert.Equal("E02", Db.Scalar("SELECT GROUP_CONCAT(YHGH) FROM tbsysuser WHERE GRPID=2"))
        win.Dispose()
    End Sub

    <Fact>
    Public Sub TreeOpensByRightsAndClosesWithoutT17()
        Db.Exec("INSERT INTO tbsysmenusub (BH, MODNAM) VALUES (100300, N'群組設置')")
        ' Group 1 is granted NEW and SHOW on module 100300, so only btnAdd is expected to be
        ' enabled.
        Db.Exec("INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, NEW, `SHOW`) VALUES (1, 1, 0, 100300, 1, 1)")
        Dim frm As New ufrmTree With {.Tag = "100300"}
        frm.Show()
        Pump()
        Assert.Equal("群组设置", frm.Text)
        Assert.Equal({True, False, False}, {Ctl(Of Button)(frm, "btnAdd").Enabled, Ctl(Of Button)(frm, "Button1").Enabled, Ctl(Of Button)(frm, "Button2").Enabled})
        frm.Dispose()
        Db.Exec("UPDATE tbsystrant SET `SHOW`=0")
        frm = New ufrmTree With {.Tag = "100300"}
        frm.Show()
        Pump()
        ' Once SHOW is revoked, the form is expected to dispose itself as soon as it is shown.
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub TreesAreReadFromTheViewWithCodeNameAndFlaggedId()
        Dim tv As New TreeView
        sysUtils.ReadNode(tv.Nodes, 0, "vgroups")
        ' ReadNode fills the top level, and ReadChild then fills each node's children.
        sysUtils.ReadChild(tv.Nodes, 0, "vgroups")
        Dim root = tv.Nodes(0)
        Assert.Equal(1, tv.Nodes.Count)
        Assert.Equal({"[0]全部群组", "[01]系统管理员", "[02]出纳组"}, {root.Text, root.Nodes(0).Text, root.Nodes(0).Nodes(0).Text})
        ' The stopped group 03 is not in the view. Nodes with children show pictures 0/1, leaves 2/3.
        Assert.Equal(1, root.Nodes(0).Nodes.Count)
        ' Here the root and group 01 have children and get image 0, while group 02 is a leaf and
        ' gets 2.
        Assert.Equal({0, 0, 2}, {root.ImageIndex, root.Nodes(0).ImageIndex, root.Nodes(0).Nodes(0).ImageIndex})
        ' The tag is the group's super-rights flag and its id.
        Assert.Equal({"1", "1"}, {sysUtils.ParseBH(root.Nodes(0).Tag, False), sysUtils.ParseBH(root.Nodes(0).Tag, True)})
        Assert.Equal({"0", "2"}, {sysUtils.ParseBH(root.Nodes(0).Nodes(0).Tag, False), sysUtils.ParseBH(root.Nodes(0).Nodes(0).Tag, True)})
        ' A Nothing tag is expected to give "".
        Assert.Equal("", sysUtils.ParseBH(Nothing, True))
        ' A where condition in place of the id.
        tv.Nodes.Clear()
        ' The fourth argument is a where condition used in place of the id. preid=1 matches 02 and
        ' 03, but 03 is not in the view.
        sysUtils.ReadNode(tv.Nodes, 0, "vgroups", "preid=1")
        Assert.Equal({"[02]出纳组"}, tv.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
    End Sub
End Class
