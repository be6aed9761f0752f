''' <summary>
''' Lets the user choose an import source for the module id held in the form's Tag, and returns the
''' chosen pair through pubStrTmp1 and pubStrTmp2. On Shown, active tbsyssource rows for that module
''' are read. An isauto row fills the auto option, an isdef row fills the default option, and every
''' other row goes into the list, each enabling its radio button. Import copies the chosen stab and
''' dtab values into pubStrTmp1 and pubStrTmp2. Cancel clears those and pubStrTmp3.
''' </summary>
Public Class ufrmSelect

    Private Sub ufrmSelect_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        lvList.Items.Clear()
        ' Tag is concatenated into the query, so it must be set before the form is shown. Group by
        ' drops duplicate rows. Columns are 0 impnam, 1 stab, 2 dtab, 3 isauto, 4 isdef.
        ExecSQL("select impnam,stab,dtab,isauto,isdef from tbsyssource where modh=" & Me.Tag.ToString.Trim & " and avaid='T' group by impnam,stab,dtab,isauto,isdef", True, pubRead1, True, Nothing)
        While pubRead1.Read
            ' isauto is tested before isdef, so a row flagged T in both fills the auto option. If
            ' several rows are auto, the last one read overwrites the textbox and tags.
            If readValue(pubRead1.GetValue(3), "") = "T" Then
                txtAuto.Text = readValue(pubRead1.GetValue(0), "")
                rb1.Tag = readValue(pubRead1.GetValue(1), "")
                txtAuto.Tag = readValue(pubRead1.GetValue(2), "")
                rb1.Enabled = True
            ElseIf readValue(pubRead1.GetValue(4), "") = "T" Then
                txtDef.Text = readValue(pubRead1.GetValue(0), "")
                rb2.Tag = readValue(pubRead1.GetValue(1), "")
                txtDef.Tag = readValue(pubRead1.GetValue(2), "")
                rb2.Enabled = True
            Else
                ' The remaining rows become list items with stab and dtab as subitems 1 and 2,
                ' which btnImp_Click reads back.
                With lvList.Items.Add(readValue(pubRead1.GetValue(0), ""))
                    .SubItems.Add(readValue(pubRead1.GetValue(1), ""))
                    .SubItems.Add(readValue(pubRead1.GetValue(2), ""))
                End With
                rb3.Enabled = True
            End If
        End While
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        pubStrTmp1 = ""
        pubStrTmp2 = ""
        pubStrTmp3 = ""
        closeAll(Me)   '关闭所有窗口
        Me.Close()
    End Sub

    Private Sub btnImp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImp.Click
        ' Being checked is not enough; an option whose row never loaded stays disabled and is
        ' skipped.
        If rb1.Checked And rb1.Enabled Then
            pubStrTmp1 = rb1.Tag.ToString
            pubStrTmp2 = txtAuto.Tag.ToString
        ElseIf rb2.Checked And rb2.Enabled Then
            pubStrTmp1 = rb2.Tag.ToString
            pubStrTmp2 = txtDef.Tag.ToString
        ElseIf rb3.Checked And rb3.Enabled AndAlso lvList.SelectedItems.Count > 0 Then
            pubStrTmp1 = lvList.SelectedItems.Item(0).SubItems(1).Text.Trim
            pubStrTmp2 = lvList.SelectedItems.Item(0).SubItems(2).Text.Trim
        End If
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub lvList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvList.Click
        ' Clicking the list switches to the list option, but only when at least one list row was
        ' loaded.
        If rb3.Enabled Then
            rb3.Checked = True
        End If
    End Sub
End Class
