Imports Microsoft.Win32
Imports RALBETRA

' Notices and SMS (ufrmSMS, module 10900): publishing a notice (spSMS, the navigation window's
' pop-up), one's own settings, and the SMS account through the EUCPComm stand-in.
Public Class SmsTests
    Implements IDisposable

    ' E200 and E201 may open the module; E202 has left. Notice kinds 1 (receivers E200, E201) and
    ' 2 (receiver E200) are set up in module settings.
    Public Sub New()
        Db.Load("INSERT INTO employees (SYSBH, 員工編號, 員工姓名, password, 部門) VALUES (200, 'E200', N'张三', 'pw', '1'), (201, 'E201', N'李四', 'pw', '1'), (202, 'E202', N'王五', 'pw', 'away')",
                "INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (5, '05', N'员工', 0, 'F', 'T', 'F')",
                "INSERT INTO tbsysuser (GRPID, YHID, YHGH, YHNAM, ISUSRTRT, ISGRPTRT) VALUES (5, 200, 'E200', N'张三', 0, 1), (5, 201, 'E201', N'李四', 0, 1)",
                "INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, `SHOW`) VALUES (1, 5, 0, 10900, 1)",
                "INSERT INTO tbsyssms (SYSBH, FLAG, XTFLAG, SJFLAG, MODH, TITLE, ISGB, QTXT, JB, HJ, WSEL) VALUES " &
                "(1, 1, 1, 0, '10300', N'权限变更', 0, N'权限已变更', 1, 0, 'select @intOutput=count(ITEMID) from tbsyssmslog where EMPID=#@EMPID# AND SMSBH=01'), " &
                "(2, 1, 1, 0, '10100', N'部门变更', 0, N'部门已变更', 1, 0, 'select @intOutput=count(ITEMID) from tbsyssmslog where EMPID=#@EMPID# AND SMSBH=02')",
                "INSERT INTO tbsyssmsd (BH, EMPID, EMPNAM, EMPNO, ALLOW) VALUES (1, 200, N'张三', 'E200', 0), (2, 200, N'张三', 'E200', 0), (1, 201, N'李四', 'E201', 0)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    Private Shared Function Hint() As ufrmHint
        ' The pop-up is the navigation window's mySmsTask; DirectCast throws if sysUtils.frmAccept
        ' is not a ufrmsysFace_YS.
        Return DirectCast(sysUtils.frmAccept, ufrmsysFace_YS).mySmsTask
    End Function

    Private Shared Sub Click(frm As Form, button As String)
        Raise(Ctl(Of Button)(frm, button), "OnClick", EventArgs.Empty)
        ' Pumps after each click so that the tests' assertions follow whatever the click left
        ' pending.
        Pump()
    End Sub

    <Fact>
    Public Sub PublishingANoticeDeliversItToItsRecipientsAndPopsItUp()
        ' E200 refuses notice kind 1, so kind 1 reaches only E201.
        Db.Exec("UPDATE tbsyssmsd SET ALLOW=1 WHERE BH=1 AND EMPID=200")
        Program.Start("SYS01")
        Dim frm = Program.Open("系统通知与短信")
        Using d As New Dialogs
            ' With txtTZ empty the notice is refused with a message and nothing is written.
            Click(frm, "btnTZ")
            Assert.Equal({"通知的内容不能为空"}, d.Messages)
        End Using
        Ctl(Of TextBox)(frm, "txtTZ").Text = "周五停电"
        Click(frm, "btnTZ")
        ' The broadcast (3) reaches everyone in service; kind 1 its receiver who did not refuse it.
        Assert.Equal("1:201,2:200,3:102,3:200,3:201", Db.Scalar("select group_concat(smsbh,':',empid order by smsbh,empid) from tbsyssmslog where dat=date_format(curdate(),'%Y-%m-%d')"))
        Assert.Equal("周五停电", Hint().Controls(0).Text)
        ' Publishing again delivers only the new notice, into the pop-up already open.
        Ctl(Of TextBox)(frm, "txtTZ").Text = "周六加班"
        Click(frm, "btnTZ")
        ' 5 rows before plus 3 for the second broadcast: kinds 1 and 2 are not delivered again.
        Assert.Equal(8L, Db.Scalar("select count(*) from tbsyssmslog"))
        Assert.Equal("周六加班", Hint().Controls(0).Text)
        ' Signed in as a recipient, the first unread notice pops up; closing it marks it read.
        Program.Start("E201", "pw")
        Assert.Equal("权限已变更", Hint().Controls(0).Text)
        Hint().Close()
        ' Closing the pop-up sets isxtold to 1 on E201's kind 1 row.
        Assert.Equal(1, Db.Scalar("select isxtold from tbsyssmslog where smsbh=1 and empid=201"))
    End Sub

    <Fact>
    Public Sub AnEmployeeSavesTheMobileNumberRefusesANoticeKindAndKeepsTheGridFormat()
        Program.Start("E200", "pw")
        Dim frm = Program.Open("系统通知与短信")
        Dim grid = Ctl(Of DataGridView)(frm, "dgvView")
        ' Only these four columns are visible to the employee, in this order.
        Assert.Equal({"通知", "系统通知", "手机短信", "拒绝"}, grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
        Ctl(Of TextBox)(frm, "txtSJH").Text = "13912345678"
        ' ALLOW ticked on kind 2 refuses it; kind 1 stays allowed.
        grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("BH").Value = 2).Cells("ALLOW").Value = True
        Using d As New Dialogs
            Click(frm, "btnSav1")
            Raise(grid, "OnDoubleClick", EventArgs.Empty)
            ' btnSav1 saves the settings, and a double click on the grid stores its format; each
            ' shows one message.
            Assert.Equal({"设定已经更新成功", "表格格式已经被记忆！"}, d.Messages)
        End Using
        Assert.Equal("13912345678", Db.Scalar("select 手機 from employees where SYSBH=200"))
        ' The mobile number is copied onto both of E200's kind rows; only kind 2 has allow 1.
        Assert.Equal("1:13912345678:0,2:13912345678:1", Db.Scalar("select group_concat(bh,':',sjh,':',allow order by bh) from tbsyssmsd where empid=200"))
        ' The stored format keeps one shown row per visible column, under module 10900 and
        ' employee E200.
        Assert.Equal(4L, Db.Scalar("select count(*) from tbsysformat where modbh=10900 and empno='E200' and colshow=1"))
    End Sub

    <Fact>
    Public Sub Sys01RegistersTheSmsAccountAndTheTopUpIsRefused()
        Program.Start("SYS01")
        Dim frm = Program.Open("系统通知与短信")
        ' Tab 1 holds the SMS account controls, used here as SYS01.
        Ctl(Of TabControl)(frm, "tabMain").SelectedIndex = 1
        Ctl(Of TextBox)(frm, "txtZCXLH").Text = "6SDK-0001"
        Ctl(Of TextBox)(frm, "txtZCMM").Text = "123456"
        Using d As New Dialogs
            For Each b In {"btnReg", "btnCZ", "btnYE", "btnPrc"}
                Click(frm, b)
            Next
            ' One message per button in turn: registration succeeds, top-up fails, the balance
            ' reads 0 and the price is shown.
            Assert.Equal({"注册成功", "网络故障", "0 元", "手机短信: 0.1元/条(67个字)"}, d.Messages)
        End Using
        ' Registration stores the serial under HKCU\LRFSMS as SMSSN.
        Assert.Equal("6SDK-0001", Registry.CurrentUser.OpenSubKey("LRFSMS").GetValue("SMSSN"))
    End Sub

    <Fact>
    Public Sub SendingAnSmsWritesTheOutbox()
        Dim outbox = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EUCPComm.outbox.txt")
        ' The outbox is deleted first, so it ends up holding only this test's sends.
        IO.File.Delete(outbox)
        Program.Start("SYS01")
        Dim frm = Program.Open("系统通知与短信")
        Ctl(Of TabControl)(frm, "tabMain").SelectedIndex = 1
        Using d As New Dialogs
            ' A valid send, a number "12345" rejected with code -3, and an empty message refused
            ' before sending.
            For Each msg In {({"13800001111", "报销已批准"}), ({"12345", "x"}), ({"13800001111", ""})}
                Ctl(Of TextBox)(frm, "txtSJHM").Text = msg(0)
                Ctl(Of TextBox)(frm, "txtSMS").Text = msg(1)
                Click(frm, "btnSend")
            Next
            Assert.Equal({"发送成功", "其他错误值:-3", "短信内容和手机号码不能为空"}, d.Messages)
        End Using
        ' Only the successful send reaches the outbox, as number and text split by a tab.
        Assert.Equal({"13800001111" & vbTab & "报销已批准"}, IO.File.ReadAllLines(outbox))
    End Sub

    <Fact>
    Public Sub OnlySys01MayUseTheSecondTab()
        Program.Start("E200", "pw")
        Dim frm = Program.Open("系统通知与短信")
        Using d As New Dialogs
            Ctl(Of TabControl)(frm, "tabMain").SelectedIndex = 1
            Pump()
            ' Choosing tab 1 as anyone but SYS01 gives the refusal message.
            Assert.Equal({"您无本版块的操作权限"}, d.Messages)
        End Using
        ' All three panels end up disabled after the refusal.
        Assert.False(Ctl(Of Panel)(frm, "pnlTop").Enabled Or Ctl(Of Panel)(frm, "pnlClient").Enabled Or Ctl(Of Panel)(frm, "pnlBottom").Enabled)
    End Sub
End Class
