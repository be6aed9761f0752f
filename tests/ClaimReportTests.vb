Imports RALBETRA

' The claim reports 报销状况 (300400), 资金预算申请/报销一览表 (300500) and 费用报销分级汇总表
' (300600) opened from the menu on known budgets and claims. Subjects 办公费 (01) with 文具
' (0101) under it, and 差旅费 (02). Budget lines: 文具 for 管理部, the year 2014, 1200 (100 a
' month); 差旅费 for 张三 of 销售一组 (under 销售部), July 2014, 500; 文具 for 销售一组, the third
' quarter, 300 + 30 adjusted (110 a month). Claims posted: July 文具 管理部 150 and 差旅费 张三
' 200, August 文具 销售一组 60; August 文具 销售一组 40 not posted yet.
Public Class ClaimReportTests
    Implements IDisposable

    ''' <summary>
    ''' The report form that Open returns. Every helper below reads its controls, so Open must run
    ''' before any of them.
    ''' </summary>
    Private frm As Form

    ''' <summary>
    ''' Each claim's GZZT is copied from the 250021 menu row rather than written as text: BX1 and
    ''' BX2 take HJ3_JSZT and BX3 takes HJ3_KSZT. That difference is what leaves BX3's 40 outside
    ''' the posted DAT31 sums and inside WGZJE and DAT02.
    ''' </summary>
    Public Sub New()
        Db.Load("INSERT INTO departments (sysid, 部門編號, 部門名稱, PREID, ISCK, AVAID, TMPHAS, 部門級別) VALUES (2, '2', N'销售部', 0, 'F', 'T', 'T', 1), (3, '3', N'销售一组', 2, 'F', 'T', 'F', 2)",
                "INSERT INTO employees (SYSBH, 員工編號, 員工姓名, 部門, DEPT, zzzt) VALUES (103, 'E103', N'张三', '3', N'销售一组', N'在职')",
                "INSERT INTO TBYSSYSKM (SYSBH, TYPID, TYPBH, TYPNAM, KMBH, KMMC, JDBH, HSWB, TMP5, EXP1, EXP2, EXP3, PX1) VALUES " &
                "(1, 1, '01', N'管理费用', '01', N'办公费', 0, 'N', 0, '', '', 0, '01'), (2, 1, '01', N'管理费用', '0101', N'文具', 0, 'N', 1, '01', N'办公费', 1, '01'), (3, 1, '01', N'管理费用', '02', N'差旅费', 0, 'Y', 0, '', '', 0, '02')",
                "INSERT INTO TBYSSYSXM (SYSBH, TYPID, TYPNAM, KMBH, KMMC, HSWB, DWRATE, ISQMTH, DAT02, DAT11, EXP3, DAT07N, SHJG) VALUES " &
                "(1, 0, '', '1', N'管理部', 'N', 2014, 1, 1200, 0, 2, 1, 1), (2, 3, N'销售一组', 'E103', N'张三', 'Y', 201407, 0, 500, 0, 3, 103, 1), (3, 0, '', '3', N'销售一组', 'J', 20143, 1, 300, 30, 2, 3, 1)",
                "INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ, YER, YUE, GZZT) SELECT 1, 'BX1', 'Z', '2014', '07', HJ3_JSZT FROM tbsysmenusub WHERE BH = 250021 " &
                "UNION ALL SELECT 2, 'BX2', 'Z', '2014', '08', HJ3_JSZT FROM tbsysmenusub WHERE BH = 250021 UNION ALL SELECT 3, 'BX3', 'Z', '2014', '08', HJ3_KSZT FROM tbsysmenusub WHERE BH = 250021",
                "INSERT INTO TBYSSYSPZD (BH, KMID, KHID, E4, DFE) VALUES (1, 2, 1, 'T', 150), (1, 3, 103, 'F', 200), (2, 2, 3, 'T', 60), (3, 2, 3, 'T', 40)")
    End Sub

    ''' <summary>
    ''' Stops the program after every test, so each test starts it again through Open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    Private Sub Open(menu As String)
        Program.Start("SYS01")
        frm = Program.Open(menu)
    End Sub

    ''' <summary>
    ''' Raises the control's OnClick handler rather than calling PerformClick, so any Control found
    ''' by name can be clicked this way, not only a Button.
    ''' </summary>
    Private Sub Click(name As String)
        Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty)
        Pump(50)
    End Sub

    Private Sub Find()
        Click("btnFind")
    End Sub

    ''' <summary>
    ''' IndexOf gives -1 for an item not in the list, which clears the selection instead of failing,
    ''' so a misspelt item only shows up in a later assertion.
    ''' </summary>
    Private Sub Choose(name As String, item As String)
        Dim box = Ctl(Of ComboBox)(frm, name)
        box.SelectedIndex = box.Items.IndexOf(item)
    End Sub

    ' The rows the report shows, its totals row last.
    Private Function Rows() As DataRow()
        ' Reads the table bound through DataSource and DataMember, so the rows are the table's,
        ' not the grid's display rows.
        Dim g = Ctl(Of DataGridView)(frm, "dgvView")
        Return CType(g.DataSource, DataSet).Tables(g.DataMember).Rows.Cast(Of DataRow).ToArray
    End Function

    ''' <summary>
    ''' Single fails on no match and on more than one. With at empty only key must match; otherwise
    ''' col, YER by default, must equal at too. For example, KMMC 管理部 with YER 201407 picks the one
    ''' July row of that budget line.
    ''' </summary>
    Private Function Row(key As String, value As String, Optional col As String = "YER", Optional at As String = "") As DataRow
        Return Rows.Single(Function(r) CStr(r(key)) = value AndAlso (at = "" OrElse CStr(r(col)) = at))
    End Function

    ''' <summary>
    ''' CDec each named column in the order given, so a DBNull cell fails the test rather than
    ''' reading as zero.
    ''' </summary>
    Private Function Sums(r As DataRow, ParamArray cols() As String) As Decimal()
        Return cols.Select(Function(c) CDec(r(c))).ToArray
    End Function

    <Fact>
    Public Sub ClaimStatusShowsEachBudgetLinesMonthsWithBudgetPostedLeftAndUsage()
        Open("报销状况")
        Dim rows = Me.Rows
        ' 17 rows: 12 months of 管理部's yearly 文具, 1 month of 张三's 差旅费, 3 months of 销售一组's quarter,
        ' and the totals row.
        Assert.Equal(17, rows.Length)
        ' July for 管理部: budget DAT32 is 1200 / 12 = 100, posted DAT31 is 150, and DAT33 is 100 -
        ' 150 = -50.
        Assert.Equal({100D, 150D, -50D}, Sums(Row("KMMC", "管理部", "YER", "201407"), "DAT32", "DAT31", "DAT33"))
        ' August for 销售一组: (300 + 30) / 3 = 110 budget, 60 posted, 110 - 60 = 50 left, and the 40
        ' not yet posted in WGZJE.
        Assert.Equal({110D, 60D, 50D, 40D}, Sums(Row("KMMC", "销售一组", "YER", "201408"), "DAT32", "DAT31", "DAT33", "WGZJE"))
        ' DATH holds text: 150 / 100 as a percentage with two decimals.
        Assert.Equal("150.00%", Row("KMMC", "管理部", "YER", "201407")("DATH"))
        Assert.Equal("支出率", Ctl(Of DataGridView)(frm, "dgvView").Columns("DATH").HeaderText)
        Assert.Equal("合计", rows.Last()("EXP1"))
        ' Totals: posted 150 + 200 + 60 = 410, budget 1200 + 500 + 330 = 2030, and left 2030 - 410
        ' = 1620.
        Assert.Equal({410D, 2030D, 1620D}, Sums(rows.Last(), "DAT31", "DAT32", "DAT33"))
    End Sub

    <Fact>
    Public Sub ClaimStatusFiltersByMonthAmountObjectScopeAndDepartmentLevel()
        Open("报销状况")
        Raise(Ctl(Of CheckBox)(frm, "chkM"), "OnClick", EventArgs.Empty)
        Ctl(Of DateTimePicker)(frm, "datM1").Value = #7/1/2014#
        Ctl(Of DateTimePicker)(frm, "datM2").Value = #7/1/2014#
        Ctl(Of NumericUpDown)(frm, "Num3").Value = 7
        Ctl(Of NumericUpDown)(frm, "Num4").Value = 8
        Find()
        ' July and August leave 管理部's two months, 张三's July, 销售一组's July and August, and the
        ' totals row, which makes 6. All three posted claims fall in these months, so the total
        ' stays 410.
        Assert.Equal(6, Rows.Length)
        Assert.Equal(410D, CDec(Rows.Last()("DAT31")))
        Choose("cmbBB", ">")
        Ctl(Of TextBox)(frm, "txtBWB").Text = "100"
        Find()
        ' Posted over 100 keeps only 管理部's July 150 and 张三's 200. Sorting the names here means
        ' their order in the report does not matter.
        Assert.Equal({"张三", "管理部"}, Rows.Take(2).Select(Function(r) CStr(r("KMMC"))).OrderBy(Function(s) s, StringComparer.Ordinal))
        Ctl(Of TextBox)(frm, "txtBWB").Text = ""
        Ctl(Of ComboBox)(frm, "cmbFW").SelectedIndex = 2
        Find()
        ' The totals row is left out and the names made distinct, so only which objects remain is
        ' checked, not how many months each has.
        Assert.Equal({"张三"}, Rows.Where(Function(r) CStr(r("EXP1")) <> "合计").Select(Function(r) CStr(r("KMMC"))).Distinct)
        ' Level 1 adds 销售一组 and 张三 up under 销售部 (the hierarchy rebuilt by the level box).
        Ctl(Of ComboBox)(frm, "cmbFW").SelectedIndex = 0
        Raise(Ctl(Of NumericUpDown)(frm, "udDept"), "OnClick", EventArgs.Empty)
        Ctl(Of NumericUpDown)(frm, "udDept").Value = 1
        Find()
        ' 张三's July 差旅费 now sits under 销售部, 200 posted of 500.
        Assert.Equal({200D, 500D}, Sums(Row("KMMC", "销售部", "EXP2", "差旅费"), "DAT31", "DAT32"))
        ' At level 1 销售部 has two 文具 rows, July and August, so YER picks August: 60 of 110.
        Assert.Equal({60D, 110D}, Sums(Rows.Single(Function(r) CStr(r("KMMC")) = "销售部" AndAlso CStr(r("EXP2")) = "文具" AndAlso CStr(r("YER")) = "201408"), "DAT31", "DAT32"))
        ' 管理部 July and August, 销售部 差旅费 July, 销售部 文具 July and August, plus the totals row.
        Assert.Equal(6, Rows.Length)
    End Sub

    <Fact>
    Public Sub ClaimStatusSummaryAddsUpByBudgetObject()
        Open("报销状况")
        Dim shown As New List(Of String)
        ' The summary opens its own form. Its grid is read inside BeginInvoke, and the form is
        ' closed whether or not the read succeeds, with any error stored in failure rather than
        ' thrown inside that callback.
        Run(Sub() Click("btnCount"), Sub(f) f.BeginInvoke(Sub()
                                                                Try
                                                                    Dim g = Ctl(Of DataGridView)(f, "dgvView")
                                                                    ' "0.##" drops trailing zeros, so 1200.00 prints as
                                                                    ' 1200.
                                                                    shown.AddRange(g.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("KM").Value) & ":" & CStr(r.Cells("KMMC").Value) & "=" & CDec(r.Cells("DAT31").Value).ToString("0.##") & "/" & CDec(r.Cells("DAT32").Value).ToString("0.##")))
                                                                Catch ex As Exception
                                                                    failure = ex
                                                                End Try
                                                                f.Close()
                                                            End Sub))
        ' 文具 lines add up under their parent subject 办公费, and 销售一组 shows its quarter as 300 + 30 =
        ' 330.
        Assert.Equal({"办公费:管理部=150/1200", "办公费:销售一组=60/330", "差旅费:张三=200/500"}, shown.OrderBy(Function(s) s, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub ClaimStatusPreviewsItsRows()
        Open("报销状况")
        Run(Sub() Click("Button2"))
        ' Single fails if more than one ufrmShowRep is open, which is why each test closes its
        ' preview.
        Dim rep = Application.OpenForms.OfType(Of ufrmShowRep).Single
        Dim viewer = Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "rvView")
        Assert.EndsWith("\report\repBxall.rdlc", viewer.LocalReport.ReportPath)
        ' All 17 on-screen rows, the totals row included, reach the report data.
        Assert.Equal(17, CType(viewer.LocalReport.DataSources.Single.Value, DataTable).Rows.Count)
        rep.Close()
    End Sub

    <Fact>
    Public Sub FundListShowsEachSubjectsYearMonthByMonthWithTotals()
        Open("资金预算申请/报销一览表")
        Assert.Empty(Rows)
        Ctl(Of DateTimePicker)(frm, "dat1").Value = #7/1/2014#
        Ctl(Of DateTimePicker)(frm, "dat2").Value = #7/1/2014#
        Find()
        Dim office = Row("KMMC", "办公费")
        ' 办公费 collects its 文具 lines. July budget M71 is 100 + 110 = 210 with 150 posted in M72.
        ' August has 210 budget with 60 posted. The year budget is 1200 + 330 = 1530 and the
        ' posted total is 150 + 60 = 210.
        Assert.Equal({210D, 150D, 210D, 60D, 1530D, 210D}, Sums(office, "M71", "M72", "M81", "M82", "DAT02", "DAT31"))
        Assert.Equal({1530D, 210D}, Sums(office, "DATH", "DATT"))
        Assert.Equal("合计:", Rows.Last()("KMMC"))
        ' Adding 差旅费's 500 and 200 gives: budget 1530 + 500 = 2030, posted 410, July budget 210 +
        ' 500 = 710, July posted 150 + 200 = 350.
        Assert.Equal({2030D, 2030D, 410D, 710D, 350D}, Sums(Rows.Last(), "DAT02", "DATH", "DATT", "M71", "M72"))
        Ctl(Of NumericUpDown)(frm, "LevelLimit").Value = 1
        Find()
        Assert.Equal({"办公费", "差旅费", "合计:"}, Rows.Select(Function(r) CStr(r("KMMC"))))
        Choose("PeriodBox", "月度预算")
        Find()
        ' Only 张三's line is a monthly budget, so 办公费 drops out while level 1 still holds.
        Assert.Equal({"差旅费", "合计:"}, Rows.Select(Function(r) CStr(r("KMMC"))))
    End Sub

    <Fact>
    Public Sub FundListPrintsTheChosenLayout()
        Open("资金预算申请/报销一览表")
        ' The print chooser is answered inside BeginInvoke: layout 2 is chosen, then confirmed.
        Run(Sub() Click("Button2"), Sub(f) f.BeginInvoke(Sub()
                                                               Ctl(Of RadioButton)(f, "rb_Prt2").Checked = True
                                                               Ctl(Of Button)(f, "btnYes").PerformClick()
                                                           End Sub))
        Dim rep = Application.OpenForms.OfType(Of ufrmShowRep).Single
        Assert.EndsWith("\report\repZjallb2.rdlc", Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "rvView").LocalReport.ReportPath)
        rep.Close()
    End Sub

    <Fact>
    Public Sub GradedSummaryAddsLowerSubjectsIntoUpperOnesByMonth()
        Open("费用报销分级汇总表")
        ' 26 rows: 12 months each of 文具 and its parent 办公费, July of 差旅费, and the totals row.
        ' 销售一组's three months add into those same 文具 months rather than adding rows.
        Assert.Equal(26, Rows.Length)
        ' 办公费 in July adds 管理部's 100 and 销售一组's 110. With 150 posted, 210 - 150 = 60 is left.
        ' DAT02, the unposted amount, is 0 in July.
        Assert.Equal({210D, 150D, 60D, 0D}, Sums(Row("KMMC", "办公费", "YER", "201407"), "DAT32", "DAT31", "DAT33", "DAT02"))
        ' BX3's unposted 40 shows in August under DAT02.
        Assert.Equal({210D, 60D, 40D}, Sums(Row("KMMC", "文具", "YER", "201408"), "DAT32", "DAT31", "DAT02"))
        Assert.Equal("合计:", Rows.Last()("KMMC"))
        Assert.Equal({410D, 2030D, 1620D}, Sums(Rows.Last(), "DAT31", "DAT32", "DAT33"))
    End Sub

    <Fact>
    Public Sub GradedSummaryFiltersByLevelMonthAndPeriod()
        Open("费用报销分级汇总表")
        Ctl(Of NumericUpDown)(frm, "LevelLimit").Value = 1
        Find()
        ' 12 months of 办公费, July of 差旅费, and the totals row.
        Assert.Equal(14, Rows.Length)
        Ctl(Of NumericUpDown)(frm, "LevelLimit").Value = 0
        Raise(Ctl(Of CheckBox)(frm, "chkM"), "OnClick", EventArgs.Empty)
        Ctl(Of DateTimePicker)(frm, "datM1").Value = #7/1/2014#
        Ctl(Of DateTimePicker)(frm, "datM2").Value = #7/1/2014#
        Ctl(Of NumericUpDown)(frm, "Num3").Value = 7
        Ctl(Of NumericUpDown)(frm, "Num4").Value = 7
        Find()
        ' LevelLimit 0 lists every level again, and July alone leaves one row per subject.
        Assert.Equal({"办公费", "文具", "差旅费", "合计:"}, Rows.Select(Function(r) CStr(r("KMMC"))))
        Ctl(Of DateTimePicker)(frm, "dat1").Value = #7/1/2014#
        Ctl(Of DateTimePicker)(frm, "dat2").Value = #7/1/2014#
        Choose("cmbFZHS", "年度预算")
        Find()
        ' Only 管理部's line is a yearly budget, so the monthly 差旅费 drops out while 办公费 and 文具 stay.
        Assert.Equal({"办公费", "文具", "合计:"}, Rows.Select(Function(r) CStr(r("KMMC"))))
    End Sub
End Class
