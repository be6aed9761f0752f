<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmSMS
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
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tab1 = New System.Windows.Forms.TabPage
        Me.pnlClient1 = New System.Windows.Forms.Panel
        Me.dgvView = New System.Windows.Forms.DataGridView
        Me.DsMain = New RALBETRA.dsLibrary
        Me.pnlBottom1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlTop1 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSav1 = New System.Windows.Forms.Button
        Me.txtSJH = New System.Windows.Forms.TextBox
        Me.lbSJH = New System.Windows.Forms.Label
        Me.tab2 = New System.Windows.Forms.TabPage
        Me.pnlClient = New System.Windows.Forms.Panel
        Me.btnPrc = New System.Windows.Forms.Button
        Me.txtYXJ = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSJHM = New System.Windows.Forms.TextBox
        Me.txtSMS = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnSend = New System.Windows.Forms.Button
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnYE = New System.Windows.Forms.Button
        Me.txtCZMM = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCZKH = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnCZ = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtZCMM = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtZCXLH = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnReg = New System.Windows.Forms.Button
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnTZ = New System.Windows.Forms.Button
        Me.txtTZ = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.adtMain = New SqlOleDb.OleDbDataAdapter
        Me.selCommand = New SqlOleDb.OleDbCommand
        Me.connection = New SqlOleDb.OleDbConnection
        Me.updCommand = New SqlOleDb.OleDbCommand
        Me.tabMain.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.pnlClient1.SuspendLayout()
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom1.SuspendLayout()
        Me.pnlTop1.SuspendLayout()
        Me.tab2.SuspendLayout()
        Me.pnlClient.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tab1)
        Me.tabMain.Controls.Add(Me.tab2)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.ItemSize = New System.Drawing.Size(68, 32)
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(825, 473)
        Me.tabMain.TabIndex = 0
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.pnlClient1)
        Me.tab1.Controls.Add(Me.pnlBottom1)
        Me.tab1.Controls.Add(Me.pnlTop1)
        Me.tab1.Location = New System.Drawing.Point(4, 36)
        Me.tab1.Name = "tab1"
        Me.tab1.Padding = New System.Windows.Forms.Padding(3)
        Me.tab1.Size = New System.Drawing.Size(817, 433)
        Me.tab1.TabIndex = 0
        Me.tab1.Text = "本人手机号码设置  "
        Me.tab1.UseVisualStyleBackColor = True
        '
        'pnlClient1
        '
        Me.pnlClient1.Controls.Add(Me.dgvView)
        Me.pnlClient1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClient1.Location = New System.Drawing.Point(3, 50)
        Me.pnlClient1.Name = "pnlClient1"
        Me.pnlClient1.Size = New System.Drawing.Size(811, 348)
        Me.pnlClient1.TabIndex = 5
        '
        'dgvView
        '
        Me.dgvView.AllowUserToAddRows = False
        Me.dgvView.AllowUserToOrderColumns = True
        Me.dgvView.AutoGenerateColumns = False
        Me.dgvView.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvView.DataSource = Me.DsMain
        Me.dgvView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvView.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgvView.Location = New System.Drawing.Point(0, 0)
        Me.dgvView.Name = "dgvView"
        Me.dgvView.RowTemplate.Height = 23
        Me.dgvView.ShowCellToolTips = False
        Me.dgvView.Size = New System.Drawing.Size(811, 348)
        Me.dgvView.TabIndex = 3
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlBottom1
        '
        Me.pnlBottom1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBottom1.Controls.Add(Me.Label2)
        Me.pnlBottom1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom1.Location = New System.Drawing.Point(3, 398)
        Me.pnlBottom1.Name = "pnlBottom1"
        Me.pnlBottom1.Size = New System.Drawing.Size(811, 32)
        Me.pnlBottom1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(22, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(700, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "注意事项:若某项通知的弹出打扰了您的工作，可在相应通知的[拒绝]栏位中打勾，并点击[保存并更新设定]按钮"
        '
        'pnlTop1
        '
        Me.pnlTop1.Controls.Add(Me.btnClose)
        Me.pnlTop1.Controls.Add(Me.Label1)
        Me.pnlTop1.Controls.Add(Me.btnSav1)
        Me.pnlTop1.Controls.Add(Me.txtSJH)
        Me.pnlTop1.Controls.Add(Me.lbSJH)
        Me.pnlTop1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop1.Location = New System.Drawing.Point(3, 3)
        Me.pnlTop1.Name = "pnlTop1"
        Me.pnlTop1.Size = New System.Drawing.Size(811, 47)
        Me.pnlTop1.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(716, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 37)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "关闭&Esc"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(196, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "我可以接收的通知与信息列表:"
        '
        'btnSav1
        '
        Me.btnSav1.Location = New System.Drawing.Point(578, 5)
        Me.btnSav1.Name = "btnSav1"
        Me.btnSav1.Size = New System.Drawing.Size(137, 37)
        Me.btnSav1.TabIndex = 2
        Me.btnSav1.Text = "保存并更新设定"
        Me.btnSav1.UseVisualStyleBackColor = True
        '
        'txtSJH
        '
        Me.txtSJH.Location = New System.Drawing.Point(402, 12)
        Me.txtSJH.MaxLength = 11
        Me.txtSJH.Name = "txtSJH"
        Me.txtSJH.Size = New System.Drawing.Size(162, 23)
        Me.txtSJH.TabIndex = 1
        '
        'lbSJH
        '
        Me.lbSJH.AutoSize = True
        Me.lbSJH.Location = New System.Drawing.Point(317, 17)
        Me.lbSJH.Name = "lbSJH"
        Me.lbSJH.Size = New System.Drawing.Size(84, 14)
        Me.lbSJH.TabIndex = 0
        Me.lbSJH.Text = "我的手机号:"
        '
        'tab2
        '
        Me.tab2.BackColor = System.Drawing.Color.White
        Me.tab2.Controls.Add(Me.pnlClient)
        Me.tab2.Controls.Add(Me.pnlTop)
        Me.tab2.Controls.Add(Me.pnlBottom)
        Me.tab2.Location = New System.Drawing.Point(4, 36)
        Me.tab2.Name = "tab2"
        Me.tab2.Padding = New System.Windows.Forms.Padding(3)
        Me.tab2.Size = New System.Drawing.Size(817, 433)
        Me.tab2.TabIndex = 1
        Me.tab2.Text = "发布信息 | 短信充值  "
        '
        'pnlClient
        '
        Me.pnlClient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlClient.Controls.Add(Me.btnPrc)
        Me.pnlClient.Controls.Add(Me.txtYXJ)
        Me.pnlClient.Controls.Add(Me.Label9)
        Me.pnlClient.Controls.Add(Me.txtSJHM)
        Me.pnlClient.Controls.Add(Me.txtSMS)
        Me.pnlClient.Controls.Add(Me.Label8)
        Me.pnlClient.Controls.Add(Me.Label7)
        Me.pnlClient.Controls.Add(Me.btnSend)
        Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClient.Location = New System.Drawing.Point(3, 316)
        Me.pnlClient.Name = "pnlClient"
        Me.pnlClient.Size = New System.Drawing.Size(811, 114)
        Me.pnlClient.TabIndex = 2
        '
        'btnPrc
        '
        Me.btnPrc.Location = New System.Drawing.Point(705, 73)
        Me.btnPrc.Name = "btnPrc"
        Me.btnPrc.Size = New System.Drawing.Size(75, 33)
        Me.btnPrc.TabIndex = 14
        Me.btnPrc.Text = "查询单价"
        Me.btnPrc.UseVisualStyleBackColor = True
        '
        'txtYXJ
        '
        Me.txtYXJ.Location = New System.Drawing.Point(655, 5)
        Me.txtYXJ.MaxLength = 11
        Me.txtYXJ.Name = "txtYXJ"
        Me.txtYXJ.Size = New System.Drawing.Size(28, 23)
        Me.txtYXJ.TabIndex = 13
        Me.txtYXJ.Text = "3"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(599, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "优先级:"
        '
        'txtSJHM
        '
        Me.txtSJHM.Location = New System.Drawing.Point(383, 30)
        Me.txtSJHM.MaxLength = 11
        Me.txtSJHM.Multiline = True
        Me.txtSJHM.Name = "txtSJHM"
        Me.txtSJHM.Size = New System.Drawing.Size(300, 77)
        Me.txtSJHM.TabIndex = 11
        '
        'txtSMS
        '
        Me.txtSMS.Location = New System.Drawing.Point(13, 30)
        Me.txtSMS.Multiline = True
        Me.txtSMS.Name = "txtSMS"
        Me.txtSMS.Size = New System.Drawing.Size(300, 77)
        Me.txtSMS.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(376, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "手机号码:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 14)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "发送短信内容:"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(705, 29)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 44)
        Me.btnSend.TabIndex = 3
        Me.btnSend.Text = "即刻发送手机短信"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'pnlTop
        '
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTop.Controls.Add(Me.GroupBox2)
        Me.pnlTop.Controls.Add(Me.GroupBox1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(3, 156)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(811, 160)
        Me.pnlTop.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnYE)
        Me.GroupBox2.Controls.Add(Me.txtCZMM)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtCZKH)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.btnCZ)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(785, 68)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "2、充值"
        '
        'btnYE
        '
        Me.btnYE.Location = New System.Drawing.Point(692, 21)
        Me.btnYE.Name = "btnYE"
        Me.btnYE.Size = New System.Drawing.Size(75, 37)
        Me.btnYE.TabIndex = 11
        Me.btnYE.Text = "查询余额"
        Me.btnYE.UseVisualStyleBackColor = True
        '
        'txtCZMM
        '
        Me.txtCZMM.Location = New System.Drawing.Point(431, 29)
        Me.txtCZMM.MaxLength = 11
        Me.txtCZMM.Name = "txtCZMM"
        Me.txtCZMM.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtCZMM.Size = New System.Drawing.Size(172, 23)
        Me.txtCZMM.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(388, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 14)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "密码:"
        '
        'txtCZKH
        '
        Me.txtCZKH.Location = New System.Drawing.Point(74, 29)
        Me.txtCZKH.MaxLength = 11
        Me.txtCZKH.Name = "txtCZKH"
        Me.txtCZKH.Size = New System.Drawing.Size(300, 23)
        Me.txtCZKH.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "充值卡号:"
        '
        'btnCZ
        '
        Me.btnCZ.Location = New System.Drawing.Point(614, 21)
        Me.btnCZ.Name = "btnCZ"
        Me.btnCZ.Size = New System.Drawing.Size(75, 37)
        Me.btnCZ.TabIndex = 6
        Me.btnCZ.Text = "充值"
        Me.btnCZ.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtZCMM)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtZCXLH)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnReg)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(785, 65)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1、注册序列号"
        '
        'txtZCMM
        '
        Me.txtZCMM.Location = New System.Drawing.Point(431, 29)
        Me.txtZCMM.MaxLength = 11
        Me.txtZCMM.Name = "txtZCMM"
        Me.txtZCMM.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtZCMM.Size = New System.Drawing.Size(172, 23)
        Me.txtZCMM.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(388, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 14)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "密码:"
        '
        'txtZCXLH
        '
        Me.txtZCXLH.Location = New System.Drawing.Point(74, 29)
        Me.txtZCXLH.MaxLength = 11
        Me.txtZCXLH.Name = "txtZCXLH"
        Me.txtZCXLH.Size = New System.Drawing.Size(300, 23)
        Me.txtZCXLH.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 14)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "序列号:"
        '
        'btnReg
        '
        Me.btnReg.Location = New System.Drawing.Point(692, 21)
        Me.btnReg.Name = "btnReg"
        Me.btnReg.Size = New System.Drawing.Size(75, 37)
        Me.btnReg.TabIndex = 6
        Me.btnReg.Text = "注册"
        Me.btnReg.UseVisualStyleBackColor = True
        '
        'pnlBottom
        '
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBottom.Controls.Add(Me.Label16)
        Me.pnlBottom.Controls.Add(Me.Label15)
        Me.pnlBottom.Controls.Add(Me.Label14)
        Me.pnlBottom.Controls.Add(Me.Label13)
        Me.pnlBottom.Controls.Add(Me.Label12)
        Me.pnlBottom.Controls.Add(Me.Label11)
        Me.pnlBottom.Controls.Add(Me.btnTZ)
        Me.pnlBottom.Controls.Add(Me.txtTZ)
        Me.pnlBottom.Controls.Add(Me.Label10)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBottom.Location = New System.Drawing.Point(3, 3)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(811, 153)
        Me.pnlBottom.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label16.Location = New System.Drawing.Point(424, 126)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(301, 14)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "4、其它：手机短信属附加增值功能,可选可不选"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label15.Location = New System.Drawing.Point(423, 99)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(364, 14)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "3、充值：将短信充值卡的金额充入您的专属账户 50元/张"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label14.Location = New System.Drawing.Point(528, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(273, 14)
        Me.Label14.TabIndex = 17
        Me.Label14.Text = "则需要先在本机完成注册序列号后方可发送"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(423, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(378, 14)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "2、注册序列号：若需要系统能够向手机发送提醒或通知短信"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(423, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(378, 14)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "1、发送通知内容：指以广播的形式向所有系统用户发送通知"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(402, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "说明事项:"
        '
        'btnTZ
        '
        Me.btnTZ.Location = New System.Drawing.Point(319, 32)
        Me.btnTZ.Name = "btnTZ"
        Me.btnTZ.Size = New System.Drawing.Size(75, 44)
        Me.btnTZ.TabIndex = 13
        Me.btnTZ.Text = "即刻发送系统通知"
        Me.btnTZ.UseVisualStyleBackColor = True
        '
        'txtTZ
        '
        Me.txtTZ.Location = New System.Drawing.Point(13, 32)
        Me.txtTZ.MaxLength = 100
        Me.txtTZ.Multiline = True
        Me.txtTZ.Name = "txtTZ"
        Me.txtTZ.Size = New System.Drawing.Size(300, 110)
        Me.txtTZ.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 14)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "发送通知内容:"
        '
        'adtMain
        '
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.SelectCommand = Me.selCommand
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMain.UpdateCommand = Me.updCommand
        '
        'selCommand
        '
        Me.selCommand.CommandText = "SELECT ITEMID, BH, EMPID, EMPNAM, EMPNO, DEPT, DEPTID, SJH, ALLOW, FLAG, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      XTFLAG, SJFLAG, TITLE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM vTbsyssmsd"
        Me.selCommand.CommandTimeout = 0
        Me.selCommand.Connection = Me.connection
        '
        'connection
        '
        Me.connection.ConnectionString = "Provider=SQLOLEDB;Data Source=dbserver.example;User ID=<user>;password=<password>;Initial Catalog=" & _
            "ERPDB"
        '
        'updCommand
        '
        Me.updCommand.CommandText = "UPDATE TBSYSSMSD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET ALLOW = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (ITEMID = ?)"
        Me.updCommand.CommandTimeout = 0
        Me.updCommand.Connection = Me.connection
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ALLOW", SqlOleDb.OleDbType.[Boolean], 1, "ALLOW"), New SqlOleDb.OleDbParameter("Original_ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'ufrmSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(825, 473)
        Me.Controls.Add(Me.tabMain)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmSMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.tabMain.ResumeLayout(False)
        Me.tab1.ResumeLayout(False)
        Me.pnlClient1.ResumeLayout(False)
        CType(Me.dgvView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom1.ResumeLayout(False)
        Me.pnlBottom1.PerformLayout()
        Me.pnlTop1.ResumeLayout(False)
        Me.pnlTop1.PerformLayout()
        Me.tab2.ResumeLayout(False)
        Me.pnlClient.ResumeLayout(False)
        Me.pnlClient.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tab1 As System.Windows.Forms.TabPage
    Friend WithEvents tab2 As System.Windows.Forms.TabPage
    Friend WithEvents pnlClient1 As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom1 As System.Windows.Forms.Panel
    Friend WithEvents pnlTop1 As System.Windows.Forms.Panel
    Friend WithEvents pnlClient As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents txtSJH As System.Windows.Forms.TextBox
    Friend WithEvents lbSJH As System.Windows.Forms.Label
    Protected Friend WithEvents dgvView As System.Windows.Forms.DataGridView
    Friend WithEvents btnSav1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents selCommand As SqlOleDb.OleDbCommand
    Friend WithEvents updCommand As SqlOleDb.OleDbCommand
    Friend WithEvents DsMain As RALBETRA.dsLibrary
    Friend WithEvents connection As SqlOleDb.OleDbConnection
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCZMM As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCZKH As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnCZ As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtZCMM As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtZCXLH As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnReg As System.Windows.Forms.Button
    Friend WithEvents btnYE As System.Windows.Forms.Button
    Friend WithEvents txtSJHM As System.Windows.Forms.TextBox
    Friend WithEvents txtSMS As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtYXJ As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnPrc As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnTZ As System.Windows.Forms.Button
    Friend WithEvents txtTZ As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

End Class
