<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BudgetBalanceForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BudgetBalanceForm))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand
        Me.selCommand = New SqlOleDb.OleDbCommand
        Me.updCommand = New SqlOleDb.OleDbCommand
        Me.DsMain = New RALBETRA.dsLibrary
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.chkHide = New System.Windows.Forms.CheckBox
        Me.tvData = New System.Windows.Forms.TreeView
        Me.CreditTotalBox = New System.Windows.Forms.TextBox
        Me.DebitTotalBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Num1 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.CompareOperatorBox = New System.Windows.Forms.ComboBox
        Me.BudgetAmountBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.AccountingPeriodBox = New System.Windows.Forms.ComboBox
        Me.PeriodTypeBox = New System.Windows.Forms.ComboBox
        Me.Num2 = New System.Windows.Forms.NumericUpDown
        Me.LevelUpDown = New System.Windows.Forms.NumericUpDown
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Num2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LevelUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(524, 333)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(516, 301)
        Me.tabPage1.Text = "查詢視圖"
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.tvData)
        Me.pnlShowClient.Size = New System.Drawing.Size(510, 211)
        Me.pnlShowClient.Controls.SetChildIndex(Me.tvData, 0)
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Controls.Add(Me.CreditTotalBox)
        Me.pnlBottomts.Controls.Add(Me.DebitTotalBox)
        Me.pnlBottomts.Controls.Add(Me.Label2)
        Me.pnlBottomts.Controls.Add(Me.Label1)
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 214)
        Me.pnlBottomts.Size = New System.Drawing.Size(510, 84)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.LevelUpDown)
        Me.pnlBottom.Controls.Add(Me.Num2)
        Me.pnlBottom.Controls.Add(Me.PeriodTypeBox)
        Me.pnlBottom.Controls.Add(Me.AccountingPeriodBox)
        Me.pnlBottom.Controls.Add(Me.Label4)
        Me.pnlBottom.Controls.Add(Me.BudgetAmountBox)
        Me.pnlBottom.Controls.Add(Me.CompareOperatorBox)
        Me.pnlBottom.Controls.Add(Me.Label6)
        Me.pnlBottom.Controls.Add(Me.Num1)
        Me.pnlBottom.Controls.Add(Me.chkHide)
        Me.pnlBottom.Size = New System.Drawing.Size(510, 54)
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
        Me.pnlBottom.Controls.SetChildIndex(Me.CompareOperatorBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.BudgetAmountBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.AccountingPeriodBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PeriodTypeBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Num2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.LevelUpDown, 0)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(670, 28)
        Me.TextBox1.Size = New System.Drawing.Size(221, 23)
        '
        'lbKey
        '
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
        Me.chkDat.Location = New System.Drawing.Point(116, 5)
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
        Me.chkHide.Location = New System.Drawing.Point(5, 7)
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
        Me.tvData.ImageList = Me.IconList
        Me.tvData.Indent = 24
        Me.tvData.ItemHeight = 24
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(200, 211)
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
        Me.Label6.Location = New System.Drawing.Point(791, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "科目级别:"
        '
        'CompareOperatorBox
        '
        Me.CompareOperatorBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CompareOperatorBox.FormattingEnabled = True
        Me.CompareOperatorBox.Items.AddRange(New Object() {"", ">", ">=", "=", "<", "<="})
        Me.CompareOperatorBox.Location = New System.Drawing.Point(670, 3)
        Me.CompareOperatorBox.Name = "CompareOperatorBox"
        Me.CompareOperatorBox.Size = New System.Drawing.Size(66, 22)
        Me.CompareOperatorBox.TabIndex = 110
        '
        'BudgetAmountBox
        '
        Me.BudgetAmountBox.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.BudgetAmountBox.Location = New System.Drawing.Point(734, 3)
        Me.BudgetAmountBox.Name = "BudgetAmountBox"
        Me.BudgetAmountBox.Size = New System.Drawing.Size(55, 22)
        Me.BudgetAmountBox.TabIndex = 112
        Me.BudgetAmountBox.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(614, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 14)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "预算额:"
        '
        'AccountingPeriodBox
        '
        Me.AccountingPeriodBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AccountingPeriodBox.FormattingEnabled = True
        Me.AccountingPeriodBox.Location = New System.Drawing.Point(172, 3)
        Me.AccountingPeriodBox.Name = "AccountingPeriodBox"
        Me.AccountingPeriodBox.Size = New System.Drawing.Size(66, 22)
        Me.AccountingPeriodBox.TabIndex = 114
        '
        'PeriodTypeBox
        '
        Me.PeriodTypeBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PeriodTypeBox.Enabled = False
        Me.PeriodTypeBox.FormattingEnabled = True
        Me.PeriodTypeBox.Location = New System.Drawing.Point(237, 3)
        Me.PeriodTypeBox.Name = "PeriodTypeBox"
        Me.PeriodTypeBox.Size = New System.Drawing.Size(43, 22)
        Me.PeriodTypeBox.TabIndex = 116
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
        'LevelUpDown
        '
        Me.LevelUpDown.Location = New System.Drawing.Point(864, 2)
        Me.LevelUpDown.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.LevelUpDown.Name = "LevelUpDown"
        Me.LevelUpDown.Size = New System.Drawing.Size(27, 23)
        Me.LevelUpDown.TabIndex = 118
        '
        'BudgetBalanceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(524, 333)
        Me.Name = "BudgetBalanceForm"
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
        CType(Me.LevelUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand2 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand1 As SqlOleDb.OleDbCommand
    Friend WithEvents selCommand As SqlOleDb.OleDbCommand
    Friend WithEvents updCommand As SqlOleDb.OleDbCommand
    Friend WithEvents DsMain As dsLibrary
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents chkHide As System.Windows.Forms.CheckBox
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents CreditTotalBox As System.Windows.Forms.TextBox
    Friend WithEvents DebitTotalBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Num1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BudgetAmountBox As System.Windows.Forms.TextBox
    Friend WithEvents CompareOperatorBox As System.Windows.Forms.ComboBox
    Friend WithEvents AccountingPeriodBox As System.Windows.Forms.ComboBox
    Friend WithEvents PeriodTypeBox As System.Windows.Forms.ComboBox
    Friend WithEvents LevelUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Num2 As System.Windows.Forms.NumericUpDown

End Class
