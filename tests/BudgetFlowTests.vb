Imports System.Reflection
Imports RALBETRA

' The budget flow through the screens as the program joins them, on a fresh database: a subject
' with a department budget (预算科目), a claim against it approved and posted (费用报销单), and
' the year's figures in 资金预算申请/报销一览表.
Public Class BudgetFlowTests
    Implements IDisposable

    ''' <summary>
    ''' The screen under test. Each Program.Open replaces it, and Click always acts on the current
    ''' one.
    ''' </summary>
    Private frm As Form

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ''' <summary>
    ''' Clears failure, runs act with the given answers under Dialogs, and pumps. If an exception
    ''' was recorded in failure, it is rethrown wrapped, so an assertion failing inside a dialog
    ''' answer fails the test. Otherwise the collected messages are returned.
    ''' </summary>
    Private Function Run(act As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        failure = Nothing
        Using d As New Dialogs(answers)
            act()
            Pump(100)
            If failure IsNot Nothing Then Throw New Exception("In the dialog: " & failure.Message, failure)
            Return d.Messages
        End Using
    End Function

    ' Picks the row of a picker (ufrmShowtip) whose 编号 is code.
    Private Function Pick(code As String) As Action(Of Form)
        Return Loaded(Sub(f)
                          Dim g = Ctl(Of DataGridView)(f, "dgvData")
                          g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("编号").Value) = code).Cells("编号")
                          Ctl(Of Button)(f, "btnImp").PerformClick()
                      End Sub)
    End Function

    Private Function Click(name As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Run(Sub() Raise(Ctl(Of Control)(frm, name), "OnClick", EventArgs.Empty), answers)
    End Function

    <Fact>
    Public Sub ABudgetSetUpAndAClaimPostedThroughTheScreensShowInTheFundList()
        ' No seed statements are given, so every subject, claim and figure here comes from the
        ' screens.
        Db.Load()
        Program.Start("SYS01")
        frm = Program.Open("预算科目")
        Ctl(Of TextBox)(frm, "txtKMMC").Text = "差旅费"
        Assert.Equal({"数据已经成功保存!"}, Click("Button1"))
        ' The dialog's 10000 becomes the department budget that later shows as 申请合计.
        Click("btnDept", Loaded(Sub(f)
                                    Ctl(Of NumericUpDown)(f, "numJE").Value = 10000
                                    Ctl(Of Button)(f, "btnOk").PerformClick()
                                End Sub))
        Dim lines = Ctl(Of DataGridView)(frm, "dgvMain")
        ' Ticking SHJG approves the line. Moving the current cell ends the edit, so the tick is in
        ' the row before Button1 saves.
        lines.Rows(0).Cells("SHJG").Value = True
        lines.CurrentCell = lines.Rows(0).Cells("KMBH")
        Assert.Equal({"数据已经成功保存!"}, Click("Button1"))

        frm = Program.Open("费用报销单")
        Ctl(Of TabControl)(frm, "tcMain").SelectedIndex = 1
        Click("btnClsone")
        ' The claim picks subject 0001, the one just saved, and object 1.
        Click("btnXyskm", Pick("0001"))
        Click("btnXdx", Pick("1"))
        Ctl(Of TextBox)(frm, "txt1DF").Text = "1500"
        Ctl(Of ComboBox)(frm, "cmb1ZY").Text = "差旅费"
        Assert.Empty(Click("btnIns"))
        Assert.Equal({"数据已经成功保存!"}, Click("Button1"))
        ' Public and non-public flags are both given, so cmsPop is found however the form declares
        ' it.
        Dim steps = CType(frm.GetType.GetProperty("cmsPop", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(frm), ContextMenuStrip)
        ' Each step is run as Button5 and then the tagged item, for A, B and C in that order.
        For Each tag In {"A", "B", "C"}
            Click("Button5")
            Run(Sub() steps.Items.Cast(Of ToolStripItem).First(Function(i) CStr(i.Tag) = tag).PerformClick())
        Next

        frm = Program.Open("资金预算申请/报销一览表")
        Ctl(Of DateTimePicker)(frm, "dat1").Value = #1/1/2014#
        Ctl(Of DateTimePicker)(frm, "dat2").Value = #1/1/2014#
        Click("btnFind")
        ' The columns shown under these heads, the subject's row then the totals row.
        Dim grid = Ctl(Of DataGridView)(frm, "dgvView")
        ' Finds the single visible column with this header text and takes Val of each row's cell.
        ' Single fails if none or two visible columns share the header.
        Dim shown = Function(head As String) grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) Val(sysUtils.readValue(r.Cells(grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.Visible AndAlso c.HeaderText = head).Index).Value))).ToArray
        Assert.Equal({10000.0, 10000.0}, shown("申请合计"))
        Assert.Equal({1500.0, 1500.0}, shown("报销合计"))
        ' The whole 1500 of the claim falls in the 7月 column.
        Assert.Equal({1500.0, 1500.0}, shown("7月报销"))
    End Sub
End Class
