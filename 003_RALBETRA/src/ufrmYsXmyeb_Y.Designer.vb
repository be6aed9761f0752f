<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmYsXmyeb_Y
    Inherits ufrmRepOne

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmYsXmyeb_Y))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.img = New System.Windows.Forms.ImageList(Me.components)
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.txtDFHJ = New System.Windows.Forms.TextBox()
        Me.txtJFHJ = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Num1 = New System.Windows.Forms.NumericUpDown()
        Me.cmbBB = New System.Windows.Forms.ComboBox()
        Me.txtBWB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbFZHS = New System.Windows.Forms.ComboBox()
        Me.cmbFZHS1 = New System.Windows.Forms.ComboBox()
        Me.Num2 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbKM = New System.Windows.Forms.RadioButton()
        Me.rbBM = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbFW = New System.Windows.Forms.ComboBox()
        Me.btnCount = New System.Windows.Forms.Button()
        Me.Num3 = New System.Windows.Forms.NumericUpDown()
        Me.datM1 = New System.Windows.Forms.DateTimePicker()
        Me.datM2 = New System.Windows.Forms.DateTimePicker()
        Me.Num4 = New System.Windows.Forms.NumericUpDown()
        Me.lbtoM = New System.Windows.Forms.Label()
        Me.chkM = New System.Windows.Forms.CheckBox()
        Me.udDept = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlTree = New System.Windows.Forms.Panel()
        Me.tvData = New System.Windows.Forms.TreeView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udDept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTree.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(394, 416)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(386, 384)
        Me.tabPage1.Text = "报销状况"
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.pnlTree)
        Me.pnlShowClient.Size = New System.Drawing.Size(380, 346)
        Me.pnlShowClient.Controls.SetChildIndex(Me.pnlTree, 0)
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Controls.Add(Me.txtDFHJ)
        Me.pnlBottomts.Controls.Add(Me.txtJFHJ)
        Me.pnlBottomts.Controls.Add(Me.Label2)
        Me.pnlBottomts.Controls.Add(Me.Label1)
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 349)
        Me.pnlBottomts.Size = New System.Drawing.Size(380, 32)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.udDept)
        Me.pnlBottom.Controls.Add(Me.Label7)
        Me.pnlBottom.Controls.Add(Me.lbtoM)
        Me.pnlBottom.Controls.Add(Me.datM2)
        Me.pnlBottom.Controls.Add(Me.Num4)
        Me.pnlBottom.Controls.Add(Me.datM1)
        Me.pnlBottom.Controls.Add(Me.Num3)
        Me.pnlBottom.Controls.Add(Me.btnCount)
        Me.pnlBottom.Controls.Add(Me.Label6)
        Me.pnlBottom.Controls.Add(Me.cmbFW)
        Me.pnlBottom.Controls.Add(Me.rbKM)
        Me.pnlBottom.Controls.Add(Me.rbBM)
        Me.pnlBottom.Controls.Add(Me.Label3)
        Me.pnlBottom.Controls.Add(Me.Label5)
        Me.pnlBottom.Controls.Add(Me.Num2)
        Me.pnlBottom.Controls.Add(Me.cmbFZHS1)
        Me.pnlBottom.Controls.Add(Me.cmbFZHS)
        Me.pnlBottom.Controls.Add(Me.Label4)
        Me.pnlBottom.Controls.Add(Me.txtBWB)
        Me.pnlBottom.Controls.Add(Me.cmbBB)
        Me.pnlBottom.Controls.Add(Me.Num1)
        Me.pnlBottom.Controls.Add(Me.chkHide)
        Me.pnlBottom.Controls.Add(Me.chkM)
        Me.pnlBottom.Size = New System.Drawing.Size(380, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkM, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkHide, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbBB, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.txtBWB, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbFZHS, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbFZHS1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label3, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.rbBM, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.rbKM, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbFW, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label6, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnCount, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num3, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.datM1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num4, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.datM2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbtoM, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.udDept, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        '
        'btnAdvance
        '
        Me.btnAdvance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdvance.Location = New System.Drawing.Point(950, 3)
        Me.btnAdvance.Size = New System.Drawing.Size(51, 46)
        '
        'btnFind
        '
        Me.btnFind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFind.Location = New System.Drawing.Point(896, 3)
        Me.btnFind.Size = New System.Drawing.Size(104, 46)
        Me.btnFind.Text = "查詢"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(644, 28)
        Me.TextBox1.Size = New System.Drawing.Size(248, 23)
        '
        'lbKey
        '
        Me.lbKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKey.Location = New System.Drawing.Point(587, 33)
        Me.lbKey.Text = "查詢字:"
        '
        'dat2
        '
        Me.dat2.Location = New System.Drawing.Point(481, 3)
        Me.dat2.ShowUpDown = True
        Me.dat2.Size = New System.Drawing.Size(51, 23)
        '
        'lbTo
        '
        Me.lbTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbTo.Location = New System.Drawing.Point(460, 9)
        '
        'dat1
        '
        Me.dat1.Location = New System.Drawing.Point(375, 3)
        Me.dat1.ShowUpDown = True
        Me.dat1.Size = New System.Drawing.Size(51, 23)
        '
        'chkDat
        '
        Me.chkDat.Location = New System.Drawing.Point(182, 5)
        Me.chkDat.Size = New System.Drawing.Size(81, 19)
        Me.chkDat.Text = "预算期:"
        '
        'Button8
        '
        Me.Button8.Text = "模塊&X"
        '
        'btnClose
        '
        Me.btnClose.Text = "關閉&E"
        '
        'Button6
        '
        Me.Button6.Text = "反審核&W"
        '
        'Button5
        '
        Me.Button5.Text = "審核&A"
        '
        'Button2
        '
        Me.Button2.Text = "預覽&D"
        '
        'Button1
        '
        Me.Button1.Text = "存儲&S"
        '
        'chkFormat
        '
        Me.chkFormat.Text = "自適應行高列寬"
        '
        'adtMain
        '
        Me.adtMain.DeleteCommand = Me.OleDbCommand2
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.InsertCommand = Me.OleDbCommand1
        Me.adtMain.SelectCommand = Me.selCommand
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMain.UpdateCommand = Me.updCommand
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = "SELECT a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM TB"
        Me.OleDbCommand2.CommandTimeout = 0
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "SELECT a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " FROM TB"
        Me.OleDbCommand1.CommandTimeout = 0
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
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.Currency, 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.Currency, 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.Currency, 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.Currency, 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.Currency, 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.Currency, 8, "DAT06"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'img
        '
        Me.img.ImageStream = CType(resources.GetObject("img.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.img.TransparentColor = System.Drawing.Color.Black
        Me.img.Images.SetKeyName(0, "one.ico")
        Me.img.Images.SetKeyName(1, "second.ico")
        Me.img.Images.SetKeyName(2, "third.ico")
        Me.img.Images.SetKeyName(3, "four.ico")
        '
        'chkHide
        '
        Me.chkHide.AutoSize = True
        Me.chkHide.Checked = True
        Me.chkHide.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHide.Location = New System.Drawing.Point(7, 30)
        Me.chkHide.Name = "chkHide"
        Me.chkHide.Size = New System.Drawing.Size(54, 18)
        Me.chkHide.TabIndex = 103
        Me.chkHide.Text = "视图"
        Me.chkHide.UseVisualStyleBackColor = True
        '
        'txtDFHJ
        '
        Me.txtDFHJ.Location = New System.Drawing.Point(644, 5)
        Me.txtDFHJ.Name = "txtDFHJ"
        Me.txtDFHJ.Size = New System.Drawing.Size(100, 23)
        Me.txtDFHJ.TabIndex = 111
        Me.txtDFHJ.Text = "0"
        Me.txtDFHJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJFHJ
        '
        Me.txtJFHJ.Location = New System.Drawing.Point(466, 5)
        Me.txtJFHJ.Name = "txtJFHJ"
        Me.txtJFHJ.Size = New System.Drawing.Size(100, 23)
        Me.txtJFHJ.TabIndex = 110
        Me.txtJFHJ.Text = "0"
        Me.txtJFHJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(573, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "期初贷方:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(395, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "期初借方:"
        '
        'Num1
        '
        Me.Num1.Enabled = False
        Me.Num1.Location = New System.Drawing.Point(425, 3)
        Me.Num1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num1.Name = "Num1"
        Me.Num1.Size = New System.Drawing.Size(33, 23)
        Me.Num1.TabIndex = 108
        Me.Num1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num1.Visible = False
        '
        'cmbBB
        '
        Me.cmbBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBB.FormattingEnabled = True
        Me.cmbBB.Items.AddRange(New Object() {">", ">=", "=", "<", "<="})
        Me.cmbBB.Location = New System.Drawing.Point(644, 3)
        Me.cmbBB.Name = "cmbBB"
        Me.cmbBB.Size = New System.Drawing.Size(66, 22)
        Me.cmbBB.TabIndex = 110
        '
        'txtBWB
        '
        Me.txtBWB.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.txtBWB.Location = New System.Drawing.Point(709, 3)
        Me.txtBWB.Name = "txtBWB"
        Me.txtBWB.ShortcutsEnabled = False
        Me.txtBWB.Size = New System.Drawing.Size(68, 22)
        Me.txtBWB.TabIndex = 112
        Me.txtBWB.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(587, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 14)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "报销额:"
        '
        'cmbFZHS
        '
        Me.cmbFZHS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFZHS.FormattingEnabled = True
        Me.cmbFZHS.Location = New System.Drawing.Point(249, 3)
        Me.cmbFZHS.Name = "cmbFZHS"
        Me.cmbFZHS.Size = New System.Drawing.Size(82, 22)
        Me.cmbFZHS.TabIndex = 114
        '
        'cmbFZHS1
        '
        Me.cmbFZHS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFZHS1.Enabled = False
        Me.cmbFZHS1.FormattingEnabled = True
        Me.cmbFZHS1.Location = New System.Drawing.Point(330, 3)
        Me.cmbFZHS1.Name = "cmbFZHS1"
        Me.cmbFZHS1.Size = New System.Drawing.Size(43, 22)
        Me.cmbFZHS1.TabIndex = 116
        '
        'Num2
        '
        Me.Num2.Enabled = False
        Me.Num2.Location = New System.Drawing.Point(531, 3)
        Me.Num2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num2.Name = "Num2"
        Me.Num2.Size = New System.Drawing.Size(33, 23)
        Me.Num2.TabIndex = 117
        Me.Num2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Pink
        Me.Label3.Location = New System.Drawing.Point(155, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 14)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "  "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(79, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 14)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "百分比提醒"
        '
        'rbKM
        '
        Me.rbKM.AutoSize = True
        Me.rbKM.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.rbKM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbKM.Location = New System.Drawing.Point(115, 29)
        Me.rbKM.Name = "rbKM"
        Me.rbKM.Size = New System.Drawing.Size(53, 18)
        Me.rbKM.TabIndex = 120
        Me.rbKM.Text = "科目"
        Me.rbKM.UseVisualStyleBackColor = True
        Me.rbKM.Visible = False
        '
        'rbBM
        '
        Me.rbBM.AutoSize = True
        Me.rbBM.Checked = True
        Me.rbBM.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.rbBM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbBM.Location = New System.Drawing.Point(64, 29)
        Me.rbBM.Name = "rbBM"
        Me.rbBM.Size = New System.Drawing.Size(53, 18)
        Me.rbBM.TabIndex = 119
        Me.rbBM.TabStop = True
        Me.rbBM.Text = "部门"
        Me.rbBM.UseVisualStyleBackColor = True
        Me.rbBM.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(180, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 14)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "范围:"
        '
        'cmbFW
        '
        Me.cmbFW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFW.FormattingEnabled = True
        Me.cmbFW.Location = New System.Drawing.Point(222, 28)
        Me.cmbFW.Name = "cmbFW"
        Me.cmbFW.Size = New System.Drawing.Size(76, 22)
        Me.cmbFW.TabIndex = 121
        '
        'btnCount
        '
        Me.btnCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCount.Location = New System.Drawing.Point(5, 3)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(76, 23)
        Me.btnCount.TabIndex = 123
        Me.btnCount.Text = "汇总显示"
        Me.btnCount.UseVisualStyleBackColor = True
        '
        'Num3
        '
        Me.Num3.Enabled = False
        Me.Num3.Location = New System.Drawing.Point(425, 29)
        Me.Num3.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Num3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num3.Name = "Num3"
        Me.Num3.Size = New System.Drawing.Size(33, 23)
        Me.Num3.TabIndex = 124
        Me.Num3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num3.Visible = False
        '
        'datM1
        '
        Me.datM1.CustomFormat = "yyyy-MM-dd"
        Me.datM1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datM1.Location = New System.Drawing.Point(375, 29)
        Me.datM1.Name = "datM1"
        Me.datM1.ShowUpDown = True
        Me.datM1.Size = New System.Drawing.Size(51, 23)
        Me.datM1.TabIndex = 125
        Me.datM1.Visible = False
        '
        'datM2
        '
        Me.datM2.CustomFormat = "yyyy-MM-dd"
        Me.datM2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datM2.Location = New System.Drawing.Point(481, 29)
        Me.datM2.Name = "datM2"
        Me.datM2.ShowUpDown = True
        Me.datM2.Size = New System.Drawing.Size(51, 23)
        Me.datM2.TabIndex = 127
        Me.datM2.Visible = False
        '
        'Num4
        '
        Me.Num4.Enabled = False
        Me.Num4.Location = New System.Drawing.Point(531, 29)
        Me.Num4.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Num4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num4.Name = "Num4"
        Me.Num4.Size = New System.Drawing.Size(33, 23)
        Me.Num4.TabIndex = 126
        Me.Num4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num4.Visible = False
        '
        'lbtoM
        '
        Me.lbtoM.AutoSize = True
        Me.lbtoM.BackColor = System.Drawing.Color.White
        Me.lbtoM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbtoM.Location = New System.Drawing.Point(459, 33)
        Me.lbtoM.Name = "lbtoM"
        Me.lbtoM.Size = New System.Drawing.Size(21, 14)
        Me.lbtoM.TabIndex = 128
        Me.lbtoM.Text = "至"
        Me.lbtoM.Visible = False
        '
        'chkM
        '
        Me.chkM.AutoSize = True
        Me.chkM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkM.Location = New System.Drawing.Point(306, 32)
        Me.chkM.Name = "chkM"
        Me.chkM.Size = New System.Drawing.Size(75, 18)
        Me.chkM.TabIndex = 129
        Me.chkM.Text = "选月份:"
        Me.chkM.UseVisualStyleBackColor = True
        '
        'udDept
        '
        Me.udDept.Location = New System.Drawing.Point(854, 2)
        Me.udDept.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.udDept.Name = "udDept"
        Me.udDept.Size = New System.Drawing.Size(38, 23)
        Me.udDept.TabIndex = 130
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(783, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 131
        Me.Label7.Text = "部门层级:"
        '
        'pnlTree
        '
        Me.pnlTree.Controls.Add(Me.tvData)
        Me.pnlTree.Controls.Add(Me.Panel2)
        Me.pnlTree.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTree.Location = New System.Drawing.Point(0, 0)
        Me.pnlTree.Name = "pnlTree"
        Me.pnlTree.Size = New System.Drawing.Size(205, 346)
        Me.pnlTree.TabIndex = 7
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvData.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.tvData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.ImageIndex = 0
        Me.tvData.ImageList = Me.img
        Me.tvData.Indent = 24
        Me.tvData.ItemHeight = 24
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(205, 119)
        Me.tvData.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 119)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(205, 227)
        Me.Panel2.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(5, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(196, 13)
        Me.Label17.TabIndex = 26
        Me.Label17.Text = "4、选择条件后需要点击查询按钮"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(5, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(196, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "3、部门层级：各单位存在上下级"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(5, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(196, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "2、期间：选择要查询的预算类别"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(5, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(196, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "1、汇总显示：用于显示大类汇总"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(60, 188)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "前二期预算"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(59, 172)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "若是年度预算,同比是指"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(1, 155)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(203, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "3、同比：本期预算/去年同期预算"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(1, 137)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(190, 13)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "2、环比：本期预算/上一期预算"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(1, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(190, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "1、支出率：实际报销额/预算额"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(1, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "表格标题解释："
        '
        'ufrmYsXmyeb_Y
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(394, 416)
        Me.Name = "ufrmYsXmyeb_Y"
        Me.tcMain.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.pnlShowClient.ResumeLayout(False)
        Me.pnlBottomts.ResumeLayout(False)
        Me.pnlBottomts.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udDept, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTree.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand2 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand1 As SqlOleDb.OleDbCommand
    Friend WithEvents selCommand As SqlOleDb.OleDbCommand
    Friend WithEvents updCommand As SqlOleDb.OleDbCommand
    Friend WithEvents DsMain As RALBETRA.dsLibrary
    Friend WithEvents img As System.Windows.Forms.ImageList
    Friend WithEvents chkHide As System.Windows.Forms.CheckBox
    Friend WithEvents txtDFHJ As System.Windows.Forms.TextBox
    Friend WithEvents txtJFHJ As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Num1 As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents txtBWB As TextBox
    Friend WithEvents cmbBB As ComboBox
    Friend WithEvents cmbFZHS As ComboBox
    Friend WithEvents cmbFZHS1 As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Num2 As NumericUpDown
    Friend WithEvents rbKM As RadioButton
    Friend WithEvents rbBM As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbFW As ComboBox
    Friend WithEvents btnCount As Button
    Friend WithEvents lbtoM As Label
    Friend WithEvents datM2 As DateTimePicker
    Friend WithEvents Num4 As NumericUpDown
    Friend WithEvents datM1 As DateTimePicker
    Friend WithEvents Num3 As NumericUpDown
    Friend WithEvents chkM As CheckBox
    Friend WithEvents udDept As NumericUpDown
    Friend WithEvents Label7 As Label
    Friend WithEvents pnlTree As System.Windows.Forms.Panel
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
