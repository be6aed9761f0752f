<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmCwCnye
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmCwCnye))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.img = New System.Windows.Forms.ImageList(Me.components)
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.tvData = New System.Windows.Forms.TreeView()
        Me.rbBM = New System.Windows.Forms.RadioButton()
        Me.rbKM = New System.Windows.Forms.RadioButton()
        Me.lb2 = New System.Windows.Forms.Label()
        Me.lb1 = New System.Windows.Forms.Label()
        Me.lb1T = New System.Windows.Forms.Label()
        Me.lb2T = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.adpMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand5 = New SqlOleDb.OleDbCommand()
        Me.pnlHint = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btn0 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TAB11 = New System.Windows.Forms.TabPage()
        Me.dgvJSD = New RALBETRA.ufrmRepOne.RowMergeView()
        Me.tab12 = New System.Windows.Forms.TabPage()
        Me.dgvJKD = New RALBETRA.ufrmRepOne.RowMergeView()
        Me.tab13 = New System.Windows.Forms.TabPage()
        Me.dgvBXD = New RALBETRA.ufrmRepOne.RowMergeView()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.pnlHint.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TAB11.SuspendLayout()
        CType(Me.dgvJSD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab12.SuspendLayout()
        CType(Me.dgvJKD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab13.SuspendLayout()
        CType(Me.dgvBXD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.TabPage2)
        Me.tcMain.Size = New System.Drawing.Size(913, 417)
        Me.tcMain.Controls.SetChildIndex(Me.TabPage2, 0)
        Me.tcMain.Controls.SetChildIndex(Me.tabPage1, 0)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(905, 391)
        Me.tabPage1.Text = "出纳账簿"
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.tvData)
        Me.pnlShowClient.Size = New System.Drawing.Size(899, 151)
        Me.pnlShowClient.Controls.SetChildIndex(Me.tvData, 0)
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Controls.Add(Me.TabControl1)
        Me.pnlBottomts.Controls.Add(Me.pnlHint)
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 154)
        Me.pnlBottomts.Size = New System.Drawing.Size(899, 234)
        Me.pnlBottomts.Visible = True
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label12)
        Me.pnlBottom.Controls.Add(Me.lb1T)
        Me.pnlBottom.Controls.Add(Me.lb2T)
        Me.pnlBottom.Controls.Add(Me.lb1)
        Me.pnlBottom.Controls.Add(Me.lb2)
        Me.pnlBottom.Controls.Add(Me.rbKM)
        Me.pnlBottom.Controls.Add(Me.rbBM)
        Me.pnlBottom.Controls.Add(Me.chkHide)
        Me.pnlBottom.Size = New System.Drawing.Size(899, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkHide, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.rbBM, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.rbKM, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lb2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lb1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lb2T, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lb1T, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label12, 0)
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(895, 5)
        Me.btnFind.Text = "查詢"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(671, 28)
        Me.TextBox1.Size = New System.Drawing.Size(220, 23)
        '
        'lbKey
        '
        Me.lbKey.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKey.Text = "查詢字:"
        '
        'dat2
        '
        Me.dat2.CustomFormat = ""
        '
        'dat1
        '
        Me.dat1.CustomFormat = ""
        '
        'chkDat
        '
        Me.chkDat.Enabled = False
        Me.chkDat.Text = "月份:"
        '
        'Button8
        '
        Me.Button8.Text = "模塊&X"
        '
        'btnClose
        '
        Me.btnClose.Text = "關閉&E"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.Button2.Text = "销户&D"
        '
        'Button1
        '
        Me.Button1.Text = "变更&S"
        '
        'btnAdd
        '
        Me.btnAdd.Text = "开户&C"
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
        Me.updCommand.CommandText = "UPDATE TBYSSYSXM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET DAT01 = ?, DAT02 = ?, DAT03 = ?, DAT04 = ?, DAT05 = ?, DAT06 = ?, DAT34 = ?, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      DAT35 = ?, DAT36 = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (SYSBH = ?) AND (SHJG = 0)" & _
    ""
        Me.updCommand.CommandTimeout = 0
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.[Currency], 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.[Currency], 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.[Currency], 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.[Currency], 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.[Currency], 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.[Currency], 8, "DAT06"), New SqlOleDb.OleDbParameter("DAT34", SqlOleDb.OleDbType.[Currency], 8, "DAT34"), New SqlOleDb.OleDbParameter("DAT35", SqlOleDb.OleDbType.[Currency], 8, "DAT35"), New SqlOleDb.OleDbParameter("DAT36", SqlOleDb.OleDbType.[Currency], 8, "DAT36"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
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
        Me.chkHide.Location = New System.Drawing.Point(5, 30)
        Me.chkHide.Name = "chkHide"
        Me.chkHide.Size = New System.Drawing.Size(54, 18)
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
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(198, 151)
        Me.tvData.TabIndex = 6
        '
        'rbBM
        '
        Me.rbBM.AutoSize = True
        Me.rbBM.Checked = True
        Me.rbBM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbBM.Location = New System.Drawing.Point(60, 31)
        Me.rbBM.Name = "rbBM"
        Me.rbBM.Size = New System.Drawing.Size(53, 18)
        Me.rbBM.TabIndex = 110
        Me.rbBM.TabStop = True
        Me.rbBM.Text = "部门"
        Me.rbBM.UseVisualStyleBackColor = True
        Me.rbBM.Visible = False
        '
        'rbKM
        '
        Me.rbKM.AutoSize = True
        Me.rbKM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbKM.Location = New System.Drawing.Point(116, 31)
        Me.rbKM.Name = "rbKM"
        Me.rbKM.Size = New System.Drawing.Size(53, 18)
        Me.rbKM.TabIndex = 111
        Me.rbKM.Text = "账户"
        Me.rbKM.UseVisualStyleBackColor = True
        Me.rbKM.Visible = False
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.BackColor = System.Drawing.Color.Pink
        Me.lb2.Location = New System.Drawing.Point(86, 8)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(14, 14)
        Me.lb2.TabIndex = 112
        Me.lb2.Text = " "
        Me.lb2.Visible = False
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.BackColor = System.Drawing.Color.SkyBlue
        Me.lb1.Location = New System.Drawing.Point(7, 7)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(14, 14)
        Me.lb1.TabIndex = 113
        Me.lb1.Text = " "
        '
        'lb1T
        '
        Me.lb1T.AutoSize = True
        Me.lb1T.BackColor = System.Drawing.Color.White
        Me.lb1T.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lb1T.ForeColor = System.Drawing.Color.Black
        Me.lb1T.Location = New System.Drawing.Point(24, 7)
        Me.lb1T.Name = "lb1T"
        Me.lb1T.Size = New System.Drawing.Size(63, 14)
        Me.lb1T.TabIndex = 115
        Me.lb1T.Text = "出纳账户"
        '
        'lb2T
        '
        Me.lb2T.AutoSize = True
        Me.lb2T.BackColor = System.Drawing.Color.White
        Me.lb2T.ForeColor = System.Drawing.Color.Black
        Me.lb2T.Location = New System.Drawing.Point(103, 8)
        Me.lb2T.Name = "lb2T"
        Me.lb2T.Size = New System.Drawing.Size(91, 14)
        Me.lb2T.TabIndex = 114
        Me.lb2T.Text = "未支付报销款"
        Me.lb2T.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(905, 391)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "操作说明"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(95, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(784, 16)
        Me.Label9.TabIndex = 128
        Me.Label9.Text = "2、点击账户所在的表格行即可在下表中显示此账户的日记账->点击[上个月][下个月][当月]按月翻看日记账。"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.Label10.ForeColor = System.Drawing.Color.Maroon
        Me.Label10.Location = New System.Drawing.Point(31, 115)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(376, 16)
        Me.Label10.TabIndex = 127
        Me.Label10.Text = "3)点击[上个月][下个月][当月]可以按月翻看日记账"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Maroon
        Me.Label5.Location = New System.Drawing.Point(31, 154)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(720, 16)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "4)举例：1、选择月份范围->在[查询字]输入账户姓名->点击[查询按钮]->即可查询此账户收支情况。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(31, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(232, 16)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "2)点击某个账户可以查看日记账"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(31, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 16)
        Me.Label3.TabIndex = 120
        Me.Label3.Text = "1)查询各个月份的备用金使用情况"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(8, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "出纳帐簿模块："
        '
        'adpMain
        '
        Me.adpMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adpMain.SelectCommand = Me.OleDbCommand5
        Me.adpMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        '
        'OleDbCommand5
        '
        Me.OleDbCommand5.CommandText = resources.GetString("OleDbCommand5.CommandText")
        Me.OleDbCommand5.CommandTimeout = 0
        '
        'pnlHint
        '
        Me.pnlHint.BackColor = System.Drawing.Color.White
        Me.pnlHint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlHint.Controls.Add(Me.btn3)
        Me.pnlHint.Controls.Add(Me.Label1)
        Me.pnlHint.Controls.Add(Me.Label6)
        Me.pnlHint.Controls.Add(Me.Label7)
        Me.pnlHint.Controls.Add(Me.btn0)
        Me.pnlHint.Controls.Add(Me.btn2)
        Me.pnlHint.Controls.Add(Me.btn1)
        Me.pnlHint.Controls.Add(Me.Label19)
        Me.pnlHint.Controls.Add(Me.Label18)
        Me.pnlHint.Controls.Add(Me.Label17)
        Me.pnlHint.Controls.Add(Me.Label16)
        Me.pnlHint.Controls.Add(Me.Label15)
        Me.pnlHint.Controls.Add(Me.Label11)
        Me.pnlHint.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlHint.Location = New System.Drawing.Point(0, 0)
        Me.pnlHint.Name = "pnlHint"
        Me.pnlHint.Size = New System.Drawing.Size(198, 234)
        Me.pnlHint.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(5, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(147, 14)
        Me.Label1.TabIndex = 132
        Me.Label1.Text = "2、当前余额=月末余额"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(-3, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(203, 14)
        Me.Label6.TabIndex = 131
        Me.Label6.Text = "本月借款-本月还款-报销冲借款"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(5, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(182, 14)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "1、月末余额=月初借款余额+"
        '
        'btn0
        '
        Me.btn0.Enabled = False
        Me.btn0.ForeColor = System.Drawing.Color.Black
        Me.btn0.Location = New System.Drawing.Point(97, 174)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(88, 28)
        Me.btn0.TabIndex = 129
        Me.btn0.Text = "当前月"
        Me.btn0.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.Enabled = False
        Me.btn2.ForeColor = System.Drawing.Color.Black
        Me.btn2.Location = New System.Drawing.Point(8, 202)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(88, 28)
        Me.btn2.TabIndex = 128
        Me.btn2.Text = "下个月"
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn1
        '
        Me.btn1.Enabled = False
        Me.btn1.ForeColor = System.Drawing.Color.Black
        Me.btn1.Location = New System.Drawing.Point(8, 174)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(88, 28)
        Me.btn1.TabIndex = 125
        Me.btn1.Text = "上个月"
        Me.btn1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(5, 83)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 14)
        Me.Label19.TabIndex = 124
        Me.Label19.Text = "非出纳账户："
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(4, 58)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(147, 14)
        Me.Label18.TabIndex = 123
        Me.Label18.Text = "2、当前余额=月末余额"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(62, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(126, 14)
        Me.Label17.TabIndex = 122
        Me.Label17.Text = "本月借款+本月还款"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(4, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(182, 14)
        Me.Label16.TabIndex = 121
        Me.Label16.Text = "1、月末余额=月初借款余额-"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(4, 6)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 14)
        Me.Label15.TabIndex = 120
        Me.Label15.Text = "出纳备用金："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.White
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(5, 154)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(168, 14)
        Me.Label11.TabIndex = 116
        Me.Label11.Text = "3、合计额不包含出纳账户"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TAB11)
        Me.TabControl1.Controls.Add(Me.tab12)
        Me.TabControl1.Controls.Add(Me.tab13)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(198, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(701, 234)
        Me.TabControl1.TabIndex = 5
        '
        'TAB11
        '
        Me.TAB11.Controls.Add(Me.dgvJSD)
        Me.TAB11.Location = New System.Drawing.Point(4, 23)
        Me.TAB11.Name = "TAB11"
        Me.TAB11.Padding = New System.Windows.Forms.Padding(3)
        Me.TAB11.Size = New System.Drawing.Size(693, 207)
        Me.TAB11.TabIndex = 0
        Me.TAB11.Text = "现金日记账(备用金)"
        Me.TAB11.UseVisualStyleBackColor = True
        '
        'dgvJSD
        '
        Me.dgvJSD.AllowUserToAddRows = False
        Me.dgvJSD.AllowUserToOrderColumns = True
        Me.dgvJSD.AutoGenerateColumns = False
        Me.dgvJSD.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvJSD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJSD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJSD.ContextMenuStrip = Me.cmsMenu
        Me.dgvJSD.DataSource = Me.DsMain
        Me.dgvJSD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvJSD.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgvJSD.isMergeModel = False
        Me.dgvJSD.Location = New System.Drawing.Point(3, 3)
        Me.dgvJSD.MergeColumnHeaderBackColor = System.Drawing.SystemColors.Control
        Me.dgvJSD.MergeColumnNames = CType(resources.GetObject("dgvJSD.MergeColumnNames"), System.Collections.Generic.List(Of String))
        Me.dgvJSD.Name = "dgvJSD"
        Me.dgvJSD.RowTemplate.Height = 23
        Me.dgvJSD.ShowCellToolTips = False
        Me.dgvJSD.Size = New System.Drawing.Size(687, 201)
        Me.dgvJSD.TabIndex = 4
        '
        'tab12
        '
        Me.tab12.Controls.Add(Me.dgvJKD)
        Me.tab12.Location = New System.Drawing.Point(4, 23)
        Me.tab12.Name = "tab12"
        Me.tab12.Padding = New System.Windows.Forms.Padding(3)
        Me.tab12.Size = New System.Drawing.Size(693, 207)
        Me.tab12.TabIndex = 1
        Me.tab12.Text = "借款归还日记账"
        Me.tab12.UseVisualStyleBackColor = True
        '
        'dgvJKD
        '
        Me.dgvJKD.AllowUserToAddRows = False
        Me.dgvJKD.AllowUserToOrderColumns = True
        Me.dgvJKD.AutoGenerateColumns = False
        Me.dgvJKD.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvJKD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvJKD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJKD.ContextMenuStrip = Me.cmsMenu
        Me.dgvJKD.DataSource = Me.DsMain
        Me.dgvJKD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvJKD.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgvJKD.isMergeModel = False
        Me.dgvJKD.Location = New System.Drawing.Point(3, 3)
        Me.dgvJKD.MergeColumnHeaderBackColor = System.Drawing.SystemColors.Control
        Me.dgvJKD.MergeColumnNames = CType(resources.GetObject("dgvJKD.MergeColumnNames"), System.Collections.Generic.List(Of String))
        Me.dgvJKD.Name = "dgvJKD"
        Me.dgvJKD.RowTemplate.Height = 23
        Me.dgvJKD.ShowCellToolTips = False
        Me.dgvJKD.Size = New System.Drawing.Size(687, 201)
        Me.dgvJKD.TabIndex = 4
        '
        'tab13
        '
        Me.tab13.Controls.Add(Me.dgvBXD)
        Me.tab13.Location = New System.Drawing.Point(4, 23)
        Me.tab13.Name = "tab13"
        Me.tab13.Padding = New System.Windows.Forms.Padding(3)
        Me.tab13.Size = New System.Drawing.Size(693, 207)
        Me.tab13.TabIndex = 2
        Me.tab13.Text = "报销支出日记账"
        Me.tab13.UseVisualStyleBackColor = True
        '
        'dgvBXD
        '
        Me.dgvBXD.AllowUserToAddRows = False
        Me.dgvBXD.AllowUserToOrderColumns = True
        Me.dgvBXD.AutoGenerateColumns = False
        Me.dgvBXD.BackgroundColor = System.Drawing.SystemColors.ControlLight
        Me.dgvBXD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvBXD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvBXD.ContextMenuStrip = Me.cmsMenu
        Me.dgvBXD.DataSource = Me.DsMain
        Me.dgvBXD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBXD.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.dgvBXD.isMergeModel = False
        Me.dgvBXD.Location = New System.Drawing.Point(3, 3)
        Me.dgvBXD.MergeColumnHeaderBackColor = System.Drawing.SystemColors.Control
        Me.dgvBXD.MergeColumnNames = CType(resources.GetObject("dgvBXD.MergeColumnNames"), System.Collections.Generic.List(Of String))
        Me.dgvBXD.Name = "dgvBXD"
        Me.dgvBXD.RowTemplate.Height = 23
        Me.dgvBXD.ShowCellToolTips = False
        Me.dgvBXD.Size = New System.Drawing.Size(687, 201)
        Me.dgvBXD.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.White
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(175, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(434, 14)
        Me.Label12.TabIndex = 119
        Me.Label12.Text = "出纳账户的[月初借款余额]=月初提款余额+本月提款-本月支付报销款"
        '
        'btn3
        '
        Me.btn3.Enabled = False
        Me.btn3.ForeColor = System.Drawing.Color.Black
        Me.btn3.Location = New System.Drawing.Point(97, 202)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(88, 28)
        Me.btn3.TabIndex = 133
        Me.btn3.Text = "所有月"
        Me.btn3.UseVisualStyleBackColor = True
        '
        'ufrmCwCnye
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(913, 417)
        Me.Name = "ufrmCwCnye"
        Me.tcMain.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.pnlShowClient.ResumeLayout(False)
        Me.pnlBottomts.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.pnlHint.ResumeLayout(False)
        Me.pnlHint.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TAB11.ResumeLayout(False)
        CType(Me.dgvJSD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab12.ResumeLayout(False)
        CType(Me.dgvJKD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab13.ResumeLayout(False)
        CType(Me.dgvBXD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand2 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand1 As SqlOleDb.OleDbCommand
    Friend WithEvents selCommand As SqlOleDb.OleDbCommand
    Friend WithEvents updCommand As SqlOleDb.OleDbCommand
    Friend WithEvents DsMain As dsLibrary
    Friend WithEvents img As System.Windows.Forms.ImageList
    Friend WithEvents chkHide As System.Windows.Forms.CheckBox
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents rbKM As System.Windows.Forms.RadioButton
    Friend WithEvents rbBM As System.Windows.Forms.RadioButton
    Friend WithEvents lb1T As System.Windows.Forms.Label
    Friend WithEvents lb2T As System.Windows.Forms.Label
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents adpMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand5 As SqlOleDb.OleDbCommand
    Friend WithEvents pnlHint As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TAB11 As System.Windows.Forms.TabPage
    Friend dgvJSD As RALBETRA.ufrmRepOne.RowMergeView
    Friend WithEvents tab12 As System.Windows.Forms.TabPage
    Friend dgvJKD As RALBETRA.ufrmRepOne.RowMergeView
    Friend WithEvents tab13 As System.Windows.Forms.TabPage
    Friend dgvBXD As RALBETRA.ufrmRepOne.RowMergeView
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Button

End Class
