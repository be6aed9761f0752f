<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmType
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmType))
        Me.pnlToolBar = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.BHDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colKind = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVAL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MEMODataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SHOW = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EXP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DsLibrary1 = New RALBETRA.dsLibrary()
        Me.selcommandMain = New SqlOleDb.OleDbCommand()
        Me.inscommandMain = New SqlOleDb.OleDbCommand()
        Me.upcommandMain = New SqlOleDb.OleDbCommand()
        Me.delcommandMain = New SqlOleDb.OleDbCommand()
        Me.adtMain = New SqlOleDb.OleDbDataAdapter()
        Me.pnlToolBar.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsLibrary1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlToolBar
        '
        Me.pnlToolBar.BackColor = System.Drawing.Color.Transparent
        Me.pnlToolBar.BackgroundImage = CType(resources.GetObject("pnlToolBar.BackgroundImage"), System.Drawing.Image)
        Me.pnlToolBar.CausesValidation = False
        Me.pnlToolBar.Controls.Add(Me.btnClose)
        Me.pnlToolBar.Controls.Add(Me.Button2)
        Me.pnlToolBar.Controls.Add(Me.Button1)
        Me.pnlToolBar.Controls.Add(Me.btnAdd)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(710, 59)
        Me.pnlToolBar.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(350, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(118, 57)
        Me.btnClose.TabIndex = 4
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "關閉&Esc"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(233, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(118, 57)
        Me.Button2.TabIndex = 3
        Me.Button2.TabStop = False
        Me.Button2.Text = "刪除行&D"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(117, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 57)
        Me.Button1.TabIndex = 2
        Me.Button1.TabStop = False
        Me.Button1.Text = "存儲&S"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(0, 1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(118, 57)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "新增行&C"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label1)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlBottom.Location = New System.Drawing.Point(0, 380)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(710, 35)
        Me.pnlBottom.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(13, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(580, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "操作提醒:[编号]栏位可以依据表格中的最后号码顺序递增,修改后需要点击[存储]按钮"
        '
        'dgvData
        '
        Me.dgvData.AutoGenerateColumns = False
        Me.dgvData.BackgroundColor = System.Drawing.SystemColors.HighlightText
        Me.dgvData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BHDataGridViewTextBoxColumn, Me.colKind, Me.colVAL, Me.MEMODataGridViewTextBoxColumn, Me.SHOW, Me.EXP})
        Me.dgvData.DataMember = "TBSYSTYP"
        Me.dgvData.DataSource = Me.DsLibrary1
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(0, 59)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.RowTemplate.Height = 23
        Me.dgvData.Size = New System.Drawing.Size(710, 321)
        Me.dgvData.TabIndex = 4
        '
        'BHDataGridViewTextBoxColumn
        '
        Me.BHDataGridViewTextBoxColumn.DataPropertyName = "BH"
        Me.BHDataGridViewTextBoxColumn.Frozen = True
        Me.BHDataGridViewTextBoxColumn.HeaderText = "编号"
        Me.BHDataGridViewTextBoxColumn.Name = "BHDataGridViewTextBoxColumn"
        Me.BHDataGridViewTextBoxColumn.Width = 80
        '
        'colKind
        '
        Me.colKind.DataPropertyName = "KIND"
        Me.colKind.Frozen = True
        Me.colKind.HeaderText = "大分类"
        Me.colKind.Name = "colKind"
        '
        'colVAL
        '
        Me.colVAL.DataPropertyName = "VAL"
        Me.colVAL.Frozen = True
        Me.colVAL.HeaderText = "小分类"
        Me.colVAL.Name = "colVAL"
        Me.colVAL.Width = 120
        '
        'MEMODataGridViewTextBoxColumn
        '
        Me.MEMODataGridViewTextBoxColumn.DataPropertyName = "MEMO"
        Me.MEMODataGridViewTextBoxColumn.Frozen = True
        Me.MEMODataGridViewTextBoxColumn.HeaderText = "备注"
        Me.MEMODataGridViewTextBoxColumn.Name = "MEMODataGridViewTextBoxColumn"
        Me.MEMODataGridViewTextBoxColumn.Width = 150
        '
        'SHOW
        '
        Me.SHOW.DataPropertyName = "SHOW"
        Me.SHOW.Frozen = True
        Me.SHOW.HeaderText = "扩展1"
        Me.SHOW.Name = "SHOW"
        '
        'EXP
        '
        Me.EXP.DataPropertyName = "EXP"
        Me.EXP.Frozen = True
        Me.EXP.HeaderText = "扩展2"
        Me.EXP.Name = "EXP"
        '
        'DsLibrary1
        '
        Me.DsLibrary1.DataSetName = "dsLibrary"
        Me.DsLibrary1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'selcommandMain
        '
        Me.selcommandMain.CommandText = "SELECT EXP,BH, KIND, VAL, MEMO, SHOW" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM TBSYSTYP"
        Me.selcommandMain.CommandTimeout = 0
        '
        'inscommandMain
        '
        Me.inscommandMain.CommandText = "INSERT INTO TBSYSTYP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      (SHOW, KIND, VAL, MEMO, BH, EXP)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES     (?,?,?,?,?,?)"
        Me.inscommandMain.CommandTimeout = 0
        Me.inscommandMain.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SHOW", SqlOleDb.OleDbType.LongVarWChar, 60, "SHOW"), New SqlOleDb.OleDbParameter("KIND", SqlOleDb.OleDbType.LongVarWChar, 30, "KIND"), New SqlOleDb.OleDbParameter("VAL", SqlOleDb.OleDbType.LongVarWChar, 50, "VAL"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 60, "MEMO"), New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.VarChar, 20, "BH"), New SqlOleDb.OleDbParameter("EXP", SqlOleDb.OleDbType.LongVarWChar, 60, "EXP")})
        '
        'upcommandMain
        '
        Me.upcommandMain.CommandText = "UPDATE    TBSYSTYP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET              BH = ?, SHOW = ?, KIND = ?, VAL = ?, MEMO = ?, EXP = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (BH = ?)"
        Me.upcommandMain.CommandTimeout = 0
        Me.upcommandMain.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.VarChar, 20, "BH"), New SqlOleDb.OleDbParameter("SHOW", SqlOleDb.OleDbType.LongVarWChar, 60, "SHOW"), New SqlOleDb.OleDbParameter("KIND", SqlOleDb.OleDbType.LongVarWChar, 30, "KIND"), New SqlOleDb.OleDbParameter("VAL", SqlOleDb.OleDbType.LongVarWChar, 50, "VAL"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 60, "MEMO"), New SqlOleDb.OleDbParameter("EXP", SqlOleDb.OleDbType.LongVarWChar, 60, "EXP"), New SqlOleDb.OleDbParameter("Original_BH", SqlOleDb.OleDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'delcommandMain
        '
        Me.delcommandMain.CommandText = "DELETE FROM TBSYSTYP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (BH = ?)"
        Me.delcommandMain.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BH", System.Data.DataRowVersion.Original, Nothing)})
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
        'ufrmType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(710, 415)
        Me.Controls.Add(Me.dgvData)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlToolBar)
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximizeBox = False
        Me.Name = "ufrmType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsLibrary1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Private WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Private WithEvents DsLibrary1 As RALBETRA.dsLibrary
    Private WithEvents selcommandMain As SqlOleDb.OleDbCommand
    Private WithEvents inscommandMain As SqlOleDb.OleDbCommand
    Private WithEvents upcommandMain As SqlOleDb.OleDbCommand
    Private WithEvents delcommandMain As SqlOleDb.OleDbCommand
    Friend WithEvents BHDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colKind As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVAL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MEMODataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SHOW As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EXP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
