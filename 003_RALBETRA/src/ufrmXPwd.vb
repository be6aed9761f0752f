Imports JalsaVio.sysUtils

''' <summary>
''' Password-change form. The typed old password must match pubEmpPwd before the two new-password
''' boxes unlock, and OK writes the new password to the employees table.
''' </summary>
Public Class ufrmXPwd

    Private Sub ufrmXPwd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ufrmXPwd_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        Me.txtOld.Focus()
        Me.txtOld.SelectAll()
    End Sub

    Private Sub txtOld_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOld.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' On Enter, a trimmed match locks txtOld and unlocks both new boxes; a mismatch does
            ' the reverse. txtOld.ReadOnly therefore acts as the "verified" flag that btnOk_Click
            ' checks. Example: stored "abc" and typed " abc " match.
            txtOld.ReadOnly = txtOld.Text.Trim = pubEmpPwd.Trim
            txtNew1.ReadOnly = Not txtOld.Text.Trim = pubEmpPwd.Trim
            txtNew2.ReadOnly = Not txtOld.Text.Trim = pubEmpPwd.Trim
            If Not txtNew1.ReadOnly Then
                txtNew1.SelectAll()
                txtNew1.Focus()
            Else
                ' If txtOld is already read-only from an earlier match, pressing Enter again
                ' changes nothing and shows no message.
                If Not txtOld.ReadOnly Then
                    MessageBox.Show(readValue("密码不正确，请重新输入！", ShowTyp))
                    txtOld.SelectAll()
                    txtOld.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtNew1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNew1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not txtNew2.ReadOnly Then
                txtNew2.SelectAll()
                txtNew2.Focus()
            End If
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' txtOld.ReadOnly becomes true only through a match in txtOld_KeyDown. Typing the correct
        ' old password without pressing Enter therefore still takes the rejection branch.
        If txtOld.ReadOnly Then
            ' The two boxes are compared untrimmed, but the saved value is trimmed. So "x " and
            ' "x" are rejected here even though both would save as "x".
            If txtNew1.Text = txtNew2.Text Then
                Dim rdr As SqlOleDb.OleDbDataReader = Nothing
                ' The row is matched either by employee number or by username equal to pubEmpNo,
                ' and ChgPwdDate is set to today's date as yyyy-MM-dd.
                ExecSQL("update employees set ChgPwdDate=N" & AddYh(Format(Date.Today, "yyyy-MM-dd"), 3) & _
                        ",password=N" & AddYh(txtNew1.Text.Trim, 3) & " where 員工編號=" & AddYh(pubEmpNo, 3) & _
                        " or username=N" & AddYh(pubEmpNo, 3), False, rdr, True, Nothing)
                MsgBox(readValue("修改密码成功！", ShowTyp))
                ' Keeps the in-memory password in step with the saved one, so later checks on this
                ' form compare against the new value.
                pubEmpPwd = txtNew1.Text.Trim
                Call closeAll(Me)
                Me.Close()
            Else
                MsgBox(readValue("新密码输入不一致，重新输入！", ShowTyp))
                txtNew1.SelectAll()
                txtNew1.Focus()
            End If
        Else
            MsgBox(readValue("原密码输入不正确！", ShowTyp))
            txtOld.SelectAll()
            txtOld.Focus()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call closeAll(Me)
        Me.Close()
    End Sub

    Private Sub txtNew2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNew2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the second box runs the same OK logic; btnOk_Click reads neither argument.
            btnOk_Click(Nothing, e)
            btnOk.Focus()
        End If
    End Sub
End Class
