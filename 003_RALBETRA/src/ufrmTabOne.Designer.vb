Partial Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    '注意: 以下过程是 Windows Form 设计器所必需的
    '可以使用 Windows Form 设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmTabOne))
        Me.Button7 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlMain = New System.Windows.Forms.Panel
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.pnlBottomts = New System.Windows.Forms.Panel
        Me.dgvView = New System.Windows.Forms.DataGridView
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmLine1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiJust = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmShowOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmFormat = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDefShow = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmModWidth = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmModTitle = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmFrozen = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tmsFindFirst = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmFind = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmShare = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmTolCount = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDetCount = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmRefresh = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiSavlist = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiEXP1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiEXP2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmImport = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiPase = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnFind = New System.Windows.Forms.Button
        Me.chkFormat = New System.Windows.Forms.CheckBox
        Me.btnAdvance = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lbKey = New System.Windows.Forms.Label
        Me.dat2 = New System.Windows.Forms.DateTimePicker
        Me.lbTo = New System.Windows.Forms.Label
        Me.dat1 = New System.Windows.Forms.DateTimePicker
        Me.chkDat = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.dat = New System.Windows.Forms.MonthCalendar
        Me.lbSysbh = New System.Windows.Forms.Label
        Me.pnlToolBar = New System.Windows.Forms.Panel
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.btnLook = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.cmsPop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlToolBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button7
        '
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button7.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button7.Font = New System.Drawing.Font("宋体", 11.5!, System.Drawing.FontStyle.Bold)
        Me.Button7.ForeColor = System.Drawing.Color.Indigo
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(713, 1)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(103, 50)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "关闭 &Esc"
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button7.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(830, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 50)
        Me.btnClose.TabIndex = 6
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "关闭&E"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.tcMain)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(815, 535)
        Me.pnlMain.TabIndex = 2
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tabPage1)
        Me.tcMain.Controls.Add(Me.TabPage2)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.ItemSize = New System.Drawing.Size(120, 24)
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(815, 535)
        Me.tcMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tcMain.TabIndex = 0
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.pnlBottomts)
        Me.tabPage1.Controls.Add(Me.dgvView)
        Me.tabPage1.Controls.Add(Me.pnlBottom)
        Me.tabPage1.Location = New System.Drawing.Point(4, 28)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage1.Size = New System.Drawing.Size(807, 503)
        Me.tabPage1.TabIndex = 0
        Me.tabPage1.Text = "瀏覽面板 "
        Me.tabPage1.UseVisualStyleBackColor = True
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 469)
        Me.pnlBottomts.Name = "pnlBottomts"
        Me.pnlBottomts.Size = New System.Drawing.Size(801, 31)
        Me.pnlBottomts.TabIndex = 2
        Me.pnlBottomts.Visible = False
        '
        'dgvView
        '
        Me.dgvView.AllowUserToAddRows = False
        Me.dgvView.AllowUserToOrderColumns = True
        Me.dgvView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvView.ContextMenuStrip = Me.cmsMenu
        Me.dgvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvView.Location = New System.Drawing.Point(3, 57)
        Me.dgvView.Name = "dgvView"
        Me.dgvView.RowTemplate.Height = 23
        Me.dgvView.ShowCellToolTips = False
        Me.dgvView.Size = New System.Drawing.Size(801, 443)
        Me.dgvView.TabIndex = 1
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmExcel, Me.tsmLine1, Me.tsmiJust, Me.tsmShowOrder, Me.tsmFormat, Me.tsmDefShow, Me.tsmModWidth, Me.tsmModTitle, Me.tsmFrozen, Me.ToolStripSeparator1, Me.tmsFindFirst, Me.tsmFind, Me.tsmShare, Me.ToolStripSeparator2, Me.tsmTolCount, Me.tsmDetCount, Me.ToolStripSeparator4, Me.tsmRefresh, Me.tsmiCopy, Me.ToolStripSeparator5, Me.tsmiSavlist, Me.ToolStripSeparator3, Me.tsmiEXP1, Me.tsmiEXP2, Me.tsmImport, Me.tsmiPase, Me.tsmSetup})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(167, 502)
        '
        'tsmExcel
        '
        Me.tsmExcel.Name = "tsmExcel"
        Me.tsmExcel.Size = New System.Drawing.Size(166, 22)
        Me.tsmExcel.Text = "导出EXCEL2003"
        '
        'tsmLine1
        '
        Me.tsmLine1.Name = "tsmLine1"
        Me.tsmLine1.Size = New System.Drawing.Size(163, 6)
        '
        'tsmiJust
        '
        Me.tsmiJust.Name = "tsmiJust"
        Me.tsmiJust.Size = New System.Drawing.Size(166, 22)
        Me.tsmiJust.Text = "自动匹配行高列宽"
        '
        'tsmShowOrder
        '
        Me.tsmShowOrder.Name = "tsmShowOrder"
        Me.tsmShowOrder.Size = New System.Drawing.Size(166, 22)
        Me.tsmShowOrder.Text = "设置列显示"
        '
        'tsmFormat
        '
        Me.tsmFormat.Name = "tsmFormat"
        Me.tsmFormat.Size = New System.Drawing.Size(166, 22)
        Me.tsmFormat.Text = "设置默认表格格式"
        '
        'tsmDefShow
        '
        Me.tsmDefShow.Name = "tsmDefShow"
        Me.tsmDefShow.Size = New System.Drawing.Size(166, 22)
        Me.tsmDefShow.Text = "恢复表格原始格式"
        '
        'tsmModWidth
        '
        Me.tsmModWidth.Name = "tsmModWidth"
        Me.tsmModWidth.Size = New System.Drawing.Size(166, 22)
        Me.tsmModWidth.Text = "设置列宽"
        Me.tsmModWidth.Visible = False
        '
        'tsmModTitle
        '
        Me.tsmModTitle.Name = "tsmModTitle"
        Me.tsmModTitle.Size = New System.Drawing.Size(166, 22)
        Me.tsmModTitle.Text = "设置列标题"
        Me.tsmModTitle.Visible = False
        '
        'tsmFrozen
        '
        Me.tsmFrozen.Name = "tsmFrozen"
        Me.tsmFrozen.Size = New System.Drawing.Size(166, 22)
        Me.tsmFrozen.Text = "设置列冻结"
        Me.tsmFrozen.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(163, 6)
        '
        'tmsFindFirst
        '
        Me.tmsFindFirst.Name = "tmsFindFirst"
        Me.tmsFindFirst.Size = New System.Drawing.Size(166, 22)
        Me.tmsFindFirst.Text = "回到首页"
        '
        'tsmFind
        '
        Me.tsmFind.Name = "tsmFind"
        Me.tsmFind.Size = New System.Drawing.Size(166, 22)
        Me.tsmFind.Text = "常用查询"
        '
        'tsmShare
        '
        Me.tsmShare.Name = "tsmShare"
        Me.tsmShare.Size = New System.Drawing.Size(166, 22)
        Me.tsmShare.Text = "自定义查询"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(163, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'tsmTolCount
        '
        Me.tsmTolCount.Name = "tsmTolCount"
        Me.tsmTolCount.Size = New System.Drawing.Size(166, 22)
        Me.tsmTolCount.Text = "數據鏈接統計"
        Me.tsmTolCount.Visible = False
        '
        'tsmDetCount
        '
        Me.tsmDetCount.Name = "tsmDetCount"
        Me.tsmDetCount.Size = New System.Drawing.Size(166, 22)
        Me.tsmDetCount.Text = "數據鏈接明細追蹤"
        Me.tsmDetCount.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(163, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'tsmRefresh
        '
        Me.tsmRefresh.Name = "tsmRefresh"
        Me.tsmRefresh.Size = New System.Drawing.Size(166, 22)
        Me.tsmRefresh.Text = "刷  新"
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.Size = New System.Drawing.Size(166, 22)
        Me.tsmiCopy.Text = "复制新建"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(163, 6)
        '
        'tsmiSavlist
        '
        Me.tsmiSavlist.Name = "tsmiSavlist"
        Me.tsmiSavlist.Size = New System.Drawing.Size(166, 22)
        Me.tsmiSavlist.Text = "保存列表"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(163, 6)
        '
        'tsmiEXP1
        '
        Me.tsmiEXP1.Name = "tsmiEXP1"
        Me.tsmiEXP1.Size = New System.Drawing.Size(166, 22)
        Me.tsmiEXP1.Text = "EXP1"
        '
        'tsmiEXP2
        '
        Me.tsmiEXP2.Name = "tsmiEXP2"
        Me.tsmiEXP2.Size = New System.Drawing.Size(166, 22)
        Me.tsmiEXP2.Text = "EXP2"
        '
        'tsmImport
        '
        Me.tsmImport.Name = "tsmImport"
        Me.tsmImport.Size = New System.Drawing.Size(166, 22)
        Me.tsmImport.Text = "引入數據"
        '
        'tsmiPase
        '
        Me.tsmiPase.Name = "tsmiPase"
        Me.tsmiPase.Size = New System.Drawing.Size(166, 22)
        Me.tsmiPase.Text = "粘贴单元格"
        '
        'tsmSetup
        '
        Me.tsmSetup.Name = "tsmSetup"
        Me.tsmSetup.Size = New System.Drawing.Size(166, 22)
        Me.tsmSetup.Text = "模块设置"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnFind)
        Me.pnlBottom.Controls.Add(Me.chkFormat)
        Me.pnlBottom.Controls.Add(Me.btnAdvance)
        Me.pnlBottom.Controls.Add(Me.TextBox1)
        Me.pnlBottom.Controls.Add(Me.lbKey)
        Me.pnlBottom.Controls.Add(Me.dat2)
        Me.pnlBottom.Controls.Add(Me.lbTo)
        Me.pnlBottom.Controls.Add(Me.dat1)
        Me.pnlBottom.Controls.Add(Me.chkDat)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlBottom.Location = New System.Drawing.Point(3, 3)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(801, 54)
        Me.pnlBottom.TabIndex = 0
        '
        'btnFind
        '
        Me.btnFind.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnFind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFind.Location = New System.Drawing.Point(898, 5)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(100, 43)
        Me.btnFind.TabIndex = 6
        Me.btnFind.Text = "查询"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'chkFormat
        '
        Me.chkFormat.AutoSize = True
        Me.chkFormat.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.chkFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFormat.Location = New System.Drawing.Point(760, 30)
        Me.chkFormat.Name = "chkFormat"
        Me.chkFormat.Size = New System.Drawing.Size(130, 17)
        Me.chkFormat.TabIndex = 76
        Me.chkFormat.Text = "自动适应行高列宽"
        Me.chkFormat.UseVisualStyleBackColor = True
        '
        'btnAdvance
        '
        Me.btnAdvance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdvance.Location = New System.Drawing.Point(950, 5)
        Me.btnAdvance.Name = "btnAdvance"
        Me.btnAdvance.Size = New System.Drawing.Size(51, 43)
        Me.btnAdvance.TabIndex = 8
        Me.btnAdvance.Text = "高級"
        Me.btnAdvance.UseVisualStyleBackColor = True
        Me.btnAdvance.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(669, 28)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(222, 23)
        Me.TextBox1.TabIndex = 5
        '
        'lbKey
        '
        Me.lbKey.AutoSize = True
        Me.lbKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKey.Location = New System.Drawing.Point(615, 31)
        Me.lbKey.Name = "lbKey"
        Me.lbKey.Size = New System.Drawing.Size(56, 14)
        Me.lbKey.TabIndex = 4
        Me.lbKey.Text = "查询字:"
        '
        'dat2
        '
        Me.dat2.CustomFormat = "yyyy-MM-dd"
        Me.dat2.Enabled = False
        Me.dat2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dat2.Location = New System.Drawing.Point(794, 3)
        Me.dat2.Name = "dat2"
        Me.dat2.Size = New System.Drawing.Size(97, 23)
        Me.dat2.TabIndex = 3
        Me.dat2.Value = New Date(2010, 8, 9, 0, 0, 0, 0)
        '
        'lbTo
        '
        Me.lbTo.AutoSize = True
        Me.lbTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbTo.Location = New System.Drawing.Point(772, 9)
        Me.lbTo.Name = "lbTo"
        Me.lbTo.Size = New System.Drawing.Size(21, 14)
        Me.lbTo.TabIndex = 2
        Me.lbTo.Text = "至"
        '
        'dat1
        '
        Me.dat1.CustomFormat = "yyyy-MM-dd"
        Me.dat1.Enabled = False
        Me.dat1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dat1.Location = New System.Drawing.Point(669, 3)
        Me.dat1.Name = "dat1"
        Me.dat1.Size = New System.Drawing.Size(99, 23)
        Me.dat1.TabIndex = 1
        Me.dat1.Value = New Date(2010, 8, 9, 0, 0, 0, 0)
        '
        'chkDat
        '
        Me.chkDat.AutoSize = True
        Me.chkDat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDat.Location = New System.Drawing.Point(617, 7)
        Me.chkDat.Name = "chkDat"
        Me.chkDat.Size = New System.Drawing.Size(67, 19)
        Me.chkDat.TabIndex = 9
        Me.chkDat.Text = "日期:"
        Me.chkDat.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.dat)
        Me.TabPage2.Controls.Add(Me.lbSysbh)
        Me.TabPage2.Controls.Add(Me.pnlToolBar)
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(807, 503)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "編輯操作"
        '
        'dat
        '
        Me.dat.Location = New System.Drawing.Point(328, 128)
        Me.dat.Name = "dat"
        Me.dat.TabIndex = 120
        Me.dat.Visible = False
        '
        'lbSysbh
        '
        Me.lbSysbh.AutoSize = True
        Me.lbSysbh.Location = New System.Drawing.Point(-24, 58)
        Me.lbSysbh.Name = "lbSysbh"
        Me.lbSysbh.Size = New System.Drawing.Size(14, 14)
        Me.lbSysbh.TabIndex = 2
        Me.lbSysbh.Tag = "SYSBH"
        Me.lbSysbh.Text = "0"
        Me.lbSysbh.Visible = False
        '
        'pnlToolBar
        '
        Me.pnlToolBar.BackgroundImage = CType(resources.GetObject("pnlToolBar.BackgroundImage"), System.Drawing.Image)
        Me.pnlToolBar.Controls.Add(Me.Button8)
        Me.pnlToolBar.Controls.Add(Me.btnClose)
        Me.pnlToolBar.Controls.Add(Me.Button6)
        Me.pnlToolBar.Controls.Add(Me.Button5)
        Me.pnlToolBar.Controls.Add(Me.Button4)
        Me.pnlToolBar.Controls.Add(Me.btnLook)
        Me.pnlToolBar.Controls.Add(Me.Button2)
        Me.pnlToolBar.Controls.Add(Me.Button1)
        Me.pnlToolBar.Controls.Add(Me.btnAdd)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlToolBar.Location = New System.Drawing.Point(3, 3)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(801, 52)
        Me.pnlToolBar.TabIndex = 1
        '
        'Button8
        '
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(731, 1)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 50)
        Me.Button8.TabIndex = 7
        Me.Button8.TabStop = False
        Me.Button8.Text = "模块&X"
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(510, 1)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(125, 50)
        Me.Button6.TabIndex = 5
        Me.Button6.TabStop = False
        Me.Button6.Text = "反审核&W"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(408, 1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(103, 50)
        Me.Button5.TabIndex = 1
        Me.Button5.TabStop = False
        Me.Button5.Text = "审核&A"
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(306, 1)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(103, 50)
        Me.Button4.TabIndex = 4
        Me.Button4.TabStop = False
        Me.Button4.Text = "打印&P"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnLook
        '
        Me.btnLook.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLook.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.btnLook.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnLook.Image = CType(resources.GetObject("btnLook.Image"), System.Drawing.Image)
        Me.btnLook.Location = New System.Drawing.Point(633, 1)
        Me.btnLook.Name = "btnLook"
        Me.btnLook.Size = New System.Drawing.Size(99, 50)
        Me.btnLook.TabIndex = 3
        Me.btnLook.TabStop = False
        Me.btnLook.Text = "日志&F"
        Me.btnLook.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnLook.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(204, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(103, 50)
        Me.Button2.TabIndex = 2
        Me.Button2.TabStop = False
        Me.Button2.Text = "删除&D"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(102, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 50)
        Me.Button1.TabIndex = 1
        Me.Button1.TabStop = False
        Me.Button1.Text = "存储&S"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(0, 1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(103, 50)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "增加&C"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(306, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(103, 50)
        Me.Button3.TabIndex = 3
        Me.Button3.TabStop = False
        Me.Button3.Text = "流程軌跡&F"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'cmsPop
        '
        Me.cmsPop.Name = "cmsMenu"
        Me.cmsPop.Size = New System.Drawing.Size(61, 4)
        '
        'ufrmTabOne
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(815, 535)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "ufrmTabOne"
        Me.Tag = "0"
        Me.pnlMain.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlToolBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
