Imports JalsaVio.sysUtils

Public Class ufrmXQut

    Private Sub ufrmXQut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnMore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMore.Click
        ' Opens a fixed web address with Process.Start, which hands it to the system's default
        ' handler.
        System.Diagnostics.Process.Start("http://www.vendor-site.example/main/20071215118430/Page/200721319491622/NewsDetail.asp?NewsID=20120122141641734")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The same closeAll(Me) then Close sequence the password form uses on cancel.
        Call closeAll(Me)
        Me.Close()
    End Sub

End Class
