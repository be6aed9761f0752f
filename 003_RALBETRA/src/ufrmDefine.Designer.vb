<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmDefine
    Inherits ufrmMore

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmDefine))
        Me.txtLPGG = New System.Windows.Forms.TextBox()
        Me.txtTYPNAM = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtGG = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtLPMC = New System.Windows.Forms.TextBox()
        Me.lbJC = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.dgvMain = New System.Windows.Forms.DataGridView()
        Me.adtMX1 = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand5 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand6 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand7 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand8 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand13 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand9 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand10 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand11 = New SqlOleDb.OleDbCommand()
        Me.txtLPXH = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.adtMX2 = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtZUNIT1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDWZL = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtZUnit6 = New System.Windows.Forms.TextBox()
        Me.pnlBom = New System.Windows.Forms.Panel()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.lbPH = New System.Windows.Forms.Label()
        Me.chkRat = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.btnAddlp1 = New System.Windows.Forms.Button()
        Me.btnAddlp2 = New System.Windows.Forms.Button()
        Me.txtKHBH = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEdit.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.pnlDetbottom.SuspendLayout()
        Me.pnlDettop.SuspendLayout()
        Me.pnlDetlook1.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBom.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabEdit
        '
        Me.tabEdit.Size = New System.Drawing.Size(766, 24)
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.dgvMain)
        Me.tabMain.Size = New System.Drawing.Size(758, 0)
        Me.tabMain.Text = "BOM材料清单"
        '
        'pnlDetbottom
        '
        Me.pnlDetbottom.BackColor = System.Drawing.Color.White
        Me.pnlDetbottom.Controls.Add(Me.pnlBom)
        Me.pnlDetbottom.Controls.Add(Me.Label26)
        Me.pnlDetbottom.Controls.Add(Me.TextBox38)
        Me.pnlDetbottom.Controls.Add(Me.TextBox36)
        Me.pnlDetbottom.Controls.Add(Me.TextBox37)
        Me.pnlDetbottom.Controls.Add(Me.Label37)
        Me.pnlDetbottom.Location = New System.Drawing.Point(0, 123)
        Me.pnlDetbottom.Size = New System.Drawing.Size(766, 165)
        '
        'pnlDettop
        '
        Me.pnlDettop.Controls.Add(Me.Label5)
        Me.pnlDettop.Controls.Add(Me.txtZUnit6)
        Me.pnlDettop.Controls.Add(Me.Label4)
        Me.pnlDettop.Controls.Add(Me.txtDWZL)
        Me.pnlDettop.Controls.Add(Me.txtZUNIT1)
        Me.pnlDettop.Controls.Add(Me.Label3)
        Me.pnlDettop.Controls.Add(Me.Label7)
        Me.pnlDettop.Controls.Add(Me.txtLPXH)
        Me.pnlDettop.Controls.Add(Me.Label19)
        Me.pnlDettop.Controls.Add(Me.txtLPGG)
        Me.pnlDettop.Controls.Add(Me.txtTYPNAM)
        Me.pnlDettop.Controls.Add(Me.Label13)
        Me.pnlDettop.Controls.Add(Me.txtGG)
        Me.pnlDettop.Controls.Add(Me.Label12)
        Me.pnlDettop.Controls.Add(Me.txtLPMC)
        Me.pnlDettop.Controls.Add(Me.lbJC)
        Me.pnlDettop.Size = New System.Drawing.Size(766, 99)
        Me.pnlDettop.Controls.SetChildIndex(Me.lbJC, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtLPMC, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label12, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtGG, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label13, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtTYPNAM, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtLPGG, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtBH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.lbBH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label19, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtLPXH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label3, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtZUNIT1, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtDWZL, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtZUnit6, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label5, 0)
        '
        'adtMain
        '
        Me.adtMain.DeleteCommand = Me.OleDbCommand13
        Me.adtMain.InsertCommand = Me.OleDbCommand9
        Me.adtMain.SelectCommand = Me.OleDbCommand10
        Me.adtMain.UpdateCommand = Me.OleDbCommand11
        '
        'lbBH
        '
        Me.lbBH.Location = New System.Drawing.Point(11, 17)
        Me.lbBH.Size = New System.Drawing.Size(70, 14)
        Me.lbBH.Text = "料品编号:"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(81, 13)
        Me.txtBH.ReadOnly = True
        Me.txtBH.Size = New System.Drawing.Size(225, 23)
        Me.txtBH.Tag = "料品編號"
        '
        'pnlDetlook1
        '
        Me.pnlDetlook1.Size = New System.Drawing.Size(766, 63)
        '
        'pnlDetlook3
        '
        Me.pnlDetlook3.Location = New System.Drawing.Point(3, 279)
        Me.pnlDetlook3.Size = New System.Drawing.Size(766, 64)
        '
        'DatDetCx2
        '
        Me.DatDetCx2.CustomFormat = "yyyy-MM-dd"
        Me.DatDetCx2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(780, 378)
        '
        'TabPage2
        '
        Me.TabPage2.Size = New System.Drawing.Size(772, 346)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(772, 346)
        '
        'pnlBottom
        '
        Me.pnlBottom.Size = New System.Drawing.Size(766, 54)
        '
        'txtLPGG
        '
        Me.txtLPGG.Location = New System.Drawing.Point(391, 38)
        Me.txtLPGG.Name = "txtLPGG"
        Me.txtLPGG.ReadOnly = True
        Me.txtLPGG.Size = New System.Drawing.Size(226, 23)
        Me.txtLPGG.TabIndex = 235
        Me.txtLPGG.Tag = "LPGG"
        '
        'txtTYPNAM
        '
        Me.txtTYPNAM.Location = New System.Drawing.Point(81, 40)
        Me.txtTYPNAM.Name = "txtTYPNAM"
        Me.txtTYPNAM.ReadOnly = True
        Me.txtTYPNAM.Size = New System.Drawing.Size(225, 23)
        Me.txtTYPNAM.TabIndex = 232
        Me.txtTYPNAM.Tag = "TYPNAM"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "料品类别:"
        '
        'txtGG
        '
        Me.txtGG.Location = New System.Drawing.Point(706, 12)
        Me.txtGG.Name = "txtGG"
        Me.txtGG.ReadOnly = True
        Me.txtGG.Size = New System.Drawing.Size(213, 23)
        Me.txtGG.TabIndex = 229
        Me.txtGG.Tag = "產品類型"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(636, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 230
        Me.Label12.Text = "料品规格:"
        '
        'txtLPMC
        '
        Me.txtLPMC.Location = New System.Drawing.Point(391, 11)
        Me.txtLPMC.Name = "txtLPMC"
        Me.txtLPMC.ReadOnly = True
        Me.txtLPMC.Size = New System.Drawing.Size(226, 23)
        Me.txtLPMC.TabIndex = 207
        Me.txtLPMC.Tag = "料品名稱"
        '
        'lbJC
        '
        Me.lbJC.AutoSize = True
        Me.lbJC.Location = New System.Drawing.Point(321, 16)
        Me.lbJC.Name = "lbJC"
        Me.lbJC.Size = New System.Drawing.Size(70, 14)
        Me.lbJC.TabIndex = 211
        Me.lbJC.Text = "料品名称:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(23, 14)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 235
        Me.Label26.Text = "创建用户:"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox38.ForeColor = System.Drawing.Color.Blue
        Me.TextBox38.Location = New System.Drawing.Point(93, 15)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(60, 16)
        Me.TextBox38.TabIndex = 234
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CRTGH"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox36.ForeColor = System.Drawing.Color.Blue
        Me.TextBox36.Location = New System.Drawing.Point(93, 35)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(137, 16)
        Me.TextBox36.TabIndex = 233
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CRTDAT"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox37.ForeColor = System.Drawing.Color.Blue
        Me.TextBox37.Location = New System.Drawing.Point(159, 15)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(72, 16)
        Me.TextBox37.TabIndex = 232
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CRTNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(24, 33)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 231
        Me.Label37.Text = "创建日期:"
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToOrderColumns = True
        Me.dgvMain.AutoGenerateColumns = False
        Me.dgvMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.DataSource = Me.DsMain
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.Location = New System.Drawing.Point(3, 3)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowTemplate.Height = 23
        Me.dgvMain.Size = New System.Drawing.Size(752, 0)
        Me.dgvMain.TabIndex = 120
        '
        'adtMX1
        '
        Me.adtMX1.DeleteCommand = Me.OleDbCommand5
        Me.adtMX1.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMX1.InsertCommand = Me.OleDbCommand6
        Me.adtMX1.SelectCommand = Me.OleDbCommand7
        Me.adtMX1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMX1.UpdateCommand = Me.OleDbCommand8
        '
        'OleDbCommand5
        '
        Me.OleDbCommand5.CommandText = "DELETE FROM vTbsysbom_" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (pid = ?) AND (ph = ?) AND (ll = ?) AND (xh = ?) AND (grpid = ?)"
        Me.OleDbCommand5.CommandTimeout = 0
        Me.OleDbCommand5.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("pid", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "pid", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("ph", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ph", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("ll", SqlOleDb.OleDbType.VarChar, 12, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ll", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("xh", SqlOleDb.OleDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "xh", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("grpid", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "grpid", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand6
        '
        Me.OleDbCommand6.CommandText = resources.GetString("OleDbCommand6.CommandText")
        Me.OleDbCommand6.CommandTimeout = 0
        Me.OleDbCommand6.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("isgrp", SqlOleDb.OleDbType.[Integer], 4, "isgrp"), New SqlOleDb.OleDbParameter("grpusrid", SqlOleDb.OleDbType.BigInt, 8, "grpusrid"), New SqlOleDb.OleDbParameter("pid", SqlOleDb.OleDbType.BigInt, 8, "pid"), New SqlOleDb.OleDbParameter("grpid", SqlOleDb.OleDbType.BigInt, 8, "grpid"), New SqlOleDb.OleDbParameter("ph", SqlOleDb.OleDbType.BigInt, 8, "ph"), New SqlOleDb.OleDbParameter("ll", SqlOleDb.OleDbType.VarChar, 12, "ll"), New SqlOleDb.OleDbParameter("bh", SqlOleDb.OleDbType.LongVarWChar, 40, "bh"), New SqlOleDb.OleDbParameter("nam", SqlOleDb.OleDbType.LongVarWChar, 40, "nam"), New SqlOleDb.OleDbParameter("gg", SqlOleDb.OleDbType.LongVarWChar, 30, "gg"), New SqlOleDb.OleDbParameter("num", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "num", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("bs", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "bs", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("cnlb", SqlOleDb.OleDbType.LongVarWChar, 12, "cnlb"), New SqlOleDb.OleDbParameter("r", SqlOleDb.OleDbType.Numeric, 17, System.Data.ParameterDirection.Input, False, CType(38, Byte), CType(6, Byte), "r", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("j", SqlOleDb.OleDbType.Numeric, 17, System.Data.ParameterDirection.Input, False, CType(38, Byte), CType(6, Byte), "j", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("d", SqlOleDb.OleDbType.Numeric, 17, System.Data.ParameterDirection.Input, False, CType(38, Byte), CType(6, Byte), "d", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("minnum", SqlOleDb.OleDbType.VarChar, 20, "minnum"), New SqlOleDb.OleDbParameter("maxnum", SqlOleDb.OleDbType.LongVarWChar, 20, "maxnum"), New SqlOleDb.OleDbParameter("prc", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(4, Byte), "prc", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("rate", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(4, Byte), "rate", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("prt", SqlOleDb.OleDbType.[Boolean], 1, "prt"), New SqlOleDb.OleDbParameter("mrp", SqlOleDb.OleDbType.[Boolean], 1, "mrp"), New SqlOleDb.OleDbParameter("typ", SqlOleDb.OleDbType.LongVarWChar, 20, "typ"), New SqlOleDb.OleDbParameter("xh", SqlOleDb.OleDbType.SmallInt, 2, "xh"), New SqlOleDb.OleDbParameter("dzsize", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(3, Byte), "dzsize", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("mid", SqlOleDb.OleDbType.BigInt, 8, "mid"), New SqlOleDb.OleDbParameter("tmpup", SqlOleDb.OleDbType.[Boolean], 1, "tmpup"), New SqlOleDb.OleDbParameter("tid", SqlOleDb.OleDbType.BigInt, 8, "tid"), New SqlOleDb.OleDbParameter("numm", SqlOleDb.OleDbType.[Boolean], 1, "numm"), New SqlOleDb.OleDbParameter("numft", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "numft", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("nump38", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "nump38", System.Data.DataRowVersion.Current, Nothing)})
        '
        'OleDbCommand7
        '
        Me.OleDbCommand7.CommandText = "SELECT * from tb"
        Me.OleDbCommand7.CommandTimeout = 0
        '
        'OleDbCommand8
        '
        Me.OleDbCommand8.CommandText = resources.GetString("OleDbCommand8.CommandText")
        Me.OleDbCommand8.CommandTimeout = 0
        Me.OleDbCommand8.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("isgrp", SqlOleDb.OleDbType.[Integer], 4, "isgrp"), New SqlOleDb.OleDbParameter("grpusrid", SqlOleDb.OleDbType.BigInt, 8, "grpusrid"), New SqlOleDb.OleDbParameter("pid", SqlOleDb.OleDbType.BigInt, 8, "pid"), New SqlOleDb.OleDbParameter("grpid", SqlOleDb.OleDbType.BigInt, 8, "grpid"), New SqlOleDb.OleDbParameter("ph", SqlOleDb.OleDbType.BigInt, 8, "ph"), New SqlOleDb.OleDbParameter("ll", SqlOleDb.OleDbType.VarChar, 12, "ll"), New SqlOleDb.OleDbParameter("bh", SqlOleDb.OleDbType.LongVarWChar, 40, "bh"), New SqlOleDb.OleDbParameter("nam", SqlOleDb.OleDbType.LongVarWChar, 40, "nam"), New SqlOleDb.OleDbParameter("gg", SqlOleDb.OleDbType.LongVarWChar, 30, "gg"), New SqlOleDb.OleDbParameter("num", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "num", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("bs", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "bs", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("cnlb", SqlOleDb.OleDbType.LongVarWChar, 12, "cnlb"), New SqlOleDb.OleDbParameter("r", SqlOleDb.OleDbType.Numeric, 17, System.Data.ParameterDirection.Input, False, CType(38, Byte), CType(6, Byte), "r", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("j", SqlOleDb.OleDbType.Numeric, 17, System.Data.ParameterDirection.Input, False, CType(38, Byte), CType(6, Byte), "j", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("d", SqlOleDb.OleDbType.Numeric, 17, System.Data.ParameterDirection.Input, False, CType(38, Byte), CType(6, Byte), "d", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("minnum", SqlOleDb.OleDbType.VarChar, 20, "minnum"), New SqlOleDb.OleDbParameter("maxnum", SqlOleDb.OleDbType.LongVarWChar, 20, "maxnum"), New SqlOleDb.OleDbParameter("prc", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(4, Byte), "prc", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("rate", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(4, Byte), "rate", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("prt", SqlOleDb.OleDbType.[Boolean], 1, "prt"), New SqlOleDb.OleDbParameter("mrp", SqlOleDb.OleDbType.[Boolean], 1, "mrp"), New SqlOleDb.OleDbParameter("typ", SqlOleDb.OleDbType.LongVarWChar, 20, "typ"), New SqlOleDb.OleDbParameter("xh", SqlOleDb.OleDbType.SmallInt, 2, "xh"), New SqlOleDb.OleDbParameter("dzsize", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(19, Byte), CType(3, Byte), "dzsize", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("mid", SqlOleDb.OleDbType.BigInt, 8, "mid"), New SqlOleDb.OleDbParameter("tmpup", SqlOleDb.OleDbType.[Boolean], 1, "tmpup"), New SqlOleDb.OleDbParameter("tid", SqlOleDb.OleDbType.BigInt, 8, "tid"), New SqlOleDb.OleDbParameter("numm", SqlOleDb.OleDbType.[Boolean], 1, "numm"), New SqlOleDb.OleDbParameter("numft", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "numft", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("nump38", SqlOleDb.OleDbType.Numeric, 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(5, Byte), "nump38", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("Original_pid", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "pid", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_ph", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ph", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_ll", SqlOleDb.OleDbType.VarChar, 12, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ll", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_xh", SqlOleDb.OleDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "xh", System.Data.DataRowVersion.Original, Nothing), New SqlOleDb.OleDbParameter("Original_grpid", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "grpid", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand13
        '
        Me.OleDbCommand13.CommandText = "SELECT     a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         TB"
        Me.OleDbCommand13.CommandTimeout = 0
        '
        'OleDbCommand9
        '
        Me.OleDbCommand9.CommandText = "SELECT     a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         TB"
        Me.OleDbCommand9.CommandTimeout = 0
        '
        'OleDbCommand10
        '
        Me.OleDbCommand10.CommandText = "SELECT     a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         TB"
        Me.OleDbCommand10.CommandTimeout = 0
        '
        'OleDbCommand11
        '
        Me.OleDbCommand11.CommandText = "SELECT     a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM         TB"
        Me.OleDbCommand11.CommandTimeout = 0
        '
        'txtLPXH
        '
        Me.txtLPXH.Location = New System.Drawing.Point(706, 39)
        Me.txtLPXH.Name = "txtLPXH"
        Me.txtLPXH.ReadOnly = True
        Me.txtLPXH.Size = New System.Drawing.Size(213, 23)
        Me.txtLPXH.TabIndex = 330
        Me.txtLPXH.Tag = "LPXH"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(637, 44)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 331
        Me.Label19.Text = "型    号:"
        '
        'adtMX2
        '
        Me.adtMX2.DeleteCommand = Me.OleDbCommand1
        Me.adtMX2.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMX2.InsertCommand = Me.OleDbCommand2
        Me.adtMX2.SelectCommand = Me.OleDbCommand3
        Me.adtMX2.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMX2.UpdateCommand = Me.OleDbCommand4
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "select * from tb"
        Me.OleDbCommand1.CommandTimeout = 0
        Me.OleDbCommand1.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = "select * from tb"
        Me.OleDbCommand2.CommandTimeout = 0
        Me.OleDbCommand2.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("PH", SqlOleDb.OleDbType.VarChar, 30, "PH"), New SqlOleDb.OleDbParameter("PNAM", SqlOleDb.OleDbType.LongVarWChar, 50, "PNAM"), New SqlOleDb.OleDbParameter("PXH", SqlOleDb.OleDbType.BigInt, 8, "PXH"), New SqlOleDb.OleDbParameter("JE", SqlOleDb.OleDbType.Currency, 8, "JE"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 60, "MEMO"), New SqlOleDb.OleDbParameter("EX1", SqlOleDb.OleDbType.[Char], 10, "EX1"), New SqlOleDb.OleDbParameter("EX2", SqlOleDb.OleDbType.[Char], 10, "EX2"), New SqlOleDb.OleDbParameter("EX3", SqlOleDb.OleDbType.[Char], 10, "EX3")})
        '
        'OleDbCommand3
        '
        Me.OleDbCommand3.CommandText = "select * from tb"
        Me.OleDbCommand3.CommandTimeout = 0
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = "select * from tb"
        Me.OleDbCommand4.CommandTimeout = 0
        Me.OleDbCommand4.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("PH", SqlOleDb.OleDbType.VarChar, 30, "PH"), New SqlOleDb.OleDbParameter("PNAM", SqlOleDb.OleDbType.LongVarWChar, 50, "PNAM"), New SqlOleDb.OleDbParameter("PXH", SqlOleDb.OleDbType.BigInt, 8, "PXH"), New SqlOleDb.OleDbParameter("JE", SqlOleDb.OleDbType.Currency, 8, "JE"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 60, "MEMO"), New SqlOleDb.OleDbParameter("EX1", SqlOleDb.OleDbType.[Char], 10, "EX1"), New SqlOleDb.OleDbParameter("EX2", SqlOleDb.OleDbType.[Char], 10, "EX2"), New SqlOleDb.OleDbParameter("EX3", SqlOleDb.OleDbType.[Char], 10, "EX3"), New SqlOleDb.OleDbParameter("Original_ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(321, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 336
        Me.Label7.Text = "材    质:"
        '
        'txtZUNIT1
        '
        Me.txtZUNIT1.Location = New System.Drawing.Point(81, 67)
        Me.txtZUNIT1.Name = "txtZUNIT1"
        Me.txtZUNIT1.ReadOnly = True
        Me.txtZUNIT1.Size = New System.Drawing.Size(225, 23)
        Me.txtZUNIT1.TabIndex = 337
        Me.txtZUNIT1.Tag = "ZUNIT1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 338
        Me.Label3.Text = "计量单位:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(636, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 340
        Me.Label4.Text = "单位重重:"
        '
        'txtDWZL
        '
        Me.txtDWZL.Location = New System.Drawing.Point(706, 66)
        Me.txtDWZL.Name = "txtDWZL"
        Me.txtDWZL.ReadOnly = True
        Me.txtDWZL.Size = New System.Drawing.Size(213, 23)
        Me.txtDWZL.TabIndex = 339
        Me.txtDWZL.Tag = "重量"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(321, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 342
        Me.Label5.Text = "辅 单 位:"
        '
        'txtZUnit6
        '
        Me.txtZUnit6.Location = New System.Drawing.Point(391, 66)
        Me.txtZUnit6.Name = "txtZUnit6"
        Me.txtZUnit6.ReadOnly = True
        Me.txtZUnit6.Size = New System.Drawing.Size(226, 23)
        Me.txtZUnit6.TabIndex = 341
        Me.txtZUnit6.Tag = "ZUNIT6"
        '
        'pnlBom
        '
        Me.pnlBom.Controls.Add(Me.TextBox17)
        Me.pnlBom.Controls.Add(Me.lbPH)
        Me.pnlBom.Controls.Add(Me.chkRat)
        Me.pnlBom.Controls.Add(Me.CheckBox3)
        Me.pnlBom.Controls.Add(Me.CheckBox2)
        Me.pnlBom.Controls.Add(Me.btnAddlp1)
        Me.pnlBom.Controls.Add(Me.btnAddlp2)
        Me.pnlBom.Controls.Add(Me.txtKHBH)
        Me.pnlBom.Controls.Add(Me.TextBox16)
        Me.pnlBom.Controls.Add(Me.Label6)
        Me.pnlBom.Controls.Add(Me.Label17)
        Me.pnlBom.Controls.Add(Me.TextBox15)
        Me.pnlBom.Controls.Add(Me.Label18)
        Me.pnlBom.Controls.Add(Me.Label14)
        Me.pnlBom.Controls.Add(Me.TextBox12)
        Me.pnlBom.Controls.Add(Me.Label15)
        Me.pnlBom.Controls.Add(Me.TextBox13)
        Me.pnlBom.Controls.Add(Me.Label16)
        Me.pnlBom.Controls.Add(Me.TextBox14)
        Me.pnlBom.Controls.Add(Me.Label11)
        Me.pnlBom.Controls.Add(Me.TextBox9)
        Me.pnlBom.Controls.Add(Me.Label8)
        Me.pnlBom.Controls.Add(Me.TextBox10)
        Me.pnlBom.Controls.Add(Me.Label9)
        Me.pnlBom.Controls.Add(Me.TextBox11)
        Me.pnlBom.Controls.Add(Me.Label10)
        Me.pnlBom.Controls.Add(Me.TextBox6)
        Me.pnlBom.Controls.Add(Me.Label20)
        Me.pnlBom.Controls.Add(Me.TextBox7)
        Me.pnlBom.Controls.Add(Me.Label21)
        Me.pnlBom.Controls.Add(Me.TextBox8)
        Me.pnlBom.Controls.Add(Me.Label22)
        Me.pnlBom.Controls.Add(Me.TextBox5)
        Me.pnlBom.Controls.Add(Me.Label23)
        Me.pnlBom.Controls.Add(Me.TextBox4)
        Me.pnlBom.Controls.Add(Me.Label24)
        Me.pnlBom.Controls.Add(Me.TextBox3)
        Me.pnlBom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBom.Location = New System.Drawing.Point(0, 0)
        Me.pnlBom.Name = "pnlBom"
        Me.pnlBom.Size = New System.Drawing.Size(766, 165)
        Me.pnlBom.TabIndex = 236
        Me.pnlBom.Visible = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(778, 11)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(12, 23)
        Me.TextBox17.TabIndex = 110
        Me.TextBox17.TabStop = False
        Me.TextBox17.Visible = False
        '
        'lbPH
        '
        Me.lbPH.AutoSize = True
        Me.lbPH.Location = New System.Drawing.Point(758, 18)
        Me.lbPH.Name = "lbPH"
        Me.lbPH.Size = New System.Drawing.Size(14, 14)
        Me.lbPH.TabIndex = 109
        Me.lbPH.Text = "0"
        Me.lbPH.Visible = False
        '
        'chkRat
        '
        Me.chkRat.AutoSize = True
        Me.chkRat.Location = New System.Drawing.Point(650, 61)
        Me.chkRat.Name = "chkRat"
        Me.chkRat.Size = New System.Drawing.Size(82, 18)
        Me.chkRat.TabIndex = 108
        Me.chkRat.Text = "不良品率"
        Me.chkRat.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Location = New System.Drawing.Point(650, 37)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(82, 18)
        Me.CheckBox3.TabIndex = 107
        Me.CheckBox3.Text = "MRP 计算"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(650, 17)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(82, 18)
        Me.CheckBox2.TabIndex = 106
        Me.CheckBox2.Text = "采购计划"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'btnAddlp1
        '
        Me.btnAddlp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddlp1.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnAddlp1.ForeColor = System.Drawing.Color.Blue
        Me.btnAddlp1.Image = CType(resources.GetObject("btnAddlp1.Image"), System.Drawing.Image)
        Me.btnAddlp1.Location = New System.Drawing.Point(648, 82)
        Me.btnAddlp1.Name = "btnAddlp1"
        Me.btnAddlp1.Size = New System.Drawing.Size(93, 27)
        Me.btnAddlp1.TabIndex = 105
        Me.btnAddlp1.TabStop = False
        Me.btnAddlp1.Text = "新增料品"
        Me.btnAddlp1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddlp1.UseVisualStyleBackColor = True
        '
        'btnAddlp2
        '
        Me.btnAddlp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAddlp2.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.btnAddlp2.ForeColor = System.Drawing.Color.Blue
        Me.btnAddlp2.Image = CType(resources.GetObject("btnAddlp2.Image"), System.Drawing.Image)
        Me.btnAddlp2.Location = New System.Drawing.Point(648, 110)
        Me.btnAddlp2.Name = "btnAddlp2"
        Me.btnAddlp2.Size = New System.Drawing.Size(93, 27)
        Me.btnAddlp2.TabIndex = 104
        Me.btnAddlp2.TabStop = False
        Me.btnAddlp2.Text = "加入料品"
        Me.btnAddlp2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddlp2.UseVisualStyleBackColor = True
        '
        'txtKHBH
        '
        Me.txtKHBH.Location = New System.Drawing.Point(452, 119)
        Me.txtKHBH.Name = "txtKHBH"
        Me.txtKHBH.ReadOnly = True
        Me.txtKHBH.Size = New System.Drawing.Size(135, 23)
        Me.txtKHBH.TabIndex = 103
        Me.txtKHBH.Tag = "0"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(80, 119)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(107, 23)
        Me.TextBox16.TabIndex = 102
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.DeepPink
        Me.Label6.Location = New System.Drawing.Point(381, 123)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 101
        Me.Label6.Text = "特定客户:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(192, 124)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 14)
        Me.Label17.TabIndex = 100
        Me.Label17.Text = "更新日期:"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(263, 119)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(113, 23)
        Me.TextBox15.TabIndex = 99
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 14)
        Me.Label18.TabIndex = 98
        Me.Label18.Text = "价格来源:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(192, 98)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 14)
        Me.Label14.TabIndex = 97
        Me.Label14.Text = "料品金额:"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(452, 93)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(135, 23)
        Me.TextBox12.TabIndex = 96
        Me.TextBox12.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(381, 98)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 14)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "单品成本:"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(263, 93)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(113, 23)
        Me.TextBox13.TabIndex = 94
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 14)
        Me.Label16.TabIndex = 93
        Me.Label16.Text = "料品单价:"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(81, 93)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(106, 23)
        Me.TextBox14.TabIndex = 92
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(381, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "用量单位:"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(452, 67)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(135, 23)
        Me.TextBox9.TabIndex = 90
        Me.TextBox9.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(192, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 89
        Me.Label8.Text = "正常损耗:"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(263, 67)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(113, 23)
        Me.TextBox10.TabIndex = 88
        Me.TextBox10.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 14)
        Me.Label9.TabIndex = 87
        Me.Label9.Text = "标准用量:"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(81, 67)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(106, 23)
        Me.TextBox11.TabIndex = 86
        Me.TextBox11.Text = "1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(381, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 14)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "产品数量:"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(452, 41)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(135, 23)
        Me.TextBox6.TabIndex = 84
        Me.TextBox6.Text = "1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(192, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 14)
        Me.Label20.TabIndex = 83
        Me.Label20.Text = "料品规格:"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(263, 41)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(113, 23)
        Me.TextBox7.TabIndex = 82
        Me.TextBox7.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 14)
        Me.Label21.TabIndex = 81
        Me.Label21.Text = "料品名称:"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(81, 41)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(106, 23)
        Me.TextBox8.TabIndex = 80
        Me.TextBox8.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(381, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 14)
        Me.Label22.TabIndex = 79
        Me.Label22.Text = "料品编号:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(452, 15)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(135, 23)
        Me.TextBox5.TabIndex = 78
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(192, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 14)
        Me.Label23.TabIndex = 77
        Me.Label23.Text = "优先序号:"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(263, 15)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(113, 23)
        Me.TextBox4.TabIndex = 76
        Me.TextBox4.Text = "01"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 20)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 14)
        Me.Label24.TabIndex = 75
        Me.Label24.Text = "料品类号:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(81, 15)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(106, 23)
        Me.TextBox3.TabIndex = 74
        Me.TextBox3.Text = "10"
        '
        'ufrmDefine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(780, 378)
        Me.Name = "ufrmDefine"
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEdit.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.pnlDetbottom.ResumeLayout(False)
        Me.pnlDetbottom.PerformLayout()
        Me.pnlDettop.ResumeLayout(False)
        Me.pnlDettop.PerformLayout()
        Me.pnlDetlook1.ResumeLayout(False)
        Me.pnlDetlook1.PerformLayout()
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBom.ResumeLayout(False)
        Me.pnlBom.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtLPGG As System.Windows.Forms.TextBox
    Friend WithEvents txtTYPNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtGG As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtLPMC As System.Windows.Forms.TextBox
    Friend WithEvents lbJC As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Protected Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Protected Friend WithEvents adtMX1 As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand5 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand6 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand7 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand8 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand13 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand9 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand10 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand11 As SqlOleDb.OleDbCommand
    Friend WithEvents txtLPXH As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Protected Friend WithEvents adtMX2 As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand1 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand2 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand3 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand4 As SqlOleDb.OleDbCommand
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtZUnit6 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDWZL As System.Windows.Forms.TextBox
    Friend WithEvents txtZUNIT1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlBom As System.Windows.Forms.Panel
    Friend WithEvents txtKHBH As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents chkRat As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddlp1 As System.Windows.Forms.Button
    Friend WithEvents btnAddlp2 As System.Windows.Forms.Button
    Friend WithEvents lbPH As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox

End Class
