Imports RALBETRA

' Petty-cash accounts, settlement slips and the cashier books (modules 250110 and 250120), opened
' from the menu. 张三 (E01) holds account 1 (定额, 201407, the current month) with an approved
' loan of 500 and an approved claim of 150 to be settled; 李四 (E02) has no account.
Public Class PettyCashTests
    Implements IDisposable

    ''' <summary>
    ''' The module window of the current test, set by Open; Grid and the tests' clicks read and
    ''' press controls on it.
    ''' </summary>
    Private frm As Form

    ''' <summary>
    ''' Only seeds the data; the program is started by Open, so a test can add rows with Db.Exec
    ''' first and the screen then loads them.
    ''' </summary>
    Public Sub New()
        ' The claim's two detail rows, 120 and 30, give the 150 shown beside the 500 loan; the
        ' loan is a TBRSQJD row with LEFTDAY 0, while the slips the tests count or add have
        ' LEFTDAY 1 and CFGH 1.
        Db.Load("INSERT INTO employees (SYSBH, 員工編號, 員工姓名, 部門, DEPT, zzzt) VALUES (201, 'E01', N'张三', '1', N'管理部', N'在职'), (202, 'E02', N'李四', '1', N'管理部', N'在职')",
                "INSERT INTO TBYSMONEY (YER, BMID, BMNAM, EMPID, EMPNAM, HSTYP, HSTYPNAM, E3, E3ITEM) VALUES ('201407', 1, N'管理部', 201, N'张三', 'B', N'定额备用金账户', 1, 1)",
                "INSERT INTO TBRSQJD (SYSBH, YER, DJNO, DAT, EMPID, NAM, ISJ, CFGH, LEFTDAY, CFNAM, SHZT) VALUES (1, '201407', 'JK14070001', '2014-07-02', 201, N'张三', 500, 0, 0, N'定额备用金借款', N'已审核')",
                "INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ, MONQJ, PZRQ, EXP01, JSFS, SHZT) VALUES (1, '000001', 'Z', '201407', '2014-07-10', 201, N'需要还款结算', N'已审核')",
                "INSERT INTO TBYSSYSPZD (BH, DFE) VALUES (1, 120), (1, 30)")
    End Sub

    ''' <summary>
    ''' Program.Stop closes each module window and disposes the main window, so the next test's Open
    ''' starts from nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ''' <summary>
    ''' Program.Start stops any main window already running before it signs in as SYS01, so each
    ''' Open brings up a fresh program and returns the module window its menu item opens.
    ''' </summary>
    Private Sub Open(menu As String)
        Program.Start("SYS01")
        frm = Program.Open(menu)
    End Sub

    Private Sub Click(f As Form, name As String)
        ' Raising the protected OnClick lets one helper click any control found by name, whatever
        ' its type; Pump(50) follows before the caller reads the screen.
        Raise(Ctl(Of Control)(f, name), "OnClick", EventArgs.Empty)
        Pump(50)
    End Sub

    Private Function Grid(name As String) As DataGridView
        Return Ctl(Of DataGridView)(frm, name)
    End Function

    ' Clicks the cell of the grid's row whose column col holds value.
    Private Sub ClickRow(grid As DataGridView, col As String, value As String, Optional clickCol As String = Nothing)
        ' First fails the test with an exception when no row's cell text equals value, as for a
        ' name not in the list.
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) sysUtils.readValue(r.Cells(col).Value) = value)
        ' The row is found by col, but the click can land on another column of it, such as ZF for
        ' the void action.
        Dim cell = row.Cells(If(clickCol, col))
        ' The current cell is first set to the row's first visible cell and only then to the
        ' target, so the row is current before OnCellClick is raised with the target's column and
        ' row indexes.
        grid.CurrentCell = row.Cells(grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.Visible).Index)
        grid.CurrentCell = cell
        Raise(grid, "OnCellClick", New DataGridViewCellEventArgs(cell.ColumnIndex, row.Index))
        Pump(50)
    End Sub

    Private Function Values(grid As DataGridView, ParamArray cols() As String) As String()
        ' Each row becomes one text with its columns joined by |; Val reads each cell's leading
        ' number, so 500.00 shows as 500, 0.5 as 0.5 and a cell without a number as 0, and the
        ' totals row is included like any other.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", cols.Select(Function(c) CDec(Val(sysUtils.readValue(r.Cells(c).Value))).ToString("0.##")))).ToArray
    End Function

    Private Function Scalar(sql As String) As String
        ' Returns the query's single value through sysUtils.readValue, so CONCAT_WS results
        ' compare as plain text.
        Return sysUtils.readValue(Db.Scalar(sql))
    End Function

    ' The account dialog: picks the employee and the type (0 A, 1 B, 2 C) when given, then OK.
    Private Function Account(Optional emp As String = Nothing, Optional typ As Integer = -1) As Action(Of Form)
        Return Loaded(Sub(f)
                          Dim cmb = Ctl(Of ComboBox)(f, "cmbEMP")
                          ' The employee is chosen by the start of the item text, so E02 picks the
                          ' item beginning with that number; FindIndex gives -1 when none does,
                          ' which leaves nothing selected.
                          If emp IsNot Nothing Then cmb.SelectedIndex = cmb.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith(emp))
                          ' A typ below 0 leaves the type box as the dialog set it, which is how
                          ' the refusal for no choice is reached.
                          If typ >= 0 Then Ctl(Of ComboBox)(f, "cmbHSTYP").SelectedIndex = typ
                          Click(f, "btnOK")
                          ' A refused OK leaves the dialog open, so it is closed here to let the
                          ' screen that opened it go on.
                          If f.Visible Then f.Close()
                      End Sub)
    End Function

    ' The settlement slip: repaid, paid and set-off amounts, then 存储并审核 and 关闭.
    Private Function Slip(isj As String, fk As String, dg As String) As Action(Of Form)
        Return Loaded(Sub(f)
                          ' The amounts go into the boxes as text, as a user would type them.
                          Ctl(Of TextBox)(f, "txtISJ").Text = isj
                          Ctl(Of TextBox)(f, "txtFK").Text = fk
                          Ctl(Of TextBox)(f, "txtDG").Text = dg
                          Click(f, "Button1")
                          ' The form is closed whether or not Button1's save was refused.
                          f.Close()
                      End Sub)
    End Function

    <Fact>
    Public Sub OpeningAnAccountAddsItToTheListAndRefusesASecondOneOrASecondCashier()
        Open("还款结算")
        ' The window title shows that the menu item opened this module.
        Assert.Equal("还款结算", frm.Text)
        ' Two rows, 张三's account and the ∑ totals row, each with the 500 loan owed and the 150
        ' claim unsettled.
        Assert.Equal({"500|150", "500|150"}, Values(Grid("dgvView"), "DAT11234", "DAT21234"))
        ' Run's result is compared with expected message texts, so an empty list means the account
        ' for 李四, type 0 (A), went through without a message.
        Assert.Empty(Run(Sub() Click(frm, "btnAdd"), Account("E02", 0)))
        ' The stored account has type A with its name, the month 201407, 李四's department 1, and N
        ' and Y as that month split into 2014 and 7.
        Assert.Equal("E02|A|出纳备用金账户|201407|1|2014|7", Scalar("SELECT CONCAT_WS('|', (SELECT 員工編號 FROM employees WHERE SYSBH=EMPID), HSTYP, HSTYPNAM, YER, BMID, N, Y) FROM TBYSMONEY WHERE EMPID=202"))
        ' Three rows now: both accounts and the totals row.
        Assert.Equal(3, Grid("dgvView").Rows.Count)
        Assert.Equal({"此人员已开通备用金账户！"}, Run(Sub() Click(frm, "btnAdd"), Account("E02", 1)))
        ' 张三's account made a cashier one while 李四 holds the cashier account.
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        ' Button1 opens the same dialog to change the selected account; type 0 is refused because
        ' 李四 already holds the type A account.
        Assert.Equal({"出纳账户只能开通一个！"}, Run(Sub() Click(frm, "Button1"), Account(typ:=0)))
        ' With neither employee nor type chosen, OK is refused.
        Assert.Equal({"请选择人员和账户类别！"}, Run(Sub() Click(frm, "btnAdd"), Account()))
        ' Still two accounts: neither refused dialog stored a row.
        Assert.Equal("2", Scalar("SELECT COUNT(*) FROM TBYSMONEY"))
        ' 变更 makes it a temporary account.
        Assert.Empty(Run(Sub() Click(frm, "Button1"), Account(typ:=2)))
        ' The change is written over 张三's own row: type C with its name.
        Assert.Equal("C|临时备用金账户", Scalar("SELECT CONCAT_WS('|', HSTYP, HSTYPNAM) FROM TBYSMONEY WHERE EMPID=201"))
    End Sub

    <Fact>
    Public Sub SettlingRepaysTheLoanAgainstTheClaimAndVoidingTheSlipRestoresThem()
        Open("还款结算")
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        ' 300 repaid, 50 of the claim paid, 100 set against the loan.
        Assert.Empty(Run(Sub() Click(frm, "Button10"), Slip("300", "50", "100")))
        ' The slip number takes today's year and month, not the account's 201407, with 0001 as the
        ' first slip; YER below still holds 201407.
        Dim no = "JS" & Format(Today, "yyMM") & "0001"
        ' The slip keeps the loan 500 and claim 150 it was settled against in KC1 and KC2, is
        ' approved at once, and carries CFGH 1 and 张三's number.
        Assert.Equal(no & "|201407|300|500|150|已审核|1|E01", Scalar("SELECT CONCAT_WS('|', DJNO, YER, ROUND(ISJ), KC1, KC2, SHZT, ROUND(CFGH), GH) FROM TBRSQJD WHERE LEFTDAY=1"))
        ' Worked through: owed 500 - 300 repaid - 100 set off = 100; unsettled claim 150 - 50 paid
        ' - 100 set off = 0; the totals row repeats the one account.
        Assert.Equal({"300|100|100|50|0", "300|100|100|50|0"}, Values(Grid("dgvView"), "DAT13", "DAT14", "DAT11234", "DAT23", "DAT21234"))
        ' Clicking the account again loads its slips into dgvJSD, where the new number is the only
        ' one.
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        Assert.Equal({no}, Grid("dgvJSD").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("DJNO").Value)))
        ' 作废 on the slip's row.
        Assert.Empty(Run(Sub() ClickRow(Grid("dgvJSD"), "DJNO", no, "ZF"), Loaded(Sub(f)
                                                                                       ' Clicking the slip's ZF cell opens the void dialog,
                                                                                       ' whose Button2 voids it.
                                                                                       Click(f, "Button2")
                                                                                       f.Close()
                                                                                   End Sub)))
        ' Voiding keeps the row, marking it 已作废 with SHJG 0.
        Assert.Equal("已作废|0", Scalar("SELECT CONCAT_WS('|', SHZT, SHJG) FROM TBRSQJD WHERE LEFTDAY=1"))
        ' Repaid, set-off and paid go back to 0, so 500 is owed and 150 unsettled again.
        Assert.Equal({"0|0|500|0|150", "0|0|500|0|150"}, Values(Grid("dgvView"), "DAT13", "DAT14", "DAT11234", "DAT23", "DAT21234"))
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        ' A voided slip's ZF cell gives only the refusal, and no dialog.
        Assert.Equal({"已作废的结算单不允许操作！"}, Run(Sub() ClickRow(Grid("dgvJSD"), "DJNO", no, "ZF")))
    End Sub

    <Fact>
    Public Sub ASlipVoidedStraightAfterItIsSavedIsTheOneVoided()
        Open("还款结算")
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        Assert.Empty(Run(Sub() Click(frm, "Button10"), Loaded(Sub(f)
                                                                Ctl(Of TextBox)(f, "txtISJ").Text = "300"
                                                                Ctl(Of TextBox)(f, "txtFK").Text = "50"
                                                                Ctl(Of TextBox)(f, "txtDG").Text = "100"
                                                                Click(f, "Button1")
                                                                ' Button2 is pressed in the same dialog right after
                                                                ' Button1 saved, with no reload in between.
                                                                Click(f, "Button2")
                                                                f.Close()
                                                            End Sub)))
        ' The only LEFTDAY 1 row, the slip just saved, is the one marked voided.
        Assert.Equal("已作废|0", Scalar("SELECT CONCAT_WS('|', SHZT, SHJG) FROM TBRSQJD WHERE LEFTDAY=1"))
    End Sub

    <Fact>
    Public Sub SettlementRefusesTheTotalsRowClosedAccountsOtherMonthsAndWarnsOnPayments()
        ' A June slip of 张三's with nothing moved, used below for the previous-month check; it is
        ' the one LEFTDAY 1 row before any save.
        Db.Exec("INSERT INTO TBRSQJD (SYSBH, YER, DJNO, DAT, EMPID, ISJ, FK, DG, CFGH, LEFTDAY, SHZT, SHJG) VALUES (2, '201406', 'JS14060001', '2014-06-30', 201, 0, 0, 0, 1, 1, N'已审核', 1)")
        Open("还款结算")
        ' ∑ names the totals row.
        ClickRow(Grid("dgvView"), "EMPNAM", "∑")
        Assert.Equal({"这是合计行！请在表格中点击要操作的账户名称。"}, Run(Sub() Click(frm, "Button10")))
        ' Paying and setting off 200 of a 150 claim asks first; No keeps the slip unsaved. The
        ' amounts take digits only.
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        ' The key event is raised on the paid box; Handled set true afterwards shows the box
        ' turned the letter away.
        Dim letter As New KeyPressEventArgs("a"c)
        ' 0 repaid, 100 paid and 100 set off make 200 against an unpaid claim of 150, so saving
        ' asks first; Dialogs.No answers that question with No.
        Assert.Equal({"(支付+抵扣)金额大于未支付报销金额!!是否继续?"}, Run(Sub() Click(frm, "Button10"), Loaded(Sub(f)
                                                                                                                   Raise(Ctl(Of TextBox)(f, "txtFK"), "OnKeyPress", letter)
                                                                                                                   Slip("0", "100", "100").Invoke(f)
                                                                                                               End Sub), Dialogs.No))
        Assert.True(letter.Handled)
        ' Still only the June row: answering No saved no slip.
        Assert.Equal("1", Scalar("SELECT COUNT(*) FROM TBRSQJD WHERE LEFTDAY=1"))
        ' Last month's slip, shown by 上个月, cannot be voided.
        Click(frm, "btn1")
        Assert.Equal({"非本月的结算单不允许作废！"}, Run(Sub() ClickRow(Grid("dgvJSD"), "DJNO", "JS14060001", "ZF")))
        ' FREOK 1 marks the account closed; btnFind reloads the list so the screen sees it.
        Db.Exec("UPDATE TBYSMONEY SET FREOK=1")
        Click(frm, "btnFind")
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        Assert.Equal({"此账户已销户！"}, Run(Sub() Click(frm, "Button10")))
    End Sub

    <Fact>
    Public Sub ClosingAnAccountIsRefusedWhileALoanOrAClaimIsOpen()
        Open("还款结算")
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        ' The 500 loan has nothing repaid, so closing is refused on the loan first.
        Assert.Equal({"此账户不可注销！因其借款尚未全部结清。"}, Run(Sub() Click(frm, "Button2")))
        ' FREOK+0 reads the flag as a number; still 0, the account stays open.
        Assert.Equal("0", Scalar("SELECT FREOK+0 FROM TBYSMONEY"))
        ' The loan repaid, the unpaid claim still keeps it open; paid too, it closes.
        Db.Exec("INSERT INTO TBRSQJD (SYSBH, YER, DJNO, DAT, EMPID, ISJ, FK, DG, CFGH, LEFTDAY, SHZT, SHJG) VALUES (2, '201407', 'JS14070001', '2014-07-30', 201, 500, 0, 0, 1, 1, N'已审核', 1)")
        Click(frm, "btnFind")
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        ' With the loan settled, the refusal moves to the 150 claim.
        Assert.Equal({"此账户不可注销！因其报销尚未全部结清。"}, Run(Sub() Click(frm, "Button2")))
        ' A second approved slip pays the 150.
        Db.Exec("INSERT INTO TBRSQJD (SYSBH, YER, DJNO, DAT, EMPID, ISJ, FK, DG, CFGH, LEFTDAY, SHZT, SHJG) VALUES (3, '201407', 'JS14070002', '2014-07-31', 201, 0, 150, 0, 1, 1, N'已审核', 1)")
        Click(frm, "btnFind")
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        ' Both settled, Button2 opens the account dialog, answered here with OK alone, and the
        ' account closes.
        Assert.Empty(Run(Sub() Click(frm, "Button2"), Account()))
        Assert.Equal("1", Scalar("SELECT FREOK+0 FROM TBYSMONEY"))
    End Sub

    <Fact>
    Public Sub TheCashierBooksShowTheAccountsSlipsLoansAndClaimsByMonth()
        ' A June loan of 300 and a July slip repaying 100, both for 张三.
        Db.Exec("INSERT INTO TBRSQJD (SYSBH, YER, DJNO, DAT, EMPID, ISJ, FK, DG, CFGH, LEFTDAY, CFNAM, SHZT, SHJG) VALUES " &
                "(2, '201406', 'JK14060001', '2014-06-02', 201, 300, 0, 0, 0, 0, N'定额备用金借款', N'已审核', 0), " &
                "(3, '201407', 'JS14070001', '2014-07-30', 201, 100, 0, 0, 1, 1, N'报销结算单', N'已审核', 1)")
        Open("出纳账簿")
        Assert.Equal("出纳账簿", frm.Text)
        ' The first row, 张三's: 300 from June as the opening balance, 500 lent in July and 100
        ' repaid, leaving 300 + 500 - 100 = 700.
        Assert.Equal({"300|500|100|700"}, Values(Grid("dgvView"), "DAT11", "DAT12", "DAT13", "DAT11234").Take(1))
        ClickRow(Grid("dgvView"), "EMPNAM", "张三")
        Assert.Equal({"100|0|0"}, Values(Grid("dgvJSD"), "收", "支", "抵"))
        ' The loan book runs a balance row by row: opening 300, the 500 loan makes 800, the 100
        ' repaid makes 700.
        Assert.Equal({"0|0|300", "500|0|800", "0|100|700"}, Values(Grid("dgvJKD"), "借", "还", "余额"))
        ' The claim book: a zero opening row, then the 150 claim with nothing paid, so 150 unpaid.
        Assert.Equal({"0|0|0", "150|0|150"}, Values(Grid("dgvBXD"), "报销", "支付", "未付"))
        ' btn1 shows the previous month: the June loan alone, and no slips.
        Click(frm, "btn1")
        Assert.Equal({"300|0|300"}, Values(Grid("dgvJKD"), "借", "还", "余额"))
        Assert.Empty(Values(Grid("dgvJSD"), "收"))
        ' btn3 lists the June and July rows together, the balance carried across both months.
        Click(frm, "btn3")
        Assert.Equal({"300|0|300", "500|0|800", "0|100|700"}, Values(Grid("dgvJKD"), "借", "还", "余额"))
    End Sub

    <Fact>
    Public Sub TheCashierAccountTakesItsWithdrawalsInAndTheClaimsTheSlipsPayOut()
        ' 李四 gets the type A account.
        Db.Exec("INSERT INTO TBYSMONEY (YER, BMID, BMNAM, EMPID, EMPNAM, HSTYP, HSTYPNAM, E3, E3ITEM) VALUES ('201407', 1, N'管理部', 202, N'李四', 'A', N'出纳备用金账户', 2, 2)")
        ' A July withdrawal of 1000 by 李四 and a slip for 张三 that takes in 100 repaid and pays out
        ' 150 of the claim.
        Db.Exec("INSERT INTO TBRSQJD (SYSBH, YER, DJNO, DAT, EMPID, ISJ, FK, DG, CFGH, LEFTDAY, CFNAM, SHZT, SHJG) VALUES " &
                "(2, '201407', 'JK14070002', '2014-07-01', 202, 1000, 0, 0, 0, 0, N'出纳备用金提款', N'已审核', 0), " &
                "(3, '201407', 'JS14070001', '2014-07-30', 201, 100, 150, 0, 1, 1, N'报销结算单', N'已审核', 1)")
        Open("出纳账簿")
        ' 月初借款余额 = 月初提款余额 0 + 本月提款 1000 - 本月支付报销款 150; the 100 repaid comes in.
        ClickRow(Grid("dgvView"), "EMPNAM", "李四")
        ' 950 is the 1000 withdrawn less the 150 paid out plus the 100 taken in, that is 850 +
        ' 100; the 150 paid also shows in DAT23.
        Assert.Equal("850|1000|100|950|150", Values(Grid("dgvView"), "DAT11", "DAT12", "DAT13", "DAT11234", "DAT23")(0))
        ' 张三's slip appears in the cashier's slips: 100 received, 150 paid, nothing set off.
        Assert.Equal({"100|150|0"}, Values(Grid("dgvJSD"), "收", "支", "抵"))
        ' The withdrawal is the cashier's only loan row.
        Assert.Equal({"1000|0|1000"}, Values(Grid("dgvJKD"), "借", "还", "余额"))
    End Sub

    <Fact>
    Public Sub PrintPreviewsTheChosenListWithTheAccounts()
        Open("还款结算")
        Run(Sub() Click(frm, "Button4"), Loaded(Sub(f)
                                                    ' Button4 opens the print choice; rb_Prt2 chooses
                                                    ' the second list and btnYes opens the preview.
                                                    Ctl(Of RadioButton)(f, "rb_Prt2").Checked = True
                                                    Click(f, "btnYes")
                                                End Sub))
        ' Single fails unless exactly one preview window is open.
        Dim rep = Application.OpenForms.OfType(Of ufrmShowRep).Single
        Dim viewer = Ctl(Of Microsoft.Reporting.WinForms.ReportViewer)(rep, "rvView")
        Assert.EndsWith("\report\repYszh2.rdlc", viewer.LocalReport.ReportPath)
        ' The report's data is the account list with its totals row.
        Assert.Equal({"张三", "∑"}, CType(viewer.LocalReport.DataSources.Single.Value, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("EMPNAM"))))
        rep.Close()
    End Sub

    <Fact>
    Public Sub TheTreeListsTheAccountsOfADepartmentOrAType()
        ' 李四 gets a type C account in department 2, 销售部, so the tree has a second department and a
        ' second type.
        Db.Exec("INSERT INTO TBYSMONEY (YER, BMID, BMNAM, EMPID, EMPNAM, HSTYP, HSTYPNAM, E3, E3ITEM) VALUES ('201407', 2, N'销售部', 202, N'李四', 'C', N'临时备用金账户', 2, 2)")
        Open("还款结算")
        Dim tree = Ctl(Of TreeView)(frm, "tvData")
        ' Selecting a node refills the list: the first department's node lists 张三 only, with the
        ' totals row.
        tree.SelectedNode = tree.Nodes(0).Nodes(0)
        Assert.Equal({"张三", "∑"}, Grid("dgvView").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("EMPNAM").Value)))
        Ctl(Of RadioButton)(frm, "rbKM").Checked = True
        ' rbKM switches the tree to account types; its click is raised after it is checked.
        Click(frm, "rbKM")
        ' The third type node, C, holds 李四 alone.
        tree.SelectedNode = tree.Nodes(0).Nodes(2)
        Assert.Equal({"李四", "∑"}, Grid("dgvView").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("EMPNAM").Value)))
        tree.SelectedNode = tree.Nodes(0)
        ' The root lists every account: two accounts and the totals row.
        Assert.Equal(3, Grid("dgvView").Rows.Count)
    End Sub
End Class
