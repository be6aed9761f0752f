Imports System.Reflection
Imports RALBETRA

' The petty-cash job through the screens as the program joins them, each screen reading what the
' one before wrote: accounts (还款结算), a loan (借款单), a claim on a budget line (预算科目,
' 费用报销单), the settlement slip and the cashier books (出纳账簿). 张三 (E200) borrows, 李四
' (E300) is the cashier.
Public Class PettyCashFlowTests
    Implements IDisposable

    Private frm As Form

    Public Sub New()
        Db.Load("INSERT INTO employees (SYSBH, 員工編號, 員工姓名, 部門, DEPT, PwdValidDays, 職務, zzzt) VALUES " &
                "(200, 'E200', N'张三', '1', N'管理部', 1, N'业务员', N'在职'), (300, 'E300', N'李四', '1', N'管理部', 1, N'出纳', N'在职')")
        Program.Start("SYS01")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ' Picks the row whose column col holds value in a picker (ufrmShowtip).
    Private Function Pick(col As String, value As String) As Action(Of Form)
        Return Loaded(Sub(f)
                          Dim g = Ctl(Of DataGridView)(f, "dgvData")
                          g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(col).Value) = value).Cells(col)
                          Ctl(Of Button)(f, "btnImp").PerformClick()
                      End Sub)
    End Function

    Private Function Click(name As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Run(Sub() Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty), answers)
    End Function

    Private Sub Open(menu As String)
        If frm IsNot Nothing Then frm.Close()
        frm = Program.Open(menu)
    End Sub

    Private Function Box(name As String) As Control
        Return Ctl(Of Control)(frm, name)
    End Function

    ' Step A (审核) of the record on the screen.
    Private Sub Approve()
        Click("Button5")
        Dim menu = CType(GetType(ufrmTabOne).GetProperty("cmsPop", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), ContextMenuStrip)
        Run(Sub() menu.Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = "A").PerformClick())
        Assert.Equal("已审核", Box("txtSHZT").Text)
    End Sub

    Private Function Grid(name As String) As DataGridView
        Return Ctl(Of DataGridView)(frm, name)
    End Function

    Private Sub ClickRow(name As String)
        Dim g = Grid("dgvView")
        Dim row = g.Rows.Cast(Of DataGridViewRow).First(Function(r) sysUtils.readValue(r.Cells("EMPNAM").Value) = name)
        g.CurrentCell = row.Cells("EMPNAM")
        Raise(g, "OnCellClick", New DataGridViewCellEventArgs(g.CurrentCell.ColumnIndex, row.Index))
        Pump(50)
    End Sub

    Private Function Values(grid As String, ParamArray cols() As String) As String()
        Return Me.Grid(grid).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", cols.Select(Function(c) CDec(Val(sysUtils.readValue(r.Cells(c).Value))).ToString("0.##")))).ToArray
    End Function

    ' The account dialog: the employee and the type (0 A, 1 B), then OK.
    Private Function Account(emp As String, typ As Integer) As Action(Of Form)
        Return Loaded(Sub(f)
                          Dim cmb = Ctl(Of ComboBox)(f, "cmbEMP")
                          cmb.SelectedIndex = cmb.Items.Cast(Of String).ToList.FindIndex(Function(s) s.StartsWith(emp))
                          Ctl(Of ComboBox)(f, "cmbHSTYP").SelectedIndex = typ
                          Raise(Ctl(Of Button)(f, "btnOK"), "OnClick", EventArgs.Empty)
                      End Sub)
    End Function

    <Fact>
    Public Sub ALoanAndAClaimEnteredOnTheScreensAreSettledOnTheSlipAndShownInTheBooks()
        ' 张三's approved budget line for 差旅费.
        Open("预算科目")
        Box("txtKMMC").Text = "差旅费"
        Click("Button1")
        Click("btnPerson", Loaded(Sub(f)
                                      Ctl(Of NumericUpDown)(f, "numJE").Value = 5000
                                      Ctl(Of Button)(f, "btnOk").PerformClick()
                                  End Sub))
        For Each r As DataGridViewRow In Grid("dgvMain").Rows
            If Not r.IsNewRow Then r.Cells("SHJG").Value = True
        Next
        Click("Button1")
        Open("还款结算")
        Assert.Empty(Click("btnAdd", Account("E300", 0)))
        Assert.Empty(Click("btnAdd", Account("E200", 1)))
        Open("借款单")
        Click("btnXjkr", Pick("员工编号", "E200"))
        Box("txtISJ").Text = "1000"
        Assert.Equal({"数据已经成功保存!"}, Click("Button1"))
        Approve()
        ' The claim reads the claimant's loan and account: it is to be settled against the loan.
        Open("费用报销单")
        Ctl(Of TabControl)(frm, "tcMain").SelectedIndex = 1
        Click("btnXbxr", Pick("工号", "E200"))
        Assert.Equal({"1000", "需要还款结算"}, {Val(Box("txtJSBH").Text).ToString, Box("cmbJSFS").Text})
        Click("btnClsone")
        Click("btnXyskm", Pick("编号", "0001"))
        Click("btnXdx", Pick("编号", "E200"))
        Box("txt1DF").Text = "600"
        Box("cmb1ZY").Text = "差旅费"
        Assert.Empty(Click("btnIns"))
        Assert.Equal({"数据已经成功保存!"}, Click("Button1"))
        Approve()
        ' 300 repaid and the whole claim set against the loan leave 100 owed and nothing unpaid.
        Open("还款结算")
        ClickRow("张三")
        Assert.Equal({"0|0", "1000|600", "1000|600"}, Values("dgvView", "DAT11234", "DAT21234"))
        Assert.Empty(Click("Button10", Loaded(Sub(f)
                                                   Ctl(Of TextBox)(f, "txtISJ").Text = "300"
                                                   Ctl(Of TextBox)(f, "txtDG").Text = "600"
                                                   Raise(Ctl(Of Button)(f, "Button1"), "OnClick", EventArgs.Empty)
                                                   f.Close()
                                               End Sub)))
        ' The cashier's account takes the 300 in.
        Assert.Equal({"300|0", "100|0", "100|0"}, Values("dgvView", "DAT11234", "DAT21234"))
        Open("出纳账簿")
        ClickRow("张三")
        Assert.Equal({"300|0|600"}, Values("dgvJSD", "收", "支", "抵"))
        Assert.Equal({"1000|0|1000", "0|900|100"}, Values("dgvJKD", "借", "还", "余额"))
        Assert.Equal({"600|0|600", "0|600|0"}, Values("dgvBXD", "报销", "支付", "未付"))
    End Sub
End Class
