<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmShowtip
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
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmShowtip))
		Me.pnlTop = New System.Windows.Forms.Panel()
		Me.Button1 = New System.Windows.Forms.Button()
		Me.txtKey = New System.Windows.Forms.TextBox()
		Me.lbFind = New System.Windows.Forms.Label()
		Me.pnlClient = New System.Windows.Forms.Panel()
		Me.dgvData = New System.Windows.Forms.DataGridView()
		Me.DsMain = New System.Data.DataSet()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.chkAllNo = New System.Windows.Forms.RadioButton()
		Me.Checkbox1 = New System.Windows.Forms.RadioButton()
		Me.chkAll = New System.Windows.Forms.RadioButton()
		Me.btnCanc = New System.Windows.Forms.Button()
		Me.btnImp = New System.Windows.Forms.Button()
		Me.adtMain = New SqlOleDb.OleDbDataAdapter()
		Me.delcommandMain = New SqlOleDb.OleDbCommand()
		Me.inscommandMain = New SqlOleDb.OleDbCommand()
		Me.selcommandMain = New SqlOleDb.OleDbCommand()
		Me.upcommandMain = New SqlOleDb.OleDbCommand()
		Me.bsMain = New System.Windows.Forms.BindingSource(Me.components)
		Me.pnlTop.SuspendLayout()
		Me.pnlClient.SuspendLayout()
		CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		CType(Me.bsMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'pnlTop
		'
		Me.pnlTop.Controls.Add(Me.Button1)
		Me.pnlTop.Controls.Add(Me.txtKey)
		Me.pnlTop.Controls.Add(Me.lbFind)
		Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.pnlTop.Location = New System.Drawing.Point(0, 0)
		Me.pnlTop.Name = "pnlTop"
		Me.pnlTop.Size = New System.Drawing.Size(698, 32)
		Me.pnlTop.TabIndex = 0
		Me.pnlTop.Visible = False
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(599, 3)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(61, 26)
		Me.Button1.TabIndex = 2
		Me.Button1.Text = "过滤"
		Me.Button1.UseVisualStyleBackColor = True
		'
		'txtKey
		'
		Me.txtKey.Location = New System.Drawing.Point(447, 5)
		Me.txtKey.Name = "txtKey"
		Me.txtKey.Size = New System.Drawing.Size(146, 23)
		Me.txtKey.TabIndex = 1
		'
		'lbFind
		'
		Me.lbFind.AutoSize = True
		Me.lbFind.Location = New System.Drawing.Point(385, 9)
		Me.lbFind.Name = "lbFind"
		Me.lbFind.Size = New System.Drawing.Size(56, 14)
		Me.lbFind.TabIndex = 0
		Me.lbFind.Text = "查询字:"
		'
		'pnlClient
		'
		Me.pnlClient.Controls.Add(Me.dgvData)
		Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlClient.Location = New System.Drawing.Point(0, 32)
		Me.pnlClient.Name = "pnlClient"
		Me.pnlClient.Size = New System.Drawing.Size(698, 331)
		Me.pnlClient.TabIndex = 1
		'
		'dgvData
		'
		Me.dgvData.AllowUserToAddRows = False
		Me.dgvData.AllowUserToDeleteRows = False
		Me.dgvData.AutoGenerateColumns = False
		Me.dgvData.BackgroundColor = System.Drawing.Color.White
		Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgvData.DataSource = Me.DsMain
		Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgvData.Location = New System.Drawing.Point(0, 0)
		Me.dgvData.Name = "dgvData"
		Me.dgvData.RowTemplate.Height = 23
		Me.dgvData.Size = New System.Drawing.Size(698, 331)
		Me.dgvData.TabIndex = 0
		'
		'DsMain
		'
		Me.DsMain.DataSetName = "dsMain"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.chkAllNo)
		Me.Panel1.Controls.Add(Me.Checkbox1)
		Me.Panel1.Controls.Add(Me.chkAll)
		Me.Panel1.Controls.Add(Me.btnCanc)
		Me.Panel1.Controls.Add(Me.btnImp)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Panel1.Location = New System.Drawing.Point(0, 363)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(698, 38)
		Me.Panel1.TabIndex = 2
		Me.Panel1.Visible = False
		'
		'chkAllNo
		'
		Me.chkAllNo.AutoSize = True
		Me.chkAllNo.Location = New System.Drawing.Point(154, 10)
		Me.chkAllNo.Name = "chkAllNo"
		Me.chkAllNo.Size = New System.Drawing.Size(53, 18)
		Me.chkAllNo.TabIndex = 7
		Me.chkAllNo.TabStop = True
		Me.chkAllNo.Text = "反选"
		Me.chkAllNo.UseVisualStyleBackColor = True
		'
		'Checkbox1
		'
		Me.Checkbox1.AutoSize = True
		Me.Checkbox1.Location = New System.Drawing.Point(20, 10)
		Me.Checkbox1.Name = "Checkbox1"
		Me.Checkbox1.Size = New System.Drawing.Size(67, 18)
		Me.Checkbox1.TabIndex = 6
		Me.Checkbox1.TabStop = True
		Me.Checkbox1.Text = "自定义"
		Me.Checkbox1.UseVisualStyleBackColor = True
		'
		'chkAll
		'
		Me.chkAll.AutoSize = True
		Me.chkAll.Location = New System.Drawing.Point(93, 10)
		Me.chkAll.Name = "chkAll"
		Me.chkAll.Size = New System.Drawing.Size(53, 18)
		Me.chkAll.TabIndex = 5
		Me.chkAll.TabStop = True
		Me.chkAll.Text = "全选"
		Me.chkAll.UseVisualStyleBackColor = True
		'
		'btnCanc
		'
		Me.btnCanc.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCanc.Location = New System.Drawing.Point(508, 6)
		Me.btnCanc.Name = "btnCanc"
		Me.btnCanc.Size = New System.Drawing.Size(91, 26)
		Me.btnCanc.TabIndex = 1
		Me.btnCanc.Text = "取消选择"
		Me.btnCanc.UseVisualStyleBackColor = True
		'
		'btnImp
		'
		Me.btnImp.Location = New System.Drawing.Point(411, 6)
		Me.btnImp.Name = "btnImp"
		Me.btnImp.Size = New System.Drawing.Size(91, 26)
		Me.btnImp.TabIndex = 0
		Me.btnImp.Text = "确认选择"
		Me.btnImp.UseVisualStyleBackColor = True
		'
		'adtMain
		'
		Me.adtMain.DeleteCommand = Me.delcommandMain
		Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
		Me.adtMain.InsertCommand = Me.inscommandMain
		Me.adtMain.SelectCommand = Me.selcommandMain
		Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
		Me.adtMain.UpdateCommand = Me.upcommandMain
		'
		'delcommandMain
		'
		Me.delcommandMain.CommandTimeout = 0
		Me.delcommandMain.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.[BigInt], 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
		'
		'upcommandMain
		'
		Me.upcommandMain.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("客戶編號", SqlOleDb.OleDbType.[Char], 16, "客戶編號"), New SqlOleDb.OleDbParameter("客戶代號", SqlOleDb.OleDbType.[Char], 4, "客戶代號"), New SqlOleDb.OleDbParameter("內部計劃", SqlOleDb.OleDbType.[Boolean], 1, "內部計劃"), New SqlOleDb.OleDbParameter("國外", SqlOleDb.OleDbType.[Boolean], 1, "國外"), New SqlOleDb.OleDbParameter("客戶簡稱", SqlOleDb.OleDbType.WChar, 40, "客戶簡稱"), New SqlOleDb.OleDbParameter("客戶全稱", SqlOleDb.OleDbType.WChar, 40, "客戶全稱"), New SqlOleDb.OleDbParameter("客戶英名", SqlOleDb.OleDbType.[Char], 40, "客戶英名"), New SqlOleDb.OleDbParameter("統一編號", SqlOleDb.OleDbType.[Char], 20, "統一編號"), New SqlOleDb.OleDbParameter("聯絡人", SqlOleDb.OleDbType.WChar, 20, "聯絡人"), New SqlOleDb.OleDbParameter("電話", SqlOleDb.OleDbType.[Char], 20, "電話"), New SqlOleDb.OleDbParameter("財務聯絡人", SqlOleDb.OleDbType.WChar, 20, "財務聯絡人"), New SqlOleDb.OleDbParameter("財務電話", SqlOleDb.OleDbType.[Char], 20, "財務電話"), New SqlOleDb.OleDbParameter("傳真", SqlOleDb.OleDbType.[Char], 20, "傳真"), New SqlOleDb.OleDbParameter("公司地址", SqlOleDb.OleDbType.WChar, 70, "公司地址"), New SqlOleDb.OleDbParameter("送貨地址", SqlOleDb.OleDbType.WChar, 70, "送貨地址"), New SqlOleDb.OleDbParameter("開始日期", SqlOleDb.OleDbType.DBTimeStamp, 8, "開始日期"), New SqlOleDb.OleDbParameter("SR", SqlOleDb.OleDbType.[Char], 6, "SR"), New SqlOleDb.OleDbParameter("理貨組", SqlOleDb.OleDbType.[Char], 1, "理貨組"), New SqlOleDb.OleDbParameter("單價金額", SqlOleDb.OleDbType.[Boolean], 1, "單價金額"), New SqlOleDb.OleDbParameter("條碼加名", SqlOleDb.OleDbType.[Boolean], 1, "條碼加名"), New SqlOleDb.OleDbParameter("幣別", SqlOleDb.OleDbType.[Char], 4, "幣別"), New SqlOleDb.OleDbParameter("變更瓦數", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "變更瓦數"), New SqlOleDb.OleDbParameter("稅率", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(2, Byte), "稅率", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("每月結帳日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "每月結帳日"), New SqlOleDb.OleDbParameter("次月對帳日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "次月對帳日"), New SqlOleDb.OleDbParameter("支付日", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "支付日"), New SqlOleDb.OleDbParameter("次月", SqlOleDb.OleDbType.[Boolean], 1, "次月"), New SqlOleDb.OleDbParameter("期票", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "期票"), New SqlOleDb.OleDbParameter("天", SqlOleDb.OleDbType.UnsignedTinyInt, 1, "天"), New SqlOleDb.OleDbParameter("負責人", SqlOleDb.OleDbType.WChar, 20, "負責人"), New SqlOleDb.OleDbParameter("信用額度", SqlOleDb.OleDbType.Currency, 8, "信用額度"), New SqlOleDb.OleDbParameter("備註欄", SqlOleDb.OleDbType.WChar, 1073741823, "備註欄"), New SqlOleDb.OleDbParameter("允許出貨", SqlOleDb.OleDbType.[Boolean], 1, "允許出貨"), New SqlOleDb.OleDbParameter("客戶類別", SqlOleDb.OleDbType.WChar, 20, "客戶類別"), New SqlOleDb.OleDbParameter("助理名稱", SqlOleDb.OleDbType.WChar, 30, "助理名稱"), New SqlOleDb.OleDbParameter("助理工號", SqlOleDb.OleDbType.WChar, 10, "助理工號"), New SqlOleDb.OleDbParameter("SR名稱", SqlOleDb.OleDbType.WChar, 30, "SR名稱"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.[BigInt], 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
		'
		'bsMain
		'
		Me.bsMain.DataSource = Me.DsMain
		Me.bsMain.Filter = ""
		Me.bsMain.Position = 0
		'
		'ufrmShowtip
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.CancelButton = Me.btnCanc
		Me.ClientSize = New System.Drawing.Size(698, 401)
		Me.Controls.Add(Me.pnlClient)
		Me.Controls.Add(Me.pnlTop)
		Me.Controls.Add(Me.Panel1)
		Me.ForeColor = System.Drawing.Color.Black
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ufrmShowtip"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "[选择对象]"
		Me.pnlTop.ResumeLayout(False)
		Me.pnlTop.PerformLayout()
		Me.pnlClient.ResumeLayout(False)
		CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		CType(Me.bsMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents pnlTop As System.Windows.Forms.Panel
	Friend WithEvents pnlClient As System.Windows.Forms.Panel
	Friend WithEvents dgvData As System.Windows.Forms.DataGridView
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents DsMain As System.Data.DataSet
	Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
	Friend WithEvents delcommandMain As SqlOleDb.OleDbCommand
	Friend WithEvents inscommandMain As SqlOleDb.OleDbCommand
	Friend WithEvents selcommandMain As SqlOleDb.OleDbCommand
	Friend WithEvents upcommandMain As SqlOleDb.OleDbCommand
	Friend WithEvents btnCanc As System.Windows.Forms.Button
	Friend WithEvents btnImp As System.Windows.Forms.Button
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Friend WithEvents txtKey As System.Windows.Forms.TextBox
	Friend WithEvents lbFind As System.Windows.Forms.Label
	Friend WithEvents bsMain As System.Windows.Forms.BindingSource
	Friend WithEvents chkAllNo As System.Windows.Forms.RadioButton
	Friend WithEvents Checkbox1 As System.Windows.Forms.RadioButton
	Friend WithEvents chkAll As System.Windows.Forms.RadioButton
End Class
