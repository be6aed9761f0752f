' Runs the spYsinit stored procedure only after two checks: a Yes to a localized confirmation,
' then a password typed into the ufrmXChk prompt that must equal pubEmpPwd.
Imports JalsaVio.sysUtils
Imports SqlOleDb
Imports JalsaVio

Public Class ufrmXCsh

    Private Sub ufrmXCsh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub btnInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInit.Click
        If MsgBox(readValue("确定执行初始化操作吗?", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = vbNo Then
            Return
        End If
        ' Reset before the prompt opens so a value left by an earlier prompt cannot pass the
        ' comparison below.
        pubStrTmp1 = ""
        Dim frm As ufrmXChk
        frm = New ufrmXChk
        If frm.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Return
        End If
        ' The prompt returns the typed text only through pubStrTmp1, so it is read here after the
        ' dialog closes.
        If pubEmpPwd <> pubStrTmp1 Then
            MsgBox(readValue("密码验证错误!", ShowTyp))
            Return
        End If
        Try
            exeProc("spYsinit", False)
            MsgBox(readValue("初始化成功！", ShowTyp))
        Catch ex As Exception
            MsgBox(readValue(ex.Message, ShowTyp))
        End Try

    End Sub

End Class
