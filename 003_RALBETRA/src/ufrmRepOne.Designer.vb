<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmRepOne
    Inherits JalsaVio.ufrmCommon

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tabPage1 = New System.Windows.Forms.TabPage
        Me.pnlShowClient = New System.Windows.Forms.Panel
        Me.dgvView = New RALBETRA.ufrmRepOne.RowMergeView
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmExcel = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiJust = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmShowOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmFormat = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDefShow = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmShare = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmRefresh = New System.Windows.Forms.ToolStripMenuItem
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
        Me.pnlToolBar = New System.Windows.Forms.Panel
        Me.lbSYSBH = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.pnlBottomts = New System.Windows.Forms.Panel
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlToolBar.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tabPage1)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.ItemSize = New System.Drawing.Size(120, 24)
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(1008, 600)
        Me.tcMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tcMain.TabIndex = 0
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.pnlShowClient)
        Me.tabPage1.Controls.Add(Me.pnlBottomts)
        Me.tabPage1.Location = New System.Drawing.Point(4, 28)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage1.Size = New System.Drawing.Size(1000, 568)
        Me.tabPage1.TabIndex = 0
        Me.tabPage1.Text = "查询视图"
        Me.tabPage1.UseVisualStyleBackColor = True
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.dgvView)
        Me.pnlShowClient.Controls.Add(Me.pnlBottom)
        Me.pnlShowClient.Controls.Add(Me.pnlToolBar)
        Me.pnlShowClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlShowClient.Location = New System.Drawing.Point(3, 3)
        Me.pnlShowClient.Name = "pnlShowClient"
        Me.pnlShowClient.Size = New System.Drawing.Size(994, 531)
        Me.pnlShowClient.TabIndex = 0
        '
        'dgvView
        '
        Me.dgvView.AllowUserToAddRows = False
        Me.dgvView.AllowUserToOrderColumns = True
        Me.dgvView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvView.ContextMenuStrip = Me.cmsMenu
        Me.dgvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvView.Location = New System.Drawing.Point(0, 108)
        Me.dgvView.Name = "dgvView"
        Me.dgvView.RowTemplate.Height = 23
        Me.dgvView.Size = New System.Drawing.Size(994, 423)
        Me.dgvView.TabIndex = 2
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmExcel, Me.tsmiJust, Me.tsmShowOrder, Me.tsmFormat, Me.tsmDefShow, Me.tsmShare, Me.tsmRefresh, Me.tsmSetup})
        Me.cmsMenu.Name = "cmsMenu"
        '
        'tsmExcel
        '
        Me.tsmExcel.Name = "tsmExcel"
        Me.tsmExcel.Text = "导出EXCEL2003"
        '
        'tsmiJust
        '
        Me.tsmiJust.Name = "tsmiJust"
        Me.tsmiJust.Text = "自动匹配行高列宽"
        '
        'tsmShowOrder
        '
        Me.tsmShowOrder.Name = "tsmShowOrder"
        Me.tsmShowOrder.Text = "设置列显示"
        '
        'tsmFormat
        '
        Me.tsmFormat.Name = "tsmFormat"
        Me.tsmFormat.Text = "设为默认显示样式"
        '
        'tsmDefShow
        '
        Me.tsmDefShow.Name = "tsmDefShow"
        Me.tsmDefShow.Text = "恢复原始显示样式"
        '
        'tsmShare
        '
        Me.tsmShare.Name = "tsmShare"
        Me.tsmShare.Text = "高级查找"
        '
        'tsmRefresh
        '
        Me.tsmRefresh.Name = "tsmRefresh"
        Me.tsmRefresh.Text = "刷新"
        '
        'tsmSetup
        '
        Me.tsmSetup.Name = "tsmSetup"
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
        Me.pnlBottom.Location = New System.Drawing.Point(0, 54)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(994, 54)
        Me.pnlBottom.TabIndex = 1
        '
        'btnFind
        '
        Me.btnFind.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnFind.Location = New System.Drawing.Point(898, 5)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(50, 43)
        Me.btnFind.TabIndex = 6
        Me.btnFind.Text = "查询"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'chkFormat
        '
        Me.chkFormat.AutoSize = True
        Me.chkFormat.Location = New System.Drawing.Point(455, 30)
        Me.chkFormat.Name = "chkFormat"
        Me.chkFormat.Size = New System.Drawing.Size(130, 17)
        Me.chkFormat.TabIndex = 7
        Me.chkFormat.Text = "自动适应行高列宽"
        Me.chkFormat.UseVisualStyleBackColor = True
        '
        'btnAdvance
        '
        Me.btnAdvance.Location = New System.Drawing.Point(950, 5)
        Me.btnAdvance.Name = "btnAdvance"
        Me.btnAdvance.Size = New System.Drawing.Size(51, 43)
        Me.btnAdvance.TabIndex = 8
        Me.btnAdvance.Text = "高級"
        Me.btnAdvance.UseVisualStyleBackColor = True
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
        Me.dat2.Location = New System.Drawing.Point(376, 3)
        Me.dat2.Name = "dat2"
        Me.dat2.Size = New System.Drawing.Size(97, 23)
        Me.dat2.TabIndex = 3
        '
        'lbTo
        '
        Me.lbTo.AutoSize = True
        Me.lbTo.Location = New System.Drawing.Point(357, 9)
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
        Me.dat1.Location = New System.Drawing.Point(255, 3)
        Me.dat1.Name = "dat1"
        Me.dat1.Size = New System.Drawing.Size(99, 23)
        Me.dat1.TabIndex = 1
        '
        'chkDat
        '
        Me.chkDat.AutoSize = True
        Me.chkDat.Location = New System.Drawing.Point(116, 5)
        Me.chkDat.Name = "chkDat"
        Me.chkDat.Size = New System.Drawing.Size(67, 19)
        Me.chkDat.TabIndex = 0
        Me.chkDat.Text = "日期:"
        Me.chkDat.UseVisualStyleBackColor = True
        '
        'pnlToolBar
        '
        Me.pnlToolBar.Controls.Add(Me.lbSYSBH)
        Me.pnlToolBar.Controls.Add(Me.btnClose)
        Me.pnlToolBar.Controls.Add(Me.Button8)
        Me.pnlToolBar.Controls.Add(Me.Button6)
        Me.pnlToolBar.Controls.Add(Me.Button5)
        Me.pnlToolBar.Controls.Add(Me.Button4)
        Me.pnlToolBar.Controls.Add(Me.Button2)
        Me.pnlToolBar.Controls.Add(Me.Button1)
        Me.pnlToolBar.Controls.Add(Me.btnAdd)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(994, 54)
        Me.pnlToolBar.TabIndex = 0
        '
        'lbSYSBH
        '
        Me.lbSYSBH.AutoSize = True
        Me.lbSYSBH.Location = New System.Drawing.Point(830, 20)
        Me.lbSYSBH.Name = "lbSYSBH"
        Me.lbSYSBH.Size = New System.Drawing.Size(14, 14)
        Me.lbSYSBH.TabIndex = 9
        Me.lbSYSBH.Text = "0"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(3, 2)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 50)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "增加&C"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(103, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 50)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "存储&S"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(203, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 50)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "預覽&D"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(303, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 50)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "打印&P"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(403, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 50)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "审核&A"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(503, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 50)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "反审核&W"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(603, 2)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 50)
        Me.Button8.TabIndex = 6
        Me.Button8.Text = "模块&X"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(703, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 50)
        Me.btnClose.TabIndex = 7
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "关闭&E"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 534)
        Me.pnlBottomts.Name = "pnlBottomts"
        Me.pnlBottomts.Size = New System.Drawing.Size(994, 31)
        Me.pnlBottomts.TabIndex = 1
        '
        'ufrmRepOne
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(1008, 600)
        Me.Controls.Add(Me.tcMain)
        Me.Name = "ufrmRepOne"
        Me.Text = "ufrmRepOne"
        Me.tcMain.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.pnlShowClient.ResumeLayout(False)
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlToolBar.PerformLayout()
        Me.pnlBottomts.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Protected Friend WithEvents tabPage1 As System.Windows.Forms.TabPage
    Protected Friend WithEvents pnlShowClient As System.Windows.Forms.Panel
    Protected Friend WithEvents dgvView As RALBETRA.ufrmRepOne.RowMergeView
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiJust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShowOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDefShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmShare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSetup As System.Windows.Forms.ToolStripMenuItem
    Protected Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Protected Friend WithEvents btnFind As System.Windows.Forms.Button
    Protected Friend WithEvents chkFormat As System.Windows.Forms.CheckBox
    Protected Friend WithEvents btnAdvance As System.Windows.Forms.Button
    Protected Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Protected Friend WithEvents lbKey As System.Windows.Forms.Label
    Protected Friend WithEvents dat2 As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents lbTo As System.Windows.Forms.Label
    Protected Friend WithEvents dat1 As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents chkDat As System.Windows.Forms.CheckBox
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Protected Friend WithEvents lbSYSBH As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Protected Friend WithEvents pnlBottomts As System.Windows.Forms.Panel

End Class
