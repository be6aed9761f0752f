' The main program's start, sign-in and menus.
Public Class MainTests
    Implements IDisposable

    ''' <summary>
    ''' Seeds one menu group holding modules 900100 and 900200, group 5 whose only tbsystrant row
    ''' shows module 900200 (ISGRP=1, SHOW=1), and employee E200 in that group with group rights
    ''' (ISGRPTRT=1, ISUSRTRT=0), so each test can compare the administrator with a restricted user.
    ''' </summary>
    Public Sub New()
        Db.Load("INSERT INTO tbsysmenu (BH, DIRNAM, XH) VALUES (1, N'业务', 1)",
                "INSERT INTO tbsysmenusub (BH, DIRBH, MODNAM) VALUES (900100, 1, N'测试甲'), (900200, 1, N'测试乙')",
                "INSERT INTO groups (sysid, 群組編號, 群組名稱, PREID, ISCK, AVAID, TMPHAS) VALUES (5, '05', N'出纳', 0, 'F', 'T', 'F')",
                "INSERT INTO employees (SYSBH, 員工編號, 員工姓名, username, 工號, password, 部門, DEPT, PwdValidDays, zzzt) VALUES (200, 'E200', N'张三', 'E200', 'E200', 'pw', '1', N'管理部', 1, N'在职')",
                "INSERT INTO tbsysuser (GRPID, YHID, YHGH, YHNAM, ISUSRTRT, ISGRPTRT) VALUES (5, 200, 'E200', N'张三', 0, 1)",
                "INSERT INTO tbsystrant (ISGRP, GRPUSRID, TRTID, MODBH, `SHOW`) VALUES (1, 5, 0, 900200, 1)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the program after every test, passed or failed, lets the next test's
        ' Program.Start begin from a fresh main window and sign-in.
        Program.Stop()
    End Sub

    <Fact>
    Public Sub StartLoadsTheParametersAndSignInBuildsTheMenus()
        ' With only the account given, SYS01 signs in with an empty password; the parameters read
        ' next are filled from tbsysparam at start.
        Program.Start("SYS01")
        Assert.Equal("2012.01.01", JalsaVio.sysUtils.pubShareHash("version"))
        Assert.Equal("", JalsaVio.sysUtils.pubShareHash("prtp4"))
        ' The administrator gets "1" here and E200 gets "0" below, so this flag separates full
        ' rights from rights filtered through tbsystrant.
        Assert.Equal("1", JalsaVio.sysUtils.pubEmpTrant)
        Assert.NotNull(Program.MenuItem("测试甲"))
        Assert.NotNull(Program.MenuItem("测试乙"))
        Assert.IsType(Of RALBETRA.ufrmsysFace_YS)(JalsaVio.sysUtils.frmAccept)
        ' A user of a group that may open only one module sees only that one.
        Program.Start("E200", "pw")
        Assert.Equal("0", JalsaVio.sysUtils.pubEmpTrant)
        Assert.Null(Program.MenuItem("测试甲"))
        Assert.NotNull(Program.MenuItem("测试乙"))
    End Sub

    <Fact>
    Public Sub SignInSetsTheUserCountsTheLoginAndLogsIt()
        Program.Start("E200", "pw")
        ' Number, name and SYSBH 200 come from E200's employees row, and pubDepNo and pubDepNam
        ' from its 部門 '1' and DEPT.
        Assert.Equal({"E200", "张三", "200", "1", "管理部", "1"}, {sysUtils.pubEmpNo, sysUtils.pubEmpNam, sysUtils.pubEmpId, sysUtils.pubDepNo, sysUtils.pubDepNam, sysUtils.pubDepId})
        ' Sign-in stores the account under HKCU\FYERP as LOGIN.
        Assert.Equal("E200", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("FYERP").GetValue("LOGIN"))
        Assert.Equal("1", Db.Scalar("select pval from tbsysparam where pnam='mpsdatstyle'"))
        ' A successful sign-in writes exactly one [系统->登入] event for the account.
        Assert.Equal(1L, Db.Scalar("select count(*) from tbsysevent where empno='E200' and shtyp='[系统->登入]'"))
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        ' Dialogs records each message shown while it is in scope, in order, in Messages.
        Using d As New Dialogs
            ' A refused sign-in makes Start return Nothing instead of a main window.
            Assert.Null(Program.Start("E200", "bad"))
            Assert.Equal({"用户名或密码输入不正确，请重新输入！"}, d.Messages)
        End Using
        ' No event of any kind is logged for a refused sign-in.
        Assert.Equal(0L, Db.Scalar("select count(*) from tbsysevent"))
    End Sub

    <Fact>
    Public Sub TheLanguageBoxSwitchesTheCaptions()
        Dim login As New RALBETRA.ufrmLogin
        ' Index 1 of cmbDataYear switches the login form's captions to traditional characters at
        ' once, without reopening the form.
        Ctl(Of ComboBox)(login, "cmbDataYear").SelectedIndex = 1
        Assert.Equal("2.本軟件爲正式授權版", Ctl(Of Label)(login, "lb_2").Text)
        Assert.Equal("網址:http://www.vendor.example", Ctl(Of Label)(login, "lb_9").Text)
        ' Signed in with 繁体, the system menu is traditional too.
        Try
            Program.Start("SYS01", "", True)
            Assert.Equal("系統(&S)", Program.Main.MainMenuStrip.Items.Cast(Of ToolStripItem).Last(Function(i) i.Name = "tsmSys").Text)
        Finally
            ' The box is put back to index 0 even if an assert fails, so the simplified captions
            ' checked next are restored.
            Ctl(Of ComboBox)(login, "cmbDataYear").SelectedIndex = 0
        End Try
        Assert.Equal("登陆用户：", Ctl(Of Label)(login, "lbUser").Text)
        Assert.Equal("关闭退出", Ctl(Of Button)(login, "btnCancel").Text)
        Assert.Equal("登陆系统", login.Text)
    End Sub

    <Fact>
    Public Sub HelpTellsWhoMaySignIn()
        Using d As New Dialogs
            ' Raise calls the protected OnClick, so btnYS's handler runs on a form that is never
            ' shown.
            Raise(Ctl(Of Button)(New RALBETRA.ufrmLogin, "btnYS"), "OnClick", EventArgs.Empty)
            Assert.Equal({"登陆帐号：1、管理员帐号：SYS01 拥有全部权限; 2、操作员帐号，操作权限由管理员统一分配."}, d.Messages)
        End Using
    End Sub

    ' Switch user, with the navigation window maximized as the program shows it: the login as the
    ' main window's child (not shown: showing runs the trial check).
    <Fact>
    Public Sub SwitchingToAUserWithFewerRightsShrinksTheMenus()
        Program.Start("SYS01")
        sysUtils.frmAccept.WindowState = FormWindowState.Maximized
        Dim login As New RALBETRA.ufrmLogin With {.MdiParent = Program.Main}
        Ctl(Of TextBox)(login, "txtUser").Text = "E200"
        Ctl(Of TextBox)(login, "txtPwd").Text = "pw"
        Using d As New Dialogs()
            ' btnSure takes the account and password from txtUser and txtPwd filled above.
            Raise(Ctl(Of Button)(login, "btnSure"), "OnClick", EventArgs.Empty)
            ' Pump processes queued window messages so work started by the click ends before the
            ' asserts.
            Pump()
            ' No message at all means the switch to E200 was accepted.
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal("0", sysUtils.pubEmpTrant)
        Assert.Null(Program.MenuItem("测试甲"))
        Assert.NotNull(Program.MenuItem("测试乙"))
    End Sub

    ' The first-run setup ends by restarting the program: it runs in the helper process
    ' tests/SetupRun, which prints the messages shown, the HKCU\FYERP values and "restarted".
    Private Shared Function RunSetup(pwd As String) As String
        ' The SetupRun folder is expected beside the test assembly.
        Dim dir = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Db).Assembly.Location), "SetupRun")
        ' Runs SetupRun.exe under mono with server localhost\FY, user SA, the given password and
        ' the folder as the last argument; quoted paths survive spaces.
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" ""localhost\FY"" SA {1} ""{2}""", IO.Path.Combine(dir, "SetupRun.exe"), pwd, dir)) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(info)
            ' Reading output asynchronously before waiting keeps a full output pipe from stalling
            ' the child.
            Dim out = p.StandardOutput.ReadToEndAsync()
            ' A setup still running after 60 seconds is killed; out.Result then holds whatever it
            ' printed.
            If Not p.WaitForExit(60000) Then p.Kill()
            Return out.Result
        End Using
    End Function

    <Fact>
    Public Sub FirstRunSetupAttachesTheDatabaseRegistersItAndRestarts()
        ' Dropping JYFY1 first makes setup find no database and attach it.
        Db.Exec("DROP DATABASE IF EXISTS JYFY1", "")
        Dim out = RunSetup("SA")
        ' SetupRun prints the registered server, user and password joined by "|".
        Assert.Contains("localhost\FY|SA|SA", out)
        Assert.Contains("restarted", out)
        Assert.Equal("2012.01.01", Db.Scalar("select pval from tbsysparam where pnam='version'"))
    End Sub

    <Fact>
    Public Sub FirstRunSetupTellsWhenTheServerRefuses()
        ' With the password "wrong" the server connection fails, so setup shows its message and
        ' never restarts.
        Dim out = RunSetup("wrong")
        Assert.Contains("连接未能成功，请重新启动操作系统后再试！", out)
        Assert.DoesNotContain("restarted", out)
    End Sub
End Class
