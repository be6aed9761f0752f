' Lets the user back up the JYFY1 SQL Server database to a .bak file or restore it from one. The
' rb1/rb2 radio buttons choose the mode and relabel the buttons. btnSavOpen fills txtPath from a
' save or open dialog. btnOk asks for confirmation, then opens ufrmXChk; pubStrTmp1 is cleared
' before that dialog and compared with pubEmpPwd after it. Only when the two match does btnOk
' build and run the backup or restore SQL.
Imports SqlOleDb
Imports JalsaVio.sysUtils

Public Class ufrmXBak

    Private Sub ufrmXBak_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ufrmXBak_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
  
    End Sub

    Private Sub txtOld_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub txtNew1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPath.KeyDown
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim strSql As String
        Dim rc As OleDbDataReader

        If txtPath.Text = "" Then
            MsgBox(readValue("请先选择备份路径和文件名", ShowTyp), , Nothing)
            Return
        End If

        If MsgBox(readValue("确定执行" & IIf(rb1.Checked, "备份操作吗？", "恢复操作吗？"), ShowTyp), MsgBoxStyle.YesNo, readValue("", ShowTyp)) = MsgBoxResult.No Then Return

        ' Cleared first so that a value left over from an earlier use cannot pass the password
        ' check below.
        pubStrTmp1 = ""
        Using frmX As ufrmXChk = New ufrmXChk()
            If frmX.ShowDialog() <> Windows.Forms.DialogResult.OK Then
                Return
            End If
        End Using
        If pubEmpPwd <> pubStrTmp1 Then
            MsgBox(readValue("密码验证错误!", ShowTyp), , Nothing)
            Return
        End If

        If rb1.Checked Then
            strSql = "backup database JYFY1 to disk=" & AddYh(txtPath.Text, 3)
        Else
            ' A restore is run from master and first sets the database to single-user mode with
            ' rollback immediate. This rolls back other connections so the restore can get
            ' exclusive access. Setting multi_user afterwards reopens the database to normal use.
            strSql = "use master"
            strSql &= ";alter database JYFY1 set single_user with rollback immediate"
            strSql &= ";restore database JYFY1 from disk=" & AddYh(txtPath.Text, 3)
            strSql &= ";alter database JYFY1 set multi_user"
        End If

        Try
            showCursor(Me)
            JalsaVio.sysUtils.ExecSQL(strSql, False, rc, True, Nothing)
            MsgBox(readValue("操作已经成功！", ShowTyp), , Nothing)
        Finally
            ' closeAll is in Finally, so it runs whether ExecSQL returns or throws; the success
            ' message appears only when ExecSQL returns normally.
            closeAll(Me)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub txtNew2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter acts the same as clicking the OK button.
            btnOk_Click(Nothing, e)
            btnOk.Focus()
        End If
    End Sub

    Private Sub rb1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.Click, rb2.Click
        ' Clearing the path on a mode change keeps a path chosen for a backup from being used for
        ' a restore.
        txtPath.Text = ""
        btnSavOpen.Text = readValue(IIf(rb1.Checked, "选择备份路径", "选择备份文件"), ShowTyp)
        btnOk.Text = readValue(IIf(rb1.Checked, "备份", "恢复"), ShowTyp)
    End Sub

    Private Sub btnSavOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavOpen.Click
        Dim pfn As String
        If rb1.Checked Then
            Dim frmX As New SaveFileDialog
            With frmX
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                .Filter = readValue("备份文件(*.bak)|*.bak", ShowTyp)
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    pfn = .FileName
                End If
            End With
        Else
            Dim frmX As New OpenFileDialog
            With frmX
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                .Filter = readValue("备份文件(*.bak)|*.bak", ShowTyp)
                If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    pfn = .FileName
                End If
            End With
        End If
        ' pfn stays Nothing if the user cancels the dialog.
        txtPath.Text = readValue(pfn, "")
    End Sub
End Class
