Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports System.Resources
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports System.Drawing
Imports System.Runtime.InteropServices

Imports JalsaVio
Partial Public Class ufrmFindOne
    Inherits ufrmCommon

    ''' <summary>
    ''' Runs once the form is first shown and sets up the browse grid and the permissions. It binds
    ''' the adapter to the shared connection, builds and runs the first query, and keys the table.
    ''' Next it builds the columns, starts a blank record and turns on each action for a privileged
    ''' employee or by its T flag in myhashTab.
    ''' </summary>
    Private Sub ufrmFindOne_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' PrimaryKey takes an array of columns, so the single MASTKEY column is wrapped in a
        ' one-element array.
        Dim gridcol(0) As DataColumn

        oInitData()
        getCommFind(tsmFind)

        ' All four adapter commands must use pubConn before Fill or any later update through
        ' MainAdpt.
        edtForm.MainAdpt.SelectCommand.Connection = pubConn
        edtForm.MainAdpt.UpdateCommand.Connection = pubConn
        edtForm.MainAdpt.DeleteCommand.Connection = pubConn
        edtForm.MainAdpt.InsertCommand.Connection = pubConn

        ' Because of "(1=1)", each condition can be added with " and " without checking whether it
        ' is the first. Example: Mainsel blank, MGRDTAB "V1", Firstwhe "a=1", Limitwhe blank and
        ' Buildord " order by x" give "select * from V1 where (1=1)  and a=1 order by x". Buildord
        ' is added with no separator, so it must carry its own leading space.
        pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB") & " where (1=1) "
        ' Firstwhe is used only on this first load, because btnAdvance_Click rebuilds the query
        ' without it.
        pubStrTmp1 = pubStrTmp1 & returnStr(readValue(edtForm.Firstwhe, "").Trim = "", "", " and " & edtForm.Firstwhe.Trim)
        pubStrTmp1 = pubStrTmp1 & returnStr(readValue(edtForm.Limitwhe, "").Trim = "", "", " and " & edtForm.Limitwhe.Trim)
        pubStrTmp1 = pubStrTmp1 & edtForm.Buildord
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1

        ' The query reads from MGRDTAB, but the rows land in the dataset table named by MASTTAB,
        ' which is the table the grid binds to.
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        ResultGrid.DataSource = edtForm.Mainds
        ResultGrid.DataMember = myhashTab("MASTTAB")
        ' The table is keyed on MASTKEY; if the filled rows hold duplicate key values, setting
        ' PrimaryKey throws.
        gridcol(0) = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Columns(myhashTab("MASTKEY").ToString.Trim)
        edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).PrimaryKey = gridcol

        ' Columns made when the data source was set are removed, so that initGridColumns builds
        ' the column set.
        ResultGrid.Columns.Clear()
        initGridColumns(myhashTab("BH"), myhashTab("MGRDTAB"), ResultGrid, pubEmpNo, edtForm.MultiChkBox, myhashTab("MGRDTAB"), myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        ' A MODBH of "0" makes the number field read-only; StrbhControl must be a TextBox or this
        ' cast fails.
        CType(edtForm.StrbhControl, TextBox).ReadOnly = (myhashTab("MODBH") = "0")
        Me.Tag = myhashTab("BH")
        ' The form opens on a new blank record; the bill state is set again to bsBrowse near the
        ' end of this method.
        btnAdd_Click(sender, e)
        ' A pubEmpTrant of "1" turns on every action whatever the T flags say. Button4 also needs
        ' CANPRT other than "N". T9 controls both tsmFormat and tsmDefShow, and T15 controls both
        ' tsmFind and btnFind.
        btnAdd.Enabled = (pubEmpTrant = "1") Or (myhashTab("T1") = "1")
        Button1.Enabled = (pubEmpTrant = "1") Or (myhashTab("T2") = "1")
        Button2.Enabled = (pubEmpTrant = "1") Or (myhashTab("T3") = "1")
        Button4.Enabled = ((pubEmpTrant = "1") Or (myhashTab("T4") = "1")) And (myhashTab("CANPRT") <> "N")
        Button5.Enabled = (pubEmpTrant = "1") Or (myhashTab("T5") = "1")
        Button6.Enabled = (pubEmpTrant = "1") Or (myhashTab("T6") = "1")
        btnLook.Enabled = (pubEmpTrant = "1") Or (myhashTab("T7") = "1")
        tsmSetup.Enabled = (pubEmpTrant = "1") Or (myhashTab("T8") = "1")
        tsmFormat.Enabled = (pubEmpTrant = "1") Or (myhashTab("T9") = "1")
        tsmDefShow.Enabled = (pubEmpTrant = "1") Or (myhashTab("T9") = "1")
        tmsFindFirst.Enabled = (pubEmpTrant = "1") Or (myhashTab("T10") = "1")
        tsmTolCount.Enabled = (pubEmpTrant = "1") Or (myhashTab("T11") = "1")
        tsmDetCount.Enabled = (pubEmpTrant = "1") Or (myhashTab("T12") = "1")
        tsmRefresh.Enabled = (pubEmpTrant = "1") Or (myhashTab("T13") = "1")
        '自定义化部分弄个特权人标记
        tsmExcel.Enabled = (pubEmpTrant = "1") Or (myhashTab("T14") = "1")
        tsmFind.Enabled = (pubEmpTrant = "1") Or (myhashTab("T15") = "1")
        btnFind.Enabled = (pubEmpTrant = "1") Or (myhashTab("T15") = "1")
        btnAdvance.Enabled = (pubEmpTrant = "1") Or (myhashTab("T16") = "1")
        '部份流程单可保存制作清单
        tsmiSavlist.Enabled = (pubEmpTrant = "1") Or (myhashTab("T21") = "1")

        ' These flags are True only for a non-privileged employee whose T19 or T20 setting is
        ' anything other than "0".
        blQTBaomi = (pubEmpTrant <> "1") And (myhashTab("T19") <> "0")
        blJGBaomi = (pubEmpTrant <> "1") And (myhashTab("T20") <> "0")


        AddHandler ResultGrid.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler ResultGrid.CellFormatting, AddressOf Me.CellFormatting
        AddHandler ResultGrid.DataError, AddressOf Me.grdDataError
        AddHandler ResultGrid.MouseUp, AddressOf GridMouseUp

        ' Without T17 and without privilege the form is asked to close, but the rest of this
        ' method still runs.
        If (myhashTab("T17") <> "1") And (pubEmpTrant <> "1") Then
            Me.Close()
        End If

        ' When this is called with no sender, the signature and menu setup below is skipped.
        If sender Is Nothing Then Exit Sub
        If Not (picSign1 Is Nothing) Then
            ' Each signature picture shows when its HJn_QM setting is True. The matching
            ' job-number control, if present, gets PHandler so changes to it are handled.
            picSign1.Visible = (myhashTab("HJ1_QM") = True)
            If Not (edtForm.HJ1_GH Is Nothing) Then AddHandler edtForm.HJ1_GH.TextChanged, AddressOf PHandler
        End If
        If Not (picSign2 Is Nothing) Then
            picSign2.Visible = (myhashTab("HJ2_QM") = True)
            If Not (edtForm.HJ2_GH Is Nothing) Then AddHandler edtForm.HJ2_GH.TextChanged, AddressOf PHandler
        End If
        If Not (picSign3 Is Nothing) Then
            picSign3.Visible = (myhashTab("HJ3_QM") = True)
            If Not (edtForm.HJ3_GH Is Nothing) Then AddHandler edtForm.HJ3_GH.TextChanged, AddressOf PHandler
        End If
        If Not (picSign4 Is Nothing) Then
            picSign4.Visible = (myhashTab("HJ4_QM") = True)
            If Not (edtForm.HJ4_GH Is Nothing) Then AddHandler edtForm.HJ4_GH.TextChanged, AddressOf PHandler
        End If
        ' These lines override earlier settings: the extra menu items are hidden with fixed texts
        ' and the count items are hidden. cmsMenu_Opened sets their visibility again each time the
        ' menu opens.
        tsmiExp1.Visible = False : tsmiExp2.Visible = False : tsmiExp3.Visible = False : tsmiExp4.Visible = False
        tsmiExp1.Text = "EXP1" : tsmiExp2.Text = "EXP2" : tsmiExp3.Text = "EXP3" : tsmiExp4.Text = "EXP4"
        tsmTolCount.Visible = False : tsmDetCount.Visible = False
        Button8.Enabled = False
        ResultGrid.EditMode = DataGridViewEditMode.EditOnEnter
        ResultGrid.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        BillState = TBillState.bsBrowse

        chkFormat.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens the record under the cursor in the edit tab. The empty row and a missing row are
    ''' ignored, and closeAll follows showCursor on every path.
    ''' </summary>
    Friend Sub dgvView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResultGrid.DoubleClick
        Call showCursor(Me)
        If ResultGrid.CurrentRow Is Nothing Then
            closeAll(Me)
            Exit Sub
        End If
        If ResultGrid.CurrentRow.IsNewRow Then
            '最后的空行时，如果进入，返回！
            closeAll(Me)
            Exit Sub
        End If
        ' The MASTKEY cell value is passed as the record number; ModData reads the current row
        ' itself to fill the edit controls.
        edtForm.ModData(ResultGrid.CurrentRow.Cells(myhashTab("MASTKEY")).Value)
        tcMain.SelectedTab = TabPage2
        closeAll(Me)
    End Sub

    ''' <summary>
    ''' Menu items are chosen by the type of control that was right-clicked. Both sides go through
    ''' readValue with ShowTyp, so they are compared in the same form. Grid items appear for
    ''' DataGridView or RowMergeView, and refresh and total appear for Button. tsmSetup is shown but
    ''' turned off on every open.
    ''' </summary>
    Private Sub cmsMenu_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsMenu.Opened

        tsmSetup.Visible = True
        tsmSetup.Enabled = False
        tsmExcel.Visible = (readValue(cmsMenu.SourceControl.GetType.Name, ShowTyp) = readValue("DataGridView", ShowTyp)) Or (readValue(cmsMenu.SourceControl.GetType.Name, ShowTyp) = readValue("RowMergeView", ShowTyp))
        tsmFormat.Visible = tsmExcel.Visible
        tsmDefShow.Visible = tsmExcel.Visible
        tsmFind.Visible = tsmExcel.Visible
        tsmiJust.Visible = tsmExcel.Visible
        tsmModTitle.Visible = tsmExcel.Visible
        tsmModWidth.Visible = tsmExcel.Visible
        tsmFrozen.Visible = tsmExcel.Visible
        tsmShowOrder.Visible = tsmExcel.Visible
        tsmShare.Visible = tsmExcel.Visible
        tsmiSavlist.Visible = tsmExcel.Visible
        tmsFindFirst.Visible = tsmExcel.Visible
        tsmDetCount.Visible = tsmExcel.Visible
        tsmRefresh.Visible = (readValue(cmsMenu.SourceControl.GetType.Name, ShowTyp) = readValue("Button", ShowTyp))
        tsmTolCount.Visible = (readValue(cmsMenu.SourceControl.GetType.Name, ShowTyp) = readValue("Button", ShowTyp))

        ' Each separator shows only when items on both of its sides are visible.
        tsmLine1.Visible = (tsmExcel.Visible) And (tsmModTitle.Visible Or tsmModWidth.Visible Or tsmFrozen.Visible Or tsmFormat.Visible Or tsmShowOrder.Visible)
        ToolStripSeparator1.Visible = (tsmiExp4.Visible Or tsmExcel.Visible) And (tsmSetup.Visible)
        ToolStripSeparator2.Visible = (tsmFind.Visible Or tmsFindFirst.Visible) And (tsmModTitle.Visible Or tsmModWidth.Visible Or tsmFrozen.Visible Or tsmFormat.Visible Or tsmShowOrder.Visible)
        ToolStripSeparator3.Visible = (tsmFormat.Visible Or tsmDefShow.Visible) And (tsmModTitle.Visible Or tsmModWidth.Visible Or tsmFrozen.Visible Or tsmFormat.Visible Or tsmShowOrder.Visible)
        ToolStripSeparator4.Visible = tsmRefresh.Visible And (tsmFind.Visible Or tmsFindFirst.Visible)

    End Sub

    ''' <summary>
    ''' These actions apply only while the result tab, index 0, is selected; on other tabs nothing
    ''' happens.
    ''' </summary>
    Private Sub tsmModTitle_Click(sender As Object, e As System.EventArgs) Handles tsmModTitle.Click
        If CType(cmsMenu.SourceControl, DataGridView).CurrentRow Is Nothing Then
            MsgBox(readValue("先選中要修改標題的列", ShowTyp))
            Exit Sub
        End If
        If tcMain.SelectedIndex = 0 Then
            edtForm.ModTitle(cmsMenu.SourceControl, CType(cmsMenu.SourceControl, DataGridView).CurrentCell.ColumnIndex)
        End If
    End Sub

    Private Sub tsmModWidth_Click(sender As Object, e As System.EventArgs) Handles tsmModWidth.Click
        If CType(cmsMenu.SourceControl, DataGridView).CurrentRow Is Nothing Then
            MsgBox(readValue("先選中要修改標題的列", ShowTyp))
            Exit Sub
        End If
        If tcMain.SelectedIndex = 0 Then
            edtForm.ModWidth(cmsMenu.SourceControl, CType(cmsMenu.SourceControl, DataGridView).CurrentCell.ColumnIndex)
        End If
    End Sub

    Private Sub tmsFrozen_Click(sender As Object, e As System.EventArgs) Handles tsmFrozen.Click
        If CType(cmsMenu.SourceControl, DataGridView).CurrentRow Is Nothing Then
            MsgBox(readValue("先選中要修改標題的列", ShowTyp))
            Exit Sub
        End If
        If tcMain.SelectedIndex = 0 Then
            edtForm.ModFrozen(cmsMenu.SourceControl, CType(cmsMenu.SourceControl, DataGridView).CurrentCell.ColumnIndex)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other column actions, this one always works on ResultGrid and not on the
    ''' right-clicked control.
    ''' </summary>
    Private Sub tsmShowOrder_Click(sender As Object, e As System.EventArgs) Handles tsmShowOrder.Click

        If ResultGrid.CurrentRow Is Nothing Then
            MsgBox(readValue("先選中要修改標題的列", ShowTyp))
            Exit Sub
        End If
        If tcMain.SelectedIndex = 0 Then
            edtForm.ModShow(ResultGrid, ResultGrid.CurrentCell.ColumnIndex)
        End If
    End Sub

    Private Sub chkDat_Click(sender As Object, e As System.EventArgs) Handles chkDat.Click
        StartDatePicker.Enabled = chkDat.Checked
        EndDatePicker.Enabled = chkDat.Checked
    End Sub

    ''' <summary>
    ''' Yes removes the saved layout through SavFormat(True, ...).
    ''' </summary>
    Private Sub tsmDefShow_Click(sender As System.Object, e As System.EventArgs) Handles tsmDefShow.Click
        If MsgBox(readValue("要清除自定義的表格格式？", ShowTyp), MsgBoxStyle.YesNo, readValue("確認", ShowTyp)) = MsgBoxResult.Yes Then
            edtForm.SavFormat(True, cmsMenu.SourceControl)
        End If
    End Sub

    ''' <summary>
    ''' Runs the advanced search. FindData shows the condition dialog and returns "" if no condition
    ''' was chosen. The where part alone is also kept in pubStrTmp3. Example: condition "a=1" and
    ''' Limitwhe "b=2" give "select * from V1 where (1=1)  and a=1 and b=2". Firstwhe and Buildord
    ''' are not used here.
    ''' </summary>
    Private Sub btnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        pubStrTmp2 = edtForm.FindData(SysNoLabel.Text.Trim, True)
        pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) _
                   & " from " & myhashTab("MGRDTAB") & " where (1=1) "
        pubStrTmp3 = " where (1=1) "

        pubStrTmp1 = pubStrTmp1 & returnStr(pubStrTmp2 = "", "", " and " & pubStrTmp2)
        pubStrTmp3 = pubStrTmp3 & returnStr(pubStrTmp2 = "", "", " and " & pubStrTmp2)
        pubStrTmp1 = pubStrTmp1 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        pubStrTmp3 = pubStrTmp3 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
        edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1
        ' The table is emptied first; when ISBILL is "T" it is not refilled, so the grid stays
        ' empty.
        Call edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        If (myhashTab("ISBILL") <> "T") Then
            edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        End If

        '自适用
        If chkFormat.Checked Then
            ' Only when chkFormat is checked are rows and columns resized to fit the new data.
            ResultGrid.AutoResizeRows()
            ResultGrid.AutoResizeColumns()
        End If
    End Sub

    ''' <summary>
    ''' Exports the right-clicked grid. Here the raw type names are compared, without readValue.
    ''' </summary>
    Private Sub tsmExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmExcel.Click
        Dim strid As Int64

        If (cmsMenu.SourceControl.GetType.Name <> "DataGridView") And (cmsMenu.SourceControl.GetType.Name <> "RowMergeView") Then
            MsgBox(readValue("本操作只有在表格中操作才有效(在要导出的表格上右击后点击导出excel操作)", ShowTyp))
            Exit Sub
        End If

        Call showCursor(Me)

        ' SysNoLabel must hold a number, or this conversion throws before the export and closeAll
        ' runs.
        strid = CType(SysNoLabel.Text.Trim, Int64)
        edtForm.ExpData(strid, CType(cmsMenu.SourceControl, DataGridView))
        closeAll(Me)
    End Sub


End Class
