Imports System.Windows.Forms
Imports JalsaVio

Public Class ufrmTrant
    Private Sub modNode(ByVal nodMod As System.Windows.Forms.TreeNode)
        Dim pr = If(sysUtils.ParseBH(nodMod.Tag, True) = 0, nodMod, nodMod.Parent)
        lbID.Text = sysUtils.ParseBH(nodMod.Tag, True)
        lbPREVID.Text = sysUtils.ParseBH(pr.Tag, True)
        txtSJ.Text = pr.Text

        ' The text has the form "[" & id & "]" & name. For "[12]Sales", pp is 3, so txtBH gets
        ' Substring(1, 2) = "12" and txtNam gets Substring(4) = "Sales". A text with no "]" gives
        ' pp = -1, and Substring then throws.
        Dim pp = nodMod.Text.IndexOf("]")
        txtBH.Text = nodMod.Text.Substring(1, pp - 1)
        txtNam.Text = nodMod.Text.Substring(pp + 1)

        ' With False, ParseBH reads the store-flag part of the tag. saveNode writes that part as
        ' "1" or "0" before the id.
        Dim rs As String = sysUtils.ParseBH(nodMod.Tag, False)
        chkStore.Checked = If(rs = "1", True, False)
    End Sub
    ''' <summary>
    ''' The row is not deleted: avaid='F' only marks it inactive. The parent bookkeeping below then
    ''' runs on the tree that remains.
    ''' </summary>
    Private Sub delNode(ByVal nodDel As System.Windows.Forms.TreeNode, ByVal intBH As Integer)
        Dim mdw = "update groups set avaid='F' where sysid=" & intBH
        sysUtils.ExecSQL(mdw, False, Nothing, True, Nothing)

        ' The parent is captured first because Remove detaches the node, and its Parent is then
        ' Nothing.
        Dim pr = nodDel.Parent
        ' The node leaves its parent (Mono's Nodes.Remove takes only nodes of that collection).
        nodDel.Remove()
        '判断父节点是否还有子节点，如果没有子节点，则取消子节点
        If Not pr Is Nothing Then
            Dim myid = sysUtils.ParseBH(pr.Tag, True)
            ' GetNodeCount(True) counts every descendant, so zero means the parent is now a leaf.
            ' It gets tmphas='F' and the leaf images 2/3, the same pair saveNode gives a new node.
            If pr.GetNodeCount(True) = 0 Then
                mdw = "update groups set tmphas='F' where sysid=" & myid
                sysUtils.ExecSQL(mdw, False, Nothing, False, Nothing)
                pr.SelectedImageIndex = 3
                pr.ImageIndex = 2
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the edit fields for a new group without writing to the database or the tree; saveNode
    ''' does the writing. The id is max(sysid)+1, so a max of 7 gives "8".
    ''' </summary>
    Private Sub newNode(ByVal noParent As System.Windows.Forms.TreeNode)
        Dim intSysId = sysUtils.getFieldValue("groups", "max(sysid)", "")
        ' returnStr works here like an inline If. An empty or "0" maximum becomes "0", so the
        ' first id is 1.
        intSysId = sysUtils.returnStr((intSysId.Trim = "" Or intSysId.Trim = "0"), "0", intSysId.Trim)
        intSysId = (CInt(intSysId.Trim) + 1).ToString.Trim
        ' With no parent the tree is empty. The new group becomes the root, with id 0 and parent
        ' 0, and Button1_Click accepts id 0 only in that case.
        If noParent Is Nothing Then
            lbID.Text = "0"
            lbPREVID.Text = "0"
            txtSJ.Text = ""
        Else
            noParent.Expand()
            lbID.Text = intSysId
            lbPREVID.Text = sysUtils.ParseBH(noParent.Tag, True)
            txtSJ.Text = noParent.Text
        End If
        txtBH.Text = ""
        txtNam.Text = ""
        txtNam.Focus()
    End Sub
    ''' <summary>
    ''' intFlag 1 adds and 2 edits. Both share one write path: delete any row with this id, then
    ''' insert a fresh one. After that the change is mirrored into the tree.
    ''' </summary>
    Private Sub saveNode(ByVal intFlag As Integer, ByRef nod As System.Windows.Forms.TreeNode)
        Dim bolChild = "F"
        Select Case intFlag
            Case 2
                ' bolChild starts as the string "F". Assigning a Boolean stores "True" or "False",
                ' so the Substring(0, 1) below yields "T" or "F".
                If Not nod Is Nothing Then bolChild = (Not nod.FirstNode Is Nothing)
        End Select

        Dim mdw = "delete from groups where sysid=" & lbID.Text
        sysUtils.ExecSQL(mdw, False, Nothing, True, Nothing)
        mdw = "insert into groups (sysid,群組編號,群組名稱,PREID,ISCK,AVAID,TMPHAS) "
        mdw &= "values(" & lbID.Text.Trim & ","
        ' The id is written as the group number as well.
        mdw &= sysUtils.AddYh(lbID.Text.Trim, 3) & ",N"
        mdw &= sysUtils.AddYh(txtNam.Text.Trim, 3) & ","
        mdw &= lbPREVID.Text.Trim & ","
        mdw &= sysUtils.AddYh(sysUtils.returnStr(chkStore.Checked, "T", "F"), 3) & ",'T',"
        mdw &= sysUtils.AddYh(bolChild.Trim.Substring(0, 1), 3) & ")"
        sysUtils.ExecSQL(mdw, False, Nothing, True, Nothing)
        ' Tag 2 means a child was just added under nod. The parent row gets tmphas='T', and the
        ' node gets branch images 0/1.
        If Not nod Is Nothing Then
            Select Case pnlToolBar.Tag
                Case 2
                    mdw = "update groups set tmphas='T' where sysid=" & lbPREVID.Text.Trim
                    sysUtils.ExecSQL(mdw, False, Nothing, True, Nothing)
                    nod.ImageIndex = 0
                    nod.SelectedImageIndex = 1
            End Select
        End If

        '修改节点属性
        If intFlag = 1 Then
            Dim newNode As New System.Windows.Forms.TreeNode
            newNode.ImageIndex = 2
            newNode.SelectedImageIndex = 3
            newNode.Text = "[" & lbID.Text.Trim & "]" & txtNam.Text.Trim
            newNode.Tag = sysUtils.returnStr(chkStore.Checked, "1", "0") & lbID.Text.Trim

            ' nod is Nothing only for the first node of an empty tree. With Tag 1 the new node
            ' becomes a sibling of the selected node; with Tag 2 it becomes a child.
            If nod Is Nothing Then
                Me.tvData.Nodes.Add(newNode)
            Else
                Select Case pnlToolBar.Tag
                    Case 1
                        nod.Parent.Nodes.Add(newNode)
                    Case 2
                        nod.Nodes.Add(newNode)
                End Select
            End If
        ElseIf intFlag = 2 Then
            ' An edit changes the selected node in place and keeps its images.
            Dim newNode = nod
            newNode.Text = "[" & lbID.Text.Trim & "]" & txtNam.Text.Trim
            newNode.Tag = sysUtils.returnStr(chkStore.Checked, "1", "0") & lbID.Text.Trim
        End If
    End Sub

    ''' <summary>
    ''' Loads the top level of vgroups, then the children. An empty tree opens a new-root entry
    ''' right away. The form closes after loading unless T17 or pubEmpTrant is "1".
    ''' </summary>
    Private Sub ufrmTrant_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        sysUtils.ReadNode(Me.tvData.Nodes, 0, "vgroups", "")
        If Me.tvData.GetNodeCount(True) > 0 Then
            sysUtils.ReadChild(Me.tvData.Nodes, 0, "vgroups")
            If Not Me.tvData.TopNode Is Nothing Then Me.tvData.TopNode.Expand()
        Else
            tsmi1_Click(sender, e)
        End If
        Me.tvData.Width = 250
        sysUtils.closeAll(Me)

        If myhashTab!T17 <> "1" And sysUtils.pubEmpTrant <> "1" Then Me.Close()
    End Sub
    ''' <summary>
    ''' Adds a sibling. An empty tree creates the root. A non-empty tree needs a selected reference
    ''' node, and the root is refused because only one root may exist. The reference's parent
    ''' becomes the new node's parent.
    ''' </summary>
    Private Sub tsmi1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi1.Click
        Dim nod As System.Windows.Forms.TreeNode
        If tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) = 0 Then
            nod = Nothing
        ElseIf tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) > 0 Then
            MsgBox(sysUtils.readValue("先在左边选中一个参照节点", sysUtils.ShowTyp))
            Exit Sub
        ElseIf tvData.GetNodeCount(True) > 0 And tvData.SelectedNode.Tag = 0 Then
            MsgBox(sysUtils.readValue("根节点只能有一个", sysUtils.ShowTyp))
            Exit Sub
        Else
            nod = tvData.SelectedNode.Parent
        End If
        newNode(nod)
        ' Tag keeps the add mode (1 sibling, 2 child) for saveNode and for the repeat in
        ' Button1_Click. intEditFlag 1 means a new entry.
        pnlToolBar.Tag = 1
        intEditFlag = 1
    End Sub

    Private Sub cmsPopu_Opened(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsPop.Opened
        ' This greys out the same cases tsmi1_Click refuses: a tree with exactly one node, or the
        ' root selected.
        tsmi1.Enabled = Me.tvData.GetNodeCount(True) <> 1
        If Not tvData.SelectedNode Is Nothing Then tsmi1.Enabled = tsmi1.Enabled And tvData.SelectedNode.Level <> 0
    End Sub

    ''' <summary>
    ''' Adds a child under the selected node. The root is allowed here.
    ''' </summary>
    Private Sub tsmi2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi2.Click
        Dim nod As System.Windows.Forms.TreeNode
        If tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) = 0 Then
            nod = Nothing
        ElseIf tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) > 0 Then
            MsgBox(sysUtils.readValue("先在左边选中一个参照节点", sysUtils.ShowTyp))
            Exit Sub
        Else
            nod = tvData.SelectedNode
        End If
        newNode(nod)
        pnlToolBar.Tag = 2
        intEditFlag = 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If intEditFlag <> 1 And intEditFlag <> 2 Then
            MsgBox(sysUtils.readValue("正确操作步骤:" & IIf(tvData.GetNodeCount(True) > 0, _
                                                            "先在左边点选一个参照节点，然后点击工具栏[增加]按钮新增部门!", _
                                                            "请点击工具栏[增加]按钮增加部门"), sysUtils.ShowTyp))
            Exit Sub
        End If
        If txtNam.Text.Trim = "" Then MsgBox(sysUtils.readValue("分组名称不能为空!", sysUtils.ShowTyp)) : Exit Sub
        If lbID.Text.Trim = "" Or lbPREVID.Text.Trim = "" Then MsgBox(sysUtils.readValue("操作不被允许！", sysUtils.ShowTyp)) : Exit Sub
        ' A non-empty tree with id "0" means the root is loaded, and the root is locked.
        If lbID.Text.Trim = "0" And tvData.GetNodeCount(True) > 0 Then MsgBox(sysUtils.readValue("根节点不允许修改！", sysUtils.ShowTyp)) : Exit Sub

        Select Case intEditFlag
            Case 1, 2
                saveNode(intEditFlag, Me.tvData.SelectedNode)
            Case Else
                MsgBox(sysUtils.readValue("不在编辑状态", sysUtils.ShowTyp))
                Exit Sub
        End Select

        If MsgBox(sysUtils.readValue("是否继续增加分组？", sysUtils.ShowTyp), MsgBoxStyle.YesNo, _
                  sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.No Then Exit Sub
        ' Answering Yes reruns the last add mode against the current selection.
        If pnlToolBar.Tag = 1 Then
            tsmi1.PerformClick()
        ElseIf pnlToolBar.Tag = 2 Then
            tsmi2.PerformClick()
        End If

        sysUtils.closeAll(Me)
    End Sub

    ''' <summary>
    ''' AfterSelect does not fire when the already selected node is clicked again. Clearing the
    ''' fields and calling it directly reloads that node.
    ''' </summary>
    Private Sub tvData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvData.Click
        chkStore.Checked = False
        lbPREVID.Text = "0"
        txtNam.Text = ""
        txtBH.Text = ""
        lbID.Text = "0"
        txtSJ.Text = ""
        tvData_AfterSelect(tvData, Nothing)
    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If tvData.SelectedNode Is Nothing Then Exit Sub
        modNode(tvData.SelectedNode)
        ' Selecting a node switches to edit mode and resets Tag to 1.
        pnlToolBar.Tag = 1
        intEditFlag = 2
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If tvData.SelectedNode Is Nothing Or lbID.Text.Trim = "" Then
            MsgBox(sysUtils.readValue("请选择要删除的项!", sysUtils.ShowTyp)) : Exit Sub
        End If
        ' A tree with a single node holds only the root.
        If tvData.GetNodeCount(True) = 1 Then MsgBox(sysUtils.readValue("根节点不允许删除！", sysUtils.ShowTyp)) : Exit Sub
        '判断是否有下级，如果有下级，删除不了!
        If tvData.SelectedNode.GetNodeCount(True) > 0 Then MsgBox(sysUtils.readValue("请先删除其下级子项！", sysUtils.ShowTyp)) : Exit Sub
        If MsgBox(sysUtils.readValue("是否确定要删除？", sysUtils.ShowTyp), MsgBoxStyle.YesNo, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.No Then Exit Sub
        ' This is checked only after the confirmation dialog.
        If lbID.Text.Trim = "1" Then MsgBox(sysUtils.readValue("不能删除管理员组！", sysUtils.ShowTyp)) : Exit Sub

        delNode(tvData.SelectedNode, lbID.Text.Trim)

        ' With flag 0, Save refuses until the user makes a new selection or starts an add.
        intEditFlag = 0
        sysUtils.closeAll(Me)
    End Sub

End Class
