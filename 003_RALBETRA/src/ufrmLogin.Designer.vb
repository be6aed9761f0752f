<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmLogin
    Inherits JalsaVio.ufrmCommon

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmLogin))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlClient = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.lbWait = New System.Windows.Forms.Label()
        Me.lb_ts2 = New System.Windows.Forms.Label()
        Me.lb_ts1 = New System.Windows.Forms.Label()
        Me.txtS4 = New System.Windows.Forms.TextBox()
        Me.btnSetup = New System.Windows.Forms.Button()
        Me.txtS3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtS2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtS1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lb_10 = New System.Windows.Forms.Label()
        Me.lb_7 = New System.Windows.Forms.Label()
        Me.lb_9 = New System.Windows.Forms.Label()
        Me.lb_8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lb_6 = New System.Windows.Forms.Label()
        Me.lb_5 = New System.Windows.Forms.Label()
        Me.lb_4 = New System.Windows.Forms.Label()
        Me.lb_3 = New System.Windows.Forms.Label()
        Me.lb_2 = New System.Windows.Forms.Label()
        Me.lb_1 = New System.Windows.Forms.Label()
        Me.lbSLine = New System.Windows.Forms.Label()
        Me.lbLine1 = New System.Windows.Forms.Label()
        Me.cmbDataYear = New System.Windows.Forms.ComboBox()
        Me.lbData = New System.Windows.Forms.Label()
        Me.txtPwd = New System.Windows.Forms.TextBox()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.lbPwd = New System.Windows.Forms.Label()
        Me.lbUser = New System.Windows.Forms.Label()
        Me.btnYS = New System.Windows.Forms.Button()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.lbWeb = New System.Windows.Forms.LinkLabel()
        Me.btnSure = New System.Windows.Forms.Button()
        Me.pnlClient.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 193)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(574, 117)
        Me.Panel3.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 62)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(574, 131)
        Me.Panel1.TabIndex = 4
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(382, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(143, 20)
        Me.ComboBox1.TabIndex = 5
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(382, 94)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(143, 29)
        Me.TextBox1.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(382, 134)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(143, 29)
        Me.TextBox2.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(433, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(101, 37)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "關閉退出"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlClient
        '
        Me.pnlClient.Controls.Add(Me.Panel2)
        Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClient.Location = New System.Drawing.Point(0, 62)
        Me.pnlClient.Name = "pnlClient"
        Me.pnlClient.Size = New System.Drawing.Size(564, 199)
        Me.pnlClient.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.pnlInfo)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lb_10)
        Me.Panel2.Controls.Add(Me.lb_7)
        Me.Panel2.Controls.Add(Me.lb_9)
        Me.Panel2.Controls.Add(Me.lb_8)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.lb_6)
        Me.Panel2.Controls.Add(Me.lb_5)
        Me.Panel2.Controls.Add(Me.lb_4)
        Me.Panel2.Controls.Add(Me.lb_3)
        Me.Panel2.Controls.Add(Me.lb_2)
        Me.Panel2.Controls.Add(Me.lb_1)
        Me.Panel2.Controls.Add(Me.lbSLine)
        Me.Panel2.Controls.Add(Me.lbLine1)
        Me.Panel2.Controls.Add(Me.cmbDataYear)
        Me.Panel2.Controls.Add(Me.lbData)
        Me.Panel2.Controls.Add(Me.txtPwd)
        Me.Panel2.Controls.Add(Me.txtUser)
        Me.Panel2.Controls.Add(Me.lbPwd)
        Me.Panel2.Controls.Add(Me.lbUser)
        Me.Panel2.Controls.Add(Me.btnYS)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(564, 199)
        Me.Panel2.TabIndex = 0
        Me.Panel2.TabStop = True
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pnlInfo.Controls.Add(Me.lbWait)
        Me.pnlInfo.Controls.Add(Me.lb_ts2)
        Me.pnlInfo.Controls.Add(Me.lb_ts1)
        Me.pnlInfo.Controls.Add(Me.txtS4)
        Me.pnlInfo.Controls.Add(Me.btnSetup)
        Me.pnlInfo.Controls.Add(Me.txtS3)
        Me.pnlInfo.Controls.Add(Me.Label3)
        Me.pnlInfo.Controls.Add(Me.txtS2)
        Me.pnlInfo.Controls.Add(Me.Label2)
        Me.pnlInfo.Controls.Add(Me.txtS1)
        Me.pnlInfo.Controls.Add(Me.Label1)
        Me.pnlInfo.ForeColor = System.Drawing.Color.Black
        Me.pnlInfo.Location = New System.Drawing.Point(2, 3)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(557, 190)
        Me.pnlInfo.TabIndex = 17
        Me.pnlInfo.Visible = False
        '
        'lbWait
        '
        Me.lbWait.AutoSize = True
        Me.lbWait.ForeColor = System.Drawing.Color.White
        Me.lbWait.Location = New System.Drawing.Point(250, 160)
        Me.lbWait.Name = "lbWait"
        Me.lbWait.Size = New System.Drawing.Size(154, 14)
        Me.lbWait.TabIndex = 30
        Me.lbWait.Text = "正在启动,请稍等......"
        Me.lbWait.Visible = False
        '
        'lb_ts2
        '
        Me.lb_ts2.AutoSize = True
        Me.lb_ts2.Font = New System.Drawing.Font("黑体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lb_ts2.ForeColor = System.Drawing.Color.Black
        Me.lb_ts2.Location = New System.Drawing.Point(78, 103)
        Me.lb_ts2.Name = "lb_ts2"
        Me.lb_ts2.Size = New System.Drawing.Size(452, 29)
        Me.lb_ts2.TabIndex = 29
        Me.lb_ts2.Text = "大约需要1分钟时间,请稍候......"
        '
        'lb_ts1
        '
        Me.lb_ts1.AutoSize = True
        Me.lb_ts1.Font = New System.Drawing.Font("黑体", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lb_ts1.ForeColor = System.Drawing.Color.Black
        Me.lb_ts1.Location = New System.Drawing.Point(9, 43)
        Me.lb_ts1.Name = "lb_ts1"
        Me.lb_ts1.Size = New System.Drawing.Size(390, 29)
        Me.lb_ts1.TabIndex = 28
        Me.lb_ts1.Text = "初次登陆系统正在初始化连接"
        '
        'txtS4
        '
        Me.txtS4.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtS4.ForeColor = System.Drawing.Color.Blue
        Me.txtS4.Location = New System.Drawing.Point(97, 114)
        Me.txtS4.Name = "txtS4"
        Me.txtS4.ReadOnly = True
        Me.txtS4.Size = New System.Drawing.Size(139, 29)
        Me.txtS4.TabIndex = 27
        Me.txtS4.Visible = False
        '
        'btnSetup
        '
        Me.btnSetup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSetup.Location = New System.Drawing.Point(97, 148)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(139, 35)
        Me.btnSetup.TabIndex = 25
        Me.btnSetup.Text = "设定OK"
        Me.btnSetup.UseVisualStyleBackColor = True
        Me.btnSetup.Visible = False
        '
        'txtS3
        '
        Me.txtS3.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtS3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtS3.Location = New System.Drawing.Point(97, 82)
        Me.txtS3.Name = "txtS3"
        Me.txtS3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtS3.Size = New System.Drawing.Size(139, 29)
        Me.txtS3.TabIndex = 24
        Me.txtS3.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(13, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 14)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "服务器密码:"
        Me.Label3.Visible = False
        '
        'txtS2
        '
        Me.txtS2.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtS2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtS2.Location = New System.Drawing.Point(97, 50)
        Me.txtS2.Name = "txtS2"
        Me.txtS2.Size = New System.Drawing.Size(139, 29)
        Me.txtS2.TabIndex = 22
        Me.txtS2.Text = "sa"
        Me.txtS2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 14)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "服务器用户:"
        Me.Label2.Visible = False
        '
        'txtS1
        '
        Me.txtS1.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtS1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtS1.Location = New System.Drawing.Point(97, 18)
        Me.txtS1.Name = "txtS1"
        Me.txtS1.Size = New System.Drawing.Size(139, 29)
        Me.txtS1.TabIndex = 20
        Me.txtS1.Text = "."
        Me.txtS1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 14)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "服务器  IP:"
        Me.Label1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(1, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(259, 186)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'lb_10
        '
        Me.lb_10.AutoSize = True
        Me.lb_10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold)
        Me.lb_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lb_10.Location = New System.Drawing.Point(344, 6)
        Me.lb_10.Name = "lb_10"
        Me.lb_10.Size = New System.Drawing.Size(213, 14)
        Me.lb_10.TabIndex = 22
        Me.lb_10.Text = "管理员:SYS01 默认密码为空白"
        '
        'lb_7
        '
        Me.lb_7.AutoSize = True
        Me.lb_7.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lb_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lb_7.Location = New System.Drawing.Point(267, 7)
        Me.lb_7.Name = "lb_7"
        Me.lb_7.Size = New System.Drawing.Size(70, 14)
        Me.lb_7.TabIndex = 23
        Me.lb_7.Text = "登录次数:"
        Me.lb_7.Visible = False
        '
        'lb_9
        '
        Me.lb_9.AutoSize = True
        Me.lb_9.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_9.ForeColor = System.Drawing.Color.Crimson
        Me.lb_9.Location = New System.Drawing.Point(28, 171)
        Me.lb_9.Name = "lb_9"
        Me.lb_9.Size = New System.Drawing.Size(222, 13)
        Me.lb_9.TabIndex = 21
        Me.lb_9.Text = "网址:http://www.vendor.example"
        '
        'lb_8
        '
        Me.lb_8.AutoSize = True
        Me.lb_8.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_8.ForeColor = System.Drawing.Color.Crimson
        Me.lb_8.Location = New System.Drawing.Point(29, 110)
        Me.lb_8.Name = "lb_8"
        Me.lb_8.Size = New System.Drawing.Size(137, 13)
        Me.lb_8.TabIndex = 20
        Me.lb_8.Text = "有任何要求请联系我们"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label6.ForeColor = System.Drawing.Color.Crimson
        Me.Label6.Location = New System.Drawing.Point(29, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "才能做的更好"
        '
        'lb_6
        '
        Me.lb_6.AutoSize = True
        Me.lb_6.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_6.ForeColor = System.Drawing.Color.Crimson
        Me.lb_6.Location = New System.Drawing.Point(15, 152)
        Me.lb_6.Name = "lb_6"
        Me.lb_6.Size = New System.Drawing.Size(236, 13)
        Me.lb_6.TabIndex = 15
        Me.lb_6.Text = "6.电话:0000-00000000 QQ:100000000"
        '
        'lb_5
        '
        Me.lb_5.AutoSize = True
        Me.lb_5.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_5.ForeColor = System.Drawing.Color.Crimson
        Me.lb_5.Location = New System.Drawing.Point(15, 129)
        Me.lb_5.Name = "lb_5"
        Me.lb_5.Size = New System.Drawing.Size(146, 13)
        Me.lb_5.TabIndex = 14
        Me.lb_5.Text = "5.本软件可以登录120次"
        '
        'lb_4
        '
        Me.lb_4.AutoSize = True
        Me.lb_4.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_4.ForeColor = System.Drawing.Color.Crimson
        Me.lb_4.Location = New System.Drawing.Point(15, 90)
        Me.lb_4.Name = "lb_4"
        Me.lb_4.Size = New System.Drawing.Size(236, 13)
        Me.lb_4.TabIndex = 13
        Me.lb_4.Text = "4.本软件可以根据用户需求修改定制,若"
        '
        'lb_3
        '
        Me.lb_3.AutoSize = True
        Me.lb_3.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_3.ForeColor = System.Drawing.Color.Crimson
        Me.lb_3.Location = New System.Drawing.Point(16, 69)
        Me.lb_3.Name = "lb_3"
        Me.lb_3.Size = New System.Drawing.Size(229, 13)
        Me.lb_3.TabIndex = 12
        Me.lb_3.Text = "3.试用版和正式版在功能界面上都一样"
        '
        'lb_2
        '
        Me.lb_2.AutoSize = True
        Me.lb_2.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_2.ForeColor = System.Drawing.Color.Crimson
        Me.lb_2.Location = New System.Drawing.Point(16, 49)
        Me.lb_2.Name = "lb_2"
        Me.lb_2.Size = New System.Drawing.Size(138, 13)
        Me.lb_2.TabIndex = 11
        Me.lb_2.Text = "2.本软件为正式授权版"
        '
        'lb_1
        '
        Me.lb_1.AutoSize = True
        Me.lb_1.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.lb_1.ForeColor = System.Drawing.Color.Crimson
        Me.lb_1.Location = New System.Drawing.Point(16, 12)
        Me.lb_1.Name = "lb_1"
        Me.lb_1.Size = New System.Drawing.Size(236, 13)
        Me.lb_1.TabIndex = 10
        Me.lb_1.Text = "1.本软件为商业软件,只有您的支持我们"
        '
        'lbSLine
        '
        Me.lbSLine.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.lbSLine.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbSLine.Location = New System.Drawing.Point(264, 4)
        Me.lbSLine.Name = "lbSLine"
        Me.lbSLine.Size = New System.Drawing.Size(3, 189)
        Me.lbSLine.TabIndex = 8
        '
        'lbLine1
        '
        Me.lbLine1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbLine1.Location = New System.Drawing.Point(279, 81)
        Me.lbLine1.Name = "lbLine1"
        Me.lbLine1.Size = New System.Drawing.Size(269, 3)
        Me.lbLine1.TabIndex = 6
        '
        'cmbDataYear
        '
        Me.cmbDataYear.DisplayMember = "0"
        Me.cmbDataYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataYear.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbDataYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDataYear.FormattingEnabled = True
        Me.cmbDataYear.Items.AddRange(New Object() {"简体", "繁体"})
        Me.cmbDataYear.Location = New System.Drawing.Point(382, 44)
        Me.cmbDataYear.Name = "cmbDataYear"
        Me.cmbDataYear.Size = New System.Drawing.Size(143, 27)
        Me.cmbDataYear.TabIndex = 5
        Me.cmbDataYear.TabStop = False
        '
        'lbData
        '
        Me.lbData.AutoSize = True
        Me.lbData.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbData.Location = New System.Drawing.Point(283, 48)
        Me.lbData.Name = "lbData"
        Me.lbData.Size = New System.Drawing.Size(88, 16)
        Me.lbData.TabIndex = 4
        Me.lbData.Text = "簡繁轉換："
        '
        'txtPwd
        '
        Me.txtPwd.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPwd.Location = New System.Drawing.Point(382, 138)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(143, 29)
        Me.txtPwd.TabIndex = 1
        '
        'txtUser
        '
        Me.txtUser.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtUser.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUser.Location = New System.Drawing.Point(382, 101)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(143, 29)
        Me.txtUser.TabIndex = 0
        Me.txtUser.Text = "SYS01"
        '
        'lbPwd
        '
        Me.lbPwd.AutoSize = True
        Me.lbPwd.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbPwd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbPwd.Location = New System.Drawing.Point(283, 140)
        Me.lbPwd.Name = "lbPwd"
        Me.lbPwd.Size = New System.Drawing.Size(88, 16)
        Me.lbPwd.TabIndex = 1
        Me.lbPwd.Text = "輸入密碼："
        '
        'lbUser
        '
        Me.lbUser.AutoSize = True
        Me.lbUser.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbUser.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbUser.Location = New System.Drawing.Point(283, 103)
        Me.lbUser.Name = "lbUser"
        Me.lbUser.Size = New System.Drawing.Size(88, 16)
        Me.lbUser.TabIndex = 0
        Me.lbUser.Text = "登陸用戶："
        '
        'btnYS
        '
        Me.btnYS.Location = New System.Drawing.Point(526, 101)
        Me.btnYS.Name = "btnYS"
        Me.btnYS.Size = New System.Drawing.Size(29, 29)
        Me.btnYS.TabIndex = 24
        Me.btnYS.Text = "..."
        Me.btnYS.UseVisualStyleBackColor = True
        '
        'lbTitle
        '
        Me.lbTitle.BackColor = System.Drawing.Color.DodgerBlue
        Me.lbTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbTitle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbTitle.Font = New System.Drawing.Font("宋体", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbTitle.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbTitle.Image = CType(resources.GetObject("lbTitle.Image"), System.Drawing.Image)
        Me.lbTitle.Location = New System.Drawing.Point(0, 0)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(564, 62)
        Me.lbTitle.TabIndex = 3
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.SystemColors.MenuBar
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBottom.Controls.Add(Me.lbWeb)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Controls.Add(Me.btnSure)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 261)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(564, 55)
        Me.pnlBottom.TabIndex = 2
        '
        'lbWeb
        '
        Me.lbWeb.AutoSize = True
        Me.lbWeb.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbWeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbWeb.LinkColor = System.Drawing.Color.Maroon
        Me.lbWeb.Location = New System.Drawing.Point(12, 17)
        Me.lbWeb.Name = "lbWeb"
        Me.lbWeb.Size = New System.Drawing.Size(88, 16)
        Me.lbWeb.TabIndex = 33
        Me.lbWeb.TabStop = True
        Me.lbWeb.Text = "QQ在线咨询"
        '
        'btnSure
        '
        Me.btnSure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSure.Location = New System.Drawing.Point(313, 8)
        Me.btnSure.Name = "btnSure"
        Me.btnSure.Size = New System.Drawing.Size(101, 37)
        Me.btnSure.TabIndex = 2
        Me.btnSure.Text = "登陸系統"
        Me.btnSure.UseVisualStyleBackColor = True
        '
        'ufrmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(564, 316)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlClient)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.pnlBottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = False
        Me.Name = "ufrmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "登陸系統"
        Me.pnlClient.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents pnlClient As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSure As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lbPwd As System.Windows.Forms.Label
    Friend WithEvents lbUser As System.Windows.Forms.Label
    Friend WithEvents cmbDataYear As System.Windows.Forms.ComboBox
    Friend WithEvents lbData As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lbLine1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents lbSLine As System.Windows.Forms.Label
    Friend WithEvents lb_6 As System.Windows.Forms.Label
    Friend WithEvents lb_5 As System.Windows.Forms.Label
    Friend WithEvents lb_4 As System.Windows.Forms.Label
    Friend WithEvents lb_3 As System.Windows.Forms.Label
    Friend WithEvents lb_2 As System.Windows.Forms.Label
    Friend WithEvents lb_1 As System.Windows.Forms.Label
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents btnSetup As System.Windows.Forms.Button
    Friend WithEvents txtS3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtS2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtS1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtS4 As System.Windows.Forms.TextBox
    Friend WithEvents lb_ts1 As System.Windows.Forms.Label
    Friend WithEvents lb_9 As System.Windows.Forms.Label
    Friend WithEvents lb_8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lb_10 As System.Windows.Forms.Label
    Friend WithEvents lb_7 As System.Windows.Forms.Label
    Friend WithEvents btnYS As System.Windows.Forms.Button
    Friend WithEvents lb_ts2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbWait As System.Windows.Forms.Label
    Friend WithEvents lbWeb As System.Windows.Forms.LinkLabel
End Class
