' Password prompt that shows the current employee name and passes the typed password back to its
' caller through the shared pubStrTmp1.
Imports JalsaVio.sysUtils
Imports JalsaVio

Public Class ufrmXChk

    Private Sub ufrmXChk_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.txtNam.Text = pubEmpNam
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cleared so a cancelled prompt leaves no password for the caller to compare.
        pubStrTmp1 = ""
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub btnInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInit.Click
        pubStrTmp1 = Me.txtPwd.Text
    End Sub

End Class
