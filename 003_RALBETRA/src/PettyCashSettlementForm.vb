''' <summary>
''' Lists petty-cash accounts in dgvView, filtered through a department or account-type tree and
''' closed by a computed totals row, and lists the clicked account's settlement slips in dgvJSD.
''' oInitData prepares filter and order text, tvData_AfterSelect builds the master SELECT and fills
''' MASTTAB, and addCount appends the totals row. A row click or btn0–btn3 rewrites adpMain's query
''' against vTbysjsd and refills DGRDDET1, with strNumber carrying the browsed month between btn1
''' and btn2 clicks. After the ufrmAdduser or ufrmBill dialog, the master table is cleared, refilled
''' and totalled again; several actions first compare the row's YER with the year and month in
''' tbcwparam.
''' </summary>
Public Class PettyCashSettlementForm
    ''' <summary>
    ''' Month offset from the selected row's month: set to 0 by a row click, btn0 and btn3, lowered
    ''' by btn1 and raised by btn2.
    ''' </summary>
    Dim intNumber As Integer = 0
    ''' <summary>
    ''' Month shown in the detail grid, as a yyyyMM string. btn1 and btn2 slice it at positions 0–3
    ''' for the year and 4–5 for the month, so it must hold at least six characters before either is
    ''' clicked.
    ''' </summary>
    Dim strNumber As String = ""
    Dim strDefsel As String = ""
    ''' <summary>
    ''' Prepares the filter pieces for edtForm. Buildwhe starts as (1=1) so every later clause can
    ''' be joined with " and " without checking whether it comes first. Returns True in every path.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean '初始化表单
        edtForm.FormKind = 1 '预设为多选一表单
        edtForm.MultiChkBox = False '是否要多选一表单选中checkbox;
        edtForm.PrintRepName = "repYszh1"
        ' Every master refill in this form runs through edtForm.MainAdpt into edtForm.Mainds,
        ' which are set to these two objects here.
        edtForm.MainAdpt = Me.adtMain
        edtForm.Mainds = Me.DsMain
        edtForm.Mainsel = "*"
        Dim bufstr As String = ""
        '生成主窗体的过滤条件
        edtForm.Buildwhe = "(1=1)" '生成主表的过滤条件
        ' Keyword search: for each of ZD1 to ZD5 that names a column, a fragment " or (column like
        ' N…)" is built around %text% passed through AddYh. Unconfigured slots add nothing, so the
        ' search spans only the configured columns.
        If TextBox1.Text.Trim <> "" Then
            bufstr &= returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            bufstr &= returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            bufstr &= returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            bufstr &= returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            bufstr &= returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Every fragment begins with " or", so dropping the first three characters strips the
            ' leading connector: " or (A like …) or (B like …)" becomes " (A like …) or (B like
            ' …)".
            If bufstr.Trim <> "" Then bufstr = bufstr.Substring(3, bufstr.Length - 3)
        End If
        ' The OR group is wrapped in its own parentheses so it binds as one term after " and ".
        ' With an empty box or no configured columns, nothing is added.
        edtForm.Buildwhe += returnStr(bufstr.Trim = "", "", " and (" & bufstr & ")")
        ' Reset so the keyword text is not appended a second time by the date step below.
        bufstr = ""
        ' The date range applies only when chkDat is ticked and MASTDAT names a column. SQL
        ' BETWEEN includes both ends, and dat1 and dat2 pass through AddYh in the same mode as the
        ' keyword pattern.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            bufstr = "(" & myhashTab("MASTDAT").ToString.Trim & " between "
            bufstr &= AddYh(dat1.Text, 3) & " and "
            bufstr &= AddYh(dat2.Text, 3) & ")"
        End If
        edtForm.Buildwhe += returnStr(bufstr.Trim = "", "", " and (" & bufstr & ")") '生成查询条件子句
        ' tvData_AfterSelect appends Buildord directly after the WHERE text, so the configured
        ' ORDERPX value must carry its own leading space and ORDER BY.
        edtForm.Buildord = myhashTab("ORDERPX")
        Return True
    End Function
    ''' <summary>
    ''' Only reruns the Load handler, which switches merge mode on; no data is fetched again here.
    ''' </summary>
    Friend Overrides Function oRefresh() As Boolean
        PettyCashSettlementForm_Load(Nothing, Nothing)
        Return True
    End Function
    ''' <summary>
    ''' The report names and their localized titles are set before the base call so the base sees
    ''' them. The base is called with 10 whatever intStart is.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        edtForm.repNam1 = "repYszh1"
        edtForm.repfileNam1 = readValue("(备用金)借(还)款状况一览表", ShowTyp) '这个是用于单据打印：打印单据主表（通常是第一联）
        edtForm.repNam2 = "repYszh2"
        edtForm.repfileNam2 = readValue("(备用金)报(核)销状况一览表", ShowTyp)
        MyBase.oPrtData(10)
        ' Falls back to repYszh1 if the print name is blank after the base call.
        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYszh1", edtForm.PrintRepName.Trim)
        pubStrTmp3 = ""
        ' pubStrTmp3 is a shared scratch string. It assembles the period label as year value,
        ' localized year word, month value and localized month word, taken from the tbcwparam keys
        ' ysnownian and ysnowyue, and is emptied again once copied into prtp3.
        pubStrTmp3 = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "") & readValue("年", ShowTyp)
        pubStrTmp3 &= readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "") & readValue("月", ShowTyp)
        ' Print parameters prtp1 to prtp3 carry the company name from tbsystyp, the logged-in
        ' employee name and the period label.
        pubShareHash("prtp1") = readValue(getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), ShowTyp)
        pubShareHash("prtp2") = pubEmpNam
        pubShareHash("prtp3") = pubStrTmp3
        pubStrTmp3 = ""
        Return True
    End Function
    ''' <summary>
    ''' Returns False in every case; no rows are deleted from this form.
    ''' </summary>
    Friend Overrides Function oDelData() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Saving on this form changes the selected account through ufrmAdduser in mode 1. A grid of
    ''' one row holds only the totals row, so it is rejected as empty. An ITEMID at or below zero
    ''' marks the totals row, which addCount creates with ITEMID 0. Returns False in every path,
    ''' including after a confirmed dialog.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean

        '变更账户
        If Me.dgvView.Rows.Count <= 1 Then
            MessageBox.Show(readValue("表格无内容！", ShowTyp))
            Return False
        End If
        If dgvView.CurrentRow IsNot Nothing Then
            If dgvView.CurrentRow.Cells("ITEMID").Value <= 0 Then
                MessageBox.Show(readValue("请在表格中点击要变更的账户！", ShowTyp))
                Return False
            End If
        End If
        '检查当前账户的月份是否为数据库最后更新的月份。
        Dim bufstr1 As String = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        ' Staleness check: the year and month values from tbcwparam are joined and stripped of
        ' spaces, giving a yyyyMM string that must equal the row's YER. A row loaded before
        ' another user moved the period forward fails, and the user is told to query again.
        bufstr1 &= readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        If readValue(dgvView.CurrentRow.Cells("YER").Value, "") <> bufstr1.Replace(" ", "") Then
            MessageBox.Show(readValue("刚才其他用户更新了数据，请点击[查询]按钮刷新后再试！", ShowTyp))
            Return False
        End If
        ' Mode 1 with the row's ITEMID and YER. Mode 0 opens an account (btnAdd) and mode 2 closes
        ' one (Button2).
        Dim dlgT As ufrmAdduser = New ufrmAdduser
        dlgT.vISNEW = 1
        dlgT.vITEMID = dgvView.CurrentRow.Cells("ITEMID").Value
        dlgT.vMONTH = dgvView.CurrentRow.Cells("YER").Value
        If dlgT.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Clearing before Fill keeps rows from doubling and removes the old totals row. Fill
            ' reuses the adapter's last SELECT, so the current tree filter stays, and addCount
            ' then appends fresh totals.
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).clear()
            edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
            If dgvView.RowCount > 0 Then addCount()
        End If
        Return False
    End Function
    ''' <summary>
    ''' One-time setup after the form is shown. It builds the department tree, adjusts the generated
    ''' update SQL, loads and configures the detail grid, adds grouped headers, and wires handlers
    ''' that keep both grids' titles in step.
    ''' </summary>
    Private Sub PettyCashSettlementForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        tvData.Nodes.Clear()
        ' The mode radio buttons appear only when the form's Tag is "250110"; tvData_AfterSelect
        ' uses the same test to decide how to read node tags.
        rbBM.Visible = readValue(Me.Tag, "") = "250110"
        rbKM.Visible = readValue(Me.Tag, "") = "250110"
        rbKM.Text = readValue("账户", ShowTyp)
        ' ReadChild runs only when ReadNode produced at least one node, and the top node is
        ' expanded so the first level shows.
        ReadNode(tvData.Nodes, 0, "vdepartments", "")
        If tvData.GetNodeCount(True) > 0 Then
            ReadChild(tvData.Nodes, 0, "vdepartments")
            If tvData.TopNode IsNot Nothing Then tvData.TopNode.Expand()
        End If
        ' String.Replace is case-sensitive, so both spellings of the table name are rewritten to
        ' tbyssysxm. "(SHJG" becomes "(0" in the update text as well.
        edtForm.MainAdpt.UpdateCommand.CommandText = edtForm.MainAdpt.UpdateCommand.CommandText.Replace("TBCWSYSXM", "tbyssysxm")
        edtForm.MainAdpt.UpdateCommand.CommandText = edtForm.MainAdpt.UpdateCommand.CommandText.Replace("tbcwsysxm", "tbyssysxm")
        edtForm.MainAdpt.UpdateCommand.CommandText = edtForm.MainAdpt.UpdateCommand.CommandText.Replace("(SHJG", "(0")
        edtForm.MainAdpt.UpdateCommand.CommandText = edtForm.MainAdpt.UpdateCommand.CommandText.Replace("(SHJG", "(0")
        ' EXP2 and KMMC are registered as merge columns; isMergeModel, which turns merging on, is
        ' set in the Load handler.
        dgvView.MergeColumnNames.Add("EXP2")
        dgvView.MergeColumnNames.Add("KMMC")
        ' Shows the first sysbh found in tbyssysxm, or "0" when the table returns nothing.
        lbSYSBH.Text = readValue(getFieldValue("tbyssysxm", "top 1 sysbh", "where 1=1"), "")
        lbSYSBH.Text = IIf(lbSYSBH.Text = "", "0", lbSYSBH.Text)

        '初始化明细表。
        Dim nowyuefen As String = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        Dim strNian As String = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        ' The detail grid binds to the same DataSet as the master. DataMember is set only after
        ' Fill, so the DGRDDET1 table exists by then, and the grid's Tag keeps that table name.
        dgvJSD.DataSource = edtForm.Mainds
        adpMain.SelectCommand.Connection = pubConn
        dgvJSD.Tag = myhashTab("DGRDDET1").ToString.Trim
        ' Before any account is picked, the detail grid lists slips with LEFTDAY 1 and CFGH null
        ' or 0. Later queries append the account value straight after "=0", so "=0" & "37" reads
        ' as =037, which SQL compares as 37, and a blank value becomes "0", giving =00.
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysjsd WHERE ISNULL(LEFTDAY,0)=1 "
        adpMain.SelectCommand.CommandText &= "AND ISNULL(CFGH,0)=0"
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        dgvJSD.DataMember = myhashTab("DGRDDET1").ToString.Trim
        ' The T19 and T20 settings reach initGridColumns as booleans that are True unless the
        ' setting equals "1".
        initGridColumns(myhashTab("BH"), myhashTab("DGRDDET1"), dgvJSD, pubEmpNo, edtForm.MultiChkBox, myhashTab("DGRDDET1"), myhashTab("T19") <> "1", myhashTab("T20") <> "1", True)
        ' An unbound button column ZF is added after the generated columns. dgvJSD_CellClick acts
        ' only on clicks in a DataGridViewButtonColumn, so this column is the void trigger.
        dgvJSD.Columns.Add(New DataGridViewButtonColumn With {.Name = "ZF", .HeaderText = readValue("作废", ShowTyp), .Text = .HeaderText, .UseColumnTextForButtonValue = True})
        dgvJSD.DefaultCellStyle.ForeColor = Color.Black
        dgvView.DefaultCellStyle.ForeColor = Color.Black

        ' Spans cover fixed column positions: master blocks 4–8, 9–13, 14–18 and 19–23, and detail
        ' blocks 6–7 and 8–10. Reordering columns in the grid configuration shifts them under the
        ' wrong headers.
        dgvView.AddSpanHeader(4, 5, "本月借款与还款")
        dgvView.AddSpanHeader(9, 5, "本年借款与还款")
        dgvView.AddSpanHeader(14, 5, "本月报销与支出")
        dgvView.AddSpanHeader(19, 5, "本年报销与支出")
        dgvJSD.AddSpanHeader(6, 2, "结算前余额")
        dgvJSD.AddSpanHeader(8, 3, "本次结算额")
        Button5.Enabled = False
        Button6.Enabled = False
        pnlHint.SendToBack()
        tvData.SendToBack()
        ' Totals are appended to whatever master rows are loaded when the form first appears;
        ' addCount does nothing if the grid is empty.
        addCount()
        ' Row numbering and data-error capture for dgvJSD are attached in code here rather than
        ' with Handles.
        AddHandler dgvJSD.RowPostPaint, AddressOf RowPostPaint '添加行号
        AddHandler dgvJSD.DataError, AddressOf grdDataError '捕获错误
        '添加下面的事件句柄，能实现时同步滚动和改变宽度。
        AddHandler dgvView.Scroll, AddressOf dgvRefreshTitle
        AddHandler dgvView.ColumnWidthChanged, AddressOf ChangedColumnWidth
        AddHandler dgvJSD.Scroll, AddressOf dgvRefreshTitle
        AddHandler dgvJSD.ColumnWidthChanged, AddressOf ChangedColumnWidth

        ' The taller, resizable header leaves room for the two-level span titles added above.
        dgvJSD.ColumnHeadersHeight = 40 '调大列标题
        dgvJSD.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        dgvView.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
    End Sub
    ''' <summary>
    ''' Only switches merge mode on for both grids; oRefresh calls this handler directly with
    ''' Nothing arguments.
    ''' </summary>
    Private Sub PettyCashSettlementForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        dgvJSD.isMergeModel = True
        dgvView.isMergeModel = True
    End Sub
    ''' <summary>
    ''' Appends a totals row to the master table. Identity fields get neutral values, and ITEMID 0
    ''' is what the other handlers test to spot this row. Each amount column gets the sum over rows
    ''' whose HSTYP is not 'A', and an empty sum is stored as "0". Each Compute runs twice, once for
    ''' the empty test and once for the value.
    ''' </summary>
    Private Sub addCount()
        ' No totals row is added when the grid has no rows.
        If Not (dgvView.RowCount > 0) Then
            Exit Sub
        End If
        Dim selRow As DataRow
        selRow = edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow
        ' Worked example: with DAT11 of 100 and 50 on two rows of HSTYP 'B' and 30 on a row of
        ' HSTYP 'A', the totals row gets DAT11 = 150.
        selRow("ITEMID") = "0"
        selRow("YER") = ""
        selRow("BMID") = "0"
        selRow("BMNAM") = readValue("合计", ShowTyp)
        selRow("EMPID") = "0"
        selRow("EMPNAM") = "∑"
        selRow("HSTYPNAM") = ""
        selRow("HSTYP") = ""
        selRow("PYER") = ""
        selRow("NYER") = ""
        selRow("N") = "0"
        selRow("Y") = "0"
        ' Compute's filter keeps type-A rows out of the sum. The IIf stores "0" when readValue
        ' yields an empty string for the sum.
        selRow("DAT11") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11)", "(HSTYP<>'A')"), ""))
        selRow("DAT12") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT12)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT12)", "(HSTYP<>'A')"), ""))
        selRow("DAT13") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT13)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT13)", "(HSTYP<>'A')"), ""))
        selRow("DAT14") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT14)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT14)", "(HSTYP<>'A')"), ""))
        selRow("DAT11234") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11234)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11234)", "(HSTYP<>'A')"), ""))
        selRow("DAT15") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15)", "(HSTYP<>'A')"), ""))
        selRow("DAT16") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT16)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT16)", "(HSTYP<>'A')"), ""))
        selRow("DAT17") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT17)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT17)", "(HSTYP<>'A')"), ""))
        selRow("DAT18") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT18)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT18)", "(HSTYP<>'A')"), ""))
        selRow("DAT15678") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15678)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15678)", "(HSTYP<>'A')"), ""))
        selRow("DAT21") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21)", "(HSTYP<>'A')"), ""))
        selRow("DAT22") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT22)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT22)", "(HSTYP<>'A')"), ""))
        selRow("DAT23") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT23)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT23)", "(HSTYP<>'A')"), ""))
        selRow("DAT24") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT24)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT24)", "(HSTYP<>'A')"), ""))
        selRow("DAT21234") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21234)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21234)", "(HSTYP<>'A')"), ""))
        selRow("DAT25") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25)", "(HSTYP<>'A')"), ""))
        selRow("DAT26") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT26)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT26)", "(HSTYP<>'A')"), ""))
        selRow("DAT27") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT27)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT27)", "(HSTYP<>'A')"), ""))
        selRow("DAT28") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT28)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT28)", "(HSTYP<>'A')"), ""))
        selRow("DAT25678") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25678)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25678)", "(HSTYP<>'A')"), ""))
        selRow("DAT31") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", "(HSTYP<>'A')"), ""))
        selRow("DAT32") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", "(HSTYP<>'A')"), ""))
        selRow("DAT33") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", "(HSTYP<>'A')"), ""))
        selRow("DAT34") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT34)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT34)", "(HSTYP<>'A')"), ""))
        selRow("DAT35") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT35)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT35)", "(HSTYP<>'A')"), ""))
        selRow("DAT36") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT36)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT36)", "(HSTYP<>'A')"), ""))
        selRow("DAT37") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT37)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT37)", "(HSTYP<>'A')"), ""))
        selRow("DAT38") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT38)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT38)", "(HSTYP<>'A')"), ""))
        ' E1 to E5 are totalled with the same type-A exclusion.
        selRow("E1") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E1)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E1)", "(HSTYP<>'A')"), ""))
        selRow("E2") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E2)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E2)", "(HSTYP<>'A')"), ""))
        selRow("E3") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E3)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E3)", "(HSTYP<>'A')"), ""))
        selRow("E4") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E4)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E4)", "(HSTYP<>'A')"), ""))
        selRow("E5") = IIf(readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E5)", "(HSTYP<>'A')"), "") = "", "0", readValue(edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E5)", "(HSTYP<>'A')"), ""))
        ' The row goes to the end of the table, which is why dgvHint_CellFormatting skips the last
        ' grid row.
        edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Add(selRow)
    End Sub
    ''' <summary>
    ''' Only appends a totals row; no query is run in this handler.
    ''' </summary>
    Private Sub btnFind_Click(sender As System.Object, e As System.EventArgs) Handles btnFind.Click
        addCount()
    End Sub
    Private Sub btnAdvance_Click(sender As System.Object, e As System.EventArgs) Handles btnAdvance.Click
        addCount()
    End Sub
    ''' <summary>
    ''' Pressing Enter in the keyword box behaves like btnFind.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            addCount()
        End If
    End Sub
    '---------------------------------------------------------------
    '其他方法
    '---------------------------------------------------------------
    Private Sub dgvHint_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        ' Skips grids that hold just the totals row, and skips the last row, which addCount adds
        ' as the totals row.
        If dgvView.Rows.Count < 2 Or e.RowIndex = dgvView.RowCount - 1 Then Exit Sub
        If dgvView.Rows(e.RowIndex).Cells("HSTYP") IsNot Nothing And dgvView.Rows(e.RowIndex).Cells("DAT11234") IsNot Nothing And dgvView.Rows(e.RowIndex).Cells("DAT21234") IsNot Nothing Then
            ' Pink and read-only wins when DAT21234 is positive on a row not of type A. Only
            ' otherwise does a positive DAT11234 give sky blue, so a row with both values positive
            ' is pink.
            If dgvView.Rows(e.RowIndex).Cells("DAT21234").Value > 0 And dgvView.Rows(e.RowIndex).Cells("HSTYP").Value <> "A" Then '不能靠值，比如出纳账户也会结为0。
                e.CellStyle.BackColor = Color.Pink
                dgvView.Rows(e.RowIndex).ReadOnly = True
            ElseIf dgvView.Rows(e.RowIndex).Cells("DAT11234").Value > 0 Then
                e.CellStyle.BackColor = Color.SkyBlue
            End If
        End If
    End Sub
    ''' <summary>
    ''' A slip whose SHZT holds the voided status text is painted khaki and made read-only.
    ''' </summary>
    Private Sub dgvJSD_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvJSD.CellFormatting
        If dgvJSD.Rows.Count < 1 Then Exit Sub
        If dgvJSD.Rows(e.RowIndex).Cells("SHZT") IsNot Nothing Then
            If dgvJSD.Rows(e.RowIndex).Cells("SHZT").Value = "已作废" Then
                e.CellStyle.BackColor = Color.Khaki
                dgvJSD.Rows(e.RowIndex).ReadOnly = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The tree and the hint panel are shown or hidden together with chkHide.
    ''' </summary>
    Private Sub chkHide_Click(sender As System.Object, e As System.EventArgs) Handles chkHide.Click
        tvData.Visible = chkHide.Checked
        pnlHint.Visible = chkHide.Checked
    End Sub
    ''' <summary>
    ''' Rebuilds the master query when a tree node is picked. The node's condition is applied to
    ''' SEARCHTABNAM, and the matches are mapped to master rows through a key.
    ''' </summary>
    Private Sub tvData_AfterSelect(sender As System.Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        '选择结点后，创建查询条件
        Dim k As Integer
        Dim hstypstr As String
        Dim nodebh As String

        If tvData.SelectedNode IsNot Nothing Then
            ' The node text starts with a bracketed code. With "]" at k, Substring(1, k - 1) takes
            ' what sits between the brackets, so "[B]label" gives "B". Without the Tag test below,
            ' that text is used as the condition as it stands.
            k = tvData.SelectedNode.Text.IndexOf("]")
            hstypstr = tvData.SelectedNode.Text.Substring(1, k - 1).Trim
            ' With Tag "250110", the condition comes from the node Tag through ParseBH instead. In
            ' department mode, nodebh "0" means all rows and anything else yields (BMID=0…), so
            ' "12" gives BMID=012, compared as 12. In account mode, the root takes all rows,
            ' level-1 nodes 1, 2 and 3 select HSTYP A, B and C as built in rbBM_Click, and any
            ' other node gets (1=2), which matches nothing.
            If readValue(Me.Tag, "") = "250110" Then
                nodebh = readValue(ParseBH(tvData.SelectedNode.Tag, True), "")
                If rbBM.Checked Then
                    hstypstr = IIf(nodebh = "0", "(1=1)", "(BMID=0" & nodebh & ")")
                Else
                    If tvData.SelectedNode.Level = 0 Then
                        hstypstr = "(1=1)"
                    ElseIf tvData.SelectedNode.Level = 1 And nodebh = 1 Then
                        hstypstr = "(isnull(HSTYP,0)='A')"
                    ElseIf tvData.SelectedNode.Level = 1 And nodebh = 2 Then
                        hstypstr = "(isnull(HSTYP,0)='B')"
                    ElseIf tvData.SelectedNode.Level = 1 And nodebh = 3 Then
                        hstypstr = "(isnull(HSTYP,0)='C')"
                    Else
                        hstypstr = "(1=2)"
                    End If
                End If
            End If
            ' oInitData runs first so Buildord is current before it is appended to the SELECT.
            If oInitData() Then
                pubStrTmp2 = " where " & hstypstr
                pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from "
                pubStrTmp1 = pubStrTmp1 & myhashTab("MGRDTAB")
                pubStrTmp2 = pubStrTmp2 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
                ' Result shape: " where (1=1) and KEY in (select CODENAM from SEARCHTABNAM where
                ' <node condition> [and Limitwhe])". KEY is MASTKEY, or sysbh when MASTKEY is
                ' blank, and Buildord follows.
                pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString.Trim <> "", " where (1=1) and " & myhashTab("MASTKEY").ToString.Trim, " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString.Trim = "", "sysbh", myhashTab("MASTKEY").ToString.Trim)) & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
                edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 & pubStrTmp2 & edtForm.Buildord
                ' Session placeholders are substituted into the SQL text. Replace is
                ' case-sensitive, hence both @EmpNo and @EmpNO.
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNO", pubEmpNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepId", pubDepId)
                ' The old rows, the totals row included, are cleared before the fill.
                edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
                ' When ISBILL is "T", the table stays empty and no totals row is added.
                If myhashTab("ISBILL") <> "T" Then
                    edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
                    addCount()
                End If
                ' Rows and columns are auto-sized only when chkFormat is ticked.
                If chkFormat.Checked Then
                    dgvView.AutoResizeRows()
                    dgvView.AutoResizeColumns()
                End If
            End If
        End If
    End Sub
    '界面菜单的click事件
    Private Sub rbBM_Click(sender As System.Object, e As System.EventArgs) Handles rbKM.Click, rbBM.Click
        ' Shared by both mode radio buttons: forces the tree visible and rebuilds it as the
        ' department tree or as a fixed account-type tree. chkHide_Click is called by hand because
        ' setting Checked in code does not raise Click.
        chkHide.Checked = True
        chkHide_Click(chkHide, e)
        tvData.Nodes.Clear()
        If rbBM.Checked Then
            ReadNode(tvData.Nodes, 0, "vdepartments", "")
            If tvData.GetNodeCount(True) > 0 Then
                ReadChild(tvData.Nodes, 0, "vdepartments")
                If tvData.TopNode IsNot Nothing Then tvData.TopNode.Expand()
            End If
        Else
            Dim searchNode As TreeNode
            ' Node text keeps the "[code]" prefix that tvData_AfterSelect slices, and the Tags
            ' "00" to "03" are what it passes to ParseBH. Add(1, …) uses the (key, text) overload,
            ' so the keys become "1", "2" and "3".
            searchNode = tvData.Nodes.Add(readValue("[0]账户", ShowTyp)) '添加跟结点
            searchNode.Tag = "00"
            searchNode.Nodes.Add(1, readValue("[A]出纳备用金账户", ShowTyp)).Tag = "01"
            searchNode.Nodes.Add(2, readValue("[B]定额备用金账户", ShowTyp)).Tag = "02"
            searchNode.Nodes.Add(3, readValue("[C]临时备用金账户", ShowTyp)).Tag = "03"
            If tvData.TopNode IsNot Nothing Then tvData.TopNode.Expand()
        End If
    End Sub
    ''' <summary>
    ''' Opens a new account through ufrmAdduser in mode 0 with no month. The master is refilled and
    ''' totalled again only when the dialog returns OK.
    ''' </summary>
    Private Sub btnAdd_Click(sender As System.Object, e As System.EventArgs) Handles btnAdd.Click
        '开户
        Dim dlgT As ufrmAdduser = New ufrmAdduser
        dlgT.vISNEW = 0
        dlgT.vMONTH = ""
        If dlgT.ShowDialog() = Windows.Forms.DialogResult.OK Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).clear()
            edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
            If dgvView.RowCount > 0 Then addCount()
        End If
    End Sub
    ''' <summary>
    ''' Closes the selected account through ufrmAdduser in mode 2. It refuses when only the totals
    ''' row exists, when the totals row is selected, when FREOK shows the account already closed, or
    ''' when DAT11234 or DAT21234 is still above zero.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        '销户
        If Me.dgvView.Rows.Count <= 1 Then
            MessageBox.Show(readValue("表格无内容！", ShowTyp))
            Exit Sub
        End If
        If dgvView.CurrentRow IsNot Nothing Then
            If dgvView.CurrentRow.Cells("ITEMID").Value <= 0 Then
                MessageBox.Show(readValue("这是合计行！请在表格中点击要变更账户的表格行。", ShowTyp))
                Exit Sub
            ElseIf dgvView.CurrentRow.Cells("FREOK").Value Then
                MessageBox.Show(readValue("此账户已销户，不可对同一账户重复注销！", ShowTyp))
                Exit Sub
            ElseIf dgvView.CurrentRow.Cells("DAT11234").Value > 0 Then
                MessageBox.Show(readValue("此账户不可注销！因其借款尚未全部结清。", ShowTyp))
                Exit Sub
            ElseIf dgvView.CurrentRow.Cells("DAT21234").Value > 0 Then
                MessageBox.Show(readValue("此账户不可注销！因其报销尚未全部结清。", ShowTyp))
                Exit Sub
            End If
        End If
        Dim dlgT As ufrmAdduser = New ufrmAdduser
        dlgT.vISNEW = 2
        dlgT.vITEMID = dgvView.CurrentRow.Cells("ITEMID").Value
        dlgT.vMONTH = dgvView.CurrentRow.Cells("YER").Value
        If dlgT.ShowDialog() = Windows.Forms.DialogResult.OK Then
            edtForm.Mainds.Tables(myhashTab("MASTTAB")).clear()
            edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
            If dgvView.RowCount > 0 Then addCount()
        End If
    End Sub
    ''' <summary>
    ''' Adds a settlement slip to the selected account through ufrmBill in mode 0, passing E3 as the
    ''' account number, ITEMID, SYSBH 0 and the row's month. Besides the empty-grid and totals-row
    ''' guards, a closed account (FREOK) is refused. A type-A account only gets a warning, and the
    ''' code carries on to the month check.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click

        '添加还款与报销结算单 (原：出纳账户计提)
        If Me.dgvView.Rows.Count <= 1 Then
            MessageBox.Show(readValue("表格无内容！", ShowTyp))
            Exit Sub
        End If
        If dgvView.CurrentRow IsNot Nothing Then
            If dgvView.CurrentRow.Cells("ITEMID").Value <= 0 Then
                MessageBox.Show(readValue("这是合计行！请在表格中点击要操作的账户名称。", ShowTyp))
                Exit Sub
            ElseIf dgvView.CurrentRow.Cells("FREOK").Value Then
                MessageBox.Show(readValue("此账户已销户！", ShowTyp))
                Exit Sub
            ElseIf readValue(dgvView.CurrentRow.Cells("HSTYP").Value, "") = "A" Then
                MessageBox.Show(readValue("警告:禁止直接对出纳账户作还款或报销支付操作！", ShowTyp))
            End If
        End If
        '检查当前账户的月份是否为数据库最后更新的月份。
        Dim bufstr1 As String = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        ' Same yyyyMM staleness check as oSavData: the row's YER must match tbcwparam's current
        ' year and month.
        bufstr1 &= readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        If readValue(dgvView.CurrentRow.Cells("YER").Value, "") <> bufstr1.Replace(" ", "") Then
            MessageBox.Show(readValue("其他用户更新了数据，请点击[查询]按钮刷新后再试！", ShowTyp))
            Exit Sub
        End If
        Dim dlgT As ufrmBill = New ufrmBill
        dlgT.vISNEW = 0
        dlgT.vZHID = dgvView.CurrentRow.Cells("E3").Value '把账户的账户编号传给弹出的窗体
        dlgT.vITEMID = dgvView.CurrentRow.Cells("ITEMID").Value
        dlgT.vSYSBH = 0
        dlgT.vMONTH = dgvView.CurrentRow.Cells("YER").Value
        ' The dialog result is not read; both grids are reloaded whether or not a slip was saved.
        dlgT.ShowDialog()
        ' dgvView_CellClick does not use its event argument, so it is called with Nothing to
        ' reload the slips for the current row; btn0 to btn2 are then switched off.
        dgvView_CellClick(dgvView, Nothing) '强制生成dgvjsd表格内容。
        btn0.Enabled = False
        btn1.Enabled = False
        btn2.Enabled = False
        ' The master is cleared, refilled with the existing query and totalled again, as after the
        ' account dialogs.
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).clear()
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        If dgvView.RowCount > 0 Then addCount()
    End Sub
    ''' <summary>
    ''' Loads the clicked account's slips for the row's month into DGRDDET1 and resets month
    ''' browsing to that row. The detail table is cleared before the null checks, so a click with no
    ''' current row leaves it empty.
    ''' </summary>
    Private Sub dgvView_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellClick
        btn0.Enabled = (dgvView.CurrentRow Is Nothing)
        btn1.Enabled = (dgvView.CurrentRow Is Nothing)
        btn2.Enabled = (dgvView.CurrentRow Is Nothing)
        If edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) IsNot Nothing Then edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).Clear()
        If dgvView.CurrentRow Is Nothing Or dgvView.CurrentCell Is Nothing Then Exit Sub
        ' strNumber starts from the row's YER, the base that btn1 and btn2 step from.
        intNumber = 0
        strNumber = readValue(dgvView.CurrentRow.Cells("YER").Value, "")
        Dim isempnoExpression As String = readValue(dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        ' A blank E3ITEM becomes "0". That completes the CFGH test as =00 and keeps the month
        ' buttons disabled below.
        isempnoExpression = IIf(isempnoExpression = "", "0", isempnoExpression)
        Dim adpb As SqlOleDb.OleDbCommand
        ' The text is reset to the base query on each click so earlier appends do not pile up.
        ' adpb refers to the same command object, so appending through it changes adpMain's query.
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysjsd WHERE ISNULL(LEFTDAY,0)=1 "
        ' Type-A accounts see every slip of the month regardless of CFGH. Others see only slips
        ' whose CFGH equals the number formed by "0" followed by E3ITEM.
        If readValue(dgvView.CurrentRow.Cells("HSTYP").Value, "") = "A" Then
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & "AND YER=" & AddYh(readValue(dgvView.CurrentRow.Cells("YER").Value, ""), 3)
        Else
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & "AND ISNULL(CFGH,0)=0" & isempnoExpression & " AND YER=" & AddYh(readValue(dgvView.CurrentRow.Cells("YER").Value, ""), 3)
        End If
        adpMain.SelectCommand.CommandText = adpMain.SelectCommand.CommandText & " ORDER BY DJNO DESC" '结算期的降序排列
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        dgvView.Refresh()
        ' The month buttons are enabled only when a row is current and E3ITEM was not blank.
        btn0.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn1.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn2.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn3.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        ' The flat button marks the active view: btn0 for the row's month, btn1 for earlier
        ' months, btn2 for later months and btn3 for all months.
        btn0.FlatStyle = FlatStyle.Flat
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Standard
    End Sub
    ''' <summary>
    ''' Voids a slip when its ZF button is clicked. Header clicks (column index below zero) and
    ''' non-button columns are ignored. The slip must belong to tbcwparam's current year and month,
    ''' and SHJG must be true, since a false SHJG marks a slip already voided.
    ''' </summary>
    Private Sub dgvJSD_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvJSD.CellClick
        '作废
        Dim bufexp As String = ""
        If dgvJSD.CurrentRow Is Nothing Or dgvJSD.CurrentCell Is Nothing Or e.ColumnIndex < 0 Then Exit Sub
        If dgvJSD.Columns(e.ColumnIndex).GetType.Name <> "DataGridViewButtonColumn" Then Exit Sub
        bufexp = readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        bufexp &= readValue(getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        If readValue(dgvJSD.CurrentRow.Cells("YER").Value, "") <> bufexp.Replace(" ", "") Then
            MessageBox.Show(readValue("非本月的结算单不允许作废！", ShowTyp))
            Exit Sub
        End If
        If Not dgvJSD.CurrentRow.Cells("SHJG").Value Then
            MessageBox.Show(readValue("已作废的结算单不允许操作！", ShowTyp))
            Exit Sub
        End If
        ' ufrmBill in mode 1 receives the slip's CFGH as both vZHID and vITEMID, plus its SYSBH
        ' and YER.
        Dim dlgT As ufrmBill = New ufrmBill
        dlgT.vISNEW = 1
        dlgT.vZHID = dgvJSD.CurrentRow.Cells("CFGH").Value
        dlgT.vITEMID = dgvJSD.CurrentRow.Cells("CFGH").Value
        dlgT.vSYSBH = dgvJSD.CurrentRow.Cells("SYSBH").Value
        dlgT.vMONTH = dgvJSD.CurrentRow.Cells("YER").Value
        dlgT.ShowDialog()
        ' btn0_Click reloads the current row's month in the detail grid; then the master is
        ' refilled and totalled again.
        btn0_Click(btn0, e)
        edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
        edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
        If dgvView.RowCount > 0 Then addCount()
    End Sub
    '选择月份
    Private Sub btn1_Click(sender As System.Object, e As System.EventArgs) Handles btn1.Click
        ' Steps the browsed month back by one. January rolls to December of the previous year, so
        ' the month "01" becomes the year minus one followed by "12". Otherwise the month drops by
        ' one and is padded by prefixing "00" and keeping the last two characters: "03" gives 2,
        ' "002", then "02", and "11" gives 10, "0010", then "10".
        Dim isempnoExpression As String
        If edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) IsNot Nothing Then edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).Clear()
        If dgvView.CurrentRow Is Nothing Then Exit Sub
        Dim yuefen As String
        yuefen = strNumber
        If yuefen.Substring(4, 2) = "01" Then
            ' Assigning the Integer year to a String converts it to text before "12" is added.
            yuefen = Convert.ToInt32(yuefen.Substring(0, 4)) - 1
            yuefen = yuefen.ToString.Trim + "12"
            yuefen = yuefen.Replace(" ", "")
        Else
            Dim strTem As String = "00"
            Dim iTemp As Integer = Convert.ToInt32(yuefen.Substring(4, 2)) - 1
            Dim bhStr As String = strTem & iTemp.ToString.Trim
            bhStr = bhStr.Replace(" ", "") '去除空格 
            bhStr = bhStr.Substring(bhStr.Length - 2, 2)
            yuefen = yuefen.Substring(0, 4).ToString.Trim & bhStr
            yuefen = yuefen.Replace(" ", "") '去除空格
        End If
        ' The offset and the month are both stored so the next btn1 or btn2 click continues from
        ' here.
        intNumber -= 1
        strNumber = yuefen
        isempnoExpression = readValue(dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        isempnoExpression = IIf(isempnoExpression = "", "0", isempnoExpression)
        Dim adpb As SqlOleDb.OleDbCommand
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysjsd WHERE ISNULL(LEFTDAY,0)=1 "
        ' Same query shape as dgvView_CellClick, but filtered on the stepped month yuefen instead
        ' of the row's YER.
        If readValue(dgvView.CurrentRow.Cells("HSTYP").Value, "") = "A" Then
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & "AND YER=" & AddYh(readValue(yuefen, ""), 3)
        Else
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & "AND ISNULL(CFGH,0)=0" & isempnoExpression & " AND YER=" & AddYh(readValue(yuefen, ""), 3)
        End If
        adpMain.SelectCommand.CommandText = adpMain.SelectCommand.CommandText & " ORDER BY DJNO DESC" '结算期的降序排列
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        dgvView.Refresh()
        btn0.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn1.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn2.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn3.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn0.FlatStyle = FlatStyle.Standard
        btn1.FlatStyle = FlatStyle.Flat
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Standard

    End Sub
    ''' <summary>
    ''' Steps the browsed month forward by one. December rolls to January of the next year.
    ''' Otherwise the month rises by one and is padded to two digits: "09" gives 10, "0010", then
    ''' "10", and "04" gives "05".
    ''' </summary>
    Private Sub btn2_Click(sender As System.Object, e As System.EventArgs) Handles btn2.Click
        Dim isempnoExpression As String
        If edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) IsNot Nothing Then edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).Clear()
        If dgvView.CurrentRow Is Nothing Then Exit Sub
        Dim yuefen As String
        yuefen = strNumber
        If yuefen.Substring(4, 2) = "12" Then
            yuefen = Convert.ToInt32(yuefen.Substring(0, 4)) + 1
            yuefen = yuefen.ToString.Trim + "01"
            yuefen = yuefen.Replace(" ", "")
        Else
            Dim strTem As String = "00"
            Dim iTemp As Integer = Convert.ToInt32(yuefen.Substring(4, 2)) + 1
            Dim bhStr As String = strTem & iTemp.ToString.Trim
            bhStr = bhStr.Replace(" ", "") '去除空格
            bhStr = bhStr.Substring(bhStr.Length - 2, 2)
            yuefen = yuefen.Substring(0, 4).ToString.Trim & bhStr
            yuefen = yuefen.Replace(" ", "")
        End If
        ' Raises the offset and stores the new month so a further btn1 or btn2 click steps from
        ' it.
        intNumber += 1
        strNumber = yuefen
        isempnoExpression = readValue(dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        isempnoExpression = IIf(isempnoExpression = "", "0", isempnoExpression)
        Dim adpb As SqlOleDb.OleDbCommand
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysjsd WHERE ISNULL(LEFTDAY,0)=1 "
        If readValue(dgvView.CurrentRow.Cells("HSTYP").Value, "") = "A" Then
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & " AND YER=" & AddYh(readValue(yuefen, ""), 3)
        Else
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & " AND ISNULL(CFGH,0)=0" & isempnoExpression & " AND YER=" & AddYh(readValue(yuefen, ""), 3)
        End If
        adpMain.SelectCommand.CommandText = adpMain.SelectCommand.CommandText & " ORDER BY DJNO DESC " '结算期的降序排列
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        dgvView.Refresh()
        btn0.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn1.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn2.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn3.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn0.FlatStyle = FlatStyle.Standard
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Flat
        btn3.FlatStyle = FlatStyle.Standard
    End Sub
    ''' <summary>
    ''' Returns the detail grid to the row's own month and resets intNumber and strNumber as a row
    ''' click does, with the same type-A and CFGH rules.
    ''' </summary>
    Private Sub btn0_Click(sender As System.Object, e As System.EventArgs) Handles btn0.Click
        '选择月份
        Dim isempnoExpression As String
        If edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) IsNot Nothing Then edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).Clear()
        If dgvView.CurrentRow Is Nothing Then Exit Sub
        intNumber = 0
        strNumber = readValue(dgvView.CurrentRow.Cells("YER").Value, "")
        isempnoExpression = readValue(dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        isempnoExpression = IIf(isempnoExpression = "", "0", isempnoExpression)
        Dim adpb As SqlOleDb.OleDbCommand
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysjsd WHERE ISNULL(LEFTDAY,0)=1 "
        If readValue(dgvView.CurrentRow.Cells("HSTYP").Value, "") = "A" Then
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & "AND YER=" & AddYh(readValue(dgvView.CurrentRow.Cells("YER").Value, ""), 3)
        Else
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & "AND ISNULL(CFGH,0)=0" & isempnoExpression & " AND YER=" & AddYh(readValue(dgvView.CurrentRow.Cells("YER").Value, ""), 3)
        End If
        adpMain.SelectCommand.CommandText = adpMain.SelectCommand.CommandText & " ORDER BY DJNO DESC " '结算期的降序排列
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        dgvView.Refresh()
        btn0.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn1.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn2.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn3.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn0.FlatStyle = FlatStyle.Flat
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Standard
    End Sub
    ''' <summary>
    ''' Lists slips of every month. Type-A accounts get all slips with LEFTDAY 1, and other accounts
    ''' only those matching the account's CFGH. A message is shown when no master row is current.
    ''' </summary>
    Private Sub btn3_Click(sender As System.Object, e As System.EventArgs) Handles btn3.Click
        Dim isempnoExpression As String
        If edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) IsNot Nothing Then edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).Clear()
        If dgvView.CurrentRow Is Nothing Then
            MsgBox(readValue("请在右上表格中点击账户名称！", ShowTyp))
            Exit Sub
        End If
        intNumber = 0
        ' strNumber is reset to the row's month, so btn1 or btn2 after this view steps from that
        ' month.
        strNumber = readValue(dgvView.CurrentRow.Cells("YER").Value, "")
        isempnoExpression = readValue(dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        isempnoExpression = IIf(isempnoExpression = "", "0", isempnoExpression)
        Dim adpb As SqlOleDb.OleDbCommand
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysjsd WHERE ISNULL(LEFTDAY,0)=1 "
        If readValue(dgvView.CurrentRow.Cells("HSTYP").Value, "") = "A" Then
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & " AND (1=1) "
        Else
            adpb = adpMain.SelectCommand
            adpb.CommandText = adpb.CommandText & "AND ISNULL(CFGH,0)=0" & isempnoExpression
        End If
        adpMain.SelectCommand.CommandText = adpMain.SelectCommand.CommandText & " ORDER BY DJNO DESC " '结算期的降序排列
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        dgvView.Refresh()
        btn0.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn1.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn2.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn3.Enabled = Not (dgvView.CurrentRow Is Nothing) And (isempnoExpression <> "0")
        btn0.FlatStyle = FlatStyle.Standard
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Flat
    End Sub

End Class
