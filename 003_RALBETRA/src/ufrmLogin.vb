Imports SqlOleDb
Imports JalsaVio
Imports Microsoft.Win32
Imports JalsaVio.sysUtils

''' <summary>
''' Runs the login dialog. When the form is shown, it checks the year and reads server settings from
''' the HKCU FYERP registry key. It then either builds the shared sysUtils.pubConn connection string
''' or starts first-time setup. Setup connects to master, starting the SQL service if the connection
''' fails, attaches the JYFY1 files, saves the server settings back to the registry and restarts the
''' application, so the next Shown event takes the configured branch. Login looks the user up in
''' employees, fills the pub* session globals, raises a login counter and writes an event row.
''' ShowTyp, set from the cmbDataYear index, is passed with every message and caption to readValue.
''' </summary>
Public Class ufrmLogin

    Private Sub ufrmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim strPwd As String = ""
        ' The dialog is only usable when the current year is inside a fixed two-year window; any
        ' other year shows a message and exits the application.
        If (Today.Year > 2015 Or Today.Year < 2014) Then
            MsgBox(sysUtils.readValue("试用期限已到,请联系客服人员(http://www.vendor.example)", sysUtils.ShowTyp))
            Application.Exit()
        End If
        Dim objectSystemInfo As RegistryKey = My.Computer.Registry.CurrentUser
        ' FYERP holds LOGIN, SERVERNAM, USER and PWD. It is opened writable and created when
        ' missing, so every later GetValue and Close has a key to work on.
        Dim objectSoftInfo As RegistryKey = objectSystemInfo.OpenSubKey("FYERP", True)
        If objectSoftInfo Is Nothing Then
            objectSoftInfo = objectSystemInfo.CreateSubKey("FYERP")
        Else
            ' Prefills the user name with the last successful login, which btnSure_Click stores
            ' under LOGIN.
            If (objectSoftInfo.GetValue("LOGIN") IsNot Nothing) Then txtUser.Text = sysUtils.readValue(objectSoftInfo.GetValue("LOGIN"), "")
        End If
        Try
            ' Selects the first entry when the combo has more than one item; otherwise the current
            ' index is kept unchanged.
            cmbDataYear.SelectedIndex = IIf(cmbDataYear.Items.Count > 1, 0, cmbDataYear.SelectedIndex)
            ' The fields are prefilled with defaults for the setup panel. txtS4 is the folder from
            ' which btnSetup_Click attaches the database files.
            txtS1.Text = My.Computer.Name & "\FY"
            txtS2.Text = "SA" : txtS3.Text = "SA" : txtS4.Text = Application.StartupPath
            ' A missing or empty SERVERNAM means setup has never completed. The setup panel is
            ' shown and setup runs at once. Setup ends by restarting or exiting, so the rest of
            ' this handler is skipped.
            If objectSoftInfo.GetValue("SERVERNAM") Is Nothing Or sysUtils.readValue(objectSoftInfo.GetValue("SERVERNAM"), "") = "" Then
                pnlInfo.Visible = True
                MsgBox(readValue("首次登陆系统需要初始化，大概需要等待1分钟左右！", sysUtils.ShowTyp))
                btnSetup_Click(btnSetup, Nothing)
                Return
            Else
                ' The connection targets catalog JYFY1, the database name that btnSetup_Click
                ' attaches, and uses the server, password and user saved in the registry.
                sysUtils.pubConn.ConnectionString = "Provider=SQLOLEDB;" & _
                            "Data Source=" & sysUtils.readValue(objectSoftInfo.GetValue("SERVERNAM"), "") & _
                            ";Password=" & sysUtils.readValue(objectSoftInfo.GetValue("PWD"), "") & _
                            ";User ID=" & sysUtils.readValue(objectSoftInfo.GetValue("USER"), "") & _
                            ";Initial Catalog=JYFY1;ConnectionTimeout=0"
                sysUtils.pubConn.ConnectionString = "Provider=SQLOLEDB;" & _
                            "Data Source=" & sysUtils.readValue(objectSoftInfo.GetValue("SERVERNAM"), "") & _
                            ";Password=" & sysUtils.readValue(objectSoftInfo.GetValue("PWD"), "") & _
                            ";User ID=" & sysUtils.readValue(objectSoftInfo.GetValue("USER"), "") & _
                            ";Initial Catalog=JYFY1;ConnectionTimeout=0"
            End If
        Catch ex As Exception
            ' The setup panel stays visible while the application exits, and
            ' pnlInfo_VisibleChanged keeps btnSure disabled.
            pnlInfo.Visible = True
            MsgBox(readValue("连接未能成功，请重新启动操作系统后再试！", sysUtils.ShowTyp))
            Application.Exit()
            Return
        Finally
            ' Runs on every path, including the early Return after setup and the failure branch,
            ' so the registry key is always closed.
            objectSoftInfo.Close()
        End Try
        Dim mySringArray As String() = Environment.GetCommandLineArgs
        Dim n As Integer
        For n = 0 To UBound(mySringArray, 1)
            strPwd = strPwd & "|" & mySringArray(n).ToString
        Next
        txtPwd.Focus() : txtPwd.SelectAll()
        ' The "version" entry in pubShareHash must equal the fixed string; on a mismatch the user
        ' is told to get a newer build and the application exits.
        If sysUtils.pubShareHash.Item("version").ToString.Trim <> "2012.01.01" Then
            MsgBox(readValue("程序有更新，请索取最新版本！", sysUtils.ShowTyp), , readValue("提醒", sysUtils.ShowTyp))
            Application.ExitThread() : Application.Exit()
        End If
        ' Shows the login count kept in the mpsdatstyle entry, which btnSure_Click raises by one
        ' on each successful login.
        lb_7.Text = sysUtils.readValue("登录次数:" & sysUtils.pubShareHash.Item("mpsdatstyle").ToString, sysUtils.ShowTyp)
        pnlInfo.BringToFront()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
        Dispose()
        ' Cancelling the dialog ends the whole application, not just this form.
        Application.Exit()
    End Sub

    Private Sub txtUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyDown
        ' Enter or Down moves to the password box only when a user name has been typed.
        If (e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down) And txtUser.Text.Trim <> "" Then txtPwd.Focus() : txtPwd.SelectAll()
    End Sub

    Private Sub txtPwd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPwd.KeyDown
        ' Enter or Down in the password box submits the login. This path calls btnSure_Click
        ' directly, so it works even while btnSure is disabled.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then btnSure_Click(Nothing, e) : Exit Sub
        If e.KeyCode = Keys.Up Then txtUser.Focus() : txtUser.SelectAll() : Exit Sub
    End Sub

    Private Sub btnSure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSure.Click
        Try
            ' While the setup panel is visible, submitting the login restarts the application
            ' instead of logging in.
            If pnlInfo.Visible = True Then Application.Restart()
            If txtUser.Text.Trim = "" Then Exit Sub
            ' The typed text may match the employee number, the username or the work number. The
            ' password is compared with NULL treated as empty.
            Dim mstr As String = _
            "where ((員工編號=" & AddYh(txtUser.Text, 0) & _
            ") or (username=" & sysUtils.AddYh(txtUser.Text.Trim, 3) & _
            ") or (工號=" & sysUtils.AddYh(txtUser.Text.Trim, 3) & ")) and (isnull(password,'')=" & sysUtils.AddYh(txtPwd.Text.Trim, 3) & ")"
            ' ShowTyp is set before any message is shown: combo index 1 gives the first value, any
            ' other index gives the second.
            sysUtils.ShowTyp = sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J")
            ' With a blank password, " and (1=1)" leaves the filter as built. Otherwise a second
            ' password condition is appended, quoted with AddYh mode 0 instead of 3.
            mstr = sysUtils.returnStr(txtPwd.Text.Trim = "", mstr & " and (1=1)", mstr & " and isnull(password,'')=" & sysUtils.AddYh(txtPwd.Text.Trim, 0))
            pubEmpNam = sysUtils.getFieldValue("employees", "員工姓名", mstr)
            ' A non-empty employee name is the only sign that the user and password matched.
            If pubEmpNam <> "" Then
                pubEmpNo = txtUser.Text.Trim : pubEmpPwd = txtPwd.Text.Trim : pubMyDesk = False
                If Me.MdiParent IsNot Nothing Then
                    Dim mfrmMain As ufrmMain = Me.MdiParent
                    ' When the form is hosted as an MDI child, each top-level menu of ufrmMain is
                    ' scanned. The first submenu item with MergeIndex 8 is clicked. Exit For
                    ' leaves only the inner loop, so one item may be clicked per top-level menu.
                    For Each mToolStriptem As ToolStripMenuItem In mfrmMain.MenuStrip1.Items
                        For Each msubToolStriptem As ToolStripItem In mToolStriptem.DropDownItems
                            If msubToolStriptem.MergeIndex = 8 Then msubToolStriptem.PerformClick() : Exit For
                        Next
                    Next
                End If
                ' The four lookups that follow use only 員工編號. If the text matched through username
                ' or 工號 alone, they may return empty, and the defaults below then apply.
                pubEmpId = sysUtils.readValue(sysUtils.getFieldValue("employees", "SYSBH", "where 員工編號=N" & sysUtils.AddYh(txtUser.Text.Trim, 3)), "")
                pubDepNo = sysUtils.readValue(sysUtils.getFieldValue("employees", "部門", "where 員工編號=N" & sysUtils.AddYh(txtUser.Text.Trim, 3)), "")
                pubDepNam = sysUtils.readValue(sysUtils.getFieldValue("employees", "DEPT", "where 員工編號=N" & sysUtils.AddYh(txtUser.Text.Trim, 3)), "")
                pubDepId = sysUtils.readValue(sysUtils.getFieldValue("employees", "PwdValidDays", "where 員工編號=N" & sysUtils.AddYh(txtUser.Text.Trim, 3)), "")
                ' An empty PwdValidDays or SYSBH value becomes "0", so later code never receives
                ' an empty id.
                pubDepId = IIf(pubDepId = "", "0", pubDepId)
                pubEmpId = IIf(pubEmpId = "", "0", pubEmpId)
                Dim objectSystemInfo As RegistryKey = My.Computer.Registry.CurrentUser
                Dim objectSoftInfo As RegistryKey = objectSystemInfo.OpenSubKey("FYERP", True)
                If objectSoftInfo Is Nothing Then
                    objectSoftInfo = objectSystemInfo.CreateSubKey("FYERP")
                End If
                ' Saves the accepted user name so the next Shown event prefills it.
                objectSoftInfo.SetValue("LOGIN", txtUser.Text.Trim)
                objectSoftInfo.Close()

                Dim istr As String = sysUtils.readValue(sysUtils.pubShareHash.Item("mpsdatstyle"), "")
                ' Raises the counter by one: "41" becomes "42" and an empty value becomes "1". A
                ' non-numeric value makes CInt throw, and the Catch below shows the error.
                istr = If(istr = "", "1", (CInt(istr) + 1).ToString)
                Dim mReader As OleDbDataReader = Nothing
                ' Writes the new count back to tbsysparam, the source of the value that lb_7 shows
                ' at startup.
                Call sysUtils.ExecSQL("update tbsysparam set pval=" & istr & " where pnam='mpsdatstyle'", False, mReader, True, Nothing)

                mReader = Nothing
                ' Logs the login as a tbsysevent row. The row holds the date and time as text,
                ' plus the employee number and name.
                Call sysUtils.ExecSQL("insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh) values(0,N'[系统->登入]'," & _
                                      sysUtils.AddYh((FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & TimeOfDay.ToLongTimeString.Trim), 3) & "," & _
                                      sysUtils.AddYh(pubEmpNo, 3) & ",N" & sysUtils.AddYh(pubEmpNam, 3) & _
                                      ",N'[MES]登入企业资讯管理系统',0)", False, mReader, True, Nothing)
                ' DialogResult is set before the form closes, so the caller sees OK only for a
                ' successful login.
                DialogResult = Windows.Forms.DialogResult.OK
                sysUtils.closeAll(Me)
                Me.Close()
            Else
                MsgBox(sysUtils.readValue("用户名或密码输入不正确，请重新输入！", sysUtils.ShowTyp), , readValue("提示", sysUtils.ShowTyp))
                txtPwd.Focus() : txtPwd.SelectAll()
            End If
        Catch ex As Exception
            ' Any failure during lookup, registry or SQL steps is shown as a raw message, and the
            ' dialog stays open.
            MsgBox(ex.Message)
        End Try
        ' Runs after every path, including after the form has closed on a successful login.
        sysUtils.closeAll(Me)
    End Sub

    ''' <summary>
    ''' Re-runs every caption on the form through readValue with the mode chosen by the new index.
    ''' Each change of year selection therefore re-converts all visible texts.
    ''' </summary>
    Private Sub cmbDataYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDataYear.SelectedIndexChanged
        lb_1.Text = sysUtils.readValue(lb_1.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_2.Text = sysUtils.readValue(lb_2.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_3.Text = sysUtils.readValue(lb_3.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_4.Text = sysUtils.readValue(lb_4.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_5.Text = sysUtils.readValue(lb_5.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_6.Text = sysUtils.readValue(lb_6.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_7.Text = sysUtils.readValue(lb_7.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_8.Text = sysUtils.readValue(lb_8.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_9.Text = sysUtils.readValue(lb_9.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_10.Text = sysUtils.readValue(lb_10.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_ts1.Text = sysUtils.readValue(lb_ts1.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lb_ts2.Text = sysUtils.readValue(lb_ts2.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lbWeb.Text = sysUtils.readValue(lbWeb.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lbData.Text = sysUtils.readValue(lbData.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lbUser.Text = sysUtils.readValue(lbUser.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lbPwd.Text = sysUtils.readValue(lbPwd.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        lbTitle.Text = sysUtils.readValue(lbTitle.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        btnSure.Text = sysUtils.readValue(btnSure.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        btnCancel.Text = sysUtils.readValue(btnCancel.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
        Me.Text = sysUtils.readValue(Me.Text, sysUtils.returnStr(cmbDataYear.SelectedIndex = 1, "F", "J"))
    End Sub

    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click
        Dim outstr As String = ""
        Dim outstr1 As String = ""
        lbWait.Visible = True
        Try
            ' Setup first opens master with the server, user and password typed on the setup
            ' panel, with a 20-second timeout.
            sysUtils.pubConn.ConnectionString = "Provider=SQLOLEDB;" & _
                            "Data Source=" & txtS1.Text.Trim & _
                            ";Password=" & txtS3.Text.Trim & _
                            ";User ID=" & txtS2.Text.Trim & _
                            ";Initial Catalog=master;ConnectionTimeout=20"
            sysUtils.pubConn.Open()
            outstr1 = "1.连接master成功!"
        Catch ex As Exception
            ' If master cannot be opened, it tries to start the named SQL service through cmd,
            ' without a window and with output captured.
            Dim outcmd As New System.Diagnostics.Process
            Dim outcmdinf As New System.Diagnostics.ProcessStartInfo

            outcmdinf.FileName = "cmd.exe"
            outcmdinf.Arguments = "/c net start mssql$fy" '开启SQL服务
            outcmdinf.UseShellExecute = False
            outcmdinf.RedirectStandardInput = False
            outcmdinf.RedirectStandardOutput = True
            outcmdinf.CreateNoWindow = True
            outcmd.StartInfo = outcmdinf
            Try
                If outcmd.Start() Then
                    ' Waits at most 30 seconds for the service command to finish, then reads its
                    ' whole output.
                    outcmd.WaitForExit(30000)
                    outstr = outcmd.StandardOutput.ReadToEnd
                    ' Success is judged only by whether the command output contains the success
                    ' marker text. Without it, setup stops and the application exits.
                    If sysUtils.readValue(outstr, "J").IndexOf("启动成功") < 0 Then
                        MsgBox(readValue("连接未能成功，请重新启动操作系统后再试！", sysUtils.ShowTyp))
                        outcmd.Close() : Application.Exit() : Return
                    End If
                End If
                outcmd.Close()
            Catch t_ex As Exception
                outcmd.Close()
                ' If starting the process throws, the same output check decides whether setup
                ' continues or the application exits.
                If sysUtils.readValue(outstr, "J").IndexOf("启动成功") < 0 Then
                    MsgBox(readValue("连接未能成功，请重新启动操作系统后再试！", sysUtils.ShowTyp))
                    outcmd.Close() : Application.Exit() : Return
                End If
            End Try
        End Try
        Try
            sysUtils.pubConn.Close()
            ' Attaches JYFY1 from the .mdf and .LDF files in the txtS4 folder. Single quotes in
            ' the path are doubled so that they stay inside the N'...' literals.
            outstr = "EXEC sp_attach_db @dbname = N'JYFY1', " & _
                     "@filename1 = N'" & txtS4.Text.Trim.Replace("'", "''") & "\JYFY_Data.mdf', " & _
                     "@filename2 = N'" & txtS4.Text.Trim.Replace("'", "''") & "\JYFY_Log.LDF'"
            sysUtils.pubComm1 = New OleDbCommand(outstr, sysUtils.pubConn)
            sysUtils.pubConn.Open()
            sysUtils.pubComm1.ExecuteNonQuery()
            outstr1 &= " 2.附加数据成功!"
        Catch It As Exception
            ' Any attach error, for example when the database is already attached, ends setup and
            ' exits the application.
            MsgBox(sysUtils.readValue("附加数据库失败，请重新启动操作系统后再试!", sysUtils.ShowTyp), , readValue("提醒", sysUtils.ShowTyp))
            Application.Exit() : Return
        End Try
        Try
            Dim objectSystemInfo As RegistryKey = My.Computer.Registry.CurrentUser
            Dim objectSoftInfo As RegistryKey = objectSystemInfo.OpenSubKey("FYERP", True)
            If objectSoftInfo Is Nothing Then
                objectSoftInfo = objectSystemInfo.CreateSubKey("FYERP")
            End If
            ' These three values are what Shown reads on later starts. Once SERVERNAM is set,
            ' setup is skipped.
            objectSoftInfo.SetValue("SERVERNAM", txtS1.Text.Trim)
            objectSoftInfo.SetValue("USER", txtS2.Text.Trim)
            objectSoftInfo.SetValue("PWD", txtS3.Text.Trim)
            objectSoftInfo.Close()
            sysUtils.pubConn.Close()
            ' The shared connection is switched from master to JYFY1, so it is ready if code runs
            ' before the restart.
            sysUtils.pubConn.ConnectionString = "Provider=SQLOLEDB;" & _
                        "Data Source=" & txtS1.Text.Trim & _
                        ";Password=" & txtS3.Text.Trim & _
                        ";User ID=" & txtS2.Text.Trim & _
                        ";Initial Catalog=JYFY1;ConnectionTimeout=0"
            outstr1 &= " 3.注册完成!"
        Catch It As Exception
            MsgBox(sysUtils.readValue("注册失败,请重新启动操作系统后再试." & "(错码:" & It.Message & ")", sysUtils.ShowTyp), , readValue("提醒", sysUtils.ShowTyp))
            Application.Exit()
            Return
        End Try
        lbWait.Visible = False
        ' Restarting sends control back through Shown, which now finds SERVERNAM and builds the
        ' normal connection.
        Application.Restart()
    End Sub

    Private Sub btnYS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnYS.Click
        ' Shows a help text explaining the administrator account and that other operators get
        ' their rights from the administrator.
        MsgBox(sysUtils.readValue("登陆帐号：1、管理员帐号：SYS01 拥有全部权限; 2、操作员帐号，操作权限由管理员统一分配.", sysUtils.ShowTyp), , readValue("提示", sysUtils.ShowTyp))
    End Sub

    Private Sub pnlInfo_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlInfo.VisibleChanged
        ' btnSure is enabled only while the setup panel is hidden.
        btnSure.Enabled = pnlInfo.Visible = False
    End Sub

    Private Sub lbWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbWeb.LinkClicked
        lbWeb.LinkVisited = True
        Try
            ' Opens a protocol link through the shell. Any failure to launch it shows a message
            ' instead of throwing.
            Process.Start("tencent://Message/?menu=yes&exe=&uin=100000000")
        Catch ex As Exception
            MessageBox.Show(sysUtils.readValue("启动QQ错误原因:本机未正常安装QQ软件!", sysUtils.ShowTyp))
        End Try
    End Sub

    Private Sub ufrmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Forces a garbage collection each time the form closes.
        System.GC.Collect()
    End Sub
End Class
