<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BudgetStatusForm
    Inherits ufrmRepOne

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BudgetStatusForm))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.img = New System.Windows.Forms.ImageList(Me.components)
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.DebitTotalTextBox = New System.Windows.Forms.TextBox()
        Me.CreditTotalTextBox = New System.Windows.Forms.TextBox()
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
        Me.SubjectRadioButton = New System.Windows.Forms.RadioButton()
        Me.DeptRadioButton = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbFW = New System.Windows.Forms.ComboBox()
        Me.btnCount = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.udDept = New System.Windows.Forms.NumericUpDown()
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
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udDept, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTree.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(892, 476)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(884, 444)
        Me.tabPage1.Text = "预算状况"
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.pnlTree)
        Me.pnlShowClient.Size = New System.Drawing.Size(878, 406)
        Me.pnlShowClient.Controls.SetChildIndex(Me.pnlTree, 0)
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Controls.Add(Me.DebitTotalTextBox)
        Me.pnlBottomts.Controls.Add(Me.CreditTotalTextBox)
        Me.pnlBottomts.Controls.Add(Me.Label2)
        Me.pnlBottomts.Controls.Add(Me.Label1)
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 409)
        Me.pnlBottomts.Size = New System.Drawing.Size(878, 32)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.udDept)
        Me.pnlBottom.Controls.Add(Me.Label7)
        Me.pnlBottom.Controls.Add(Me.Label6)
        Me.pnlBottom.Controls.Add(Me.cmbFW)
        Me.pnlBottom.Controls.Add(Me.SubjectRadioButton)
        Me.pnlBottom.Controls.Add(Me.DeptRadioButton)
        Me.pnlBottom.Controls.Add(Me.btnCount)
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
        Me.pnlBottom.Size = New System.Drawing.Size(878, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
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
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label3, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnCount, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.DeptRadioButton, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.SubjectRadioButton, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.cmbFW, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label6, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.udDept, 0)
        '
        'btnAdvance
        '
        Me.btnAdvance.Location = New System.Drawing.Point(946, 5)
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(893, 5)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(644, 28)
        Me.TextBox1.Size = New System.Drawing.Size(214, 23)
        '
        'lbKey
        '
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
        Me.chkDat.Location = New System.Drawing.Point(191, 5)
        Me.chkDat.Text = "期间:"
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
        Me.chkFormat.Location = New System.Drawing.Point(733, 31)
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
        Me.chkHide.Location = New System.Drawing.Point(5, 28)
        Me.chkHide.Name = "chkHide"
        Me.chkHide.Size = New System.Drawing.Size(54, 18)
        Me.chkHide.TabIndex = 103
        Me.chkHide.Text = "视图"
        Me.chkHide.UseVisualStyleBackColor = True
        '
        'DebitTotalTextBox
        '
        Me.DebitTotalTextBox.Location = New System.Drawing.Point(658, 5)
        Me.DebitTotalTextBox.Name = "DebitTotalTextBox"
        Me.DebitTotalTextBox.Size = New System.Drawing.Size(100, 23)
        Me.DebitTotalTextBox.TabIndex = 111
        Me.DebitTotalTextBox.Text = "0"
        Me.DebitTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CreditTotalTextBox
        '
        Me.CreditTotalTextBox.Location = New System.Drawing.Point(466, 5)
        Me.CreditTotalTextBox.Name = "CreditTotalTextBox"
        Me.CreditTotalTextBox.Size = New System.Drawing.Size(100, 23)
        Me.CreditTotalTextBox.TabIndex = 110
        Me.CreditTotalTextBox.Text = "0"
        Me.CreditTotalTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(587, 10)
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
        Me.cmbBB.Location = New System.Drawing.Point(249, 28)
        Me.cmbBB.Name = "cmbBB"
        Me.cmbBB.Size = New System.Drawing.Size(66, 22)
        Me.cmbBB.TabIndex = 110
        '
        'txtBWB
        '
        Me.txtBWB.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.txtBWB.Location = New System.Drawing.Point(314, 28)
        Me.txtBWB.Name = "txtBWB"
        Me.txtBWB.ShortcutsEnabled = False
        Me.txtBWB.Size = New System.Drawing.Size(60, 22)
        Me.txtBWB.TabIndex = 112
        Me.txtBWB.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(190, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 14)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "预算额:"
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
        Me.Label3.Location = New System.Drawing.Point(148, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 14)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "   "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(102, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 14)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "超预算"
        '
        'SubjectRadioButton
        '
        Me.SubjectRadioButton.AutoSize = True
        Me.SubjectRadioButton.Location = New System.Drawing.Point(107, 28)
        Me.SubjectRadioButton.Name = "SubjectRadioButton"
        Me.SubjectRadioButton.Size = New System.Drawing.Size(53, 18)
        Me.SubjectRadioButton.TabIndex = 120
        Me.SubjectRadioButton.Text = "科目"
        Me.SubjectRadioButton.UseVisualStyleBackColor = True
        Me.SubjectRadioButton.Visible = False
        '
        'DeptRadioButton
        '
        Me.DeptRadioButton.AutoSize = True
        Me.DeptRadioButton.Checked = True
        Me.DeptRadioButton.Location = New System.Drawing.Point(56, 28)
        Me.DeptRadioButton.Name = "DeptRadioButton"
        Me.DeptRadioButton.Size = New System.Drawing.Size(53, 18)
        Me.DeptRadioButton.TabIndex = 119
        Me.DeptRadioButton.TabStop = True
        Me.DeptRadioButton.Text = "部门"
        Me.DeptRadioButton.UseVisualStyleBackColor = True
        Me.DeptRadioButton.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(601, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 14)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "范围:"
        '
        'cmbFW
        '
        Me.cmbFW.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFW.FormattingEnabled = True
        Me.cmbFW.Location = New System.Drawing.Point(643, 4)
        Me.cmbFW.Name = "cmbFW"
        Me.cmbFW.Size = New System.Drawing.Size(105, 22)
        Me.cmbFW.TabIndex = 121
        '
        'btnCount
        '
        Me.btnCount.Location = New System.Drawing.Point(5, 2)
        Me.btnCount.Name = "btnCount"
        Me.btnCount.Size = New System.Drawing.Size(84, 23)
        Me.btnCount.TabIndex = 123
        Me.btnCount.Text = "汇总显示"
        Me.btnCount.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(751, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "部门层级:"
        '
        'udDept
        '
        Me.udDept.Location = New System.Drawing.Point(822, 3)
        Me.udDept.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.udDept.Name = "udDept"
        Me.udDept.Size = New System.Drawing.Size(36, 23)
        Me.udDept.TabIndex = 125
        '
        'pnlTree
        '
        Me.pnlTree.Controls.Add(Me.tvData)
        Me.pnlTree.Controls.Add(Me.Panel2)
        Me.pnlTree.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlTree.Location = New System.Drawing.Point(0, 0)
        Me.pnlTree.Name = "pnlTree"
        Me.pnlTree.Size = New System.Drawing.Size(205, 406)
        Me.pnlTree.TabIndex = 7
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvData.Font = New System.Drawing.Font("宋体", 11.0!)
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
        Me.tvData.Size = New System.Drawing.Size(205, 188)
        Me.tvData.TabIndex = 7
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label18)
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
        Me.Panel2.Location = New System.Drawing.Point(0, 188)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(205, 218)
        Me.Panel2.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label17.ForeColor = System.Drawing.Color.Maroon
        Me.Label17.Location = New System.Drawing.Point(4, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(196, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "4、选择条件后需要点击查询按钮"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(4, 44)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(196, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "3、部门层级：各单位存在上下级"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(4, 26)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(196, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "2、期间：选择要查询的预算类别"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label14.ForeColor = System.Drawing.Color.Maroon
        Me.Label14.Location = New System.Drawing.Point(4, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(196, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "1、汇总显示：用于显示大类汇总"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(60, 193)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "前二期预算"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(59, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "若是年度预算,同比是指"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label11.ForeColor = System.Drawing.Color.Maroon
        Me.Label11.Location = New System.Drawing.Point(1, 160)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(203, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "3、同比：本期预算/去年同期预算"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(1, 142)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(190, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "2、环比：本期预算/上一期预算"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(1, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(190, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "1、支出率：实际报销额/预算额"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(2, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "表格标题解释："
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(25, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(176, 13)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "表格显示内容依据选择的条件"
        '
        'BudgetStatusForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(892, 476)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "ufrmYsXmyeb"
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
    Friend WithEvents DebitTotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CreditTotalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Num1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBWB As System.Windows.Forms.TextBox
    Friend WithEvents cmbBB As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFZHS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFZHS1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Num2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents SubjectRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents DeptRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbFW As System.Windows.Forms.ComboBox
    Friend WithEvents btnCount As System.Windows.Forms.Button
    Friend WithEvents udDept As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlTree As System.Windows.Forms.Panel
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
