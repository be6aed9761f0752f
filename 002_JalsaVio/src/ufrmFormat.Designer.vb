<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmFormat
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmFormat))
        Me.pnlclient = New System.Windows.Forms.Panel
        Me.pnlMainPanel = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tp2 = New System.Windows.Forms.TabPage
        Me.DataGridView2 = New System.Windows.Forms.DataGridView
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmsPop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi2 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi3 = New System.Windows.Forms.ToolStripMenuItem
        Me.tss1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmi8 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi9 = New System.Windows.Forms.ToolStripMenuItem
        Me.DsMain = New System.Data.DataSet
        Me.pnlUsernow = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.lbPREVID = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.pnlUser = New System.Windows.Forms.Panel
        Me.dgvUser = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.pnlUserlisttop = New System.Windows.Forms.Panel
        Me.lbID = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBH = New System.Windows.Forms.TextBox
        Me.tvData = New System.Windows.Forms.TreeView
        Me.pnlToolBar = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.adtMain = New SqlOleDb.OleDbDataAdapter
        Me.delCommand = New SqlOleDb.OleDbCommand
        Me.insCommand = New SqlOleDb.OleDbCommand
        Me.selCommand = New SqlOleDb.OleDbCommand
        Me.updCommand = New SqlOleDb.OleDbCommand
        Me.adpMain = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand
        Me.pnlclient.SuspendLayout()
        Me.pnlMainPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tp2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsPop.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUsernow.SuspendLayout()
        Me.pnlUser.SuspendLayout()
        CType(Me.dgvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUserlisttop.SuspendLayout()
        Me.pnlToolBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlclient
        '
        Me.pnlclient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlclient.Controls.Add(Me.pnlMainPanel)
        Me.pnlclient.Controls.Add(Me.tvData)
        Me.pnlclient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlclient.Location = New System.Drawing.Point(0, 59)
        Me.pnlclient.Name = "pnlclient"
        Me.pnlclient.Size = New System.Drawing.Size(583, 418)
        Me.pnlclient.TabIndex = 5
        '
        'pnlMainPanel
        '
        Me.pnlMainPanel.Controls.Add(Me.Panel1)
        Me.pnlMainPanel.Controls.Add(Me.pnlUser)
        Me.pnlMainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMainPanel.Location = New System.Drawing.Point(233, 0)
        Me.pnlMainPanel.Name = "pnlMainPanel"
        Me.pnlMainPanel.Size = New System.Drawing.Size(346, 414)
        Me.pnlMainPanel.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tcMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 198)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 216)
        Me.Panel1.TabIndex = 23
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tp2)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.ItemSize = New System.Drawing.Size(120, 24)
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(346, 216)
        Me.tcMain.TabIndex = 25
        '
        'tp2
        '
        Me.tp2.Controls.Add(Me.DataGridView2)
        Me.tp2.Controls.Add(Me.pnlUsernow)
        Me.tp2.Location = New System.Drawing.Point(4, 28)
        Me.tp2.Name = "tp2"
        Me.tp2.Padding = New System.Windows.Forms.Padding(3)
        Me.tp2.Size = New System.Drawing.Size(338, 184)
        Me.tp2.TabIndex = 1
        Me.tp2.Text = "设置表格列属性"
        Me.tp2.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column5, Me.Column8, Me.Column9})
        Me.DataGridView2.ContextMenuStrip = Me.cmsPop
        Me.DataGridView2.DataSource = Me.DsMain
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 55)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersWidth = 32
        Me.DataGridView2.RowTemplate.Height = 23
        Me.DataGridView2.Size = New System.Drawing.Size(332, 126)
        Me.DataGridView2.TabIndex = 26
        '
        'Column7
        '
        Me.Column7.HeaderText = "Column7"
        Me.Column7.Name = "Column7"
        '
        'Column5
        '
        Me.Column5.HeaderText = "Column5"
        Me.Column5.Name = "Column5"
        '
        'Column8
        '
        Me.Column8.HeaderText = "Column8"
        Me.Column8.Name = "Column8"
        '
        'Column9
        '
        Me.Column9.HeaderText = "Column9"
        Me.Column9.Name = "Column9"
        '
        'cmsPop
        '
        Me.cmsPop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi1, Me.tsmi2, Me.tsmi3, Me.tss1, Me.tsmi8, Me.tsmi9})
        Me.cmsPop.Name = "cmsMenu"
        Me.cmsPop.Size = New System.Drawing.Size(143, 120)
        '
        'tsmi1
        '
        Me.tsmi1.Name = "tsmi1"
        Me.tsmi1.Size = New System.Drawing.Size(142, 22)
        Me.tsmi1.Text = "选中多行(列)"
        '
        'tsmi2
        '
        Me.tsmi2.Name = "tsmi2"
        Me.tsmi2.Size = New System.Drawing.Size(142, 22)
        Me.tsmi2.Text = "不选多行(列)"
        '
        'tsmi3
        '
        Me.tsmi3.Name = "tsmi3"
        Me.tsmi3.Size = New System.Drawing.Size(142, 22)
        Me.tsmi3.Text = "反选多行(列)"
        '
        'tss1
        '
        Me.tss1.Name = "tss1"
        Me.tss1.Size = New System.Drawing.Size(139, 6)
        '
        'tsmi8
        '
        Me.tsmi8.Name = "tsmi8"
        Me.tsmi8.Size = New System.Drawing.Size(142, 22)
        Me.tsmi8.Text = "选中整个表格"
        '
        'tsmi9
        '
        Me.tsmi9.Name = "tsmi9"
        Me.tsmi9.Size = New System.Drawing.Size(142, 22)
        Me.tsmi9.Text = "清空整个表格"
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        '
        'pnlUsernow
        '
        Me.pnlUsernow.Controls.Add(Me.Label2)
        Me.pnlUsernow.Controls.Add(Me.Label1)
        Me.pnlUsernow.Controls.Add(Me.Button1)
        Me.pnlUsernow.Controls.Add(Me.lbPREVID)
        Me.pnlUsernow.Controls.Add(Me.Button8)
        Me.pnlUsernow.Controls.Add(Me.Button13)
        Me.pnlUsernow.Controls.Add(Me.Label6)
        Me.pnlUsernow.Controls.Add(Me.TextBox2)
        Me.pnlUsernow.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUsernow.Location = New System.Drawing.Point(3, 3)
        Me.pnlUsernow.Name = "pnlUsernow"
        Me.pnlUsernow.Size = New System.Drawing.Size(332, 52)
        Me.pnlUsernow.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(337, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(217, 14)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "设置完成后要重新打开方可见效哦"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(546, 14)
        Me.Label1.TabIndex = 55
        Me.Label1.Text = "操作顺序:1)在下表中修改列的标题、宽度等属性;2)点击[存储]按钮;3)点击[关闭]按钮"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(277, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(53, 27)
        Me.Button1.TabIndex = 54
        Me.Button1.Text = "关闭"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbPREVID
        '
        Me.lbPREVID.AutoSize = True
        Me.lbPREVID.Location = New System.Drawing.Point(-49, 3)
        Me.lbPREVID.Name = "lbPREVID"
        Me.lbPREVID.Size = New System.Drawing.Size(14, 14)
        Me.lbPREVID.TabIndex = 53
        Me.lbPREVID.Text = "0"
        '
        'Button8
        '
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button8.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Button8.ForeColor = System.Drawing.Color.Black
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(215, 21)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(62, 27)
        Me.Button8.TabIndex = 48
        Me.Button8.TabStop = False
        Me.Button8.Text = "存储"
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button13.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Black
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(211, 21)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(65, 27)
        Me.Button13.TabIndex = 47
        Me.Button13.TabStop = False
        Me.Button13.Text = "刷新"
        Me.Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 28)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "操作用户:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(78, 23)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(131, 23)
        Me.TextBox2.TabIndex = 45
        '
        'pnlUser
        '
        Me.pnlUser.Controls.Add(Me.dgvUser)
        Me.pnlUser.Controls.Add(Me.pnlUserlisttop)
        Me.pnlUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUser.Location = New System.Drawing.Point(0, 0)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(346, 198)
        Me.pnlUser.TabIndex = 21
        Me.pnlUser.Visible = False
        '
        'dgvUser
        '
        Me.dgvUser.AllowUserToAddRows = False
        Me.dgvUser.AllowUserToDeleteRows = False
        Me.dgvUser.AllowUserToOrderColumns = True
        Me.dgvUser.AutoGenerateColumns = False
        Me.dgvUser.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvUser.BackgroundColor = System.Drawing.Color.White
        Me.dgvUser.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUser.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.dgvUser.DataSource = Me.DsMain
        Me.dgvUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvUser.Location = New System.Drawing.Point(0, 33)
        Me.dgvUser.Name = "dgvUser"
        Me.dgvUser.RowHeadersWidth = 20
        Me.dgvUser.RowTemplate.Height = 23
        Me.dgvUser.Size = New System.Drawing.Size(346, 165)
        Me.dgvUser.TabIndex = 24
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "Column3"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "Column4"
        Me.Column4.Name = "Column4"
        '
        'pnlUserlisttop
        '
        Me.pnlUserlisttop.Controls.Add(Me.lbID)
        Me.pnlUserlisttop.Controls.Add(Me.Button5)
        Me.pnlUserlisttop.Controls.Add(Me.Button6)
        Me.pnlUserlisttop.Controls.Add(Me.Button7)
        Me.pnlUserlisttop.Controls.Add(Me.Label4)
        Me.pnlUserlisttop.Controls.Add(Me.txtBH)
        Me.pnlUserlisttop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUserlisttop.Location = New System.Drawing.Point(0, 0)
        Me.pnlUserlisttop.Name = "pnlUserlisttop"
        Me.pnlUserlisttop.Size = New System.Drawing.Size(346, 33)
        Me.pnlUserlisttop.TabIndex = 29
        '
        'lbID
        '
        Me.lbID.AutoSize = True
        Me.lbID.Location = New System.Drawing.Point(-33, 3)
        Me.lbID.Name = "lbID"
        Me.lbID.Size = New System.Drawing.Size(14, 14)
        Me.lbID.TabIndex = 30
        Me.lbID.Text = "0"
        '
        'Button5
        '
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Blue
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(581, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 27)
        Me.Button5.TabIndex = 28
        Me.Button5.TabStop = False
        Me.Button5.Text = "刪除"
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button6.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Blue
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(516, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(65, 27)
        Me.Button6.TabIndex = 27
        Me.Button6.TabStop = False
        Me.Button6.Text = "存儲"
        Me.Button6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button7.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Blue
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(454, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(62, 27)
        Me.Button7.TabIndex = 26
        Me.Button7.TabStop = False
        Me.Button7.Text = "添加"
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "当前组别:"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(91, 5)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.ReadOnly = True
        Me.txtBH.Size = New System.Drawing.Size(167, 23)
        Me.txtBH.TabIndex = 23
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvData.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.tvData.ForeColor = System.Drawing.Color.Blue
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.Indent = 30
        Me.tvData.ItemHeight = 30
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Name = "tvData"
        Me.tvData.Size = New System.Drawing.Size(233, 414)
        Me.tvData.TabIndex = 0
        Me.tvData.Visible = False
        '
        'pnlToolBar
        '
        Me.pnlToolBar.BackColor = System.Drawing.Color.Transparent
        Me.pnlToolBar.BackgroundImage = CType(resources.GetObject("pnlToolBar.BackgroundImage"), System.Drawing.Image)
        Me.pnlToolBar.Controls.Add(Me.btnClose)
        Me.pnlToolBar.Controls.Add(Me.btnAdd)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(583, 59)
        Me.pnlToolBar.TabIndex = 6
        Me.pnlToolBar.Visible = False
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(117, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(118, 57)
        Me.btnClose.TabIndex = 4
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "關閉&Esc"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("宋体", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.ForeColor = System.Drawing.Color.Black
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(0, 1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(118, 57)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "刷新&C"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'adtMain
        '
        Me.adtMain.DeleteCommand = Me.delCommand
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.InsertCommand = Me.insCommand
        Me.adtMain.SelectCommand = Me.selCommand
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMain.UpdateCommand = Me.updCommand
        '
        'delCommand
        '
        Me.delCommand.CommandText = "DELETE FROM TBSYSUSER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (GRPID = ?) AND (YHID = ?)"
        Me.delCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("GRPID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GRPID", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("YHID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "YHID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'insCommand
        '
        Me.insCommand.CommandText = "INSERT INTO TBSYSUSER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (GRPID, YHID, YHNAM, YHBM, ISUSRTRT, YHGH, ISGRPTRT)" &
    "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES (?,?,?,?,?,?,?)"
        Me.insCommand.CommandTimeout = 0
        Me.insCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("GRPID", SqlOleDb.OleDbType.BigInt, 8, "GRPID"), New SqlOleDb.OleDbParameter("YHID", SqlOleDb.OleDbType.BigInt, 8, "YHID"), New SqlOleDb.OleDbParameter("YHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "YHNAM"), New SqlOleDb.OleDbParameter("YHBM", SqlOleDb.OleDbType.VarChar, 30, "YHBM"), New SqlOleDb.OleDbParameter("ISUSRTRT", SqlOleDb.OleDbType.[Boolean], 1, "ISUSRTRT"), New SqlOleDb.OleDbParameter("YHGH", SqlOleDb.OleDbType.VarChar, 12, "YHGH"), New SqlOleDb.OleDbParameter("ISGRPTRT", SqlOleDb.OleDbType.[Boolean], 1, "ISGRPTRT")})
        '
        'selCommand
        '
        Me.selCommand.CommandText = "SELECT GRPID, YHID, YHGH, YHNAM, YHBM, ISUSRTRT, ISGRPTRT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM TBSYSUSER"
        Me.selCommand.CommandTimeout = 0
        '
        'updCommand
        '
        Me.updCommand.CommandText = "UPDATE TBSYSUSER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET ISUSRTRT = ?, ISGRPTRT = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (GRPID = ?) AND (YHID = ?)"
        Me.updCommand.CommandTimeout = 0
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ISUSRTRT", SqlOleDb.OleDbType.[Boolean], 1, "ISUSRTRT"), New SqlOleDb.OleDbParameter("ISGRPTRT", SqlOleDb.OleDbType.[Boolean], 1, "ISGRPTRT"), New SqlOleDb.OleDbParameter("Original_GRPID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GRPID", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_YHID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "YHID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'adpMain
        '
        Me.adpMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adpMain.SelectCommand = Me.OleDbCommand3
        Me.adpMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adpMain.UpdateCommand = Me.OleDbCommand4
        '
        'OleDbCommand3
        '
        Me.OleDbCommand3.CommandText = "SELECT EMPNO, empnam, SYSBH, COLHEAD, COLDISPLAYXH, COLWIDTH, COLFROZEN, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      COLSHOW, ISREAD, ISHIDE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM vTbsysformat" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (1 = 2)"
        Me.OleDbCommand3.CommandTimeout = 0
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = "UPDATE    TBSYSFORMAT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET              ISREAD = ?, ISHIDE = ?, COLHEAD = ?, COLDISPLAYXH = ?, COLW" &
    "IDTH = ?, COLFROZEN = ?, COLSHOW = ?, ISMUST = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand4.CommandTimeout = 0
        Me.OleDbCommand4.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ISREAD", SqlOleDb.OleDbType.[Boolean], 1, "ISREAD"), New SqlOleDb.OleDbParameter("ISHIDE", SqlOleDb.OleDbType.[Boolean], 1, "ISHIDE"), New SqlOleDb.OleDbParameter("COLHEAD", SqlOleDb.OleDbType.LongVarWChar, 30, "COLHEAD"), New SqlOleDb.OleDbParameter("COLDISPLAYXH", SqlOleDb.OleDbType.[Integer], 4, "COLDISPLAYXH"), New SqlOleDb.OleDbParameter("COLWIDTH", SqlOleDb.OleDbType.[Integer], 4, "COLWIDTH"), New SqlOleDb.OleDbParameter("COLFROZEN", SqlOleDb.OleDbType.[Boolean], 1, "COLFROZEN"), New SqlOleDb.OleDbParameter("COLSHOW", SqlOleDb.OleDbType.[Boolean], 1, "COLSHOW"), New SqlOleDb.OleDbParameter("ISMUST", SqlOleDb.OleDbType.[Boolean], 1, "ISMUST"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'ufrmFormat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(583, 477)
        Me.Controls.Add(Me.pnlclient)
        Me.Controls.Add(Me.pnlToolBar)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ufrmFormat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.pnlclient.ResumeLayout(False)
        Me.pnlMainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tp2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsPop.ResumeLayout(False)
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUsernow.ResumeLayout(False)
        Me.pnlUsernow.PerformLayout()
        Me.pnlUser.ResumeLayout(False)
        CType(Me.dgvUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUserlisttop.ResumeLayout(False)
        Me.pnlUserlisttop.PerformLayout()
        Me.pnlToolBar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents pnlclient As System.Windows.Forms.Panel
    Friend WithEvents pnlMainPanel As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlUser As System.Windows.Forms.Panel
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents dgvUser As System.Windows.Forms.DataGridView
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tp2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents pnlUsernow As System.Windows.Forms.Panel
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlUserlisttop As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBH As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents lbID As System.Windows.Forms.Label
    Friend WithEvents lbPREVID As System.Windows.Forms.Label
    Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents delCommand As SqlOleDb.OleDbCommand
    Friend WithEvents insCommand As SqlOleDb.OleDbCommand
    Friend WithEvents selCommand As SqlOleDb.OleDbCommand
    Friend WithEvents updCommand As SqlOleDb.OleDbCommand
    Friend WithEvents DsMain As System.Data.DataSet
    Friend WithEvents adpMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand3 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand4 As SqlOleDb.OleDbCommand
    Friend WithEvents cmsPop As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmi1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmi8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
