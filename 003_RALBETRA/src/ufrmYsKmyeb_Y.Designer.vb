<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmYsKmyeb_Y
    Inherits RALBETRA.ufrmRepOne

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmYsKmyeb_Y))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.img = New System.Windows.Forms.ImageList(Me.components)
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.tvData = New System.Windows.Forms.TreeView()
        Me.txtDFHJ = New System.Windows.Forms.TextBox()
        Me.txtJFHJ = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Num1 = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbBB = New System.Windows.Forms.ComboBox()
        Me.txtBWB = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbFZHS = New System.Windows.Forms.ComboBox()
        Me.cmbFZHS1 = New System.Windows.Forms.ComboBox()
        Me.Num2 = New System.Windows.Forms.NumericUpDown()
        Me.LevelLimit = New System.Windows.Forms.NumericUpDown()
        Me.lbtoM = New System.Windows.Forms.Label()
        Me.datM2 = New System.Windows.Forms.DateTimePicker()
        Me.Num4 = New System.Windows.Forms.NumericUpDown()
        Me.datM1 = New System.Windows.Forms.DateTimePicker()
        Me.Num3 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkM = New System.Windows.Forms.CheckBox()
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LevelLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(307, 361)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(299, 329)
        Me.tabPage1.Text = "查詢視圖"
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.tvData)
        Me.pnlShowClient.Size = New System.Drawing.Size(293, 239)
        Me.pnlShowClient.Controls.SetChildIndex(Me.tvData, 0)
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Controls.Add(Me.txtDFHJ)
        Me.pnlBottomts.Controls.Add(Me.txtJFHJ)
        Me.pnlBottomts.Controls.Add(Me.Label2)
        Me.pnlBottomts.Controls.Add(Me.Label1)
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 242)
        Me.pnlBottomts.Size = New System.Drawing.Size(293, 84)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.lbtoM)
        Me.pnlBottom.Controls.Add(Me.datM2)
        Me.pnlBottom.Controls.Add(Me.Num4)
        Me.pnlBottom.Controls.Add(Me.datM1)
        Me.pnlBottom.Controls.Add(Me.Num3)
        Me.pnlBottom.Controls.Add(Me.Label3)
        Me.pnlBottom.Controls.Add(Me.Label5)
        Me.pnlBottom.Controls.Add(Me.chkM)
        Me.pnlBottom.Controls.Add(Me.LevelLimit)
        Me.pnlBottom.Controls.Add(Me.Num2)
        Me.pnlBottom.Controls.Add(Me.cmbFZHS1)
        Me.pnlBottom.Controls.Add(Me.cmbFZHS)
        Me.pnlBottom.Controls.Add(Me.Label4)
        Me.pnlBottom.Controls.Add(Me.txtBWB)
        Me.pnlBottom.Controls.Add(Me.cmbBB)
        Me.pnlBottom.Controls.Add(Me.Label6)
        Me.pnlBottom.Controls.Add(Me.Num1)
        Me.pnlBottom.Controls.Add(Me.chkHide)
        Me.pnlBottom.Size = New System.Drawing.Size(293, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkHide, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label6, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbBB, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.txtBWB, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbFZHS, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbFZHS1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.LevelLimit, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkM, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label3, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num3, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.datM1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num4, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.datM2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbtoM, 0)
        '
        'btnAdvance
        '
        Me.btnAdvance.ForeColor = System.Drawing.SystemColors.ControlText
        '
        'btnFind
        '
        Me.btnFind.ForeColor = System.Drawing.SystemColors.ControlText
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(670, 28)
        Me.TextBox1.Size = New System.Drawing.Size(221, 23)
        '
        'lbKey
        '
        Me.lbKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKey.Location = New System.Drawing.Point(614, 31)
        Me.lbKey.Text = "查詢字:"
        '
        'dat2
        '
        Me.dat2.Location = New System.Drawing.Point(376, 3)
        Me.dat2.ShowUpDown = True
        Me.dat2.Size = New System.Drawing.Size(52, 23)
        '
        'lbTo
        '
        Me.lbTo.Location = New System.Drawing.Point(357, 9)
        '
        'dat1
        '
        Me.dat1.Location = New System.Drawing.Point(279, 3)
        Me.dat1.ShowUpDown = True
        Me.dat1.Size = New System.Drawing.Size(52, 23)
        '
        'chkDat
        '
        Me.chkDat.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.chkDat.Location = New System.Drawing.Point(108, 5)
        Me.chkDat.Size = New System.Drawing.Size(78, 18)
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
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.[Currency], 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.[Currency], 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.[Currency], 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.[Currency], 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.[Currency], 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.[Currency], 8, "DAT06"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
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
        Me.chkHide.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.chkHide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHide.Location = New System.Drawing.Point(5, 7)
        Me.chkHide.Name = "chkHide"
        Me.chkHide.Size = New System.Drawing.Size(52, 17)
        Me.chkHide.TabIndex = 103
        Me.chkHide.Text = "视图"
        Me.chkHide.UseVisualStyleBackColor = True
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvData.Font = New System.Drawing.Font("宋体", 11.0!)
        Me.tvData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.ImageIndex = 0
        Me.tvData.ImageList = Me.img
        Me.tvData.Indent = 24
        Me.tvData.ItemHeight = 24
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(204, 239)
        Me.tvData.TabIndex = 6
        '
        'txtDFHJ
        '
        Me.txtDFHJ.Location = New System.Drawing.Point(466, 43)
        Me.txtDFHJ.Name = "txtDFHJ"
        Me.txtDFHJ.Size = New System.Drawing.Size(100, 23)
        Me.txtDFHJ.TabIndex = 111
        Me.txtDFHJ.Text = "0"
        Me.txtDFHJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJFHJ
        '
        Me.txtJFHJ.Location = New System.Drawing.Point(466, 19)
        Me.txtJFHJ.Name = "txtJFHJ"
        Me.txtJFHJ.Size = New System.Drawing.Size(100, 23)
        Me.txtJFHJ.TabIndex = 110
        Me.txtJFHJ.Text = "0"
        Me.txtJFHJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(395, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "期初贷方:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(395, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "期初借方:"
        '
        'Num1
        '
        Me.Num1.Location = New System.Drawing.Point(328, 3)
        Me.Num1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num1.Name = "Num1"
        Me.Num1.Size = New System.Drawing.Size(32, 23)
        Me.Num1.TabIndex = 108
        Me.Num1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(791, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "科目级别:"
        '
        'cmbBB
        '
        Me.cmbBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBB.FormattingEnabled = True
        Me.cmbBB.Items.AddRange(New Object() {"", ">", ">=", "=", "<", "<="})
        Me.cmbBB.Location = New System.Drawing.Point(670, 3)
        Me.cmbBB.Name = "cmbBB"
        Me.cmbBB.Size = New System.Drawing.Size(66, 22)
        Me.cmbBB.TabIndex = 110
        '
        'txtBWB
        '
        Me.txtBWB.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.txtBWB.Location = New System.Drawing.Point(734, 3)
        Me.txtBWB.Name = "txtBWB"
        Me.txtBWB.Size = New System.Drawing.Size(55, 22)
        Me.txtBWB.TabIndex = 112
        Me.txtBWB.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(614, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 14)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "报销额:"
        '
        'cmbFZHS
        '
        Me.cmbFZHS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFZHS.FormattingEnabled = True
        Me.cmbFZHS.Location = New System.Drawing.Point(172, 3)
        Me.cmbFZHS.Name = "cmbFZHS"
        Me.cmbFZHS.Size = New System.Drawing.Size(66, 22)
        Me.cmbFZHS.TabIndex = 114
        '
        'cmbFZHS1
        '
        Me.cmbFZHS1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFZHS1.Enabled = False
        Me.cmbFZHS1.FormattingEnabled = True
        Me.cmbFZHS1.Location = New System.Drawing.Point(237, 3)
        Me.cmbFZHS1.Name = "cmbFZHS1"
        Me.cmbFZHS1.Size = New System.Drawing.Size(43, 22)
        Me.cmbFZHS1.TabIndex = 116
        '
        'Num2
        '
        Me.Num2.Location = New System.Drawing.Point(425, 3)
        Me.Num2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num2.Name = "Num2"
        Me.Num2.Size = New System.Drawing.Size(32, 23)
        Me.Num2.TabIndex = 117
        Me.Num2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num2.Visible = False
        '
        'LevelLimit
        '
        Me.LevelLimit.Location = New System.Drawing.Point(864, 2)
        Me.LevelLimit.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.LevelLimit.Name = "LevelLimit"
        Me.LevelLimit.Size = New System.Drawing.Size(27, 23)
        Me.LevelLimit.TabIndex = 118
        '
        'lbtoM
        '
        Me.lbtoM.AutoSize = True
        Me.lbtoM.BackColor = System.Drawing.Color.White
        Me.lbtoM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbtoM.Location = New System.Drawing.Point(460, 33)
        Me.lbtoM.Name = "lbtoM"
        Me.lbtoM.Size = New System.Drawing.Size(21, 14)
        Me.lbtoM.TabIndex = 136
        Me.lbtoM.Text = "至"
        Me.lbtoM.Visible = False
        '
        'datM2
        '
        Me.datM2.CustomFormat = "yyyy-MM-dd"
        Me.datM2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datM2.Location = New System.Drawing.Point(482, 28)
        Me.datM2.Name = "datM2"
        Me.datM2.ShowUpDown = True
        Me.datM2.Size = New System.Drawing.Size(51, 23)
        Me.datM2.TabIndex = 135
        Me.datM2.Visible = False
        '
        'Num4
        '
        Me.Num4.Enabled = False
        Me.Num4.Location = New System.Drawing.Point(532, 28)
        Me.Num4.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Num4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num4.Name = "Num4"
        Me.Num4.Size = New System.Drawing.Size(33, 23)
        Me.Num4.TabIndex = 134
        Me.Num4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num4.Visible = False
        '
        'datM1
        '
        Me.datM1.CustomFormat = "yyyy-MM-dd"
        Me.datM1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datM1.Location = New System.Drawing.Point(376, 28)
        Me.datM1.Name = "datM1"
        Me.datM1.ShowUpDown = True
        Me.datM1.Size = New System.Drawing.Size(51, 23)
        Me.datM1.TabIndex = 133
        Me.datM1.Visible = False
        '
        'Num3
        '
        Me.Num3.Enabled = False
        Me.Num3.Location = New System.Drawing.Point(426, 28)
        Me.Num3.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.Num3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num3.Name = "Num3"
        Me.Num3.Size = New System.Drawing.Size(33, 23)
        Me.Num3.TabIndex = 132
        Me.Num3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Num3.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Pink
        Me.Label3.Location = New System.Drawing.Point(251, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 14)
        Me.Label3.TabIndex = 130
        Me.Label3.Text = "  "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(105, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(147, 14)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "报销额环比/同比增加:"
        '
        'chkM
        '
        Me.chkM.AutoSize = True
        Me.chkM.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.chkM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkM.Location = New System.Drawing.Point(296, 31)
        Me.chkM.Name = "chkM"
        Me.chkM.Size = New System.Drawing.Size(85, 17)
        Me.chkM.TabIndex = 137
        Me.chkM.Text = "月份范围:"
        Me.chkM.UseVisualStyleBackColor = True
        '
        'ufrmYsKmyeb_Y
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(307, 361)
        Me.Name = "ufrmYsKmyeb_Y"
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
        CType(Me.LevelLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Num3, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents txtDFHJ As System.Windows.Forms.TextBox
    Friend WithEvents txtJFHJ As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Num1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBWB As System.Windows.Forms.TextBox
    Friend WithEvents cmbBB As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFZHS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFZHS1 As System.Windows.Forms.ComboBox
    Friend WithEvents LevelLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Num2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbtoM As System.Windows.Forms.Label
    Friend WithEvents datM2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Num4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents datM1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Num3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkM As System.Windows.Forms.CheckBox
End Class
