Partial Class ufrmHrqjd
    Inherits ufrmTabOne

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmHrqjd))
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.txtEMPID = New System.Windows.Forms.TextBox()
        Me.txtYER = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.grpStandard = New System.Windows.Forms.GroupBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.dgvMain = New System.Windows.Forms.DataGridView()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.txtTXBZ = New System.Windows.Forms.TextBox()
        Me.txtJTBZ = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtLEFTDAY = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtJTGJ = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtHour = New System.Windows.Forms.TextBox()
        Me.txtDay = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtCFNAM = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtNJTS = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtKSRQ = New System.Windows.Forms.TextBox()
        Me.txtJSRQ = New System.Windows.Forms.TextBox()
        Me.cmbFKLB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCFGH = New System.Windows.Forms.TextBox()
        Me.lbTs = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.btnXbm = New System.Windows.Forms.Button()
        Me.btnXjkr = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtZW = New System.Windows.Forms.TextBox()
        Me.btnZZRQ = New System.Windows.Forms.Button()
        Me.txtDat = New System.Windows.Forms.TextBox()
        Me.txtBM = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtISJ = New System.Windows.Forms.TextBox()
        Me.txtNR = New System.Windows.Forms.TextBox()
        Me.txtQT = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtNAM = New System.Windows.Forms.TextBox()
        Me.txtGH = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBH = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlChk = New System.Windows.Forms.Panel()
        Me.txtLDNAM = New System.Windows.Forms.TextBox()
        Me.picLD = New System.Windows.Forms.PictureBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtLDGH = New System.Windows.Forms.TextBox()
        Me.txtLDDAT = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtLDZT = New System.Windows.Forms.TextBox()
        Me.txtQRNAM = New System.Windows.Forms.TextBox()
        Me.picQR = New System.Windows.Forms.PictureBox()
        Me.picSH = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtQRGH = New System.Windows.Forms.TextBox()
        Me.txtQRDAT = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSHGH = New System.Windows.Forms.TextBox()
        Me.txtSHDAT = New System.Windows.Forms.TextBox()
        Me.txtSHNAM = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSHZT = New System.Windows.Forms.TextBox()
        Me.txtQRZT = New System.Windows.Forms.TextBox()
        Me.txtBMH = New System.Windows.Forms.TextBox()
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.delCommand = New SqlOleDb.OleDbCommand()
        Me.insCommand = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.grpStandard.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.pnlChk.SuspendLayout()
        CType(Me.picLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picQR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(994, 671)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlEdit)
        Me.TabPage2.Size = New System.Drawing.Size(986, 639)
        Me.TabPage2.Controls.SetChildIndex(Me.pnlEdit, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.lbSysbh, 0)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(986, 639)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label17)
        Me.pnlBottom.Size = New System.Drawing.Size(980, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label17, 0)
        '
        'lbKey
        '
        Me.lbKey.Text = "查詢字:"
        '
        'btnFind
        '
        Me.btnFind.Text = "查詢"
        '
        'chkFormat
        '
        Me.chkFormat.Text = "自動適應行高列寬"
        '
        'pnlEdit
        '
        Me.pnlEdit.BackColor = System.Drawing.Color.White
        Me.pnlEdit.Controls.Add(Me.txtEMPID)
        Me.pnlEdit.Controls.Add(Me.txtYER)
        Me.pnlEdit.Controls.Add(Me.Label19)
        Me.pnlEdit.Controls.Add(Me.grpStandard)
        Me.pnlEdit.Controls.Add(Me.txtCFNAM)
        Me.pnlEdit.Controls.Add(Me.GroupBox1)
        Me.pnlEdit.Controls.Add(Me.lbTs)
        Me.pnlEdit.Controls.Add(Me.Label6)
        Me.pnlEdit.Controls.Add(Me.Button9)
        Me.pnlEdit.Controls.Add(Me.btnXbm)
        Me.pnlEdit.Controls.Add(Me.btnXjkr)
        Me.pnlEdit.Controls.Add(Me.Label4)
        Me.pnlEdit.Controls.Add(Me.txtZW)
        Me.pnlEdit.Controls.Add(Me.btnZZRQ)
        Me.pnlEdit.Controls.Add(Me.txtDat)
        Me.pnlEdit.Controls.Add(Me.txtBM)
        Me.pnlEdit.Controls.Add(Me.Label20)
        Me.pnlEdit.Controls.Add(Me.txtISJ)
        Me.pnlEdit.Controls.Add(Me.txtNR)
        Me.pnlEdit.Controls.Add(Me.txtQT)
        Me.pnlEdit.Controls.Add(Me.Label32)
        Me.pnlEdit.Controls.Add(Me.txtMemo)
        Me.pnlEdit.Controls.Add(Me.Label28)
        Me.pnlEdit.Controls.Add(Me.Label13)
        Me.pnlEdit.Controls.Add(Me.Label8)
        Me.pnlEdit.Controls.Add(Me.txtNAM)
        Me.pnlEdit.Controls.Add(Me.txtGH)
        Me.pnlEdit.Controls.Add(Me.Label3)
        Me.pnlEdit.Controls.Add(Me.txtBH)
        Me.pnlEdit.Controls.Add(Me.Label2)
        Me.pnlEdit.Controls.Add(Me.pnlChk)
        Me.pnlEdit.Controls.Add(Me.txtBMH)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEdit.Location = New System.Drawing.Point(3, 55)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(980, 581)
        Me.pnlEdit.TabIndex = 121
        '
        'txtEMPID
        '
        Me.txtEMPID.BackColor = System.Drawing.SystemColors.Control
        Me.txtEMPID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEMPID.Location = New System.Drawing.Point(633, 81)
        Me.txtEMPID.Name = "txtEMPID"
        Me.txtEMPID.ReadOnly = True
        Me.txtEMPID.Size = New System.Drawing.Size(7, 16)
        Me.txtEMPID.TabIndex = 222
        Me.txtEMPID.Tag = "EMPID"
        Me.txtEMPID.Text = "0"
        Me.txtEMPID.Visible = False
        '
        'txtYER
        '
        Me.txtYER.Location = New System.Drawing.Point(96, 23)
        Me.txtYER.Name = "txtYER"
        Me.txtYER.ReadOnly = True
        Me.txtYER.Size = New System.Drawing.Size(177, 23)
        Me.txtYER.TabIndex = 221
        Me.txtYER.TabStop = False
        Me.txtYER.Tag = "YER"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(22, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 220
        Me.Label19.Text = "借款月份:"
        '
        'grpStandard
        '
        Me.grpStandard.BackColor = System.Drawing.Color.Silver
        Me.grpStandard.Controls.Add(Me.Button11)
        Me.grpStandard.Controls.Add(Me.Button10)
        Me.grpStandard.Controls.Add(Me.dgvMain)
        Me.grpStandard.Controls.Add(Me.txtTXBZ)
        Me.grpStandard.Controls.Add(Me.txtJTBZ)
        Me.grpStandard.Controls.Add(Me.Label9)
        Me.grpStandard.Controls.Add(Me.Label16)
        Me.grpStandard.Controls.Add(Me.txtLEFTDAY)
        Me.grpStandard.Controls.Add(Me.Label11)
        Me.grpStandard.Controls.Add(Me.txtJTGJ)
        Me.grpStandard.Controls.Add(Me.Label30)
        Me.grpStandard.Controls.Add(Me.txtHour)
        Me.grpStandard.Controls.Add(Me.txtDay)
        Me.grpStandard.Controls.Add(Me.Label10)
        Me.grpStandard.Controls.Add(Me.Label29)
        Me.grpStandard.Location = New System.Drawing.Point(12, 244)
        Me.grpStandard.Name = "grpStandard"
        Me.grpStandard.Size = New System.Drawing.Size(905, 215)
        Me.grpStandard.TabIndex = 197
        Me.grpStandard.TabStop = False
        Me.grpStandard.Text = "岗位报销标准参照表"
        Me.grpStandard.Visible = False
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button11.Location = New System.Drawing.Point(554, 15)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(121, 50)
        Me.Button11.TabIndex = 239
        Me.Button11.Text = "关闭"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button10.Location = New System.Drawing.Point(239, 15)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(121, 50)
        Me.Button10.TabIndex = 238
        Me.Button10.Text = "关闭"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AutoGenerateColumns = False
        Me.dgvMain.BackgroundColor = System.Drawing.SystemColors.HighlightText
        Me.dgvMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.DataSource = Me.DsMain
        Me.dgvMain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvMain.Location = New System.Drawing.Point(6, 71)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.ReadOnly = True
        Me.dgvMain.RowHeadersWidth = 36
        Me.dgvMain.RowTemplate.Height = 23
        Me.dgvMain.Size = New System.Drawing.Size(893, 138)
        Me.dgvMain.TabIndex = 237
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtTXBZ
        '
        Me.txtTXBZ.Location = New System.Drawing.Point(436, 40)
        Me.txtTXBZ.Name = "txtTXBZ"
        Me.txtTXBZ.ReadOnly = True
        Me.txtTXBZ.Size = New System.Drawing.Size(70, 23)
        Me.txtTXBZ.TabIndex = 201
        Me.txtTXBZ.Tag = "KC2"
        Me.txtTXBZ.Text = "0"
        Me.txtTXBZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJTBZ
        '
        Me.txtJTBZ.Location = New System.Drawing.Point(118, 40)
        Me.txtJTBZ.Name = "txtJTBZ"
        Me.txtJTBZ.ReadOnly = True
        Me.txtJTBZ.Size = New System.Drawing.Size(72, 23)
        Me.txtJTBZ.TabIndex = 199
        Me.txtJTBZ.Tag = "KC1"
        Me.txtJTBZ.Text = "0"
        Me.txtJTBZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(50, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(182, 14)
        Me.Label9.TabIndex = 200
        Me.Label9.Text = "交通标准:           元/天"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(366, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(182, 14)
        Me.Label16.TabIndex = 202
        Me.Label16.Tag = ""
        Me.Label16.Text = "通信标准:           元/天"
        '
        'txtLEFTDAY
        '
        Me.txtLEFTDAY.BackColor = System.Drawing.SystemColors.Control
        Me.txtLEFTDAY.Location = New System.Drawing.Point(754, 40)
        Me.txtLEFTDAY.Name = "txtLEFTDAY"
        Me.txtLEFTDAY.ReadOnly = True
        Me.txtLEFTDAY.Size = New System.Drawing.Size(79, 23)
        Me.txtLEFTDAY.TabIndex = 198
        Me.txtLEFTDAY.Tag = "LEFTDAY"
        Me.txtLEFTDAY.Text = "0"
        Me.txtLEFTDAY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(684, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(189, 14)
        Me.Label11.TabIndex = 197
        Me.Label11.Text = "其他标准:            元/天"
        '
        'txtJTGJ
        '
        Me.txtJTGJ.BackColor = System.Drawing.SystemColors.Control
        Me.txtJTGJ.Location = New System.Drawing.Point(754, 15)
        Me.txtJTGJ.Name = "txtJTGJ"
        Me.txtJTGJ.ReadOnly = True
        Me.txtJTGJ.Size = New System.Drawing.Size(79, 23)
        Me.txtJTGJ.TabIndex = 196
        Me.txtJTGJ.Tag = "KC"
        Me.txtJTGJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(684, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 14)
        Me.Label30.TabIndex = 195
        Me.Label30.Text = "交通工具:"
        '
        'txtHour
        '
        Me.txtHour.Location = New System.Drawing.Point(436, 15)
        Me.txtHour.Name = "txtHour"
        Me.txtHour.ReadOnly = True
        Me.txtHour.Size = New System.Drawing.Size(70, 23)
        Me.txtHour.TabIndex = 193
        Me.txtHour.Tag = "FK"
        Me.txtHour.Text = "0"
        Me.txtHour.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDay
        '
        Me.txtDay.Location = New System.Drawing.Point(118, 15)
        Me.txtDay.Name = "txtDay"
        Me.txtDay.ReadOnly = True
        Me.txtDay.Size = New System.Drawing.Size(72, 23)
        Me.txtDay.TabIndex = 23
        Me.txtDay.Tag = "JE"
        Me.txtDay.Text = "0"
        Me.txtDay.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(50, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(182, 14)
        Me.Label10.TabIndex = 191
        Me.Label10.Text = "住宿标准:           元/天"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(366, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(182, 14)
        Me.Label29.TabIndex = 194
        Me.Label29.Text = "伙食标准:           元/天"
        '
        'txtCFNAM
        '
        Me.txtCFNAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCFNAM.Font = New System.Drawing.Font("宋体", 12.5!)
        Me.txtCFNAM.ForeColor = System.Drawing.Color.Maroon
        Me.txtCFNAM.FormattingEnabled = True
        Me.txtCFNAM.Items.AddRange(New Object() {"临时备用金借款", "定额备用金借款", "出纳备用金提款"})
        Me.txtCFNAM.Location = New System.Drawing.Point(96, 101)
        Me.txtCFNAM.Name = "txtCFNAM"
        Me.txtCFNAM.Size = New System.Drawing.Size(176, 25)
        Me.txtCFNAM.TabIndex = 2
        Me.txtCFNAM.Tag = "CFNAM"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtNJTS)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtKSRQ)
        Me.GroupBox1.Controls.Add(Me.txtJSRQ)
        Me.GroupBox1.Controls.Add(Me.cmbFKLB)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtCFGH)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 269)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(734, 108)
        Me.GroupBox1.TabIndex = 219
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "其它相关信息"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = "及路线  :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(20, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "出差日期:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(255, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 14)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "至"
        '
        'txtNJTS
        '
        Me.txtNJTS.BackColor = System.Drawing.Color.White
        Me.txtNJTS.Location = New System.Drawing.Point(545, 23)
        Me.txtNJTS.Name = "txtNJTS"
        Me.txtNJTS.Size = New System.Drawing.Size(46, 23)
        Me.txtNJTS.TabIndex = 51
        Me.txtNJTS.Tag = "DG"
        Me.txtNJTS.Text = "0"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Button3.Location = New System.Drawing.Point(232, 24)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 19)
        Me.Button3.TabIndex = 184
        Me.Button3.Text = "▼"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Button7.Location = New System.Drawing.Point(428, 24)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(18, 19)
        Me.Button7.TabIndex = 186
        Me.Button7.Text = "▼"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(475, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 187
        Me.Label7.Text = "出差天数:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(605, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 14)
        Me.Label15.TabIndex = 194
        Me.Label15.Text = "报销单销账:"
        Me.Label15.Visible = False
        '
        'txtKSRQ
        '
        Me.txtKSRQ.Location = New System.Drawing.Point(91, 22)
        Me.txtKSRQ.Name = "txtKSRQ"
        Me.txtKSRQ.ReadOnly = True
        Me.txtKSRQ.Size = New System.Drawing.Size(161, 23)
        Me.txtKSRQ.TabIndex = 183
        Me.txtKSRQ.Tag = "JG"
        '
        'txtJSRQ
        '
        Me.txtJSRQ.Location = New System.Drawing.Point(277, 22)
        Me.txtJSRQ.Name = "txtJSRQ"
        Me.txtJSRQ.ReadOnly = True
        Me.txtJSRQ.Size = New System.Drawing.Size(172, 23)
        Me.txtJSRQ.TabIndex = 185
        Me.txtJSRQ.Tag = "GG"
        '
        'cmbFKLB
        '
        Me.cmbFKLB.Location = New System.Drawing.Point(91, 51)
        Me.cmbFKLB.Multiline = True
        Me.cmbFKLB.Name = "cmbFKLB"
        Me.cmbFKLB.Size = New System.Drawing.Size(617, 40)
        Me.cmbFKLB.TabIndex = 180
        Me.cmbFKLB.Tag = "FKLB"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 14)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = "出差地点"
        '
        'txtCFGH
        '
        Me.txtCFGH.BackColor = System.Drawing.SystemColors.Control
        Me.txtCFGH.Location = New System.Drawing.Point(689, 24)
        Me.txtCFGH.Name = "txtCFGH"
        Me.txtCFGH.Size = New System.Drawing.Size(19, 23)
        Me.txtCFGH.TabIndex = 31
        Me.txtCFGH.Tag = "CFGH"
        Me.txtCFGH.Visible = False
        '
        'lbTs
        '
        Me.lbTs.AutoSize = True
        Me.lbTs.ForeColor = System.Drawing.Color.DarkRed
        Me.lbTs.Location = New System.Drawing.Point(9, 476)
        Me.lbTs.Name = "lbTs"
        Me.lbTs.Size = New System.Drawing.Size(1008, 14)
        Me.lbTs.TabIndex = 215
        Me.lbTs.Text = "操作步骤:1)点击[增加]按钮;2)录入各个栏位内容;3)点击[存储]按钮;4)点击[审核]按钮->审核. 在浏览面板中可以双击打开，已审核的借款" & _
            "需先反审核方可修改."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(382, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 33)
        Me.Label6.TabIndex = 218
        Me.Label6.Text = "借 款 单"
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Button9.Location = New System.Drawing.Point(633, 128)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(104, 25)
        Me.Button9.TabIndex = 217
        Me.Button9.TabStop = False
        Me.Button9.Text = "参照报销标准"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'btnXbm
        '
        Me.btnXbm.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.btnXbm.Location = New System.Drawing.Point(552, 128)
        Me.btnXbm.Name = "btnXbm"
        Me.btnXbm.Size = New System.Drawing.Size(75, 25)
        Me.btnXbm.TabIndex = 196
        Me.btnXbm.TabStop = False
        Me.btnXbm.Text = "选择部门"
        Me.btnXbm.UseVisualStyleBackColor = True
        Me.btnXbm.Visible = False
        '
        'btnXjkr
        '
        Me.btnXjkr.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.btnXjkr.Location = New System.Drawing.Point(275, 129)
        Me.btnXjkr.Name = "btnXjkr"
        Me.btnXjkr.Size = New System.Drawing.Size(91, 24)
        Me.btnXjkr.TabIndex = 2
        Me.btnXjkr.Text = "选择借款人"
        Me.btnXjkr.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 179
        Me.Label4.Text = "借款单号:"
        '
        'txtZW
        '
        Me.txtZW.BackColor = System.Drawing.SystemColors.Control
        Me.txtZW.Location = New System.Drawing.Point(190, 129)
        Me.txtZW.Name = "txtZW"
        Me.txtZW.ReadOnly = True
        Me.txtZW.Size = New System.Drawing.Size(83, 23)
        Me.txtZW.TabIndex = 178
        Me.txtZW.TabStop = False
        Me.txtZW.Tag = "ZW"
        '
        'btnZZRQ
        '
        Me.btnZZRQ.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnZZRQ.Location = New System.Drawing.Point(254, 77)
        Me.btnZZRQ.Name = "btnZZRQ"
        Me.btnZZRQ.Size = New System.Drawing.Size(18, 19)
        Me.btnZZRQ.TabIndex = 1
        Me.btnZZRQ.Text = "▼"
        Me.btnZZRQ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnZZRQ.UseVisualStyleBackColor = True
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(96, 75)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.ReadOnly = True
        Me.txtDat.Size = New System.Drawing.Size(177, 23)
        Me.txtDat.TabIndex = 175
        Me.txtDat.TabStop = False
        Me.txtDat.Tag = "DAT"
        '
        'txtBM
        '
        Me.txtBM.BackColor = System.Drawing.SystemColors.Control
        Me.txtBM.Location = New System.Drawing.Point(444, 129)
        Me.txtBM.Name = "txtBM"
        Me.txtBM.ReadOnly = True
        Me.txtBM.Size = New System.Drawing.Size(106, 23)
        Me.txtBM.TabIndex = 45
        Me.txtBM.TabStop = False
        Me.txtBM.Tag = "BM"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Maroon
        Me.Label20.Location = New System.Drawing.Point(22, 107)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 14)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "借款单别:"
        '
        'txtISJ
        '
        Me.txtISJ.BackColor = System.Drawing.Color.White
        Me.txtISJ.Location = New System.Drawing.Point(96, 155)
        Me.txtISJ.Name = "txtISJ"
        Me.txtISJ.Size = New System.Drawing.Size(92, 23)
        Me.txtISJ.TabIndex = 3
        Me.txtISJ.Tag = "ISJ"
        Me.txtISJ.Text = "0"
        Me.txtISJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNR
        '
        Me.txtNR.Location = New System.Drawing.Point(96, 181)
        Me.txtNR.Multiline = True
        Me.txtNR.Name = "txtNR"
        Me.txtNR.Size = New System.Drawing.Size(640, 22)
        Me.txtNR.TabIndex = 4
        Me.txtNR.Tag = "NR"
        '
        'txtQT
        '
        Me.txtQT.BackColor = System.Drawing.SystemColors.Control
        Me.txtQT.Location = New System.Drawing.Point(190, 155)
        Me.txtQT.Name = "txtQT"
        Me.txtQT.ReadOnly = True
        Me.txtQT.Size = New System.Drawing.Size(546, 23)
        Me.txtQT.TabIndex = 49
        Me.txtQT.TabStop = False
        Me.txtQT.Tag = "QT"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(374, 134)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 14)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "所属部门:"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(96, 206)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(640, 23)
        Me.txtMemo.TabIndex = 35
        Me.txtMemo.Tag = "MEMO"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(22, 212)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 14)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "备注说明:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "借款金额:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 186)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 14)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "用途(摘要):"
        '
        'txtNAM
        '
        Me.txtNAM.BackColor = System.Drawing.SystemColors.Control
        Me.txtNAM.Location = New System.Drawing.Point(96, 129)
        Me.txtNAM.Name = "txtNAM"
        Me.txtNAM.ReadOnly = True
        Me.txtNAM.Size = New System.Drawing.Size(92, 23)
        Me.txtNAM.TabIndex = 7
        Me.txtNAM.TabStop = False
        Me.txtNAM.Tag = "NAM"
        '
        'txtGH
        '
        Me.txtGH.BackColor = System.Drawing.SystemColors.Control
        Me.txtGH.Location = New System.Drawing.Point(96, 129)
        Me.txtGH.Name = "txtGH"
        Me.txtGH.ReadOnly = True
        Me.txtGH.Size = New System.Drawing.Size(84, 23)
        Me.txtGH.TabIndex = 6
        Me.txtGH.Tag = "GH"
        Me.txtGH.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "借 款 人:"
        '
        'txtBH
        '
        Me.txtBH.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.txtBH.Location = New System.Drawing.Point(96, 49)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(177, 23)
        Me.txtBH.TabIndex = 0
        Me.txtBH.Tag = "DJNO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "借款日期:"
        '
        'pnlChk
        '
        Me.pnlChk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlChk.Controls.Add(Me.txtLDNAM)
        Me.pnlChk.Controls.Add(Me.picLD)
        Me.pnlChk.Controls.Add(Me.Label48)
        Me.pnlChk.Controls.Add(Me.txtLDGH)
        Me.pnlChk.Controls.Add(Me.txtLDDAT)
        Me.pnlChk.Controls.Add(Me.Label49)
        Me.pnlChk.Controls.Add(Me.Label50)
        Me.pnlChk.Controls.Add(Me.txtLDZT)
        Me.pnlChk.Controls.Add(Me.txtQRNAM)
        Me.pnlChk.Controls.Add(Me.picQR)
        Me.pnlChk.Controls.Add(Me.picSH)
        Me.pnlChk.Controls.Add(Me.Label24)
        Me.pnlChk.Controls.Add(Me.txtQRGH)
        Me.pnlChk.Controls.Add(Me.txtQRDAT)
        Me.pnlChk.Controls.Add(Me.Label25)
        Me.pnlChk.Controls.Add(Me.Label27)
        Me.pnlChk.Controls.Add(Me.Label14)
        Me.pnlChk.Controls.Add(Me.txtSHGH)
        Me.pnlChk.Controls.Add(Me.txtSHDAT)
        Me.pnlChk.Controls.Add(Me.txtSHNAM)
        Me.pnlChk.Controls.Add(Me.Label22)
        Me.pnlChk.Controls.Add(Me.Label23)
        Me.pnlChk.Controls.Add(Me.Label26)
        Me.pnlChk.Controls.Add(Me.TextBox38)
        Me.pnlChk.Controls.Add(Me.TextBox36)
        Me.pnlChk.Controls.Add(Me.TextBox37)
        Me.pnlChk.Controls.Add(Me.Label37)
        Me.pnlChk.Controls.Add(Me.txtSHZT)
        Me.pnlChk.Controls.Add(Me.txtQRZT)
        Me.pnlChk.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlChk.Location = New System.Drawing.Point(0, 503)
        Me.pnlChk.Name = "pnlChk"
        Me.pnlChk.Size = New System.Drawing.Size(980, 78)
        Me.pnlChk.TabIndex = 0
        '
        'txtLDNAM
        '
        Me.txtLDNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDNAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLDNAM.Location = New System.Drawing.Point(865, 7)
        Me.txtLDNAM.Name = "txtLDNAM"
        Me.txtLDNAM.ReadOnly = True
        Me.txtLDNAM.Size = New System.Drawing.Size(78, 16)
        Me.txtLDNAM.TabIndex = 214
        Me.txtLDNAM.TabStop = False
        Me.txtLDNAM.Tag = "LDNAM"
        Me.txtLDNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtLDNAM.Visible = False
        '
        'picLD
        '
        Me.picLD.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picLD.Location = New System.Drawing.Point(800, 47)
        Me.picLD.Name = "picLD"
        Me.picLD.Size = New System.Drawing.Size(145, 25)
        Me.picLD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLD.TabIndex = 212
        Me.picLD.TabStop = False
        Me.picLD.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(728, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(70, 14)
        Me.Label48.TabIndex = 211
        Me.Label48.Text = "借款出纳:"
        Me.Label48.Visible = False
        '
        'txtLDGH
        '
        Me.txtLDGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDGH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLDGH.Location = New System.Drawing.Point(801, 7)
        Me.txtLDGH.Name = "txtLDGH"
        Me.txtLDGH.ReadOnly = True
        Me.txtLDGH.Size = New System.Drawing.Size(61, 16)
        Me.txtLDGH.TabIndex = 210
        Me.txtLDGH.TabStop = False
        Me.txtLDGH.Tag = "LDGH"
        Me.txtLDGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtLDGH.Visible = False
        '
        'txtLDDAT
        '
        Me.txtLDDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDDAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLDDAT.Location = New System.Drawing.Point(801, 27)
        Me.txtLDDAT.Name = "txtLDDAT"
        Me.txtLDDAT.ReadOnly = True
        Me.txtLDDAT.Size = New System.Drawing.Size(143, 16)
        Me.txtLDDAT.TabIndex = 209
        Me.txtLDDAT.TabStop = False
        Me.txtLDDAT.Tag = "LDDAT"
        Me.txtLDDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtLDDAT.Visible = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(728, 29)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(70, 14)
        Me.Label49.TabIndex = 208
        Me.Label49.Text = "借款日期:"
        Me.Label49.Visible = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(728, 50)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 14)
        Me.Label50.TabIndex = 207
        Me.Label50.Text = "借款状态:"
        Me.Label50.Visible = False
        '
        'txtLDZT
        '
        Me.txtLDZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtLDZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLDZT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLDZT.Location = New System.Drawing.Point(801, 51)
        Me.txtLDZT.Name = "txtLDZT"
        Me.txtLDZT.ReadOnly = True
        Me.txtLDZT.Size = New System.Drawing.Size(142, 16)
        Me.txtLDZT.TabIndex = 213
        Me.txtLDZT.TabStop = False
        Me.txtLDZT.Tag = "LDZT"
        Me.txtLDZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtLDZT.Visible = False
        '
        'txtQRNAM
        '
        Me.txtQRNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRNAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtQRNAM.Location = New System.Drawing.Point(630, 8)
        Me.txtQRNAM.Name = "txtQRNAM"
        Me.txtQRNAM.ReadOnly = True
        Me.txtQRNAM.Size = New System.Drawing.Size(78, 16)
        Me.txtQRNAM.TabIndex = 206
        Me.txtQRNAM.TabStop = False
        Me.txtQRNAM.Tag = "QRNAM"
        Me.txtQRNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQRNAM.Visible = False
        '
        'picQR
        '
        Me.picQR.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picQR.Location = New System.Drawing.Point(565, 48)
        Me.picQR.Name = "picQR"
        Me.picQR.Size = New System.Drawing.Size(145, 25)
        Me.picQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picQR.TabIndex = 203
        Me.picQR.TabStop = False
        Me.picQR.Visible = False
        '
        'picSH
        '
        Me.picSH.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picSH.Location = New System.Drawing.Point(313, 48)
        Me.picSH.Name = "picSH"
        Me.picSH.Size = New System.Drawing.Size(156, 24)
        Me.picSH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSH.TabIndex = 197
        Me.picSH.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(493, 9)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 14)
        Me.Label24.TabIndex = 202
        Me.Label24.Text = "领导审批:"
        Me.Label24.Visible = False
        '
        'txtQRGH
        '
        Me.txtQRGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRGH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtQRGH.Location = New System.Drawing.Point(566, 8)
        Me.txtQRGH.Name = "txtQRGH"
        Me.txtQRGH.ReadOnly = True
        Me.txtQRGH.Size = New System.Drawing.Size(61, 16)
        Me.txtQRGH.TabIndex = 201
        Me.txtQRGH.TabStop = False
        Me.txtQRGH.Tag = "QRGH"
        Me.txtQRGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtQRGH.Visible = False
        '
        'txtQRDAT
        '
        Me.txtQRDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRDAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtQRDAT.Location = New System.Drawing.Point(566, 28)
        Me.txtQRDAT.Name = "txtQRDAT"
        Me.txtQRDAT.ReadOnly = True
        Me.txtQRDAT.Size = New System.Drawing.Size(143, 16)
        Me.txtQRDAT.TabIndex = 200
        Me.txtQRDAT.TabStop = False
        Me.txtQRDAT.Tag = "QRDAT"
        Me.txtQRDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQRDAT.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(493, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 14)
        Me.Label25.TabIndex = 199
        Me.Label25.Text = "审批日期:"
        Me.Label25.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(493, 51)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 14)
        Me.Label27.TabIndex = 198
        Me.Label27.Text = "审批状态:"
        Me.Label27.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(242, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 14)
        Me.Label14.TabIndex = 196
        Me.Label14.Text = "审核用户:"
        '
        'txtSHGH
        '
        Me.txtSHGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHGH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHGH.Location = New System.Drawing.Point(314, 9)
        Me.txtSHGH.Name = "txtSHGH"
        Me.txtSHGH.ReadOnly = True
        Me.txtSHGH.Size = New System.Drawing.Size(65, 16)
        Me.txtSHGH.TabIndex = 195
        Me.txtSHGH.TabStop = False
        Me.txtSHGH.Tag = "SHGH"
        Me.txtSHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSHDAT
        '
        Me.txtSHDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHDAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHDAT.Location = New System.Drawing.Point(314, 29)
        Me.txtSHDAT.Name = "txtSHDAT"
        Me.txtSHDAT.ReadOnly = True
        Me.txtSHDAT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHDAT.TabIndex = 194
        Me.txtSHDAT.TabStop = False
        Me.txtSHDAT.Tag = "SHDAT"
        Me.txtSHDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSHNAM
        '
        Me.txtSHNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHNAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHNAM.Location = New System.Drawing.Point(385, 9)
        Me.txtSHNAM.Name = "txtSHNAM"
        Me.txtSHNAM.ReadOnly = True
        Me.txtSHNAM.Size = New System.Drawing.Size(81, 16)
        Me.txtSHNAM.TabIndex = 193
        Me.txtSHNAM.TabStop = False
        Me.txtSHNAM.Tag = "SHNAM"
        Me.txtSHNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(242, 30)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 14)
        Me.Label22.TabIndex = 192
        Me.Label22.Text = "审核日期:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(242, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 14)
        Me.Label23.TabIndex = 191
        Me.Label23.Text = "审核状态:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(15, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 190
        Me.Label26.Text = "创建用户:"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox38.Location = New System.Drawing.Point(84, 9)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(60, 16)
        Me.TextBox38.TabIndex = 189
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CRTGH"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox36.Location = New System.Drawing.Point(84, 29)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(137, 16)
        Me.TextBox36.TabIndex = 188
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CRTDAT"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox37.Location = New System.Drawing.Point(150, 9)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(72, 16)
        Me.TextBox37.TabIndex = 187
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CRTNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(15, 27)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 186
        Me.Label37.Text = "创建日期:"
        '
        'txtSHZT
        '
        Me.txtSHZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHZT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHZT.Location = New System.Drawing.Point(317, 52)
        Me.txtSHZT.Name = "txtSHZT"
        Me.txtSHZT.ReadOnly = True
        Me.txtSHZT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHZT.TabIndex = 204
        Me.txtSHZT.TabStop = False
        Me.txtSHZT.Tag = "SHZT"
        Me.txtSHZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtQRZT
        '
        Me.txtQRZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRZT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtQRZT.Location = New System.Drawing.Point(566, 52)
        Me.txtQRZT.Name = "txtQRZT"
        Me.txtQRZT.ReadOnly = True
        Me.txtQRZT.Size = New System.Drawing.Size(142, 16)
        Me.txtQRZT.TabIndex = 205
        Me.txtQRZT.TabStop = False
        Me.txtQRZT.Tag = "QRZT"
        Me.txtQRZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtQRZT.Visible = False
        '
        'txtBMH
        '
        Me.txtBMH.BackColor = System.Drawing.SystemColors.Control
        Me.txtBMH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBMH.Location = New System.Drawing.Point(620, 81)
        Me.txtBMH.Name = "txtBMH"
        Me.txtBMH.ReadOnly = True
        Me.txtBMH.Size = New System.Drawing.Size(7, 16)
        Me.txtBMH.TabIndex = 47
        Me.txtBMH.Tag = "BMH"
        Me.txtBMH.Text = "0"
        Me.txtBMH.Visible = False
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
        Me.delCommand.CommandText = "DELETE FROM TBRSQJD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (SYSBH = ?)"
        Me.delCommand.CommandTimeout = 0
        Me.delCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'insCommand
        '
        Me.insCommand.CommandText = resources.GetString("insCommand.CommandText")
        Me.insCommand.CommandTimeout = 0
        Me.insCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("DAT", SqlOleDb.OleDbType.VarChar, 20, "DAT"), New SqlOleDb.OleDbParameter("DJNO", SqlOleDb.OleDbType.VarChar, 20, "DJNO"), New SqlOleDb.OleDbParameter("GH", SqlOleDb.OleDbType.VarChar, 20, "GH"), New SqlOleDb.OleDbParameter("NAM", SqlOleDb.OleDbType.LongVarWChar, 20, "NAM"), New SqlOleDb.OleDbParameter("ZW", SqlOleDb.OleDbType.LongVarWChar, 80, "ZW"), New SqlOleDb.OleDbParameter("NR", SqlOleDb.OleDbType.LongVarWChar, 300, "NR"), New SqlOleDb.OleDbParameter("JG", SqlOleDb.OleDbType.VarChar, 20, "JG"), New SqlOleDb.OleDbParameter("GG", SqlOleDb.OleDbType.VarChar, 20, "GG"), New SqlOleDb.OleDbParameter("FK", SqlOleDb.OleDbType.Currency, 8, "FK"), New SqlOleDb.OleDbParameter("JE", SqlOleDb.OleDbType.Currency, 8, "JE"), New SqlOleDb.OleDbParameter("KC", SqlOleDb.OleDbType.LongVarWChar, 32, "KC"), New SqlOleDb.OleDbParameter("CFGH", SqlOleDb.OleDbType.Currency, 8, "CFGH"), New SqlOleDb.OleDbParameter("CFNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CFNAM"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 50, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("QRGH", SqlOleDb.OleDbType.VarChar, 20, "QRGH"), New SqlOleDb.OleDbParameter("QRNAM", SqlOleDb.OleDbType.LongVarWChar, 20, "QRNAM"), New SqlOleDb.OleDbParameter("QRDAT", SqlOleDb.OleDbType.VarChar, 20, "QRDAT"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 100, "MEMO"), New SqlOleDb.OleDbParameter("DG", SqlOleDb.OleDbType.Currency, 8, "DG"), New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("ISJ", SqlOleDb.OleDbType.Currency, 8, "ISJ"), New SqlOleDb.OleDbParameter("FKLB", SqlOleDb.OleDbType.LongVarWChar, 300, "FKLB"), New SqlOleDb.OleDbParameter("BM", SqlOleDb.OleDbType.LongVarWChar, 30, "BM"), New SqlOleDb.OleDbParameter("BMH", SqlOleDb.OleDbType.BigInt, 8, "BMH"), New SqlOleDb.OleDbParameter("LDGH", SqlOleDb.OleDbType.VarChar, 20, "LDGH"), New SqlOleDb.OleDbParameter("LDNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "LDNAM"), New SqlOleDb.OleDbParameter("LDDAT", SqlOleDb.OleDbType.VarChar, 20, "LDDAT"), New SqlOleDb.OleDbParameter("LEFTDAY", SqlOleDb.OleDbType.Currency, 8, "LEFTDAY"), New SqlOleDb.OleDbParameter("QT", SqlOleDb.OleDbType.LongVarWChar, 80, "QT"), New SqlOleDb.OleDbParameter("KC1", SqlOleDb.OleDbType.[Double], 8, "KC1"), New SqlOleDb.OleDbParameter("KC2", SqlOleDb.OleDbType.[Double], 8, "KC2"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.[Char], 6, "YER"), New SqlOleDb.OleDbParameter("EMPID", SqlOleDb.OleDbType.BigInt, 8, "EMPID")})
        '
        'selCommand
        '
        Me.selCommand.CommandText = resources.GetString("selCommand.CommandText")
        Me.selCommand.CommandTimeout = 0
        '
        'updCommand
        '
        Me.updCommand.CommandText = resources.GetString("updCommand.CommandText")
        Me.updCommand.CommandTimeout = 0
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("DAT", SqlOleDb.OleDbType.VarChar, 20, "DAT"), New SqlOleDb.OleDbParameter("DJNO", SqlOleDb.OleDbType.VarChar, 20, "DJNO"), New SqlOleDb.OleDbParameter("GH", SqlOleDb.OleDbType.VarChar, 20, "GH"), New SqlOleDb.OleDbParameter("NAM", SqlOleDb.OleDbType.LongVarWChar, 20, "NAM"), New SqlOleDb.OleDbParameter("ZW", SqlOleDb.OleDbType.LongVarWChar, 80, "ZW"), New SqlOleDb.OleDbParameter("NR", SqlOleDb.OleDbType.LongVarWChar, 300, "NR"), New SqlOleDb.OleDbParameter("JG", SqlOleDb.OleDbType.VarChar, 20, "JG"), New SqlOleDb.OleDbParameter("GG", SqlOleDb.OleDbType.VarChar, 20, "GG"), New SqlOleDb.OleDbParameter("FK", SqlOleDb.OleDbType.Currency, 8, "FK"), New SqlOleDb.OleDbParameter("JE", SqlOleDb.OleDbType.Currency, 8, "JE"), New SqlOleDb.OleDbParameter("KC", SqlOleDb.OleDbType.LongVarWChar, 32, "KC"), New SqlOleDb.OleDbParameter("CFNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CFNAM"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 50, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("QRGH", SqlOleDb.OleDbType.VarChar, 20, "QRGH"), New SqlOleDb.OleDbParameter("QRNAM", SqlOleDb.OleDbType.LongVarWChar, 20, "QRNAM"), New SqlOleDb.OleDbParameter("QRDAT", SqlOleDb.OleDbType.VarChar, 20, "QRDAT"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 100, "MEMO"), New SqlOleDb.OleDbParameter("DG", SqlOleDb.OleDbType.Currency, 8, "DG"), New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("ISJ", SqlOleDb.OleDbType.Currency, 8, "ISJ"), New SqlOleDb.OleDbParameter("FKLB", SqlOleDb.OleDbType.LongVarWChar, 300, "FKLB"), New SqlOleDb.OleDbParameter("BM", SqlOleDb.OleDbType.LongVarWChar, 30, "BM"), New SqlOleDb.OleDbParameter("BMH", SqlOleDb.OleDbType.BigInt, 8, "BMH"), New SqlOleDb.OleDbParameter("LDGH", SqlOleDb.OleDbType.VarChar, 20, "LDGH"), New SqlOleDb.OleDbParameter("LDNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "LDNAM"), New SqlOleDb.OleDbParameter("LDDAT", SqlOleDb.OleDbType.VarChar, 20, "LDDAT"), New SqlOleDb.OleDbParameter("LEFTDAY", SqlOleDb.OleDbType.Numeric, 5, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "LEFTDAY", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("QT", SqlOleDb.OleDbType.LongVarWChar, 80, "QT"), New SqlOleDb.OleDbParameter("KC1", SqlOleDb.OleDbType.[Double], 8, "KC1"), New SqlOleDb.OleDbParameter("KC2", SqlOleDb.OleDbType.[Double], 8, "KC2"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.VarChar, 6, "YER"), New SqlOleDb.OleDbParameter("EMPID", SqlOleDb.OleDbType.BigInt, 8, "EMPID"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(18, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(504, 14)
        Me.Label17.TabIndex = 78
        Me.Label17.Text = "提醒:双击表格中的借款单，可以对其进行修改保存(已经审核的借款单不能修改)"
        '
        'ufrmHrqjd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(994, 671)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "ufrmHrqjd"
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlEdit.PerformLayout()
        Me.grpStandard.ResumeLayout(False)
        Me.grpStandard.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlChk.ResumeLayout(False)
        Me.pnlChk.PerformLayout()
        CType(Me.picLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picQR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
