<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmMore
    Inherits RALBETRA.ufrmTabOne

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
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"全部", " 0"}, -1)
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1月", "1"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"2月", "2"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3月", "3"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"4月", "4"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"5月", "5"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"6月", "6"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"7月", "7"}, -1)
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"8月", "8"}, -1)
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"9月", "9"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"10月", "10"}, -1)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"11月", "11"}, -1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"12月", "12"}, -1)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmMore))
        Me.pnlDet = New System.Windows.Forms.Panel
        Me.pnlDetmid = New System.Windows.Forms.Panel
        Me.tabEdit = New System.Windows.Forms.TabControl
        Me.tabMain = New System.Windows.Forms.TabPage
        Me.pnlDetbottom = New System.Windows.Forms.Panel
        Me.pnlDettop = New System.Windows.Forms.Panel
        Me.lbBH = New System.Windows.Forms.Label
        Me.txtBH = New System.Windows.Forms.TextBox
        Me.DsMain = New RALBETRA.dsLibrary
        Me.adtMain = New SqlOleDb.OleDbDataAdapter
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.tabDetfind = New System.Windows.Forms.TabPage
        Me.pnlDetlook2 = New System.Windows.Forms.Panel
        Me.rmvDetail = New RALBETRA.ufrmRepOne.RowMergeView
        Me.pnlYue = New System.Windows.Forms.Panel
        Me.lvMonth = New System.Windows.Forms.ListView
        Me.col1 = New System.Windows.Forms.ColumnHeader
        Me.col2 = New System.Windows.Forms.ColumnHeader
        Me.cmbYear = New System.Windows.Forms.ComboBox
        Me.pnlDetlook1 = New System.Windows.Forms.Panel
        Me.chkYue = New System.Windows.Forms.CheckBox
        Me.DatDetCx2 = New System.Windows.Forms.DateTimePicker
        Me.DatDetCx1 = New System.Windows.Forms.DateTimePicker
        Me.chkAutof = New System.Windows.Forms.CheckBox
        Me.btnDetAdv = New System.Windows.Forms.Button
        Me.btnDetFind = New System.Windows.Forms.Button
        Me.txtFINDWORD = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkDatCX = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlDetlook3 = New System.Windows.Forms.Panel
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlDet.SuspendLayout()
        Me.pnlDetmid.SuspendLayout()
        Me.tabEdit.SuspendLayout()
        Me.pnlDettop.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetfind.SuspendLayout()
        Me.pnlDetlook2.SuspendLayout()
        CType(Me.rmvDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlYue.SuspendLayout()
        Me.pnlDetlook1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tabDetfind)
        Me.tcMain.Size = New System.Drawing.Size(479, 252)
        Me.tcMain.Controls.SetChildIndex(Me.tabDetfind, 0)
        Me.tcMain.Controls.SetChildIndex(Me.TabPage2, 0)
        Me.tcMain.Controls.SetChildIndex(Me.tabPage1, 0)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlDet)
        Me.TabPage2.Size = New System.Drawing.Size(898, 280)
        Me.TabPage2.Controls.SetChildIndex(Me.pnlDet, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.lbSysbh, 0)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(471, 220)
        Me.tabPage1.Text = "瀏覽面板"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.Label33)
        Me.pnlBottom.Controls.Add(Me.Label34)
        Me.pnlBottom.Size = New System.Drawing.Size(465, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label34, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.Label33, 0)
        '
        'lbKey
        '
        Me.lbKey.Text = "查詢字:"
        '
        'chkFormat
        '
        Me.chkFormat.Text = "自動適應行高列寬"
        '
        'pnlDet
        '
        Me.pnlDet.Controls.Add(Me.pnlDetmid)
        Me.pnlDet.Controls.Add(Me.pnlDetbottom)
        Me.pnlDet.Controls.Add(Me.pnlDettop)
        Me.pnlDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDet.Location = New System.Drawing.Point(3, 55)
        Me.pnlDet.Name = "pnlDet"
        Me.pnlDet.Size = New System.Drawing.Size(1014, 163)
        Me.pnlDet.TabIndex = 3
        '
        'pnlDetmid
        '
        Me.pnlDetmid.Controls.Add(Me.tabEdit)
        Me.pnlDetmid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetmid.Location = New System.Drawing.Point(0, 115)
        Me.pnlDetmid.Name = "pnlDetmid"
        Me.pnlDetmid.Size = New System.Drawing.Size(1014, 0)
        Me.pnlDetmid.TabIndex = 2
        '
        'tabEdit
        '
        Me.tabEdit.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabEdit.Controls.Add(Me.tabMain)
        Me.tabEdit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabEdit.ItemSize = New System.Drawing.Size(80, 20)
        Me.tabEdit.Location = New System.Drawing.Point(0, 0)
        Me.tabEdit.Name = "tabEdit"
        Me.tabEdit.SelectedIndex = 0
        Me.tabEdit.Size = New System.Drawing.Size(1014, 0)
        Me.tabEdit.TabIndex = 0
        '
        'tabMain
        '
        Me.tabMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tabMain.Location = New System.Drawing.Point(4, 4)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(1006, 0)
        Me.tabMain.TabIndex = 0
        Me.tabMain.UseVisualStyleBackColor = True
        '
        'pnlDetbottom
        '
        Me.pnlDetbottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDetbottom.Location = New System.Drawing.Point(0, 95)
        Me.pnlDetbottom.Name = "pnlDetbottom"
        Me.pnlDetbottom.Size = New System.Drawing.Size(1014, 68)
        Me.pnlDetbottom.TabIndex = 1
        '
        'pnlDettop
        '
        Me.pnlDettop.Controls.Add(Me.lbBH)
        Me.pnlDettop.Controls.Add(Me.txtBH)
        Me.pnlDettop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDettop.Location = New System.Drawing.Point(0, 0)
        Me.pnlDettop.Name = "pnlDettop"
        Me.pnlDettop.Size = New System.Drawing.Size(1014, 115)
        Me.pnlDettop.TabIndex = 0
        '
        'lbBH
        '
        Me.lbBH.AutoSize = True
        Me.lbBH.Location = New System.Drawing.Point(17, 11)
        Me.lbBH.Name = "lbBH"
        Me.lbBH.Size = New System.Drawing.Size(42, 14)
        Me.lbBH.TabIndex = 52
        Me.lbBH.Text = "编号:"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(65, 7)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(174, 23)
        Me.txtBH.TabIndex = 51
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'adtMain
        '
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label33.Location = New System.Drawing.Point(43, 12)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(35, 14)
        Me.Label33.TabIndex = 81
        Me.Label33.Text = "已审"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Khaki
        Me.Label34.Location = New System.Drawing.Point(11, 11)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(26, 15)
        Me.Label34.TabIndex = 80
        '
        'tabDetfind
        '
        Me.tabDetfind.Controls.Add(Me.pnlDetlook2)
        Me.tabDetfind.Controls.Add(Me.pnlDetlook1)
        Me.tabDetfind.Controls.Add(Me.pnlDetlook3)
        Me.tabDetfind.Location = New System.Drawing.Point(4, 28)
        Me.tabDetfind.Name = "tabDetfind"
        Me.tabDetfind.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDetfind.Size = New System.Drawing.Size(898, 280)
        Me.tabDetfind.TabIndex = 2
        Me.tabDetfind.Text = "明细面板"
        Me.tabDetfind.UseVisualStyleBackColor = True
        '
        'pnlDetlook2
        '
        Me.pnlDetlook2.Controls.Add(Me.rmvDetail)
        Me.pnlDetlook2.Controls.Add(Me.pnlYue)
        Me.pnlDetlook2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDetlook2.Location = New System.Drawing.Point(3, 66)
        Me.pnlDetlook2.Name = "pnlDetlook2"
        Me.pnlDetlook2.Size = New System.Drawing.Size(892, 147)
        Me.pnlDetlook2.TabIndex = 2
        '
        'rmvDetail
        '
        Me.rmvDetail.AllowUserToAddRows = False
        Me.rmvDetail.AllowUserToOrderColumns = True
        Me.rmvDetail.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.rmvDetail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rmvDetail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.rmvDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rmvDetail.isMergeModel = False
        Me.rmvDetail.Location = New System.Drawing.Point(77, 0)
        Me.rmvDetail.MergeColumnNames = CType(resources.GetObject("rmvDetail.MergeColumnNames"), System.Collections.Generic.List(Of String))
        Me.rmvDetail.Name = "rmvDetail"
        Me.rmvDetail.RowTemplate.Height = 23
        Me.rmvDetail.ShowCellToolTips = False
        Me.rmvDetail.Size = New System.Drawing.Size(815, 147)
        Me.rmvDetail.TabIndex = 3
        '
        'pnlYue
        '
        Me.pnlYue.Controls.Add(Me.lvMonth)
        Me.pnlYue.Controls.Add(Me.cmbYear)
        Me.pnlYue.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlYue.Location = New System.Drawing.Point(0, 0)
        Me.pnlYue.Name = "pnlYue"
        Me.pnlYue.Size = New System.Drawing.Size(77, 147)
        Me.pnlYue.TabIndex = 4
        '
        'lvMonth
        '
        Me.lvMonth.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2})
        Me.lvMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMonth.FullRowSelect = True
        Me.lvMonth.GridLines = True
        Me.lvMonth.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem7, ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13})
        Me.lvMonth.Location = New System.Drawing.Point(0, 0)
        Me.lvMonth.Name = "lvMonth"
        Me.lvMonth.Size = New System.Drawing.Size(77, 125)
        Me.lvMonth.TabIndex = 6
        Me.lvMonth.UseCompatibleStateImageBehavior = False
        Me.lvMonth.View = System.Windows.Forms.View.Details
        '
        'col1
        '
        Me.col1.Text = "月份"
        Me.col1.Width = 57
        '
        'col2
        '
        Me.col2.Text = "Month"
        Me.col2.Width = 0
        '
        'cmbYear
        '
        Me.cmbYear.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmbYear.FormattingEnabled = True
        Me.cmbYear.Location = New System.Drawing.Point(0, 125)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(77, 22)
        Me.cmbYear.TabIndex = 7
        '
        'pnlDetlook1
        '
        Me.pnlDetlook1.Controls.Add(Me.chkYue)
        Me.pnlDetlook1.Controls.Add(Me.DatDetCx2)
        Me.pnlDetlook1.Controls.Add(Me.DatDetCx1)
        Me.pnlDetlook1.Controls.Add(Me.chkAutof)
        Me.pnlDetlook1.Controls.Add(Me.btnDetAdv)
        Me.pnlDetlook1.Controls.Add(Me.btnDetFind)
        Me.pnlDetlook1.Controls.Add(Me.txtFINDWORD)
        Me.pnlDetlook1.Controls.Add(Me.Label2)
        Me.pnlDetlook1.Controls.Add(Me.chkDatCX)
        Me.pnlDetlook1.Controls.Add(Me.Label1)
        Me.pnlDetlook1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDetlook1.Location = New System.Drawing.Point(3, 3)
        Me.pnlDetlook1.Name = "pnlDetlook1"
        Me.pnlDetlook1.Size = New System.Drawing.Size(892, 63)
        Me.pnlDetlook1.TabIndex = 1
        '
        'chkYue
        '
        Me.chkYue.AutoSize = True
        Me.chkYue.Checked = True
        Me.chkYue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYue.Location = New System.Drawing.Point(8, 39)
        Me.chkYue.Name = "chkYue"
        Me.chkYue.Size = New System.Drawing.Size(72, 16)
        Me.chkYue.TabIndex = 11
        Me.chkYue.Text = "月份列表"
        Me.chkYue.UseVisualStyleBackColor = True
        '
        'DatDetCx2
        '
        Me.DatDetCx2.Enabled = False
        Me.DatDetCx2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DatDetCx2.Location = New System.Drawing.Point(670, 8)
        Me.DatDetCx2.Name = "DatDetCx2"
        Me.DatDetCx2.Size = New System.Drawing.Size(99, 23)
        Me.DatDetCx2.TabIndex = 10
        Me.DatDetCx2.Value = New Date(2010, 8, 9, 0, 0, 0, 0)
        '
        'DatDetCx1
        '
        Me.DatDetCx1.CustomFormat = "yyyy-MM-dd"
        Me.DatDetCx1.Enabled = False
        Me.DatDetCx1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DatDetCx1.Location = New System.Drawing.Point(541, 8)
        Me.DatDetCx1.Name = "DatDetCx1"
        Me.DatDetCx1.Size = New System.Drawing.Size(99, 23)
        Me.DatDetCx1.TabIndex = 9
        Me.DatDetCx1.Value = New Date(2010, 8, 9, 0, 0, 0, 0)
        '
        'chkAutof
        '
        Me.chkAutof.AutoSize = True
        Me.chkAutof.Checked = True
        Me.chkAutof.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutof.Location = New System.Drawing.Point(680, 38)
        Me.chkAutof.Name = "chkAutof"
        Me.chkAutof.Size = New System.Drawing.Size(96, 16)
        Me.chkAutof.TabIndex = 8
        Me.chkAutof.Text = "自动列宽模式"
        Me.chkAutof.UseVisualStyleBackColor = True
        '
        'btnDetAdv
        '
        Me.btnDetAdv.Location = New System.Drawing.Point(858, 11)
        Me.btnDetAdv.Name = "btnDetAdv"
        Me.btnDetAdv.Size = New System.Drawing.Size(64, 44)
        Me.btnDetAdv.TabIndex = 7
        Me.btnDetAdv.Text = "高级 &A"
        Me.btnDetAdv.UseVisualStyleBackColor = True
        '
        'btnDetFind
        '
        Me.btnDetFind.Location = New System.Drawing.Point(796, 11)
        Me.btnDetFind.Name = "btnDetFind"
        Me.btnDetFind.Size = New System.Drawing.Size(64, 44)
        Me.btnDetFind.TabIndex = 6
        Me.btnDetFind.Text = "查询 &F"
        Me.btnDetFind.UseVisualStyleBackColor = True
        '
        'txtFINDWORD
        '
        Me.txtFINDWORD.Location = New System.Drawing.Point(541, 34)
        Me.txtFINDWORD.Name = "txtFINDWORD"
        Me.txtFINDWORD.Size = New System.Drawing.Size(135, 23)
        Me.txtFINDWORD.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(482, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "查询字:"
        '
        'chkDatCX
        '
        Me.chkDatCX.AutoSize = True
        Me.chkDatCX.Checked = True
        Me.chkDatCX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDatCX.Location = New System.Drawing.Point(481, 11)
        Me.chkDatCX.Name = "chkDatCX"
        Me.chkDatCX.Size = New System.Drawing.Size(54, 16)
        Me.chkDatCX.TabIndex = 1
        Me.chkDatCX.Text = "日期:"
        Me.chkDatCX.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(646, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "至"
        '
        'pnlDetlook3
        '
        Me.pnlDetlook3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDetlook3.Location = New System.Drawing.Point(3, 213)
        Me.pnlDetlook3.Name = "pnlDetlook3"
        Me.pnlDetlook3.Size = New System.Drawing.Size(892, 64)
        Me.pnlDetlook3.TabIndex = 0
        '
        'ufrmMore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(479, 252)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Name = "ufrmMore"
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlDet.ResumeLayout(False)
        Me.pnlDetmid.ResumeLayout(False)
        Me.tabEdit.ResumeLayout(False)
        Me.pnlDettop.ResumeLayout(False)
        Me.pnlDettop.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetfind.ResumeLayout(False)
        Me.pnlDetlook2.ResumeLayout(False)
        CType(Me.rmvDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlYue.ResumeLayout(False)
        Me.pnlDetlook1.ResumeLayout(False)
        Me.pnlDetlook1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlDet As System.Windows.Forms.Panel
    Friend WithEvents pnlDetmid As System.Windows.Forms.Panel
    Protected Friend WithEvents DsMain As RALBETRA.dsLibrary
    Protected Friend WithEvents tabEdit As System.Windows.Forms.TabControl
    Protected Friend WithEvents tabMain As System.Windows.Forms.TabPage
    Protected Friend WithEvents pnlDetbottom As System.Windows.Forms.Panel
    Protected Friend WithEvents pnlDettop As System.Windows.Forms.Panel
    Protected Friend WithEvents adtMain As SqlOleDb.OleDbDataAdapter
    Protected Friend WithEvents lbBH As System.Windows.Forms.Label
    Protected Friend WithEvents txtBH As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tabDetfind As System.Windows.Forms.TabPage
    Friend WithEvents pnlDetlook2 As System.Windows.Forms.Panel
    Protected Friend rmvDetail As RALBETRA.ufrmRepOne.RowMergeView
    Friend WithEvents btnDetAdv As System.Windows.Forms.Button
    Friend WithEvents btnDetFind As System.Windows.Forms.Button
    Friend WithEvents txtFINDWORD As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkDatCX As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected Friend WithEvents pnlDetlook1 As System.Windows.Forms.Panel
    Protected Friend WithEvents pnlDetlook3 As System.Windows.Forms.Panel
    Friend WithEvents chkAutof As System.Windows.Forms.CheckBox
    Protected Friend WithEvents DatDetCx2 As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents DatDetCx1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnlYue As System.Windows.Forms.Panel
    Friend WithEvents lvMonth As System.Windows.Forms.ListView
    Friend WithEvents col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents chkYue As System.Windows.Forms.CheckBox
    Protected Friend WithEvents Label33 As System.Windows.Forms.Label
End Class
