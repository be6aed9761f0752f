<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmYsKmyeb_X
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmYsKmyeb_X))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.tvData = New System.Windows.Forms.TreeView()
        Me.CreditTotalBox = New System.Windows.Forms.TextBox()
        Me.DebitTotalBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.OperatorBox = New System.Windows.Forms.ComboBox()
        Me.AmountBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PeriodBox = New System.Windows.Forms.ComboBox()
        Me.PeriodCopyBox = New System.Windows.Forms.ComboBox()
        Me.LevelLimit = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LevelLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(972, 440)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(964, 408)
        Me.tabPage1.Text = "查詢視圖"
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.tvData)
        Me.pnlShowClient.Size = New System.Drawing.Size(958, 318)
        Me.pnlShowClient.Controls.SetChildIndex(Me.tvData, 0)
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Controls.Add(Me.CreditTotalBox)
        Me.pnlBottomts.Controls.Add(Me.DebitTotalBox)
        Me.pnlBottomts.Controls.Add(Me.Label2)
        Me.pnlBottomts.Controls.Add(Me.Label1)
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 321)
        Me.pnlBottomts.Size = New System.Drawing.Size(958, 84)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label3)
        Me.pnlBottom.Controls.Add(Me.Label7)
        Me.pnlBottom.Controls.Add(Me.Label5)
        Me.pnlBottom.Controls.Add(Me.LevelLimit)
        Me.pnlBottom.Controls.Add(Me.PeriodCopyBox)
        Me.pnlBottom.Controls.Add(Me.PeriodBox)
        Me.pnlBottom.Controls.Add(Me.Label4)
        Me.pnlBottom.Controls.Add(Me.AmountBox)
        Me.pnlBottom.Controls.Add(Me.OperatorBox)
        Me.pnlBottom.Controls.Add(Me.Label6)
        Me.pnlBottom.Controls.Add(Me.chkHide)
        Me.pnlBottom.Size = New System.Drawing.Size(958, 54)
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
        Me.pnlBottom.Controls.SetChildIndex(Me.Label6, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.OperatorBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.AmountBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PeriodBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PeriodCopyBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.LevelLimit, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label3, 0)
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
        Me.dat2.Location = New System.Drawing.Point(549, 4)
        Me.dat2.ShowUpDown = True
        Me.dat2.Size = New System.Drawing.Size(52, 23)
        '
        'lbTo
        '
        Me.lbTo.Location = New System.Drawing.Point(530, 10)
        '
        'dat1
        '
        Me.dat1.Location = New System.Drawing.Point(475, 4)
        Me.dat1.ShowUpDown = True
        Me.dat1.Size = New System.Drawing.Size(52, 23)
        '
        'chkDat
        '
        Me.chkDat.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.chkDat.Location = New System.Drawing.Point(406, 31)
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
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.[Currency], 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.[Currency], 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.[Currency], 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.[Currency], 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.[Currency], 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.[Currency], 8, "DAT06"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("img.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Black
        Me.IconList.Images.SetKeyName(0, "one.ico")
        Me.IconList.Images.SetKeyName(1, "second.ico")
        Me.IconList.Images.SetKeyName(2, "third.ico")
        Me.IconList.Images.SetKeyName(3, "four.ico")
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
        Me.tvData.ImageList = Me.IconList
        Me.tvData.Indent = 24
        Me.tvData.ItemHeight = 24
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(186, 318)
        Me.tvData.TabIndex = 6
        '
        'CreditTotalBox
        '
        Me.CreditTotalBox.Location = New System.Drawing.Point(466, 43)
        Me.CreditTotalBox.Name = "CreditTotalBox"
        Me.CreditTotalBox.Size = New System.Drawing.Size(100, 23)
        Me.CreditTotalBox.TabIndex = 111
        Me.CreditTotalBox.Text = "0"
        Me.CreditTotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DebitTotalBox
        '
        Me.DebitTotalBox.Location = New System.Drawing.Point(466, 19)
        Me.DebitTotalBox.Name = "DebitTotalBox"
        Me.DebitTotalBox.Size = New System.Drawing.Size(100, 23)
        Me.DebitTotalBox.TabIndex = 110
        Me.DebitTotalBox.Text = "0"
        Me.DebitTotalBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(791, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "科目层级:"
        '
        'OperatorBox
        '
        Me.OperatorBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OperatorBox.FormattingEnabled = True
        Me.OperatorBox.Items.AddRange(New Object() {"", ">", ">=", "=", "<", "<="})
        Me.OperatorBox.Location = New System.Drawing.Point(670, 3)
        Me.OperatorBox.Name = "OperatorBox"
        Me.OperatorBox.Size = New System.Drawing.Size(66, 22)
        Me.OperatorBox.TabIndex = 110
        Me.OperatorBox.Visible = False
        '
        'AmountBox
        '
        Me.AmountBox.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.AmountBox.Location = New System.Drawing.Point(734, 3)
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Size = New System.Drawing.Size(55, 22)
        Me.AmountBox.TabIndex = 112
        Me.AmountBox.Text = "0"
        Me.AmountBox.Visible = False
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
        Me.Label4.Visible = False
        '
        'PeriodBox
        '
        Me.PeriodBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PeriodBox.FormattingEnabled = True
        Me.PeriodBox.Location = New System.Drawing.Point(475, 29)
        Me.PeriodBox.Name = "PeriodBox"
        Me.PeriodBox.Size = New System.Drawing.Size(75, 22)
        Me.PeriodBox.TabIndex = 114
        '
        'PeriodCopyBox
        '
        Me.PeriodCopyBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PeriodCopyBox.Enabled = False
        Me.PeriodCopyBox.FormattingEnabled = True
        Me.PeriodCopyBox.Location = New System.Drawing.Point(549, 29)
        Me.PeriodCopyBox.Name = "PeriodCopyBox"
        Me.PeriodCopyBox.Size = New System.Drawing.Size(52, 22)
        Me.PeriodCopyBox.TabIndex = 116
        '
        'LevelLimit
        '
        Me.LevelLimit.Location = New System.Drawing.Point(864, 2)
        Me.LevelLimit.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.LevelLimit.Name = "LevelLimit"
        Me.LevelLimit.Size = New System.Drawing.Size(27, 23)
        Me.LevelLimit.TabIndex = 118
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(19, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(336, 14)
        Me.Label5.TabIndex = 131
        Me.Label5.Text = "本表用途:查询任意年度各科目资金的申请和报销情况"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(405, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 138
        Me.Label7.Text = "年度范围:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(19, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(322, 14)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = "如何查询:在右边选定查询条件后点击［查询］按钮"
        '
        'ufrmYsKmyeb_X
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(972, 440)
        Me.Name = "ufrmYsKmyeb_X"
        Me.tcMain.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.pnlShowClient.ResumeLayout(False)
        Me.pnlBottomts.ResumeLayout(False)
        Me.pnlBottomts.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LevelLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand2 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand1 As SqlOleDb.OleDbCommand
    Friend WithEvents selCommand As SqlOleDb.OleDbCommand
    Friend WithEvents updCommand As SqlOleDb.OleDbCommand
    Friend WithEvents DsMain As RALBETRA.dsLibrary
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents chkHide As System.Windows.Forms.CheckBox
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents CreditTotalBox As System.Windows.Forms.TextBox
    Friend WithEvents DebitTotalBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AmountBox As System.Windows.Forms.TextBox
    Friend WithEvents OperatorBox As System.Windows.Forms.ComboBox
    Friend WithEvents PeriodBox As System.Windows.Forms.ComboBox
    Friend WithEvents PeriodCopyBox As System.Windows.Forms.ComboBox
    Friend WithEvents LevelLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
