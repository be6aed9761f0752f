' Code-behind for the ufrmFindOne form's load, button and context-menu events, most of which hand
' the record number shown in SysNoLabel to edtForm and act on its Boolean result. On load, menu
' captions are passed through readValue, then ModInit runs with the form's Tag before myhashTab is
' read for the grid tag and window title. A successful save or delete also writes a row to
' tbsysevent when myhashTab's T18 is "1". The Friend Overridable o-functions return True by
' default, and only oPrtData and oInitData have bodies of their own.
Imports JalsaVio
Imports JalsaVio.sysUtils
Imports SqlOleDb
Imports System.Drawing.Drawing2D
Imports Microsoft.Reporting.WinForms

Partial Public Class ufrmFindOne
    Inherits JalsaVio.ufrmCommon

    Private Sub ufrmFindOne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '合并用于显示的菜单及控件的文字内容 ============================================================================================
        Dim i As Integer
        Dim j As Integer
        ' Only one level of drop-down items is visited, and only those nested captions are trimmed
        ' before readValue.
        For i = 0 To cmsMenu.Items.Count - 1
            cmsMenu.Items(i).Text = readValue(cmsMenu.Items(i).Text, ShowTyp)
            ' The runtime type name must match exactly, so an item of any other ToolStripItem type
            ' keeps only its top-level caption change.
            If cmsMenu.Items(i).GetType.Name = "ToolStripMenuItem" Then
                For j = 0 To CType(cmsMenu.Items(i), ToolStripMenuItem).DropDownItems.Count - 1
                    CType(cmsMenu.Items(i), ToolStripMenuItem).DropDownItems(j).Text = readValue(CType(cmsMenu.Items(i), ToolStripMenuItem).DropDownItems(j).Text.Trim(), ShowTyp)
                Next
            End If
        Next
        ' This runs before any myhashTab lookup below, and the form's Tag must be set beforehand
        ' because ToString on Nothing throws.
        ModInit(Me.Tag.ToString.Trim, myhashTab)
        iniShowform(myhashTab)
        ResultGrid.Tag = myhashTab("MGRDTAB")
        Me.Text = readValue(myhashTab("MODNAM"), ShowTyp)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click '退出
        closeAll(Me)
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click '新增
        edtForm.AddData(False)
    End Sub

    Protected Friend Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click '保存
        Dim strSql As String
        Dim oRtn As Boolean
        ' closeAll at the end still runs after a failed save, because the Catch shows the message
        ' and does not rethrow.
        showCursor(Me)
        Try
            oRtn = edtForm.SavData(SysNoLabel.Text.Trim())
            If oRtn Then
                MsgBox(readValue("数据已经成功保存!", ShowTyp))
                ' The event row is written only after SavData returns True and only when the
                ' module's T18 flag is "1".
                If myhashTab.Item("T18") = "1" Then  '记录入事件记录档
                    ' The dat value joins today's date in general format with the long time of
                    ' day, separated by a space.
                    strSql = "insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh) values(" & _
                        myhashTab.Item("BH") & ",N'[编辑->保存]',N" & AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & TimeOfDay.ToLongTimeString().Trim, 3) & "," & AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",N'执行资料的更新保存操作'," & SysNoLabel.Text.Trim() & ")"
                    ExecSQL(strSql, False, Nothing, True, Nothing)
                End If
            End If
        Catch e1 As Exception
            MsgBox(readValue(e1.Message, ShowTyp))
        End Try
        closeAll(Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click '删除
        Dim SelNo As String
        Dim strSql As String
        Dim oRtn As Boolean

        ' SelNo keeps the label text read before the prompt and before DelData, and that is the
        ' number the event row records.
        SelNo = SysNoLabel.Text.Trim
        If MsgBox(readValue("确定要删除？", ShowTyp), MsgBoxStyle.YesNo, readValue("提醒", ShowTyp)) = MsgBoxResult.No Then
            Exit Sub
        End If
        showCursor(Me)
        ' There is no Try here, so an exception from DelData leaves this handler before closeAll
        ' runs.
        oRtn = edtForm.DelData(SysNoLabel.Text.Trim())
        If oRtn Then
            MsgBox(readValue("已经完成删除!", ShowTyp))
            If myhashTab.Item("T18") = "1" Then  '记录入事件记录档
                strSql = "insert into tbsysevent (bh,shtyp,dat,empno,empnam,eventstr,sysbh) values(" & _
                    myhashTab.Item("BH") & ",N'[编辑->删除]'," & AddYh(FormatDateTime(Today, DateFormat.GeneralDate).Trim & " " & TimeOfDay.ToLongTimeString().Trim, 3) & "," & AddYh(pubEmpNo, 3) & ",N" & AddYh(pubEmpNam, 3) & ",N'执行资料的删除操作'," & SelNo.Trim() & ")"
                ExecSQL(strSql, False, Nothing, True, Nothing)
            End If
        Else
            MsgBox(readValue("未能完成删除操作!", ShowTyp))
        End If
        closeAll(Me)
    End Sub

    ''' <summary>
    ''' Button3 and btnLook share this handler, passing the module's BH together with the current
    ''' record number.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, btnLook.Click      '审核
        edtForm.LookFlow(myhashTab("BH"), SysNoLabel.Text.Trim())
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click '打印
        ' When PrtData returns False, ufrmShowRep is not opened.
        If Not edtForm.PrtData(SysNoLabel.Text.Trim()) Then
            MsgBox(readValue("打印未成功執行!", ShowTyp))
            Exit Sub
        End If
        Dim f As New ufrmShowRep
        f.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click     '锁定开
        edtForm.ChkData(Button5)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click     '锁定关
        edtForm.UnChkData(Button6)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click     '更多事情
        Dim pointCMS As Point
        ' Y equal to the button's height places the menu's top-left corner at the button's
        ' bottom-left corner.
        pointCMS.X = 0
        pointCMS.Y = Button8.Height
        cmsMenu.Show(Button8, pointCMS)   '将指定位置作为菜单的显示位置
    End Sub

    '子类的触发函数，要求与父类的函数名必须完全一致，其定义全部采用Friend的函数定义来实现
    Friend Overridable Function oAddData() As Boolean '新增
        Return True
    End Function

    Friend Overridable Function oModData() As Boolean '修改
        Return True
    End Function

    Friend Overridable Function oDelData() As Boolean '删除
        Return True
    End Function

    Friend Overridable Function oSavData() As Boolean ' 保存
        Return True
    End Function

    Friend Overridable Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean '打印
        ' PrintRepName is kept in pubStrTmp3 and written back after the dialog, so its value on
        ' return is the one from before this call.
        pubStrTmp3 = edtForm.PrintRepName
        ' The choice dialog opens only when both repNam1 and repNam2 are non-empty; otherwise
        ' nothing is shown and True is still returned.
        If edtForm.repNam1 <> "" And edtForm.repNam2 <> "" Then
            Dim f As New ufrmPrtkind(edtForm.repNam1, edtForm.repfileNam1, edtForm.repNam2, edtForm.repfileNam2, edtForm.repNam3, edtForm.repfileNam3, edtForm.repNam4, edtForm.repfileNam4, edtForm.repNam5, edtForm.repfileNam5)
            f.ShowDialog()
        End If
        edtForm.PrintRepName = pubStrTmp3
        Return True
    End Function

    Friend Overridable Function oChkData(ByVal grdRow As DataGridViewRow) As Boolean '锁定时处理
        Return True
    End Function

    Friend Overridable Function oUnChkData() As Boolean '解锁时处理
        Return True
    End Function

    Friend Overridable Function oRefresh() As Boolean '刷新
        Return True
    End Function

    Friend Overridable Function oImpData() As Boolean '导入
        Return True
    End Function

    Friend Overridable Function oInitData() As Boolean  '数据初始化
        ' Each adapter command is set only if it exists, and a CommandTimeout of 0 makes ADO.NET
        ' wait without limit.
        If Not edtForm.MainAdpt Is Nothing Then
            If Not edtForm.MainAdpt.SelectCommand Is Nothing Then
                edtForm.MainAdpt.SelectCommand.CommandTimeout = 0
            End If
            If Not edtForm.MainAdpt.DeleteCommand Is Nothing Then
                edtForm.MainAdpt.DeleteCommand.CommandTimeout = 0
            End If
            If Not edtForm.MainAdpt.UpdateCommand Is Nothing Then
                edtForm.MainAdpt.UpdateCommand.CommandTimeout = 0
            End If
            If Not edtForm.MainAdpt.InsertCommand Is Nothing Then
                edtForm.MainAdpt.InsertCommand.CommandTimeout = 0
            End If
        End If
        Return True
    End Function

    Private Sub tsmSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmSetup.Click
        ' The screen is refreshed only when SysSetup reports True.
        If edtForm.SysSetup() Then
            tsmRefresh_Click(sender, e)  '刷新界面
        End If
    End Sub

    Protected Friend Overridable Sub tsmiJust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiJust.Click
        ' Both sides go through readValue before comparing, and the menu's own grid is resized
        ' only for DataGridView or RowMergeView; any other source control falls back to
        ' ResultGrid.
        If readValue(cmsMenu.SourceControl.GetType.Name, ShowTyp) = readValue("DataGridView", ShowTyp) Or readValue(cmsMenu.SourceControl.GetType.Name, ShowTyp) = readValue("RowMergeView", ShowTyp) Then
            CType(cmsMenu.SourceControl, DataGridView).AutoResizeRows()
            CType(cmsMenu.SourceControl, DataGridView).AutoResizeColumns()
        Else
            ResultGrid.AutoResizeRows()
            ResultGrid.AutoResizeColumns()
        End If
    End Sub

    Private Sub tsmRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmRefresh.Click
        edtForm.RefreshScreen()
    End Sub

    Private Sub tsmFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFormat.Click
        Dim oRtn As Boolean
        ' When the menu was not opened on a DataGridView, the result grid is used. A grid with no
        ' columns has no layout to save.
        Dim grd As DataGridView = TryCast(cmsMenu.SourceControl, DataGridView)
        If grd Is Nothing Then
            grd = ResultGrid
        End If
        If grd.ColumnCount = 0 Then
            Exit Sub
        End If
        ' Only a Yes answer saves the layout of the chosen grid.
        oRtn = MsgBox(readValue("要記住當前的表格格式？", ShowTyp), MsgBoxStyle.YesNo, readValue("確認", ShowTyp)) = MsgBoxResult.Yes
        If oRtn Then
            edtForm.SavFormat(False, grd)
        End If
    End Sub

    Friend Sub showDat(ByVal txtRQ As TextBox)
        ' Each call flips the picker's visibility, so a second call hides it again, while txtDat
        ' always takes the latest text box passed in.
        CalendarPicker.Visible = Not CalendarPicker.Visible
        txtDat = txtRQ
    End Sub
End Class
