' Implements the edit-form contract for the ufrmFindOne window: the nested class holds little data
' of its own, and each method takes the active MDI child as a ufrmFindOne and drives it. Table
' names, the key column and limit conditions all come from that form's myhashTab. Results pass
' between dialogs through shared sysUtils fields such as pubStrTmp1, pubStrTmp2 and pubTempHash1,
' so each method sets those fields just before the dialog or caller that reads them. Delete and
' save first test the master row against the configured limits and only then hand off to the
' form's oDelData or oSavData. ModData loads the current result row and the record-number label,
' and SavData later reads that label to decide whether a new number must be generated.
Imports SqlOleDb
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports JalsaVio

Partial Public Class ufrmFindOne
    Inherits JalsaVio.ufrmCommon

    Partial Public Class TFrmEdit
        Implements Model.IEditForm
        ''' <summary>
        ''' Holds the tables PrtData hands to the report, looked up by table name, so MASTTAB and
        ''' the prtdetTab names must match table names in this set.
        ''' </summary>
        Friend Mainds As DataSet
        ''' <summary>
        ''' EditContain1 to EditContain5 are the containers ModData fills from the current
        ''' result-grid row; ClearControl ignores one that is Nothing.
        ''' </summary>
        Friend EditContain1 As Control
        Friend EditContain2 As Control
        Friend EditContain3 As Control
        Friend EditContain4 As Control
        Friend EditContain5 As Control
        ''' <summary>
        ''' Row last loaded by ModData, kept even after the grid's current row moves elsewhere.
        ''' </summary>
        Friend nowGridRow As DataGridViewRow

        Public Function DelData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.DelData
            Dim strSql As String = ""
            Dim strSql1 As String = ""
            Dim LocalForm As Form = Form.ActiveForm()
            ' Every method here relies on the active MDI child being a ufrmFindOne; with no child
            ' or another form type, the conversion or the first member access fails.
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild

            '获得每单主体主键已经明细键的删除限制条件
            strSql = sysUtils.returnStr(sysUtils.readValue(ParentForm.myhashTab("HJ1_DELLIMIT"), "").ToString.Trim = "", strSql, sysUtils.readValue(ParentForm.myhashTab("HJ1_DELLIMIT"), "").ToString.Trim)
            ' Each non-empty limit is appended in parentheses and joined with " or ". Example: HJ1
            ' "A", HJ2 "B", HJ3 and HJ4 empty gives "A or (B)"; with HJ1 empty and HJ2 "B" the
            ' result is " (B)".
            strSql = sysUtils.returnStr(ParentForm.myhashTab("HJ2_DELLIMIT").ToString.Trim = "", strSql, sysUtils.returnStr(strSql.Trim <> "", strSql & " or (", strSql & " (") & ParentForm.myhashTab("HJ2_DELLIMIT").ToString.Trim & ")")
            strSql = sysUtils.returnStr(ParentForm.myhashTab("HJ3_DELLIMIT").ToString.Trim = "", strSql, sysUtils.returnStr(strSql.Trim <> "", strSql & " or (", strSql & " (") & ParentForm.myhashTab("HJ3_DELLIMIT").ToString.Trim & ")")
            strSql = sysUtils.returnStr(ParentForm.myhashTab("HJ4_DELLIMIT").ToString.Trim = "", strSql, sysUtils.returnStr(strSql.Trim <> "", strSql & " or (", strSql & " (") & ParentForm.myhashTab("HJ4_DELLIMIT").ToString.Trim & ")")
            ' With no limits at all the condition becomes "(1=1)"; otherwise the whole chain is
            ' wrapped, e.g. "(A or (B))".
            strSql = IIf(strSql.Trim.Trim = "", "(1=1)", "(" & strSql & ")")

            ' Looks up this record's master key under the limit condition, e.g. " where (KEY=5)
            ' and (A or (B))"; a non-empty result means the record matches a limit.
            strSql1 = " where (" & ParentForm.myhashTab("MASTKEY").ToString.Trim & "=" & intBH.ToString.Trim & ") and " & strSql
            '比较刚刚获得的删除条件，以及单据单头是否已经过账确定是否可以继续...
            strSql1 = sysUtils.getFieldValue(ParentForm.myhashTab("MASTTAB").ToString.Trim, ParentForm.myhashTab("MASTKEY").ToString.Trim, strSql1)
            ' Refusal needs both a real limit and a matching row; with no limits configured,
            ' deletion always goes on to oDelData. Unlike SavData, no message is shown on refusal.
            If strSql.Trim <> "(1=1)" And strSql1.Trim <> "" Then
                DelData = False
                Exit Function
            Else
                DelData = ParentForm.oDelData
                If DelData = True Then
                    '已经执行删除代码，并删除了数据，我们需要重新增加一行新行..
                    ParentForm.btnAdd_Click(Nothing, Nothing)
                End If
            End If
        End Function

        Public Function ExpData(ByVal intBH As Long, ByVal grdView As DataGridView) As Boolean Implements Model.IEditForm.ExpData
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            Dim strFileExp As String = sysUtils.expFileDialog
            ' An empty path means the file dialog was cancelled, and nothing is exported.
            If strFileExp.Trim <> "" Then
                '设置文件导出表头，这里假设的方法是直接取表格里面的TAG标准信息
                sysUtils.intoExcel(ParentForm, grdView, ParentForm.Text, strFileExp)
                ExpData = True
            Else
                ExpData = False
            End If
        End Function

        '这个位置其实不仅仅是查询相关数据，还可以作为COPY数据的时候使用，就类似过去的复制函数，通过对窗体中的InOut属性，来设置窗体是作为查找还是作为选择新增初值，这个在USEDORGO里面体现为对批号的复制
        Public Function FindData(ByVal intBH As Long, Optional ByVal isMain As Boolean = True) As String Implements Model.IEditForm.FindData
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            ' ufrmAdvance reads the grid table from pubStrTmp1 and leaves its result in
            ' pubStrTmp2; clearing pubStrTmp2 first keeps an earlier search's result from being
            ' returned.
            sysUtils.pubStrTmp1 = ParentForm.myhashTab("MGRDTAB")
            sysUtils.pubStrTmp2 = ""
            Dim FindForm As JalsaVio.ufrmAdvance
            FindForm = New JalsaVio.ufrmAdvance
            FindForm.Tag = ParentForm.Tag
            FindForm.ShowDialog()
            ' Returns whatever the dialog left in pubStrTmp2 when it closed, or the empty string
            ' if it set nothing.
            FindData = sysUtils.pubStrTmp2
        End Function

        Public Function ImpData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.ImpData
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            ImpData = ParentForm.oImpData
        End Function

        Public Function ModData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.ModData
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            ' With no selected row nothing is loaded and the edit containers keep their previous
            ' contents.
            If ParentForm.ResultGrid.CurrentRow Is Nothing Then
                Return False
            End If
            '显示主体数据
            sysUtils.ShowValue(EditContain1, ParentForm, ParentForm.ResultGrid, 0)
            sysUtils.ShowValue(EditContain2, ParentForm, ParentForm.ResultGrid, 0)
            sysUtils.ShowValue(EditContain3, ParentForm, ParentForm.ResultGrid, 0)
            sysUtils.ShowValue(EditContain4, ParentForm, ParentForm.ResultGrid, 0)
            sysUtils.ShowValue(EditContain5, ParentForm, ParentForm.ResultGrid, 0)
            ' SavData later reads this label: "0" or empty means the record has no number yet.
            ParentForm.SysNoLabel.Text = sysUtils.readValue(ParentForm.ResultGrid.CurrentRow.Cells.Item(ParentForm.myhashTab("MASTKEY")).Value, "")
            nowGridRow = ParentForm.ResultGrid.CurrentRow
            Return True
        End Function

        Public Function PrtData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.PrtData
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild

            '不同单据就新增到这个地方，打印过程可能会产生一些打印信息，存放到自定义报表中可能就产生一些问题
            '需要判断打印时候，明明屏幕上显示的是特定分类的指标，但是实际打印的时候，可能却是将所有指标信息都打印出来
            '如果出现上述情况，可以使用如下设定代码来强制关闭报表类型
            sysUtils.pubStrTmp3 = ""
            ' Clearing first stops data sources from an earlier print from reaching this report.
            sysUtils.pubTempHash1.Clear()
            ' VB's Or evaluates both sides, so oPrtData(10) still runs when PrintRepName is empty.
            If PrintRepName = "" Or Not ParentForm.oPrtData(10) Then
                PrtData = False
                Exit Function
            End If
            '有打印模块，同时处理数据,这里要注意是按照多个表进行报表规划的
            sysUtils.pubStrTmp1 = PrintRepName
            sysUtils.pubStrTmp2 = sysUtils.readValue("打印預覽——", sysUtils.ShowTyp) & ParentForm.myhashTab("MODNAM")
            Dim reportdatasource As ReportDataSource = New ReportDataSource
            reportdatasource.Name = "DataSet1"
            reportdatasource.Value = Mainds.Tables(ParentForm.myhashTab("MASTTAB"))

            ' Keys stay fixed per slot even when some are skipped. Example: only DETTAB2
            ' configured gives keys 1 and 3. The master table is always "DataSet1"; each detail
            ' source is named after its own table.
            sysUtils.pubTempHash1.Add(1, reportdatasource)
            ' A detail source is added only when both the DETTAB setting in myhashTab and the
            ' matching prtdetTab name are non-empty.
            If CStr(sysUtils.readValue(ParentForm.myhashTab("DETTAB1"), "")) <> "" And prtdetTab1 <> "" Then
                Dim reportdatasource1 As ReportDataSource = New ReportDataSource
                reportdatasource1.Name = prtdetTab1
                reportdatasource1.Value = Mainds.Tables(prtdetTab1)
                sysUtils.pubTempHash1.Add(2, reportdatasource1)
            End If
            If CStr(sysUtils.readValue(ParentForm.myhashTab("DETTAB2"), "")) <> "" And prtdetTab2 <> "" Then
                Dim reportdatasource2 As ReportDataSource = New ReportDataSource
                reportdatasource2.Name = prtdetTab2
                reportdatasource2.Value = Mainds.Tables(prtdetTab2)
                sysUtils.pubTempHash1.Add(3, reportdatasource2)
            End If
            If CStr(sysUtils.readValue(ParentForm.myhashTab("DETTAB3"), "")) <> "" And prtdetTab3 <> "" Then
                Dim reportdatasource3 As ReportDataSource = New ReportDataSource
                reportdatasource3.Name = prtdetTab3
                reportdatasource3.Value = Mainds.Tables(prtdetTab3)
                sysUtils.pubTempHash1.Add(4, reportdatasource3)
            End If
            If CStr(sysUtils.readValue(ParentForm.myhashTab("DETTAB4"), "")) <> "" And prtdetTab4 <> "" Then
                Dim reportdatasource4 As ReportDataSource = New ReportDataSource
                reportdatasource4.Name = prtdetTab4
                reportdatasource4.Value = Mainds.Tables(prtdetTab4)
                sysUtils.pubTempHash1.Add(5, reportdatasource4)
            End If
            If CStr(sysUtils.readValue(ParentForm.myhashTab("DETTAB5"), "")) <> "" And prtdetTab5 <> "" Then
                Dim reportdatasource5 As ReportDataSource = New ReportDataSource
                reportdatasource5.Name = prtdetTab5
                reportdatasource5.Value = Mainds.Tables(prtdetTab5)
                sysUtils.pubTempHash1.Add(6, reportdatasource5)
            End If
            ' True only tells the caller that pubStrTmp1, pubStrTmp2 and pubTempHash1 are ready
            ' for the report.
            PrtData = True
        End Function

        Public Function SavData(ByVal intBH As Long) As Boolean Implements Model.IEditForm.SavData
            Dim strSql As String = ""
            Dim strSql1 As String = ""
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild

            '获得每单主体主键已经明细键的修改限制条件
            strSql = sysUtils.returnStr(sysUtils.readValue(ParentForm.myhashTab("HJ1_XGLIMIT"), "").ToString.Trim = "", strSql, sysUtils.readValue(ParentForm.myhashTab("HJ1_XGLIMIT"), "").ToString.Trim)
            strSql = sysUtils.returnStr(ParentForm.myhashTab("HJ2_XGLIMIT").ToString.Trim = "", strSql, sysUtils.returnStr(strSql.Trim <> "", strSql & " or (", strSql & " (") & ParentForm.myhashTab("HJ2_XGLIMIT").ToString.Trim & ")")
            strSql = sysUtils.returnStr(ParentForm.myhashTab("HJ3_XGLIMIT").ToString.Trim = "", strSql, sysUtils.returnStr(strSql.Trim <> "", strSql & " or (", strSql & " (") & ParentForm.myhashTab("HJ3_XGLIMIT").ToString.Trim & ")")
            strSql = sysUtils.returnStr(ParentForm.myhashTab("HJ4_XGLIMIT").ToString.Trim = "", strSql, sysUtils.returnStr(strSql.Trim <> "", strSql & " or (", strSql & " (") & ParentForm.myhashTab("HJ4_XGLIMIT").ToString.Trim & ")")
            ' Same limit building as DelData, using the XGLIMIT entries.
            strSql = IIf(strSql.Trim.Trim = "", "(1=1)", "(" & strSql & ")")

            strSql1 = " where (" & ParentForm.myhashTab("MASTKEY").ToString.Trim & "=" & intBH.ToString.Trim & ") and " & strSql
            '比较刚刚获得的修改条件，以及单据单头是否已经过账确定是否可以继续...
            strSql1 = sysUtils.getFieldValue(ParentForm.myhashTab("MASTTAB").ToString.Trim, ParentForm.myhashTab("MASTKEY").ToString.Trim, strSql1)
            ' Unlike DelData, a refusal is reported to the user before returning False.
            If strSql.Trim <> "(1=1)" And strSql1.Trim <> "" Then
                MsgBox(sysUtils.readValue("操作失败,本笔资料不允许被修改和存储！", sysUtils.ShowTyp))
                Return False
            End If
            '在函数中是否需要增加单号生成的过程，如果需要的话，需要在函数定义参数决定是临时号还是正式号，然后根据当前的状态判断是否需要增加编码
            '增加编码的时候，需要选择应用临时号生成正式号还是直接生成正式号
            strSql = ParentForm.SysNoLabel.Text.Trim
            ' strSql now keeps the old number for rollback. Example: label "0" gets a number from
            ' GetNewNO(0); if oSavData fails the label goes back to "0", so the next save asks for
            ' a number again.
            If ParentForm.SysNoLabel.Text.Trim = "0" Or ParentForm.SysNoLabel.Text.Trim = "" Then
                ParentForm.SysNoLabel.Text = Me.GetNewNO(0)
            End If
            '表示数据保存成功，否则可能是保存检查的时候保存不成功，这个时候就需要把单号再回退
            SavData = ParentForm.oSavData()
            If SavData = True Then
                ' Only a successful save moves the form to browse state; on failure it stays in
                ' its current state.
                ParentForm.BillState = ufrmFindOne.TBillState.bsBrowse
            Else
                ParentForm.SysNoLabel.Text = strSql
            End If
        End Function

        Public Function SysSetup() As Boolean Implements Model.IEditForm.SysSetup
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            Dim i As Integer
            ' pubTempHash1 is cleared first so copying every myhashTab entry into it does not
            ' clash with keys left from an earlier call.
            sysUtils.pubTempHash1.Clear()
            For i = 0 To ParentForm.myhashTab.Count - 1
                sysUtils.pubTempHash1.Add(ParentForm.myhashTab.Keys(i), ParentForm.myhashTab.Values(i))
            Next
            sysUtils.pubStrTmp1 = ParentForm.myhashTab("MGRDTAB")
            '这个位置是针对选择的系统进行参数设定
            Dim SysSetupSelect As JalsaVio.ufrmSX
            SysSetupSelect = New JalsaVio.ufrmSX
            SysSetupSelect.Tag = ParentForm.Tag
            SysSetupSelect.ShowDialog()
            ' Returns True whatever happens in the ufrmSX dialog.
            SysSetup = True
        End Function

        Public Function SavFormat(ByVal blDel As Boolean, ByVal grdView As DataGridView) As Boolean Implements Model.IEditForm.SavFormat
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            ' Any reader still open in the shared pubRead1 or pubRead2 is closed before the grid
            ' format is saved.
            If sysUtils.pubRead1 IsNot Nothing Then sysUtils.pubRead1.Close()
            If sysUtils.pubRead2 IsNot Nothing Then sysUtils.pubRead2.Close()
            ' For BH "190100" every grid except "dgvView" is keyed by the record number, so each
            ' record keeps its own layout; the label must then hold an integer. Example: grid
            ' "dgvDetail" with label "1234" uses 1234, while "dgvView" uses 190100. grdView.Tag
            ' must not be Nothing.
            sysUtils.saveGridFormat(CInt(IIf(ParentForm.myhashTab("BH") = "190100" And grdView.Name <> "dgvView", ParentForm.SysNoLabel.Text.Trim, ParentForm.myhashTab("BH"))), grdView.Tag.ToString.Trim, sysUtils.pubEmpNo, grdView.Name, grdView.Columns, blDel)
            ' blDel True means the saved custom format was removed, and the message says so;
            ' otherwise it confirms the layout was remembered.
            MsgBox(sysUtils.returnStr(blDel, sysUtils.readValue("自定義的格式已被撤消！", sysUtils.ShowTyp), sysUtils.readValue("表格格式已被記憶！", sysUtils.ShowTyp)))
            SavFormat = True
        End Function

        Public Function RefreshScreen() As Boolean Implements Model.IEditForm.RefreshScreen
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            ' The load handler runs again first so the form is set up anew before oRefresh reloads
            ' its data.
            ParentForm.ufrmFindOne_Load(Nothing, Nothing)
            ParentForm.oRefresh()
            RefreshScreen = True
        End Function

        Friend Function GetNewNO(ByVal blNum As Integer) As String
            Dim LocalForm As Form = Form.ActiveForm()
            Dim ParentForm As ufrmFindOne = ufrmMain.ActiveMdiChild
            ' Parameters for the getNumber procedure: table, key column, mode, condition and an
            ' output number of up to 20 characters.
            Dim param1 As OleDbParameter = New OleDbParameter
            param1.ParameterName = "@P1"
            param1.Size = 20
            param1.OleDbType = OleDbType.VarChar
            param1.Direction = ParameterDirection.Input
            param1.Value = ParentForm.myhashTab("MASTTAB")
            '如果是根据前某个单号的话，以这个单号为获取最大值的起始位置
            Dim param2 As OleDbParameter = New OleDbParameter
            param2.ParameterName = "@P2"
            param2.Size = 20
            param2.OleDbType = OleDbType.VarChar
            param2.Direction = ParameterDirection.Input
            ' Mode 0 numbers by the master key with no condition; any other mode uses MAXKEY with
            ' the MAXCON condition.
            If blNum = 0 Then
                param2.Value = ParentForm.myhashTab("MASTKEY")
            Else
                param2.Value = ParentForm.myhashTab("MAXKEY")
            End If

            Dim param3 As OleDbParameter = New OleDbParameter
            param3.ParameterName = "@P3"
            param3.OleDbType = OleDbType.Integer
            param3.Direction = ParameterDirection.Input
            param3.Value = blNum

            Dim param4 As OleDbParameter = New OleDbParameter
            param4.ParameterName = "@P4"
            param4.Size = 500
            param4.OleDbType = OleDbType.VarChar
            param4.Direction = ParameterDirection.Input
            If blNum = 0 Then
                param4.Value = "(1=1)"
            Else
                param4.Value = ParentForm.myhashTab("MAXCON")
            End If

            Dim param5 As OleDbParameter = New OleDbParameter
            param5.ParameterName = "@P5"
            param5.Size = 20
            param5.OleDbType = OleDbType.VarChar
            param5.Direction = ParameterDirection.Output
            param5.Value = ""
            ' The output is read back from sysUtils.pubComm1, the command exeProc leaves behind; a
            ' DBNull output becomes an empty string.
            sysUtils.exeProc("getNumber", False, param1, param2, param3, param4, param5)
            '返回新单号
            GetNewNO = sysUtils.returnStr(IsDBNull(sysUtils.pubComm1.Parameters("@P5").Value), "", sysUtils.pubComm1.Parameters("@P5").Value)
        End Function

        Friend Function ModTitle(ByVal dgvTmp As DataGridView, ByVal intCol As Short)
            '没有权限，不能重新设定，这里需要加入修改列宽的权限，使用增加列操作进行处理...
            '要把这些对话都写入参数表单，这样多语言的时候才可能无须改变代码重新编译后实现
            '采用默认的录入对话，需要加入一个函数，采用自己构建窗体来设定，比如弹出一个小窗体
            Dim strMod As String = InputBox(sysUtils.readValue("請輸入新標題：", sysUtils.ShowTyp), sysUtils.readValue("輸入", sysUtils.ShowTyp), dgvTmp.Columns(intCol).HeaderText)
            If strMod.Trim <> "" Then
                dgvTmp.Columns(intCol).HeaderText = strMod.Trim
                ModTitle = True
            Else
                ModTitle = False
            End If
        End Function

        Friend Function ModWidth(ByVal dgvTmp As DataGridView, ByVal intCol As Short)
            '修改列宽，是否可以增加一个对话，直接显示滑动条，鼠标滑动的时候列宽进行增宽或者减窄
            Dim strMod As String = InputBox(sysUtils.readValue("請輸入新列寬：", sysUtils.ShowTyp), sysUtils.readValue("輸入", sysUtils.ShowTyp), dgvTmp.Columns(intCol).Width.ToString)
            ' The prompt shows the current width. A decimal entry is rounded by CInt, e.g. "120.6"
            ' gives 121.
            If IsNumeric(strMod) Then
                ' Blank or non-numeric input leaves the width unchanged; a width below the column's
                ' minimum gives the minimum.
                dgvTmp.Columns(intCol).Width = Math.Max(CInt(strMod.Trim), dgvTmp.Columns(intCol).MinimumWidth)
                ModWidth = True
            Else
                ModWidth = False
            End If
        End Function

        Friend Function ModFrozen(ByVal dgvTmp As DataGridView, ByVal intCol As Short)
            '修改列冻结属性
            Dim strMod As String = sysUtils.returnStr(dgvTmp.Columns(intCol).Frozen, "Yes", "No")
            strMod = InputBox(sysUtils.readValue("凍結請輸入Yes 反凍結請輸入No     ：", sysUtils.ShowTyp), sysUtils.readValue("輸入", sysUtils.ShowTyp), strMod)
            ' The check is case-sensitive: "yes" or "NO" is rejected and the frozen state stays as
            ' it was.
            If strMod.Trim = "Yes" Or strMod.Trim = "No" Then
                ' In a DataGridView, freezing a column also freezes every column displayed to its
                ' left.
                dgvTmp.Columns(intCol).Frozen = (strMod.Trim = "Yes")
                ModFrozen = True
            Else
                ModFrozen = False
            End If
        End Function

        Friend Function ModShow(ByVal dgvTmp As DataGridView, ByVal intCol As Short)
            '设定显示顺序号
            Dim strMod As String = InputBox(sysUtils.readValue("請輸入列顯示的新順序號(比如想顯示為第3列，則在下面輸入數字3即可)：", sysUtils.ShowTyp), sysUtils.readValue("輸入", sysUtils.ShowTyp), (dgvTmp.Columns(intCol).DisplayIndex + 1).ToString)
            ' The prompt shows the current position counted from 1; a decimal entry is rounded by
            ' CInt before the offset is applied.
            If IsNumeric(strMod) Then
                ' The user enters a position counted from 1. Example: "3" gives DisplayIndex 2,
                ' "0" or below gives 0, and a number past the last column gives the last place.
                dgvTmp.Columns(intCol).DisplayIndex = Math.Min(Math.Max(CInt(strMod) - 1, 0), dgvTmp.Columns.Count - 1)   '如果用户想移动到第1列，那么减去1
                ModShow = True
            Else
                ModShow = False
            End If
        End Function

        Private Sub ClearControl(ByVal EditContain As Control)
            Dim Control_1 As Control
            ' A Nothing container is simply ignored.
            If EditContain Is Nothing Then Exit Sub
            ' Only direct children are reset; controls inside nested panels or group boxes are not
            ' reached.
            For Each Control_1 In EditContain.Controls
                '取消对另外一个表单（是一个分行控件可以对应两个表单或者3个表单对象）的属性
                If Control_1.GetType.Name = "TextBox" Then
                    Control_1.Text = ""
                ElseIf Control_1.GetType.Name = "ComboBox" Then
                    CType(Control_1, ComboBox).SelectedIndex = -1
                ElseIf Control_1.GetType.Name = "DateTimePicker" Then
                    ' Dates are reset to today rather than cleared, since a DateTimePicker always
                    ' holds a value.
                    CType(Control_1, DateTimePicker).Value = Today
                ElseIf Control_1.GetType.Name = "CheckBox" Then
                    CType(Control_1, CheckBox).Checked = False
                End If
            Next
        End Sub
    End Class

    ''' <summary>
    ''' SavData sets bsBrowse after a successful save; bsNew is 0.
    ''' </summary>
    Public Enum TBillState As Integer
        bsNew = 0
        bsBrowse = 1
    End Enum

End Class
