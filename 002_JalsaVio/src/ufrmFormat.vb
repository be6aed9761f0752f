' Lets an operator manage the members of user groups and edit one employee's saved column layout
' for a named grid. A group tree fills the member grid (dgvUser, table tbsysuser through adtMain),
' and a picker dialog adds employees. Checked members can be deleted, and each change is written
' back at once. The layout grid (DataGridView2, table tbsysusr through adpMain) holds per-column
' rows from vtbsysformat for employee pubEmpNo, module ModNam and grid GrdNam. Up/down buttons and
' the frozen checkbox rewrite those rows, which are then saved and reloaded. ModNam and GrdNam
' must be set before the form is shown, because Shown builds both base queries from them.
Imports SqlOleDb

Public Class ufrmFormat
    ''' <summary>
    ''' Module number as text. Shown appends it directly after "modbh=0", and dgvUser_CellClick
    ''' passes it through CInt, so it must hold digits.
    ''' </summary>
    Public Property ModNam() As String
        Get
            Return vMod
        End Get
        Set(ByVal value As String)
            vMod = value
        End Set
    End Property

    ''' <summary>
    ''' Grid name matched against grdnam in vtbsysformat and passed to saveGridFormat when an
    ''' employee has no layout rows yet.
    ''' </summary>
    Public Property GrdNam() As String
        Get
            Return vGrd
        End Get
        Set(ByVal value As String)
            vGrd = value
        End Set
    End Property

    ''' <summary>
    ''' Base member query with no WHERE clause; callers append " where ...".
    ''' </summary>
    Private strDefsel As String
    ''' <summary>
    ''' Base layout query that already ends in a WHERE clause; callers append " and ...".
    ''' </summary>
    Private strDefsel0 As String
    Private vMod As String
    Private vGrd As String
    ''' <summary>
    ''' Builds both grids' columns so their DataPropertyName values match the columns that strDefsel
    ''' and strDefsel0 select, then gives the adapters their connection. It must run before the
    ''' first Fill.
    ''' </summary>
    Private Sub initGrid()
        '用户表(多个可以自己定制)
        dgvUser.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Clear()
        Dim QXCol As DataGridViewColumn
        ' No query selects tempCheck, so these marks live only in the grid; Button5 reads them to
        ' choose rows to delete.
        QXCol = New DataGridViewCheckBoxColumn()
        QXCol.Name = "tempCheck"
        QXCol.HeaderText = readValue("选", ShowTyp)
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        QXCol.DataPropertyName = "tempCheck"
        dgvUser.Columns.Add(QXCol)

        QXCol = New DataGridViewTextBoxColumn()
        QXCol.Name = "GRPID"
        QXCol.HeaderText = "GRPID"
        QXCol.DataPropertyName = "GRPID"
        QXCol.Visible = False
        QXCol.ReadOnly = True
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Add(QXCol)

        QXCol = New DataGridViewTextBoxColumn()
        QXCol.Name = "YHID"
        QXCol.HeaderText = "YHID"
        QXCol.DataPropertyName = "YHID"
        QXCol.Visible = False
        QXCol.ReadOnly = True
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Add(QXCol)

        QXCol = New DataGridViewTextBoxColumn()
        QXCol.Name = "YHGH"
        QXCol.HeaderText = readValue("用户工号", ShowTyp)
        QXCol.DataPropertyName = "YHGH"
        QXCol.ReadOnly = True
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Add(QXCol)

        QXCol = New DataGridViewTextBoxColumn()
        QXCol.Name = "YHNAM"
        QXCol.HeaderText = readValue("用户名称", ShowTyp)
        QXCol.DataPropertyName = "YHNAM"
        QXCol.ReadOnly = True
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Add(QXCol)

        QXCol = New DataGridViewTextBoxColumn()
        QXCol.Name = "YHBM"
        QXCol.HeaderText = readValue("部门", ShowTyp)
        QXCol.DataPropertyName = "YHBM"
        QXCol.ReadOnly = True
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Add(QXCol)

        QXCol = New DataGridViewCheckBoxColumn()
        QXCol.Name = "ISUSRTRT"
        QXCol.HeaderText = readValue("独立权限", ShowTyp)
        QXCol.DataPropertyName = "ISUSRTRT"
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Add(QXCol)

        QXCol = New DataGridViewCheckBoxColumn()
        QXCol.Name = "ISGRPTRT"
        QXCol.HeaderText = readValue("组权限", ShowTyp)
        QXCol.DataPropertyName = "ISGRPTRT"
        QXCol.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvUser.Columns.Add(QXCol)

        DataGridView2.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '字段排序表
        Dim col As DataGridViewColumn
        DataGridView2.Columns.Clear()
        ' DataGridView2_CellClick treats column indexes 0 and 1 as the up and down buttons, so
        ' these two columns must stay first. Their text comes from the constant btnup/btndown
        ' columns in strDefsel0.
        col = New DataGridViewButtonColumn()
        col.Name = "btnup"
        col.HeaderText = ""
        col.DataPropertyName = "btnup"
        col.Visible = True
        col.Width = 40
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.Frozen = True
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewButtonColumn()
        col.Name = "btndown"
        col.HeaderText = ""
        col.DataPropertyName = "btndown"
        col.Visible = True
        col.Width = 40
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.Frozen = True
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewTextBoxColumn()
        col.Name = "empno"
        col.HeaderText = readValue("工号", ShowTyp)
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.DataPropertyName = "empno"
        col.Width = 80
        col.ReadOnly = True
        col.Visible = False
        col.Frozen = True
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewTextBoxColumn()
        col.Name = "sysbh"
        col.HeaderText = "bh"
        col.DataPropertyName = "sysbh"
        col.Visible = False
        col.ReadOnly = True
        col.Frozen = True
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewTextBoxColumn()
        col.Name = "colhead"
        col.HeaderText = "表格列标题"
        col.DataPropertyName = "colhead"
        col.Visible = True
        col.Width = 150
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        col.Frozen = True
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewTextBoxColumn()
        ' Hidden, but it carries the display order: the up/down buttons swap it between
        ' neighbouring rows, and reloads sort by it.
        col.Name = "coldisplayxh"
        col.HeaderText = "顺序"
        col.DataPropertyName = "coldisplayxh"
        col.Visible = False
        col.Width = 40
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        col.Frozen = True
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewTextBoxColumn()
        col.Name = "colwidth"
        col.HeaderText = readValue("列宽度", ShowTyp)
        col.DataPropertyName = "colwidth"
        col.Width = 100
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)

        col = New DataGridViewCheckBoxColumn
        col.Name = "colshow"
        col.HeaderText = readValue("是否显示", ShowTyp)
        col.DataPropertyName = "colshow"
        col.Width = 50
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewCheckBoxColumn
        col.Name = "isread"
        col.HeaderText = readValue("是否只读", ShowTyp)
        col.DataPropertyName = "isread"
        col.Width = 50
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewCheckBoxColumn
        ' DataGridView2_CellValueChanged keeps the checked rows in this column as a leading block.
        col.Name = "colfrozen"
        col.HeaderText = readValue("是否冻结", ShowTyp)
        col.DataPropertyName = "colfrozen"
        col.Width = 50
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        col = New DataGridViewCheckBoxColumn
        col.Name = "ishide"
        col.HeaderText = readValue("是否加密", ShowTyp)
        col.DataPropertyName = "ishide"
        col.Visible = False
        col.Width = 50
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)

        col = New DataGridViewCheckBoxColumn
        col.Name = "ismust"
        col.HeaderText = readValue("是否必填", ShowTyp)
        col.DataPropertyName = "ismust"
        col.Width = 50
        col.Visible = False
        col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        col.SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView2.Columns.Add(col.Clone)
        ' Only adpMain's select and update commands get a connection, so saves of tbsysusr carry
        ' edits to rows loaded by the fill.
        adtMain.SelectCommand.Connection = pubConn
        adtMain.UpdateCommand.Connection = pubConn
        adtMain.DeleteCommand.Connection = pubConn
        adtMain.InsertCommand.Connection = pubConn

        adpMain.SelectCommand.Connection = pubConn
        adpMain.UpdateCommand.Connection = pubConn
    End Sub
    Private Sub ufrmFormat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        showCursor(Me)
        strDefsel = "select grpid,yhid,yhgh,yhnam,yhbm,isusrtrt,isgrptrt from tbsysuser "
        strDefsel0 = "select N'上移' btnup,N'下移' btndown,empno, empnam, sysbh, colhead, coldisplayxh, colwidth, isnull(colfrozen,0) colfrozen, " & _
                "isnull(colshow,0) colshow, isnull(isread,0) isread, isnull(ishide,0) ishide, isnull(ismust,0) ismust "
        ' The text of ModNam follows a literal 0, so ModNam "5" yields "modbh=05".
        strDefsel0 = strDefsel0 & "from vtbsysformat where (isnull(isvalid,0)=1) and grdnam=" & AddYh(GrdNam, 3) & " and modbh=0" & ModNam

        tvData.Nodes.Clear()
        ' Loads the group tree from vgroups. Children are read only when the first pass produced
        ' nodes, and only the top node is expanded.
        ReadNode(tvData.Nodes, 0, "vgroups", "")
        If tvData.GetNodeCount(True) > 0 Then
            '　展开节点
            ReadChild(tvData.Nodes, 0, "vgroups")
            If Not tvData.TopNode Is Nothing Then
                tvData.TopNode.Expand()
            End If
        End If


        initGrid()
        ' The always-false conditions return no rows but still create tbsysuser and tbsysusr with
        ' their schemas, so the grids can bind to DataMember before any group or employee is
        ' chosen.
        adtMain.SelectCommand.CommandText = strDefsel + " where 1=2"
        adtMain.Fill(DsMain, "tbsysuser")
        dgvUser.DataMember = "tbsysuser"
        adpMain.SelectCommand.CommandText = strDefsel0 + " and 1=2"
        adpMain.Fill(DsMain, "tbsysusr")
        DataGridView2.DataMember = "tbsysusr"

        Me.WindowState = FormWindowState.Normal

        AddHandler dgvUser.RowPostPaint, AddressOf RowPostPaint
        AddHandler dgvUser.DataError, AddressOf grdDataError
        AddHandler DataGridView2.DataError, AddressOf grdDataError
        AddHandler DataGridView2.RowPostPaint, AddressOf RowPostPaint

        '设置gridview隔行颜色
        dgvUser.AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.SkyBlue
        ' Loads the layout rows for pubEmpNo straight away; the handler ignores its event
        ' arguments, so Nothing is passed.
        dgvUser_CellClick(dgvUser, Nothing)
        Refresh()
        ' Attached only after the initial fills, so loading rows does not run the frozen-column
        ' propagation.
        AddHandler DataGridView2.CellValueChanged, AddressOf DataGridView2_CellValueChanged
        closeAll(Me)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        Dim ix As Integer = 0

        If tvData.SelectedNode Is Nothing Then
            MsgBox(readValue("没有选中！", ShowTyp))
            Exit Sub
        End If
        ' lbID is pasted unquoted into the member and picker SQL, so it must be the numeric group
        ' id taken from the node tag.
        lbID.Text = CStr(ParseBH(CStr(tvData.SelectedNode.Tag), True))
        ' IndexOf gives -1 when there is no "]", so Substring(0) then copies the whole node text.
        ix = tvData.SelectedNode.Text.IndexOf("]")
        txtBH.Text = tvData.SelectedNode.Text.Substring(ix + 1)
        If DsMain.Tables.Item("tbsysuser") IsNot Nothing Then DsMain.Tables.Item("tbsysuser").Clear()

        adtMain.SelectCommand.CommandText = strDefsel + " where grpid=" & lbID.Text.Trim
        adtMain.Fill(DsMain, "tbsysuser")

        If DsMain.Tables.Item("tbsysusr") IsNot Nothing Then DsMain.Tables.Item("tbsysusr").Clear()

        ' YHID becomes the key after each refill; from then on Rows.Add throws on a second row
        ' with the same YHID.
        Dim pr(0) As DataColumn
        pr(0) = DsMain.Tables("tbsysuser").Columns("YHID")
        DsMain.Tables("tbsysuser").PrimaryKey = pr

        dgvUser.Refresh()
        dgvUser.Update()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim isexist As Boolean
        Dim frm As New ufrmShowtip
        Dim dt1 As DataTable

        Dim i As Integer
        Dim drNew As DataRow
        Dim drrs As DataRow
        Dim dgr As DataGridViewRow
        dt1 = DsMain.Tables.Item("tbsysuser")

        ' Sets up the picker to list employees outside the 'away' department who are not already
        ' in this group, ordered by name.
        frm.thisCheck = True
        frm.thisImport = True
        frm.thisCondition = True
        frm.thisFilter = ""
        frm.thisSql("員工編號,部門,員工姓名,籍貫,職務,sysbh ID", _
                    "(部門<>'away') and (sysbh not in (select yhid from tbsysuser where grpid=" & lbID.Text.Trim & "))", _
                    "order by 員工姓名") = "employees"
        frm.Tag = Me.Tag
        pubTempHash2.Clear()
        frm.ShowDialog()
        ' The dialog leaves the picked grid rows in pubTempHash2, which is indexed from 1.
        For i = 1 To pubTempHash2.Count
            isexist = False
            dgr = pubTempHash2.Item(i)
            ' Existing members are matched by trimmed employee number (YHGH), not by YHID; a match
            ' skips the pick.
            For Each drrs In dt1.Rows
                If drrs("YHGH").ToString.Trim = dgr.Cells("員工編號").Value.ToString.Trim Then isexist = True

            Next
            If isexist Then Continue For
            drNew = dt1.NewRow
            drNew("grpid") = lbID.Text.Trim
            ' The picker query aliases sysbh as ID, and that value becomes the member's YHID.
            drNew("yhid") = dgr.Cells("ID").Value.ToString.Trim
            drNew("yhgh") = dgr.Cells("員工編號").Value.ToString.Trim
            drNew("yhnam") = dgr.Cells("員工姓名").Value.ToString.Trim
            drNew("yhbm") = dgr.Cells("部門").Value.ToString.Trim
            drNew("isusrtrt") = False
            drNew("isgrptrt") = False
            dt1.Rows.Add(drNew)
            ' Saves after every added row, so rows added before a failing pick are already in the
            ' database.
            adtMain.Update(DsMain, "tbsysuser")
            dgvUser.Refresh()
            dgvUser.Update()
        Next

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        DsMain.Tables.Item("tbsysuser").GetChanges()
        ' Sends all pending inserts, edits and deletes of tbsysuser; Button5 calls this after
        ' marking rows deleted.
        adtMain.Update(DsMain, "tbsysuser")
        dgvUser.Refresh()
        dgvUser.Update()
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim myDgr As DataGridViewRow
        If (MsgBox(readValue("所有被选中的行（用户）将被清除，此操作不可恢复，确定要清除吗?", ShowTyp), _
                        MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No) Then Exit Sub
' Deleting a row's DataRowView removes that row from dgvUser.Rows during the For Each. The loop
' therefore restarts here after each delete and ends only when no checked row is left.
THEREISMODIFY:
        For Each myDgr In dgvUser.Rows
            If CBool(myDgr.Cells("tempCheck").Value) Then
                ' Deleting the row's DataRowView deletes its DataRow (Mono's grid does not pass the
                ' removal of a bound row on to its data). The save below then sends DELETEs keyed on
                ' the original GRPID and YHID.
                CType(myDgr.DataBoundItem, DataRowView).Delete()
                GoTo THEREISMODIFY
            End If
        Next

        Button6_Click(sender, e)
        dgvUser.Update()
        dgvUser.Refresh()

    End Sub

    ''' <summary>
    ''' Despite its name, loads layout rows for pubEmpNo rather than the clicked user, and shows
    ''' that employee's number and name. Shown, DataGridView2_CellClick and this event all use it to
    ''' refresh tbsysusr.
    ''' </summary>
    Private Sub dgvUser_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUser.CellClick
        lbPREVID.Text = pubEmpNo
        TextBox2.Text = pubEmpNam

        If DsMain.Tables.Item("tbsysusr") IsNot Nothing Then DsMain.Tables.Item("tbsysusr").Clear()
        adpMain.SelectCommand.CommandText = strDefsel0 + " and (empno=" & AddYh(lbPREVID.Text.Trim, 3) & ") order by coldisplayxh"
        adpMain.Fill(DsMain, "tbsysusr")
        ' With no stored layout for a nonblank employee, saveGridFormat seeds rows from the column
        ' collection kept in pubTempHash1 under key "1", and the same query runs again to show
        ' them.
        If DsMain.Tables.Item("tbsysusr").Rows.Count = 0 And lbPREVID.Text.Trim <> "" Then
            saveGridFormat(CInt(ModNam), CStr(Tag), lbPREVID.Text.Trim, GrdNam, _
                               CType(pubTempHash1.Item("1"), DataGridViewColumnCollection), False)
            adpMain.SelectCommand.CommandText = strDefsel0 + " and (empno=" & AddYh(lbPREVID.Text.Trim, 3) & ") order by coldisplayxh"

            adpMain.Fill(DsMain, "tbsysusr")
        End If
        closeAll(Me)

    End Sub

    ''' <summary>
    ''' Writes tbsysusr edits through adpMain; the up/down buttons call it directly.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button8.Click
        showCursor(Me)
        DsMain.Tables.Item("tbsysusr").GetChanges()
        adpMain.Update(DsMain, "tbsysusr")
        closeAll(Me)
    End Sub
    ''' <summary>
    ''' Reloads the layout rows from the database, discarding unsaved grid edits.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Click
        showCursor(Me)
        If DsMain.Tables.Item("tbsysusr") IsNot Nothing Then DsMain.Tables.Item("tbsysusr").Clear()
        adpMain.SelectCommand.CommandText = strDefsel0 + " and (empno=" & AddYh(lbPREVID.Text.Trim, 3) & ") order by coldisplayxh"
        adpMain.Fill(DsMain, "tbsysusr")
        closeAll(Me)

    End Sub

    ''' <summary>
    ''' No Handles clause, so only an AddHandler elsewhere can run it. It passes the current row's
    ''' employee number to ufrmUsradv through pubStrTmp1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If dgvUser.CurrentRow Is Nothing Then Exit Sub
        pubStrTmp1 = dgvUser.CurrentRow.Cells("yhgh").Value.ToString.Trim
        Dim frm As New ufrmUsradv
        frm.ShowDialog()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Refresh()
    End Sub

    ''' <summary>
    ''' Moves a layout row by swapping its coldisplayxh with the neighbour's. The grid rows
    ''' themselves stay put until the save and reload sort by coldisplayxh again. Example: clicking
    ''' up on the row with order 4 whose upper neighbour has 3 gives it 3 and the neighbour 4.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Dim chgRowidx As Integer


        Dim tmp As String

        If DataGridView2.CurrentRow Is Nothing Or DataGridView2.CurrentCell Is Nothing Then Exit Sub
        If e.ColumnIndex < 0 Or e.ColumnIndex > 1 Or e.RowIndex < 0 Then Exit Sub
        chgRowidx = DataGridView2.CurrentRow.Index
        ' A blank order value is written to the neighbour as 0.
        tmp = readValue(DataGridView2.CurrentRow.Cells("coldisplayxh").Value, "")
        If e.ColumnIndex = 0 Then
            If chgRowidx <= 0 Then Exit Sub
            DataGridView2.Rows(chgRowidx).Cells("coldisplayxh").Value = DataGridView2.Rows(chgRowidx - 1).Cells("coldisplayxh").Value
            DataGridView2.Rows(chgRowidx - 1).Cells("coldisplayxh").Value = IIf(tmp = "", 0, tmp)
            ' After the swap the neighbour ends up below this row, so a non-frozen row moving up
            ' unfreezes the row it passes. That keeps frozen columns a leading block.
            If Not DataGridView2.Rows(chgRowidx).Cells("colfrozen").Value Then
                DataGridView2.Rows(chgRowidx - 1).Cells("colfrozen").Value = False

            End If
        Else
            ' The row at index Rows.Count - 1 has no row below it to swap with.
            If chgRowidx >= DataGridView2.Rows.Count - 1 Then Exit Sub
            DataGridView2.Rows(chgRowidx).Cells("coldisplayxh").Value = DataGridView2.Rows(chgRowidx + 1).Cells("coldisplayxh").Value
            DataGridView2.Rows(chgRowidx + 1).Cells("coldisplayxh").Value = IIf(tmp = "", 0, tmp)
            ' Moving down past a non-frozen row unfreezes this row for the same leading-block
            ' rule.
            If Not DataGridView2.Rows(chgRowidx + 1).Cells("colfrozen").Value Then
                DataGridView2.Rows(chgRowidx).Cells("colfrozen").Value = False
            End If
        End If
        ' Clears the current cell so the pending cell edit is committed. The layout is then saved
        ' and reloaded in coldisplayxh order.
        DataGridView2.CurrentCell = Nothing
        DsMain.Tables.Item("tbsysusr").GetChanges()
        Button8_Click(Button8, Nothing)
        dgvUser_CellClick(dgvUser, Nothing)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        closeAll(Me)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps frozen columns contiguous from the top. Checking a row freezes every row above it, and
    ''' unchecking a row unfreezes every row below it.
    ''' </summary>
    Private Sub DataGridView2_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim I As Integer
        If DataGridView2.Rows(e.RowIndex) Is Nothing Then Exit Sub
        ' Skips rows changed while the grid has fewer than the ten-plus columns that initGrid
        ' builds.
        If DataGridView2.Columns.Count < 10 Then
            Exit Sub
        End If
        If DataGridView2.Columns(e.ColumnIndex).Name = "colfrozen" Then
            ' Example: checking row 3 sets rows 0 to 2, and unchecking row 1 clears rows 2 to the
            ' end.
            If CBool(DataGridView2.Rows(e.RowIndex).Cells("colfrozen").Value) Then
                For I = 0 To e.RowIndex - 1
                    DataGridView2.Rows(I).Cells("colfrozen").Value = True
                Next
            Else
                For I = e.RowIndex + 1 To DataGridView2.Rows.Count - 1
                    DataGridView2.Rows(I).Cells("colfrozen").Value = False
                Next
            End If
        End If

    End Sub

End Class
