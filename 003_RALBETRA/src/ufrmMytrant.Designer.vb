<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmMytrant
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmMytrant))
        Me.pnlclient = New System.Windows.Forms.Panel()
        Me.pnlMainPanel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tp1 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.cmsPop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.pnlgrouptrant = New System.Windows.Forms.Panel()
        Me.chkRep1 = New System.Windows.Forms.CheckBox()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.tp2 = New System.Windows.Forms.TabPage()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.pnlUsernow = New System.Windows.Forms.Panel()
        Me.chkRep2 = New System.Windows.Forms.CheckBox()
        Me.r4 = New System.Windows.Forms.RadioButton()
        Me.r3 = New System.Windows.Forms.RadioButton()
        Me.lbPREVID = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.pnlUser = New System.Windows.Forms.Panel()
        Me.dgvUser = New System.Windows.Forms.DataGridView()
        Me.pnlUserlisttop = New System.Windows.Forms.Panel()
        Me.lbID = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBH = New System.Windows.Forms.TextBox()
        Me.tvData = New System.Windows.Forms.TreeView()
        Me.pnlToolBar = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.delCommand = New SqlOleDb.OleDbCommand()
        Me.insCommand = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.adpMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand()
        Me.pnlclient.SuspendLayout()
        Me.pnlMainPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tp1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsPop.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlgrouptrant.SuspendLayout()
        Me.tp2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlclient.Location = New System.Drawing.Point(0, 48)
        Me.pnlclient.Name = "pnlclient"
        Me.pnlclient.Size = New System.Drawing.Size(608, 370)
        Me.pnlclient.TabIndex = 5
        '
        'pnlMainPanel
        '
        Me.pnlMainPanel.Controls.Add(Me.Panel1)
        Me.pnlMainPanel.Controls.Add(Me.pnlUser)
        Me.pnlMainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMainPanel.Location = New System.Drawing.Point(236, 0)
        Me.pnlMainPanel.Name = "pnlMainPanel"
        Me.pnlMainPanel.Size = New System.Drawing.Size(368, 366)
        Me.pnlMainPanel.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tcMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 198)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 168)
        Me.Panel1.TabIndex = 23
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tp1)
        Me.tcMain.Controls.Add(Me.tp2)
        Me.tcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcMain.ItemSize = New System.Drawing.Size(120, 24)
        Me.tcMain.Location = New System.Drawing.Point(0, 0)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(368, 168)
        Me.tcMain.TabIndex = 25
        '
        'tp1
        '
        Me.tp1.Controls.Add(Me.DataGridView1)
        Me.tp1.Controls.Add(Me.pnlgrouptrant)
        Me.tp1.Location = New System.Drawing.Point(4, 28)
        Me.tp1.Name = "tp1"
        Me.tp1.Padding = New System.Windows.Forms.Padding(3)
        Me.tp1.Size = New System.Drawing.Size(360, 136)
        Me.tp1.TabIndex = 0
        Me.tp1.Text = "组权限"
        Me.tp1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.ContextMenuStrip = Me.cmsPop
        Me.DataGridView1.DataSource = Me.DsMain
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 38)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersWidth = 30
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.Size = New System.Drawing.Size(354, 95)
        Me.DataGridView1.TabIndex = 26
        '
        'cmsPop
        '
        Me.cmsPop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi1, Me.tsmi2, Me.tsmi3, Me.tss1, Me.tsmi8, Me.tsmi9, Me.tss2, Me.tsmi10, Me.tsmi11, Me.tsmi12, Me.tsmi13})
        Me.cmsPop.Name = "cmsMenu"
        Me.cmsPop.Size = New System.Drawing.Size(153, 236)
        '
        'tsmi1
        '
        Me.tsmi1.Name = "tsmi1"
        Me.tsmi1.Size = New System.Drawing.Size(152, 22)
        Me.tsmi1.Text = "选中多行(列)"
        '
        'tsmi2
        '
        Me.tsmi2.Name = "tsmi2"
        Me.tsmi2.Size = New System.Drawing.Size(152, 22)
        Me.tsmi2.Text = "不选多行(列)"
        '
        'tsmi3
        '
        Me.tsmi3.Name = "tsmi3"
        Me.tsmi3.Size = New System.Drawing.Size(152, 22)
        Me.tsmi3.Text = "反选多行(列)"
        '
        'tss1
        '
        Me.tss1.Name = "tss1"
        Me.tss1.Size = New System.Drawing.Size(149, 6)
        '
        'tsmi8
        '
        Me.tsmi8.Name = "tsmi8"
        Me.tsmi8.Size = New System.Drawing.Size(152, 22)
        Me.tsmi8.Text = "选中整个表格"
        '
        'tsmi9
        '
        Me.tsmi9.Name = "tsmi9"
        Me.tsmi9.Size = New System.Drawing.Size(152, 22)
        Me.tsmi9.Text = "清空整个表格"
        '
        'tss2
        '
        Me.tss2.Name = "tss2"
        Me.tss2.Size = New System.Drawing.Size(149, 6)
        '
        'tsmi10
        '
        Me.tsmi10.Name = "tsmi10"
        Me.tsmi10.Size = New System.Drawing.Size(152, 22)
        Me.tsmi10.Text = "记录格式"
        '
        'tsmi11
        '
        Me.tsmi11.Name = "tsmi11"
        Me.tsmi11.Size = New System.Drawing.Size(152, 22)
        Me.tsmi11.Text = "删除格式"
        '
        'tsmi12
        '
        Me.tsmi12.Name = "tsmi12"
        Me.tsmi12.Size = New System.Drawing.Size(152, 22)
        Me.tsmi12.Text = "冻结列"
        '
        'tsmi13
        '
        Me.tsmi13.Name = "tsmi13"
        Me.tsmi13.Size = New System.Drawing.Size(152, 22)
        Me.tsmi13.Text = "自动格式"
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlgrouptrant
        '
        Me.pnlgrouptrant.Controls.Add(Me.chkRep1)
        Me.pnlgrouptrant.Controls.Add(Me.rb2)
        Me.pnlgrouptrant.Controls.Add(Me.rb1)
        Me.pnlgrouptrant.Controls.Add(Me.ComboBox1)
        Me.pnlgrouptrant.Controls.Add(Me.Label1)
        Me.pnlgrouptrant.Controls.Add(Me.Button2)
        Me.pnlgrouptrant.Controls.Add(Me.Button11)
        Me.pnlgrouptrant.Controls.Add(Me.Button12)
        Me.pnlgrouptrant.Controls.Add(Me.Label5)
        Me.pnlgrouptrant.Controls.Add(Me.TextBox1)
        Me.pnlgrouptrant.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlgrouptrant.Location = New System.Drawing.Point(3, 3)
        Me.pnlgrouptrant.Name = "pnlgrouptrant"
        Me.pnlgrouptrant.Size = New System.Drawing.Size(354, 35)
        Me.pnlgrouptrant.TabIndex = 29
        '
        'chkRep1
        '
        Me.chkRep1.AutoSize = True
        Me.chkRep1.Location = New System.Drawing.Point(697, 8)
        Me.chkRep1.Name = "chkRep1"
        Me.chkRep1.Size = New System.Drawing.Size(96, 18)
        Me.chkRep1.TabIndex = 46
        Me.chkRep1.Text = "仅显示报表"
        Me.chkRep1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(638, 6)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(53, 18)
        Me.rb2.TabIndex = 45
        Me.rb2.Text = "列选"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Checked = True
        Me.rb1.Location = New System.Drawing.Point(582, 6)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(53, 18)
        Me.rb1.TabIndex = 44
        Me.rb1.TabStop = True
        Me.rb1.Text = "行选"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"全部"})
        Me.ComboBox1.Location = New System.Drawing.Point(316, 6)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 22)
        Me.ComboBox1.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(260, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 14)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "子系统:"
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(576, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(61, 27)
        Me.Button2.TabIndex = 36
        Me.Button2.TabStop = False
        Me.Button2.Text = "高级"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button11
        '
        Me.Button11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button11.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(512, 2)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(63, 27)
        Me.Button11.TabIndex = 34
        Me.Button11.TabStop = False
        Me.Button11.Text = "存儲"
        Me.Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button12.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(447, 2)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(65, 27)
        Me.Button12.TabIndex = 33
        Me.Button12.TabStop = False
        Me.Button12.Text = "刷新"
        Me.Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "当前组别:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(87, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(167, 23)
        Me.TextBox1.TabIndex = 30
        '
        'tp2
        '
        Me.tp2.Controls.Add(Me.DataGridView2)
        Me.tp2.Controls.Add(Me.pnlUsernow)
        Me.tp2.Location = New System.Drawing.Point(4, 28)
        Me.tp2.Name = "tp2"
        Me.tp2.Padding = New System.Windows.Forms.Padding(3)
        Me.tp2.Size = New System.Drawing.Size(360, 136)
        Me.tp2.TabIndex = 1
        Me.tp2.Text = "其它权限"
        Me.tp2.UseVisualStyleBackColor = True
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToOrderColumns = True
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.ContextMenuStrip = Me.cmsPop
        Me.DataGridView2.DataSource = Me.DsMain
        Me.DataGridView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView2.Location = New System.Drawing.Point(3, 38)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersWidth = 30
        Me.DataGridView2.RowTemplate.Height = 23
        Me.DataGridView2.Size = New System.Drawing.Size(774, 222)
        Me.DataGridView2.TabIndex = 26
        Me.DataGridView2.Visible = False
        '
        'pnlUsernow
        '
        Me.pnlUsernow.Controls.Add(Me.chkRep2)
        Me.pnlUsernow.Controls.Add(Me.r4)
        Me.pnlUsernow.Controls.Add(Me.r3)
        Me.pnlUsernow.Controls.Add(Me.lbPREVID)
        Me.pnlUsernow.Controls.Add(Me.ComboBox3)
        Me.pnlUsernow.Controls.Add(Me.Label3)
        Me.pnlUsernow.Controls.Add(Me.Button3)
        Me.pnlUsernow.Controls.Add(Me.Button8)
        Me.pnlUsernow.Controls.Add(Me.Button13)
        Me.pnlUsernow.Controls.Add(Me.Label6)
        Me.pnlUsernow.Controls.Add(Me.TextBox2)
        Me.pnlUsernow.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUsernow.Location = New System.Drawing.Point(3, 3)
        Me.pnlUsernow.Name = "pnlUsernow"
        Me.pnlUsernow.Size = New System.Drawing.Size(774, 35)
        Me.pnlUsernow.TabIndex = 28
        Me.pnlUsernow.Visible = False
        '
        'chkRep2
        '
        Me.chkRep2.AutoSize = True
        Me.chkRep2.Location = New System.Drawing.Point(696, 6)
        Me.chkRep2.Name = "chkRep2"
        Me.chkRep2.Size = New System.Drawing.Size(84, 16)
        Me.chkRep2.TabIndex = 56
        Me.chkRep2.Text = "仅显示报表"
        Me.chkRep2.UseVisualStyleBackColor = True
        '
        'r4
        '
        Me.r4.AutoSize = True
        Me.r4.Location = New System.Drawing.Point(637, 7)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(47, 16)
        Me.r4.TabIndex = 55
        Me.r4.Text = "列选"
        Me.r4.UseVisualStyleBackColor = True
        '
        'r3
        '
        Me.r3.AutoSize = True
        Me.r3.Checked = True
        Me.r3.Location = New System.Drawing.Point(581, 7)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(47, 16)
        Me.r3.TabIndex = 54
        Me.r3.TabStop = True
        Me.r3.Text = "行选"
        Me.r3.UseVisualStyleBackColor = True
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
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"全部", "基础", "业务", "采购", "仓库", "生产", "财务", "行政", "人事", "委外", "分析"})
        Me.ComboBox3.Location = New System.Drawing.Point(316, 5)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(120, 22)
        Me.ComboBox3.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(260, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 14)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "子系统:"
        '
        'Button3
        '
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(575, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(61, 27)
        Me.Button3.TabIndex = 50
        Me.Button3.TabStop = False
        Me.Button3.Text = "高级"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button8
        '
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button8.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Button8.ForeColor = System.Drawing.Color.Blue
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(512, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(63, 27)
        Me.Button8.TabIndex = 48
        Me.Button8.TabStop = False
        Me.Button8.Text = "存儲"
        Me.Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button13.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Blue
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.Location = New System.Drawing.Point(447, 3)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(65, 27)
        Me.Button13.TabIndex = 47
        Me.Button13.TabStop = False
        Me.Button13.Text = "刷新"
        Me.Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "当前用户:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(87, 5)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(167, 23)
        Me.TextBox2.TabIndex = 45
        '
        'pnlUser
        '
        Me.pnlUser.Controls.Add(Me.dgvUser)
        Me.pnlUser.Controls.Add(Me.pnlUserlisttop)
        Me.pnlUser.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUser.Location = New System.Drawing.Point(0, 0)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Size = New System.Drawing.Size(368, 198)
        Me.pnlUser.TabIndex = 21
        '
        'dgvUser
        '
        Me.dgvUser.AllowUserToAddRows = False
        Me.dgvUser.AllowUserToDeleteRows = False
        Me.dgvUser.AllowUserToOrderColumns = True
        Me.dgvUser.AutoGenerateColumns = False
        Me.dgvUser.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvUser.BackgroundColor = System.Drawing.Color.White
        Me.dgvUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvUser.DataSource = Me.DsMain
        Me.dgvUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvUser.Location = New System.Drawing.Point(0, 33)
        Me.dgvUser.Name = "dgvUser"
        Me.dgvUser.RowHeadersWidth = 30
        Me.dgvUser.RowTemplate.Height = 23
        Me.dgvUser.Size = New System.Drawing.Size(368, 165)
        Me.dgvUser.TabIndex = 24
        '
        'pnlUserlisttop
        '
        Me.pnlUserlisttop.Controls.Add(Me.lbID)
        Me.pnlUserlisttop.Controls.Add(Me.Button1)
        Me.pnlUserlisttop.Controls.Add(Me.Button5)
        Me.pnlUserlisttop.Controls.Add(Me.Button6)
        Me.pnlUserlisttop.Controls.Add(Me.Button7)
        Me.pnlUserlisttop.Controls.Add(Me.Label4)
        Me.pnlUserlisttop.Controls.Add(Me.txtBH)
        Me.pnlUserlisttop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlUserlisttop.Location = New System.Drawing.Point(0, 0)
        Me.pnlUserlisttop.Name = "pnlUserlisttop"
        Me.pnlUserlisttop.Size = New System.Drawing.Size(368, 33)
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
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(646, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 27)
        Me.Button1.TabIndex = 29
        Me.Button1.TabStop = False
        Me.Button1.Text = "高级"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button5.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlText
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
        Me.tvData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.Indent = 30
        Me.tvData.ItemHeight = 30
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Name = "tvData"
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(236, 366)
        Me.tvData.TabIndex = 0
        '
        'pnlToolBar
        '
        Me.pnlToolBar.BackColor = System.Drawing.Color.Transparent
        Me.pnlToolBar.BackgroundImage = CType(resources.GetObject("pnlToolBar.BackgroundImage"), System.Drawing.Image)
        Me.pnlToolBar.Controls.Add(Me.btnClose)
        Me.pnlToolBar.Controls.Add(Me.btnAdd)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(608, 48)
        Me.pnlToolBar.TabIndex = 6
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(119, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(118, 47)
        Me.btnClose.TabIndex = 4
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "關閉&Esc"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(2, 1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(118, 47)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "刷新&C"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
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
        Me.delCommand.CommandTimeout = 0
        Me.delCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("GRPID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GRPID", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("YHID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "YHID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'insCommand
        '
        Me.insCommand.CommandText = "INSERT INTO TBSYSUSER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (GRPID, YHID, YHNAM, Y" & _
            "HBM, ISUSRTRT, YHGH, ISGRPTRT)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES (?,?,?,?,?,?,?)"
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
        Me.updCommand.CommandText = "UPDATE TBSYSUSER" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET ISUSRTRT = ?, ISGRPTRT = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (GRPID = ?) AND (" & _
            "YHID = ?)"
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
        Me.OleDbCommand3.CommandText = resources.GetString("OleDbCommand3.CommandText")
        Me.OleDbCommand3.CommandTimeout = 0
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = resources.GetString("OleDbCommand4.CommandText")
        Me.OleDbCommand4.CommandTimeout = 0
        Me.OleDbCommand4.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("NEW", SqlOleDb.OleDbType.[Boolean], 1, "NEW"), New SqlOleDb.OleDbParameter("SAV", SqlOleDb.OleDbType.[Boolean], 1, "SAV"), New SqlOleDb.OleDbParameter("DEL", SqlOleDb.OleDbType.[Boolean], 1, "DEL"), New SqlOleDb.OleDbParameter("PRT", SqlOleDb.OleDbType.[Boolean], 1, "PRT"), New SqlOleDb.OleDbParameter("CHK", SqlOleDb.OleDbType.[Boolean], 1, "CHK"), New SqlOleDb.OleDbParameter("LOOK", SqlOleDb.OleDbType.[Boolean], 1, "LOOK"), New SqlOleDb.OleDbParameter("SETUP", SqlOleDb.OleDbType.[Boolean], 1, "SETUP"), New SqlOleDb.OleDbParameter("SAVF", SqlOleDb.OleDbType.[Boolean], 1, "SAVF"), New SqlOleDb.OleDbParameter("ONEPAGE", SqlOleDb.OleDbType.[Boolean], 1, "ONEPAGE"), New SqlOleDb.OleDbParameter("DATA1", SqlOleDb.OleDbType.[Boolean], 1, "DATA1"), New SqlOleDb.OleDbParameter("DATA2", SqlOleDb.OleDbType.[Boolean], 1, "DATA2"), New SqlOleDb.OleDbParameter("REFRESH", SqlOleDb.OleDbType.[Boolean], 1, "REFRESH"), New SqlOleDb.OleDbParameter("EXPCEL", SqlOleDb.OleDbType.[Boolean], 1, "EXPCEL"), New SqlOleDb.OleDbParameter("FIND", SqlOleDb.OleDbType.[Boolean], 1, "FIND"), New SqlOleDb.OleDbParameter("FINDADV", SqlOleDb.OleDbType.[Boolean], 1, "FINDADV"), New SqlOleDb.OleDbParameter("UCHK", SqlOleDb.OleDbType.[Boolean], 1, "UCHK"), New SqlOleDb.OleDbParameter("SHOW", SqlOleDb.OleDbType.[Boolean], 1, "SHOW"), New SqlOleDb.OleDbParameter("SYSLOG", SqlOleDb.OleDbType.[Boolean], 1, "SYSLOG"), New SqlOleDb.OleDbParameter("SYSLOCK", SqlOleDb.OleDbType.[Boolean], 1, "SYSLOCK"), New SqlOleDb.OleDbParameter("PRCLOCK", SqlOleDb.OleDbType.[Boolean], 1, "PRCLOCK"), New SqlOleDb.OleDbParameter("ALLEDT", SqlOleDb.OleDbType.[Boolean], 1, "ALLEDT"), New SqlOleDb.OleDbParameter("CELLTRT", SqlOleDb.OleDbType.[Boolean], 1, "CELLTRT"), New SqlOleDb.OleDbParameter("Original_ISGRP", SqlOleDb.OleDbType.Integer, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ISGRP", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_GRPUSRID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GRPUSRID", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_MODBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MODBH", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_TRTID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TRTID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'ufrmMytrant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(608, 418)
        Me.Controls.Add(Me.pnlclient)
        Me.Controls.Add(Me.pnlToolBar)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "ufrmMytrant"
        Me.pnlclient.ResumeLayout(False)
        Me.pnlMainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.tp1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsPop.ResumeLayout(False)
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlgrouptrant.ResumeLayout(False)
        Me.pnlgrouptrant.PerformLayout()
        Me.tp2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents tp1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents tp2 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents pnlUsernow As System.Windows.Forms.Panel
    Friend WithEvents pnlgrouptrant As System.Windows.Forms.Panel
    Friend WithEvents pnlUserlisttop As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBH As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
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
    Friend WithEvents DsMain As dsLibrary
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
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents r4 As System.Windows.Forms.RadioButton
    Friend WithEvents r3 As System.Windows.Forms.RadioButton
    Friend WithEvents tss2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmi10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkRep1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRep2 As System.Windows.Forms.CheckBox

End Class
