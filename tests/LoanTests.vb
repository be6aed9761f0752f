Imports System.Reflection
Imports RALBETRA

' The loan module 250010 (ufrmHrqjd) opened from the menu: borrower 张三 (E200, post 业务员) with a
' 定额 account for July 2014 beside the cashier's account; loan JK14070001 and a settlement slip.
Public Class LoanTests
    Implements IDisposable

    ''' <summary>
    ''' The module window that Open creates. Every helper below reads controls from it.
    ''' </summary>
    Private frm As ufrmHrqjd

    Public Sub New()
        ' Seeds borrower E200 and a second department, plus the 业务员 post standards. Two accounts
        ' are added for 201407: cashier 102 of type A and E200 of type B. The loan JK14070001 and
        ' the slip JS14070001 complete the data.
        Db.Load("INSERT INTO employees (SYSBH, 員工編號, 員工姓名, 部門, DEPT, PwdValidDays, 職務, SEXTYP, zzzt) VALUES (200, 'E200', N'张三', '1', N'管理部', 1, N'业务员', N'男', N'在职')",
                "INSERT INTO departments (sysid, 部門編號, 部門名稱, PREID, ISCK, AVAID) VALUES (2, '2', N'财务部', 0, 'F', 'T')",
                "INSERT INTO TBYSSYSBZ (BH, GWMC, JTGJ, ZSBZ, HSBZ, JTBZ, TXBZ, QTBZ) VALUES (1, N'业务员', N'火车', 200, 50, 30, 10, 5)",
                "INSERT INTO TBYSMONEY (ITEMID, YER, EMPID, HSTYP, FREOK) VALUES (1, '201407', 102, 'A', 0), (2, '201407', 200, 'B', 0)",
                "INSERT INTO TBRSQJD (SYSBH, YER, DJNO, DAT, CFNAM, GH, NAM, ZW, EMPID, BM, BMH, ISJ, QT, LEFTDAY) VALUES " &
                "(1, '201407', 'JK14070001', '2014-07-10', N'临时备用金借款', 'E200', N'张三', N'业务员', 200, N'管理部', 1, 300, N'叁佰元整', 0), " &
                "(2, '201407', 'JS14070001', '2014-07-11', N'', '', N'张三', N'', 200, N'管理部', 1, 100, N'', 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Each test's Open starts the program, so it is stopped after each test.
        Program.Stop()
    End Sub

    Private Sub Open()
        Program.Start("SYS01")
        frm = CType(Program.Open("借款单"), ufrmHrqjd)
    End Sub

    ' Picks the row whose column col holds value in a picker (ufrmShowtip).
    Private Function Pick(col As String, value As String) As Action(Of Form)
        ' BeginInvoke posts the pick to the dialog's message loop so it runs after the dialog has
        ' loaded. An error is stored in failure and the dialog is closed, so that Run rethrows it.
        Return Sub(f) f.BeginInvoke(Sub()
                                        Try
                                            Dim g = Ctl(Of DataGridView)(f, "dgvData")
                                            ' First throws when no row holds value, and the catch
                                            ' reports that.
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
        ' Pumps messages so work queued by the click has run before the test reads the form.
        Pump(50)
    End Sub

    Private Function Save() As List(Of String)
        Return Run(Sub() Click("Button1"))
    End Function

    Private Function Box(name As String) As Control
        Return Ctl(Of Control)(frm, name)
    End Function

    Private Function Texts(ParamArray names() As String) As String()
        Return names.Select(Function(n) Box(n).Text).ToArray
    End Function

    Private Function Grid() As DataGridView
        Return Ctl(Of DataGridView)(frm, "dgvView")
    End Function

    Private Function Numbers() As String()
        ' The grid's new-row placeholder has no number, so it is skipped.
        Return Grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("DJNO").Value)).ToArray
    End Function

    Private Function Member(Of T)(name As String) As T
        ' Reflection on ufrmTabOne reaches members declared there, public or not, such as cmsPop,
        ' tcMain and dat.
        Return CType(GetType(ufrmTabOne).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), T)
    End Function

    Private Sub OpenRow(number As String)
        Grid.CurrentCell = Grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("DJNO").Value) = number).Cells("DJNO")
        Raise(Grid, "OnDoubleClick", EventArgs.Empty)
        Pump(100)
    End Sub

    Private Function Scalar(sql As String) As String
        ' readValue turns the scalar into text for comparison.
        Return sysUtils.readValue(Db.Scalar(sql))
    End Function

    Private Sub PickBorrower()
        Run(Sub() Click("btnXjkr"), Pick("员工编号", "E200"))
    End Sub

    <Fact>
    Public Sub ALoanIsNumberedFilledFromTheBorrowerSavedAndApproved()
        Open()
        ' Only the loan is expected in the grid; the JS settlement slip is not listed.
        Assert.Equal({"JK14070001"}, Numbers())
        ' The new number uses today's yyMM and starts at 0001, while txtYER is expected to stay
        ' 201407, the period of the seeded accounts.
        Assert.Equal({"JK" & Format(Today, "yyMM") & "0001", "201407", "零", "SYS01"}, Texts("txtBH", "txtYER", "txtQT", "TextBox38"))
        PickBorrower()
        ' The borrower brings the post, the department, the loan type of the account and the post's standards.
        Assert.Equal({"E200", "张三", "业务员", "管理部", "1", "200", "定额备用金借款"}, Texts("txtGH", "txtNAM", "txtZW", "txtBM", "txtBMH", "txtEMPID", "txtCFNAM"))
        Assert.Equal({"200", "50", "30", "10", "5", "火车"}, Texts("txtDay", "txtHour", "txtJTBZ", "txtTXBZ", "txtLEFTDAY", "txtJTGJ"))
        Box("txtISJ").Text = "1500"
        Box("txtNR").Text = "出差"
        Assert.Equal({"数据已经成功保存!"}, Save())
        ' SYSBH 3 is the saved loan, because two rows were seeded. JE is expected to equal the
        ' post's 200 shown in txtDay.
        Dim row = Function() Scalar("SELECT CONCAT_WS('|', DJNO, NAM, EMPID, BMH, CFNAM, ISJ, QT, JE, SHZT, SHNAM, LEFTDAY, YER) FROM TBRSQJD WHERE SYSBH=3")
        Assert.Equal("JK" & Format(Today, "yyMM") & "0001|张三|200|1|定额备用金借款|1500.0000|壹仟伍佰元整|200.0000|未审核||0|201407", row())
        Click("Button5")
        ' The approve item is found by its Tag "A", not by its position in the menu.
        Dim approve = Member(Of ContextMenuStrip)("cmsPop").Items.Cast(Of ToolStripItem).Single(Function(i) CStr(i.Tag) = "A")
        Run(Sub() approve.PerformClick())
        Assert.Equal("JK" & Format(Today, "yyMM") & "0001|张三|200|1|定额备用金借款|1500.0000|壹仟伍佰元整|200.0000|已审核|管理员|0|201407", row())
        Assert.Equal("已审核", Box("txtSHZT").Text)
        ' An approved loan is neither changed nor deleted.
        Assert.Equal({"操作失败,本笔资料不允许被修改和存储！"}, Save())
        ' Delete asks for confirmation; Yes is answered, and the approved loan is then refused.
        Assert.Equal({"确定要删除？", "操作违规:删除操作未能完成!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
    End Sub

    <Fact>
    Public Sub SaveRefusesALoanWithoutBorrowerAmountTypeOrTheAccountsItNeeds()
        Open()
        Dim loanType = Sub(t As String) CType(Box("txtCFNAM"), ComboBox).SelectedItem = t
        Box("txtISJ").Text = "100"
        Assert.Equal({"借款人必填，请[选择借款人]！"}, Save())
        PickBorrower()
        Box("txtISJ").Text = "0"
        Assert.Equal({"借款金额不能为0"}, Save())
        Box("txtISJ").Text = "100"
        CType(Box("txtCFNAM"), ComboBox).SelectedIndex = -1
        Assert.Equal({"请选择借款单别！"}, Save())
        loanType("临时备用金借款")
        ' FREOK=1 on the cashier's type A account is expected to count as not opened.
        Db.Exec("UPDATE TBYSMONEY SET FREOK=1 WHERE HSTYP='A'")
        Assert.Equal({"尚未开通出纳备用金账户,请到[还款结算]模块中开通后再行借款"}, Save())
        Db.Exec("UPDATE TBYSMONEY SET FREOK=0 WHERE HSTYP='A'")
        ' The loan type must be the borrower's account type.
        Assert.Equal({"此借款人是定额备用金账户,借款单别应选择:定额备用金借款"}, Save())
        Db.Exec("UPDATE TBYSMONEY SET HSTYP='C' WHERE EMPID=200")
        loanType("定额备用金借款")
        ' With a type C account, 临时 is expected instead.
        Assert.Equal({"借款单别应选择:临时备用金借款"}, Save())
        Db.Exec("DELETE FROM TBYSMONEY WHERE EMPID=200")
        Assert.Equal({"尚未开通备用金账户,请到[还款结算]模块中开通后再行借款"}, Save())
        ' None of the refused saves wrote a row; the two rows are the seeded ones.
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM TBRSQJD"))
        ' A temporary loan needs no account of the borrower.
        loanType("临时备用金借款")
        Assert.Equal({"数据已经成功保存!"}, Save())
        Assert.Equal("3", Scalar("SELECT COUNT(*) FROM TBRSQJD"))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheLoan()
        Open()
        OpenRow("JK14070001")
        Assert.Equal({"确定要删除？", "已经完成删除!"}, Run(Sub() Click("Button2"), Dialogs.Yes))
        Assert.Equal("JS14070001", Scalar("SELECT GROUP_CONCAT(DJNO) FROM TBRSQJD"))
        ' The slip remains in the table, but only loans are listed, so the grid is empty.
        Assert.Empty(Numbers())
    End Sub

    <Fact>
    Public Sub PrintPreviewsTheLoanApplicationWithThePostsStandards()
        Open()
        OpenRow("JK14070001")
        Run(Sub() Click("Button4"))
        ' Single requires exactly one open preview form.
        Dim rep = Application.OpenForms.OfType(Of ufrmShowRep).Single
        Dim viewer = Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "rvView")
        Dim rows = Function(name As String, col As String) CType(viewer.LocalReport.DataSources.Single(Function(s) s.Name = name).Value, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(col)))
        Assert.Equal({"JK14070001"}, rows("DataSet1", "DJNO"))
        Assert.Equal({"业务员"}, rows("TBYSSYSBZ", "GWMC"))
        Assert.EndsWith("\report\repHrsqd.rdlc", viewer.LocalReport.ReportPath)
        rep.Close()
    End Sub

    <Fact>
    Public Sub TheInputsWorkOutDaysAndWordsAndPickDatesTheDepartmentAndTheClaim()
        ' The claim picker at the end reads TBYSSYSPZ, so the table is made if absent and two
        ' entries are seeded.
        Db.Exec("CREATE TABLE IF NOT EXISTS TBYSSYSPZ (SYSBH BIGINT PRIMARY KEY, PZBH VARCHAR(20), PZZ VARCHAR(10), PZRQ VARCHAR(20), EMPNAM VARCHAR(30), MEMO VARCHAR(50))")
        Db.Exec("INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ, PZRQ, EMPNAM) VALUES (7, 'BX0007', 'Z', '2014-07-12', N'张三'), (8, 'TZ0008', 'S', '2014-07-12', N'张三')")
        Open()
        Member(Of TabControl)("tcMain").SelectedIndex = 1
        Box("txtKSRQ").Text = "2014-07-30"
        Box("txtJSRQ").Text = "2014-08-02"
        ' 30 July to 2 August, counted inclusively, is 4 days.
        Assert.Equal("4", Box("txtNJTS").Text)
        Box("txtISJ").Text = "1004.5"
        ' Each amount change is expected to be rewritten in capital Chinese words, e.g. 1004.5
        ' gives 壹仟零肆元伍角.
        Assert.Equal("壹仟零肆元伍角", Box("txtQT").Text)
        Box("txtISJ").Text = "100100.05"
        Assert.Equal("壹拾万零壹佰元零伍分", Box("txtQT").Text)
        Dim key = Function(c As Char)
                      Dim e As New KeyPressEventArgs(c)
                      Raise(Box("txtISJ"), "OnKeyPress", e)
                      Return e.Handled
                  End Function
        ' Handled True means the key is rejected: a letter is rejected, while a digit and a
        ' decimal point are accepted.
        Assert.Equal({True, False, True}, {key("a"c), key("7"c), key("."c)})
        Click("Button7")
        Dim cal = Member(Of MonthCalendar)("dat")
        Assert.True(cal.Visible)
        cal.SetDate(#8/5/2014#)
        Raise(cal, "OnDateSelected", New DateRangeEventArgs(#8/5/2014#, #8/5/2014#))
        ' Picking 5 August as the end date gives 30 July to 5 August, 7 days inclusive.
        Assert.Equal({"2014-08-05", "7"}, Texts("txtJSRQ", "txtNJTS"))
        Click("Button9")
        Assert.True(Box("grpStandard").Visible)
        Click("Button11")
        Assert.False(Box("grpStandard").Visible)
        ' Double-clicking the department box opens a tree picker. Choosing 财务部 is expected to fill
        ' its name and its id 2.
        Run(Sub() Raise(Box("txtBM"), "OnDoubleClick", EventArgs.Empty), Loaded(Sub(f)
                                                                                    Dim tree = Ctl(Of TreeView)(f, "tvData")
                                                                                    tree.SelectedNode = tree.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text.EndsWith("财务部"))
                                                                                    Ctl(Of Button)(f, "btnOk").PerformClick()
                                                                                End Sub))
        Assert.Equal({"财务部", "2"}, Texts("txtBM", "txtBMH"))
        ' The claim is picked by 报销单号 BX0007, and txtCFGH is expected to receive its SYSBH, 7.
        Run(Sub() Raise(Box("txtCFGH"), "OnDoubleClick", EventArgs.Empty), Pick("报销单号", "BX0007"))
        Assert.Equal("7", Box("txtCFGH").Text)
    End Sub
End Class
