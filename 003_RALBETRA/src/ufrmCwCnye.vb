' Shows a main grid of accounts with an appended totals row, plus three detail grids that are
' filled for the selected row and month. Filtering runs through tvData_AfterSelect: it calls
' oInitData for filter and table settings, composes the main SELECT, refills the main table and
' calls addCount. oSavData, btnAdd_Click and Button2_Click each open ufrmAdduser with vISNEW 1, 0
' or 2, then clear, refill and re-total the same way. dgvView_CellClick and btn0 to btn3 share
' strNumber as the month sent to spYsdetail before the three detail views are read.
' ufrmCwCnye_Shown must run first, because it creates the empty detail tables and attaches the
' grid handlers.
Imports JalsaVio
Public Class ufrmCwCnye
    ''' <summary>
    ''' Stays 0 until the first oInitData call finishes. From the second call on, oInitData points
    ''' MGRDTAB and SEARCHTABNAM at vTbysmoneyye1, so the first query uses whatever those entries
    ''' held before.
    ''' </summary>
    Dim intFlag As Integer = 0
    ''' <summary>
    ''' Month offset from the selected row's YER. dgvView_CellClick, btn0 and btn3 reset it to 0,
    ''' each btn1 click subtracts 1 and each btn2 click adds 1.
    ''' </summary>
    Dim intNumber As Integer = 0
    Dim strNumber As String = ""
    Dim strDefsel As String = ""
    ''' <summary>
    ''' Configures the edit form for the main grid and rebuilds Buildwhe from the search text and
    ''' the date range. It always returns True, and tvData_AfterSelect builds its query only after
    ''' this call.
    ''' </summary>
    Friend Overrides Function oInitData() As Boolean
        edtForm.FormKind = 1
        edtForm.MultiChkBox = False
        edtForm.PrintRepName = "repYszh1"

        edtForm.MainAdpt = Me.adtMain
        edtForm.Mainds = Me.DsMain
        edtForm.Mainsel = "*"
        Dim pblStr As String = ""

        ' Buildwhe starts as (1=1), so each later piece can be appended with a leading " and "
        ' whether or not earlier pieces were added.
        edtForm.Buildwhe = "(1=1)"
        If TextBox1.Text.Trim <> "" Then
            ' Each of ZD1 to ZD5 that names a column adds " or (column like N…)", using the search
            ' text wrapped in % and passed through AddYh. Empty entries add nothing, so zero to
            ' five conditions may result.
            pblStr = pblStr & sysUtils.returnStr(myhashTab("ZD1").ToString.Trim <> "", " or (" & myhashTab("ZD1").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            pblStr = pblStr & sysUtils.returnStr(myhashTab("ZD2").ToString.Trim <> "", " or (" & myhashTab("ZD2").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            pblStr = pblStr & sysUtils.returnStr(myhashTab("ZD3").ToString.Trim <> "", " or (" & myhashTab("ZD3").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            pblStr = pblStr & sysUtils.returnStr(myhashTab("ZD4").ToString.Trim <> "", " or (" & myhashTab("ZD4").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            pblStr = pblStr & sysUtils.returnStr(myhashTab("ZD5").ToString.Trim <> "", " or (" & myhashTab("ZD5").ToString.Trim & " like N" & AddYh("%" & TextBox1.Text.Trim & "%", 3) & ")", "")
            ' Substring(3) drops the first " or" and leaves " (…)". Example: ZD1 = A and ZD3 = C
            ' give " (A like …) or (C like …)", and the next step appends " and ( (A like …) or (C
            ' like …))" after (1=1).
            If pblStr.Trim <> "" Then pblStr = pblStr.Substring(3, pblStr.Length - 3)
        End If
        edtForm.Buildwhe += sysUtils.returnStr(pblStr.Trim = "", "", " and (" & pblStr & ")")

        pblStr = ""
        ' The period condition is added only when chkDat is checked and MASTDAT names a column.
        ' The Text of dat1 and dat2, shown as yyyyMM, goes through AddYh into the between bounds.
        If chkDat.Checked And myhashTab("MASTDAT").ToString <> "" Then
            pblStr = "(" & myhashTab("MASTDAT").ToString.Trim & " between " & AddYh(dat1.Text, 3) & " and "
            pblStr += AddYh(dat2.Text, 3) & ")"
        End If

        edtForm.Buildwhe += sysUtils.returnStr(pblStr.Trim = "", "", " and (" & pblStr & ")")
        ' Buildord comes from ORDERPX. tvData_AfterSelect appends it verbatim right after the
        ' composed WHERE text.
        edtForm.Buildord = myhashTab("ORDERPX")

        ' Rewrites the shared myhashTab entries, so every later query in tvData_AfterSelect reads
        ' vTbysmoneyye1 in both the outer SELECT and the IN subquery.
        If intFlag = 1 Then
            myhashTab("MGRDTAB") = "vTbysmoneyye1"
            myhashTab("SEARCHTABNAM") = "vTbysmoneyye1"
        End If
        intFlag = 1

        Return True
    End Function

    ''' <summary>
    ''' Only reruns the Load handler, which switches the four grids to merge mode. No data is
    ''' requeried here.
    ''' </summary>
    Friend Overrides Function oRefresh() As Boolean
        Me.ufrmCwCnye_Load(Nothing, Nothing)

        Return True
    End Function
    ''' <summary>
    ''' Registers both report names with their display titles and calls the base print with 10,
    ''' whatever intStart was passed. It then fills the shared print values prtp1 to prtp3 and
    ''' always returns True.
    ''' </summary>
    Friend Overrides Function oPrtData(Optional ByVal intStart As Integer = 10) As Boolean
        edtForm.repNam1 = "repYszh1"
        edtForm.repfileNam1 = sysUtils.readValue("(备用金)借(还)款状况一览表", sysUtils.ShowTyp)
        edtForm.repNam2 = "repYszh2"
        edtForm.repfileNam2 = sysUtils.readValue("(备用金)报(核)销状况一览表", sysUtils.ShowTyp)

        MyBase.oPrtData(10)

        ' Falls back to repYszh1 when the base call leaves PrintRepName blank.
        edtForm.PrintRepName = IIf(edtForm.PrintRepName.Trim = "", "repYszh1", edtForm.PrintRepName.Trim)

        sysUtils.pubStrTmp3 = ""
        ' prtp3 is built as year parameter, year label, month parameter, month label, read from
        ' the tbcwparam rows ysnownian and ysnowyue. pubStrTmp3 is used only as scratch here and
        ' is emptied again afterwards.
        sysUtils.pubStrTmp3 = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "") & sysUtils.readValue("年", sysUtils.ShowTyp)
        sysUtils.pubStrTmp3 += sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "") & sysUtils.readValue("月", sysUtils.ShowTyp)

        ' prtp1 is the tbsystyp value of the company-name kind, and prtp2 is the current employee
        ' name.
        sysUtils.pubShareHash("prtp1") = sysUtils.readValue(sysUtils.getFieldValue("tbsystyp", "val", " where kind=N'公司名称'"), sysUtils.ShowTyp)
        sysUtils.pubShareHash("prtp2") = sysUtils.pubEmpNam
        sysUtils.pubShareHash("prtp3") = sysUtils.pubStrTmp3
        sysUtils.pubStrTmp3 = ""

        Return True
    End Function

    ''' <summary>
    ''' Deletion is refused by returning False without touching any data.
    ''' </summary>
    Friend Overrides Function oDelData() As Boolean
        Return False
    End Function
    
    ''' <summary>
    ''' Does not write grid edits. It opens ufrmAdduser with vISNEW 1 for the selected account and
    ''' month, refills the main table on OK, and returns False on every path.
    ''' </summary>
    Friend Overrides Function oSavData() As Boolean
        ' A grid holding at most one row is treated as having no content.
        If dgvView.Rows.Count <= 1 Then
            MessageBox.Show(sysUtils.readValue("表格无内容！", sysUtils.ShowTyp))
            Return False
        End If

        If Not dgvView.CurrentRow Is Nothing Then
            ' ITEMID 0 marks the totals row built by addCount, so that row cannot be chosen.
            If dgvView.CurrentRow.Cells("ITEMID").Value <= 0 Then
                MessageBox.Show(sysUtils.readValue("请在表格中点击要变更的账户！", sysUtils.ShowTyp))
                Return False
            End If
        End If

        ' The current period is the ysnownian value followed by the ysnowyue value. Spaces are
        ' stripped from this string but not from the row's YER, so a row matches only if its YER
        ' equals that exact concatenation, for example year part Y and month part M giving "YM".
        Dim yer As String = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")
        yer = yer + sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")

        ' A mismatch stops the change and asks the user to requery before trying again.
        If sysUtils.readValue(dgvView.CurrentRow.Cells("YER").Value, "") <> yer.Replace(" ", "") Then
            MessageBox.Show(sysUtils.readValue("刚才其他用户更新了数据，请点击[查询]按钮刷新后再试！", sysUtils.ShowTyp))
            Return False
        End If

        ' vISNEW 1 with the row's ITEMID and YER. btnAdd_Click uses 0 with an empty month, and
        ' Button2_Click uses 2.
        Dim dlg As New ufrmAdduser
        dlg.vISNEW = 1
        dlg.vITEMID = dgvView.CurrentRow.Cells("ITEMID").Value
        dlg.vMONTH = dgvView.CurrentRow.Cells("YER").Value
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The table is cleared before Fill, so the refill replaces the old rows instead of
            ' adding to them. A fresh totals row is appended afterwards.
            Me.edtForm.Mainds.Tables(myhashTab("MASTTAB")).clear()
            Me.edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))

            If dgvView.RowCount > 0 Then addCount()
        End If
        Return False
    End Function

    ''' <summary>
    ''' One-time setup after the form first appears. It builds the department tree, edits the
    ''' adapter's update SQL, and creates the three empty detail tables with their columns. It also
    ''' lays out headers and handlers, sets both month pickers to the first day of this month,
    ''' appends the totals row and disables the action buttons.
    ''' </summary>
    Private Sub ufrmCwCnye_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.tvData.Nodes.Clear()
        ' The two tree-mode radio buttons appear only for this Tag value. tvData_AfterSelect
        ' checks the same Tag before reading them.
        Me.rbBM.Visible = sysUtils.readValue(Me.Tag, "") = "250120"
        Me.rbKM.Visible = sysUtils.readValue(Me.Tag, "") = "250120"
        rbKM.Text = sysUtils.readValue("账户", sysUtils.ShowTyp)

        Call sysUtils.ReadNode(Me.tvData.Nodes, 0, "vdepartments", "")
        If Me.tvData.GetNodeCount(True) > 0 Then
            Call sysUtils.ReadChild(Me.tvData.Nodes, 0, "vdepartments")
            If Not Me.tvData.TopNode Is Nothing Then Me.tvData.TopNode.Expand()
        End If

        ' String.Replace is case-sensitive, so both spellings of the table name are swapped for
        ' tbyssysxm. The text "(SHJG" then becomes "(0" in the update command.
        Me.edtForm.MainAdpt.UpdateCommand.CommandText = Me.edtForm.MainAdpt.UpdateCommand.CommandText.Replace("TBCWSYSXM", "tbyssysxm")
        Me.edtForm.MainAdpt.UpdateCommand.CommandText = Me.edtForm.MainAdpt.UpdateCommand.CommandText.Replace("tbcwsysxm", "tbyssysxm")
        Me.edtForm.MainAdpt.UpdateCommand.CommandText = Me.edtForm.MainAdpt.UpdateCommand.CommandText.Replace("(SHJG", "(0")
        Me.edtForm.MainAdpt.UpdateCommand.CommandText = Me.edtForm.MainAdpt.UpdateCommand.CommandText.Replace("(SHJG", "(0")

        Me.dgvView.MergeColumnNames.Add("EXP2")
        Me.dgvView.MergeColumnNames.Add("KMMC")

        ' lbSYSBH shows the first sysbh read from tbyssysxm, or 0 when nothing is read.
        Me.lbSYSBH.Text = sysUtils.readValue(sysUtils.getFieldValue("tbyssysxm", "top 1 sysbh", "where 1=1"), "")
        Me.lbSYSBH.Text = IIf(Me.lbSYSBH.Text = "", "0", Me.lbSYSBH.Text)

        Dim yer As String = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnowyue'"), "")
        Dim ymc As String = sysUtils.readValue(sysUtils.getFieldValue("tbcwparam", "valstr", " where namstr='ysnownian'"), "")


        adpMain.SelectCommand.Connection = sysUtils.pubConn
        Me.dgvJSD.Tag = Me.myhashTab("DGRDDET1").ToString.Trim
        ' WHERE 1=2 returns no rows, so Fill only creates the detail table with the view's
        ' columns. DataMember and initGridColumns can then bind to it before any detail data
        ' exists.
        Me.adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet1 WHERE 1=2"
        Me.adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        Me.dgvJSD.DataMember = Me.myhashTab("DGRDDET1").ToString.Trim
        Call sysUtils.initGridColumns(Me.myhashTab("BH"), Me.myhashTab("DGRDDET1"), Me.dgvJSD, pubEmpNo, Me.edtForm.MultiChkBox, Me.myhashTab("DGRDDET1"), Me.myhashTab("T19") <> "1", Me.myhashTab("T20") <> "1", True)

        ' The same pattern sets up the second and third detail grids, bound to the tables named by
        ' DGRDDET2 and DGRDDET3.
        adpMain.SelectCommand.Connection = sysUtils.pubConn
        Me.dgvJKD.Tag = Me.myhashTab("DGRDDET2").ToString.Trim
        Me.adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet2 WHERE 1=2"
        Me.adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET2").ToString.Trim)
        Me.dgvJKD.DataMember = Me.myhashTab("DGRDDET2").ToString.Trim
        Call sysUtils.initGridColumns(Me.myhashTab("BH"), Me.myhashTab("DGRDDET2"), Me.dgvJKD, pubEmpNo, Me.edtForm.MultiChkBox, Me.myhashTab("DGRDDET2"), Me.myhashTab("T19") <> "1", Me.myhashTab("T20") <> "1", True)

        adpMain.SelectCommand.Connection = sysUtils.pubConn
        Me.dgvBXD.Tag = Me.myhashTab("DGRDDET3").ToString.Trim
        Me.adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet3 WHERE 1=2"
        Me.adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET3").ToString.Trim)
        Me.dgvBXD.DataMember = Me.myhashTab("DGRDDET3").ToString.Trim
        Call sysUtils.initGridColumns(Me.myhashTab("BH"), Me.myhashTab("DGRDDET3"), Me.dgvBXD, pubEmpNo, Me.edtForm.MultiChkBox, Me.myhashTab("DGRDDET3"), Me.myhashTab("T19") <> "1", Me.myhashTab("T20") <> "1", True)

        Me.dgvJSD.DefaultCellStyle.ForeColor = Color.Black
        Me.dgvJKD.DefaultCellStyle.ForeColor = Color.Black
        Me.dgvBXD.DefaultCellStyle.ForeColor = Color.Black
        Me.dgvView.DefaultCellStyle.ForeColor = Color.Black
        ' The four group headers start at 4, 9, 14 and 19. These starts advance by the second
        ' argument, 5, so moving or adding view columns means changing these numbers together.
        Me.dgvView.AddSpanHeader(4, 5, "本月借款与还款")
        Me.dgvView.AddSpanHeader(9, 5, "本年借款与还款")
        Me.dgvView.AddSpanHeader(14, 5, "本月报销与支出")
        Me.dgvView.AddSpanHeader(19, 5, "本年报销与支出")


        ' These handlers are attached here rather than through Handles. Shown is raised only the
        ' first time the form is displayed, so each grid is subscribed once.
        AddHandler Me.dgvJSD.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler Me.dgvJSD.DataError, AddressOf Me.grdDataError
        AddHandler Me.dgvJKD.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler Me.dgvJKD.DataError, AddressOf Me.grdDataError
        AddHandler Me.dgvBXD.RowPostPaint, AddressOf Me.RowPostPaint
        AddHandler Me.dgvBXD.DataError, AddressOf Me.grdDataError

        AddHandler Me.dgvView.Scroll, AddressOf Me.dgvRefreshTitle
        AddHandler Me.dgvView.ColumnWidthChanged, AddressOf Me.ChangedColumnWidth
        AddHandler Me.dgvJSD.Scroll, AddressOf Me.dgvRefreshTitle
        AddHandler Me.dgvJSD.ColumnWidthChanged, AddressOf Me.ChangedColumnWidth
        AddHandler Me.dgvJKD.Scroll, AddressOf Me.dgvRefreshTitle
        AddHandler Me.dgvJKD.ColumnWidthChanged, AddressOf Me.ChangedColumnWidth
        AddHandler Me.dgvBXD.Scroll, AddressOf Me.dgvRefreshTitle
        AddHandler Me.dgvBXD.ColumnWidthChanged, AddressOf Me.ChangedColumnWidth

        Me.dgvJSD.ColumnHeadersHeight = 40
        Me.dgvJSD.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgvJKD.ColumnHeadersHeight = 40
        Me.dgvJKD.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgvBXD.ColumnHeadersHeight = 40
        Me.dgvBXD.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing
        Me.dgvView.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.EnableResizing

        ' Both pickers display and hand over year and month only, matching the yyyyMM form of the
        ' period values.
        dat1.CustomFormat = "yyyyMM"
        dat2.CustomFormat = "yyyyMM"

        ' AddDays(1 - Day) moves to the first of the current month. On day 17, for example, it
        ' adds -16.
        dat1.Value = Today.AddDays(1 - Today.Day)
        dat2.Value = Today.AddDays(1 - Today.Day)
        Me.dgvJSD.AddSpanHeader(4, 3, "备用金")
        Me.dgvJKD.AddSpanHeader(4, 3, "借款额")
        Me.dgvBXD.AddSpanHeader(4, 3, "报销额")

        Me.pnlHint.SendToBack()
        Me.tvData.SendToBack()

        ' Appends the totals row for whatever rows the main table already holds; with none,
        ' nothing is added.
        addCount()

        Me.dgvJKD.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        Me.dgvJSD.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        Me.dgvBXD.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
        Me.chkDat.Enabled = True
        ' The action buttons start disabled, and the row buttons btn0 to btn3 are enabled only by
        ' the row-click handlers.
        Me.btnAdd.Enabled = False
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
        Me.Button5.Enabled = False
        Me.Button6.Enabled = False
    End Sub

    ''' <summary>
    ''' Turns on merged-cell display for all four grids. oRefresh also calls this method.
    ''' </summary>
    Private Sub ufrmCwCnye_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.dgvBXD.isMergeModel = True
        Me.dgvJKD.isMergeModel = True
        Me.dgvJSD.isMergeModel = True
        Me.dgvView.isMergeModel = True
    End Sub

    ''' <summary>
    ''' Appends a totals row to the main table. ITEMID, BMID and EMPID get 0, BMNAM gets the totals
    ''' label, and EMPNAM gets ∑. Every amount column gets the sum over rows whose HSTYP is not A.
    ''' </summary>
    Private Sub addCount()
        ' With no grid rows, nothing is added.
        If dgvView.RowCount <= 0 Then Exit Sub

        Dim rstNew As DataRow = Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).NewRow()
        ' oSavData and Button2_Click reject this row through ITEMID <= 0. E3ITEM is not set here,
        ' and dgvView_CellClick turns an empty E3ITEM into 0 and rejects the row.
        rstNew("ITEMID") = "0"
        rstNew("YER") = ""
        rstNew("BMID") = "0"
        rstNew("BMNAM") = sysUtils.readValue("合计", sysUtils.ShowTyp)
        rstNew("EMPID") = "0"
        rstNew("EMPNAM") = "∑"
        rstNew("HSTYPNAM") = ""
        rstNew("HSTYP") = ""
        rstNew("PYER") = ""
        rstNew("NYER") = ""
        rstNew("N") = "0"
        rstNew("Y") = "0"

        ' Each Compute runs twice: once to test for an empty result and once to store the value,
        ' with empty becoming 0. Example: DAT11 values 100 in a B row, 50 in a C row and 30 in an
        ' A row total 150.
        rstNew("DAT11") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11)", "(HSTYP<>'A')"), ""))
        rstNew("DAT12") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT12)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT12)", "(HSTYP<>'A')"), ""))
        rstNew("DAT13") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT13)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT13)", "(HSTYP<>'A')"), ""))
        rstNew("DAT14") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT14)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT14)", "(HSTYP<>'A')"), ""))
        rstNew("DAT11234") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11234)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT11234)", "(HSTYP<>'A')"), ""))
        rstNew("DAT15") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15)", "(HSTYP<>'A')"), ""))
        rstNew("DAT16") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT16)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT16)", "(HSTYP<>'A')"), ""))
        rstNew("DAT17") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT17)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT17)", "(HSTYP<>'A')"), ""))
        rstNew("DAT18") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT18)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT18)", "(HSTYP<>'A')"), ""))
        rstNew("DAT15678") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15678)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT15678)", "(HSTYP<>'A')"), ""))

        ' The second group follows the same rule, including its combined column DAT21234, which
        ' Button2_Click also checks per account.
        rstNew("DAT21") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21)", "(HSTYP<>'A')"), ""))
        rstNew("DAT22") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT22)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT22)", "(HSTYP<>'A')"), ""))
        rstNew("DAT23") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT23)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT23)", "(HSTYP<>'A')"), ""))
        rstNew("DAT24") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT24)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT24)", "(HSTYP<>'A')"), ""))
        rstNew("DAT21234") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21234)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT21234)", "(HSTYP<>'A')"), ""))
        rstNew("DAT25") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25)", "(HSTYP<>'A')"), ""))
        rstNew("DAT26") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT26)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT26)", "(HSTYP<>'A')"), ""))
        rstNew("DAT27") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT27)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT27)", "(HSTYP<>'A')"), ""))
        rstNew("DAT28") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT28)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT28)", "(HSTYP<>'A')"), ""))
        rstNew("DAT25678") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25678)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT25678)", "(HSTYP<>'A')"), ""))

        ' The third group has no combined column, so only DAT31 to DAT38 are summed.
        rstNew("DAT31") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT31)", "(HSTYP<>'A')"), ""))
        rstNew("DAT32") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT32)", "(HSTYP<>'A')"), ""))
        rstNew("DAT33") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT33)", "(HSTYP<>'A')"), ""))
        rstNew("DAT34") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT34)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT34)", "(HSTYP<>'A')"), ""))
        rstNew("DAT35") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT35)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT35)", "(HSTYP<>'A')"), ""))
        rstNew("DAT36") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT36)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT36)", "(HSTYP<>'A')"), ""))
        rstNew("DAT37") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT37)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT37)", "(HSTYP<>'A')"), ""))
        rstNew("DAT38") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT38)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(DAT38)", "(HSTYP<>'A')"), ""))

        ' E1 to E5 are summed under the same HSTYP rule as the amount columns above.
        rstNew("E1") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E1)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E1)", "(HSTYP<>'A')"), ""))
        rstNew("E2") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E2)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E2)", "(HSTYP<>'A')"), ""))
        rstNew("E3") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E3)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E3)", "(HSTYP<>'A')"), ""))
        rstNew("E4") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E4)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E4)", "(HSTYP<>'A')"), ""))
        rstNew("E5") = IIf(sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E5)", "(HSTYP<>'A')"), "") = "", "0", sysUtils.readValue(Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Compute("sum(E5)", "(HSTYP<>'A')"), ""))

        ' The row is added to the DataTable itself, so it appears in the grid like any other data
        ' row.
        Me.edtForm.Mainds.Tables(myhashTab("MASTTAB").ToString.Trim).Rows.Add(rstNew)
    End Sub

    ''' <summary>
    ''' Appends a totals row computed from the rows currently in the main table.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        addCount()
    End Sub

    Private Sub btnAdvance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvance.Click
        addCount()
    End Sub

    ''' <summary>
    ''' Only the Enter key triggers the totals step; other keys pass through.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then addCount()
    End Sub

    ''' <summary>
    ''' Colours every cell of rows whose HSTYP is A sky blue, the same rows addCount leaves out of
    ''' its sums. On Error Resume Next lets formatting go on if a cell value cannot be read or
    ''' compared.
    ''' </summary>
    Private Sub dgvHint_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
        On Error Resume Next
        ' RowIndex -1 is the header row and is skipped.
        If dgvView.RowCount < 1 Or e.RowIndex < 0 Then Exit Sub

        If Not dgvView.Rows(e.RowIndex).Cells("HSTYP") Is Nothing Then
            If dgvView.Rows(e.RowIndex).Cells("HSTYP").Value = "A" Then
                e.CellStyle.BackColor = Color.SkyBlue
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows the tree and hint panel when chkHide is checked and hides both when it is unchecked.
    ''' </summary>
    Private Sub chkHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHide.Click
        Me.tvData.Visible = Me.chkHide.Checked
        Me.pnlHint.Visible = Me.chkHide.Checked
    End Sub


    ''' <summary>
    ''' Turns the selected tree node into a WHERE condition, lets oInitData refresh the filter
    ''' settings, then rebuilds and runs the main SELECT and appends the totals row.
    ''' </summary>
    Private Sub tvData_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvData.AfterSelect
        If Not Me.tvData.SelectedNode Is Nothing Then
            ' Node text has the form "[code]name". With "[A]name", IndexOf("]") is 2 and
            ' Substring(1, 1) gives "A". Without this special Tag, that bracket text is used as
            ' the condition as it stands.
            Dim i As Integer = tvData.SelectedNode.Text.IndexOf("]")
            Dim bhv As String = Me.tvData.SelectedNode.Text.Substring(1, (i - 1)).Trim
            Dim strBH As String = ""
            If sysUtils.readValue(Me.Tag, "") = "250120" Then
                ' For this Tag, the condition comes from the node's Tag through ParseBH instead of
                ' from the node text.
                strBH = sysUtils.readValue(sysUtils.ParseBH(Me.tvData.SelectedNode.Tag, True), "")
                If Me.rbBM.Checked Then
                    ' Department mode: ParseBH result "0" selects everything, and any other result
                    ' gives BMID=0 followed by the result. "12" gives BMID=012, which compares as
                    ' 12.
                    bhv = IIf(strBH = "0", "(1=1)", "(BMID=0" & strBH & ")")
                Else
                    ' Account mode: the root at level 0 selects everything. A level-1 node whose
                    ' parsed code is 1, 2 or 3 selects HSTYP A, B or C, with NULL read as 0. Any
                    ' other node gives (1=2), which selects no rows.
                    If Me.tvData.SelectedNode.Level = 0 Then
                        bhv = "(1=1)"
                    ElseIf Me.tvData.SelectedNode.Level = 1 And strBH = 1 Then
                        bhv = "(isnull(HSTYP,0)='A')"
                    ElseIf Me.tvData.SelectedNode.Level = 1 And strBH = 2 Then
                        bhv = "(isnull(HSTYP,0)='B')"
                    ElseIf Me.tvData.SelectedNode.Level = 1 And strBH = 3 Then
                        bhv = "(isnull(HSTYP,0)='C')"
                    Else
                        bhv = "(1=2)"
                    End If
                End If
            End If

            ' The main query is built only when oInitData succeeds, so MGRDTAB and SEARCHTABNAM
            ' already reflect intFlag at this point.
            If Me.oInitData() Then
                pubStrTmp2 = " where " & bhv
                pubStrTmp1 = "select " & returnStr(edtForm.Mainsel.Trim = "", "*", edtForm.Mainsel.Trim) & " from " & myhashTab("MGRDTAB")
                pubStrTmp2 = pubStrTmp2 & returnStr(edtForm.Limitwhe = "", "", " and " & edtForm.Limitwhe)
                ' The node condition is moved into an IN subquery on MASTKEY, or on sysbh when
                ' MASTKEY is blank. Example with MGRDTAB V, CODENAM C, SEARCHTABNAM S, empty
                ' Limitwhe and condition (1=1): "select * from V where (1=1) and sysbh in (select
                ' C from S where (1=1))", followed by Buildord.
                pubStrTmp2 = IIf(myhashTab("MASTKEY").ToString.Trim <> "", " where (1=1) and " & myhashTab("MASTKEY").ToString.Trim, " where (1=1) and " & IIf(myhashTab("MASTKEY").ToString.Trim = "", "sysbh", myhashTab("MASTKEY").ToString.Trim)) & " in (select " & myhashTab("CODENAM") & " from " & myhashTab("SEARCHTABNAM") & pubStrTmp2 & ")"
                edtForm.MainAdpt.SelectCommand.CommandText = pubStrTmp1 & pubStrTmp2 & edtForm.Buildord
                ' Replace is case-sensitive, so @EmpNo and @EmpNO are both substituted, along with
                ' the name and department placeholders, using the current user's values.
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNo", pubEmpNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNO", pubEmpNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@EmpNam", pubEmpNam)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNo", pubDepNo)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepNam", pubDepNam)
                edtForm.MainAdpt.SelectCommand.CommandText = edtForm.MainAdpt.SelectCommand.CommandText.Replace("@DepId", pubDepId)
                edtForm.Mainds.Tables(myhashTab("MASTTAB")).Clear()
                ' With ISBILL set to T, the table stays cleared and no totals row is added.
                If myhashTab("ISBILL") <> "T" Then
                    edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))
                    addCount()
                End If
                If chkFormat.Checked Then
                    dgvView.AutoResizeRows()
                    dgvView.AutoResizeColumns()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles both radio buttons. It forces the tree and hint panel visible through chkHide's own
    ''' handler, then rebuilds the tree for the chosen mode.
    ''' </summary>
    Private Sub rbBM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBM.Click, rbKM.Click
        Me.chkHide.Checked = True
        Me.chkHide_Click(Me.chkHide, e)
        Me.tvData.Nodes.Clear()
        If rbBM.Checked Then
            Call sysUtils.ReadNode(Me.tvData.Nodes, 0, "vdepartments", "")
            If Me.tvData.GetNodeCount(True) > 0 Then
                Call sysUtils.ReadChild(Me.tvData.Nodes, 0, "vdepartments")
                If Not Me.tvData.TopNode Is Nothing Then Me.tvData.TopNode.Expand()
            End If
        Else
            ' Account mode uses a fixed tree: a root tagged 00 and three children tagged 01, 02
            ' and 03, whose "[A]", "[B]" and "[C]" texts match the HSTYP values in
            ' tvData_AfterSelect.
            Dim tn As TreeNode = Me.tvData.Nodes.Add(sysUtils.readValue("[0]账户", sysUtils.ShowTyp))
            tn.Tag = "00"

            tn.Nodes.Add(CStr(1), sysUtils.readValue("[A]出纳备用金账户", sysUtils.ShowTyp)).Tag = "01"
            tn.Nodes.Add(CStr(2), sysUtils.readValue("[B]定额备用金账户", sysUtils.ShowTyp)).Tag = "02"
            tn.Nodes.Add(CStr(3), sysUtils.readValue("[C]临时备用金账户", sysUtils.ShowTyp)).Tag = "03"
            If Not Me.tvData.TopNode Is Nothing Then Me.tvData.TopNode.Expand()
        End If
    End Sub

    ''' <summary>
    ''' Opens ufrmAdduser with vISNEW 0 and no month, not tied to any grid row. On OK it refills the
    ''' main table and appends a new totals row.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim dlg As New ufrmAdduser
        dlg.vISNEW = 0
        dlg.vMONTH = ""
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.edtForm.Mainds.Tables(myhashTab("MASTTAB")).clear()
            Me.edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))

            If dgvView.RowCount > 0 Then addCount()
        End If
    End Sub

    ''' <summary>
    ''' Closing requires a row that is not the totals row and is not already closed. It also
    ''' requires no positive loan (DAT11234) or reimbursement (DAT21234) balance. Zero or negative
    ''' balances do not block closing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If dgvView.Rows.Count <= 1 Then
            MessageBox.Show(sysUtils.readValue("表格无内容！", sysUtils.ShowTyp))
            Exit Sub
        End If

        ' These checks run only when a row is current. FREOK is read as a flag, and a true value
        ' means the account is already closed.
        If Not dgvView.CurrentRow Is Nothing Then
            If dgvView.CurrentRow.Cells("ITEMID").Value <= 0 Then
                MessageBox.Show(sysUtils.readValue("这是合计行！请在表格中点击要变更账户的表格行。", sysUtils.ShowTyp))
                Exit Sub
            End If
            If dgvView.CurrentRow.Cells("FREOK").Value Then
                MessageBox.Show(sysUtils.readValue("此账户已销户，不可对同一账户重复注销！", sysUtils.ShowTyp))
                Exit Sub
            End If
            If dgvView.CurrentRow.Cells("DAT11234").Value > 0 Then
                MessageBox.Show(sysUtils.readValue("此账户不可注销！因其借款尚未全部结清。", sysUtils.ShowTyp))
                Exit Sub
            End If
            If dgvView.CurrentRow.Cells("DAT21234").Value > 0 Then
                MessageBox.Show(sysUtils.readValue("此账户不可注销！因其报销尚未全部结清。", sysUtils.ShowTyp))
                Exit Sub
            End If
        End If

        ' vISNEW 2 passes the row's ITEMID and YER. As in the other dialogs, OK triggers a full
        ' refill and a new totals row.
        Dim dlg As New ufrmAdduser
        dlg.vISNEW = 2
        dlg.vITEMID = dgvView.CurrentRow.Cells("ITEMID").Value
        dlg.vMONTH = dgvView.CurrentRow.Cells("YER").Value
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.edtForm.Mainds.Tables(myhashTab("MASTTAB")).clear()
            Me.edtForm.MainAdpt.Fill(edtForm.Mainds, myhashTab("MASTTAB"))

            If dgvView.RowCount > 0 Then addCount()
        End If

    End Sub

    ''' <summary>
    ''' Loads the three detail grids for the clicked row's account and month. strNumber restarts
    ''' from the row's YER, so btn1 and btn2 step from this month.
    ''' </summary>
    Private Sub dgvView_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvView.CellClick
        ' While a row is current, the row buttons are disabled until the details have loaded; with
        ' no current row they are enabled.
        btn0.Enabled = dgvView.CurrentRow Is Nothing
        btn1.Enabled = dgvView.CurrentRow Is Nothing
        btn2.Enabled = dgvView.CurrentRow Is Nothing
        btn3.Enabled = dgvView.CurrentRow Is Nothing
        ' Detail tables are cleared first, so leaving early, such as on the totals row, leaves the
        ' detail grids empty.
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim).clear()

        If dgvView.CurrentRow Is Nothing Or dgvView.CurrentCell Is Nothing Then Exit Sub

        intNumber = 0
        strNumber = sysUtils.readValue(dgvView.CurrentRow.Cells("YER").Value, "")
        Dim zhId As String = sysUtils.readValue(Me.dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        zhId = IIf(zhId = "", "0", zhId)
        ' An empty or missing E3ITEM becomes 0 and is treated as the totals row.
        If zhId = "0" Then
            MsgBox(sysUtils.readValue("此是合计行,请点击账户!", sysUtils.ShowTyp))
            Exit Sub
        End If

        ' spYsdetail receives its parameters in the order @YER (text, 20), @ZHID (text, 20) and
        ' @EMPBH (integer, the current employee id).
        Dim p2 As New SqlOleDb.OleDbParameter
        p2.ParameterName = "@YER"
        p2.Size = 20
        p2.OleDbType = SqlOleDb.OleDbType.VarChar
        p2.Direction = System.Data.ParameterDirection.Input
        p2.Value = strNumber

        Dim p1 As New SqlOleDb.OleDbParameter
        p1.ParameterName = "@ZHID"
        p1.Size = 20
        p1.OleDbType = SqlOleDb.OleDbType.VarChar
        p1.Direction = System.Data.ParameterDirection.Input
        p1.Value = zhId

        Dim p0 As New SqlOleDb.OleDbParameter
        p0.ParameterName = "@EMPBH"
        p0.Size = 20
        p0.OleDbType = SqlOleDb.OleDbType.Integer
        p0.Direction = System.Data.ParameterDirection.Input
        p0.Value = pubEmpId

        sysUtils.exeProc("spYsdetail", False, p2, p1, p0)
        ' The three SELECTs filter only on EMP, so the account and month reach the result only
        ' through the spYsdetail call that comes first. EMP=0 followed by the id keeps the
        ' condition valid even when pubEmpId is empty.
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet1 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "

        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet2 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "

        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET2").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet3 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "

        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET3").ToString.Trim)
        dgvView.Refresh()
        ' Buttons are re-enabled only for a current row with a real account id.
        btn0.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn1.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn2.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn3.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        ' The Flat style marks which of btn0 to btn3 produced the detail grids now shown; here it
        ' is btn0, the row's own month.
        btn0.FlatStyle = FlatStyle.Flat
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Standard
    End Sub

    ''' <summary>
    ''' Shows the details for the month before strNumber for the same account and stores that month
    ''' back into strNumber, so repeated clicks keep stepping back.
    ''' </summary>
    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim).clear()
        If dgvView.CurrentRow Is Nothing Then Exit Sub

        Dim tYer As String = strNumber
        Dim intTmp As Integer
        ' Month 01 wraps to the previous year: year part Y with month 01 becomes Y-1 followed by
        ' 12.
        If tYer.Substring(4, 2) = "01" Then
            intTmp = Convert.ToInt32(tYer.Substring(0, 4)) - 1
            tYer = intTmp.ToString.Trim & "12"
            tYer = tYer.Replace(" ", "")
        Else
            ' Other months: "00" plus the decremented number, keeping the last two characters.
            ' Month 07 gives 6, then "006", then "06".
            Dim pubStrTmp4 As String = "00"
            intTmp = Convert.ToInt32(tYer.Substring(4, 2)) - 1
            pubStrTmp4 = pubStrTmp4 & intTmp.ToString.Trim
            pubStrTmp4 = pubStrTmp4.Replace(" ", "")
            pubStrTmp4 = pubStrTmp4.Substring(pubStrTmp4.Length - 2, 2)
            tYer = tYer.Substring(0, 4).ToString.Trim & pubStrTmp4
            tYer = tYer.Replace(" ", "")
        End If


        intNumber -= 1
        strNumber = tYer

        Dim zhId As String = sysUtils.readValue(Me.dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        zhId = IIf(zhId = "", "0", zhId)

        Dim p2 As New SqlOleDb.OleDbParameter
        p2.ParameterName = "@YER"
        p2.Size = 20
        p2.OleDbType = SqlOleDb.OleDbType.VarChar
        p2.Direction = System.Data.ParameterDirection.Input
        p2.Value = strNumber

        Dim p1 As New SqlOleDb.OleDbParameter
        p1.ParameterName = "@ZHID"
        p1.Size = 20
        p1.OleDbType = SqlOleDb.OleDbType.VarChar
        p1.Direction = System.Data.ParameterDirection.Input
        p1.Value = zhId

        Dim p0 As New SqlOleDb.OleDbParameter
        p0.ParameterName = "@EMPBH"
        p0.Size = 20
        p0.OleDbType = SqlOleDb.OleDbType.Integer
        p0.Direction = System.Data.ParameterDirection.Input
        p0.Value = pubEmpId

        sysUtils.exeProc("spYsdetail", False, p2, p1, p0)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet1 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "

        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet2 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "

        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET2").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet3 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "

        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET3").ToString.Trim)
        dgvView.Refresh()
        btn0.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn1.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn2.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn3.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn0.FlatStyle = FlatStyle.Standard
        btn1.FlatStyle = FlatStyle.Flat
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Standard
    End Sub

    ''' <summary>
    ''' Shows the details for the month after strNumber for the same account and stores it back into
    ''' strNumber, so repeated clicks keep stepping forward.
    ''' </summary>
    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim).clear()
        If dgvView.CurrentRow Is Nothing Then Exit Sub

        Dim tYer As String = strNumber
        Dim intTmp As Integer
        ' Month 12 wraps to the next year: year part Y with month 12 becomes Y+1 followed by 01.
        ' Other months are zero-padded as in btn1, so 09 becomes "0010", then "10".
        If tYer.Substring(4, 2) = "12" Then
            intTmp = Convert.ToInt32(tYer.Substring(0, 4)) + 1
            tYer = intTmp.ToString.Trim & "01"
            tYer = tYer.Replace(" ", "")
        Else
            Dim pubStrTmp4 As String = "00"
            intTmp = Convert.ToInt32(tYer.Substring(4, 2)) + 1
            pubStrTmp4 = pubStrTmp4 & intTmp.ToString.Trim
            pubStrTmp4 = pubStrTmp4.Replace(" ", "")
            pubStrTmp4 = pubStrTmp4.Substring(pubStrTmp4.Length - 2, 2)
            tYer = tYer.Substring(0, 4).ToString.Trim & pubStrTmp4
            tYer = tYer.Replace(" ", "")
        End If

        intNumber += 1
        strNumber = tYer

        Dim zhId As String = sysUtils.readValue(Me.dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        zhId = IIf(zhId = "", "0", zhId)

        Dim p2 As New SqlOleDb.OleDbParameter
        p2.ParameterName = "@YER"
        p2.Size = 20
        p2.OleDbType = SqlOleDb.OleDbType.VarChar
        p2.Direction = System.Data.ParameterDirection.Input
        p2.Value = strNumber

        Dim p1 As New SqlOleDb.OleDbParameter
        p1.ParameterName = "@ZHID"
        p1.Size = 20
        p1.OleDbType = SqlOleDb.OleDbType.VarChar
        p1.Direction = System.Data.ParameterDirection.Input
        p1.Value = zhId

        Dim p0 As New SqlOleDb.OleDbParameter
        p0.ParameterName = "@EMPBH"
        p0.Size = 20
        p0.OleDbType = SqlOleDb.OleDbType.Integer
        p0.Direction = System.Data.ParameterDirection.Input
        p0.Value = pubEmpId

        sysUtils.exeProc("spYsdetail", False, p2, p1, p0)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet1 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet2 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET2").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet3 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET3").ToString.Trim)
        dgvView.Refresh()
        btn0.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn1.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn2.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn3.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn0.FlatStyle = FlatStyle.Standard
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Flat
        btn3.FlatStyle = FlatStyle.Standard
    End Sub
    ''' <summary>
    ''' Returns the details to the current row's own YER and resets the offset. Unlike
    ''' dgvView_CellClick, it does not reject an account id of 0.
    ''' </summary>
    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim).clear()
        If dgvView.CurrentRow Is Nothing Then Exit Sub

        intNumber = 0
        strNumber = sysUtils.readValue(dgvView.CurrentRow.Cells("YER").Value, "")

        Dim zhId As String = sysUtils.readValue(Me.dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        zhId = IIf(zhId = "", "0", zhId)

        Dim p2 As New SqlOleDb.OleDbParameter
        p2.ParameterName = "@YER"
        p2.Size = 20
        p2.OleDbType = SqlOleDb.OleDbType.VarChar
        p2.Direction = System.Data.ParameterDirection.Input
        p2.Value = strNumber

        Dim p1 As New SqlOleDb.OleDbParameter
        p1.ParameterName = "@ZHID"
        p1.Size = 20
        p1.OleDbType = SqlOleDb.OleDbType.VarChar
        p1.Direction = System.Data.ParameterDirection.Input
        p1.Value = zhId

        Dim p0 As New SqlOleDb.OleDbParameter
        p0.ParameterName = "@EMPBH"
        p0.Size = 20
        p0.OleDbType = SqlOleDb.OleDbType.Integer
        p0.Direction = System.Data.ParameterDirection.Input
        p0.Value = pubEmpId

        sysUtils.exeProc("spYsdetail", False, p2, p1, p0)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet1 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet2 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET2").ToString.Trim)
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet3 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET3").ToString.Trim)
        dgvView.Refresh()
        btn0.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn1.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn2.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn3.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn0.FlatStyle = FlatStyle.Flat
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Standard
    End Sub

    ''' <summary>
    ''' Loads the details for the row's account without a month and sorts by YER before ITEM, so
    ''' rows of each YER value appear together.
    ''' </summary>
    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim).clear()
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim).clear()
        If dgvView.CurrentRow Is Nothing Then
            MsgBox(sysUtils.readValue("先在右上表中点击选择账户名称!", sysUtils.ShowTyp))
            Exit Sub
        End If

        intNumber = 0
        strNumber = sysUtils.readValue(dgvView.CurrentRow.Cells("YER").Value, "")

        Dim zhId As String = sysUtils.readValue(Me.dgvView.CurrentRow.Cells("E3ITEM").Value, "")
        zhId = IIf(zhId = "", "0", zhId)

        Dim p2 As New SqlOleDb.OleDbParameter
        p2.ParameterName = "@YER"
        p2.Size = 20
        p2.OleDbType = SqlOleDb.OleDbType.VarChar
        p2.Direction = System.Data.ParameterDirection.Input
        ' @YER is sent as an empty string, not strNumber. strNumber is still reset to the row's
        ' YER, so btn1 and btn2 step from that month afterwards.
        p2.Value = ""

        Dim p1 As New SqlOleDb.OleDbParameter
        p1.ParameterName = "@ZHID"
        p1.Size = 20
        p1.OleDbType = SqlOleDb.OleDbType.VarChar
        p1.Direction = System.Data.ParameterDirection.Input
        p1.Value = zhId

        Dim p0 As New SqlOleDb.OleDbParameter
        p0.ParameterName = "@EMPBH"
        p0.Size = 20
        p0.OleDbType = SqlOleDb.OleDbType.Integer
        p0.Direction = System.Data.ParameterDirection.Input
        p0.Value = pubEmpId

        sysUtils.exeProc("spYsdetail", False, p2, p1, p0)

        ' Each detail table is cleared again right before its Fill, so only the rows from this
        ' fill remain.
        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET1").ToString.Trim).clear()
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet1 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY YER,ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET1").ToString.Trim)

        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET2").ToString.Trim).clear()
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet2 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY YER,ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET2").ToString.Trim)

        If Not Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim) Is Nothing Then Me.edtForm.Mainds.Tables(myhashTab("DGRDDET3").ToString.Trim).clear()
        adpMain.SelectCommand.CommandText = "SELECT * FROM vTbysdet3 WHERE EMP=0" & pubEmpId
        adpMain.SelectCommand.CommandText += " ORDER BY YER,ITEM "
        adpMain.Fill(edtForm.Mainds, myhashTab("DGRDDET3").ToString.Trim)

        dgvView.Refresh()
        btn0.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn1.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn2.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn3.Enabled = dgvView.CurrentRow Is Nothing = False And zhId <> "0"
        btn0.FlatStyle = FlatStyle.Standard
        btn1.FlatStyle = FlatStyle.Standard
        btn2.FlatStyle = FlatStyle.Standard
        btn3.FlatStyle = FlatStyle.Flat
    End Sub
End Class
