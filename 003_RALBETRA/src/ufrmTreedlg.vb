Imports JalsaVio
' The tree picker: the caller names in pubStrTmp3 the tree view to show (e.g. vdepartments, rows
' "[BH]NAM" as sysUtils.ReadNode reads them). A chosen node is returned in pubStrTmp1 (its code),
' pubStrTmp2 (its id) and pubStrTmp3 (its name); pubStrTmp1 stays "" when nothing is chosen.
Public Class ufrmTreedlg

    Private Sub ufrmTreedlg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim viewName As String = sysUtils.pubStrTmp3
        sysUtils.pubStrTmp1 = ""
        Me.Text = sysUtils.readValue(Me.Text, sysUtils.ShowTyp)
        btnOk.Text = sysUtils.readValue(btnOk.Text, sysUtils.ShowTyp)
        btnCancel.Text = sysUtils.readValue(btnCancel.Text, sysUtils.ShowTyp)
        sysUtils.ReadNode(tvData.Nodes, 0, viewName)
        sysUtils.ReadChild(tvData.Nodes, 0, viewName)
        tvData.ExpandAll()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click, tvData.NodeMouseDoubleClick
        Dim nod As TreeNode = tvData.SelectedNode
        If nod Is Nothing Then Exit Sub
        Dim intIdx As Integer = nod.Text.IndexOf("]")
        sysUtils.pubStrTmp1 = nod.Text.Substring(1, intIdx - 1)
        sysUtils.pubStrTmp2 = sysUtils.ParseBH(nod.Tag, True)
        sysUtils.pubStrTmp3 = nod.Text.Substring(intIdx + 1)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
