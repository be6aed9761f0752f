''' <summary>
''' Shows the current employee's name with a password box and refuses to close until the entered
''' password matches the stored one. The button or Enter saves the entry to pubStrTmp1 and requests
''' a close, and FormClosing compares it with the stored password.
''' </summary>
Public Class ufrmXLck
    Private Sub ufrmXLck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        txtNam.Text = JalsaVio.sysUtils.pubEmpNam
    End Sub
    Private Sub btnInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInit.Click
        ' FormClosing checks pubStrTmp1, not the text box, so this must be set before Close is
        ' called.
        JalsaVio.sysUtils.pubStrTmp1 = txtPwd.Text
        JalsaVio.sysUtils.closeAll(Me)
        Me.Close()
    End Sub
    Private Sub ufrmXLck_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating
        MsgBox("")
    End Sub
    Private Sub ufrmXLck_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If JalsaVio.sysUtils.readValue(JalsaVio.sysUtils.pubStrTmp1, JalsaVio.sysUtils.ShowTyp) <> _
            JalsaVio.sysUtils.readValue(JalsaVio.sysUtils.pubEmpPwd, JalsaVio.sysUtils.ShowTyp) Then
            ' Any close request is cancelled on a mismatch, so the form stays open until the
            ' passwords agree.
            e.Cancel = True
            MsgBox(JalsaVio.sysUtils.readValue("密码输入不正确,请重新输入！", JalsaVio.sysUtils.ShowTyp))
        End If
    End Sub
    Private Sub txtPwd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPwd.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnInit_Click(btnInit, e)
        End If
    End Sub
End Class
