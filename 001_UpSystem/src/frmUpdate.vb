' A form that applies update files from a chosen folder: script files (.sql or .txt) are read and
' run through ExecSQL, and every other file is copied into the application's startup folder.
' btnLocal_Click fills ListView1 with one row per file and then runs the rows in order, marking
' each finished row "OK". frmUpdate_Shown must run first, because it sets sysUtils.ShowTyp, which
' every later readValue call passes along, and it exits the application when the registry check
' fails.
Imports JalsaVio
Imports JalsaVio.sysUtils
Imports Microsoft.Win32

Public Class frmUpdate

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        System.Diagnostics.Process.Start("http://www.dalvira.com/main/20071215118430/page/20120125133253970/Default.asp")
    End Sub

    Private Sub btnLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocal.Click
        If ListView1.Items.Count > 0 Then
            ' Answering Yes clears the existing rows and a new folder is picked; answering No
            ' offers to run the rows already listed instead.
            If MessageBox.Show(sysUtils.readValue("是否清除当前列表中已存在的升级文件?", sysUtils.ShowTyp), sysUtils.readValue("提醒", sysUtils.ShowTyp), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ListView1.Items.Clear()
            Else
                If MessageBox.Show(sysUtils.readValue("开始升级当前列表中已存在的文件?", sysUtils.ShowTyp), sysUtils.readValue("提醒", sysUtils.ShowTyp), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    ' This skips folder selection, so rows already marked "OK" are skipped and
                    ' only unfinished ones run.
                    GoTo StartUpdate
                Else
                    Exit Sub
                End If
            End If
        End If
        openFile.SelectedPath = ""
        openFile.ShowDialog()
        Dim s2 As String = openFile.SelectedPath
        Dim item1 As ListViewItem
        ' The list is cleared before the empty-path check, so cancelling the dialog still leaves
        ' an empty list.
        ListView1.Items.Clear()
        If s2 = "" Then Exit Sub
        If System.IO.Directory.Exists(s2) = False Then Exit Sub
        For Each tmpFile As String In IO.Directory.GetFiles(s2)
            ' Names of two characters or fewer are skipped, so the Substring(0, 1) test below
            ' always has a character to read.
            If My.Computer.FileSystem.GetFileInfo(tmpFile).Name.Length <= 2 Then Continue For
            If My.Computer.FileSystem.GetFileInfo(tmpFile).Extension.ToLower = ".sql" Or My.Computer.FileSystem.GetFileInfo(tmpFile).Extension.ToLower = ".txt" Then

                ' Script files must start with "A" in either case: "a01.sql" is kept and "b01.sql"
                ' is skipped. Files with other extensions are kept whatever their first letter.
                If My.Computer.FileSystem.GetFileInfo(tmpFile).Name.Substring(0, 1).ToUpper <> "A" Then Continue For

            End If

            ' Column layout: the text holds the status, and sub-items 1, 2 and 3 hold the file
            ' name, full path and lower-case extension. The update loop reads these by index.
            item1 = ListView1.Items.Add("")
            item1.SubItems.Add(My.Computer.FileSystem.GetName(tmpFile))
            item1.SubItems.Add(tmpFile) '加入文件名
            item1.SubItems.Add(My.Computer.FileSystem.GetFileInfo(tmpFile).Extension.ToLower)
        Next

        If ListView1.Items.Count > 0 Then
            If MessageBox.Show(sysUtils.readValue("即可开始执行升级文件?", sysUtils.ShowTyp), sysUtils.readValue("提醒", sysUtils.ShowTyp), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If
StartUpdate:
        Try
            Dim s1 As String = Application.StartupPath
            For Each item1 In ListView1.Items
                ' The "OK" marker makes a rerun resume after the rows that already finished.
                If item1.Text.ToString <> "OK" Then
                    If item1.SubItems(3).Text.ToString.ToLower = ".sql" Or item1.SubItems(3).Text.ToString.ToLower = ".txt" Then
                        Dim str3 As String = System.IO.File.ReadAllText(item1.SubItems(2).Text.ToString)
                        ExecSQL(str3, False, pubRead1, True, pubComm2)
                    Else
                        FileSystem.FileCopy(item1.SubItems(2).Text.ToString, Application.StartupPath & "\" & item1.SubItems(1).Text.ToString)
                    End If
                    item1.Text = "OK"
                End If
            Next
            ' This is reached only when every row finished without an exception. A failure leaves
            ' the button enabled, with the earlier rows already marked "OK".
            btnLocal.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmUpdate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' ShowTyp is assigned before the first readValue call, because the title and the messages
        ' all pass it.
        sysUtils.ShowTyp = "J"
        Me.Text = sysUtils.readValue("蓝软坊费用报销软件-升级程序", sysUtils.ShowTyp)
        Dim myReg As RegistryKey
        Dim username1 As String
        myReg = My.Computer.Registry.CurrentUser
        Dim key1 As RegistryKey = myReg.OpenSubKey("FYERP", True)
        If key1 Is Nothing Then
            key1 = myReg.CreateSubKey("FYERP")
        End If
        ' The error and Application.Exit happen only when SERVERNAM is missing and readValue
        ' returns an empty string for it.
        If key1.GetValue("SERVERNAM") Is Nothing Then
            username1 = sysUtils.readValue(key1.GetValue("SERVERNAM"), "")
            If username1 = "" Then
                MsgBox(sysUtils.readValue("错误:系统尚未初始化，请先登录主程序！", sysUtils.ShowTyp), , sysUtils.readValue("提醒", sysUtils.ShowTyp))
                btnLocal.Enabled = False
                Application.Exit()
            End If
        End If
        key1.Close()
    End Sub


    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        ' Each pass removes the first selected row. The counter caps one Delete press at 100
        ' removals; for example, three selected rows need three passes.
        Dim myCount As Integer = 100
        While True
            If e.KeyCode = Keys.Delete Then

                If ListView1.SelectedItems.Count > 0 Then
                    ListView1.Items.Remove(ListView1.SelectedItems(0))
                    myCount -= 1
                    If ListView1.SelectedItems.Count > 0 And myCount > 0 Then

                    Else
                        Exit While
                    End If
                Else
                    Exit While
                End If
            Else
                Exit While
            End If
        End While

    End Sub
End Class
