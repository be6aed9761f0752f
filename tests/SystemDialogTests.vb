' The system menu's dialogs, opened from the main window's menu as SYS01 (empty password).
Public Class SystemDialogTests
    Implements IDisposable

    Public Sub New()
        ' Loads only the base data, then signs in as SYS01, whose password is empty.
        Db.Load()
        Program.Start("SYS01")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Program.Stop()
    End Sub

    ''' <summary>
    ''' The windows handed to the answers; Run disposes them after each menu click.
    ''' </summary>
    Private ReadOnly shown As New List(Of Form)

    ' Clicks a system menu item; the dialogs it opens are answered in turn. Returns the messages.
    Private Function Run(item As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        ' A step's exception from an earlier Run must not fail this one.
        failure = Nothing
        Using d As New Dialogs(answers)
            ' The answers are taken in the order the dialogs appear while the click runs.
            Program.MenuItem(item).PerformClick()
            ' Disposed here, as Mono's finalizer would lay out their owner windows when fonts are gone.
            shown.ForEach(Sub(f) f.Dispose())
            ' The step's exception is kept as the inner exception, so its stack trace survives.
            If failure IsNot Nothing Then Throw New Exception("In the dialog: " & failure.Message, failure)
            Return d.Messages
        End Using
    End Function

    ' An answer: steps run on the shown window outside the answering timer, so that the windows
    ' they open are answered too; a failing step closes the window and fails the test.
    Private Function Steps(act As Action(Of Form)) As Action(Of Form)
        Return Sub(f)
                   shown.Add(f)
                   f.BeginInvoke(Sub()
                                     Try
                                         act(f)
                                     Catch ex As Exception
                                         failure = ex
                                         ' Disposing ends the window, so the click that opened it
                                         ' can return and the test can fail.
                                         f.Dispose()
                                     End Try
                                 End Sub)
               End Sub
    End Function

    Private Shared Sub Click(f As Control, name As String)
        Raise(Ctl(Of Control)(f, name), "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Sub Enter(f As Control, name As String, text As String)
        Ctl(Of TextBox)(f, name).Text = text
        ' The forms act on the Enter key, so KeyDown with Enter is raised after the text is set.
        Raise(Ctl(Of TextBox)(f, name), "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes a modal dialog with OK.
    ''' </summary>
    Private Shared ReadOnly OK As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK

    ' The password re-check (ufrmXChk) answered with a password.
    Private Shared Function Check(pwd As String) As Action(Of Form)
        Return Sub(f)
                   Ctl(Of TextBox)(f, "txtPwd").Text = pwd
                   Click(f, "btnInit")
               End Sub
    End Function

    <Fact>
    Public Sub ChangePasswordChecksTheOldOneAndTheNewOneTwice()
        ' The old password "x" is wrong and "" is right; then "n2" fails to match "n1", and the
        ' second try with "n1" succeeds.
        Dim messages = Run("修改密码", Steps(Sub(f)
                                                Enter(f, "txtOld", "x")
                                                Enter(f, "txtOld", "")
                                                Ctl(Of TextBox)(f, "txtNew1").Text = "n1"
                                                Enter(f, "txtNew2", "n2")
                                                Ctl(Of TextBox)(f, "txtNew2").Text = "n1"
                                                Click(f, "btnOk")
                                            End Sub))
        Assert.Equal({"密码不正确，请重新输入！", "新密码输入不一致，重新输入！", "修改密码成功！"}, messages)
        Assert.Equal("n1", Db.Scalar("select password from employees where 員工編號='SYS01'"))
        ' The session's password changes along with the stored one.
        Assert.Equal("n1", sysUtils.pubEmpPwd)
    End Sub

    <Fact>
    Public Sub LockStaysUntilThePasswordIsGiven()
        ' The lock is checked against pubEmpPwd: the stored password is empty, yet "pw" unlocks.
        sysUtils.pubEmpPwd = "pw"
        Dim stayed As Boolean
        Dim messages = Run("锁定系统", Steps(Sub(f)
                                                Enter(f, "txtPwd", "x")
                                                ' Read after the wrong password, before the right
                                                ' one closes the window.
                                                stayed = f.Visible
                                                Enter(f, "txtPwd", "pw")
                                            End Sub))
        Assert.True(stayed)
        Assert.Contains("密码输入不正确,请重新输入！", messages)
    End Sub

    <Fact>
    Public Sub AboutShowsTheCompany()
        Db.Exec("update TBCWPARAM set VALSTR='东莞测试公司' where NAMSTR='company'")
        Dim caption = ""
        Run("关于", Steps(Sub(f)
                            caption = Ctl(Of Label)(f, "lbCompany").Text
                            Click(f, "btnCancel")
                        End Sub))
        ' The company parameter is shown after a fixed prefix.
        Assert.Equal("授权使用单位: 东莞测试公司", caption)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Run("退出", Steps(Sub(f) Click(f, "btnCancel")))
        Assert.True(Program.Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub InitialiseClearsTheTransactionsAfterThePasswordCheck()
        ' One row in each of the seven tables the initialisation clears.
        Db.Exec("INSERT INTO tbsysevent (BH, EMPNO) VALUES (0, 'SYS01'); INSERT INTO TBYSFLOW (MODH, SYSH) VALUES (250021, 1); " &
                "INSERT INTO TBYSFLOWDET (MODH, SYSH) VALUES (250021, 1); INSERT INTO tbsyssmslog (SMSBH, EMPID) VALUES (1, 102); " &
                "INSERT INTO TBYSSYSPZ (SYSBH, PZBH, PZZ) VALUES (2, '000001', 'Z'); INSERT INTO TBRSQJD (SYSBH) VALUES (2); INSERT INTO TBCWFKD (SYSBH) VALUES (2)")
        Const count = "select (select count(*) from tbsysevent) + (select count(*) from TBYSFLOW) + (select count(*) from TBYSFLOWDET) + (select count(*) from tbsyssmslog)" &
                      " + (select count(*) from TBYSSYSPZ) + (select count(*) from TBRSQJD) + (select count(*) from TBCWFKD)"
        ' The counts of these setup tables must come through both runs unchanged.
        Dim setup = Db.Scalar("select concat((select count(*) from tbsystyp), '|', (select count(*) from TBSYSTRANT), '|', (select count(*) from tbsysmenusub))")
        Dim before = CLng(Db.Scalar(count))
        ' The answers are: click btnInit, Yes to the confirmation, then the password re-check;
        ' with "x" it fails and nothing is cleared.
        Assert.Contains("密码验证错误!", Run("数据初始化", Steps(Sub(f) Click(f, "btnInit")), Dialogs.Yes, Check("x")))
        Assert.Equal(before, CLng(Db.Scalar(count)))
        ' With the right password, all seven tables are emptied.
        Assert.Contains("初始化成功！", Run("数据初始化", Steps(Sub(f) Click(f, "btnInit")), Dialogs.Yes, Check("")))
        Assert.Equal(0L, CLng(Db.Scalar(count)))
        Assert.Equal(setup, Db.Scalar("select concat((select count(*) from tbsystyp), '|', (select count(*) from TBSYSTRANT), '|', (select count(*) from tbsysmenusub))"))
        ' Initialisation also sets the version parameter and SYS01's name.
        Assert.Equal("2012.01.01", Db.Scalar("select pval from tbsysparam where pnam='version'"))
        Assert.Equal("管理员", Db.Scalar("select 員工姓名 from employees where 員工編號='SYS01'"))
    End Sub

    <Fact>
    Public Sub BackupThenRestoreBringsTheDataBack()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "ralbetra-test.bak")
        ' Deleted first, so Exists shows that this run's backup wrote it.
        IO.File.Delete(file)
        ' Backs up, changes the company, switches to restore with rb2 and restores from the same
        ' file.
        Dim messages = Run("数据备份与恢复", Steps(Sub(f)
                                                     Click(f, "btnSavOpen")
                                                     Click(f, "btnOk")
                                                     Db.Exec("update TBCWPARAM set VALSTR='改过' where NAMSTR='company'")
                                                     Click(f, "rb2")
                                                     Click(f, "btnSavOpen")
                                                     Click(f, "btnOk")
                                                     Click(f, "btnCancel")
                                                 End Sub),
                           Dialogs.File(file), Dialogs.Yes, Check(""), OK, Dialogs.File(file), Dialogs.Yes, Check(""))
        Assert.Equal({"确定执行备份操作吗？", "操作已经成功！", "确定执行恢复操作吗？", "操作已经成功！"}, messages)
        Assert.True(IO.File.Exists(file))
        ' The restore brings back the value saved before the change.
        Assert.Equal("试用单位", Db.Scalar("select VALSTR from TBCWPARAM where NAMSTR='company'"))
    End Sub
End Class
