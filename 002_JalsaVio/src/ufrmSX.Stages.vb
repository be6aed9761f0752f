' Manages the per-stage settings and user lists of the form whose record key is held in Me.Tag.
' Each of four save buttons gathers one stage's text boxes into a single UPDATE of tbsysmenusub,
' with columns prefixed HJ1_ to HJ4_, for the row whose bh equals Me.Tag. User lists are keyed
' either by a one-letter code (A, B, C, D, U) or by rows checked in an upper list. They are filled
' by pressing Enter in a number box or by picking employees in a ufrmShowtip dialog, which returns
' its choices through the shared pubTempHash2. Removal calls delRepInfo for each row before the
' visible list is changed.
Imports SqlOleDb
Imports Microsoft.Office.Interop

Partial Public Class ufrmSX
    Inherits ufrmCommon

    ''' <summary>
    ''' Clears the code "C" user list after a Yes answer. Each row's key is passed to delRepInfo
    ''' together with Me.Tag and "C", and only then is ListView3 emptied, because the keys are read
    ''' from the rows themselves. With an empty list the loop runs from 0 to -1 and does nothing, so
    ''' the clear changes nothing either.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If MsgBox(readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub
        '删除明细用户
        For i As Int16 = 0 To Me.ListView3.Items.Count - 1
            ' The key handed to delRepInfo is SubItems(1), the second column, trimmed; the first
            ' column is not used.
            delRepInfo(Me.Tag, "C", Me.ListView3.Items(i).SubItems(1).Text.Trim)
        Next
        ' The view is cleared in one step after the loop, because removing items inside the loop
        ' would shift the indexes it walks.
        Me.ListView3.Items.Clear()
    End Sub

    ''' <summary>
    ''' Same as Button8, but for code "D" and ListView4.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If MsgBox(readValue("此操作将不可恢复的清空用户列表，确定清空吗？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub
        For i As Int16 = 0 To Me.ListView4.Items.Count - 1
            delRepInfo(Me.Tag, "D", Me.ListView4.Items(i).SubItems(1).Text.Trim)
        Next
        Me.ListView4.Items.Clear()
    End Sub

    ''' <summary>
    ''' Enter (ChrW(13)) adds the typed number to the code "B" list, ListView2. No upper list is
    ''' passed, unlike the query-permission pickers further down. Other keys pass through unchanged.
    ''' </summary>
    Private Sub TextBox17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox17.KeyPress
        If e.KeyChar = ChrW(13) Then
            addEmp(TextBox17.Text, Nothing, "B", Me.ListView2)
            ' Selecting the text and keeping focus lets the next number be typed straight over the
            ' previous one.
            TextBox17.SelectAll()
            TextBox17.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter handler for the code "C" list, ListView3.
    ''' </summary>
    Private Sub TextBox33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox33.KeyPress
        If e.KeyChar = ChrW(13) Then
            addEmp(TextBox33.Text, Nothing, "C", Me.ListView3)
            TextBox33.SelectAll()
            TextBox33.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter handler for the code "D" list, ListView4.
    ''' </summary>
    Private Sub TextBox49_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox49.KeyPress
        If e.KeyChar = ChrW(13) Then
            addEmp(TextBox49.Text, Nothing, "D", Me.ListView4)
            TextBox49.SelectAll()
            TextBox49.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Saves stage 1 after a Yes confirmation, using one UPDATE that sets every HJ1_ column at once
    ''' for the tbsysmenusub row whose bh is Me.Tag.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tmpSrt As String = ""
        If MsgBox(readValue("更新设定吗?", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub

        ' Every text value follows the same pattern. It is trimmed, each single quote is doubled
        ' so it stays inside the SQL literal, it is passed to AddYh with 3, and it is prefixed N,
        ' the Unicode string literal marker. For example, " O'Neil " becomes O''Neil before AddYh.
        tmpSrt = "update tbsysmenusub set HJ1_HJNAM=N" & AddYh(Me.TextBox1.Text.Trim.Replace("'", "''"), 3) & ",HJ1_CZNAM=N" & AddYh(Me.TextBox2.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ1_KSZT=N" & AddYh(Me.TextBox4.Text.Trim.Replace("'", "''"), 3) & ",HJ1_JSZT=N" & AddYh(Me.TextBox5.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ1_COND=N" & AddYh(Me.TextBox6.Text.Trim.Replace("'", "''"), 3) & ",HJ1_PIC=N" & AddYh(Me.TextBox8.Text.Trim.Replace("'", "''"), 3)
        ' HJ1_QM is the one unquoted value: the checkbox writes a bare 1 or 0.
        tmpSrt = tmpSrt & ",HJ1_INSGHFIED=N" & AddYh(Me.txtGH1.Text.Trim.Replace("'", "''"), 3) & ",HJ1_QM=" & IIf(Me.chkSign1.Checked, "1", "0")
        tmpSrt = tmpSrt & ",HJ1_INSNAMFIED=N" & AddYh(Me.TextBox10.Text.Trim.Replace("'", "''"), 3) & ",HJ1_INSDATFIED=N" & AddYh(Me.TextBox11.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ1_INSSTAFIED=N" & AddYh(Me.TextBox12.Text.Trim.Replace("'", "''"), 3) & ",HJ1_PROC=N" & AddYh(Me.TextBox13.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ1_CZNAM_F=N" & AddYh(Me.TextBox3.Text.Trim.Replace("'", "''"), 3) & ",HJ1_COND_F=N" & AddYh(Me.TextBox7.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ1_PIC_F=N" & AddYh(Me.txtCLYJ1.Text.Trim.Replace("'", "''"), 3) & ",HJ1_PROC_F=N" & AddYh(Me.TextBox9.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ1_FDZT=N" & AddYh(Me.txtFD1.Text.Trim.Replace("'", "''"), 3)
        ' Me.Tag is appended as is, so the form's Tag must hold this row's bh before any save
        ' button is used. Every listed HJ1_ column is set, so a blank box still writes its trimmed
        ' empty text.
        tmpSrt = tmpSrt & ",HJ1_DELLIMIT=N" & AddYh(Me.txtLimit1.Text.Trim.Replace("'", "''"), 3) & ",HJ1_XGLIMIT=N" & AddYh(Me.TextBox14.Text.Trim.Replace("'", "''"), 3) & " where bh=" & Me.Tag

        ' The success message follows once ExecSQL returns; this method reads no result from the
        ' call.
        ExecSQL(tmpSrt, False, Nothing, False, Nothing)

        MsgBox(readValue("更新成功", ShowTyp))
    End Sub

    ''' <summary>
    ''' Stage 2 save. It has the same statement shape as Button1 with HJ2_ columns, read from
    ''' TextBox32 down to TextBox18 plus txtGH2, chkSign2, txtFD2 and txtLimit2.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim tmpSrt As String = ""
        If MsgBox(readValue("更新设定吗?", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub

        tmpSrt = "update tbsysmenusub set HJ2_HJNAM=N" & AddYh(Me.TextBox32.Text.Trim.Replace("'", "''"), 3) & ",HJ2_CZNAM=N" & AddYh(Me.TextBox31.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_KSZT=N" & AddYh(Me.TextBox30.Text.Trim.Replace("'", "''"), 3) & ",HJ2_JSZT=N" & AddYh(Me.TextBox29.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_COND=N" & AddYh(Me.TextBox28.Text.Trim.Replace("'", "''"), 3) & ",HJ2_PIC=N" & AddYh(Me.TextBox27.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_INSGHFIED=N" & AddYh(Me.txtGH2.Text.Trim.Replace("'", "''"), 3) & ",HJ2_QM=" & IIf(Me.chkSign2.Checked, "1", "0")
        tmpSrt = tmpSrt & ",HJ2_INSNAMFIED=N" & AddYh(Me.TextBox26.Text.Trim.Replace("'", "''"), 3) & ",HJ2_INSDATFIED=N" & AddYh(Me.TextBox25.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_INSSTAFIED=N" & AddYh(Me.TextBox24.Text.Trim.Replace("'", "''"), 3) & ",HJ2_PROC=N" & AddYh(Me.TextBox23.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_CZNAM_F=N" & AddYh(Me.TextBox22.Text.Trim.Replace("'", "''"), 3) & ",HJ2_COND_F=N" & AddYh(Me.TextBox21.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_PIC_F=N" & AddYh(Me.TextBox18.Text.Trim.Replace("'", "''"), 3) & ",HJ2_PROC_F=N" & AddYh(Me.TextBox20.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_FDZT=N" & AddYh(Me.txtFD2.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ2_DELLIMIT=N" & AddYh(Me.txtLimit2.Text.Trim.Replace("'", "''"), 3) & ",HJ2_XGLIMIT=N" & AddYh(Me.TextBox19.Text.Trim.Replace("'", "''"), 3) & " where bh=" & Me.Tag

        ExecSQL(tmpSrt, False, Nothing, False, Nothing)

        MsgBox(readValue("更新成功", ShowTyp))
    End Sub

    ''' <summary>
    ''' Stage 3 save with HJ3_ columns, read from TextBox48 down to TextBox34 plus txtGH3, chkSign3,
    ''' txtFD3 and txtLimit3.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim tmpSrt As String = ""
        If MsgBox(readValue("更新设定吗?", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub

        tmpSrt = "update tbsysmenusub set HJ3_HJNAM=N" & AddYh(Me.TextBox48.Text.Trim.Replace("'", "''"), 3) & ",HJ3_CZNAM=N" & AddYh(Me.TextBox47.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_KSZT=N" & AddYh(Me.TextBox46.Text.Trim.Replace("'", "''"), 3) & ",HJ3_JSZT=N" & AddYh(Me.TextBox45.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_COND=N" & AddYh(Me.TextBox44.Text.Trim.Replace("'", "''"), 3) & ",HJ3_PIC=N" & AddYh(Me.TextBox43.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_INSGHFIED=N" & AddYh(Me.txtGH3.Text.Trim.Replace("'", "''"), 3) & ",HJ3_QM=" & IIf(Me.chkSign3.Checked, "1", "0")
        tmpSrt = tmpSrt & ",HJ3_INSNAMFIED=N" & AddYh(Me.TextBox42.Text.Trim.Replace("'", "''"), 3) & ",HJ3_INSDATFIED=N" & AddYh(Me.TextBox41.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_INSSTAFIED=N" & AddYh(Me.TextBox40.Text.Trim.Replace("'", "''"), 3) & ",HJ3_PROC=N" & AddYh(Me.TextBox39.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_CZNAM_F=N" & AddYh(Me.TextBox38.Text.Trim.Replace("'", "''"), 3) & ",HJ3_COND_F=N" & AddYh(Me.TextBox37.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_PIC_F=N" & AddYh(Me.TextBox34.Text.Trim.Replace("'", "''"), 3) & ",HJ3_PROC_F=N" & AddYh(Me.TextBox36.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_FDZT=N" & AddYh(Me.txtFD3.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ3_DELLIMIT=N" & AddYh(Me.txtLimit3.Text.Trim.Replace("'", "''"), 3) & ",HJ3_XGLIMIT=N" & AddYh(Me.TextBox35.Text.Trim.Replace("'", "''"), 3) & " where bh=" & Me.Tag

        ExecSQL(tmpSrt, False, Nothing, False, Nothing)

        MsgBox(readValue("更新成功", ShowTyp))
    End Sub

    ''' <summary>
    ''' Stage 4 save with HJ4_ columns, read from TextBox64 down to TextBox50 plus txtGH4, chkSign4,
    ''' txtFD4 and txtLimit4.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim tmpSrt As String = ""
        If MsgBox(readValue("更新设定吗?", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub

        tmpSrt = "update tbsysmenusub set HJ4_HJNAM=N" & AddYh(Me.TextBox64.Text.Trim.Replace("'", "''"), 3) & ",HJ4_CZNAM=N" & AddYh(Me.TextBox63.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ4_KSZT=N" & AddYh(Me.TextBox62.Text.Trim.Replace("'", "''"), 3) & ",HJ4_JSZT=N" & AddYh(Me.TextBox61.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ4_COND=N" & AddYh(Me.TextBox60.Text.Trim.Replace("'", "''"), 3) & ",HJ4_PIC=N" & AddYh(Me.TextBox59.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ4_INSGHFIED=N" & AddYh(Me.txtGH4.Text.Trim.Replace("'", "''"), 3) & ",HJ4_QM=" & IIf(Me.chkSign4.Checked, "1", "0")
        tmpSrt = tmpSrt & ",HJ4_INSNAMFIED=N" & AddYh(Me.TextBox58.Text.Trim.Replace("'", "''"), 3) & ",HJ4_INSDATFIED=N" & AddYh(Me.TextBox57.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ4_INSSTAFIED=N" & AddYh(Me.TextBox56.Text.Trim.Replace("'", "''"), 3) & ",HJ4_PROC=N" & AddYh(Me.TextBox55.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ4_CZNAM_F=N" & AddYh(Me.TextBox54.Text.Trim.Replace("'", "''"), 3) & ",HJ4_COND_F=N" & AddYh(Me.TextBox53.Text.Trim.Replace("'", "''"), 3)
        ' Box numbers do not follow column order here: TextBox52 feeds PIC_F, TextBox50 feeds
        ' PROC_F, and TextBox51 feeds XGLIMIT below.
        tmpSrt = tmpSrt & ",HJ4_PIC_F=N" & AddYh(Me.TextBox52.Text.Trim.Replace("'", "''"), 3) & ",HJ4_PROC_F=N" & AddYh(Me.TextBox50.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ4_FDZT=N" & AddYh(Me.txtFD4.Text.Trim.Replace("'", "''"), 3)
        tmpSrt = tmpSrt & ",HJ4_DELLIMIT=N" & AddYh(Me.txtLimit4.Text.Trim.Replace("'", "''"), 3) & ",HJ4_XGLIMIT=N" & AddYh(Me.TextBox51.Text.Trim.Replace("'", "''"), 3) & " where bh=" & Me.Tag

        ExecSQL(tmpSrt, False, Nothing, False, Nothing)

        MsgBox(readValue("更新成功", ShowTyp))
    End Sub


    ''' <summary>
    ''' Deletes the checked users of ListView7 for the query chosen in lvShow. Nothing happens
    ''' unless an lvShow row is selected, since its second column supplies the code passed to
    ''' delRepInfo. Only the first selected row is used, while TextBox67 below works from checked
    ''' lvShow rows instead.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If lvShow.SelectedItems.Count <= 0 Then Exit Sub
        If MsgBox(readValue("此操作将不可恢复的删除所有已选中的用户，确定删除吗？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then Exit Sub

        '删除明细用户
        For k As Int16 = 0 To ListView7.Items.Count - 1
            ' Only checked rows are deleted; unchecked rows stay both in storage and on screen.
            If ListView7.Items(k).Checked Then
                delRepInfo(Me.Tag, lvShow.SelectedItems(0).SubItems(1).Text.Trim, ListView7.Items(k).SubItems(1).Text.Trim)
            End If
        Next
' A second pass removes the same checked rows from the view. After each removal the scan restarts
' at index 0, because Remove shifts later items down and the For bound was fixed at the old count.
' Example: rows 0 to 3 with 1 and 2 checked. Row 1 is removed and the scan restarts; the old row 2
' now sits at index 1 and is removed; the next pass finds nothing checked and ends.
REDEL7:
        For k As Int16 = 0 To ListView7.Items.Count - 1
            If ListView7.Items(k).Checked Then
                ListView7.Items(k).Remove()
                GoTo REDEL7
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shared double-click handler for the employee-number boxes txtGH, TextBox16, TextBox17,
    ''' TextBox33 and TextBox49. The box's current text becomes a partial-name filter in an employee
    ''' picker, and each picked row is added to the list that box belongs to.
    ''' </summary>
    Private Sub txtGH_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGH.DoubleClick, TextBox16.DoubleClick, TextBox17.DoubleClick, TextBox33.DoubleClick, TextBox49.DoubleClick
        Dim pub11 As New ufrmShowtip
        pub11.thisCheck = True
        pub11.thisImport = True '批量导入数据
        pub11.thisCondition = True '是否查询带过去的值
        ' thisFilter stays empty; the search condition is passed through thisSql instead.
        pub11.thisFilter = "" '自定义过滤条件  (gh1<>gh2)
        ' thisSql is a parameterized property: the column list, WHERE condition and ORDER BY are
        ' its arguments, and "employees" is its value. The condition drops rows whose 部門 is 'away'
        ' and matches 員工姓名 containing the typed text; typing Li sends %Li% through AddYh.
        pub11.thisSql("員工編號,部門,員工姓名,籍貫,職務",
                       "(部門<>'away') and (員工姓名 like N" & AddYh("%" & CType(sender, TextBox).Text.Trim.Replace("'", "''") & "%", 3) & ")",
                       "order by 員工姓名") = "employees"
        pub11.Tag = Me.Tag '存储区域（以备传毁数据所需要的值）
        ' pubTempHash2 is shared, so it is cleared first to keep the loop below from reading rows
        ' chosen in an earlier picker.
        pubTempHash2.Clear()
        ' ShowDialog blocks, so the results are read only after the picker closes.
        pub11.ShowDialog()
        ' Keys run from 1 to Count, and each value is a DataGridViewRow. With no rows chosen the
        ' loop is skipped and the box keeps its text.
        For i As Int32 = 1 To pubTempHash2.Count
            Dim tmprow As DataGridViewRow = pubTempHash2(i)
            ' The box is overwritten for each row, so after several picks it shows the last
            ' employee number while all of them have been added.
            CType(sender, TextBox).Text = tmprow.Cells("員工編號").Value.ToString
            ' The box name chooses the target list and its code: each stage's number box is wired
            ' to this method.
            If CType(sender, TextBox).Name.ToString.Trim = "TextBox49" Then '每日异常处理
                addEmp(CType(sender, TextBox).Text, Nothing, "D", ListView4)
            ElseIf CType(sender, TextBox).Name.ToString.Trim = "txtGH" Then '修改密码
                addEmp(CType(sender, TextBox).Text, Nothing, "U", Me.lvUser5)
            ElseIf CType(sender, TextBox).Name.ToString.Trim = "TextBox33" Then '系统表修改
                addEmp(CType(sender, TextBox).Text, Nothing, "C", ListView3)
            ElseIf CType(sender, TextBox).Name.ToString.Trim = "TextBox17" Then '每日速报表修改
                addEmp(CType(sender, TextBox).Text, Nothing, "B", ListView2)
            ElseIf CType(sender, TextBox).Name.ToString.Trim = "TextBox16" Then '每日速懂清零
                addEmp(CType(sender, TextBox).Text, Nothing, "A", ListView1)
            End If
        Next
        ' Focus returns to the box with its text selected, ready for the next entry by typing or
        ' double-click.
        CType(sender, TextBox).SelectAll()
        CType(sender, TextBox).Focus()
    End Sub

    ''' <summary>
    ''' Adds picked employees as query users for the queries checked in lvData. lvData is passed to
    ''' addEmp with an empty code, so nothing opens until at least one query is checked.
    ''' </summary>
    Private Sub TextBox69_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox69.DoubleClick
        If Me.lvData.CheckedItems.Count = 0 Then
            MsgBox(readValue("请先勾选上面需要分配用户的查询名称", ShowTyp))
            Exit Sub
        End If
        Dim pub11 As New ufrmShowtip
        pub11.thisCheck = True
        pub11.thisImport = True '批量导入数据
        pub11.thisCondition = True '是否查询带过去的值
        pub11.thisFilter = "" '自定义过滤条件  (gh1<>gh2)
        ' Same picker setup as txtGH_DoubleClick, except the name filter reads TextBox69, the
        ' 'away' literal carries an N prefix, and the results go to lvCXUser.
        pub11.thisSql("員工編號,部門,員工姓名,籍貫,職務",
                       "(部門<>N'away') and (員工姓名 like N" & AddYh("%" & TextBox69.Text.Trim.Replace("'", "''") & "%", 3) & ")",
                       "order by 員工姓名") = "employees"
        pub11.Tag = Me.Tag '存储区域（以备传毁数据所需要的值）
        pubTempHash2.Clear()
        pub11.ShowDialog()
        For i As Int32 = 1 To pubTempHash2.Count
            Dim tmprow As DataGridViewRow = pubTempHash2(i)
            TextBox69.Text = tmprow.Cells("員工編號").Value.ToString
            addEmp(TextBox69.Text, lvData, "", lvCXUser) '授权查询用户
        Next
        TextBox69.SelectAll()
        TextBox69.Focus()
    End Sub
    ''' <summary>
    ''' Same flow for the rights list: it requires checked rows in lvLimit1 and adds the picks to
    ''' ListView5.
    ''' </summary>
    Private Sub TextBox68_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox68.DoubleClick
        If Me.lvLimit1.CheckedItems.Count = 0 Then
            MsgBox(readValue("请先勾选上面需要分配用户的查询名称", ShowTyp))
            Exit Sub
        End If
        Dim pub11 As New ufrmShowtip
        pub11.thisCheck = True
        pub11.thisImport = True '批量导入数据
        pub11.thisCondition = True '是否查询带过去的值
        pub11.thisFilter = "" '自定义过滤条件  (gh1<>gh2)
        pub11.thisSql("員工編號,部門,員工姓名,籍貫,職務",
                       "(部門<>'away') and (員工姓名 like N" & AddYh("%" & TextBox68.Text.Trim.Replace("'", "''") & "%", 3) & ")",
                       "order by 員工姓名") = "employees"
        pub11.Tag = Me.Tag '存储区域（以备传毁数据所需要的值）
        pubTempHash2.Clear()
        pub11.ShowDialog()
        For i As Int32 = 1 To pubTempHash2.Count
            Dim tmprow As DataGridViewRow = pubTempHash2(i)
            TextBox68.Text = tmprow.Cells("員工編號").Value.ToString
            addEmp(TextBox68.Text, lvLimit1, "", ListView5) '主裏權限用户
        Next
        TextBox68.SelectAll()
        TextBox68.Focus()
    End Sub
    ''' <summary>
    ''' Same flow for edit-permission users: it requires checked rows in lvShow and adds the picks
    ''' to ListView7, the list Button31 deletes from.
    ''' </summary>
    Private Sub TextBox67_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox67.DoubleClick
        If Me.lvShow.CheckedItems.Count = 0 Then
            MsgBox(readValue("请先勾选上面需要分配用户的查询名称", ShowTyp))
            Exit Sub
        End If
        Dim pub11 As New ufrmShowtip
        pub11.thisCheck = True
        pub11.thisImport = True '批量导入数据
        pub11.thisCondition = True '是否查询带过去的值
        pub11.thisFilter = "" '自定义过滤条件  (gh1<>gh2)
        pub11.thisSql("員工編號,部門,員工姓名,籍貫,職務",
                       "(部門<>'away') and (員工姓名 like N" & AddYh("%" & TextBox67.Text.Trim.Replace("'", "''") & "%", 3) & ")",
                       "order by 員工姓名") = "employees"
        pub11.Tag = Me.Tag '存储区域（以备传毁数据所需要的值）
        pubTempHash2.Clear()
        pub11.ShowDialog()
        For i As Int32 = 1 To pubTempHash2.Count
            Dim tmprow As DataGridViewRow = pubTempHash2(i)
            TextBox67.Text = tmprow.Cells("員工編號").Value.ToString
            addEmp(TextBox67.Text, lvShow, "", ListView7) '修改权限用户
        Next
        TextBox67.SelectAll()
        TextBox67.Focus()
    End Sub


End Class
