Public Class ufrmChoose
    Private Sub lvSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvSel.Click
        ' OK stays enabled only while at least one row is selected.
        btnOk.Enabled = (lvSel.SelectedItems.Count > 0)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click, lvSel.DoubleClick
        If lvSel.SelectedItems.Count = 0 Then MsgBox(sysUtils.readValue("请先选择一项", sysUtils.ShowTyp)) : Exit Sub
        ' The first selected row is stored under key "1" in the shared pubTempHash1, so the caller
        ' can read the choice once this form closes.
        sysUtils.pubTempHash1.Add("1", lvSel.SelectedItems(0))
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel empties the shared table, so the caller finds no key "1" entry.
        sysUtils.pubTempHash1.Clear()
        Me.Close()
    End Sub

    Private Sub lvSel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvSel.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        If lvSel.SelectedItems.Count > 0 Then '列完成值
            Dim t_sysbh As String = lvSel.SelectedItems(0).SubItems(3).Text.Trim
            ' Column 3 is appended unquoted to the where clause, so anything not all digits skips
            ' the lookup.
            If Not t_sysbh.All(AddressOf Char.IsDigit) Then Exit Sub
            ' With column 3 holding "42", the clause becomes " where sysbh=042".
            lvSel.SelectedItems(0).SubItems(2).Text = sysUtils.getFieldValue("products", "完成值", " where sysbh=0" & t_sysbh)
        End If
    End Sub

    Private Sub btnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInfo.Click
        ' Explains the right-click lookup handled by lvSel_MouseDown.
        MsgBox(sysUtils.readValue("请用鼠标右击上述列表中的任意一行！", sysUtils.ShowTyp), MsgBoxStyle.OkOnly, sysUtils.readValue("提示", sysUtils.ShowTyp))
    End Sub
End Class
