Imports SqlOleDb
Partial Public Class ufrmSX
    Inherits ufrmCommon

#Region "查询"
    ''' <summary>
    ''' Shows the users assigned to the clicked query in lvCXUser and puts the query's stored text
    ''' (column 2) in txtCon, where Button15 can write it back to findsql. Button15 is enabled only
    ''' when a query is selected and txtCon is visible.
    ''' </summary>
    Private Sub lvData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvData.Click
        lvCXUser.Items.Clear()
        Button15.Enabled = lvData.SelectedItems.Count > 0 And txtCon.Visible

        If lvData.SelectedItems.Count > 0 Then
            getEmp(Me.Tag.ToString.Trim, lvData.SelectedItems(0).SubItems(1).Text.ToString.Trim, lvCXUser)
            txtCon.Text = lvData.SelectedItems(0).SubItems(2).Text
        End If

    End Sub

    ''' <summary>
    ''' The delete-checked controls are usable only while at least one query is checked.
    ''' </summary>
    Private Sub lvData_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvData.ItemChecked
        Label71.Enabled = lvData.CheckedItems.Count > 0
        TextBox69.Enabled = lvData.CheckedItems.Count > 0
        Button16.Enabled = lvData.CheckedItems.Count > 0
    End Sub

    Private Sub lvCXUser_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvCXUser.ItemChecked
        Button13.Enabled = lvCXUser.CheckedItems.Count > 0
    End Sub

    ''' <summary>
    ''' Deletes every query listed in lvLimit1 from storage, one delRepInfo call per query name in
    ''' column 1 with an empty user argument, and then empties the list. Button29 does the same for
    ''' lvShow and Button17 for lvData.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空所有已有的查询，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To lvLimit1.Items.Count - 1
            delRepInfo(Me.Tag, lvLimit1.Items(thisData).SubItems(1).Text.Trim, "")
        Next
        lvLimit1.Items.Clear()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空所有已有的查询，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To lvShow.Items.Count - 1
            delRepInfo(Me.Tag, lvShow.Items(thisData).SubItems(1).Text.Trim, "")
        Next
        lvShow.Items.Clear()
    End Sub

    ''' <summary>
    ''' Deletes the checked queries of lvData, first from storage for each checked item and then
    ''' from the list.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的查询，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To lvData.Items.Count - 1
            If lvData.Items(thisData).Checked Then
                delRepInfo(Me.Tag, lvData.Items(thisData).SubItems(1).Text.Trim, "")
            End If
        Next

        ' Each removal shifts later indexes, and the For bound was fixed at the start. So after a
        ' removal, GoTo jumps to the end of the Do body and the scan restarts; a pass with no
        ' checked item reaches Exit Do. The same loop is used in every delete-checked handler
        ' below.
        Do
            For thisData As Short = 0 To lvData.Items.Count - 1
                If lvData.Items(thisData).Checked Then
                    lvData.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    ''' <summary>
    ''' Removes every user in ListView5 from each query returned by getQryNames(lvLimit1): the
    ''' selected query or, with none selected, every checked one. With two queries and three users
    ''' this makes six delRepInfo calls. With neither a selection nor a check, nothing is deleted in
    ''' storage, yet the list is still emptied.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        Dim qryNames As List(Of String) = getQryNames(lvLimit1)
        For thisData As Short = 0 To ListView5.Items.Count - 1
            For Each qryName As String In qryNames
                delRepInfo(Me.Tag, qryName, ListView5.Items(thisData).SubItems(1).Text.Trim)
            Next
        Next

        ' Re-evaluates Button26 from the current lvLimit1 selection and the visibility of
        ' TextBox65.
        Button26.Enabled = lvLimit1.SelectedItems.Count > 0 And TextBox65.Visible

        ListView5.Items.Clear()
    End Sub

    ''' <summary>
    ''' Enter assigns the typed employee to the checked queries of lvLimit1 and shows the result in
    ''' ListView5. At least one checked query is required; otherwise only a message is shown.
    ''' </summary>
    Private Sub TextBox68_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox68.KeyPress
        If e.KeyChar = vbCr Then
            If lvLimit1.CheckedItems.Count = 0 Then
                MsgBox(sysUtils.readValue("请先勾选上面需要分配用户的查询名称", ShowTyp))
                Exit Sub
            End If
            addEmp(TextBox68.Text, lvLimit1, "", ListView5)
        End If
    End Sub

    Private Sub lvLimit1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvLimit1.ItemChecked
        Button21.Enabled = lvLimit1.CheckedItems.Count > 0
        Label70.Enabled = lvLimit1.CheckedItems.Count > 0
        TextBox68.Enabled = lvLimit1.CheckedItems.Count > 0
    End Sub

    Private Sub ListView5_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles ListView5.ItemChecked
        Button24.Enabled = ListView5.CheckedItems.Count > 0
    End Sub

    ''' <summary>
    ''' Loads the users of the selected lvLimit1 query into ListView5 and its stored text into
    ''' TextBox65 for Button26. The list is cleared first, so a click with no selection leaves it
    ''' empty.
    ''' </summary>
    Private Sub lvLimit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvLimit1.Click
        ListView5.Items.Clear()
        If lvLimit1.SelectedItems.Count > 0 Then
            getEmp(Me.Tag.ToString.Trim, lvLimit1.SelectedItems(0).SubItems(1).Text.ToString.Trim, ListView5)
            TextBox65.Text = lvLimit1.SelectedItems(0).SubItems(2).Text
        End If
    End Sub

    ''' <summary>
    ''' Does the same for lvShow, filling ListView7 and TextBox66. Button34 is re-evaluated only
    ''' when a query is selected, so otherwise it keeps its previous state.
    ''' </summary>
    Private Sub lvShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvShow.Click
        ListView7.Items.Clear()
        If lvShow.SelectedItems.Count > 0 Then
            getEmp(Me.Tag.ToString.Trim, lvShow.SelectedItems(0).SubItems(1).Text.ToString.Trim, ListView7)
            TextBox66.Text = lvShow.SelectedItems(0).SubItems(2).Text
            Button34.Enabled = lvShow.SelectedItems.Count > 0 And TextBox66.Visible
        End If
    End Sub

    Private Sub lvShow_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lvShow.ItemChecked
        Button28.Enabled = lvShow.CheckedItems.Count > 0
        Label69.Enabled = lvShow.CheckedItems.Count > 0
        TextBox67.Enabled = lvShow.CheckedItems.Count > 0
    End Sub

    ''' <summary>
    ''' Enter assigns the typed employee to the checked queries of lvShow, shown in ListView7, and
    ''' requires at least one checked query.
    ''' </summary>
    Private Sub TextBox67_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox67.KeyPress
        If e.KeyChar = vbCr Then
            If lvShow.CheckedItems.Count = 0 Then
                MsgBox(sysUtils.readValue("请先勾选上面需要分配用户的查询名称", ShowTyp))
                Exit Sub
            End If
            addEmp(TextBox67.Text, lvShow, "", ListView7)
        End If
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空所有已有的查询，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To lvData.Items.Count - 1
            delRepInfo(Me.Tag, lvData.Items(thisData).SubItems(1).Text.Trim, "")
        Next
        lvData.Items.Clear()
    End Sub

    ''' <summary>
    ''' Removes the checked users from the query selected in lvData, first from storage and then
    ''' from the list. It reads lvData.SelectedItems(0), so a query must still be selected in lvData
    ''' when this runs.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To lvCXUser.Items.Count - 1
            If lvCXUser.Items(thisData).Checked Then
                delRepInfo(Me.Tag, lvData.SelectedItems(0).SubItems(1).Text.Trim, lvCXUser.Items(thisData).SubItems(1).Text.Trim)
            End If
        Next

        Do
            For thisData As Short = 0 To lvCXUser.Items.Count - 1
                If lvCXUser.Items(thisData).Checked Then
                    lvCXUser.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    ''' <summary>
    ''' Removes every user in lvCXUser from the query selected in lvData and then empties the list.
    ''' Like Button13, it needs a selected lvData item.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If
        For thisData As Short = 0 To lvCXUser.Items.Count - 1
            delRepInfo(Me.Tag, lvData.SelectedItems(0).SubItems(1).Text.Trim, lvCXUser.Items(thisData).SubItems(1).Text.Trim)
        Next
        lvCXUser.Items.Clear()
    End Sub

    ''' <summary>
    ''' Saves txtCon as the findsql of the query selected in lvData, matched by findnam; single
    ''' quotes in the text are doubled before AddYh wraps it. Button26 and Button34 do the same for
    ''' lvLimit1 with TextBox65 and lvShow with TextBox66.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim strSQL As String
        Dim strLx As String
        strLx = txtCon.Text.Trim
        strLx = strLx.Replace("'", "''")

        ' The selection check comes before the confirmation prompt, so no question is asked when
        ' there is nothing to update.
        If lvData.SelectedItems.Count = 0 Then
            MsgBox(sysUtils.readValue("没有选定查询名称,请选定查询名称!", ShowTyp))
            Exit Sub
        End If

        If MsgBox(sysUtils.readValue("你要更新文本中的内容吗?", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then Exit Sub
        strSQL = "update tbsysfind set findsql = " & AddYh(strLx, 3) & " where findnam=N" & AddYh(lvData.SelectedItems(0).SubItems(1).Text.Trim, 3)
        sysUtils.ExecSQL(strSQL, False, Nothing, False, Nothing)
        MsgBox(sysUtils.readValue("更新成功", ShowTyp))
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Dim strSQL As String
        Dim strLx As String
        strLx = TextBox65.Text.Trim
        strLx = strLx.Replace("'", "''")

        If lvLimit1.SelectedItems.Count = 0 Then
            MsgBox(sysUtils.readValue("没有选定查询名称,请选定查询名称!", ShowTyp))
            Exit Sub
        End If

        If MsgBox(sysUtils.readValue("你要更新文本中的内容吗?", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then Exit Sub
        strSQL = "update tbsysfind set findsql = " & AddYh(strLx, 3) & " where findnam=N" & AddYh(lvLimit1.SelectedItems(0).SubItems(1).Text.Trim, 3)
        sysUtils.ExecSQL(strSQL, False, Nothing, False, Nothing)
        MsgBox(sysUtils.readValue("更新成功", ShowTyp))
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        Dim strSQL As String
        Dim strLx As String
        strLx = TextBox66.Text.Trim
        strLx = strLx.Replace("'", "''")

        If lvShow.SelectedItems.Count = 0 Then
            MsgBox(sysUtils.readValue("没有选定查询名称,请选定查询名称!", ShowTyp))
            Exit Sub
        End If

        If MsgBox(sysUtils.readValue("你要更新文本中的内容吗?", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then Exit Sub
        strSQL = "update tbsysfind set findsql = " & AddYh(strLx, 3) & " where findnam=N" & AddYh(lvShow.SelectedItems(0).SubItems(1).Text.Trim, 3)
        sysUtils.ExecSQL(strSQL, False, Nothing, False, Nothing)
        MsgBox(sysUtils.readValue("更新成功", ShowTyp))
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的查询，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To lvLimit1.Items.Count - 1
            If lvLimit1.Items(thisData).Checked Then
                delRepInfo(Me.Tag, lvLimit1.Items(thisData).SubItems(1).Text.Trim, "")
            End If
        Next

        Do
            For thisData As Short = 0 To lvLimit1.Items.Count - 1
                If lvLimit1.Items(thisData).Checked Then
                    lvLimit1.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的查询，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To lvShow.Items.Count - 1
            If lvShow.Items(thisData).Checked Then
                delRepInfo(Me.Tag, lvShow.Items(thisData).SubItems(1).Text.Trim, "")
            End If
        Next

        Do
            For thisData As Short = 0 To lvShow.Items.Count - 1
                If lvShow.Items(thisData).Checked Then
                    lvShow.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    ''' <summary>
    ''' Removes every user in ListView7 from each query returned by getQryNames(lvShow). As in
    ''' Button25, with no selection and no check no delRepInfo call is made, but the list is still
    ''' cleared.
    ''' </summary>
    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        Dim qryNames As List(Of String) = getQryNames(lvShow)
        For thisData As Short = 0 To ListView7.Items.Count - 1
            For Each qryName As String In qryNames
                delRepInfo(Me.Tag, qryName, ListView7.Items(thisData).SubItems(1).Text.Trim)
            Next
        Next

        ListView7.Items.Clear()
    End Sub

    ''' <summary>
    ''' Removes the checked users of ListView5 from each query returned by getQryNames(lvLimit1),
    ''' then removes those items from the list. One checked user with two target queries gives two
    ''' delRepInfo calls.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        Dim qryNames As List(Of String) = getQryNames(lvLimit1)
        For thisData As Short = 0 To ListView5.Items.Count - 1
            If ListView5.Items(thisData).Checked Then
                For Each qryName As String In qryNames
                    delRepInfo(Me.Tag, qryName, ListView5.Items(thisData).SubItems(1).Text.Trim)
                Next
            End If
        Next

        Do
            For thisData As Short = 0 To ListView5.Items.Count - 1
                If ListView5.Items(thisData).Checked Then
                    ListView5.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    ''' <summary>
    ''' Saves the general settings of this menu entry and then its five stage settings, in two
    ''' separate UPDATE statements, both keyed by Tag.
    ''' </summary>
    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click

        Dim strSQL As String
        strSQL = "update tbsysmenusub set printrows=0"
        ' printrows is built by appending cmbCheck's index to a literal 0. Index 2 gives
        ' "printrows=02", the number 2, while no selection (-1) gives "printrows=0-1", which
        ' evaluates to -1. showdaynum is 0 for empty text; otherwise Val takes the leading number,
        ' so "7abc" gives 7 and "abc" gives 0. The invariant culture keeps a dot as the decimal
        ' separator in the SQL text.
        strSQL = strSQL & cmbCheck.SelectedIndex.ToString.Trim & _
        ",showdaynum=" & returnStr(txtDays.Text.Trim = "", "0", Val(txtDays.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)) & _
        ",autobh=" & ReadBitBoolean(CheckBox1.Checked) & _
        ",modbh=" & ReadBitBoolean(chkModBH.Checked) & _
        " where bh=" & Me.Tag

        sysUtils.ExecSQL(strSQL, False, Nothing, True, Nothing)

        ' The five HJGX/HJFW pairs and ISFLOW (Y or N) are the values tcMain_Selected reads back
        ' from tbsysmenuext.
        strSQL = "update tbsysmenuext set hjgx1=N" & AddYh(cmbHJGX1.Text.Trim, 3) & _
                    ",hjfw1=N" & AddYh(cmbHJFW1.Text.Trim, 3) & _
                    ",hjgx2=N" & AddYh(cmbHJGX2.Text.Trim, 3) & _
                    ",hjfw2=N" & AddYh(cmbHJFW2.Text.Trim, 3)
        strSQL = strSQL & _
                    ",hjgx3=N" & AddYh(cmbHJGX3.Text.Trim, 3) & _
                    ",hjfw3=N" & AddYh(cmbHJFW3.Text.Trim, 3) & _
                    ",hjgx4=N" & AddYh(cmbHJGX4.Text.Trim, 3) & _
                    ",hjfw4=N" & AddYh(cmbHJFW4.Text.Trim, 3)
        strSQL = strSQL & _
                    ",hjgx5=N" & AddYh(cmbHJGX5.Text.Trim, 3) & _
                    ",hjfw5=N" & AddYh(cmbHJFW5.Text.Trim, 3)

        strSQL = strSQL & ",isflow=" & AddYh(IIf(chkISFLOW.Checked, "Y", "N"), 3)
        strSQL = strSQL & " where bh=" & Me.Tag

        sysUtils.ExecSQL(strSQL, False, Nothing, True, Nothing)

        MsgBox(sysUtils.readValue("更新成功", ShowTyp))
    End Sub

    ''' <summary>
    ''' Enter adds the typed employee to ListView1 under the "A" category, then selects the text so
    ''' the next one can be typed over it.
    ''' </summary>
    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        If e.KeyChar = vbCr Then
            addEmp(TextBox16.Text, Nothing, "A", ListView1)
            TextBox16.SelectAll()
            TextBox16.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears the "A" category: each user in ListView1 is deleted from storage, then the list is
    ''' emptied. Button5 does the same for "B" and ListView2.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To ListView1.Items.Count - 1
            delRepInfo(Me.Tag, "A", ListView1.Items(thisData).SubItems(1).Text.Trim)
        Next

        ListView1.Items.Clear()
    End Sub

    ''' <summary>
    ''' Deletes the checked users of ListView1 from the "A" category. Button4, Button7 and Button10
    ''' repeat this for "B" with ListView2, "C" with ListView3 and "D" with ListView4.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To ListView1.Items.Count - 1
            If ListView1.Items(thisData).Checked Then
                delRepInfo(Me.Tag, "A", ListView1.Items(thisData).SubItems(1).Text.Trim)
            End If
        Next

        Do
            For thisData As Short = 0 To ListView1.Items.Count - 1
                If ListView1.Items(thisData).Checked Then
                    ListView1.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To ListView2.Items.Count - 1
            If ListView2.Items(thisData).Checked Then
                delRepInfo(Me.Tag, "B", ListView2.Items(thisData).SubItems(1).Text.Trim)
            End If
        Next

        Do
            For thisData As Short = 0 To ListView2.Items.Count - 1
                If ListView2.Items(thisData).Checked Then
                    ListView2.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To ListView3.Items.Count - 1
            If ListView3.Items(thisData).Checked Then
                delRepInfo(Me.Tag, "C", ListView3.Items(thisData).SubItems(1).Text.Trim)
            End If
        Next

        Do
            For thisData As Short = 0 To ListView3.Items.Count - 1
                If ListView3.Items(thisData).Checked Then
                    ListView3.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To ListView4.Items.Count - 1
            If ListView4.Items(thisData).Checked Then
                delRepInfo(Me.Tag, "D", ListView4.Items(thisData).SubItems(1).Text.Trim)
            End If
        Next

        Do
            For thisData As Short = 0 To ListView4.Items.Count - 1
                If ListView4.Items(thisData).Checked Then
                    ListView4.Items(thisData).Remove()
                    GoTo NextStep
                End If
            Next
            Exit Do
NextStep:
        Loop
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If MsgBox(sysUtils.readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), vbYesNo, sysUtils.readValue("提醒", ShowTyp)) = vbNo Then
            Exit Sub
        End If

        For thisData As Short = 0 To ListView2.Items.Count - 1
            delRepInfo(Me.Tag, "B", ListView2.Items(thisData).SubItems(1).Text.Trim)
        Next
        ListView2.Items.Clear()
    End Sub

    ''' <summary>
    ''' Picks the query names a user operation applies to. The name in column 1 of the first
    ''' selected item wins, even if other items are checked. Only when nothing is selected are all
    ''' checked names used. With neither, the list is empty and callers delete nothing in storage.
    ''' </summary>
    Private Function getQryNames(ByVal lv As ListView) As List(Of String)
        Dim names As New List(Of String)
        If lv.SelectedItems.Count > 0 Then
            names.Add(lv.SelectedItems(0).SubItems(1).Text.Trim)
        Else
            For Each item As ListViewItem In lv.CheckedItems
                names.Add(item.SubItems(1).Text.Trim)
            Next
        End If
        Return names
    End Function

#End Region

End Class
