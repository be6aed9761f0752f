Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Partial Public Class ufrmSX
    Inherits ufrmCommon

    ''' <summary>
    ''' Writes the fifth-stage settings of this menu entry (the tbsysmenusub row whose bh equals
    ''' Tag) from the text boxes in a single UPDATE. Each text value is trimmed and has its single
    ''' quotes doubled before AddYh wraps it. Each is prefixed with N so it is sent as a Unicode
    ''' literal. HJ5_QM is the only non-text column and is written as 1 or 0 from chkSIGN5.
    ''' </summary>
    Private Sub btnUp5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp5.Click
        If MsgBox(readValue("更新设定吗?", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub

        Dim SqlStr As String = "update tbsysmenusub set HJ5_HJNAM=N" & AddYh(txtHJMC.Text.Trim.Replace("'", "''"), 3) & ",HJ5_CZNAM=N" & AddYh(txtCZMC.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_KSZT=N" & AddYh(txtMRZT.Text.Trim.Replace("'", "''"), 3) & ",HJ5_JSZT=N" & AddYh(txtKDZT.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_COND=N" & AddYh(txtCOND.Text.Trim.Replace("'", "''"), 3) & ",HJ5_PIC=N" & AddYh(txtJLZD.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_INSGHFIED=N" & AddYh(txtEMPNO.Text.Trim.Replace("'", "''"), 3) & ",HJ5_QM=" & IIf(chkSIGN5.Checked, "1", "0")
        SqlStr = SqlStr & ",HJ5_INSNAMFIED=N" & AddYh(txtXMZD.Text.Trim.Replace("'", "''"), 3) & ",HJ5_INSDATFIED=N" & AddYh(txtRQZD.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_INSSTAFIED=N" & AddYh(txtZTZD.Text.Trim.Replace("'", "''"), 3) & ",HJ5_PROC=N" & AddYh(txtPROC.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_CZNAM_F=N" & AddYh(txtCZMCF.Text.Trim.Replace("'", "''"), 3) & ",HJ5_COND_F=N" & AddYh(txtCONDF.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_PIC_F=N" & AddYh(txtCLYJ5.Text.Trim.Replace("'", "''"), 3) & ",HJ5_PROC_F=N" & AddYh(txtPROCF.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_FDZT=N" & AddYh(txtFDZT.Text.Trim.Replace("'", "''"), 3)
        SqlStr = SqlStr & ",HJ5_DELLIMIT=N" & AddYh(txtDEL.Text.Trim.Replace("'", "''"), 3) & ",HJ5_XGLIMIT=N" & AddYh(txtMOD.Text.Trim.Replace("'", "''"), 3) & " where bh=" & Tag
        ExecSQL(SqlStr, False, Nothing, False, Nothing)

        MsgBox(readValue("更新成功", ShowTyp))
    End Sub

    ''' <summary>
    ''' Clears the fifth-stage user list. Each listed user is first removed from storage through
    ''' delRepInfo, with the "U" category and the user code in column 1. Only then is the list view
    ''' emptied, so the screen and the stored assignments end up the same.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCls5.Click
        If MsgBox(readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub
        For i As Int16 = 0 To lvUser5.Items.Count - 1
            delRepInfo(Tag, "U", lvUser5.Items(i).SubItems(1).Text.Trim)
        Next

        lvUser5.Items.Clear()
    End Sub

    Private Sub btnDel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel5.Click
        If MsgBox(readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub
        ' Stored assignments are removed for every checked row before any row leaves the list,
        ' because the second pass changes the item indexes.
        For i As Int16 = 0 To lvUser5.Items.Count - 1
            If lvUser5.Items(i).Checked Then
                delRepInfo(Tag, "U", lvUser5.Items(i).SubItems(1).Text.Trim)
            End If
        Next
' Removing an item shifts the ones after it, and the For bound was fixed when the loop started. So
' after each removal the scan restarts from index 0, and it ends when a full pass finds no checked
' item.
prs0:
        For i As Int16 = 0 To lvUser5.Items.Count - 1
            If lvUser5.Items(i).Checked Then
                lvUser5.Items(i).Remove()
                GoTo prs0
            End If
        Next

    End Sub
    ''' <summary>
    ''' Enter adds the typed employee to the fifth-stage list under the "U" category; the text is
    ''' then selected and focused so the next code can be typed over it.
    ''' </summary>
    Private Sub txtGH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGH.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            addEmp(txtGH.Text, Nothing, "U", lvUser5)
            txtGH.SelectAll()
            txtGH.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the recipients of the clicked notification row into the TBSYSSMSD table of dsTmp,
    ''' which btnADDUSER, btnDELUSER, btnCLSUSER and btnSav6 then edit and save through adtEMP. The
    ''' table is emptied first so rows of the previously clicked notification do not remain.
    ''' </summary>
    Private Sub dgvSMS_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSMS.CellClick
        If Not dsTmp.Tables("TBSYSSMSD") Is Nothing Then dsTmp.Tables("TBSYSSMSD").Clear()
        If dgvSMS.CurrentRow Is Nothing Then Exit Sub
        Dim SqlStr As String = readValue(dgvSMS.CurrentRow.Cells("SYSBH").Value, "")
        ' An empty SYSBH is replaced by "0", and the value is then appended after a literal 0. So
        ' SYSBH 17 gives "BH=017", the number 17, and an empty one gives "BH=00".
        SqlStr = IIf(SqlStr = "", "0", SqlStr)
        SqlStr = "select EMPNAM,EMPID,BH,ITEMID,EMPNO,isnull(ALLOW,0) ALLOW,DEPTID,DEPT,SJH from tbsyssmsd where BH=0" & readValue(SqlStr.Trim, "")
        Dim ada As SqlOleDb.OleDbDataAdapter = New SqlOleDb.OleDbDataAdapter(SqlStr, pubConn)
        ada.Fill(dsTmp, "TBSYSSMSD")

    End Sub

    ''' <summary>
    ''' Opens the employee picker for the notification row selected in dgvSMS and appends each
    ''' picked employee as a recipient row, saving as it goes.
    ''' </summary>
    Private Sub btnADDUSER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnADDUSER.Click
        If dgvSMS.CurrentRow Is Nothing Then
            MessageBox.Show(readValue("请先在通知与短信表格中点击选择操作目标", ShowTyp))
            Exit Sub
        End If
        Dim xfrmShowtip As New ufrmShowtip
        xfrmShowtip.thisCheck = True
        xfrmShowtip.thisImport = True
        xfrmShowtip.thisCondition = True
        xfrmShowtip.thisFilter = ""
        ' The picker's list leaves out employees whose department is 'away' and those whose id
        ' already appears as EMPID among this notification's recipients.
        xfrmShowtip.thisSql("員工編號,部門,員工姓名,職務,手機,SYSBH ID", "(部門<>'away') and (sysbh not in (select EMPID from TBSYSSMSD where BH=0" & readValue(dgvSMS.CurrentRow.Cells("SYSBH").Value, "").Trim & "))" & "order by 員工姓名") = "employees"
        Dim dat As DataTable = dsTmp.Tables("TBSYSSMSD")
        Dim drtmp As DataRow
        xfrmShowtip.Tag = Tag
        Dim i As Int32
        Dim flgFound As Boolean
        Dim dgvr As DataGridViewRow

        ' The picker returns its choices in pubTempHash2, so it is cleared before the dialog
        ' opens; the loop reads it from index 1 to Count.
        pubTempHash2.Clear()
        xfrmShowtip.ShowDialog()
        For i = 1 To pubTempHash2.Count
            flgFound = False
            dgvr = pubTempHash2.Item(i)
            ' A second duplicate check compares employee numbers against the rows already in the
            ' table, which also catches rows added earlier in this same loop.
            For Each drtmp In dat.Rows
                If drtmp("EMPNO").ToString.Trim = dgvr.Cells("員工編號").Value.ToString.Trim Then flgFound = True
            Next
            If flgFound Then Continue For
            drtmp = dat.NewRow
            drtmp("BH") = readValue(dgvSMS.CurrentRow.Cells("SYSBH").Value, "").Trim
            drtmp("EMPID") = dgvr.Cells("ID").Value.ToString.Trim
            drtmp("EMPNO") = readValue(dgvr.Cells("員工編號").Value, "").ToString.Trim
            drtmp("EMPNAM") = readValue(dgvr.Cells("員工姓名").Value, "").ToString.Trim
            drtmp("DEPT") = readValue(dgvr.Cells("部門").Value, "").ToString.Trim
            ' New recipients start with DEPTID 0 and ALLOW 0, while BH links the row to the
            ' selected notification.
            drtmp("DEPTID") = 0
            drtmp("ALLOW") = 0
            drtmp("SJH") = readValue(dgvr.Cells("手機").Value, "").ToString.Trim

            dat.Rows.Add(drtmp)
            ' Each added row is written at once through adtEMP, so a failure part-way leaves the
            ' earlier picks saved.
            adtEMP.Update(dsTmp, "TBSYSSMSD")
            dgvEMP.Refresh()
            dgvEMP.Update()
        Next

    End Sub

    ''' <summary>
    ''' Pushes pending edits of both the notification table (through adtMain) and its recipient
    ''' table (through adtEMP). A table not yet loaded into dsTmp is skipped.
    ''' </summary>
    Private Sub btnSav6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSav6.Click
        If Not dsTmp.Tables("TBSYSSMS") Is Nothing Then
            dsTmp.Tables("TBSYSSMS").GetChanges()
            adtMain.Update(dsTmp, "TBSYSSMS")
        End If
        If Not dsTmp.Tables("TBSYSSMSD") Is Nothing Then
            dsTmp.Tables("TBSYSSMSD").GetChanges()
            adtEMP.Update(dsTmp, "TBSYSSMSD")
        End If
        MessageBox.Show("已更新成功")
    End Sub

    ''' <summary>
    ''' Deletes the current recipient row from the grid and sends TBSYSSMSD changes to the database
    ''' through adtEMP straight away, with no confirmation prompt.
    ''' </summary>
    Private Sub btnDELUSER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDELUSER.Click
        If dgvEMP.CurrentRow Is Nothing Then
            MessageBox.Show(readValue("请先在用户列表中点击选择操作目标", ShowTyp))
            Exit Sub
        End If
        If Not dgvEMP.CurrentRow Is Nothing Then
            dgvEMP.Rows.Remove(dgvEMP.CurrentRow)
            dsTmp.Tables("TBSYSSMSD").GetChanges()
        End If
        If Not dsTmp.Tables("TBSYSSMSD") Is Nothing Then
            adtEMP.Update(dsTmp, "TBSYSSMSD")
        End If
    End Sub

    ''' <summary>
    ''' Empties the recipient grid and sends TBSYSSMSD changes through adtEMP straight away. With no
    ''' rows the grid is left alone, but the update still runs when the table exists.
    ''' </summary>
    Private Sub btnCLSUSER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCLSUSER.Click
        If dgvEMP.Rows.Count > 0 Then
            dgvEMP.Rows.Clear()
            dsTmp.Tables("TBSYSSMSD").GetChanges()
        End If
        If Not dsTmp.Tables("TBSYSSMSD") Is Nothing Then
            adtEMP.Update(dsTmp, "TBSYSSMSD")
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a grid records its current column layout, keyed by this menu entry, the
    ''' table name, the current employee number and the grid name.
    ''' </summary>
    Private Sub dgvSMS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSMS.DoubleClick
        saveGridFormat(Tag, "TBSYSSMS", pubEmpNo, dgvSMS.Name, dgvSMS.Columns, False)
        MessageBox.Show(readValue("表格格式已被记录", ShowTyp))
    End Sub

    Private Sub dgvEMP_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvEMP.DoubleClick
        saveGridFormat(Tag, "TBSYSSMSD", pubEmpNo, dgvEMP.Name, dgvEMP.Columns, False)
        MessageBox.Show(readValue("表格格式已被记录", ShowTyp))
    End Sub
    ''' <summary>
    ''' On every tab change, refills the five range combos and restores the saved stage settings of
    ''' this menu entry.
    ''' </summary>
    Private Sub tcMain_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles tcMain.Selected
        Dim litem As ListViewItem
        Dim slstLim1Items As String = cmbHJFW1.Text
        Dim slstLim2Items As String = cmbHJFW2.Text
        Dim slstLim3Items As String = cmbHJFW3.Text
        Dim slstLim4Items As String = cmbHJFW4.Text
        Dim slstLim5Items As String = cmbHJFW5.Text
        ' Only when tab5 is opened are the five range lists rebuilt from the query names in column
        ' 1 of lvLimit1. A blank entry is added so a range can be left unset. The text each combo
        ' held before is captured above and selected again afterwards.
        If e.TabPage.Name = "tab5" Then
            cmbHJFW1.Items.Clear()

            cmbHJFW2.Items.Clear()
            cmbHJFW3.Items.Clear()
            cmbHJFW4.Items.Clear()
            cmbHJFW5.Items.Clear()
            For Each litem In lvLimit1.Items
                cmbHJFW1.Items.Add(litem.SubItems(1).Text)
                cmbHJFW2.Items.Add(litem.SubItems(1).Text)
                cmbHJFW3.Items.Add(litem.SubItems(1).Text)
                cmbHJFW4.Items.Add(litem.SubItems(1).Text)
                cmbHJFW5.Items.Add(litem.SubItems(1).Text)
            Next
            cmbHJFW1.Items.Add("")
            cmbHJFW2.Items.Add("")
            cmbHJFW3.Items.Add("")
            cmbHJFW4.Items.Add("")
            cmbHJFW5.Items.Add("")
            cmbHJFW1.SelectedIndex = cmbHJFW1.Items.IndexOf(slstLim1Items)
            ' All five combos receive the same items in the same order, so an index found in
            ' cmbHJFW1 applies to each of them.
            cmbHJFW2.SelectedIndex = cmbHJFW1.Items.IndexOf(slstLim2Items)
            cmbHJFW3.SelectedIndex = cmbHJFW1.Items.IndexOf(slstLim3Items)
            cmbHJFW4.SelectedIndex = cmbHJFW1.Items.IndexOf(slstLim4Items)
            cmbHJFW5.SelectedIndex = cmbHJFW1.Items.IndexOf(slstLim5Items)
        End If
        ' The stored values are read on every tab change and override the selection just restored.
        ' A value missing from a combo's items gives IndexOf -1, which clears that selection.
        ' ISFLOW is checked only when stored as "Y", the value Button33 writes for a checked box.
        ExecSQL("select BH,HJGX1,HJFW1,HJGX2,HJFW2,HJGX3,HJFW3,HJGX4,HJFW4,HJGX5,HJFW5,ISFLOW from tbsysmenuext where BH=0" & readValue(Tag, "") & " order by BH", True, pubRead1, True, pubComm1)
        While pubRead1.Read
            cmbHJGX1.SelectedIndex = cmbHJGX1.Items.IndexOf(readValue(pubRead1.GetValue(1), ""))
            cmbHJFW1.SelectedIndex = cmbHJFW1.Items.IndexOf(readValue(pubRead1.GetValue(2), ""))
            cmbHJGX2.SelectedIndex = cmbHJGX2.Items.IndexOf(readValue(pubRead1.GetValue(3), ""))
            cmbHJFW2.SelectedIndex = cmbHJFW2.Items.IndexOf(readValue(pubRead1.GetValue(4), ""))
            cmbHJGX3.SelectedIndex = cmbHJGX3.Items.IndexOf(readValue(pubRead1.GetValue(5), ""))
            cmbHJFW3.SelectedIndex = cmbHJFW3.Items.IndexOf(readValue(pubRead1.GetValue(6), ""))
            cmbHJGX4.SelectedIndex = cmbHJGX4.Items.IndexOf(readValue(pubRead1.GetValue(7), ""))
            cmbHJFW4.SelectedIndex = cmbHJFW4.Items.IndexOf(readValue(pubRead1.GetValue(8), ""))
            cmbHJGX5.SelectedIndex = cmbHJGX5.Items.IndexOf(readValue(pubRead1.GetValue(9), ""))
            cmbHJFW5.SelectedIndex = cmbHJFW5.Items.IndexOf(readValue(pubRead1.GetValue(10), ""))
            chkISFLOW.Checked = readValue(pubRead1.GetValue(11), "") = "Y"
        End While
    End Sub

End Class
