Imports JalsaVio
Imports SqlOleDb

Public Class ufrmDept
    ''' <summary>
    ''' Loads a node into the edit fields. A node whose tag gives id 0 is the root, so it is used as
    ''' its own parent and its missing Parent is never read; any other node takes its parent's id
    ''' and text as the superior department.
    ''' </summary>
    Private Sub modNode(ByVal nodMod As TreeNode)
        Dim nodP As TreeNode
        Dim strType As String
        Dim intIdx As Integer

        If sysUtils.ParseBH(nodMod.Tag, True) = 0 Then
            nodP = nodMod
        Else
            nodP = nodMod.Parent
        End If
        lbID.Text = sysUtils.ParseBH(nodMod.Tag, True)
        lbPREVID.Text = sysUtils.ParseBH(nodP.Tag, True)

        txtSJ.Text = nodP.Text

        ' Node text has the form "[id]name", as saveNode builds it. For "[12]Sales", IndexOf gives
        ' 3, so Substring(1, 2) is "12" for txtBH and Substring(4) is "Sales" for txtNam. The text
        ' must contain "]" after its first character, or the length goes negative and Substring
        ' throws.
        intIdx = nodMod.Text.IndexOf("]")
        txtBH.Text = nodMod.Text.Substring(1, intIdx - 1)
        txtNam.Text = nodMod.Text.Substring(intIdx + 1)

        ' saveNode writes a tag made of the store digit ("1" or "0") followed by the id. The False
        ' call is the one compared against "1" to set the box.
        strType = sysUtils.ParseBH(nodMod.Tag, False)
        chkStore.Checked = IIf(strType = "1", True, False)
    End Sub
    ''' <summary>
    ''' Deletes the department row and sets ISUP=1 on tbysdept, as saveNode also does. Then it
    ''' detaches the node and, if the parent is left without children, clears the parent's tmphas
    ''' and gives it the leaf icons 2/3 that new nodes receive.
    ''' </summary>
    Private Sub delNode(ByVal nodDel As TreeNode, ByVal intBH As Integer)

        Dim nodP As TreeNode
        Dim intBh2 As Integer
        Dim strSQl As String

        strSQl = "delete departments where sysid=" & intBH
        strSQl = strSQl & ";update tbysdept set ISUP=1"
        sysUtils.ExecSQL(strSQl, False, Nothing, True, Nothing)

        nodP = nodDel.Parent
        ' The node leaves its parent (Mono's Nodes.Remove takes only nodes of that collection).
        nodDel.Remove()

        If Not nodP Is Nothing Then
            intBh2 = sysUtils.ParseBH(nodP.Tag, True)
            ' GetNodeCount(True) counts all descendants, so 0 here means the removed node was the
            ' parent's last child.
            If nodP.GetNodeCount(True) = 0 Then
                strSQl = "update departments set tmphas='F' where sysid=" & intBh2
                sysUtils.ExecSQL(strSQl, False, Nothing, True, Nothing)
                nodP.SelectedImageIndex = 3
                nodP.ImageIndex = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prepares the fields for a new department. The next id is max(sysbh) from vdepartments plus
    ''' one, and an empty or "0" result counts as 0. For example, a max of 41 gives "42", and an
    ''' empty table gives "1".
    ''' </summary>
    Private Sub newNode(ByVal noParent As TreeNode)
        Dim strNum As String

        strNum = sysUtils.getFieldValue("vdepartments", "max(sysbh)", "")

        strNum = sysUtils.returnStr(strNum.Trim = "" Or strNum.Trim = "0", "0", strNum.Trim)
        strNum = (CInt(strNum.Trim) + 1).ToString.Trim

        ' Without a parent the id and parent id are forced to "0", which makes the new department
        ' the root.
        If noParent Is Nothing Then
            lbID.Text = "0"
            lbPREVID.Text = "0"
            txtSJ.Text = ""
        Else
            noParent.Expand()
            lbID.Text = strNum
            lbPREVID.Text = sysUtils.ParseBH(noParent.Tag, True)

            txtSJ.Text = noParent.Text
        End If

        txtBH.Text = ""
        txtNam.Text = ""
        txtNam.Focus()
    End Sub
    ''' <summary>
    ''' Saves the form through a delete-then-insert on sysid, so the same statement serves adding
    ''' (intFlag 1) and editing (intFlag 2). Every path shown returns True.
    ''' </summary>
    Private Function saveNode(ByVal intFlag As Integer, ByRef nod As TreeNode) As Boolean
        Dim nodNew As TreeNode
        Dim strHas As String = "F"
        Dim strSQl As String
        Dim intLevel As Integer

        If intFlag = 2 Then
            If Not nod Is Nothing Then strHas = Not (nod.FirstNode Is Nothing)
        End If

        strSQl = "delete from departments where sysid=" & lbID.Text
        ' 部門編號 receives the id from lbID, not txtBH. The level is inserted as 0 and corrected by
        ' the update at the end, once the node's place in the tree is known.
        strSQl = strSQl & ";insert into departments (sysid,部門編號,部門名稱,PREID,ISCK,AVAID,TMPHAS,部門主管,ZGGH,部門級別) "
        strSQl = strSQl & "values(" & lbID.Text.Trim & "," & sysUtils.AddYh(lbID.Text.Trim, 3) & "," & "N" & sysUtils.AddYh(txtNam.Text.Trim, 3)
        strSQl = strSQl & "," & lbPREVID.Text.Trim & "," & sysUtils.AddYh(sysUtils.returnStr(IIf(chkStore.Checked, True, False), "T", "F"), 3)
        strSQl = strSQl & ",'T'," & sysUtils.AddYh(strHas.Trim.Substring(0, 1), 3) & ",N" & sysUtils.AddYh("", 3) & ",N" & sysUtils.AddYh("", 3) & ",0)"

        sysUtils.ExecSQL(strSQl, False, Nothing, True, Nothing)
        If Not nod Is Nothing Then
            ' A Tag of 2 is the add-child mode set by tsmi2. The selected node becomes a parent,
            ' so its row gets tmphas 'T' and it switches to the folder icons 0/1.
            If pnlToolBar.Tag = 2 Then '之前有子项，只需要更新TMPHAS属性.
                strSQl = "update departments set tmphas='T' where sysid=" & lbPREVID.Text.Trim
                sysUtils.ExecSQL(strSQl, False, Nothing, True, Nothing)
                nod.ImageIndex = 0
                nod.SelectedImageIndex = 1
            End If
        End If

        ' The level follows the node's position: a new root is 0, a sibling (Tag 1) takes
        ' nod.Level, a child (Tag 2) takes nod.Level + 1, and an edit keeps nod.Level.
        intLevel = 0
        If intFlag = 1 Then
            nodNew = New TreeNode
            nodNew.ImageIndex = 2
            nodNew.SelectedImageIndex = 3
            nodNew.Text = "[" & lbID.Text.Trim & "]" & txtNam.Text.Trim
            nodNew.Tag = sysUtils.returnStr(IIf(chkStore.Checked, True, False), "1", "0") & lbID.Text.Trim

            If nod Is Nothing Then
                tvData.Nodes.Add(nodNew)
                intLevel = 0
            Else
                If pnlToolBar.Tag = 1 Then
                    nod.Parent.Nodes.Add(nodNew)
                    intLevel = nod.Level
                ElseIf pnlToolBar.Tag = 2 Then
                    nod.Nodes.Add(nodNew)
                    intLevel = nod.Level + 1
                End If
            End If
        ElseIf intFlag = 2 Then
            nodNew = nod
            nodNew.Text = "[" & lbID.Text.Trim & "]" & txtNam.Text.Trim
            nodNew.Tag = sysUtils.returnStr(IIf(chkStore.Checked, True, False), "1", "0") & lbID.Text.Trim
            intLevel = nod.Level
        End If
        ' Concatenation gives text such as "02" for level 2, which SQL reads as the number 2.
        strSQl = "update departments set 部門級別=0" & intLevel.ToString & " where sysid=" & lbID.Text.Trim
        strSQl = strSQl & ";update tbysdept set ISUP=1"
        sysUtils.ExecSQL(strSQl, False, Nothing, True, Nothing)
        Return True
    End Function

    Private Sub ufrmDept_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Top-level nodes are read first and their children after. An empty table goes straight
        ' into adding the root.
        sysUtils.ReadNode(tvData.Nodes, 0, "vdepartments", "")

        If tvData.GetNodeCount(True) > 0 Then
            sysUtils.ReadChild(tvData.Nodes, 0, "vdepartments")
            If Not tvData.TopNode Is Nothing Then tvData.TopNode.Expand()
        Else
            tsmi1_Click(sender, e)
        End If

        txtBH.CharacterCasing = CharacterCasing.Upper
        chkStore.Text = sysUtils.readValue("注意事项：部门名称不能重名！", sysUtils.ShowTyp)
        chkStore.Visible = True
        ' The box only displays a caption here. Its checked state comes solely from node tags in
        ' modNode.
        chkStore.Enabled = False

        ' Selecting the top node and calling tsmi2 opens the form ready to add a child under the
        ' root.
        If Not tvData.TopNode Is Nothing Then
            tvData.SelectedNode = tvData.TopNode
            tsmi2_Click(tsmi2, Nothing)

        End If

        sysUtils.closeAll(Me)
    End Sub

    Private Sub cmsPopu_Opened(ByVal sender As Object, ByVal e As EventArgs) Handles cmsPop.Opened
        ' The sibling item is disabled when the tree holds a single node or the root is selected,
        ' so only one root exists. The child item is limited to parents at level 3 or above, so
        ' new children reach level 4 at most.
        tsmi1.Enabled = tvData.GetNodeCount(True) <> 1
        If Not tvData.SelectedNode Is Nothing Then
            tsmi1.Enabled = tsmi1.Enabled And tvData.SelectedNode.Level <> 0
            tsmi2.Enabled = tvData.SelectedNode.Level <= 3
        End If
    End Sub

    ''' <summary>
    ''' Adds a sibling by handing the selected node's parent to newNode. With an empty tree, Nothing
    ''' is passed and a root is created. Tag 1 and flag 1 tell Button1 to save as a new sibling.
    ''' </summary>
    Private Sub tsmi1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi1.Click
        Dim nodX As TreeNode

        If tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) = 0 Then
            nodX = Nothing
        Else
            If tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) > 0 Then
                MsgBox(sysUtils.readValue("先在左边点击选中一个参照节点", sysUtils.ShowTyp))
                intEditFlag = 0
                Exit Sub
            End If

            If tvData.GetNodeCount(True) > 0 And tvData.SelectedNode.Tag = 0 Then
                MsgBox(sysUtils.readValue("根节点只能有一个", sysUtils.ShowTyp))
                Exit Sub
            End If

            nodX = tvData.SelectedNode.Parent
        End If
        newNode(nodX)
        pnlToolBar.Tag = 1
        intEditFlag = 1
    End Sub

    ''' <summary>
    ''' Adds a child by passing the selected node itself as the parent. Tag 2 makes saveNode attach
    ''' the new node beneath it.
    ''' </summary>
    Private Sub tsmi2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmi2.Click
        Dim nodY As TreeNode

        If tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) = 0 Then
            nodY = Nothing
        Else
            If tvData.SelectedNode Is Nothing And tvData.GetNodeCount(True) > 0 Then
                MsgBox(sysUtils.readValue("先在左边点击选中一个参照节点", sysUtils.ShowTyp))
                intEditFlag = 0
                Exit Sub
            End If

            nodY = tvData.SelectedNode
        End If
        newNode(nodY)
        pnlToolBar.Tag = 2
        intEditFlag = 1
    End Sub

    ''' <summary>
    ''' Saves the form. intEditFlag is 1 after tsmi1/tsmi2 (add) and 2 after selecting a node
    ''' (edit); any other value means no operation has started.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim intSave As Boolean

        If intEditFlag <> 1 And intEditFlag <> 2 Then
            MsgBox(sysUtils.readValue("正确操作步骤:" & IIf(tvData.GetNodeCount(True) > 0, "先在左边点选一个参照节点，然后点击工具栏中的[增加]按钮新增部门类别!", "请点击工具栏[增加]按钮增加部门"), sysUtils.ShowTyp))
            Return
        End If

        If txtNam.Text.Trim = "" Then
            MsgBox(sysUtils.readValue("部门类别不能为空!", sysUtils.ShowTyp))
            Exit Sub
        End If
        If lbID.Text.Trim = "" Or lbPREVID.Text.Trim = "" Then
            MsgBox(sysUtils.readValue("操作不被允许！", sysUtils.ShowTyp))
            Exit Sub
        End If
        ' Id "0" is the root. It may only be saved while the tree is empty, that is, when the
        ' first root is being created.
        If lbID.Text.Trim = "0" And tvData.GetNodeCount(True) > 0 Then
            MsgBox(sysUtils.readValue("根节点不允许修改！", sysUtils.ShowTyp))
            Exit Sub
        End If
        Select Case intEditFlag
            Case 1, 2
                intSave = saveNode(intEditFlag, tvData.SelectedNode)
                If Not intSave Then
                    Exit Sub
                Else
                    ' Once the first node has been created, the method stops without asking
                    ' whether to continue.
                    If tvData.GetNodeCount(True) = 1 And intEditFlag <> 0 Then
                        intEditFlag = 0
                        Exit Sub
                    End If

                    If MsgBox(sysUtils.readValue("是否继续增加部门？", sysUtils.ShowTyp), MsgBoxStyle.YesNo, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.No Then
                        Exit Sub
                    End If

                    ' Repeating the last menu action by its Tag keeps the same add mode and
                    ' computes a fresh id.
                    If pnlToolBar.Tag = 1 Then
                        tsmi1.PerformClick()
                    ElseIf pnlToolBar.Tag = 2 Then
                        tsmi2.PerformClick()
                    End If

                    sysUtils.closeAll(Me)
                End If
            Case Else
                MsgBox(sysUtils.readValue("正确操作步骤:" & IIf(tvData.GetNodeCount(True) > 0, "先在左边点选一个参照节点，然后点击工具栏[增加]按钮新增部门!", "请点击工具栏[增加]按钮增加部门"), sysUtils.ShowTyp))
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Clicking an already selected node raises no AfterSelect. Clearing the fields and calling
    ''' AfterSelect directly makes the click reload the node anyway.
    ''' </summary>
    Private Sub tvData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tvData.Click
        chkStore.Checked = False
        lbPREVID.Text = "0"
        txtNam.Text = ""
        txtBH.Text = "0"
        lbID.Text = "0"
        txtSJ.Text = ""
        tvData_AfterSelect(tvData, Nothing)
    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If tvData.SelectedNode Is Nothing Then Exit Sub
        modNode(tvData.SelectedNode)
        ' Any selection switches the form to edit mode with sibling positioning, replacing an add
        ' that was started earlier.
        pnlToolBar.Tag = 1
        intEditFlag = 2
    End Sub
    
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim intBH As Integer

        ' Only a loaded leaf may be deleted, and never the single remaining node.
        If tvData.SelectedNode Is Nothing Or lbID.Text.Trim = "" Or txtNam.Text.Trim = "" Then
            MsgBox(sysUtils.readValue("请在左边点击选择要删除的部门!", sysUtils.ShowTyp))
            Exit Sub
        End If
        If tvData.GetNodeCount(True) = 1 Then
            MsgBox(sysUtils.readValue("根节点不允许删除！", sysUtils.ShowTyp))
            Exit Sub
        End If
        If tvData.SelectedNode.GetNodeCount(True) > 0 Then
            MsgBox(sysUtils.readValue("请先删除其下级部门！", sysUtils.ShowTyp))
            Exit Sub
        End If

        If MsgBox(sysUtils.readValue("是否确定要删除？", sysUtils.ShowTyp), MsgBoxStyle.YesNo, sysUtils.readValue("提醒", sysUtils.ShowTyp)) = MsgBoxResult.No Then
            Exit Sub
        End If

        sysUtils.showCursor(Me)

        ' CInt requires lbID to hold a number, which modNode puts there from the node's tag.
        intBH = CInt(lbID.Text.Trim)
        delNode(tvData.SelectedNode, intBH)
        intEditFlag = 0

        If tvData.GetNodeCount(True) = 0 Then
            tsmi1_Click(sender, e)
        End If

        sysUtils.closeAll(Me)
    End Sub
End Class
