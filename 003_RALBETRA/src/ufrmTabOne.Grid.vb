Imports JalsaVio.sysUtils
Partial Public Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    '---------------------------------------------------
#Region "表格主体过程"
    '选中表格中某一个记录后，修改按钮则为可点击状态
    Friend Sub dgvView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvView.DoubleClick
        ' Every path out of this handler calls closeAll, so the cursor shown here is always
        ' restored, including on the early exits.
        Call showCursor(Me)

        ' With no current row there is no key to load, so the handler stops without opening the
        ' edit tab.
        If dgvView.CurrentRow Is Nothing Then
            Call closeAll(Me)
            Exit Sub
        End If

        ' The grid's placeholder row for new entries holds no stored record, so double-clicking it
        ' is ignored just like an empty selection.
        If dgvView.CurrentRow.IsNewRow Then
            Call closeAll(Me)
            Exit Sub
        End If

        ' The key is read from whichever column myhashTab("MASTKEY") names, and ModData loads that
        ' record into the edit form.
        edtForm.ModData(Me.dgvView.CurrentRow.Cells(myhashTab("MASTKEY")).Value)

        tcMain.SelectedTab = Me.TabPage2
        ' Each button needs either pubEmpTrant = "1" or its own flag (T3 to T7) set to "1", plus
        ' an lbSysbh value that is neither blank nor "0", read after ModData has run. For example,
        ' pubEmpTrant "0", T3 "1" and lbSysbh "0" leaves Button2 disabled. These And/Or operators
        ' do not short-circuit, so every operand is evaluated.
        Me.Button2.Enabled = ((pubEmpTrant = "1" Or myhashTab("T3") = "1") And (Me.lbSysbh.Text <> "" And Me.lbSysbh.Text <> "0"))
        ' Printing also needs CANPRT to be something other than "N" and a non-empty PrintRepName.
        Me.Button4.Enabled = ((pubEmpTrant = "1" Or myhashTab("T4") = "1") And myhashTab("CANPRT") <> "N" And (Me.lbSysbh.Text <> "" And Me.lbSysbh.Text <> "0" And Me.edtForm.PrintRepName <> ""))
        Me.Button5.Enabled = ((pubEmpTrant = "1" Or myhashTab("T5") = "1") And (Me.lbSysbh.Text <> "" And Me.lbSysbh.Text <> "0"))
        Me.Button6.Enabled = ((pubEmpTrant = "1" Or myhashTab("T6") = "1") And (Me.lbSysbh.Text <> "" And Me.lbSysbh.Text <> "0"))
        Me.btnLook.Enabled = ((pubEmpTrant = "1" Or myhashTab("T7") = "1") And (Me.lbSysbh.Text <> "" And Me.lbSysbh.Text <> "0"))

        Call closeAll(Me)
    End Sub

    Private Sub cmsMenu_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsMenu.Opened
        '-------------------------------
        '此段默认操作
        Me.dat.Visible = False
        Me.tsmSetup.Visible = True : Me.tsmSetup.Enabled = False
        ' Both sides pass through readValue, so the right-clicked control's type name is compared
        ' in translated form; the grid-only items below copy this visibility.
        Me.tsmExcel.Visible = (readValue(cmsMenu.SourceControl.GetType().Name, ShowTyp) = readValue("DataGridView", ShowTyp)) _
                            Or (readValue(cmsMenu.SourceControl.GetType().Name, ShowTyp) = readValue("RowMergeView", ShowTyp))
        Me.tsmFormat.Visible = Me.tsmExcel.Visible
        Me.tsmDefShow.Visible = Me.tsmExcel.Visible
        Me.tsmFind.Visible = Me.tsmExcel.Visible
        Me.tsmiJust.Visible = Me.tsmExcel.Visible

        Me.tsmModTitle.Visible = False
        Me.tsmModWidth.Visible = False
        Me.tsmFrozen.Visible = False
        Me.tsmShowOrder.Visible = Me.tsmExcel.Visible
        Me.tsmShare.Visible = Me.tsmExcel.Visible : Me.tsmShare.Enabled = Me.btnAdvance.Enabled
        Me.tsmiSavlist.Visible = Me.tsmExcel.Visible : Me.tsmiSavlist.Enabled = False
        Me.tmsFindFirst.Visible = Me.tsmExcel.Visible
        Me.tsmDetCount.Visible = False
        Me.tsmRefresh.Visible = False
        Me.tsmiPase.Visible = Me.tsmExcel.Visible : Me.tsmiPase.Visible = False
        Me.tsmTolCount.Visible = False
        ' Import shows only when the menu was opened on a button and FormKind is above 1, so
        ' FormKind 1 hides it.
        Me.tsmImport.Visible = (readValue(cmsMenu.SourceControl.GetType().Name, ShowTyp) = readValue("Button", ShowTyp)) And (Me.edtForm.FormKind > 1)
        Me.tsmiCopy.Visible = (readValue(cmsMenu.SourceControl.GetType().Name, ShowTyp) = readValue("Button", ShowTyp))
        '-------------------------------
    End Sub

    '右键-修改标题
    Private Sub tsmModTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmModTitle.Click
        ' The cast assumes the menu was opened on a grid; the column of its current cell is the
        ' one being changed.
        If DirectCast(cmsMenu.SourceControl, DataGridView).CurrentRow Is Nothing Then
            MsgBox(readValue("先選中要修改標題的列", ShowTyp))
            Exit Sub
        End If

        edtForm.ModTitle(DirectCast(cmsMenu.SourceControl, DataGridView), DirectCast(cmsMenu.SourceControl, DataGridView).CurrentCell.ColumnIndex)
    End Sub

    '右键-修改宽度
    Private Sub tsmModWidth_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmModWidth.Click
        If DirectCast(cmsMenu.SourceControl, DataGridView).CurrentRow Is Nothing Then
            MsgBox(readValue("先選中要修改標題的列", ShowTyp))
            Exit Sub
        End If

        edtForm.ModWidth(DirectCast(cmsMenu.SourceControl, DataGridView), DirectCast(cmsMenu.SourceControl, DataGridView).CurrentCell.ColumnIndex)
    End Sub

    '右键-修改冻结
    Private Sub tmsFrozen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmFrozen.Click
        If DirectCast(cmsMenu.SourceControl, DataGridView).CurrentRow Is Nothing Then
            MsgBox(readValue("先選中要修改標題的列", ShowTyp))
            Exit Sub
        End If

        edtForm.ModFrozen(DirectCast(cmsMenu.SourceControl, DataGridView), DirectCast(cmsMenu.SourceControl, DataGridView).CurrentCell.ColumnIndex)
    End Sub

    '右键-显示排序
    Private Sub tsmShowOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmShowOrder.Click
        ' dgvMouseUp receives Nothing for its event arguments, so it must not rely on them here.
        dgvMouseUp(DirectCast(cmsMenu.SourceControl, DataGridView), Nothing)
    End Sub

#End Region


    '---------------------------------------------------
#Region "增加对日期筛选条件的有效性设置"
    ''' <summary>
    ''' The two date pickers follow the checkbox, so the date range can be set only while it is
    ''' checked.
    ''' </summary>
    Private Sub chkDat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDat.Click
        Me.dat1.Enabled = Me.chkDat.Checked
        Me.dat2.Enabled = Me.chkDat.Checked
    End Sub
#End Region

    Private Sub tsmDefShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmDefShow.Click
        ' Only a Yes answer calls SavFormat with True, restoring the grid's original layout.
        If MsgBox(readValue("是否恢复表格原始样式显示？", ShowTyp), MsgBoxStyle.YesNo, readValue("确认", ShowTyp)) = MsgBoxResult.Yes Then
            edtForm.SavFormat(True, DirectCast(cmsMenu.SourceControl, DataGridView))
        End If

    End Sub

    '刷新查找
    Private Sub btnAdvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdvance.Click, tsmShare.Click
        ' FindData returns a condition string; an empty result adds no filter.
        pubStrTmp2 = edtForm.FindData(Me.lbSysbh.Text.Trim, True)

        ' "where (1=1)" lets every later condition be appended with " and ". With an empty
        ' Mainsel, table X and filter a=1, the result is "select * from X where (1=1)  and a=1".
        pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB") & " where (1=1) "
        ' pubStrTmp3 holds the same where clause without the select part, kept in a shared
        ' variable.
        pubStrTmp3 = " where (1=1) "
        pubStrTmp1 = pubStrTmp1 & returnStr(pubStrTmp2 = "", "", " and " & pubStrTmp2)
        pubStrTmp3 = pubStrTmp3 & returnStr(pubStrTmp2 = "", "", " and " & pubStrTmp2)

        pubStrTmp1 = pubStrTmp1 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        pubStrTmp3 = pubStrTmp3 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        ' Placeholders are replaced only in pubStrTmp1, using quote-escaped session values.
        ' Replace is case-sensitive, so both @EmpNo and @EmpNO are handled.
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNo", SqlText(pubEmpNo))
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNO", SqlText(pubEmpNo))
        pubStrTmp1 = pubStrTmp1.Replace("@EmpNam", SqlText(pubEmpNam))
        pubStrTmp1 = pubStrTmp1.Replace("@DepNo", SqlText(pubDepNo))
        pubStrTmp1 = pubStrTmp1.Replace("@DepNam", SqlText(pubDepNam))
        pubStrTmp1 = pubStrTmp1.Replace("@DepId", SqlText(pubDepId))
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1

        ' Clearing first stops Fill from adding rows on top of the previous result.
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        '刷新key值
        If myhashTab("ISBILL") <> "T" Then
            ' When ISBILL is "T", the table stays empty after the clear.
            edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        End If

        ' Resizing only when chkFormat is checked keeps any manual widths otherwise.
        If chkFormat.Checked Then '自动排列列宽
            dgvView.AutoResizeRows()
            dgvView.AutoResizeColumns()
        End If
    End Sub

    '单引号转义，防止值破坏SQL语句
    Private Shared Function SqlText(ByVal value As String) As String
        ' Nothing passes straight through; otherwise quotes are doubled, so a'b becomes a''b
        ' inside an SQL literal.
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    '导出excel
    Private Sub tsmExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmExcel.Click
        ' Unlike cmsMenu_Opened, this compares the raw type names without passing them through
        ' readValue.
        If (cmsMenu.SourceControl.GetType().Name <> "DataGridView") And (cmsMenu.SourceControl.GetType().Name <> "RowMergeView") Then
            MsgBox(readValue("本操作只有在表格中操作才有效(在要导出的表格上右击后点击导出excel操作)", ShowTyp))
            Exit Sub
        End If

        ' The export runs between showCursor and closeAll, as the double-click handler does.
        Call showCursor(Me)
        edtForm.ExpData(Me.lbSysbh.Text.Trim, DirectCast(cmsMenu.SourceControl, DataGridView))
        Call closeAll(Me)
    End Sub


End Class
