' Filters and shows budget execution rows in a grid, and adds a computed totals row. oInitData
' turns the keyword box, the period range, the DAT02 comparison and the scope combo into a WHERE
' fragment in edtForm.Buildwhe, and picks the source view into myhashTab("MGRDTAB") from udDept.
' Selecting a tree node calls oInitData, combines that fragment with a node-specific condition
' into the main adapter's SELECT, refills the master table and then calls addCount. State is
' shared through myhashTab, edtForm and the pubStrTmp1/pubStrTmp2 globals; btnCount_Click leaves a
' grouped query in pubStrTmp2 before it opens ufrmYsgroup. udDept_Click can rebuild the tbysdept
' hierarchy table from departments.
Imports JalsaVio.sysUtils
Imports SqlOleDb

Public Class BudgetStatusForm
#Region "重新加载"
    Private strDefsel As String

    '数据初始化部分，在所有显示之前执行，在此方法内必须给实体定位点因为在填充数据流时要用到
    Friend Overrides Function oInitData() As Boolean
        edtForm.FormKind = 1
        edtForm.MultiChkBox = False      ' 多选框
        edtForm.PrintRepName = "repYsall"
        edtForm.MainAdpt = adtMain
        edtForm.Mainds = DsMain
        edtForm.Mainsel = "*"
        Dim strWhe As String = ""
        Dim strWhe1 As String  '结束期间
        Dim strWhe2 As String  '起始期间
        ' Buildwhe restarts from the always-true "(1=1)" so each later clause can be appended as "
        ' and (...)", and repeated calls do not pile up earlier filters.
        edtForm.Buildwhe = "(1=1)"

        ' Keyword search: for each of ZD1..ZD5 whose column name in myhashTab is non-blank, an "
        ' or (column like N'%text%')" term is added; blank names contribute nothing.
        If TextBox1.Text.Trim <> "" Then
            strWhe += returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe += returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe += returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe += returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            strWhe += returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            If strWhe.Trim <> "" Then
                ' Substring(3) strips the leading " or" (space, o, r), so " or (A like ...) or (B
                ' like ...)" becomes " (A like ...) or (B like ...)", which is safe to wrap in
                ' parentheses.
                strWhe = strWhe.Substring(3, strWhe.Length - 3)
            End If
        End If
        ' With empty text or no configured ZD columns strWhe is blank and no keyword clause is
        ' added.
        edtForm.Buildwhe += returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")
        strWhe = ""

        '期间赋值部分
        strWhe1 = IIf(cmbFZHS1.Text = "Y" And Num1.Visible, IIf((Num1.Value).ToString.Length = 2, Num1.Value.ToString, "0" & Num1.Value.ToString), "")
        ' Sub-period text: "Y" zero-pads the month to two digits (3 becomes "03"), "J" keeps the
        ' quarter as is (3 stays "3"); when neither applies or the spinner is hidden, the earlier
        ' result (possibly "") is kept.
        strWhe1 = IIf(cmbFZHS1.Text = "J" And Num1.Visible, (Num1.Value).ToString, strWhe1)
        ' The bound is the dat1 text (year format) followed by the sub-period, so with "Y" and
        ' Num1=3 it is the year text followed by "03"; with Num1 hidden it is the year text alone.
        strWhe1 = dat1.Text & IIf(Num1.Visible, strWhe1, "")
        ' Spaces from the formatted date text are removed so the string compares as one continuous
        ' code.
        strWhe1 = strWhe1.Replace(" ", "")
        strWhe2 = IIf(cmbFZHS1.Text = "Y" And Num2.Visible, IIf((Num2.Value).ToString.Length = 2, Num2.Value.ToString, "0" & Num2.Value.ToString), "")
        strWhe2 = IIf(cmbFZHS1.Text = "J" And Num2.Visible, (Num2.Value).ToString, strWhe2)
        strWhe2 = dat2.Text & IIf(Num2.Visible, strWhe2, "")
        strWhe2 = strWhe2.Replace(" ", "")
        ' The period filter needs chkDat checked, a non-blank cmbFZHS1 and a configured MASTDAT
        ' column; "between" is inclusive of both bounds and compares the built strings. It also
        ' restricts HSWB to the selected period kind.
        If chkDat.Checked And cmbFZHS1.Text <> "" And Not myhashTab("MASTDAT").ToString = "" Then
            strWhe += "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(strWhe1, 3) & " and "
            strWhe = strWhe & AddYh(strWhe2, 3) & ")" & IIf(cmbFZHS1.Text = "", "", " and (HSWB=" & AddYh(cmbFZHS1.Text, 3) & ")")
        End If
        edtForm.Buildwhe += returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")
        Dim decBWB As Decimal
        ' The comparison operator is taken as typed from cmbBB and the amount is parsed and
        ' reprinted with the invariant culture, so the decimal point is always "."; e.g. ">" and
        ' "1000.5" give "(isnull(DAT02,0)>1000.5)". An unparsable amount or a blank operator drops
        ' the clause.
        strWhe = IIf(cmbBB.Text = "" Or Not Decimal.TryParse(txtBWB.Text.Trim, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, decBWB), "", "(isnull(DAT02,0)" & cmbBB.Text & decBWB.ToString(System.Globalization.CultureInfo.InvariantCulture) & ")")  '已报销额
        edtForm.Buildwhe += returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")
        '范围设置
        If readValue(udDept.Value, "") = "" Or udDept.Value = 0 Then
            ' The scope filter applies only when udDept is blank or 0. Index 1 keeps isqmth=1
            ' rows, index 2 keeps isqmth=0 rows (null counts as 0), and index 0 adds nothing; the
            ' indexes follow the order of the items added in BudgetStatusForm_Shown.
            If cmbFW.SelectedIndex = 1 Then
                strWhe = "(isnull(isqmth,0)=1)"
            ElseIf cmbFW.SelectedIndex = 2 Then
                strWhe = "(isnull(isqmth,0)=0)"
            Else
                strWhe = ""
            End If
            edtForm.Buildwhe += returnStr(strWhe.Trim = "", "", " and (" & strWhe & ")")
        End If
        ' udDept values 1 to 5 pick the matching suffixed view and anything else picks the base
        ' view; tvData_AfterSelect reads MGRDTAB for its FROM clause, but replaces it with the
        ' base view in department mode.
        If udDept.Value = 1 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY1"
        ElseIf udDept.Value = 2 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY2"
        ElseIf udDept.Value = 3 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY3"
        ElseIf udDept.Value = 4 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY4"
        ElseIf udDept.Value = 5 Then
            myhashTab("MGRDTAB") = "vtbyssysxmyebY5"
        Else
            myhashTab("MGRDTAB") = "vtbyssysxmyebY"
        End If
        ' Buildord is appended straight after the WHERE text in tvData_AfterSelect, so a non-empty
        ' value must carry its own leading space and ORDER BY keyword.
        edtForm.Buildord = myhashTab("ORDERPX")        '排序
        Return True
    End Function
    Friend Overrides Function oRefresh() As Boolean
        ' Refresh only re-runs the Load handler: the dates go back to today and the period combos
        ' are refilled; the grid is not requeried here.
        BudgetStatusForm_Load(Nothing, Nothing)
        Return True
    End Function
    '打印部分，在此方法内不能有view相关实体
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        ' Both report names and their localized file titles are assigned before the base print
        ' call; the intStart argument is not used and the base always receives 10.
        edtForm.repNam1 = "repYsall"
        edtForm.repfileNam1 = readValue("预算执行状况管控表(格式一)", ShowTyp)
        edtForm.repNam2 = "repYsall1"
        edtForm.repfileNam2 = readValue("预算执行状况对比表(格式二)", ShowTyp)
        MyBase.oPrtData(10)
        ' An empty report name left after the base call falls back to repYsall.
        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYsall", edtForm.PrintRepName.Trim)
        pubStrTmp3 = ""
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)  '公司名称，在" where ..."的地方可加限制条件，例如分公司的名称等
        pubShareHash("prtp2") = pubEmpNam               '本次打印操作员姓名
        pubShareHash("prtp3") = readValue("受控", ShowTyp)               '表头右边"受控" "处理级别" "电子文件"等
        Return True
    End Function
    Friend Overrides Function oDelData() As Boolean
        ' Returns False without touching any data.
        Return False
    End Function
    Friend Overrides Function oSavData() As Boolean
        ' Nothing is sent when the master table is empty; the table is looked up by the MASTTAB
        ' name held in myhashTab.
        If edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Rows.Count > 0 Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).GetChanges()
            ' With ContinueUpdateOnError off, the first row that fails to update raises an
            ' exception and stops the update. The totals row from addCount was accepted as
            ' unchanged, so the adapter does not send it.
            edtForm.MainAdpt.ContinueUpdateOnError = False
            edtForm.MainAdpt.Update(edtForm.Mainds, myhashTab("MASTTAB").ToString.Trim)
        End If
        Return True
    End Function

    Private Sub dgvView_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellValueChanged
        Try
            ' Edits to DAT01, DAT02 or DAT05 copy those values into DAT03, DAT04 and DAT06, and a
            ' blank source becomes "0". Writes to DAT03, DAT04 and DAT06 do not re-enter this
            ' branch, because those columns are not in the name test.
            If dgvView.Columns(e.ColumnIndex).Name = "DAT01" Or dgvView.Columns(e.ColumnIndex).Name = "DAT02" Or dgvView.Columns(e.ColumnIndex).Name = "DAT05" Then
                If dgvView.Rows(e.RowIndex).Cells("DAT01").Value.ToString.Trim = "" Then
                    dgvView.Rows(e.RowIndex).Cells("DAT03").Value = "0"
                Else
                    dgvView.Rows(e.RowIndex).Cells("DAT03").Value = dgvView.Rows(e.RowIndex).Cells("DAT01").Value
                End If
                If dgvView.Rows(e.RowIndex).Cells("DAT02").Value.ToString.Trim = "" Then
                    dgvView.Rows(e.RowIndex).Cells("DAT04").Value = "0"
                Else
                    dgvView.Rows(e.RowIndex).Cells("DAT04").Value = dgvView.Rows(e.RowIndex).Cells("DAT02").Value
                End If
                If dgvView.Rows(e.RowIndex).Cells("DAT05").Value.ToString.Trim = "" Then
                    ' Writing "0" into DAT05 raises CellValueChanged again for DAT05; on that pass
                    ' the value is no longer blank, so "0" is copied into DAT06.
                    dgvView.Rows(e.RowIndex).Cells("DAT05").Value = "0"
                Else
                    dgvView.Rows(e.RowIndex).Cells("DAT06").Value = dgvView.Rows(e.RowIndex).Cells("DAT05").Value
                End If
            End If
        Catch ex As Exception
            ' A Nothing cell value makes .ToString throw, and any error cancels the pending grid
            ' edit instead of propagating.
            dgvView.CancelEdit()
        End Try
    End Sub
#End Region

#Region "按钮触发事件"
    '加载默认界面
    Private Sub BudgetStatusForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' The department tree is loaded when the form is first shown: the roots come first, and
        ' children are read only if at least one node exists.
        ReadNode(tvData.Nodes, 0, "vdepartments")
        If tvData.GetNodeCount(True) > 0 Then
            ReadChild(tvData.Nodes, 0, "vdepartments")
            If tvData.TopNode IsNot Nothing Then
                tvData.TopNode.Expand()
            End If
        End If
        ' The order of these three items matters: oInitData maps SelectedIndex 1 and 2 to the
        ' isqmth filters and treats 0 as no filter.
        Me.cmbFW.Items.Add(readValue("全部", ShowTyp))
        Me.cmbFW.Items.Add(readValue("部门预算", ShowTyp))
        Me.cmbFW.Items.Add(readValue("个体预算", ShowTyp))
        Me.cmbFW.SelectedIndex = 0
        ' The grid merges repeated values in these three columns; the totals row gets a blank EXP2
        ' and an empty KMMC for these merge columns.
        Me.dgvView.MergeColumnNames.Add("EXP1")
        Me.dgvView.MergeColumnNames.Add("EXP2")
        Me.dgvView.MergeColumnNames.Add("KMMC")
        Me.lbSYSBH.Visible = False
        Me.Button1.Enabled = False
        Me.btnAdd.Enabled = False
        Me.Button2.Enabled = False
        Me.chkDat.Enabled = False
        ' From here on, errors in the remaining setup lines are silently skipped; the statements
        ' above are not covered.
        On Error Resume Next
        Me.dgvView.DefaultCellStyle.ForeColor = Color.Black
        Me.lbSYSBH.Visible = False
        Me.SubjectRadioButton.Visible = True
        Me.DeptRadioButton.Visible = True
        ' The sub-period spinners stay hidden until a period kind chosen in cmbFZHS raises their
        ' maximum above 1.
        Me.Num1.Visible = False
        Me.Num2.Visible = False
        Me.pnlTree.SendToBack()
        Me.Panel2.SendToBack()
        ' A totals row is appended only if the master table already holds rows.
        Call addCount()
    End Sub
    '加载条件
    Private Sub BudgetStatusForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Both date pickers start at today and display only the year, which becomes the first part
        ' of the period bounds in oInitData.
        Me.dat1.Value = Date.Today
        Me.dat2.Value = Date.Today
        Me.dat1.CustomFormat = "yyyy"
        Me.dat2.CustomFormat = "yyyy"
        ' Guarded so that repeated loads through oRefresh do not add a second blank operator.
        If Not Me.cmbBB.Items.Contains("") Then Me.cmbBB.Items.Add("")
        Me.dgvView.isMergeModel = True
        ' Both period combos are cleared before they are refilled, because oRefresh calls this
        ' handler again.
        Me.cmbFZHS.Items.Clear()
        Me.cmbFZHS1.Items.Clear()
        ' VAL goes into cmbFZHS and MEMO into cmbFZHS1 from the same row, so both lists keep the
        ' same index order; cmbFZHS_SelectedIndexChanged relies on this when it copies
        ' SelectedIndex across.
        ExecSQL("select VAL,MEMO from tbsystyp where kind=N'预算账期'", True, pubRead1, True, pubComm1)
        While pubRead1.Read
            Me.cmbFZHS.Items.Add(readValue(pubRead1.GetValue(0), ShowTyp))
            Me.cmbFZHS1.Items.Add(readValue(pubRead1.GetValue(1), ShowTyp))
        End While
        ' A blank entry is appended at the same position in both lists, so choosing it keeps the
        ' indexes aligned and clears the period filter.
        Me.cmbFZHS1.Items.Add(readValue("", ShowTyp))
        Me.cmbFZHS.Items.Add(readValue("", ShowTyp))
    End Sub
#End Region

#Region "方法"
    '新增"合计"行
    Private Sub addCount()
        ' An empty result stays empty, so no lone totals row ever appears.
        If Not Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString).Rows.Count > 0 Then   '没有行就不加
            Exit Sub
        End If
        ' Any column missing from the master table makes its assignment fail silently, and the
        ' remaining columns are still filled.
        On Error Resume Next
        Dim NewRow As DataRow = Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).NewRow
        NewRow("EXP1") = readValue("合计", ShowTyp)
        NewRow("EXP2") = " "
        NewRow("TYPID") = 0
        NewRow("EXP3") = 0
        NewRow("SYSBH") = 0
        NewRow("PSYSBH") = 0
        NewRow("EXP3") = 0
        ' The KMBH marker "∑" and the localized 合计 label in EXP1 identify the totals row in the
        ' grid.
        NewRow("KMBH") = "∑"
        NewRow("KMMC") = ""
        NewRow("DWRATE") = "0"
        NewRow("DWRATE1") = ""
        NewRow("ISQMTH") = 0
        NewRow("MEMO") = ""
        NewRow("TYPBH") = ""
        NewRow("TYPNAM") = ""
        NewRow("JDBH") = 1
        NewRow("TMP5") = 0
        NewRow("SHJG") = 0
        NewRow("HSWB") = ""
        ' Each total comes from DataTable.Compute("sum(col)") over the rows present before this
        ' row is added; when readValue gives "" (for example, no non-null values), "0" is stored.
        NewRow("DAT02") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT02)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT02)", "")))
        NewRow("DAT11") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT11)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT11)", "")))
        NewRow("DAT12") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT12)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT12)", "")))
        NewRow("DAT92") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT92)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT92)", "")))
        NewRow("DAT01") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT01)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT01)", "")))
        NewRow("DAT13") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT13)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT13)", "")))
        NewRow("DAT14") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT14)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT14)", "")))
        NewRow("DAT91") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT91)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT91)", "")))
        NewRow("DAT05") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT05)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT05)", "")))
        NewRow("DAT15") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT15)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT15)", "")))
        NewRow("DAT16") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT16)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT16)", "")))
        NewRow("DAT93") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT93)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT93)", "")))
        NewRow("DAT03") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT03)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT03)", "")))
        NewRow("DAT04") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT04)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT04)", "")))
        NewRow("DAT06") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT06)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(DAT06)", "")))
        NewRow("WGZJE") = IIf(readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(WGZJE)", "")) = "", "0", readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Compute("sum(WGZJE)", "")))
        ' AcceptChanges right after Add marks the row as unchanged, so a later adapter Update in
        ' oSavData does not try to insert it.
        Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim()).Rows.Add(NewRow)
        NewRow.AcceptChanges()
    End Sub
#End Region

#Region "事件"
    ''' <summary>
    ''' Appends the totals row to whatever the master table holds when the button is clicked.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Call addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        Call addCount()
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter in the keyword box does the same as the search buttons: it appends the totals row.
        If e.KeyCode = Keys.Enter Then
            addCount()
        End If
    End Sub

    Private Sub dgvHint_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        ' Grids with fewer than two rows are skipped, which covers an empty grid.
        If dgvView.Rows.Count < 2 Then
            Exit Sub
        End If
        If Not dgvView.Rows(e.RowIndex).Cells("DAT02") Is Nothing And Not dgvView.Rows(e.RowIndex).Cells("DAT11") Is Nothing And Not dgvView.Rows(e.RowIndex).Cells("DAT12") Is Nothing Then
            ' The style is applied to every cell of the row, so the whole row turns pink when
            ' DAT12 exceeds DAT02 + DAT11; e.g. DAT02=100, DAT11=20, DAT12=130 gives 130 > 120, so
            ' the row is highlighted. Null values count as 0.
            If cellNum(dgvView.Rows(e.RowIndex).Cells("DAT12").Value) > (cellNum(dgvView.Rows(e.RowIndex).Cells("DAT02").Value) + cellNum(dgvView.Rows(e.RowIndex).Cells("DAT11").Value)) Then
                e.CellStyle.BackColor = Color.Pink  '行背景色突出：超预算。
            End If
        End If
    End Sub

    Private Function cellNum(ByVal v As Object) As Decimal
        ' Nothing and DBNull become 0; any other value goes through CDec, which throws on text
        ' that is not numeric, such as "".
        If v Is Nothing OrElse IsDBNull(v) Then Return 0D
        Return CDec(v)
    End Function

    Private Sub chkHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide.Click
        ' The tree panel is visible exactly when chkHide is checked.
        Me.pnlTree.Visible = Me.chkHide.Checked
    End Sub

    Private Sub tvData_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If Not tvData.SelectedNode Is Nothing Then
            Dim strNodeLev As Integer
            Dim Klev As Integer
            ' strNodeLev is 0 for a leaf; otherwise it is the level of the node's last child minus
            ' the node's own level. Only values up to 1 go on to requery.
            If tvData.SelectedNode.GetNodeCount(True) <= 0 Then strNodeLev = 0 Else If tvData.SelectedNode.LastNode IsNot Nothing Then strNodeLev = tvData.SelectedNode.LastNode.Level - tvData.SelectedNode.Level Else strNodeLev = 2
            If strNodeLev <= 1 Then
                ' The node text is expected to start with "[code]"; without a "]" the Substring
                ' call throws.
                Klev = tvData.SelectedNode.Text.IndexOf("]")
                Dim Str1, Str2, Str3 As String
                Str1 = tvData.SelectedNode.Text.Substring(1, Klev - 1).Trim
                ' Str2 is appended right after a literal "0", so an id "15" gives "typid=015",
                ' which SQL reads as 15, and an empty id gives "typid=0".
                Str2 = readValue(ParseBH(tvData.SelectedNode.Tag, True), "")
                If DeptRadioButton.Checked = True Then
                    ' In department mode an id of "0" means no restriction; otherwise rows match
                    ' on typid when isqmth is 0 and on dat07n when isqmth is 1.
                    Str3 = IIf(Str2 = "0", "(1=1)", "( (( (typid=0" & Str2 & ") ) and (isnull(isqmth,0)=0)) or ((isnull(dat07n,0)=0" & Str2 & ") and (isnull(isqmth,0)=1)) )")
                Else
                    ' In subject mode a root matches rows whose exp3 is any tbyssyskm sysbh of
                    ' that kind, a level-1 node matches exp3 exactly, and deeper levels match
                    ' nothing.
                    If tvData.SelectedNode.Level = 0 Then
                        Str3 = "(isnull(exp3,0) in (select sysbh from tbyssyskm where typid=0" & Str2 & "))"
                    ElseIf tvData.SelectedNode.Level = 1 Then
                        Str3 = "(isnull(exp3,0)=0" & Str2 & ")"
                    Else
                        Str3 = "(1=2)"
                    End If
                End If
                ' oInitData is called first, so Buildwhe and MGRDTAB reflect the current controls
                ' before the SQL is assembled; department mode then forces the base view.
                If oInitData() Then
                    If DeptRadioButton.Checked = True Then
                        myhashTab("MGRDTAB") = "vtbyssysxmyebY"
                    End If

                    pubStrTmp2 = " where " & Str3
                    pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB")
                    pubStrTmp2 += returnStr(edtForm.Limitwhe = "", "", " and (" & edtForm.Limitwhe & ")")
                    pubStrTmp2 += returnStr(edtForm.Buildwhe.ToString.Trim = "", "", " and (" & edtForm.Buildwhe.ToString.Trim & ")")
                    pubStrTmp2 = " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString.Trim = "", "sysbh", myhashTab("MASTKEY").ToString.Trim) & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
                    ' The ORDER BY text from Buildord is appended last, after the outer WHERE.
                    edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 + pubStrTmp2 + edtForm.Buildord
                    ' The placeholders are substituted as text; both @EmpNo and @EmpNO are handled
                    ' because String.Replace is case-sensitive.
                    edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
                    edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNO", pubEmpNo)
                    edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
                    edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
                    edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
                    edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepId", pubDepId)
                    ' The table is cleared first so the fill replaces the old rows instead of
                    ' adding to them.
                    edtForm.Mainds.Tables.Item(myhashTab("MASTTAB")).Clear()
                    ' When ISBILL is "T" the table stays empty and no totals row is added.
                    If myhashTab("ISBILL") <> "T" Then
                        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
                        Call addCount()
                    End If
                    If chkFormat.Checked Then
                        dgvView.AutoResizeRows()
                        dgvView.AutoResizeColumns()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub cmbFZHS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFZHS.SelectedIndexChanged
        ' The copied index works because both combos were filled from the same rows in the same
        ' order. "J" allows sub-periods 1 to 4, "Y" allows 1 to 12, and anything else allows 1,
        ' which hides the spinners.
        Me.cmbFZHS1.SelectedIndex = Me.cmbFZHS.SelectedIndex
        If Me.cmbFZHS1.Text = "J" Then
            Num1.Maximum = 4
            Num2.Maximum = 4
        ElseIf Me.cmbFZHS1.Text = "Y" Then
            Num1.Maximum = 12
            Num2.Maximum = 12
        Else
            Num1.Maximum = 1
            Num2.Maximum = 1
        End If
        Num1.Visible = If(Num1.Maximum > 1, True, False)
        Num2.Visible = If(Num2.Maximum > 1, True, False)
        ' A non-blank period kind turns the period filter on and enables the year pickers; a blank
        ' one turns both off.
        chkDat.Checked = If(Me.cmbFZHS.Text.Trim = "", False, True)
        dat1.Enabled = If(Me.chkDat.Checked = True, True, False)
        dat2.Enabled = If(Me.chkDat.Checked = True, True, False)
        ' Setting Checked in code does not raise Click, so the handler is called directly to
        ' reapply the spinner limits.
        chkDat_Click(Me.chkDat, e)
    End Sub
    ''' <summary>
    ''' Unchecking collapses both maximums to 1, which hides the spinners. Lowering Maximum below
    ''' the current Value also pulls NumericUpDown.Value down to the new maximum.
    ''' </summary>
    Private Sub chkDat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDat.Click
        Num1.Enabled = chkDat.Checked
        Num2.Enabled = chkDat.Checked
        If chkDat.Checked = False Then
            Num1.Maximum = 1
            Num2.Maximum = 1
        Else
            If Me.cmbFZHS1.Text = "J" Then
                Num1.Maximum = 4
                Num2.Maximum = 4
            ElseIf Me.cmbFZHS1.Text = "Y" Then
                Num1.Maximum = 12
                Num2.Maximum = 12
            Else
                Num1.Maximum = 1
                Num2.Maximum = 1
            End If
        End If
        Num1.Visible = If(Num1.Maximum > 1, True, False)
        Num2.Visible = If(Num2.Maximum > 1, True, False)
    End Sub

    Private Sub rbBM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubjectRadioButton.Click, DeptRadioButton.Click
        Dim trn As TreeNode
        ' Switching tree mode forces the tree panel visible before the nodes are rebuilt.
        Me.chkHide.Checked = True
        chkHide_Click(Me.chkHide, e)
        Me.tvData.Nodes.Clear()
        Dim Str As String
        If Me.DeptRadioButton.Checked = True Then
            ReadNode(tvData.Nodes, 0, "vdepartments", "")
            If tvData.GetNodeCount(True) > 0 Then
                ReadChild(tvData.Nodes, 0, "vdepartments")
            End If
            If tvData.TopNode IsNot Nothing Then
                tvData.TopNode.Expand()
            End If
        Else
            ' In subject mode only the kinds referenced by tbyssyskm.typid are loaded as roots.
            ' The children of each root are read using its parsed id, and an empty id becomes -1.
            ReadNode(tvData.Nodes, 0, "vtbyskind", "((sysbh in (select typid from tbyssyskm)))")
            For Each trn In tvData.Nodes
                trn.ImageIndex = 0
                Str = readValue(ParseBH(trn.Tag, True), "")
                Str = IIf(Str = "", "-1", Str)
                ReadChild(tvData.Nodes, CInt(Str), "vtbyskind_")
            Next
            If tvData.TopNode IsNot Nothing Then
                tvData.TopNode.Expand()
            End If
        End If
    End Sub

    Private Sub btnCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click
        ' The grouped report reuses the last WHERE text from edtForm, so that text must begin with
        ' its own "where" keyword. A null value, or one containing "—" after its first character,
        ' runs the report unfiltered.
        pubStrTmp2 = edtForm.Lastwhe
        If pubStrTmp2 Is Nothing Then
            pubStrTmp2 = ""
            pubStrTmp1 = ""
        ElseIf readValue(pubStrTmp2, "").IndexOf("—") > 0 Then
            pubStrTmp2 = ""
            pubStrTmp1 = ""
        Else
            pubStrTmp1 = pubStrTmp2
        End If
        Dim sql As String
        Dim sql1 As String
        sql = "select sysbh from vTbyssysxmyebY " + pubStrTmp2
        ' Rows are grouped by the subject's px1 and KMMC. KM is the subject name whose kmbh equals
        ' px1, or '' when there is none, and every amount column is summed with nulls counted as
        ' 0.
        sql1 = "select isnull((select kmmc from tbyssyskm where kmbh=b.px1),'') KM,a.KMMC,"
        sql1 = sql1 & "sum(isnull(a.DAT01,0)) DAT01,sum(isnull(a.DAT02,0)) DAT02,sum(isnull(a.DAT05,0)) DAT05,"
        sql1 = sql1 & "sum(isnull(a.DAT11,0)) DAT11,sum(isnull(a.DAT12,0)) DAT12,sum(isnull(a.DAT13,0)) DAT13,"
        sql1 = sql1 & "sum(isnull(a.DAT14,0)) DAT14,sum(isnull(a.DAT15,0)) DAT15,sum(isnull(a.DAT16,0)) DAT16,"
        sql1 = sql1 & "sum(isnull(a.DAT91,0)) DAT91,sum(isnull(a.DAT92,0)) DAT92,sum(isnull(a.DAT93,0)) DAT93,"
        sql1 = sql1 & "sum(isnull(a.WGZJE,0)) WGZJE from vTbyssysxmyebY a inner join tbyssyskm b on isnull(a.exp3,0)=isnull(b.sysbh,0) where (a.sysbh in (" & sql & ")) "
        ' Unless pubEmpTrant is "1", only rows whose KMMC or TYPNAM equals the user's department
        ' name are kept; single quotes in the name are doubled to keep the literal intact.
        If Not pubEmpTrant = "1" Then
            sql1 = sql1 + " and ((a.KMMC=N'" + Replace(pubDepNam, "'", "''") + "') or (isnull(a.TYPNAM,N'')=N'" + Replace(pubDepNam, "'", "''") + "')) "
        End If
        sql1 = sql1 & "group by b.px1,a.KMMC "
        sql1 = sql1 & "order by b.px1,a.KMMC"
        ' The grouped SQL replaces the filter in pubStrTmp2, while pubStrTmp1 keeps the original
        ' WHERE text before the dialog opens.
        pubStrTmp2 = sql1
        ' The dialog is modal and is disposed once it closes.
        Dim Frm As Form = New ufrmYsgroup()
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub txtBWB_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtBWB.KeyPress
        ' Only digits, one ".", one "-" and backspace get through. The minus sign may land
        ' anywhere, so text such as "1-2" can be typed; oInitData then fails to parse it and drops
        ' the amount filter.
        If e.KeyChar.ToString.Trim = "." And CType(sender, TextBox).Text.IndexOf(".") >= 0 Then
            e.Handled = True
        ElseIf e.KeyChar.ToString.Trim = "-" And CType(sender, TextBox).Text.IndexOf("-") >= 0 Then
            e.Handled = True
        ElseIf IsNumeric(e.KeyChar) Or e.KeyChar.ToString.Trim = "." Or e.KeyChar = vbBack Or e.KeyChar.ToString.Trim = "-" Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub udDept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udDept.Click
        '更新部门表
        Dim intCount As Integer = 0
        Dim Str As String = ""

        ' The rebuild runs only when this lookup returns a non-blank value, which needs tbysdept
        ' to have a row with ISUP=1 or no rows at all; a blank result leaves tbysdept untouched.
        Str = readValue(getFieldValue("TBCWPARAM", "NAMSTR", " where exists(select ITEMID from tbysdept where isnull(ISUP,0)=1) or (not exists(select ITEMID from tbysdept))"), "")
        If Not Str = "" Then
            ' The table is wiped and reseeded with one self row per department (SYSID = SUBID),
            ' with LEV taken from 部門級別 and all flags set to 0.
            Str = "delete from tbysdept"
            Str = Str + ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select SYSID A,SYSID B,isnull(部門級別,0) LEV,0,0,0,0,0,0,0,0 from departments"
            ExecSQL(Str, False, pubRead2, True, pubComm2)
            Str = "select SYSID,SUBID,LEV,ISUP from tbysdept order by isnull(LEV,0)"
            pubComm2.CommandText = Str
            ' adtMain's select command is swapped to load tbDept into DsMain and then put back,
            ' because oInitData hands the same adapter to edtForm as its main adapter.
            Dim adt As SqlOleDb.OleDbCommand
            adt = adtMain.SelectCommand
            adtMain.SelectCommand = pubComm2
            If Not Me.DsMain.Tables.Item("tbDept") Is Nothing Then
                Me.DsMain.Tables.Item("tbDept").Clear()
            End If
            adtMain.Fill(DsMain, "tbDept")
            adtMain.SelectCommand = adt
            ' For each department, in LEV order, tmp is reset, its direct children are inserted
            ' with tmp=1, and each further statement adds the children of the previous tier (tmp 2
            ' to 6). All of these rows carry the current department as SYSID, so descendants up to
            ' six tiers below are linked to it.
            For Each dsrw As DataRow In DsMain.Tables.Item("tbDept").Rows
                Str = "update tbysdept set tmp=0"
                ExecSQL(Str, False, pubRead1, True, pubComm1)
                Str = "insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select PREID A,SYSID B,isnull(部門級別,0) C,0 D,1 E,0,0,0,0,0,0 from departments where preid" & "=0" & dsrw("SYSID").ToString.Trim & " and sysid<>0" & dsrw("SYSID").ToString.Trim
                Str += ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & dsrw("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,2,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=1)) "
                Str += ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & dsrw("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,3,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=2)) "
                Str += ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & dsrw("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,4,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=3)) "
                Str += ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & dsrw("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,5,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=4)) "
                Str += ";insert into tbysdept (SYSID,SUBID,LEV,ISUP,TMP,C0,C1,C2,C3,C4,C5) select 0" & dsrw("SYSID").ToString.Trim & " A,SYSID B,isnull(部門級別,0) C,0,6,0,0,0,0,0,0 from departments where (preid in (select SUBID from tbysdept where tmp=5)) "
                ' The self row then gets C0=0, and C1 to C5 hold the department itself when its
                ' LEV is at most that level. Otherwise they hold the ancestor at that level found
                ' among the rows that list it as SUBID; e.g. a LEV 3 department under a level-1
                ' department 2 gets C1=2 and C3=itself.
                Str += ";update tbysdept set C0=0 where SYSID=0" & dsrw("SYSID").ToString.Trim & " and SUBID=0" & dsrw("SYSID").ToString.Trim
                Str += ";update tbysdept set C1=(case when isnull(lev,0)<=1 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=1)) and sysid<>subid and subid=0" & dsrw("SYSID").ToString.Trim & "),0) end) where SYSID=0" & dsrw("SYSID").ToString.Trim & " and SUBID=0" & dsrw("SYSID").ToString.Trim
                Str += ";update tbysdept set C2=(case when isnull(lev,0)<=2 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=2)) and sysid<>subid and subid=0" & dsrw("SYSID").ToString.Trim & "),0) end) where SYSID=0" & dsrw("SYSID").ToString.Trim & " and SUBID=0" & dsrw("SYSID").ToString.Trim
                Str += ";update tbysdept set C3=(case when isnull(lev,0)<=3 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=3)) and sysid<>subid and subid=0" & dsrw("SYSID").ToString.Trim & "),0) end) where SYSID=0" & dsrw("SYSID").ToString.Trim & " and SUBID=0" & dsrw("SYSID").ToString.Trim
                Str += ";update tbysdept set C4=(case when isnull(lev,0)<=4 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=4)) and sysid<>subid and subid=0" & dsrw("SYSID").ToString.Trim & "),0) end) where SYSID=0" & dsrw("SYSID").ToString.Trim & " and SUBID=0" & dsrw("SYSID").ToString.Trim
                Str += ";update tbysdept set C5=(case when isnull(lev,0)<=5 then SYSID else isnull((select top 1 sysid from tbysdept where (sysid in (select sysid from tbysdept where sysid=subid and isnull(lev,0)=5)) and sysid<>subid and subid=0" & dsrw("SYSID").ToString.Trim & "),0) end) where SYSID=0" & dsrw("SYSID").ToString.Trim & " and SUBID=0" & dsrw("SYSID").ToString.Trim
                ExecSQL(Str, False, pubRead1, True, pubComm1)
            Next
        End If
    End Sub

#End Region

End Class
