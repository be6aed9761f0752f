<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmClient
    Inherits RALBETRA.ufrmTabOne

    'NOTE: 以下為 Windows Form 設計工具所需的程序
    'can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmClient))
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabEdit1 = New System.Windows.Forms.TabPage
        Me.btnDelnow = New System.Windows.Forms.Button
        Me.btnCopynow = New System.Windows.Forms.Button
        Me.tabDet1 = New System.Windows.Forms.TabControl
        Me.tab01 = New System.Windows.Forms.TabPage
        Me.dgvLXR = New System.Windows.Forms.DataGridView
        Me.DsMain = New RALBETRA.dsLibrary
        Me.tab02 = New System.Windows.Forms.TabPage
        Me.dgvDS = New System.Windows.Forms.DataGridView
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtKHLB = New System.Windows.Forms.TextBox
        Me.btnTextbox11 = New System.Windows.Forms.Button
        Me.textbox11 = New System.Windows.Forms.ComboBox
        Me.btnTextbox8 = New System.Windows.Forms.Button
        Me.textbox8 = New System.Windows.Forms.ComboBox
        Me.btnKSRQ = New System.Windows.Forms.Button
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtYWZL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.lbQC = New System.Windows.Forms.Label
        Me.txtJC = New System.Windows.Forms.TextBox
        Me.lbJC = New System.Windows.Forms.Label
        Me.txtBH = New System.Windows.Forms.TextBox
        Me.lbBH = New System.Windows.Forms.Label
        Me.ComboBox2_1 = New System.Windows.Forms.ComboBox
        Me.tabEdit2 = New System.Windows.Forms.TabPage
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.tabEdit3 = New System.Windows.Forms.TabPage
        Me.pnlPic = New System.Windows.Forms.Panel
        Me.Pic = New System.Windows.Forms.PictureBox
        Me.pnlPicShow = New System.Windows.Forms.Panel
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.lbTop = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.lvPic = New System.Windows.Forms.ListView
        Me.col1 = New System.Windows.Forms.ColumnHeader
        Me.col2 = New System.Windows.Forms.ColumnHeader
        Me.col = New System.Windows.Forms.ColumnHeader
        Me.col3 = New System.Windows.Forms.ColumnHeader
        Me.TEXTBOX4 = New System.Windows.Forms.TextBox
        Me.ofdForm = New System.Windows.Forms.OpenFileDialog
        Me.adtMain = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand
        Me.pnlCheck = New System.Windows.Forms.Panel
        Me.txtXYNAM = New System.Windows.Forms.TextBox
        Me.txtSHGH = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.adpDet1 = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand5 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand6 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand7 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand8 = New SqlOleDb.OleDbCommand
        Me.adpDet2 = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand9 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand10 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand11 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand12 = New SqlOleDb.OleDbCommand
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabEdit1.SuspendLayout()
        Me.tabDet1.SuspendLayout()
        Me.tab01.SuspendLayout()
        CType(Me.dgvLXR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab02.SuspendLayout()
        CType(Me.dgvDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEdit2.SuspendLayout()
        Me.tabEdit3.SuspendLayout()
        Me.pnlPic.SuspendLayout()
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPicShow.SuspendLayout()
        Me.pnlCheck.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(525, 361)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TabControl1)
        Me.TabPage2.Controls.Add(Me.pnlCheck)
        Me.TabPage2.Size = New System.Drawing.Size(517, 329)
        Me.TabPage2.Text = "编辑操作"
        Me.TabPage2.Controls.SetChildIndex(Me.pnlCheck, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.lbSysbh, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.TabControl1, 0)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(903, 327)
        Me.tabPage1.Text = "浏览面板 "
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label47)
        Me.pnlBottom.Controls.Add(Me.Label46)
        Me.pnlBottom.Controls.Add(Me.Label45)
        Me.pnlBottom.Controls.Add(Me.Label44)
        Me.pnlBottom.Controls.Add(Me.Label43)
        Me.pnlBottom.Controls.Add(Me.Label42)
        Me.pnlBottom.Size = New System.Drawing.Size(897, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label42, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label43, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label44, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label45, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label46, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label47, 0)
        '
        'lbKey
        '
        Me.lbKey.Text = "查詢字:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Label1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabEdit1)
        Me.TabControl1.Controls.Add(Me.tabEdit2)
        Me.TabControl1.Controls.Add(Me.tabEdit3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 55)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(511, 178)
        Me.TabControl1.TabIndex = 3
        '
        'tabEdit1
        '
        Me.tabEdit1.Controls.Add(Me.btnDelnow)
        Me.tabEdit1.Controls.Add(Me.btnCopynow)
        Me.tabEdit1.Controls.Add(Me.tabDet1)
        Me.tabEdit1.Controls.Add(Me.Label24)
        Me.tabEdit1.Controls.Add(Me.TextBox39)
        Me.tabEdit1.Controls.Add(Me.TextBox25)
        Me.tabEdit1.Controls.Add(Me.Label28)
        Me.tabEdit1.Controls.Add(Me.TextBox22)
        Me.tabEdit1.Controls.Add(Me.Label25)
        Me.tabEdit1.Controls.Add(Me.TextBox24)
        Me.tabEdit1.Controls.Add(Me.Label27)
        Me.tabEdit1.Controls.Add(Me.txtKHLB)
        Me.tabEdit1.Controls.Add(Me.btnTextbox11)
        Me.tabEdit1.Controls.Add(Me.textbox11)
        Me.tabEdit1.Controls.Add(Me.btnTextbox8)
        Me.tabEdit1.Controls.Add(Me.textbox8)
        Me.tabEdit1.Controls.Add(Me.btnKSRQ)
        Me.tabEdit1.Controls.Add(Me.ComboBox4)
        Me.tabEdit1.Controls.Add(Me.Label40)
        Me.tabEdit1.Controls.Add(Me.TextBox15)
        Me.tabEdit1.Controls.Add(Me.TextBox29)
        Me.tabEdit1.Controls.Add(Me.TextBox23)
        Me.tabEdit1.Controls.Add(Me.CheckBox10)
        Me.tabEdit1.Controls.Add(Me.ComboBox2)
        Me.tabEdit1.Controls.Add(Me.Label22)
        Me.tabEdit1.Controls.Add(Me.Label21)
        Me.tabEdit1.Controls.Add(Me.TextBox21)
        Me.tabEdit1.Controls.Add(Me.TextBox20)
        Me.tabEdit1.Controls.Add(Me.Label20)
        Me.tabEdit1.Controls.Add(Me.TextBox19)
        Me.tabEdit1.Controls.Add(Me.Label19)
        Me.tabEdit1.Controls.Add(Me.TextBox18)
        Me.tabEdit1.Controls.Add(Me.Label18)
        Me.tabEdit1.Controls.Add(Me.ComboBox1)
        Me.tabEdit1.Controls.Add(Me.TextBox17)
        Me.tabEdit1.Controls.Add(Me.Label16)
        Me.tabEdit1.Controls.Add(Me.TextBox16)
        Me.tabEdit1.Controls.Add(Me.Label15)
        Me.tabEdit1.Controls.Add(Me.Label14)
        Me.tabEdit1.Controls.Add(Me.TextBox14)
        Me.tabEdit1.Controls.Add(Me.Label13)
        Me.tabEdit1.Controls.Add(Me.TextBox13)
        Me.tabEdit1.Controls.Add(Me.Label12)
        Me.tabEdit1.Controls.Add(Me.TextBox12)
        Me.tabEdit1.Controls.Add(Me.Label11)
        Me.tabEdit1.Controls.Add(Me.Label10)
        Me.tabEdit1.Controls.Add(Me.TextBox10)
        Me.tabEdit1.Controls.Add(Me.Label9)
        Me.tabEdit1.Controls.Add(Me.TextBox9)
        Me.tabEdit1.Controls.Add(Me.Label8)
        Me.tabEdit1.Controls.Add(Me.Label7)
        Me.tabEdit1.Controls.Add(Me.TextBox7)
        Me.tabEdit1.Controls.Add(Me.Label6)
        Me.tabEdit1.Controls.Add(Me.TextBox6)
        Me.tabEdit1.Controls.Add(Me.Label5)
        Me.tabEdit1.Controls.Add(Me.TextBox5)
        Me.tabEdit1.Controls.Add(Me.Label4)
        Me.tabEdit1.Controls.Add(Me.txtYWZL)
        Me.tabEdit1.Controls.Add(Me.Label3)
        Me.tabEdit1.Controls.Add(Me.TextBox3)
        Me.tabEdit1.Controls.Add(Me.Label2)
        Me.tabEdit1.Controls.Add(Me.TextBox2)
        Me.tabEdit1.Controls.Add(Me.lbQC)
        Me.tabEdit1.Controls.Add(Me.txtJC)
        Me.tabEdit1.Controls.Add(Me.lbJC)
        Me.tabEdit1.Controls.Add(Me.txtBH)
        Me.tabEdit1.Controls.Add(Me.lbBH)
        Me.tabEdit1.Controls.Add(Me.ComboBox2_1)
        Me.tabEdit1.Location = New System.Drawing.Point(4, 23)
        Me.tabEdit1.Name = "tabEdit1"
        Me.tabEdit1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEdit1.Size = New System.Drawing.Size(503, 151)
        Me.tabEdit1.TabIndex = 0
        Me.tabEdit1.Text = "基本资料"
        Me.tabEdit1.UseVisualStyleBackColor = True
        '
        'btnDelnow
        '
        Me.btnDelnow.Location = New System.Drawing.Point(719, 295)
        Me.btnDelnow.Name = "btnDelnow"
        Me.btnDelnow.Size = New System.Drawing.Size(207, 23)
        Me.btnDelnow.TabIndex = 914
        Me.btnDelnow.Text = "删除当前表格行"
        Me.btnDelnow.UseVisualStyleBackColor = True
        '
        'btnCopynow
        '
        Me.btnCopynow.Location = New System.Drawing.Point(168, 11)
        Me.btnCopynow.Name = "btnCopynow"
        Me.btnCopynow.Size = New System.Drawing.Size(149, 26)
        Me.btnCopynow.TabIndex = 913
        Me.btnCopynow.Text = "复制新增 &Z"
        Me.btnCopynow.UseVisualStyleBackColor = True
        '
        'tabDet1
        '
        Me.tabDet1.Controls.Add(Me.tab01)
        Me.tabDet1.Controls.Add(Me.tab02)
        Me.tabDet1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabDet1.Location = New System.Drawing.Point(3, 1)
        Me.tabDet1.Name = "tabDet1"
        Me.tabDet1.SelectedIndex = 0
        Me.tabDet1.Size = New System.Drawing.Size(497, 147)
        Me.tabDet1.TabIndex = 912
        '
        'tab01
        '
        Me.tab01.Controls.Add(Me.dgvLXR)
        Me.tab01.Location = New System.Drawing.Point(4, 23)
        Me.tab01.Name = "tab01"
        Me.tab01.Padding = New System.Windows.Forms.Padding(3)
        Me.tab01.Size = New System.Drawing.Size(489, 120)
        Me.tab01.TabIndex = 0
        Me.tab01.Text = "联系人"
        Me.tab01.UseVisualStyleBackColor = True
        '
        'dgvLXR
        '
        Me.dgvLXR.AllowUserToOrderColumns = True
        Me.dgvLXR.AutoGenerateColumns = False
        Me.dgvLXR.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvLXR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvLXR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLXR.DataSource = Me.DsMain
        Me.dgvLXR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLXR.GridColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvLXR.Location = New System.Drawing.Point(3, 3)
        Me.dgvLXR.Name = "dgvLXR"
        Me.dgvLXR.RowTemplate.Height = 23
        Me.dgvLXR.Size = New System.Drawing.Size(483, 114)
        Me.dgvLXR.TabIndex = 0
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tab02
        '
        Me.tab02.Controls.Add(Me.dgvDS)
        Me.tab02.Location = New System.Drawing.Point(4, 23)
        Me.tab02.Name = "tab02"
        Me.tab02.Padding = New System.Windows.Forms.Padding(3)
        Me.tab02.Size = New System.Drawing.Size(945, 120)
        Me.tab02.TabIndex = 1
        Me.tab02.Text = "竞争对手"
        Me.tab02.UseVisualStyleBackColor = True
        '
        'dgvDS
        '
        Me.dgvDS.AllowUserToOrderColumns = True
        Me.dgvDS.AutoGenerateColumns = False
        Me.dgvDS.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvDS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvDS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDS.DataSource = Me.DsMain
        Me.dgvDS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvDS.GridColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvDS.Location = New System.Drawing.Point(3, 3)
        Me.dgvDS.Name = "dgvDS"
        Me.dgvDS.RowTemplate.Height = 23
        Me.dgvDS.Size = New System.Drawing.Size(939, 116)
        Me.dgvDS.TabIndex = 1
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(649, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 14)
        Me.Label24.TabIndex = 210
        Me.Label24.Text = "联系手机:"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(719, 108)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(225, 23)
        Me.TextBox39.TabIndex = 11
        Me.TextBox39.Tag = "JHJZRQ"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(719, 76)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(225, 23)
        Me.TextBox25.TabIndex = 8
        Me.TextBox25.Tag = "負責人"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(648, 82)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 14)
        Me.Label28.TabIndex = 207
        Me.Label28.Text = "主联系人:"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(90, 269)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(540, 23)
        Me.TextBox22.TabIndex = 27
        Me.TextBox22.Tag = "備註欄"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(19, 275)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 14)
        Me.Label25.TabIndex = 204
        Me.Label25.Text = "采购需求:"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(90, 237)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(226, 23)
        Me.TextBox24.TabIndex = 24
        Me.TextBox24.Tag = "KHYQ"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(20, 242)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 14)
        Me.Label27.TabIndex = 202
        Me.Label27.Text = "企业规模:"
        '
        'txtKHLB
        '
        Me.txtKHLB.Location = New System.Drawing.Point(798, 171)
        Me.txtKHLB.Name = "txtKHLB"
        Me.txtKHLB.ReadOnly = True
        Me.txtKHLB.Size = New System.Drawing.Size(146, 23)
        Me.txtKHLB.TabIndex = 200
        Me.txtKHLB.TabStop = False
        Me.txtKHLB.Tag = "變更瓦數"
        '
        'btnTextbox11
        '
        Me.btnTextbox11.Location = New System.Drawing.Point(910, 234)
        Me.btnTextbox11.Name = "btnTextbox11"
        Me.btnTextbox11.Size = New System.Drawing.Size(36, 25)
        Me.btnTextbox11.TabIndex = 182
        Me.btnTextbox11.Text = "..."
        Me.btnTextbox11.UseVisualStyleBackColor = True
        '
        'textbox11
        '
        Me.textbox11.FormattingEnabled = True
        Me.textbox11.Items.AddRange(New Object() {"人民币", "台币", "港币", "英镑", "欧元", "日元", "加币", "美元"})
        Me.textbox11.Location = New System.Drawing.Point(719, 236)
        Me.textbox11.Name = "textbox11"
        Me.textbox11.Size = New System.Drawing.Size(191, 22)
        Me.textbox11.TabIndex = 26
        Me.textbox11.Tag = "財務聯絡人"
        '
        'btnTextbox8
        '
        Me.btnTextbox8.Location = New System.Drawing.Point(594, 235)
        Me.btnTextbox8.Name = "btnTextbox8"
        Me.btnTextbox8.Size = New System.Drawing.Size(36, 25)
        Me.btnTextbox8.TabIndex = 181
        Me.btnTextbox8.Text = "..."
        Me.btnTextbox8.UseVisualStyleBackColor = True
        '
        'textbox8
        '
        Me.textbox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.textbox8.FormattingEnabled = True
        Me.textbox8.Items.AddRange(New Object() {"人民币", "台币", "港币", "英镑", "欧元", "日元", "加币", "美元"})
        Me.textbox8.Location = New System.Drawing.Point(403, 237)
        Me.textbox8.Name = "textbox8"
        Me.textbox8.Size = New System.Drawing.Size(191, 22)
        Me.textbox8.TabIndex = 25
        Me.textbox8.Tag = "聯絡人"
        '
        'btnKSRQ
        '
        Me.btnKSRQ.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnKSRQ.Location = New System.Drawing.Point(297, 174)
        Me.btnKSRQ.Name = "btnKSRQ"
        Me.btnKSRQ.Size = New System.Drawing.Size(18, 19)
        Me.btnKSRQ.TabIndex = 175
        Me.btnKSRQ.Text = "▼"
        Me.btnKSRQ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnKSRQ.UseVisualStyleBackColor = True
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"人民币", "台币", "港币", "美元", "英镑", "欧元", "日元", "加币"})
        Me.ComboBox4.Location = New System.Drawing.Point(90, 205)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(105, 22)
        Me.ComboBox4.TabIndex = 19
        Me.ComboBox4.Tag = "FKFS"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(20, 211)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 14)
        Me.Label40.TabIndex = 90
        Me.Label40.Text = "结算方式:"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(90, 172)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(226, 23)
        Me.TextBox15.TabIndex = 15
        Me.TextBox15.Tag = "開始日期"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(480, 44)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(149, 23)
        Me.TextBox29.TabIndex = 71
        Me.TextBox29.TabStop = False
        Me.TextBox29.Tag = "助理名稱"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(169, 44)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(147, 23)
        Me.TextBox23.TabIndex = 70
        Me.TextBox23.TabStop = False
        Me.TextBox23.Tag = "SR名稱"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(542, 176)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(82, 18)
        Me.CheckBox10.TabIndex = 17
        Me.CheckBox10.Tag = "LOCKCK"
        Me.CheckBox10.Text = "增税客户"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"A", "B", "C"})
        Me.ComboBox2.Location = New System.Drawing.Point(719, 172)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(77, 22)
        Me.ComboBox2.TabIndex = 18
        Me.ComboBox2.Tag = "客戶類別"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(650, 177)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 14)
        Me.Label22.TabIndex = 51
        Me.Label22.Text = "客户类别:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(198, 210)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 14)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "月结天数:"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(269, 205)
        Me.TextBox21.MaxLength = 2
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(47, 23)
        Me.TextBox21.TabIndex = 20
        Me.TextBox21.Tag = "天"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(562, 204)
        Me.TextBox20.MaxLength = 2
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(67, 23)
        Me.TextBox20.TabIndex = 22
        Me.TextBox20.Tag = "支付日"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(478, 210)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 14)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "财务支付日:"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(719, 268)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(225, 23)
        Me.TextBox19.TabIndex = 28
        Me.TextBox19.Tag = "次月對帳日"
        Me.TextBox19.Text = "0"
        Me.TextBox19.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(649, 272)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "客户积分:"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(403, 204)
        Me.TextBox18.MaxLength = 2
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(71, 23)
        Me.TextBox18.TabIndex = 21
        Me.TextBox18.Tag = "每月結帳日"
        Me.TextBox18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(320, 209)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(84, 14)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "每月结帐日:"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"人民币", "台币", "港币", "英镑", "欧元", "日元", "加币", "美元"})
        Me.ComboBox1.Location = New System.Drawing.Point(718, 204)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(78, 22)
        Me.ComboBox1.TabIndex = 23
        Me.ComboBox1.Tag = "BBNAM"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(798, 204)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(146, 23)
        Me.TextBox17.TabIndex = 43
        Me.TextBox17.Tag = "幣別"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(650, 210)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 14)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "交易币别:"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(403, 171)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(116, 23)
        Me.TextBox16.TabIndex = 16
        Me.TextBox16.Tag = "稅率"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(334, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 14)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "税    率:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 177)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 14)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "登记日期:"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(719, 140)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(226, 23)
        Me.TextBox14.TabIndex = 14
        Me.TextBox14.Tag = "送貨地址"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(650, 145)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "送货地址:"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(403, 140)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(226, 23)
        Me.TextBox13.TabIndex = 13
        Me.TextBox13.Tag = "公司地址"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(334, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 28
        Me.Label12.Text = "公司地址:"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(90, 140)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(226, 23)
        Me.TextBox12.TabIndex = 12
        Me.TextBox12.Tag = "財務電話"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "财务电话:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(650, 241)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 14)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "所属行业:"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(403, 108)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(226, 23)
        Me.TextBox10.TabIndex = 10
        Me.TextBox10.Tag = "傳真"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(334, 113)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 14)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "传真号码:"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(90, 108)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(226, 23)
        Me.TextBox9.TabIndex = 9
        Me.TextBox9.Tag = "電話"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 113)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "电话号码:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(334, 242)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "客户来源:"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(404, 77)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(226, 23)
        Me.TextBox7.TabIndex = 7
        Me.TextBox7.Tag = "統一編號"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(335, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "拼音简码:"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(90, 76)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(226, 23)
        Me.TextBox6.TabIndex = 6
        Me.TextBox6.Tag = "客戶代號"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "电子邮箱:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(719, 44)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(226, 23)
        Me.TextBox5.TabIndex = 5
        Me.TextBox5.Tag = "客戶英名"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(650, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "官方网址:"
        '
        'txtYWZL
        '
        Me.txtYWZL.Location = New System.Drawing.Point(404, 44)
        Me.txtYWZL.Name = "txtYWZL"
        Me.txtYWZL.Size = New System.Drawing.Size(74, 23)
        Me.txtYWZL.TabIndex = 4
        Me.txtYWZL.Tag = "助理工號"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(335, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "业务跟单:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(90, 44)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(77, 23)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.Tag = "SR"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "业务人员:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(404, 12)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(226, 23)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Tag = "客戶全稱"
        '
        'lbQC
        '
        Me.lbQC.AutoSize = True
        Me.lbQC.Location = New System.Drawing.Point(335, 17)
        Me.lbQC.Name = "lbQC"
        Me.lbQC.Size = New System.Drawing.Size(70, 14)
        Me.lbQC.TabIndex = 6
        Me.lbQC.Text = "客户全称:"
        '
        'txtJC
        '
        Me.txtJC.Location = New System.Drawing.Point(719, 12)
        Me.txtJC.Name = "txtJC"
        Me.txtJC.Size = New System.Drawing.Size(225, 23)
        Me.txtJC.TabIndex = 2
        Me.txtJC.Tag = "客戶簡稱"
        '
        'lbJC
        '
        Me.lbJC.AutoSize = True
        Me.lbJC.Location = New System.Drawing.Point(650, 17)
        Me.lbJC.Name = "lbJC"
        Me.lbJC.Size = New System.Drawing.Size(70, 14)
        Me.lbJC.TabIndex = 4
        Me.lbJC.Text = "客户简称:"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(90, 12)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(77, 23)
        Me.txtBH.TabIndex = 0
        Me.txtBH.Tag = "客戶編號"
        '
        'lbBH
        '
        Me.lbBH.AutoSize = True
        Me.lbBH.Location = New System.Drawing.Point(21, 17)
        Me.lbBH.Name = "lbBH"
        Me.lbBH.Size = New System.Drawing.Size(70, 14)
        Me.lbBH.TabIndex = 2
        Me.lbBH.Text = "客户编号:"
        '
        'ComboBox2_1
        '
        Me.ComboBox2_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2_1.FormattingEnabled = True
        Me.ComboBox2_1.Items.AddRange(New Object() {"A", "B", "C"})
        Me.ComboBox2_1.Location = New System.Drawing.Point(936, 171)
        Me.ComboBox2_1.Name = "ComboBox2_1"
        Me.ComboBox2_1.Size = New System.Drawing.Size(28, 22)
        Me.ComboBox2_1.TabIndex = 201
        Me.ComboBox2_1.Tag = ""
        Me.ComboBox2_1.Visible = False
        '
        'tabEdit2
        '
        Me.tabEdit2.Controls.Add(Me.TextBox28)
        Me.tabEdit2.Controls.Add(Me.Label31)
        Me.tabEdit2.Controls.Add(Me.TextBox27)
        Me.tabEdit2.Controls.Add(Me.Label30)
        Me.tabEdit2.Controls.Add(Me.TextBox26)
        Me.tabEdit2.Controls.Add(Me.Label29)
        Me.tabEdit2.Location = New System.Drawing.Point(4, 23)
        Me.tabEdit2.Name = "tabEdit2"
        Me.tabEdit2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEdit2.Size = New System.Drawing.Size(959, 511)
        Me.tabEdit2.TabIndex = 1
        Me.tabEdit2.Text = "信用限额"
        Me.tabEdit2.UseVisualStyleBackColor = True
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(405, 108)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(70, 23)
        Me.TextBox28.TabIndex = 14
        Me.TextBox28.Tag = "XYTS"
        Me.TextBox28.Visible = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(334, 114)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 14)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "信用天数:"
        Me.Label31.Visible = False
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(405, 79)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(74, 23)
        Me.TextBox27.TabIndex = 12
        Me.TextBox27.Tag = "YED"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(334, 85)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 14)
        Me.Label30.TabIndex = 11
        Me.Label30.Text = "月信用额:"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(404, 50)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(75, 23)
        Me.TextBox26.TabIndex = 10
        Me.TextBox26.Tag = "信用額度"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(334, 54)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 14)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "信用总额:"
        '
        'tabEdit3
        '
        Me.tabEdit3.Controls.Add(Me.pnlPic)
        Me.tabEdit3.Controls.Add(Me.pnlPicShow)
        Me.tabEdit3.Location = New System.Drawing.Point(4, 23)
        Me.tabEdit3.Name = "tabEdit3"
        Me.tabEdit3.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEdit3.Size = New System.Drawing.Size(959, 511)
        Me.tabEdit3.TabIndex = 2
        Me.tabEdit3.Text = "资质图档"
        Me.tabEdit3.UseVisualStyleBackColor = True
        '
        'pnlPic
        '
        Me.pnlPic.Controls.Add(Me.Pic)
        Me.pnlPic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPic.Location = New System.Drawing.Point(380, 3)
        Me.pnlPic.Name = "pnlPic"
        Me.pnlPic.Size = New System.Drawing.Size(186, 444)
        Me.pnlPic.TabIndex = 71
        '
        'Pic
        '
        Me.Pic.BackColor = System.Drawing.Color.DarkGray
        Me.Pic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pic.Location = New System.Drawing.Point(0, 0)
        Me.Pic.Name = "Pic"
        Me.Pic.Size = New System.Drawing.Size(186, 444)
        Me.Pic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Pic.TabIndex = 0
        Me.Pic.TabStop = False
        '
        'pnlPicShow
        '
        Me.pnlPicShow.Controls.Add(Me.Label23)
        Me.pnlPicShow.Controls.Add(Me.Label17)
        Me.pnlPicShow.Controls.Add(Me.Label41)
        Me.pnlPicShow.Controls.Add(Me.lbTop)
        Me.pnlPicShow.Controls.Add(Me.Button3)
        Me.pnlPicShow.Controls.Add(Me.Button7)
        Me.pnlPicShow.Controls.Add(Me.lvPic)
        Me.pnlPicShow.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlPicShow.Location = New System.Drawing.Point(3, 3)
        Me.pnlPicShow.Name = "pnlPicShow"
        Me.pnlPicShow.Size = New System.Drawing.Size(377, 444)
        Me.pnlPicShow.TabIndex = 72
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Crimson
        Me.Label23.Location = New System.Drawing.Point(77, 387)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 14)
        Me.Label23.TabIndex = 77
        Me.Label23.Text = "3、其它资质图档"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.Crimson
        Me.Label17.Location = New System.Drawing.Point(77, 364)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(112, 14)
        Me.Label17.TabIndex = 76
        Me.Label17.Text = "2、客户法人证照"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Crimson
        Me.Label41.Location = New System.Drawing.Point(77, 340)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(112, 14)
        Me.Label41.TabIndex = 75
        Me.Label41.Text = "1、开票资料图档"
        '
        'lbTop
        '
        Me.lbTop.AutoSize = True
        Me.lbTop.ForeColor = System.Drawing.Color.Crimson
        Me.lbTop.Location = New System.Drawing.Point(9, 340)
        Me.lbTop.Name = "lbTop"
        Me.lbTop.Size = New System.Drawing.Size(70, 14)
        Me.lbTop.TabIndex = 74
        Me.lbTop.Text = "存储图档:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(245, 365)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(107, 30)
        Me.Button3.TabIndex = 73
        Me.Button3.Text = "刪除图档"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(245, 336)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(107, 30)
        Me.Button7.TabIndex = 72
        Me.Button7.Text = "新建图档"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'lvPic
        '
        Me.lvPic.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2, Me.col, Me.col3})
        Me.lvPic.FullRowSelect = True
        Me.lvPic.GridLines = True
        Me.lvPic.HideSelection = False
        Me.lvPic.Location = New System.Drawing.Point(5, 13)
        Me.lvPic.Name = "lvPic"
        Me.lvPic.Size = New System.Drawing.Size(359, 314)
        Me.lvPic.TabIndex = 71
        Me.lvPic.UseCompatibleStateImageBehavior = False
        Me.lvPic.View = System.Windows.Forms.View.Details
        '
        'col1
        '
        Me.col1.Text = "序号"
        Me.col1.Width = 50
        '
        'col2
        '
        Me.col2.Text = "图档名称"
        Me.col2.Width = 180
        '
        'col
        '
        Me.col.DisplayIndex = 3
        Me.col.Text = "时间"
        Me.col.Width = 120
        '
        'col3
        '
        Me.col3.DisplayIndex = 2
        Me.col3.Text = "bh"
        Me.col3.Width = 0
        '
        'TEXTBOX4
        '
        Me.TEXTBOX4.Location = New System.Drawing.Point(404, 41)
        Me.TEXTBOX4.Name = "TEXTBOX4"
        Me.TEXTBOX4.Size = New System.Drawing.Size(226, 21)
        Me.TEXTBOX4.TabIndex = 9
        '
        'ofdForm
        '
        Me.ofdForm.FileName = "OpenFileDialog1"
        Me.ofdForm.Filter = "jpg文件|*.jpg|gif文件|*.gif|所有文件|*.*"
        Me.ofdForm.Title = "请选择上传的图片"
        '
        'adtMain
        '
        Me.adtMain.DeleteCommand = Me.OleDbCommand1
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.InsertCommand = Me.OleDbCommand2
        Me.adtMain.SelectCommand = Me.OleDbCommand3
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMain.UpdateCommand = Me.OleDbCommand4
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "DELETE FROM Customers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (SYSBH = ?)"
        Me.OleDbCommand1.CommandTimeout = 0
        Me.OleDbCommand1.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = resources.GetString("OleDbCommand2.CommandText")
        Me.OleDbCommand2.CommandTimeout = 0
        Me.OleDbCommand2.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("客戶編號", SqlOleDb.OleDbType.VarChar, 16, "客戶編號"), New SqlOleDb.OleDbParameter("客戶代號", SqlOleDb.OleDbType.VarChar, 50, "客戶代號"), New SqlOleDb.OleDbParameter("客戶簡稱", SqlOleDb.OleDbType.LongVarWChar, 40, "客戶簡稱"), New SqlOleDb.OleDbParameter("客戶全稱", SqlOleDb.OleDbType.LongVarWChar, 40, "客戶全稱"), New SqlOleDb.OleDbParameter("客戶英名", SqlOleDb.OleDbType.VarChar, 50, "客戶英名"), New SqlOleDb.OleDbParameter("統一編號", SqlOleDb.OleDbType.VarChar, 20, "統一編號"), New SqlOleDb.OleDbParameter("聯絡人", SqlOleDb.OleDbType.LongVarWChar, 20, "聯絡人"), New SqlOleDb.OleDbParameter("電話", SqlOleDb.OleDbType.VarChar, 20, "電話"), New SqlOleDb.OleDbParameter("財務聯絡人", SqlOleDb.OleDbType.LongVarWChar, 20, "財務聯絡人"), New SqlOleDb.OleDbParameter("財務電話", SqlOleDb.OleDbType.VarChar, 20, "財務電話"), New SqlOleDb.OleDbParameter("傳真", SqlOleDb.OleDbType.VarChar, 20, "傳真"), New SqlOleDb.OleDbParameter("公司地址", SqlOleDb.OleDbType.LongVarWChar, 70, "公司地址"), New SqlOleDb.OleDbParameter("送貨地址", SqlOleDb.OleDbType.LongVarWChar, 70, "送貨地址"), New SqlOleDb.OleDbParameter("開始日期", SqlOleDb.OleDbType.VarChar, 20, "開始日期"), New SqlOleDb.OleDbParameter("SR", SqlOleDb.OleDbType.VarChar, 20, "SR"), New SqlOleDb.OleDbParameter("理貨組", SqlOleDb.OleDbType.LongVarWChar, 50, "理貨組"), New SqlOleDb.OleDbParameter("變更瓦數", SqlOleDb.OleDbType.LongVarWChar, 12, "變更瓦數"), New SqlOleDb.OleDbParameter("幣別", SqlOleDb.OleDbType.VarChar, 4, "幣別"), New SqlOleDb.OleDbParameter("稅率", SqlOleDb.OleDbType.Numeric, 5, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(2, Byte), "稅率", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("每月結帳日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "每月結帳日"), New SqlOleDb.OleDbParameter("次月對帳日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "次月對帳日"), New SqlOleDb.OleDbParameter("支付日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "支付日"), New SqlOleDb.OleDbParameter("天", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "天"), New SqlOleDb.OleDbParameter("負責人", SqlOleDb.OleDbType.LongVarWChar, 20, "負責人"), New SqlOleDb.OleDbParameter("信用額度", SqlOleDb.OleDbType.Currency, 8, "信用額度"), New SqlOleDb.OleDbParameter("備註欄", SqlOleDb.OleDbType.LongVarWChar, 200, "備註欄"), New SqlOleDb.OleDbParameter("允許出貨", SqlOleDb.OleDbType.[Boolean], 1, "允許出貨"), New SqlOleDb.OleDbParameter("客戶類別", SqlOleDb.OleDbType.LongVarWChar, 20, "客戶類別"), New SqlOleDb.OleDbParameter("SR名稱", SqlOleDb.OleDbType.LongVarWChar, 30, "SR名稱"), New SqlOleDb.OleDbParameter("助理名稱", SqlOleDb.OleDbType.LongVarWChar, 30, "助理名稱"), New SqlOleDb.OleDbParameter("助理工號", SqlOleDb.OleDbType.VarChar, 10, "助理工號"), New SqlOleDb.OleDbParameter("XYED", SqlOleDb.OleDbType.VarChar, 30, "XYED"), New SqlOleDb.OleDbParameter("YED", SqlOleDb.OleDbType.Currency, 8, "YED"), New SqlOleDb.OleDbParameter("XYTS", SqlOleDb.OleDbType.[Integer], 4, "XYTS"), New SqlOleDb.OleDbParameter("JHJZRQ", SqlOleDb.OleDbType.VarChar, 50, "JHJZRQ"), New SqlOleDb.OleDbParameter("JHCHK", SqlOleDb.OleDbType.VarChar, 20, "JHCHK"), New SqlOleDb.OleDbParameter("KHYQ", SqlOleDb.OleDbType.LongVarWChar, 100, "KHYQ"), New SqlOleDb.OleDbParameter("BZNR", SqlOleDb.OleDbType.LongVarWChar, 50, "BZNR"), New SqlOleDb.OleDbParameter("BBNAM", SqlOleDb.OleDbType.LongVarWChar, 12, "BBNAM"), New SqlOleDb.OleDbParameter("LOCKCK", SqlOleDb.OleDbType.[Boolean], 1, "LOCKCK"), New SqlOleDb.OleDbParameter("FKFS", SqlOleDb.OleDbType.LongVarWChar, 20, "FKFS"), New SqlOleDb.OleDbParameter("YSKE", SqlOleDb.OleDbType.Currency, 8, "YSKE"), New SqlOleDb.OleDbParameter("SH_GH1", SqlOleDb.OleDbType.VarChar, 10, "SH_GH1"), New SqlOleDb.OleDbParameter("SH_NAM1", SqlOleDb.OleDbType.LongVarWChar, 20, "SH_NAM1"), New SqlOleDb.OleDbParameter("SH_DAT1", SqlOleDb.OleDbType.VarChar, 20, "SH_DAT1"), New SqlOleDb.OleDbParameter("BL_NAM1", SqlOleDb.OleDbType.LongVarWChar, 20, "BL_NAM1"), New SqlOleDb.OleDbParameter("BL_DAT1", SqlOleDb.OleDbType.VarChar, 20, "BL_DAT1"), New SqlOleDb.OleDbParameter("CJR", SqlOleDb.OleDbType.VarChar, 20, "CJR"), New SqlOleDb.OleDbParameter("CJRNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CJRNAM"), New SqlOleDb.OleDbParameter("CJRQ", SqlOleDb.OleDbType.VarChar, 20, "CJRQ"), New SqlOleDb.OleDbParameter("SH_CHKSTATE", SqlOleDb.OleDbType.LongVarWChar, 20, "SH_CHKSTATE"), New SqlOleDb.OleDbParameter("BLSTATE", SqlOleDb.OleDbType.LongVarWChar, 20, "BLSTATE")})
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
        Me.OleDbCommand4.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("客戶編號", SqlOleDb.OleDbType.VarChar, 16, "客戶編號"), New SqlOleDb.OleDbParameter("客戶代號", SqlOleDb.OleDbType.VarChar, 50, "客戶代號"), New SqlOleDb.OleDbParameter("客戶簡稱", SqlOleDb.OleDbType.LongVarWChar, 40, "客戶簡稱"), New SqlOleDb.OleDbParameter("客戶全稱", SqlOleDb.OleDbType.LongVarWChar, 40, "客戶全稱"), New SqlOleDb.OleDbParameter("客戶英名", SqlOleDb.OleDbType.VarChar, 50, "客戶英名"), New SqlOleDb.OleDbParameter("統一編號", SqlOleDb.OleDbType.VarChar, 20, "統一編號"), New SqlOleDb.OleDbParameter("聯絡人", SqlOleDb.OleDbType.LongVarWChar, 20, "聯絡人"), New SqlOleDb.OleDbParameter("電話", SqlOleDb.OleDbType.VarChar, 20, "電話"), New SqlOleDb.OleDbParameter("財務聯絡人", SqlOleDb.OleDbType.LongVarWChar, 20, "財務聯絡人"), New SqlOleDb.OleDbParameter("財務電話", SqlOleDb.OleDbType.VarChar, 20, "財務電話"), New SqlOleDb.OleDbParameter("傳真", SqlOleDb.OleDbType.VarChar, 20, "傳真"), New SqlOleDb.OleDbParameter("公司地址", SqlOleDb.OleDbType.LongVarWChar, 70, "公司地址"), New SqlOleDb.OleDbParameter("送貨地址", SqlOleDb.OleDbType.LongVarWChar, 70, "送貨地址"), New SqlOleDb.OleDbParameter("開始日期", SqlOleDb.OleDbType.VarChar, 20, "開始日期"), New SqlOleDb.OleDbParameter("SR", SqlOleDb.OleDbType.VarChar, 20, "SR"), New SqlOleDb.OleDbParameter("理貨組", SqlOleDb.OleDbType.LongVarWChar, 50, "理貨組"), New SqlOleDb.OleDbParameter("變更瓦數", SqlOleDb.OleDbType.LongVarWChar, 12, "變更瓦數"), New SqlOleDb.OleDbParameter("幣別", SqlOleDb.OleDbType.VarChar, 4, "幣別"), New SqlOleDb.OleDbParameter("稅率", SqlOleDb.OleDbType.Numeric, 5, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(2, Byte), "稅率", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("每月結帳日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "每月結帳日"), New SqlOleDb.OleDbParameter("次月對帳日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "次月對帳日"), New SqlOleDb.OleDbParameter("支付日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "支付日"), New SqlOleDb.OleDbParameter("天", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "天"), New SqlOleDb.OleDbParameter("負責人", SqlOleDb.OleDbType.LongVarWChar, 20, "負責人"), New SqlOleDb.OleDbParameter("信用額度", SqlOleDb.OleDbType.Currency, 8, "信用額度"), New SqlOleDb.OleDbParameter("備註欄", SqlOleDb.OleDbType.LongVarWChar, 200, "備註欄"), New SqlOleDb.OleDbParameter("允許出貨", SqlOleDb.OleDbType.[Boolean], 1, "允許出貨"), New SqlOleDb.OleDbParameter("客戶類別", SqlOleDb.OleDbType.LongVarWChar, 20, "客戶類別"), New SqlOleDb.OleDbParameter("SR名稱", SqlOleDb.OleDbType.LongVarWChar, 30, "SR名稱"), New SqlOleDb.OleDbParameter("助理名稱", SqlOleDb.OleDbType.LongVarWChar, 30, "助理名稱"), New SqlOleDb.OleDbParameter("助理工號", SqlOleDb.OleDbType.VarChar, 10, "助理工號"), New SqlOleDb.OleDbParameter("XYED", SqlOleDb.OleDbType.VarChar, 30, "XYED"), New SqlOleDb.OleDbParameter("YED", SqlOleDb.OleDbType.Currency, 8, "YED"), New SqlOleDb.OleDbParameter("XYTS", SqlOleDb.OleDbType.[Integer], 4, "XYTS"), New SqlOleDb.OleDbParameter("JHJZRQ", SqlOleDb.OleDbType.VarChar, 50, "JHJZRQ"), New SqlOleDb.OleDbParameter("JHCHK", SqlOleDb.OleDbType.VarChar, 20, "JHCHK"), New SqlOleDb.OleDbParameter("KHYQ", SqlOleDb.OleDbType.LongVarWChar, 100, "KHYQ"), New SqlOleDb.OleDbParameter("BZNR", SqlOleDb.OleDbType.LongVarWChar, 50, "BZNR"), New SqlOleDb.OleDbParameter("BBNAM", SqlOleDb.OleDbType.LongVarWChar, 12, "BBNAM"), New SqlOleDb.OleDbParameter("LOCKCK", SqlOleDb.OleDbType.[Boolean], 1, "LOCKCK"), New SqlOleDb.OleDbParameter("FKFS", SqlOleDb.OleDbType.LongVarWChar, 20, "FKFS"), New SqlOleDb.OleDbParameter("YSKE", SqlOleDb.OleDbType.Currency, 8, "YSKE"), New SqlOleDb.OleDbParameter("SH_GH1", SqlOleDb.OleDbType.VarChar, 10, "SH_GH1"), New SqlOleDb.OleDbParameter("SH_NAM1", SqlOleDb.OleDbType.LongVarWChar, 20, "SH_NAM1"), New SqlOleDb.OleDbParameter("SH_DAT1", SqlOleDb.OleDbType.VarChar, 20, "SH_DAT1"), New SqlOleDb.OleDbParameter("BL_NAM1", SqlOleDb.OleDbType.LongVarWChar, 20, "BL_NAM1"), New SqlOleDb.OleDbParameter("BL_DAT1", SqlOleDb.OleDbType.VarChar, 20, "BL_DAT1"), New SqlOleDb.OleDbParameter("CJR", SqlOleDb.OleDbType.VarChar, 20, "CJR"), New SqlOleDb.OleDbParameter("CJRNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CJRNAM"), New SqlOleDb.OleDbParameter("CJRQ", SqlOleDb.OleDbType.VarChar, 20, "CJRQ"), New SqlOleDb.OleDbParameter("SH_CHKSTATE", SqlOleDb.OleDbType.LongVarWChar, 20, "SH_CHKSTATE"), New SqlOleDb.OleDbParameter("BLSTATE", SqlOleDb.OleDbType.LongVarWChar, 20, "BLSTATE"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'pnlCheck
        '
        Me.pnlCheck.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCheck.Controls.Add(Me.txtXYNAM)
        Me.pnlCheck.Controls.Add(Me.txtSHGH)
        Me.pnlCheck.Controls.Add(Me.Label26)
        Me.pnlCheck.Controls.Add(Me.TextBox38)
        Me.pnlCheck.Controls.Add(Me.TextBox36)
        Me.pnlCheck.Controls.Add(Me.TextBox37)
        Me.pnlCheck.Controls.Add(Me.TextBox33)
        Me.pnlCheck.Controls.Add(Me.TextBox34)
        Me.pnlCheck.Controls.Add(Me.TextBox35)
        Me.pnlCheck.Controls.Add(Me.TextBox32)
        Me.pnlCheck.Controls.Add(Me.TextBox31)
        Me.pnlCheck.Controls.Add(Me.TextBox30)
        Me.pnlCheck.Controls.Add(Me.Label37)
        Me.pnlCheck.Controls.Add(Me.Label38)
        Me.pnlCheck.Controls.Add(Me.Label39)
        Me.pnlCheck.Controls.Add(Me.Label34)
        Me.pnlCheck.Controls.Add(Me.Label35)
        Me.pnlCheck.Controls.Add(Me.Label36)
        Me.pnlCheck.Controls.Add(Me.Label33)
        Me.pnlCheck.Controls.Add(Me.Label32)
        Me.pnlCheck.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCheck.Location = New System.Drawing.Point(3, 233)
        Me.pnlCheck.Name = "pnlCheck"
        Me.pnlCheck.Size = New System.Drawing.Size(511, 93)
        Me.pnlCheck.TabIndex = 207
        '
        'txtXYNAM
        '
        Me.txtXYNAM.Location = New System.Drawing.Point(379, 35)
        Me.txtXYNAM.Name = "txtXYNAM"
        Me.txtXYNAM.ReadOnly = True
        Me.txtXYNAM.Size = New System.Drawing.Size(95, 23)
        Me.txtXYNAM.TabIndex = 109
        Me.txtXYNAM.TabStop = False
        Me.txtXYNAM.Tag = "理貨組"
        Me.txtXYNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSHGH
        '
        Me.txtSHGH.Location = New System.Drawing.Point(87, 35)
        Me.txtSHGH.Name = "txtSHGH"
        Me.txtSHGH.ReadOnly = True
        Me.txtSHGH.Size = New System.Drawing.Size(63, 23)
        Me.txtSHGH.TabIndex = 108
        Me.txtSHGH.TabStop = False
        Me.txtSHGH.Tag = "SH_GH1"
        Me.txtSHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(684, 16)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 107
        Me.Label26.Text = "创建工号:"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(754, 7)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(158, 23)
        Me.TextBox38.TabIndex = 106
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CJR"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(754, 64)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(158, 23)
        Me.TextBox36.TabIndex = 105
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CJRQ"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(754, 36)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(158, 23)
        Me.TextBox37.TabIndex = 104
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CJRNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(322, 63)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(152, 23)
        Me.TextBox33.TabIndex = 103
        Me.TextBox33.TabStop = False
        Me.TextBox33.Tag = "BZNR"
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(322, 35)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(56, 23)
        Me.TextBox34.TabIndex = 102
        Me.TextBox34.TabStop = False
        Me.TextBox34.Tag = "XYED"
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(322, 7)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.ReadOnly = True
        Me.TextBox35.Size = New System.Drawing.Size(152, 23)
        Me.TextBox35.TabIndex = 101
        Me.TextBox35.TabStop = False
        Me.TextBox35.Tag = "BLSTATE"
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(87, 63)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(158, 23)
        Me.TextBox32.TabIndex = 100
        Me.TextBox32.TabStop = False
        Me.TextBox32.Tag = "SH_DAT1"
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(151, 35)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(94, 23)
        Me.TextBox31.TabIndex = 99
        Me.TextBox31.TabStop = False
        Me.TextBox31.Tag = "SH_NAM1"
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(87, 7)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(158, 23)
        Me.TextBox30.TabIndex = 98
        Me.TextBox30.TabStop = False
        Me.TextBox30.Tag = "SH_CHKSTATE"
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(685, 68)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 97
        Me.Label37.Text = "创建日期:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Blue
        Me.Label38.Location = New System.Drawing.Point(20, 67)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 14)
        Me.Label38.TabIndex = 96
        Me.Label38.Text = "审核日期:"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.Color.Blue
        Me.Label39.Location = New System.Drawing.Point(254, 66)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 14)
        Me.Label39.TabIndex = 95
        Me.Label39.Text = "操作日期:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Blue
        Me.Label34.Location = New System.Drawing.Point(685, 42)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 14)
        Me.Label34.TabIndex = 94
        Me.Label34.Text = "创建用户:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Blue
        Me.Label35.Location = New System.Drawing.Point(20, 41)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(70, 14)
        Me.Label35.TabIndex = 93
        Me.Label35.Text = "审核用户:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.Color.Blue
        Me.Label36.Location = New System.Drawing.Point(254, 40)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(70, 14)
        Me.Label36.TabIndex = 92
        Me.Label36.Text = "操作用户:"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.Color.Blue
        Me.Label33.Location = New System.Drawing.Point(20, 11)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 14)
        Me.Label33.TabIndex = 91
        Me.Label33.Text = "审核状态:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.ForeColor = System.Drawing.Color.Blue
        Me.Label32.Location = New System.Drawing.Point(254, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 14)
        Me.Label32.TabIndex = 90
        Me.Label32.Text = "信用状态:"
        '
        'adpDet1
        '
        Me.adpDet1.DeleteCommand = Me.OleDbCommand5
        Me.adpDet1.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adpDet1.InsertCommand = Me.OleDbCommand6
        Me.adpDet1.SelectCommand = Me.OleDbCommand7
        Me.adpDet1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adpDet1.UpdateCommand = Me.OleDbCommand8
        '
        'OleDbCommand5
        '
        Me.OleDbCommand5.CommandText = "DELETE FROM CUSTDET1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand5.CommandTimeout = 0
        Me.OleDbCommand5.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand6
        '
        Me.OleDbCommand6.CommandText = "INSERT INTO CUSTDET1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      (BH, NAM, ZW, SR, AH," & _
            " RG, HF, SJ, ZD, BGDH, JTDH, QQ, EMAIL, MEMO)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES     (?,?,?,?,?,?,?,?,?,?,?,?,?,?" & _
            ")"
        Me.OleDbCommand6.CommandTimeout = 0
        Me.OleDbCommand6.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("NAM", SqlOleDb.OleDbType.LongVarWChar, 30, "NAM"), New SqlOleDb.OleDbParameter("ZW", SqlOleDb.OleDbType.LongVarWChar, 20, "ZW"), New SqlOleDb.OleDbParameter("SR", SqlOleDb.OleDbType.VarChar, 20, "SR"), New SqlOleDb.OleDbParameter("AH", SqlOleDb.OleDbType.LongVarWChar, 50, "AH"), New SqlOleDb.OleDbParameter("RG", SqlOleDb.OleDbType.LongVarWChar, 50, "RG"), New SqlOleDb.OleDbParameter("HF", SqlOleDb.OleDbType.[Boolean], 1, "HF"), New SqlOleDb.OleDbParameter("SJ", SqlOleDb.OleDbType.VarChar, 24, "SJ"), New SqlOleDb.OleDbParameter("ZD", SqlOleDb.OleDbType.[Boolean], 1, "ZD"), New SqlOleDb.OleDbParameter("BGDH", SqlOleDb.OleDbType.VarChar, 24, "BGDH"), New SqlOleDb.OleDbParameter("JTDH", SqlOleDb.OleDbType.VarChar, 24, "JTDH"), New SqlOleDb.OleDbParameter("QQ", SqlOleDb.OleDbType.VarChar, 24, "QQ"), New SqlOleDb.OleDbParameter("EMAIL", SqlOleDb.OleDbType.VarChar, 24, "EMAIL"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 150, "MEMO")})
        '
        'OleDbCommand7
        '
        Me.OleDbCommand7.CommandText = "SELECT     SYSBH, BH, NAM, ZW, SR, AH, RG, HF, SJ, ZD, BGDH, JTDH, QQ, EMAIL, MEMO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         CUSTDET1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (1 = 2)"
        Me.OleDbCommand7.CommandTimeout = 0
        '
        'OleDbCommand8
        '
        Me.OleDbCommand8.CommandText = "UPDATE    CUSTDET1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET              BH = ?, NAM = ?, ZW = ?, SR = ?, A" & _
            "H = ?, RG = ?, HF = ?, SJ = ?, ZD = ?, BGDH = ?, JTDH = ?, QQ = ?, EMAIL = ?, MEM" & _
            "O = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand8.CommandTimeout = 0
        Me.OleDbCommand8.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("NAM", SqlOleDb.OleDbType.LongVarWChar, 30, "NAM"), New SqlOleDb.OleDbParameter("ZW", SqlOleDb.OleDbType.LongVarWChar, 20, "ZW"), New SqlOleDb.OleDbParameter("SR", SqlOleDb.OleDbType.VarChar, 20, "SR"), New SqlOleDb.OleDbParameter("AH", SqlOleDb.OleDbType.LongVarWChar, 50, "AH"), New SqlOleDb.OleDbParameter("RG", SqlOleDb.OleDbType.LongVarWChar, 50, "RG"), New SqlOleDb.OleDbParameter("HF", SqlOleDb.OleDbType.[Boolean], 1, "HF"), New SqlOleDb.OleDbParameter("SJ", SqlOleDb.OleDbType.VarChar, 24, "SJ"), New SqlOleDb.OleDbParameter("ZD", SqlOleDb.OleDbType.[Boolean], 1, "ZD"), New SqlOleDb.OleDbParameter("BGDH", SqlOleDb.OleDbType.VarChar, 24, "BGDH"), New SqlOleDb.OleDbParameter("JTDH", SqlOleDb.OleDbType.VarChar, 24, "JTDH"), New SqlOleDb.OleDbParameter("QQ", SqlOleDb.OleDbType.VarChar, 24, "QQ"), New SqlOleDb.OleDbParameter("EMAIL", SqlOleDb.OleDbType.VarChar, 24, "EMAIL"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 150, "MEMO"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'adpDet2
        '
        Me.adpDet2.DeleteCommand = Me.OleDbCommand9
        Me.adpDet2.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adpDet2.InsertCommand = Me.OleDbCommand10
        Me.adpDet2.SelectCommand = Me.OleDbCommand11
        Me.adpDet2.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adpDet2.UpdateCommand = Me.OleDbCommand12
        '
        'OleDbCommand9
        '
        Me.OleDbCommand9.CommandText = "DELETE FROM CUSTDET2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand9.CommandTimeout = 0
        Me.OleDbCommand9.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand10
        '
        Me.OleDbCommand10.CommandText = "INSERT INTO CUSTDET2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      (BH, NAM, YS, CL, QZ," & _
            " MEMO)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES     (?,?,?,?,?,?)"
        Me.OleDbCommand10.CommandTimeout = 0
        Me.OleDbCommand10.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("NAM", SqlOleDb.OleDbType.LongVarWChar, 50, "NAM"), New SqlOleDb.OleDbParameter("YS", SqlOleDb.OleDbType.LongVarWChar, 150, "YS"), New SqlOleDb.OleDbParameter("CL", SqlOleDb.OleDbType.LongVarWChar, 150, "CL"), New SqlOleDb.OleDbParameter("QZ", SqlOleDb.OleDbType.[Boolean], 1, "QZ"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 150, "MEMO")})
        '
        'OleDbCommand11
        '
        Me.OleDbCommand11.CommandText = "SELECT     SYSBH, BH, NAM, YS, CL, QZ, MEMO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         CUSTDET2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (1 = 2)"
        Me.OleDbCommand11.CommandTimeout = 0
        '
        'OleDbCommand12
        '
        Me.OleDbCommand12.CommandText = "UPDATE    CUSTDET2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET              BH = ?, NAM = ?, YS = ?, CL = ?," & _
            " QZ = ?, MEMO = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand12.CommandTimeout = 0
        Me.OleDbCommand12.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("NAM", SqlOleDb.OleDbType.LongVarWChar, 50, "NAM"), New SqlOleDb.OleDbParameter("YS", SqlOleDb.OleDbType.LongVarWChar, 150, "YS"), New SqlOleDb.OleDbParameter("CL", SqlOleDb.OleDbType.LongVarWChar, 150, "CL"), New SqlOleDb.OleDbParameter("QZ", SqlOleDb.OleDbType.[Boolean], 1, "QZ"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 150, "MEMO"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.SkyBlue
        Me.Label42.Location = New System.Drawing.Point(20, 19)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(21, 14)
        Me.Label42.TabIndex = 77
        Me.Label42.Text = "  "
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Pink
        Me.Label43.Location = New System.Drawing.Point(118, 19)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(21, 14)
        Me.Label43.TabIndex = 78
        Me.Label43.Text = "  "
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Khaki
        Me.Label44.Location = New System.Drawing.Point(219, 19)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(21, 14)
        Me.Label44.TabIndex = 79
        Me.Label44.Text = "  "
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(240, 19)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(77, 14)
        Me.Label45.TabIndex = 80
        Me.Label45.Text = "放弃类客户"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(138, 19)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(77, 14)
        Me.Label46.TabIndex = 81
        Me.Label46.Text = "潜在类客户"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(36, 19)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(77, 14)
        Me.Label47.TabIndex = 82
        Me.Label47.Text = "成交类客户"
        '
        'ufrmClient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(525, 361)
        Me.Name = "ufrmClient"
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.tabEdit1.ResumeLayout(False)
        Me.tabEdit1.PerformLayout()
        Me.tabDet1.ResumeLayout(False)
        Me.tab01.ResumeLayout(False)
        CType(Me.dgvLXR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab02.ResumeLayout(False)
        CType(Me.dgvDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEdit2.ResumeLayout(False)
        Me.tabEdit2.PerformLayout()
        Me.tabEdit3.ResumeLayout(False)
        Me.pnlPic.ResumeLayout(False)
        CType(Me.Pic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPicShow.ResumeLayout(False)
        Me.pnlPicShow.PerformLayout()
        Me.pnlCheck.ResumeLayout(False)
        Me.pnlCheck.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCopynow As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbQC As System.Windows.Forms.Label
    Friend WithEvents lbJC As System.Windows.Forms.Label
    Friend WithEvents lbBH As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
End Class
