<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BudgetDetailForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BudgetDetailForm))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.selCommand = New SqlOleDb.OleDbCommand()
        Me.updCommand = New SqlOleDb.OleDbCommand()
        Me.DsMain = New RALBETRA.dsLibrary()
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.chkHide = New System.Windows.Forms.CheckBox()
        Me.tvData = New System.Windows.Forms.TreeView()
        Me.LevelUpDown = New System.Windows.Forms.NumericUpDown()
        Me.LevelLabel = New System.Windows.Forms.Label()
        Me.SubjectCodeBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SubjectNameBox = New System.Windows.Forms.TextBox()
        Me.txtKMID = New System.Windows.Forms.TextBox()
        Me.PayeeNameBox = New System.Windows.Forms.TextBox()
        Me.PayeeCodeBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKHID = New System.Windows.Forms.TextBox()
        Me.PeriodStartCombo = New System.Windows.Forms.ComboBox()
        Me.PeriodEndCombo = New System.Windows.Forms.ComboBox()
        Me.PickSubjectButton = New System.Windows.Forms.Button()
        Me.PickPayeeButton = New System.Windows.Forms.Button()
        Me.RestrictLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tcMain.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlShowClient.SuspendLayout()
        Me.pnlBottomts.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LevelUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(970, 550)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(962, 524)
        Me.tabPage1.Text = "查詢視圖"
        '
        'pnlShowClient
        '
        Me.pnlShowClient.Controls.Add(Me.tvData)
        Me.pnlShowClient.Size = New System.Drawing.Size(956, 487)
        Me.pnlShowClient.Controls.SetChildIndex(Me.tvData, 0)
        '
        'pnlBottomts
        '
        Me.pnlBottomts.Controls.Add(Me.Label2)
        Me.pnlBottomts.Location = New System.Drawing.Point(3, 490)
        Me.pnlBottomts.Size = New System.Drawing.Size(956, 31)
        Me.pnlBottomts.Visible = True
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.RestrictLabel)
        Me.pnlBottom.Controls.Add(Me.PayeeNameBox)
        Me.pnlBottom.Controls.Add(Me.SubjectNameBox)
        Me.pnlBottom.Controls.Add(Me.PickPayeeButton)
        Me.pnlBottom.Controls.Add(Me.PickSubjectButton)
        Me.pnlBottom.Controls.Add(Me.PeriodEndCombo)
        Me.pnlBottom.Controls.Add(Me.PeriodStartCombo)
        Me.pnlBottom.Controls.Add(Me.PayeeCodeBox)
        Me.pnlBottom.Controls.Add(Me.Label1)
        Me.pnlBottom.Controls.Add(Me.txtKHID)
        Me.pnlBottom.Controls.Add(Me.SubjectCodeBox)
        Me.pnlBottom.Controls.Add(Me.Label5)
        Me.pnlBottom.Controls.Add(Me.LevelLabel)
        Me.pnlBottom.Controls.Add(Me.LevelUpDown)
        Me.pnlBottom.Controls.Add(Me.chkHide)
        Me.pnlBottom.Controls.Add(Me.txtKMID)
        Me.pnlBottom.Size = New System.Drawing.Size(956, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.txtKMID, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkHide, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.LevelUpDown, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.LevelLabel, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.SubjectCodeBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.txtKHID, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PayeeCodeBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PeriodStartCombo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PeriodEndCombo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PickSubjectButton, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PickPayeeButton, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.SubjectNameBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.PayeeNameBox, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.RestrictLabel, 0)
        '
        'btnAdvance
        '
        Me.btnAdvance.Enabled = False
        '
        'btnFind
        '
        Me.btnFind.Text = "查詢"
        '
        'lbKey
        '
        Me.lbKey.Text = "查詢字:"
        '
        'dat2
        '
        Me.dat2.Visible = False
        '
        'lbTo
        '
        Me.lbTo.Visible = False
        '
        'dat1
        '
        Me.dat1.Enabled = True
        Me.dat1.Visible = False
        '
        'chkDat
        '
        Me.chkDat.Checked = True
        Me.chkDat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDat.Enabled = False
        Me.chkDat.Location = New System.Drawing.Point(617, 4)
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
        Me.IconList.ImageStream = CType(resources.GetObject("IconList.ImageStream"), System.Windows.Forms.ImageListStreamer)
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
        Me.chkHide.Location = New System.Drawing.Point(5, 8)
        Me.chkHide.Name = "chkHide"
        Me.chkHide.Size = New System.Drawing.Size(54, 18)
        Me.chkHide.TabIndex = 103
        Me.chkHide.Text = "视图"
        Me.chkHide.UseVisualStyleBackColor = True
        Me.chkHide.Visible = False
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvData.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.tvData.ForeColor = System.Drawing.Color.Blue
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.ImageIndex = 0
        Me.tvData.ImageList = Me.IconList
        Me.tvData.Indent = 30
        Me.tvData.ItemHeight = 30
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.Size = New System.Drawing.Size(205, 487)
        Me.tvData.TabIndex = 6
        Me.tvData.Visible = False
        '
        'LevelUpDown
        '
        Me.LevelUpDown.Location = New System.Drawing.Point(515, 3)
        Me.LevelUpDown.Name = "LevelUpDown"
        Me.LevelUpDown.Size = New System.Drawing.Size(72, 23)
        Me.LevelUpDown.TabIndex = 108
        '
        'LevelLabel
        '
        Me.LevelLabel.AutoSize = True
        Me.LevelLabel.Location = New System.Drawing.Point(444, 7)
        Me.LevelLabel.Name = "LevelLabel"
        Me.LevelLabel.Size = New System.Drawing.Size(70, 14)
        Me.LevelLabel.TabIndex = 109
        Me.LevelLabel.Text = "科目级别:"
        '
        'SubjectCodeBox
        '
        Me.SubjectCodeBox.Location = New System.Drawing.Point(89, 28)
        Me.SubjectCodeBox.Name = "SubjectCodeBox"
        Me.SubjectCodeBox.Size = New System.Drawing.Size(78, 23)
        Me.SubjectCodeBox.TabIndex = 115
        Me.SubjectCodeBox.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "报销对象*"
        '
        'SubjectNameBox
        '
        Me.SubjectNameBox.Location = New System.Drawing.Point(89, 28)
        Me.SubjectNameBox.Name = "SubjectNameBox"
        Me.SubjectNameBox.ReadOnly = True
        Me.SubjectNameBox.Size = New System.Drawing.Size(174, 23)
        Me.SubjectNameBox.TabIndex = 116
        '
        'txtKMID
        '
        Me.txtKMID.Location = New System.Drawing.Point(294, 27)
        Me.txtKMID.Name = "txtKMID"
        Me.txtKMID.ReadOnly = True
        Me.txtKMID.Size = New System.Drawing.Size(16, 23)
        Me.txtKMID.TabIndex = 117
        Me.txtKMID.Text = "0"
        Me.txtKMID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKMID.Visible = False
        '
        'PayeeNameBox
        '
        Me.PayeeNameBox.Location = New System.Drawing.Point(89, 3)
        Me.PayeeNameBox.Name = "PayeeNameBox"
        Me.PayeeNameBox.ReadOnly = True
        Me.PayeeNameBox.Size = New System.Drawing.Size(174, 23)
        Me.PayeeNameBox.TabIndex = 120
        '
        'PayeeCodeBox
        '
        Me.PayeeCodeBox.Location = New System.Drawing.Point(89, 3)
        Me.PayeeCodeBox.Name = "PayeeCodeBox"
        Me.PayeeCodeBox.Size = New System.Drawing.Size(78, 23)
        Me.PayeeCodeBox.TabIndex = 119
        Me.PayeeCodeBox.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 118
        Me.Label1.Text = "预算科目*"
        '
        'txtKHID
        '
        Me.txtKHID.Location = New System.Drawing.Point(294, 3)
        Me.txtKHID.Name = "txtKHID"
        Me.txtKHID.ReadOnly = True
        Me.txtKHID.Size = New System.Drawing.Size(16, 23)
        Me.txtKHID.TabIndex = 121
        Me.txtKHID.Text = "0"
        Me.txtKHID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtKHID.Visible = False
        '
        'PeriodStartCombo
        '
        Me.PeriodStartCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PeriodStartCombo.FormattingEnabled = True
        Me.PeriodStartCombo.Location = New System.Drawing.Point(669, 3)
        Me.PeriodStartCombo.Name = "PeriodStartCombo"
        Me.PeriodStartCombo.Size = New System.Drawing.Size(131, 22)
        Me.PeriodStartCombo.TabIndex = 122
        '
        'PeriodEndCombo
        '
        Me.PeriodEndCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PeriodEndCombo.FormattingEnabled = True
        Me.PeriodEndCombo.Location = New System.Drawing.Point(799, 3)
        Me.PeriodEndCombo.Name = "PeriodEndCombo"
        Me.PeriodEndCombo.Size = New System.Drawing.Size(51, 22)
        Me.PeriodEndCombo.TabIndex = 123
        Me.PeriodEndCombo.Visible = False
        '
        'PickSubjectButton
        '
        Me.PickSubjectButton.Location = New System.Drawing.Point(265, 3)
        Me.PickSubjectButton.Name = "PickSubjectButton"
        Me.PickSubjectButton.Size = New System.Drawing.Size(85, 23)
        Me.PickSubjectButton.TabIndex = 124
        Me.PickSubjectButton.Text = "选择科目"
        Me.PickSubjectButton.UseVisualStyleBackColor = True
        '
        'PickPayeeButton
        '
        Me.PickPayeeButton.Location = New System.Drawing.Point(265, 27)
        Me.PickPayeeButton.Name = "PickPayeeButton"
        Me.PickPayeeButton.Size = New System.Drawing.Size(85, 23)
        Me.PickPayeeButton.TabIndex = 125
        Me.PickPayeeButton.Text = "选择对象"
        Me.PickPayeeButton.UseVisualStyleBackColor = True
        '
        'RestrictLabel
        '
        Me.RestrictLabel.AutoSize = True
        Me.RestrictLabel.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RestrictLabel.ForeColor = System.Drawing.Color.Red
        Me.RestrictLabel.Location = New System.Drawing.Point(355, 11)
        Me.RestrictLabel.Name = "RestrictLabel"
        Me.RestrictLabel.Size = New System.Drawing.Size(111, 33)
        Me.RestrictLabel.TabIndex = 126
        Me.RestrictLabel.Text = "仅限于"
        Me.RestrictLabel.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(7, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(931, 14)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "操作步骤：1、点击选择[预算科目]或[报销对象]；2、点击选择[期间]；3、点击[查询]按钮显示结果。 取消选择可在点击选择按钮后点击[取消选择]"
        '
        'BudgetDetailForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(970, 550)
        Me.Name = "BudgetDetailForm"
        Me.tcMain.ResumeLayout(False)
        Me.tabPage1.ResumeLayout(False)
        Me.pnlShowClient.ResumeLayout(False)
        Me.pnlBottomts.ResumeLayout(False)
        Me.pnlBottomts.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LevelUpDown, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents LevelLabel As System.Windows.Forms.Label
    Friend WithEvents LevelUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SubjectNameBox As System.Windows.Forms.TextBox
    Friend WithEvents SubjectCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKMID As System.Windows.Forms.TextBox
    Friend WithEvents PayeeNameBox As System.Windows.Forms.TextBox
    Friend WithEvents PayeeCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKHID As System.Windows.Forms.TextBox
    Friend WithEvents PeriodEndCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PeriodStartCombo As System.Windows.Forms.ComboBox
    Friend WithEvents PickPayeeButton As System.Windows.Forms.Button
    Friend WithEvents PickSubjectButton As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RestrictLabel As System.Windows.Forms.Label
End Class
