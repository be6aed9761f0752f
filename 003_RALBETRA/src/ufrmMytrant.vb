' Manages permissions for the group chosen in the tree on the left. The grid dgvUser lists the
' group's members, loaded from the master table. DataGridView1 holds the group's tick permissions
' (tbsysgrp), and DataGridView2 holds one member's permissions (tbsysusr). Both tick tables come
' from the same detail table through adpMain's single SelectCommand and UpdateCommand, with only
' the WHERE clause changing. Shown must run ModInit before anything reads myhashTab, and must
' build strDefsel and strDefsel0 before any Fill. Every refill of a tick table calls dirFilter
' first, because dirFilter resets the shared parameter that the appended clause expects.
Imports SqlOleDb
Imports JalsaVio
Imports JalsaVio.sysUtils
Public Class ufrmMytrant

#Region "成员变量定义"
    ''' <summary>
    ''' Base SELECTs: strDefsel reads group members from the table named by MASTTAB, and strDefsel0
    ''' reads every column of the DETTAB1 table; each handler appends its own WHERE clause to them.
    ''' </summary>
    Dim strDefsel, strDefsel0 As String
    ''' <summary>
    ''' Filled by ModInit from the form's Tag; it supplies table names (MASTTAB, DETTAB1), grid
    ''' layout keys (MGRDTAB, DGRDDET1), the module number BH, the title key MODNAM and the
    ''' "1"/other flags T2, T19 and T20.
    ''' </summary>
    Dim myhashTab As New Hashtable

#End Region

    Private Sub ufrmMytrant_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        showCursor(Me)    '显示忙等待Cursor 
        Me.tvData.Nodes.Clear()
        ReadNode(tvData.Nodes, 0, "vgroups", "")
        ' TopNode is only expanded when the tree actually received nodes, since an empty tree has
        ' no TopNode.
        If Me.tvData.GetNodeCount(True) > 0 Then
            ReadChild(tvData.Nodes, 0, "vgroups")
            Me.tvData.TopNode.Expand()
        End If

        ' adtMain gets all four commands on the shared connection, but adpMain only gets select
        ' and update, so the tick tables are only ever read and updated here.
        Me.adtMain.SelectCommand.Connection = pubConn
        Me.adtMain.UpdateCommand.Connection = pubConn
        Me.adtMain.DeleteCommand.Connection = pubConn
        Me.adtMain.InsertCommand.Connection = pubConn
        Me.adpMain.SelectCommand.Connection = pubConn
        Me.adpMain.UpdateCommand.Connection = pubConn

        '模块初始化
        sysUtils.ModInit(Me.Tag.ToString.Trim, myhashTab)
        '设定选择语句
        strDefsel = "select grpid,yhid,yhgh,yhnam,yhbm,isusrtrt,isgrptrt from " & myhashTab("MASTTAB")
        strDefsel0 = "select * from " & myhashTab("DETTAB1")

        '----------
        '主界面
        '----------
        sysUtils.initGridColumns(CType(myhashTab("BH"), Long), CType(myhashTab("MGRDTAB"), String), Me.dgvUser, pubEmpNo, False, CType(myhashTab("MGRDTAB"), String), myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        ' Both permission grids are laid out from the same DGRDDET1 setting and the "(isshow=1)"
        ' filter, which initGrid relies on when it matches their columns by name.
        sysUtils.initGridColumns(CType(myhashTab("BH"), Long), CType(myhashTab("DGRDDET1"), String), Me.DataGridView1, pubEmpNo, False, "(isshow=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        sysUtils.initGridColumns(CType(myhashTab("BH"), Long), CType(myhashTab("DGRDDET1"), String), Me.DataGridView2, pubEmpNo, False, "(isshow=1)", myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)

        ' initGrid casts dgvUser's ISGRPTRT and ISUSRTRT columns by name, so the columns must
        ' exist by this point.
        initGrid()
        ' Index 0 is the "全部" item inserted in Load, meaning no menu-directory filter.
        Me.ComboBox1.SelectedIndex = 0
        Me.ComboBox3.SelectedIndex = 0

        ' "where 1=2" returns no rows, so this Fill only creates the MASTTAB table with its
        ' schema, and the grid can bind before any group is picked.
        Me.adtMain.SelectCommand.CommandText = strDefsel + " where 1=2"
        Me.adtMain.Fill(Me.DsMain, CType(myhashTab("MASTTAB"), String))
        Me.dgvUser.DataMember = CType(myhashTab("MASTTAB"), String)

        Me.adpMain.SelectCommand.CommandText = strDefsel0 + " where 1=2"
        ' The same empty query creates two separately named tables with one schema, one for the
        ' group's ticks and one for the member's ticks.
        Me.adpMain.Fill(Me.DsMain, "tbsysgrp")
        Me.adpMain.Fill(Me.DsMain, "tbsysusr")
        Me.DataGridView1.DataMember = "tbsysgrp"
        Me.DataGridView2.DataMember = "tbsysusr"


        ' Adding is allowed when pubEmpTrant is "1" or the module flag T2 is "1".
        Me.btnAdd.Enabled = (pubEmpTrant = "1" Or myhashTab("T2") = "1")
        Me.dgvUser.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        Me.DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        AddHandler Me.DataGridView1.RowPostPaint, AddressOf RowPostPaint
        AddHandler Me.DataGridView2.RowPostPaint, AddressOf RowPostPaint
        AddHandler Me.dgvUser.RowPostPaint, AddressOf RowPostPaint



        Me.Text = sysUtils.readValue(myhashTab("MODNAM"), ShowTyp)

        Me.WindowState = FormWindowState.Maximized

        Me.Refresh()
        closeAll(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        closeAll(Me)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Node text is read as "[code]name": everything after the first "]" goes into both text boxes,
    ''' so "[A01]Sales" gives "Sales"; text without "]" gives IndexOf -1 and Substring(0), which is
    ''' the whole text.
    ''' </summary>
    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        Dim iPos As Integer = 0
        If tvData.SelectedNode Is Nothing Then
            MsgBox(readValue("没有选中！", ShowTyp))
            Exit Sub
        End If
        ' lbID then holds the group id that every later query uses as grpid or grpusrid.
        lbID.Text = ParseBH(tvData.SelectedNode.Tag, True)
        iPos = tvData.SelectedNode.Text.IndexOf("]")
        txtBH.Text = tvData.SelectedNode.Text.Substring(iPos + 1)
        TextBox1.Text = tvData.SelectedNode.Text.Substring(iPos + 1)

        ' The table is cleared first because Fill adds to rows already present, and the previous
        ' group's members would otherwise stay.
        If DsMain.Tables(myhashTab("MASTTAB")) IsNot Nothing Then DsMain.Tables(myhashTab("MASTTAB")).Clear()
        Me.adtMain.SelectCommand.CommandText = strDefsel + " where grpid=" + lbID.Text.Trim
        Me.adtMain.Fill(Me.DsMain, CType(myhashTab("MASTTAB"), String))


        Me.dgvUser.Refresh()

        Me.dgvUser.Update()
        '此处一定要更新列表！
        getinitTrant(True, lbID.Text.Trim, "0", 0)


        If DsMain.Tables("tbsysgrp") IsNot Nothing Then DsMain.Tables("tbsysgrp").Clear()
        ' This test uses "<= 0", so an unselected combo (-1) also means no filter; the other
        ' handlers test only for 0.
        Dim MyStr As String = dirFilter(ComboBox1.SelectedIndex <= 0, ComboBox1.Text.Trim)
        ' dirFilter runs before this string is built, because it clears the SelectCommand
        ' parameters and may add the one value for the "?" in the clause it returns.
        adpMain.SelectCommand.CommandText = strDefsel0 + " where (isgrp=1) and (grpusrid=" + lbID.Text.Trim + ")" + MyStr
        adpMain.Fill(Me.DsMain, "tbsysgrp")

        closeAll(Me)
    End Sub

   
    ''' <summary>
    ''' Opens the employee picker, listing only employees outside department 'away' who are not
    ''' already in this group. It then adds each picked employee as a member with isgrptrt True and
    ''' isusrtrt False.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim myFrm As New ufrmShowtip
        myFrm.thisCheck = True : myFrm.thisImport = True : myFrm.thisCondition = True
        myFrm.thisFilter = "" : myFrm.thisSql("員工編號,部門,員工姓名,籍貫,職務,sysbh ID", "(部門<>'away') and (sysbh not in (select yhid from " & myhashTab("MASTTAB") & " where grpid=" & Me.lbID.Text.Trim & "))", "order by 員工姓名") = "employees"
        Dim MyDtb As DataTable = DsMain.Tables(myhashTab("MASTTAB"))

        myFrm.Tag = Me.Tag
        ' Cleared before the dialog so that only this dialog's picks are read back.
        pubTempHash2.Clear()
        myFrm.ShowDialog()

        ' Picked rows are read from pubTempHash2 by keys 1 through Count, each one a grid row of
        ' the picker.
        For i As Integer = 1 To pubTempHash2.Count
            Dim MyB As Boolean = False
            Dim MyRow As DataGridViewRow = pubTempHash2.Item(i)
            For Each MyDRW As DataRow In MyDtb.Rows
                ' A picked employee is skipped when a member with the same trimmed YHGH is already
                ' loaded; the scan continues after a match, but the result is the same.
                If MyDRW("YHGH").ToString.Trim() = MyRow.Cells("員工編號").Value.ToString.Trim Then
                    MyB = True
                Else
                End If
            Next
            If MyB = True Then
            Else
                Dim MyDRw As DataRow = MyDtb.NewRow()
                MyDRw("grpid") = lbID.Text.Trim()
                MyDRw("yhid") = MyRow.Cells("ID").Value.ToString.Trim()
                MyDRw("yhgh") = MyRow.Cells("員工編號").Value.ToString.Trim()
                MyDRw("yhnam") = MyRow.Cells("員工姓名").Value.ToString.Trim()
                MyDRw("yhbm") = MyRow.Cells("部門").Value.ToString.Trim()
                MyDRw("isusrtrt") = False
                MyDRw("isgrptrt") = True
                MyDtb.Rows.Add(MyDRw)

                ' Each new member is written at once, before the next pick is checked.
                adtMain.Update(Me.DsMain, CType(myhashTab("MASTTAB"), String))
                Me.dgvUser.Refresh()
                Me.dgvUser.Update()
            End If
        Next
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.DsMain.Tables(myhashTab("MASTTAB")).GetChanges()
        ' Ends the pending grid edit of the current row so that its last change is part of the
        ' Update.
        Me.BindingContext(Me.DsMain, myhashTab("MASTTAB")).EndCurrentEdit()
        adtMain.Update(Me.DsMain, CType(myhashTab("MASTTAB"), String))
        Me.dgvUser.Refresh()
        Me.dgvUser.Update()
    End Sub

    ''' <summary>
    ''' Deletes every ticked member except employee number SYS01, then saves.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If MsgBox(readValue("所有被选中的行（用户）将被清除，此操作不可恢复，确定要清除吗?", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then
        Else
            ' After each Delete the deleted row leaves the bound grid, so Continue Do restarts the
            ' scan over the changed Rows. The loop ends when a full pass finds nothing left to
            ' delete, or when a ticked SYS01 is reached, which ends the scan at that row.
            Do
                For Each MyRow As DataGridViewRow In Me.dgvUser.Rows
                    If CType(MyRow.Cells("tempCheck").Value, Boolean) = True Then
                        If readValue(MyRow.Cells("yhgh").Value, "") <> "SYS01" Then
                            ' Deleting the row's DataRowView deletes its DataRow (Mono's grid does not pass the
                            ' removal of a bound row on to its data).
                            CType(MyRow.DataBoundItem, DataRowView).Delete()
                            Continue Do
                        Else
                            MsgBox(readValue("不能删除管理员SYS01", ShowTyp))
                            Exit For
                        End If
                    End If
                Next
                Exit Do
            Loop
            ' Reuses the save handler so that the deleted rows go to the database through
            ' adtMain's DeleteCommand.
            Me.Button6_Click(sender, e)
            Me.dgvUser.Update()
            Me.dgvUser.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Shows the binding error's message instead of the grid's default error dialog.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        MsgBox(e.Exception.Message)
    End Sub

    ''' <summary>
    ''' Reloads the group's ticks limited to the menu directory now chosen; index 0 ("全部") loads
    ''' all.
    ''' </summary>
    Private Sub ComboBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedValueChanged
        showCursor(Me)    '显示忙等待Cursor 
        If DsMain.Tables("tbsysgrp") IsNot Nothing Then DsMain.Tables("tbsysgrp").Clear()
        Dim MyStr As String = dirFilter(ComboBox1.SelectedIndex = 0, ComboBox1.Text.Trim)
        adpMain.SelectCommand.CommandText = strDefsel0 + " where (isgrp=1) and (grpusrid=" + lbID.Text.Trim + ")" + MyStr
        adpMain.Fill(Me.DsMain, "tbsysgrp")

        closeAll(Me)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        showCursor(Me)    '显示忙等待Cursor 
        Me.DsMain.Tables("tbsysgrp").GetChanges()
        ' Ends the current row's edit, or its ticks stay proposed and are not saved (Mono's grid
        ' opens an edit on the current row when the tick menu sets its cells).
        Me.BindingContext(Me.DsMain, "tbsysgrp").EndCurrentEdit()
        ' Writes the edited tbsysgrp rows back through adpMain's UpdateCommand, which tbsysusr
        ' also uses.
        adpMain.Update(Me.DsMain, "tbsysgrp")
        MsgBox(readValue("分配权限成功！", ShowTyp))
        closeAll(Me)
    End Sub

    Private Sub dgvUser_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUser.CellClick
    End Sub



    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        showCursor(Me)    '显示忙等待Cursor
        Me.DsMain.Tables("tbsysusr").GetChanges()
        ' Commits the current row's pending ticks so that the Update below writes them.
        Me.BindingContext(Me.DsMain, "tbsysusr").EndCurrentEdit()
        adpMain.Update(Me.DsMain, "tbsysusr")
        MsgBox(readValue("成功分配成员权限！", ""))
        closeAll(Me)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        showCursor(Me)

        '刷新配置
        getinitTrant(True, lbID.Text.Trim, "0", 0)

        If DsMain.Tables("tbsysgrp") IsNot Nothing Then DsMain.Tables("tbsysgrp").Clear()
        Dim MyStr As String = dirFilter(ComboBox1.SelectedIndex = 0, ComboBox1.Text.Trim)
        ' With chkRep1 ticked the text is strDefsel0 + " where isreport=1 and  (isgrp=1) and
        ' (grpusrid=5)" for group 5; unticked it is " where (isgrp=1) and (grpusrid=5)", and any
        ' directory clause follows either way.
        adpMain.SelectCommand.CommandText = strDefsel0 & IIf(chkRep1.Checked, " where isreport=1 and ", " where") & " (isgrp=1) and (grpusrid=" & lbID.Text.Trim & ")" & MyStr
        adpMain.Fill(Me.DsMain, "tbsysgrp")
        closeAll(Me)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        showCursor(Me)    '显示忙等待Cursor 

        If DsMain.Tables("tbsysusr") IsNot Nothing Then DsMain.Tables("tbsysusr").Clear()
        Dim MyStr As String = dirFilter(ComboBox3.SelectedIndex = 0, ComboBox3.Text.Trim)
        ' Member rows are those with isgrp=0, grpusrid taken from lbPREVID and trtid taken from
        ' lbID.
        adpMain.SelectCommand.CommandText = strDefsel0 & IIf(chkRep2.Checked, " where isreport=1 and ", " where") & " (isgrp=0) and (grpusrid=" & lbPREVID.Text.Trim & ") and (trtid=" & lbID.Text.Trim & ") " & MyStr
        adpMain.Fill(Me.DsMain, "tbsysusr")

        closeAll(Me)
    End Sub

    Private Sub ComboBox3_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedValueChanged
        showCursor(Me)    '显示忙等待Cursor 
        If DsMain.Tables("tbsysusr") IsNot Nothing Then DsMain.Tables("tbsysusr").Clear()
        Dim MyStr As String = dirFilter(ComboBox3.SelectedIndex = 0, ComboBox3.Text.Trim)
        adpMain.SelectCommand.CommandText = strDefsel0 + " where (isgrp=0) and (grpusrid=" + lbPREVID.Text.Trim + ") and (trtid=" + lbID.Text.Trim + ") " + MyStr
        adpMain.Fill(Me.DsMain, "tbsysusr")

        closeAll(Me)
    End Sub

    Private Sub tsmi1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi1.Click
        Dim dgvTmp As DataGridView
        If Me.tcMain.SelectedIndex = 0 Then
            dgvTmp = Me.DataGridView1
        Else
            dgvTmp = Me.DataGridView2
        End If
        ' Changing ticks needs a whole-row or whole-column selection; a plain cell selection is
        ' refused with a message.
        If dgvTmp.SelectedRows.Count <= 0 And dgvTmp.SelectedColumns.Count <= 0 Then
            MsgBox(readValue("请先在行标题或列标题上拖动选择多行或多列以后再执行本操作！", ShowTyp))
        Else
            showCursor(Me)    '显示忙等待Cursor 
            chooseTrant(1)
            closeAll(Me)
        End If
    End Sub
    ''' <summary>
    ''' The radio pair switches DataGridView1 between row-header and column-header selection, which
    ''' decides whether chooseTrant works on rows or on columns.
    ''' </summary>
    Private Sub rb1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.Click, rb2.Click
        If Me.rb1.Checked Then
            Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        Else
            Me.DataGridView1.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
        End If
    End Sub
    ''' <summary>
    ''' Sets tick cells on the grid of the current tab. Selected rows take precedence; selected
    ''' columns are used only when no row is selected. In row mode, columns 1 onward change and
    ''' column 0 never does, and in column mode every selected column changes. For example, flag 1
    ''' with two selected rows in a five-column grid sets cells 1 to 4 of both rows to True. Flags 0
    ''' and 9 ignore the selection and clear or set columns 1 onward in every row.
    ''' </summary>
    Private Sub chooseTrant(ByVal intFlag As Integer)
        '0 清空全部；1 全选； 2 全不选； 3 反选； 9 全选全部（分行列）
        Dim dgvTmp As DataGridView
        If Me.tcMain.SelectedIndex = 0 Then
            dgvTmp = DataGridView1
        Else
            dgvTmp = DataGridView2
        End If
        If dgvTmp.SelectedRows.Count > 0 Then
            For Each MyRow As DataGridViewRow In dgvTmp.SelectedRows
                For i As Integer = 1 To dgvTmp.Columns.Count - 1
                    If intFlag = 1 Then
                        MyRow.Cells(i).Value = True
                    ElseIf intFlag = 2 Then
                        MyRow.Cells(i).Value = False
                    ElseIf intFlag = 3 Then
                        ' Flag 3 inverts each cell with Not on its current value.
                        MyRow.Cells(i).Value = Not (MyRow.Cells(i).Value)
                    End If
                Next
            Next
        Else
            If dgvTmp.SelectedColumns.Count > 0 Then
                For iRow As Integer = 0 To dgvTmp.Rows.Count - 1
                    For Each MyCol As DataGridViewColumn In dgvTmp.SelectedColumns
                        If intFlag = 1 Then
                            dgvTmp.Rows(iRow).Cells(MyCol.Index).Value = True
                        ElseIf intFlag = 2 Then
                            dgvTmp.Rows(iRow).Cells(MyCol.Index).Value = False
                        ElseIf intFlag = 3 Then
                            dgvTmp.Rows(iRow).Cells(MyCol.Index).Value = Not (dgvTmp.Rows(iRow).Cells(MyCol.Index).Value)
                        End If
                    Next
                Next
            End If
        End If
        If intFlag = 0 Then
            For Each MyRow As DataGridViewRow In dgvTmp.Rows
                For i As Integer = 1 To dgvTmp.Columns.Count - 1
                    MyRow.Cells(i).Value = False
                Next
            Next
        ElseIf intFlag = 9 Then
            For Each MyRow As DataGridViewRow In dgvTmp.Rows
                For i As Integer = 1 To dgvTmp.Columns.Count - 1
                    MyRow.Cells(i).Value = True
                Next
            Next
        End If
    End Sub
    Private Sub tsmi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi2.Click
        Dim dgvTmp As DataGridView
        If Me.tcMain.SelectedIndex = 0 Then
            dgvTmp = Me.DataGridView1
        Else
            dgvTmp = Me.DataGridView2
        End If
        If dgvTmp.SelectedRows.Count <= 0 And dgvTmp.SelectedColumns.Count <= 0 Then
            MsgBox(readValue("请先在行标题或列标题上拖动选择多行或多列以后再执行本操作！", ShowTyp))
        Else
            showCursor(Me)    '显示忙等待Cursor 
            chooseTrant(2)
            closeAll(Me)
        End If
    End Sub

    Private Sub tsmi3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi3.Click
        Dim dgvTmp As DataGridView
        If Me.tcMain.SelectedIndex = 0 Then
            dgvTmp = Me.DataGridView1
        Else
            dgvTmp = Me.DataGridView2
        End If
        If dgvTmp.SelectedRows.Count <= 0 And dgvTmp.SelectedColumns.Count <= 0 Then
            MsgBox(readValue("请先在行标题或列标题上拖动选择多行或多列以后再执行本操作！", ShowTyp))
        Else
            showCursor(Me)    '显示忙等待Cursor 
            chooseTrant(3)
            closeAll(Me)
        End If
    End Sub

    ''' <summary>
    ''' Flag 9 ticks columns 1 onward in every row, whatever is selected.
    ''' </summary>
    Private Sub tsmi8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi8.Click
        showCursor(Me)    '显示忙等待Cursor 
        chooseTrant(9)
        closeAll(Me)
    End Sub
    ''' <summary>
    ''' Flag 0 clears columns 1 onward in every row, whatever is selected.
    ''' </summary>
    Private Sub tsmi9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi9.Click
        showCursor(Me)    '显示忙等待Cursor 
        chooseTrant(0)
        closeAll(Me)
    End Sub
    Private Sub r3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles r3.Click, r4.Click
        If Me.r3.Checked Then
            Me.DataGridView2.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        Else
            Me.DataGridView2.SelectionMode = DataGridViewSelectionMode.ColumnHeaderSelect
        End If
    End Sub
    ''' <summary>
    ''' Hands the current member's employee number to ufrmUsradv through pubStrTmp1, and does
    ''' nothing when no row is current.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.dgvUser.CurrentRow IsNot Nothing Then
            pubStrTmp1 = Me.dgvUser.CurrentRow.Cells("yhgh").Value.ToString.Trim()
        Else
            Exit Sub
        End If
        Dim MyFrm As New ufrmUsradv
        MyFrm.ShowDialog()
    End Sub
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Returns the extra WHERE clause for a menu-directory filter and sets its parameter. It always
    ''' clears parameters first, so an earlier directory value never lingers when blAll is True and
    ''' "" is returned. For strDir "Sales", the one positional OleDb parameter "dirnam" is "Sales",
    ''' matched against the trimmed dirnam in tbsysmenu.
    ''' </summary>
    Private Function dirFilter(ByVal blAll As Boolean, ByVal strDir As String) As String
        adpMain.SelectCommand.Parameters.Clear()
        If blAll Then Return ""
        adpMain.SelectCommand.Parameters.Add("dirnam", OleDbType.VarWChar).Value = strDir
        Return " and (modbh in (select bh from tbsysmenusub where (dirbh in (select bh from tbsysmenu where rtrim(ltrim(dirnam))=?))))"
    End Function
    '初始化表格
    Private Sub initGrid()
        ' Maps the bound check box columns to Boolean True/False, with indeterminate shown as
        ' False, and makes every column of both permission grids unsortable.
        Dim dgvTmp As DataGridView
        Me.dgvUser.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        CType(dgvUser.Columns("ISGRPTRT"), DataGridViewCheckBoxColumn).TrueValue = CType(True, Object)
        CType(dgvUser.Columns("ISGRPTRT"), DataGridViewCheckBoxColumn).FalseValue = CType(False, Object)
        CType(dgvUser.Columns("ISGRPTRT"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        CType(dgvUser.Columns("ISUSRTRT"), DataGridViewCheckBoxColumn).TrueValue = CType(True, Object)
        CType(dgvUser.Columns("ISUSRTRT"), DataGridViewCheckBoxColumn).FalseValue = CType(False, Object)
        CType(dgvUser.Columns("ISUSRTRT"), DataGridViewCheckBoxColumn).IndeterminateValue = False
        dgvTmp = DataGridView1
        For Each MyCol As DataGridViewColumn In dgvTmp.Columns
            MyCol.SortMode = DataGridViewColumnSortMode.NotSortable
            ' Columns match by exact type name, so a subclass of the check box column is not
            ' changed.
            If MyCol.GetType.Name.ToString.Trim = "DataGridViewCheckBoxColumn" Then
                CType(DataGridView1.Columns(MyCol.Name.ToString.Trim), DataGridViewCheckBoxColumn).TrueValue = CType(True, Object)
                CType(DataGridView1.Columns(MyCol.Name.ToString.Trim), DataGridViewCheckBoxColumn).FalseValue = CType(False, Object)
                CType(DataGridView1.Columns(MyCol.Name.ToString.Trim), DataGridViewCheckBoxColumn).IndeterminateValue = False
                ' DataGridView2 is looked up by DataGridView1's column name, so the two grids must
                ' share their check box column names.
                CType(DataGridView2.Columns(MyCol.Name.ToString.Trim), DataGridViewCheckBoxColumn).TrueValue = CType(True, Object)
                CType(DataGridView2.Columns(MyCol.Name.ToString.Trim), DataGridViewCheckBoxColumn).FalseValue = CType(False, Object)
                CType(DataGridView2.Columns(MyCol.Name.ToString.Trim), DataGridViewCheckBoxColumn).IndeterminateValue = False
            End If
        Next
        dgvTmp = DataGridView2
        For Each MyCol As DataGridViewColumn In dgvTmp.Columns
            MyCol.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub
    '存儲格式
    Private Sub tsmiSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi10.Click
        If Me.tcMain.SelectedIndex = 0 Then
            savGS(False, Me.DataGridView1, CType(myhashTab("DGRDDET1"), String))
        Else
            savGS(False, Me.DataGridView2, CType(myhashTab("DGRDDET1"), String))
        End If
    End Sub
    ''' <summary>
    ''' After a Yes, saves the grid's columns when blDel is False, or removes the saved custom
    ''' layout when it is True; the closing message is chosen by the same flag.
    ''' </summary>
    Private Sub savGS(ByVal blDel As Boolean, ByVal dgvTmp As DataGridView, ByVal strTab As String)
        '存儲格式
        If MsgBox(readValue("要記住當前的表格格式？", ShowTyp), MsgBoxStyle.YesNo, readValue("確認", ShowTyp)) = MsgBoxResult.Yes Then
            ' The shared readers pubRead1 and pubRead2 are closed before saveGridFormat runs.
            If pubRead1 IsNot Nothing Then pubRead1.Close()
            If pubRead2 IsNot Nothing Then pubRead2.Close()
            saveGridFormat(CType(myhashTab("BH"), Integer), strTab, pubEmpNo, dgvTmp.Name, dgvTmp.Columns, blDel)
            MsgBox(returnStr(blDel, readValue("自定義的格式已被撤消！", ShowTyp), readValue("表格格式已被記憶！", ShowTyp)), , readValue("恭喜", ShowTyp))
        End If
    End Sub
    ''' <summary>
    ''' Asks whether column intCol should be frozen, offering "Yes" when it is frozen now and "No"
    ''' otherwise. Only an answer of exactly "Yes" or "No" after trimming changes it, so any other
    ''' text or a cancelled box (an empty string) leaves it unchanged.
    ''' </summary>
    Private Sub djGS(ByVal dgvTmp As DataGridView, ByVal intCol As Short)
        '凍結格式
        Dim strTmp As String
        '凍結請輸入Yes 反凍結請輸入No
        strTmp = returnStr(dgvTmp.Columns(intCol).Frozen, "Yes", "No")
        strTmp = InputBox(readValue("凍結請輸入Yes 反凍結請輸入No     ：", ShowTyp), readValue("輸入", ShowTyp), strTmp)
        If strTmp.Trim = "Yes" Or strTmp.Trim = "No" Then
            dgvTmp.Columns(intCol).Frozen = (strTmp.Trim = "Yes")
        Else
        End If
    End Sub

    Private Sub tsmiDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi11.Click
        If Me.tcMain.SelectedIndex = 0 Then
            savGS(True, Me.DataGridView1, CType(myhashTab("DGRDDET1"), String))
        Else
            savGS(True, Me.DataGridView2, CType(myhashTab("DGRDDET1"), String))
        End If
    End Sub
    '凍結
    Private Sub tsmiFrozen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi12.Click

        ' Freezing acts on the column of the current cell and is skipped when there is none.
        If Me.tcMain.SelectedIndex = 0 Then
            If Me.DataGridView1.CurrentCell IsNot Nothing Then djGS(Me.DataGridView1, Me.DataGridView1.CurrentCell.ColumnIndex)
        Else
            If Me.DataGridView2.CurrentCell IsNot Nothing Then djGS(Me.DataGridView2, Me.DataGridView2.CurrentCell.ColumnIndex)
        End If
    End Sub

    Private Sub tsmi13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi13.Click
        If Me.tcMain.SelectedIndex = 0 Then
            Me.DataGridView1.AutoResizeRows() : Me.DataGridView1.AutoResizeColumns()
        Else
            Me.DataGridView2.AutoResizeRows() : Me.DataGridView2.AutoResizeColumns()
        End If
    End Sub

    ''' <summary>
    ''' Fills both directory combos from tbsysmenu.dirnam before Shown sets their index. "全部" is
    ''' then inserted at index 0, which moves each loaded name down by one.
    ''' </summary>
    Private Sub ufrmMytrant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sysUtils.getFieldValues("tbsysmenu", "dirnam", "where 1=1", True, pubTempHash2, Me.ComboBox1)
        sysUtils.getFieldValues("tbsysmenu", "dirnam", "where 1=1", True, pubTempHash2, Me.ComboBox3)
        Me.ComboBox1.Items.Insert(0, CType("全部", Object))
        Me.ComboBox3.Items.Insert(0, CType("全部", Object))
    End Sub
End Class
