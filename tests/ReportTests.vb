Imports RALBETRA

' The budget reports 预算科目余额总表 (300100), 预算科目明细跟踪表 (300200) and 预算状况 (300300),
' screens on ufrmRepOne, opened from the menu on known budgets and claims. Subjects 差旅费 (01)
' with 国内差旅 (0101) under it, yearly, and 办公费 (02), monthly. Budget lines for 2014: 差旅费
' 管理部 10000 + 2000 adjusted, 国内差旅 张三 (of 华东组, under 销售部) 1000, 国内差旅 华东组 3000;
' 办公费 管理部 July 2014 500. Claims posted: July 差旅费 管理部 3000, 办公费 管理部 200, 国内差旅
' 张三 1500; August 办公费 管理部 100. Not posted: August 差旅费 管理部 500.
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' The report window of the current test, set by Open.
    ''' </summary>
    Private frm As Form

    ''' <summary>
    ''' Only seeds the data; in the claim details KMID is the subject's SYSBH and KHID the object,
    ''' department 1 or 张三's 103.
    ''' </summary>
    Public Sub New()
        ' Each claim's GZZT is copied from tbsysmenusub row 250021 instead of being written out:
        ' BX3, the August 差旅费 claim of 500, takes HJ3_KSZT and every other claim HJ3_JSZT, which
        ' makes BX3 the unposted one.
        Db.Load("INSERT INTO departments (sysid, 部門編號, 部門名稱, PREID, ISCK, AVAID, TMPHAS, 部門級別) VALUES (2, '2', N'销售部', 0, 'F', 'T', 'T', 1), (3, '3', N'华东组', 2, 'F', 'T', 'F', 2)",
                "INSERT INTO employees (SYSBH, 員工編號, 員工姓名, 部門, DEPT, zzzt) VALUES (103, 'E103', N'张三', '3', N'华东组', N'在职')",
                "INSERT INTO TBYSSYSKM (SYSBH, TYPID, TYPBH, TYPNAM, KMBH, KMMC, JDBH, HSWB, DWRATE, YER, TMP5, EXP3, PX1, PXID1) VALUES (1, 1, '01', N'管理费用', '01', N'差旅费', 0, 'N', 2014, '2014', 0, 0, '01', NULL), " &
                "(2, 1, '01', N'管理费用', '0101', N'国内差旅', 0, 'N', 2014, '2014', 1, 1, '01', 1), (3, 2, '02', N'销售费用', '02', N'办公费', 0, 'Y', 201407, '201407', 0, 0, '02', NULL)",
                "INSERT INTO TBYSSYSXM (SYSBH, TYPID, TYPBH, TYPNAM, KMBH, KMMC, HSWB, DWRATE, ISQMTH, DAT02, DAT11, EXP1, EXP2, EXP3, DAT07N, SHJG) VALUES " &
                "(1, 0, '', '', '1', N'管理部', 'N', 2014, 1, 10000, 2000, '01', N'差旅费', 1, 1, 1), (2, 3, '3', N'华东组', 'E103', N'张三', 'N', 2014, 0, 1000, 0, '0101', N'国内差旅', 2, 103, 1), " &
                "(3, 0, '', '', '3', N'华东组', 'N', 2014, 1, 3000, 0, '0101', N'国内差旅', 2, 3, 1), (4, 0, '', '', '1', N'管理部', 'Y', 201407, 1, 500, 0, '02', N'办公费', 3, 1, 1)",
                "INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ, PZRQ, YER, YUE, GZZT) SELECT 1, 'BX1', 'Z', '2014-07-03', '2014', '07', HJ3_JSZT FROM tbsysmenusub WHERE BH = 250021 " &
                "UNION ALL SELECT 2, 'BX2', 'Z', '2014-07-10', '2014', '07', HJ3_JSZT FROM tbsysmenusub WHERE BH = 250021 UNION ALL SELECT 3, 'BX3', 'Z', '2014-08-01', '2014', '08', HJ3_KSZT FROM tbsysmenusub WHERE BH = 250021 " &
                "UNION ALL SELECT 4, 'BX4', 'Z', '2014-08-05', '2014', '08', HJ3_JSZT FROM tbsysmenusub WHERE BH = 250021",
                "INSERT INTO TBYSSYSPZD (BH, ZY, KMID, KHID, E4, DFE) VALUES (1, N'出差北京', 1, 1, 'T', 3000), (1, N'文具', 3, 1, 'T', 200), (2, N'出差上海', 2, 103, 'F', 1500), (3, N'出差广州', 1, 1, 'T', 500), (4, N'文具', 3, 1, 'T', 100)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    Private Sub Open(menu As String)
        ' Each Open signs in afresh as SYS01, since Program.Start stops any main window still
        ' running.
        Program.Start("SYS01")
        frm = Program.Open(menu)
    End Sub

    ' An answer whose steps run on the loaded window outside the answering timer.
    Private Function Loaded(steps As Action(Of Form)) As Action(Of Form)
        ' BeginInvoke queues the steps on the window's message loop, so they run once the window
        ' has loaded and the call that opened it is waiting, not inside that call.
        Return Sub(f) f.BeginInvoke(Sub()
                                        Try
                                            steps(f)
                                        Catch ex As Exception
                                            ' An exception, such as a failed Assert or a control
                                            ' not found, is kept in failure instead of being
                                            ' thrown on the message loop.
                                            failure = ex
                                        End Try
                                        ' A window the steps left open is closed, so a modal
                                        ' dialog returns to the screen that opened it.
                                        If f.Visible Then f.Close()
                                    End Sub)
    End Function

    ' Picks in ufrmShowtip the row whose column col holds value.
    Private Function Pick(col As String, value As String) As Action(Of Form)
        Return Loaded(Sub(f)
                          Dim g = Ctl(Of DataGridView)(f, "dgvData")
                          ' First throws when no row holds value in col; the selected cell is the
                          ' one btnImp takes over.
                          g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).Value) = value).Cells(col)
                          Ctl(Of Button)(f, "btnImp").PerformClick()
                      End Sub)
    End Function

    Private Sub Click(name As String)
        ' Pump(50) follows the raised click before the caller reads the report.
        Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty)
        Pump(50)
    End Sub

    Private Function Grid() As DataGridView
        ' Every report screen here shows its result in dgvView.
        Return Ctl(Of DataGridView)(frm, "dgvView")
    End Function

    ' The rows the report shows, its totals row last.
    Private Function Rows() As DataRow()
        ' Reads the bound DataSet table named by DataMember, not the grid's cells, so values are
        ' the stored numbers before formatting or merging.
        Return CType(Grid.DataSource, DataSet).Tables(Grid.DataMember).Rows.Cast(Of DataRow).ToArray
    End Function

    Private Function Row(col As String, value As String) As DataRow
        ' Single fails the test unless exactly one row matches.
        Return Rows.Single(Function(r) CStr(r(col)) = value)
    End Function

    Private Function Sums(r As DataRow, ParamArray cols() As String) As Decimal()
        ' Returns the columns' values as decimals in the order asked; CDec throws on a DBNull
        ' cell.
        Return cols.Select(Function(c) CDec(r(c))).ToArray
    End Function

    <Fact>
    Public Sub BudgetStatusShowsEachLinesBudgetPostedRemainingAndUsage()
        Open("预算状况")
        Dim rows = Me.Rows
        ' Four budget lines and the totals row.
        Assert.Equal(5, rows.Length)
        ' Only the claims posted in the line's period count as posted (办公费's August claim not).
        Assert.Equal({10000D, 2000D, 3000D, 9000D, 25D, 500D}, Sums(Row("SYSBH", "1"), "DAT02", "DAT11", "DAT12", "DAT13", "DATH", "WGZJE"))
        ' 张三's line is over budget: 1000 - 1500 = -500, and usage 1500 / 1000 = 150 per cent.
        Assert.Equal({1000D, 1500D, -500D, 150D}, Sums(Row("KMMC", "张三"), "DAT02", "DAT12", "DAT13", "DATH"))
        ' 办公费 counts only its July 200 against 500, leaving 300.
        Assert.Equal({500D, 200D, 300D}, Sums(Row("SYSBH", "4"), "DAT02", "DAT12", "DAT13"))
        Assert.Equal("合计", rows.Last()("EXP1"))
        ' Totals: budgets 10000 + 1000 + 3000 + 500 = 14500, posted 3000 + 1500 + 200 = 4700,
        ' remaining 9000 - 500 + 3000 + 300 = 11800.
        Assert.Equal({14500D, 2000D, 4700D, 11800D, 500D}, Sums(rows.Last(), "DAT02", "DAT11", "DAT12", "DAT13", "WGZJE"))
        ' The grid joins a subject's lines: its name shows on the first only.
        Dim names = Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("EXP2").FormattedValue)).ToArray
        Assert.Equal({"差旅费", "国内差旅", "", "办公费"}, names.Take(4))
    End Sub

    <Fact>
    Public Sub BudgetStatusFiltersByScopeKeywordAndDepartmentLevel()
        Open("预算状况")
        Ctl(Of ComboBox)(frm, "cmbFW").SelectedIndex = 1
        Click("btnFind")
        Assert.Equal({"1", "3", "4", "0"}, Rows.Select(Function(r) CStr(r("SYSBH"))))
        Ctl(Of ComboBox)(frm, "cmbFW").SelectedIndex = 0
        Ctl(Of TextBox)(frm, "TextBox1").Text = "办公"
        Click("btnFind")
        Assert.Equal({"4", "0"}, Rows.Select(Function(r) CStr(r("SYSBH"))))
        ' Level 1 adds 华东组 and 张三 up under 销售部 (the hierarchy rebuilt by the level box).
        Ctl(Of TextBox)(frm, "TextBox1").Text = ""
        ' OnClick is raised on the level box before its value changes, as a user's click would
        ' come first.
        Raise(Ctl(Of NumericUpDown)(frm, "udDept"), "OnClick", EventArgs.Empty)
        Ctl(Of NumericUpDown)(frm, "udDept").Value = 1
        Click("btnFind")
        ' 销售部 gathers 华东组's 3000 and 张三's 1000 into 4000, with 1500 posted and 2500 left.
        Assert.Equal({4000D, 1500D, 2500D}, Sums(Row("KMMC", "销售部"), "DAT02", "DAT12", "DAT13"))
        ' 管理部's two lines, the 销售部 row and the totals row.
        Assert.Equal(4, Rows.Length)
    End Sub

    <Fact>
    Public Sub BudgetStatusAdvancedFindNarrowsToItsCondition()
        Open("预算状况")
        Run(Sub() Click("btnAdvance"), Loaded(Sub(f)
                                                   ' The condition row holds column, operator and
                                                   ' value: lines whose object name contains 管理.
                                                   Ctl(Of DataGridView)(f, "dgvCond").Rows.Add("KMMC", "包含", "管理")
                                                   Ctl(Of Button)(f, "btnOk").PerformClick()
                                               End Sub))
        Assert.Equal({"1", "4", "0"}, Rows.Select(Function(r) CStr(r("SYSBH"))))
    End Sub

    <Fact>
    Public Sub BudgetStatusSummaryAddsUpBySubjectAndObject()
        Open("预算状况")
        Dim shown As New List(Of String)
        Run(Sub() Click("btnCount"), Loaded(Sub(f)
                                                 ' The summary's rows are read inside the steps; an
                                                 ' assertion failing here is kept by Loaded rather
                                                 ' than thrown.
                                                 Dim g = Ctl(Of DataGridView)(f, "dgvView")
                                                 Assert.Equal("已过账", g.Columns("DAT12").HeaderText)
                                                 shown.AddRange(g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("KM").Value) & ":" & CStr(r.Cells("KMMC").Value) & "=" & CDec(r.Cells("DAT02").Value).ToString("0") & "/" & CDec(r.Cells("DAT12").Value).ToString("0")))
                                             End Sub))
        Dim expected = {"差旅费:华东组=3000/0", "差旅费:张三=1000/1500", "差旅费:管理部=10000/3000", "办公费:管理部=500/200"}
        ' 华东组 has its own 3000 and no claim; both lists are put in ordinal order, so the summary's
        ' row order does not matter.
        Assert.Equal(expected.OrderBy(Function(s) s, StringComparer.Ordinal), shown.OrderBy(Function(s) s, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub BudgetStatusPreviewsTheChosenLayoutWithItsRows()
        Open("预算状况")
        Run(Sub() Click("Button2"), Loaded(Sub(f)
                                               Ctl(Of RadioButton)(f, "rb_Prt2").Checked = True
                                               Ctl(Of Button)(f, "btnYes").PerformClick()
                                           End Sub))
        Dim rep = Application.OpenForms.OfType(Of ufrmShowRep).Single
        Dim viewer = Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "rvView")
        ' Layout 2 of the status screen previews repYsall1.rdlc with the same five rows.
        Assert.EndsWith("\report\repYsall1.rdlc", viewer.LocalReport.ReportPath)
        Assert.Equal(5, CType(viewer.LocalReport.DataSources.Single.Value, DataTable).Rows.Count)
        rep.Close()
    End Sub

    <Fact>
    Public Sub BudgetStatusExportsItsGridFromTheModuleMenu()
        Open("预算状况")
        Dim file = IO.Path.Combine(IO.Path.GetTempPath, "budget-status.xls")
        ' The file is deleted first so the workbook read below can only be the one this export
        ' wrote; Dialogs.File answers the save dialog with this path.
        IO.File.Delete(file)
        ' tsmExcel is reached by reflection as a non-public instance property of the module
        ' window.
        Dim item = CType(frm.GetType.GetProperty("tsmExcel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), ToolStripMenuItem)
        Run(Sub() item.PerformClick(), Dialogs.File(file))
        Using fs = IO.File.OpenRead(file)
            Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0)
            ' GetRow(3) is the sheet's fourth row, counting from zero, where one cell reads 张三.
            Assert.Contains("张三", sheet.GetRow(3).Cells.Select(Function(c) c.ToString))
        End Using
    End Sub

    <Fact>
    Public Sub SubjectBalanceAddsSubSubjectsIntoTheirParentAndFiltersByPeriod()
        Open("预算科目余额总表")
        ' 差旅费 takes in 国内差旅's lines: budget 10000 + 1000 + 3000 = 14000, posted 3000 + 1500 =
        ' 4500, remaining 14000 + 2000 - 4500 = 11500.
        Assert.Equal({14000D, 2000D, 4500D, 11500D, 500D}, Sums(Row("KMBH", "01"), "DAT02", "DAT11", "DAT12", "DAT13", "WGZJE"))
        ' 国内差旅's own row: 1000 + 3000 budget and 1500 posted.
        Assert.Equal({4000D, 1500D}, Sums(Row("KMBH", "0101"), "DAT02", "DAT12"))
        ' The totals row adds the top subjects only.
        Assert.Equal({14500D, 4700D}, Sums(Rows.Last(), "DAT02", "DAT12"))
        ' The totals row is labelled 合计: and holds 14000 + 500 = 14500 and 4500 + 200 = 4700.
        Assert.Equal("合计:", Rows.Last()("KMBH"))
        Dim period = Ctl(Of ComboBox)(frm, "AccountingPeriodBox")
        ' 月度预算 limited to July 2014 leaves only 办公费, the monthly subject, and the totals row.
        period.SelectedIndex = period.Items.IndexOf("月度预算")
        Ctl(Of DateTimePicker)(frm, "dat1").Value = #7/1/2014#
        Ctl(Of DateTimePicker)(frm, "dat2").Value = #7/1/2014#
        Ctl(Of NumericUpDown)(frm, "Num1").Value = 7
        Ctl(Of NumericUpDown)(frm, "Num2").Value = 7
        Click("btnFind")
        Assert.Equal({"02", "合计:"}, Rows.Select(Function(r) CStr(r("KMBH"))))
    End Sub

    <Fact>
    Public Sub DetailFollowsASubjectsPostedClaimsFromItsOpeningBudget()
        ' A posted adjustment (调整单, PZZ 'S') of 张三's line follows the claim.
        Db.Exec("INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ, PZRQ, YER, YUE, GZZT) SELECT 5, 'TZ1', 'S', '2014-07-20', '2014', '07', HJ3_JSZT FROM tbsysmenusub WHERE BH = 200200")
        ' The adjustment's GZZT comes from tbsysmenusub row 200200's HJ3_JSZT, and its detail adds
        ' JFE 700 to subject 2 for object 103, 张三.
        Db.Exec("INSERT INTO TBYSSYSPZD (BH, ZY, KMID, KHID, E4, JFE) VALUES (5, N'追加预算', 2, 103, 'F', 700)")
        Open("预算科目明细跟踪表")
        ' With neither subject nor object picked, find gives only the reminder.
        Assert.Contains("提醒:通过在*栏位中双击选择要查询的预算科目或预算对象(两者至少需要选择一项)！", Run(Sub() Click("btnFind")))
        ' PickSubjectButton opens the picker, where Pick chooses subject 0101.
        Run(Sub() Click("PickSubjectButton"), Pick("编号", "0101"))
        Click("btnFind")
        Assert.Equal({"期初预算", "出差上海", "追加预算"}, Rows.Select(Function(r) CStr(r("ZY"))))
        ' The balance runs 4000 opening, 4000 - 1500 = 2500 after the claim, and 2500 + 700 = 3200
        ' after the adjustment.
        Assert.Equal({4000D, 2500D, 3200D}, Rows.Select(Function(r) CDec(r("YE"))))
        ' With the object 华东组 as well: its own budget, and no claim of its own.
        Run(Sub() Click("PickPayeeButton"), Pick("预算对象", "华东组"))
        Click("btnFind")
        ' 华东组's own line only: its 3000 opening balance, and no claim row.
        Assert.Equal({3000D}, Rows.Select(Function(r) CDec(r("YE"))))
    End Sub

    <Fact>
    Public Sub RowMergeViewJoinsEqualCellsOnlyWithinTheirGroup()
        ' A bare RowMergeView in its own form; AllowUserToAddRows False keeps the new-row line out
        ' of the three rows read.
        Dim g As New ufrmRepOne.RowMergeView With {.AllowUserToAddRows = False}
        Using f As New Form
            f.Controls.Add(g)
            Dim t As New DataTable
            t.Columns.Add("A") : t.Columns.Add("B") : t.Columns.Add("C")
            For Each r In {({"x", "1", "p"}), ({"x", "1", "p"}), ({"y", "1", "p"})}
                t.Rows.Add(r)
            Next
            g.DataSource = t
            f.Show()
            g.MergeColumnNames.Add("A")
            g.MergeColumnNames.Add("B")
            Dim shown = Function(col As String) g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(col).FormattedValue)).ToArray
            ' Named merge columns change nothing until isMergeModel is set.
            Assert.Equal({"x", "x", "y"}, shown("A"))
            g.isMergeModel = True
            ' The second x, equal to the one above it, shows blank.
            Assert.Equal({"x", "", "y"}, shown("A"))
            ' B's 1 under y starts a new group; C is not merged.
            Assert.Equal({"1", "", "1"}, shown("B"))
            ' C keeps every p, being in no merge list.
            Assert.Equal({"p", "p", "p"}, shown("C"))
        End Using
    End Sub
End Class
