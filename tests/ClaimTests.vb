Imports System.Reflection
Imports RALBETRA

' Expense claims (费用报销单, 250021) and budget adjustments (预算调整单, 200200), opened from the
' menu. The budget of July 2014: subject 0101 差旅费 of 管理部 (10000, refused over budget) and
' subject 0102 办公费 of 张三 (1000, warned over budget, 55% rule).
Public Class ClaimTests
    Implements IDisposable

    ''' <summary>
    ''' The screen from the latest Open. A later Open replaces it with a fresh form.
    ''' </summary>
    Private frm As ufrmMore

    Public Sub New()
        Db.Load("INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, 部門, DEPT, PwdValidDays, zzzt) VALUES (200, 'E200', N'张三', 'E200', 'E200', 'pw', '1', N'管理部', 1, N'在职')",
                "INSERT INTO TBYSSYSKM (SYSBH, KMBH, KMMC, MEMO, TYPNAM, TMP5, EXP3) VALUES (11, '0101', N'差旅费', N'管理费用_差旅费', N'管理费用', 1, 0), (12, '0102', N'办公费', N'管理费用_办公费', N'管理费用', 1, 0)",
                "INSERT INTO TBYSSYSXM (SYSBH, KMBH, KMMC, TYPNAM, TYPID, ISQMTH, DAT07N, EXP3, DAT02, DWRATE, EASYCODE, QTHSXM, SHJG, YER) VALUES " &
                "(1, '1', N'管理部', N'管理部', 0, 1, 1, 11, 10000, 2014, N'超预算拒绝', N'不限制', 1, '201407'), " &
                "(2, 'E200', N'张三', N'管理部', 1, 0, 200, 12, 1000, 2014, N'超预算提醒', N'遵守55%原则', 1, '201407')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ''' <summary>
    ''' Every test works on tab 1, except the detail search, which switches to tab 2.
    ''' </summary>
    Private Sub Open(Optional menu As String = "费用报销单")
        Program.Start("SYS01")
        frm = CType(Program.Open(menu), ufrmMore)
        Ctl(Of TabControl)(frm, "tcMain").SelectedIndex = 1
    End Sub

    ' Picks the row of a picker (ufrmShowtip) whose column has this value.
    Private Function Pick(col As String, value As String) As Action(Of Form)
        ' The row is chosen inside BeginInvoke so it runs once the picker's loop is going. First
        ' fails when no row has the value; the picker is then closed so the test is not left
        ' waiting, and the error is stored in failure.
        Return Sub(f) f.BeginInvoke(Sub()
                                        Try
                                            Dim g = Ctl(Of DataGridView)(f, "dgvData")
                                            g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).Value) = value).Cells(col)
                                            Ctl(Of Button)(f, "btnImp").PerformClick()
                                        Catch ex As Exception
                                            failure = ex
                                            f.Close()
                                        End Try
                                    End Sub)
    End Function

    Private Sub Click(name As String)
        Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty)
        Pump(50)
    End Sub

    Private Function Box(name As String) As Control
        Return Ctl(Of Control)(frm, name)
    End Function

    Private Function Pop(tag As String) As List(Of String)
        ' cmsPop is fetched by reflection, public or not. The item is found by its Tag, and the
        ' messages of that one step (A, B, C or G) are returned.
        Dim menu = CType(frm.GetType.GetProperty("cmsPop", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), ContextMenuStrip)
        Return Run(Sub() menu.Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = tag).PerformClick())
    End Function

    Private Function Scalar(sql As String) As String
        Return sysUtils.readValue(Db.Scalar(sql))
    End Function

    ' Enters a line: subject, object (picked), amount and summary; returns the messages of 插入表格行.
    Private Function Line(subject As String, objectCode As String, amount As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        ' Subject and object come from their pickers by 编号, and the summary is always 差旅费. The
        ' answers reply to the dialogs that btnIns raises.
        Run(Sub() Click("btnXyskm"), Pick("编号", subject))
        Run(Sub() Click("btnXdx"), Pick("编号", objectCode))
        Box("txt1DF").Text = amount
        Box("cmb1ZY").Text = "差旅费"
        Return Run(Sub() Click("btnIns"), answers)
    End Function

    Private Function Lines() As String()
        ' DFE + JFE makes claim and adjustment lines read alike. The "0" format rounds the
        ' midpoint away from zero, so 1200.5 shows as 1201.
        Return Ctl(Of DataGridView)(frm, "dgvMain").Rows.Cast(Of DataGridViewRow).Select(Function(r) sysUtils.readValue(r.Cells("KMBH").Value) & ":" & sysUtils.readValue(r.Cells("KHJC").Value) & ":" & CDec(r.Cells("DFE").Value + r.Cells("JFE").Value).ToString("0")).ToArray
    End Function

    <Fact>
    Public Sub AClaimWithTwoLinesIsSavedApprovedAndPostedIntoTheBudget()
        Db.Exec("INSERT INTO products (SYSBH, 料品編號, 料品名稱) VALUES (5, 'P1', '钢材')")
        Open()
        ' A new claim starts as number 000001, sequence 1, July 2014, and unapproved.
        Assert.Equal({"000001", "1", "2014", "07", "未审核"}, {Box("txtBH").Text, Box("txtPZXH").Text, Box("txtYER").Text, Box("txtYUE").Text, Box("txtSHZT").Text})
        Run(Sub() Click("btnXbxr"), Pick("工号", "E200"))
        ' txtEXP01 takes the employee's SYSBH, 200.
        Assert.Equal({"E200", "张三", "200"}, {Box("txtEMPNO").Text, Box("txtEMPNAM").Text, Box("txtEXP01").Text})
        Click("btnClsone")
        Assert.True(Box("pnlIns").Visible)
        Run(Sub() Click("btnXyskm"), Pick("编号", "0101"))
        Assert.Equal({"差旅费", "管理费用_差旅费", "11"}, {Box("txt1KMMC").Text, Box("txt1KMQC").Text, Box("txt1KMID").Text})
        Run(Sub() Click("btnXdx"), Pick("编号", "1"))
        ' The object brings its budget of 10000, its rule 超预算拒绝, and a period built from DWRATE
        ' 2014 with ISQMTH 1.
        Assert.Equal({"管理部", "1", "10000", "超预算拒绝", "2014年度预算"}, {Box("txt1KHMC").Text, Box("txt1KHID").Text, Box("txt1SYYS").Text, Box("txt1JBR").Text, Box("txt1YSQJ1").Text})
        Box("txt1DF").Text = "1500"
        Box("cmb1ZY").Text = "差旅费"
        ' The line's period, company and material, and its department following the department object.
        CType(Box("cmbBB"), ComboBox).SelectedIndex = 0
        Run(Sub() Raise(Box("txt1GSBH"), "OnDoubleClick", EventArgs.Empty), Pick("编号", "GS001"))
        Run(Sub() Raise(Box("txt1WLNO"), "OnDoubleClick", EventArgs.Empty), Pick("编号", "P1"))
        ' 1500 is within 10000, so no message appears.
        Assert.Empty(Run(Sub() Click("btnIns")))
        ' The entry is ready for the next line; 张三's 办公费 is over his 1000 and only warned.
        Assert.Equal({"", "0", ""}, {Box("txt1KMBH").Text, Box("txt1KMID").Text, Box("txt1KHMC").Text})
        ' 1200.5 is over 张三's 1000, so the warning shows 1000 remaining and 0 unposted. Yes keeps
        ' the line.
        Assert.Equal({"剩余预算不足，是否继续？剩余预算:1000 未过账报销:0.0000"}, Line("0102", "E200", "1200.5", Dialogs.Yes))
        Assert.Equal({"0101:管理部:1500", "0102:张三:1201"}, Lines)
        ' 1500 + 1200.5 = 2700.5, shown in figures and in words.
        Assert.Equal({"2700.5", "贰仟柒佰元伍角"}, {Box("txtXX").Text, Box("txtDX").Text})
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' The department object fills BMID/BMMC with 1 and 管理部. The employee object leaves BMID at
        ' 0 and fills EMPNO with E200.
        Assert.Equal("N|年度预算|1.0000000000|1|管理部||试用单位|5|P1|钢材,N|年度预算|1.0000000000|0||E200|试用单位|5|P1|钢材", Scalar("SELECT GROUP_CONCAT(CONCAT_WS('|', BB, BBMC, HL, BMID, BMMC, EMPNO, GSJC, LPID, LPBH, LPJC) ORDER BY XC) FROM TBYSSYSPZD"))
        Assert.Equal("000001|Z|1|张三|2", Scalar("SELECT CONCAT_WS('|', PZBH, PZZ, PZXH, EMPNAM, (SELECT COUNT(*) FROM TBYSSYSPZD d WHERE d.BH = p.SYSBH)) FROM TBYSSYSPZ p"))
        ' Unposted, the claim counts against what remains; posting moves it into the budget.
        Assert.Equal("1500.0000", Scalar("SELECT DGZ FROM vtbyssysxmye WHERE SYSBH = 1"))
        Click("Button5")
        Pop("A")
        ' C straight after A is refused; the steps must go A, B, C.
        Assert.Equal({"处理被取消:违背操作规则！"}, Pop("C"))
        Click("Button5")
        Pop("B")
        Click("Button5")
        Assert.Equal({"000001 已过账"}, Pop("C"))
        Assert.Equal("已审核|已复核|已过账|管理员", Scalar("SELECT CONCAT_WS('|', SHZT, FHZT, GZZT, GZNAM) FROM TBYSSYSPZ"))
        ' Posting writes each line's amount, 1500 and 1200.5, into DAT12 and DAT31 of its budget
        ' line.
        Assert.Equal("1500.0000|1500.0000,1200.5000|1200.5000", Scalar("SELECT GROUP_CONCAT(CONCAT(DAT12, '|', DAT31) ORDER BY SYSBH) FROM TBYSSYSXM"))
        Assert.Equal("0.0000", Scalar("SELECT DGZ FROM vtbyssysxmye WHERE SYSBH = 1"))
        ' A posted claim is not changed; undoing the posting takes it back out of the budget.
        Assert.Equal({"操作失败,本笔资料不允许被修改和存储！"}, Run(Sub() Click("Button1")))
        Click("Button6")
        Assert.Equal({"000001 已反过账"}, Pop("G"))
        ' G reverses the posting and both DAT12 values return to 0.
        Assert.Equal("0.0000,0.0000", Scalar("SELECT GROUP_CONCAT(DAT12 ORDER BY SYSBH) FROM TBYSSYSXM"))
    End Sub

    <Fact>
    Public Sub TheBudgetRulesRefuseOrWarnAndALineIsTakenOnce()
        ' Claim 9 has no GZZT, so its 9000 counts as unposted against 管理部's 10000.
        Db.Exec("INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ, YER) VALUES (9, '000009', 'Z', '2014')")
        Db.Exec("INSERT INTO TBYSSYSPZD (BH, KMID, KHID, E4, DFE) VALUES (9, 11, 1, 'T', 9000)")
        Open()
        Click("btnClsone")
        Assert.Equal({"报销对象、费用科目、摘要用途、报销金额等项目必填！"}, Run(Sub() Click("btnIns")))
        ' 9000 of 管理部's 10000 are claimed but not posted: 1500 more is refused.
        Assert.Equal({"剩余预算不足，操作被拒绝！剩余预算:10000 未过账报销:9000.0000"}, Line("0101", "1", "1500"))
        ' The refused line is not added.
        Assert.Empty(Lines)
        ' 9000 + 1000 = 10000 equals the budget and passes without a message.
        Assert.Empty(Line("0101", "1", "1000"))
        ' A second 0101 line for object 1 in the same claim is refused.
        Assert.Equal({"同一个预算对象的预算科目在同一张单据中不允许重复！"}, Line("0101", "1", "10"))
        ' From July, 张三's 办公费 may take 55% of 1000 in the second half-year: 600 is warned.
        Assert.Contains("55%的预算额=1000x55%=550", Line("0102", "E200", "600", Dialogs.No).Single)
        Assert.Equal({"0101:管理部:1000"}, Lines)
        ' From October the 10% rule holds for a month.
        Db.Exec("UPDATE TBYSSYSXM SET QTHSXM = N'遵守10%原则' WHERE SYSBH = 2")
        Db.Exec("UPDATE TBCWPARAM SET VALSTR = '10', VALNUM = 10 WHERE NAMSTR = 'ysnowyue'")
        Open()
        Click("btnClsone")
        ' With QTHSXM at 10% and ysnowyue at 10, the fresh form computes 1000 x 10% = 100. 150 is
        ' therefore warned, and Yes keeps it.
        Assert.Contains("10%的预算额=1000x10%=100", Line("0102", "E200", "150", Dialogs.Yes).Single)
        Assert.Equal({"0102:张三:150"}, Lines)
    End Sub

    <Fact>
    Public Sub The55PercentRuleCountsTheObjectsPostedClaims()
        Db.Exec("UPDATE TBYSSYSXM SET QTHSXM = N'遵守55%原则'")
        Db.Exec("INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ, YER, GZZT) VALUES (9, '000009', 'Z', '2014', N'已过账')")
        Db.Exec("INSERT INTO TBYSSYSPZD (BH, KMID, KHID, E4, DFE) VALUES (9, 11, 1, 'T', 5000), (9, 12, 200, 'F', 500)")
        ' spYspzPost(9, 1) posts claim 9, so its 5000 and 500 count as posted claims.
        Db.Exec("CALL spYspzPost(9, 1)")
        Open()
        Click("btnClsone")
        ' 5000 posted of 管理部's 10000 and 500 of 张三's 1000: 600 and 100 more pass 55%.
        Assert.Contains("下半年已过账报销:5000.0000 ", Line("0101", "1", "600", Dialogs.No).Single)
        Assert.Contains("下半年已过账报销:500.0000 ", Line("0102", "E200", "100", Dialogs.No).Single)
    End Sub

    <Fact>
    Public Sub LinesAreDeletedTheEntryClearedAndAClaimNeedsLinesAndASettledClaimItsClaimant()
        Open()
        ' Saving with no lines is refused before anything is written.
        Assert.Equal({"无报销内容：需要将报销明细内容新增到表格中！"}, Run(Sub() Click("Button1")))
        Click("btnClsone")
        Line("0101", "1", "100")
        Line("0102", "E200", "200")
        ' 100 + 200 = 300, shown in words.
        Assert.Equal("叁佰元整", Box("txtDX").Text)
        Dim grid = Ctl(Of DataGridView)(frm, "dgvMain")
        ' The current cell decides which row btnDelrow removes.
        grid.CurrentCell = grid.Rows(0).Cells("KMBH")
        Click("btnDelrow")
        Assert.Equal({"0102:张三:200"}, Lines)
        Assert.Equal({"200", "贰佰元整"}, {Box("txtXX").Text, Box("txtDX").Text})
        Run(Sub() Click("btnXyskm"), Pick("编号", "0101"))
        Box("txt1DF").Text = "5"
        Click("btn1Clear")
        ' btn1Clear empties the subject and resets the amount to 0.
        Assert.Equal({"", "", "0"}, {Box("txt1KMBH").Text, Box("txt1KMMC").Text, Box("txt1DF").Text})
        Click("btnCancellr")
        Assert.False(Box("pnlIns").Visible)
        ' Settlement mode 1 needs a claimant both on save and on btnJS, so nothing has been saved
        ' yet.
        CType(Box("cmbJSFS"), ComboBox).SelectedIndex = 1
        Assert.Equal({"设置为[需要还款结算]的报销单必须指定报销人！"}, Run(Sub() Click("Button1")))
        Assert.Equal({"请先选择报销人！"}, Run(Sub() Click("btnJS")))
        Assert.Equal("0", Scalar("SELECT COUNT(*) FROM TBYSSYSPZ"))
        ' With a claimant without loans the claim is not settled; a number taken meanwhile is
        ' replaced by the next one.
        Run(Sub() Click("btnXbxr"), Pick("工号", "E200"))
        Click("btnJS")
        Assert.Equal({"0", "不结算"}, {Box("txtJSBH").Text, Box("cmbJSFS").Text})
        ' Number 000001 is taken under kind S before the save, so the claim is stored as 000002
        ' with its one line.
        Db.Exec("INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ) VALUES (5, '000001', 'S')")
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        Assert.Equal("000002|1", Scalar("SELECT CONCAT_WS('|', PZBH, COUNT(*)) FROM TBYSSYSPZ p JOIN TBYSSYSPZD d ON d.BH = p.SYSBH"))
        Box("txtCKXX").Text = "七月"
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        ' The second save updates the same claim: CKXX becomes 七月 and there are still two headers,
        ' the inserted one and this claim.
        Assert.Equal("七月|2", Scalar("SELECT CONCAT_WS('|', MAX(CKXX), COUNT(*)) FROM TBYSSYSPZ"))
        Assert.Equal({"确定要删除？", "已经完成删除!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        ' Deleting with Yes removes the claim and its line, leaving only the inserted header.
        Assert.Equal("0|1", Scalar("SELECT CONCAT_WS('|', (SELECT COUNT(*) FROM TBYSSYSPZD), (SELECT COUNT(*) FROM TBYSSYSPZ))"))
    End Sub

    <Fact>
    Public Sub TheSummaryPhrasesAreEditedInTheCodeTableAndListedAgain()
        Open()
        Dim title As String = Nothing
        ' The editor opens titled 报销摘要. A phrase inserted while it is open shows in cmb1ZY once it
        ' closes.
        Run(Sub() Click("btnZY"), Sub(f)
                                      title = f.Text
                                      Db.Exec("INSERT INTO tbsystyp (BH, KIND, VAL) VALUES ('BZ009', N'报销摘要', N'会议费')")
                                      f.Close()
                                  End Sub)
        Assert.Equal({"报销摘要", "Z"}, {title, Box("cmbPZZ").Text})
        Assert.Contains("会议费", CType(Box("cmb1ZY"), ComboBox).Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub AnAdjustmentRaisesTheBudgetWhenPosted()
        Open("预算调整单")
        ' The adjustment screen uses the same form with its own title and date label.
        Assert.Equal({"预算调整", "调整日期"}, {Box("lbTitle").Text, Box("lbBXRQ").Text})
        Click("btnClsone")
        Assert.Equal({"调整对象、预算科目、摘要说明、调整金额等项目必填！"}, Run(Sub() Click("btnIns")))
        Run(Sub() Click("btnXyskm"), Pick("编号", "0101"))
        Run(Sub() Click("btnXdx"), Pick("编号", "1"))
        Box("txt1DF").Text = "2000"
        CType(Box("cmb1ZY"), ComboBox).SelectedItem = "追加预算"
        Assert.Empty(Run(Sub() Click("btnIns")))
        ' The adjustment amount goes into JFE, not DFE.
        Assert.Equal({"2000", "贰仟元整"}, {Box("txtJFE").Text, Box("txtDX").Text})
        Box("txtMEMO").Text = "差旅增加"
        Assert.Equal({"数据已经成功保存!"}, Run(Sub() Click("Button1")))
        Assert.Equal("S|差旅增加|2000.0000|0.0000", Scalar("SELECT CONCAT_WS('|', PZZ, MEMO, JFE, DFE) FROM TBYSSYSPZ p JOIN TBYSSYSPZD d ON d.BH = p.SYSBH"))
        ' Running A, B, C in order posts the adjustment.
        For Each s In {"A", "B", "C"}
            Click("Button5")
            Pop(s)
        Next
        ' Posting an adjustment writes DAT11, not DAT12, so the claimed amount stays 0.
        Assert.Equal("2000.0000|0.0000", Scalar("SELECT CONCAT_WS('|', DAT11, DAT12) FROM TBYSSYSXM WHERE SYSBH = 1"))
        ' The claim screen now offers 管理部 12000.
        Open()
        Click("btnClsone")
        Run(Sub() Click("btnXyskm"), Pick("编号", "0101"))
        Run(Sub() Click("btnXdx"), Pick("编号", "1"))
        ' 10000 + 2000 = 12000, for both the budget and what remains.
        Assert.Equal({"12000", "12000"}, {Box("txt1YSJE").Text, Box("txt1SYYS").Text})
    End Sub

    <Fact>
    Public Sub TheClaimPrintsInEitherLayoutWithItsAmountInWords()
        Open()
        Click("btnClsone")
        Line("0101", "1", "1234.5")
        Run(Sub() Click("Button1"))
        Run(Sub() Click("Button4"), Sub(f)
                                        Ctl(Of RadioButton)(f, "rb_Prt2").Checked = True
                                        Ctl(Of Button)(f, "btnYes").PerformClick()
                                    End Sub)
        Dim rep = Application.OpenForms.OfType(Of ufrmShowRep).Single
        Dim viewer = Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "rvView")
        ' Layout 2 loads repYsbxd1.
        Assert.EndsWith("\report\repYsbxd1.rdlc", viewer.LocalReport.ReportPath)
        ' varPam2 carries 1234.5 in words.
        Assert.Equal("壹仟贰佰叁拾肆元伍角", viewer.LocalReport.GetParameters().Single(Function(p) p.Name = "varPam2").Values(0))
        Assert.Equal({1234.5D}, CType(viewer.LocalReport.DataSources.Single(Function(s) s.Name = "D1").Value, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CDec(r("DFE"))))
        rep.Close()
    End Sub

    <Fact>
    Public Sub TheDetailSearchFiltersLinesBySubjectAndObject()
        Open()
        Click("btnClsone")
        Line("0101", "1", "100")
        Line("0102", "E200", "200", Dialogs.Yes)
        Run(Sub() Click("Button1"))
        Ctl(Of TabControl)(frm, "tcMain").SelectedIndex = 2
        Run(Sub() Click("btnXkm"), Pick("编号", "0102"))
        Assert.Equal({"办公费", "12"}, {Box("txt1KMMC1").Text, Box("txt1KMID1").Text})
        Click("btnDetFind")
        Dim detail = Ctl(Of DataGridView)(frm, "rmvDetail")
        Assert.Equal({"张三"}, detail.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("KHJC").Value)))
        ' The picker is closed without a choice. The next search finds 管理部's 0101 line, which
        ' relies on the subject filter no longer holding 0102.
        Run(Sub() Click("btnXkm"), Sub(f) f.Close())
        Run(Sub() Click("btn1Xdx"), Pick("编号", "1"))
        ' The department object sets Tag T on txt1KHBH1.
        Assert.Equal({"管理部", "T"}, {Box("txt1KHMC1").Text, CStr(Box("txt1KHBH1").Tag)})
        Click("btnDetFind")
        Assert.Equal({"管理部"}, detail.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("KHJC").Value)))
    End Sub
End Class
