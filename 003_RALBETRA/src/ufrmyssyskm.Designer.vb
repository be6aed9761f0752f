Partial Class ufrmyssyskm
    Inherits ufrmTabOne

    '注意: 以下过程是 Windows 窗体设计器所必须的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmyssyskm))
        Me.adtMain = New SqlOleDb.OleDbDataAdapter
        Me.delCommand = New SqlOleDb.OleDbCommand
        Me.insCommand = New SqlOleDb.OleDbCommand
        Me.selCommand = New SqlOleDb.OleDbCommand
        Me.updCommand = New SqlOleDb.OleDbCommand
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.DsMain = New dsLibrary
        Me.tcDet = New System.Windows.Forms.TabControl
        Me.tabData = New System.Windows.Forms.TabPage
        Me.dgvMain = New System.Windows.Forms.DataGridView
        Me.txtDAT05 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtDAT01 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbTYPID = New System.Windows.Forms.ComboBox
        Me.cmbTYPBH = New System.Windows.Forms.ComboBox
        Me.chkISQMTH = New System.Windows.Forms.CheckBox
        Me.txtMEMO = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkISXJLL = New System.Windows.Forms.CheckBox
        Me.chkISCKWL = New System.Windows.Forms.CheckBox
        Me.chkISWLWL = New System.Windows.Forms.CheckBox
        Me.chkISGYSWL = New System.Windows.Forms.CheckBox
        Me.chkISRYWL = New System.Windows.Forms.CheckBox
        Me.chkISBMWL = New System.Windows.Forms.CheckBox
        Me.chkISKHWL = New System.Windows.Forms.CheckBox
        Me.chkISWLHS = New System.Windows.Forms.CheckBox
        Me.chkISDJXJ = New System.Windows.Forms.CheckBox
        Me.chkISRJZ = New System.Windows.Forms.CheckBox
        Me.chkISYHKM = New System.Windows.Forms.CheckBox
        Me.chkISXJKM = New System.Windows.Forms.CheckBox
        Me.chkISSJHS = New System.Windows.Forms.CheckBox
        Me.pnlInit1 = New System.Windows.Forms.Panel
        Me.btnDelrow = New System.Windows.Forms.Button
        Me.btnTwo = New System.Windows.Forms.Button
        Me.btnPerson = New System.Windows.Forms.Button
        Me.btnDept = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.tabStandard = New System.Windows.Forms.TabPage
        Me.btnGWLB = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.dgv1 = New System.Windows.Forms.DataGridView
        Me.Label23 = New System.Windows.Forms.Label
        Me.btnDelrow1 = New System.Windows.Forms.Button
        Me.btnGW = New System.Windows.Forms.Button
        Me.tvData = New System.Windows.Forms.TreeView
        Me.img = New System.Windows.Forms.ImageList(Me.components)
        Me.chkView = New System.Windows.Forms.CheckBox
        Me.pnlCheck = New System.Windows.Forms.Panel
        Me.picSH = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSHGH = New System.Windows.Forms.TextBox
        Me.txtSHDAT = New System.Windows.Forms.TextBox
        Me.txtSHNAM = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtSHZT = New System.Windows.Forms.TextBox
        Me.adpMain = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand
        Me.pnlMaster = New System.Windows.Forms.Panel
        Me.btnXsj = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtEXP2 = New System.Windows.Forms.TextBox
        Me.txtEXP1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtEXP3 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbTYPNAM = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtDAT02 = New System.Windows.Forms.TextBox
        Me.txtTYPID = New System.Windows.Forms.TextBox
        Me.txtTYPBH = New System.Windows.Forms.TextBox
        Me.cmbQTHSXM = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtDWZDW = New System.Windows.Forms.TextBox
        Me.cmbHSWB = New System.Windows.Forms.ComboBox
        Me.cmbDWZ = New System.Windows.Forms.ComboBox
        Me.cmbHSWBMC = New System.Windows.Forms.ComboBox
        Me.cmbYEFX = New System.Windows.Forms.ComboBox
        Me.txtDWRATE = New System.Windows.Forms.TextBox
        Me.txtEASYCODE = New System.Windows.Forms.TextBox
        Me.txtKMMC = New System.Windows.Forms.TextBox
        Me.txtKMBH = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbJDBH = New System.Windows.Forms.ComboBox
        Me.adpMain1 = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand5 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand6 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand7 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand8 = New SqlOleDb.OleDbCommand
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcDet.SuspendLayout()
        Me.tabData.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInit1.SuspendLayout()
        Me.tabStandard.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCheck.SuspendLayout()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMaster.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(900, 612)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.tcDet)
        Me.TabPage2.Controls.Add(Me.pnlMaster)
        Me.TabPage2.Controls.Add(Me.pnlCheck)
        Me.TabPage2.Size = New System.Drawing.Size(892, 580)
        Me.TabPage2.Controls.SetChildIndex(Me.pnlCheck, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.lbSysbh, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.pnlMaster, 0)
        Me.TabPage2.Controls.SetChildIndex(Me.tcDet, 0)
        '
        'tabPage1
        '
        Me.tabPage1.Controls.Add(Me.tvData)
        Me.tabPage1.Size = New System.Drawing.Size(892, 580)
        Me.tabPage1.Controls.SetChildIndex(Me.tvData, 0)
        Me.tabPage1.Controls.SetChildIndex(Me.pnlBottom, 0)
        '
        'lbSysbh
        '
        Me.lbSysbh.Location = New System.Drawing.Point(223, 58)
        '
        'dat2
        '
        Me.dat2.Location = New System.Drawing.Point(607, 1)
        '
        'dat1
        '
        Me.dat1.Location = New System.Drawing.Point(482, 1)
        '
        'chkDat
        '
        Me.chkDat.Location = New System.Drawing.Point(430, 5)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(482, 26)
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.chkView)
        Me.pnlBottom.Location = New System.Drawing.Point(191, 3)
        Me.pnlBottom.Size = New System.Drawing.Size(204, 54)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkView, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbTo, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.lbKey, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnAdvance, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkDat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.dat2, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.chkFormat, 0)
        Me.pnlBottom.Controls.SetChildIndex(Me.btnFind, 0)
        '
        'lbKey
        '
        Me.lbKey.Location = New System.Drawing.Point(428, 29)
        Me.lbKey.Text = "查詢字:"
        '
        'lbTo
        '
        Me.lbTo.Location = New System.Drawing.Point(585, 7)
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(706, 6)
        Me.btnFind.Size = New System.Drawing.Size(98, 43)
        Me.btnFind.Text = "查詢"
        '
        'btnAdvance
        '
        Me.btnAdvance.Location = New System.Drawing.Point(754, 6)
        Me.btnAdvance.Size = New System.Drawing.Size(43, 43)
        '
        'chkFormat
        '
        Me.chkFormat.Location = New System.Drawing.Point(571, 29)
        Me.chkFormat.Text = "自動適應行高列寬"
        '
        'adtMain
        '
        Me.adtMain.DeleteCommand = Me.delCommand
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.InsertCommand = Me.insCommand
        Me.adtMain.SelectCommand = Me.selCommand
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMain.UpdateCommand = Me.updCommand
        '
        'delCommand
        '
        Me.delCommand.CommandText = "DELETE FROM TBYSSYSKM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.delCommand.CommandTimeout = 0
        Me.delCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'insCommand
        '
        Me.insCommand.CommandText = resources.GetString("insCommand.CommandText")
        Me.insCommand.CommandTimeout = 0
        Me.insCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("TYPID", SqlOleDb.OleDbType.BigInt, 8, "TYPID"), New SqlOleDb.OleDbParameter("TYPBH", SqlOleDb.OleDbType.VarChar, 20, "TYPBH"), New SqlOleDb.OleDbParameter("TYPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New SqlOleDb.OleDbParameter("KMBH", SqlOleDb.OleDbType.VarChar, 20, "KMBH"), New SqlOleDb.OleDbParameter("EASYCODE", SqlOleDb.OleDbType.VarChar, 20, "EASYCODE"), New SqlOleDb.OleDbParameter("KMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "KMMC"), New SqlOleDb.OleDbParameter("YEFX", SqlOleDb.OleDbType.LongVarWChar, 2, "YEFX"), New SqlOleDb.OleDbParameter("JDBH", SqlOleDb.OleDbType.Integer, 4, "JDBH"), New SqlOleDb.OleDbParameter("HSWB", SqlOleDb.OleDbType.VarChar, 10, "HSWB"), New SqlOleDb.OleDbParameter("HSWBMC", SqlOleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New SqlOleDb.OleDbParameter("ISQMTH", SqlOleDb.OleDbType.Boolean, 1, "ISQMTH"), New SqlOleDb.OleDbParameter("ISWLHS", SqlOleDb.OleDbType.Boolean, 1, "ISWLHS"), New SqlOleDb.OleDbParameter("ISSJHS", SqlOleDb.OleDbType.Boolean, 1, "ISSJHS"), New SqlOleDb.OleDbParameter("ISXJKM", SqlOleDb.OleDbType.Boolean, 1, "ISXJKM"), New SqlOleDb.OleDbParameter("ISYHKM", SqlOleDb.OleDbType.Boolean, 1, "ISYHKM"), New SqlOleDb.OleDbParameter("ISRJZ", SqlOleDb.OleDbType.Boolean, 1, "ISRJZ"), New SqlOleDb.OleDbParameter("ISDJXJ", SqlOleDb.OleDbType.Boolean, 1, "ISDJXJ"), New SqlOleDb.OleDbParameter("DWZ", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZ"), New SqlOleDb.OleDbParameter("DWZDW", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New SqlOleDb.OleDbParameter("DWRATE", SqlOleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("ISKHWL", SqlOleDb.OleDbType.Boolean, 1, "ISKHWL"), New SqlOleDb.OleDbParameter("ISGYSWL", SqlOleDb.OleDbType.Boolean, 1, "ISGYSWL"), New SqlOleDb.OleDbParameter("ISBMWL", SqlOleDb.OleDbType.Boolean, 1, "ISBMWL"), New SqlOleDb.OleDbParameter("ISRYWL", SqlOleDb.OleDbType.Boolean, 1, "ISRYWL"), New SqlOleDb.OleDbParameter("ISWLWL", SqlOleDb.OleDbType.Boolean, 1, "ISWLWL"), New SqlOleDb.OleDbParameter("ISCKWL", SqlOleDb.OleDbType.Boolean, 1, "ISCKWL"), New SqlOleDb.OleDbParameter("ISXJLL", SqlOleDb.OleDbType.Boolean, 1, "ISXJLL"), New SqlOleDb.OleDbParameter("QTHSXM", SqlOleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 120, "MEMO"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.VarChar, 6, "YER"), New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.[Currency], 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.[Currency], 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.[Currency], 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.[Currency], 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT11", SqlOleDb.OleDbType.[Currency], 8, "DAT11"), New SqlOleDb.OleDbParameter("DAT12", SqlOleDb.OleDbType.[Currency], 8, "DAT12"), New SqlOleDb.OleDbParameter("DAT13", SqlOleDb.OleDbType.[Currency], 8, "DAT13"), New SqlOleDb.OleDbParameter("DAT14", SqlOleDb.OleDbType.[Currency], 8, "DAT14"), New SqlOleDb.OleDbParameter("DAT21", SqlOleDb.OleDbType.[Currency], 8, "DAT21"), New SqlOleDb.OleDbParameter("DAT22", SqlOleDb.OleDbType.[Currency], 8, "DAT22"), New SqlOleDb.OleDbParameter("DAT23", SqlOleDb.OleDbType.[Currency], 8, "DAT23"), New SqlOleDb.OleDbParameter("DAT24", SqlOleDb.OleDbType.[Currency], 8, "DAT24"), New SqlOleDb.OleDbParameter("DAT31", SqlOleDb.OleDbType.[Currency], 8, "DAT31"), New SqlOleDb.OleDbParameter("DAT32", SqlOleDb.OleDbType.[Currency], 8, "DAT32"), New SqlOleDb.OleDbParameter("DAT33", SqlOleDb.OleDbType.[Currency], 8, "DAT33"), New SqlOleDb.OleDbParameter("DAT34", SqlOleDb.OleDbType.[Currency], 8, "DAT34"), New SqlOleDb.OleDbParameter("TMP1", SqlOleDb.OleDbType.[Currency], 8, "TMP1"), New SqlOleDb.OleDbParameter("TMP2", SqlOleDb.OleDbType.[Currency], 8, "TMP2"), New SqlOleDb.OleDbParameter("TMP3", SqlOleDb.OleDbType.[Currency], 8, "TMP3"), New SqlOleDb.OleDbParameter("TMP4", SqlOleDb.OleDbType.[Currency], 8, "TMP4"), New SqlOleDb.OleDbParameter("TMP5", SqlOleDb.OleDbType.[Currency], 8, "TMP5"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("EXP1", SqlOleDb.OleDbType.VarChar, 20, "EXP1"), New SqlOleDb.OleDbParameter("EXP2", SqlOleDb.OleDbType.LongVarWChar, 50, "EXP2"), New SqlOleDb.OleDbParameter("EXP3", SqlOleDb.OleDbType.BigInt, 8, "EXP3"), New SqlOleDb.OleDbParameter("PX1", SqlOleDb.OleDbType.VarChar, 20, "PX1"), New SqlOleDb.OleDbParameter("PX2", SqlOleDb.OleDbType.VarChar, 20, "PX2"), New SqlOleDb.OleDbParameter("PX3", SqlOleDb.OleDbType.VarChar, 20, "PX3"), New SqlOleDb.OleDbParameter("PX4", SqlOleDb.OleDbType.VarChar, 20, "PX4"), New SqlOleDb.OleDbParameter("PX5", SqlOleDb.OleDbType.VarChar, 20, "PX5"), New SqlOleDb.OleDbParameter("DAT01N", SqlOleDb.OleDbType.[Currency], 8, "DAT01N"), New SqlOleDb.OleDbParameter("DAT02N", SqlOleDb.OleDbType.[Currency], 8, "DAT02N"), New SqlOleDb.OleDbParameter("DAT03N", SqlOleDb.OleDbType.[Currency], 8, "DAT03N"), New SqlOleDb.OleDbParameter("DAT04N", SqlOleDb.OleDbType.[Currency], 8, "DAT04N"), New SqlOleDb.OleDbParameter("DAT05N", SqlOleDb.OleDbType.[Currency], 8, "DAT05N"), New SqlOleDb.OleDbParameter("PXID1", SqlOleDb.OleDbType.BigInt, 8, "PXID1"), New SqlOleDb.OleDbParameter("PXID2", SqlOleDb.OleDbType.BigInt, 8, "PXID2"), New SqlOleDb.OleDbParameter("PXID3", SqlOleDb.OleDbType.BigInt, 8, "PXID3"), New SqlOleDb.OleDbParameter("PXID4", SqlOleDb.OleDbType.BigInt, 8, "PXID4"), New SqlOleDb.OleDbParameter("PXID5", SqlOleDb.OleDbType.BigInt, 8, "PXID5"), New SqlOleDb.OleDbParameter("TXT01N", SqlOleDb.OleDbType.VarChar, 10, "TXT01N"), New SqlOleDb.OleDbParameter("TXT02N", SqlOleDb.OleDbType.VarChar, 10, "TXT02N"), New SqlOleDb.OleDbParameter("TXT03N", SqlOleDb.OleDbType.VarChar, 10, "TXT03N"), New SqlOleDb.OleDbParameter("TXT04N", SqlOleDb.OleDbType.VarChar, 10, "TXT04N"), New SqlOleDb.OleDbParameter("TXT05N", SqlOleDb.OleDbType.VarChar, 10, "TXT05N"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.[Currency], 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.[Currency], 8, "DAT06"), New SqlOleDb.OleDbParameter("DAT15", SqlOleDb.OleDbType.[Currency], 8, "DAT15"), New SqlOleDb.OleDbParameter("DAT16", SqlOleDb.OleDbType.[Currency], 8, "DAT16"), New SqlOleDb.OleDbParameter("DAT25", SqlOleDb.OleDbType.[Currency], 8, "DAT25"), New SqlOleDb.OleDbParameter("DAT26", SqlOleDb.OleDbType.[Currency], 8, "DAT26"), New SqlOleDb.OleDbParameter("DAT35", SqlOleDb.OleDbType.[Currency], 8, "DAT35"), New SqlOleDb.OleDbParameter("DAT36", SqlOleDb.OleDbType.[Currency], 8, "DAT36"), New SqlOleDb.OleDbParameter("DAT06N", SqlOleDb.OleDbType.[Currency], 8, "DAT06N"), New SqlOleDb.OleDbParameter("DAT07N", SqlOleDb.OleDbType.[Currency], 8, "DAT07N")})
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
        Me.updCommand.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("TYPID", SqlOleDb.OleDbType.BigInt, 8, "TYPID"), New SqlOleDb.OleDbParameter("TYPBH", SqlOleDb.OleDbType.VarChar, 20, "TYPBH"), New SqlOleDb.OleDbParameter("TYPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New SqlOleDb.OleDbParameter("KMBH", SqlOleDb.OleDbType.VarChar, 20, "KMBH"), New SqlOleDb.OleDbParameter("EASYCODE", SqlOleDb.OleDbType.VarChar, 20, "EASYCODE"), New SqlOleDb.OleDbParameter("KMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "KMMC"), New SqlOleDb.OleDbParameter("YEFX", SqlOleDb.OleDbType.LongVarWChar, 2, "YEFX"), New SqlOleDb.OleDbParameter("JDBH", SqlOleDb.OleDbType.Integer, 4, "JDBH"), New SqlOleDb.OleDbParameter("HSWB", SqlOleDb.OleDbType.VarChar, 10, "HSWB"), New SqlOleDb.OleDbParameter("HSWBMC", SqlOleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New SqlOleDb.OleDbParameter("ISQMTH", SqlOleDb.OleDbType.Boolean, 1, "ISQMTH"), New SqlOleDb.OleDbParameter("ISWLHS", SqlOleDb.OleDbType.Boolean, 1, "ISWLHS"), New SqlOleDb.OleDbParameter("ISSJHS", SqlOleDb.OleDbType.Boolean, 1, "ISSJHS"), New SqlOleDb.OleDbParameter("ISXJKM", SqlOleDb.OleDbType.Boolean, 1, "ISXJKM"), New SqlOleDb.OleDbParameter("ISYHKM", SqlOleDb.OleDbType.Boolean, 1, "ISYHKM"), New SqlOleDb.OleDbParameter("ISRJZ", SqlOleDb.OleDbType.Boolean, 1, "ISRJZ"), New SqlOleDb.OleDbParameter("ISDJXJ", SqlOleDb.OleDbType.Boolean, 1, "ISDJXJ"), New SqlOleDb.OleDbParameter("DWZ", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZ"), New SqlOleDb.OleDbParameter("DWZDW", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New SqlOleDb.OleDbParameter("DWRATE", SqlOleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("ISKHWL", SqlOleDb.OleDbType.Boolean, 1, "ISKHWL"), New SqlOleDb.OleDbParameter("ISGYSWL", SqlOleDb.OleDbType.Boolean, 1, "ISGYSWL"), New SqlOleDb.OleDbParameter("ISBMWL", SqlOleDb.OleDbType.Boolean, 1, "ISBMWL"), New SqlOleDb.OleDbParameter("ISRYWL", SqlOleDb.OleDbType.Boolean, 1, "ISRYWL"), New SqlOleDb.OleDbParameter("ISWLWL", SqlOleDb.OleDbType.Boolean, 1, "ISWLWL"), New SqlOleDb.OleDbParameter("ISCKWL", SqlOleDb.OleDbType.Boolean, 1, "ISCKWL"), New SqlOleDb.OleDbParameter("ISXJLL", SqlOleDb.OleDbType.Boolean, 1, "ISXJLL"), New SqlOleDb.OleDbParameter("QTHSXM", SqlOleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 120, "MEMO"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.VarChar, 6, "YER"), New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.[Currency], 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.[Currency], 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.[Currency], 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.[Currency], 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT11", SqlOleDb.OleDbType.[Currency], 8, "DAT11"), New SqlOleDb.OleDbParameter("DAT12", SqlOleDb.OleDbType.[Currency], 8, "DAT12"), New SqlOleDb.OleDbParameter("DAT13", SqlOleDb.OleDbType.[Currency], 8, "DAT13"), New SqlOleDb.OleDbParameter("DAT14", SqlOleDb.OleDbType.[Currency], 8, "DAT14"), New SqlOleDb.OleDbParameter("DAT21", SqlOleDb.OleDbType.[Currency], 8, "DAT21"), New SqlOleDb.OleDbParameter("DAT22", SqlOleDb.OleDbType.[Currency], 8, "DAT22"), New SqlOleDb.OleDbParameter("DAT23", SqlOleDb.OleDbType.[Currency], 8, "DAT23"), New SqlOleDb.OleDbParameter("DAT24", SqlOleDb.OleDbType.[Currency], 8, "DAT24"), New SqlOleDb.OleDbParameter("DAT31", SqlOleDb.OleDbType.[Currency], 8, "DAT31"), New SqlOleDb.OleDbParameter("DAT32", SqlOleDb.OleDbType.[Currency], 8, "DAT32"), New SqlOleDb.OleDbParameter("DAT33", SqlOleDb.OleDbType.[Currency], 8, "DAT33"), New SqlOleDb.OleDbParameter("DAT34", SqlOleDb.OleDbType.[Currency], 8, "DAT34"), New SqlOleDb.OleDbParameter("TMP2", SqlOleDb.OleDbType.[Currency], 8, "TMP2"), New SqlOleDb.OleDbParameter("TMP3", SqlOleDb.OleDbType.[Currency], 8, "TMP3"), New SqlOleDb.OleDbParameter("TMP4", SqlOleDb.OleDbType.[Currency], 8, "TMP4"), New SqlOleDb.OleDbParameter("TMP5", SqlOleDb.OleDbType.[Currency], 8, "TMP5"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("EXP1", SqlOleDb.OleDbType.VarChar, 20, "EXP1"), New SqlOleDb.OleDbParameter("EXP2", SqlOleDb.OleDbType.LongVarWChar, 50, "EXP2"), New SqlOleDb.OleDbParameter("EXP3", SqlOleDb.OleDbType.BigInt, 8, "EXP3"), New SqlOleDb.OleDbParameter("PX1", SqlOleDb.OleDbType.VarChar, 20, "PX1"), New SqlOleDb.OleDbParameter("PX2", SqlOleDb.OleDbType.VarChar, 20, "PX2"), New SqlOleDb.OleDbParameter("PX3", SqlOleDb.OleDbType.VarChar, 20, "PX3"), New SqlOleDb.OleDbParameter("PX4", SqlOleDb.OleDbType.VarChar, 20, "PX4"), New SqlOleDb.OleDbParameter("PX5", SqlOleDb.OleDbType.VarChar, 20, "PX5"), New SqlOleDb.OleDbParameter("DAT01N", SqlOleDb.OleDbType.[Currency], 8, "DAT01N"), New SqlOleDb.OleDbParameter("DAT02N", SqlOleDb.OleDbType.[Currency], 8, "DAT02N"), New SqlOleDb.OleDbParameter("DAT03N", SqlOleDb.OleDbType.[Currency], 8, "DAT03N"), New SqlOleDb.OleDbParameter("DAT04N", SqlOleDb.OleDbType.[Currency], 8, "DAT04N"), New SqlOleDb.OleDbParameter("DAT05N", SqlOleDb.OleDbType.[Currency], 8, "DAT05N"), New SqlOleDb.OleDbParameter("PXID1", SqlOleDb.OleDbType.BigInt, 8, "PXID1"), New SqlOleDb.OleDbParameter("PXID2", SqlOleDb.OleDbType.BigInt, 8, "PXID2"), New SqlOleDb.OleDbParameter("PXID3", SqlOleDb.OleDbType.BigInt, 8, "PXID3"), New SqlOleDb.OleDbParameter("PXID4", SqlOleDb.OleDbType.BigInt, 8, "PXID4"), New SqlOleDb.OleDbParameter("PXID5", SqlOleDb.OleDbType.BigInt, 8, "PXID5"), New SqlOleDb.OleDbParameter("TXT01N", SqlOleDb.OleDbType.VarChar, 10, "TXT01N"), New SqlOleDb.OleDbParameter("TXT02N", SqlOleDb.OleDbType.VarChar, 10, "TXT02N"), New SqlOleDb.OleDbParameter("TXT03N", SqlOleDb.OleDbType.VarChar, 10, "TXT03N"), New SqlOleDb.OleDbParameter("TXT04N", SqlOleDb.OleDbType.VarChar, 10, "TXT04N"), New SqlOleDb.OleDbParameter("TXT05N", SqlOleDb.OleDbType.VarChar, 10, "TXT05N"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.[Currency], 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.[Currency], 8, "DAT06"), New SqlOleDb.OleDbParameter("DAT15", SqlOleDb.OleDbType.[Currency], 8, "DAT15"), New SqlOleDb.OleDbParameter("DAT16", SqlOleDb.OleDbType.[Currency], 8, "DAT16"), New SqlOleDb.OleDbParameter("DAT25", SqlOleDb.OleDbType.[Currency], 8, "DAT25"), New SqlOleDb.OleDbParameter("DAT26", SqlOleDb.OleDbType.[Currency], 8, "DAT26"), New SqlOleDb.OleDbParameter("DAT35", SqlOleDb.OleDbType.[Currency], 8, "DAT35"), New SqlOleDb.OleDbParameter("DAT36", SqlOleDb.OleDbType.[Currency], 8, "DAT36"), New SqlOleDb.OleDbParameter("TMP1", SqlOleDb.OleDbType.[Currency], 8, "TMP1"), New SqlOleDb.OleDbParameter("DAT06N", SqlOleDb.OleDbType.[Currency], 8, "DAT06N"), New SqlOleDb.OleDbParameter("DAT07N", SqlOleDb.OleDbType.[Currency], 8, "DAT07N"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(326, 73)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 21)
        Me.TextBox3.TabIndex = 27
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        Me.DsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tcDet
        '
        Me.tcDet.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tcDet.Controls.Add(Me.tabData)
        Me.tcDet.Controls.Add(Me.tabStandard)
        Me.tcDet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tcDet.Location = New System.Drawing.Point(3, 147)
        Me.tcDet.Name = "tcDet"
        Me.tcDet.SelectedIndex = 0
        Me.tcDet.Size = New System.Drawing.Size(886, 343)
        Me.tcDet.TabIndex = 113
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.dgvMain)
        Me.tabData.Controls.Add(Me.txtDAT05)
        Me.tabData.Controls.Add(Me.Label13)
        Me.tabData.Controls.Add(Me.txtDAT01)
        Me.tabData.Controls.Add(Me.Label11)
        Me.tabData.Controls.Add(Me.cmbTYPID)
        Me.tabData.Controls.Add(Me.cmbTYPBH)
        Me.tabData.Controls.Add(Me.chkISQMTH)
        Me.tabData.Controls.Add(Me.txtMEMO)
        Me.tabData.Controls.Add(Me.Label9)
        Me.tabData.Controls.Add(Me.chkISXJLL)
        Me.tabData.Controls.Add(Me.chkISCKWL)
        Me.tabData.Controls.Add(Me.chkISWLWL)
        Me.tabData.Controls.Add(Me.chkISGYSWL)
        Me.tabData.Controls.Add(Me.chkISRYWL)
        Me.tabData.Controls.Add(Me.chkISBMWL)
        Me.tabData.Controls.Add(Me.chkISKHWL)
        Me.tabData.Controls.Add(Me.chkISWLHS)
        Me.tabData.Controls.Add(Me.chkISDJXJ)
        Me.tabData.Controls.Add(Me.chkISRJZ)
        Me.tabData.Controls.Add(Me.chkISYHKM)
        Me.tabData.Controls.Add(Me.chkISXJKM)
        Me.tabData.Controls.Add(Me.chkISSJHS)
        Me.tabData.Controls.Add(Me.pnlInit1)
        Me.tabData.Location = New System.Drawing.Point(4, 4)
        Me.tabData.Name = "tabData"
        Me.tabData.Padding = New System.Windows.Forms.Padding(3)
        Me.tabData.Size = New System.Drawing.Size(878, 316)
        Me.tabData.TabIndex = 0
        Me.tabData.Text = "本期预算金额设置    "
        Me.tabData.UseVisualStyleBackColor = True
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AutoGenerateColumns = False
        Me.dgvMain.BackgroundColor = System.Drawing.Color.White
        Me.dgvMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.DataSource = Me.DsMain
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvMain.Location = New System.Drawing.Point(3, 3)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowHeadersWidth = 36
        Me.dgvMain.RowTemplate.Height = 23
        Me.dgvMain.Size = New System.Drawing.Size(872, 248)
        Me.dgvMain.TabIndex = 236
        '
        'txtDAT05
        '
        Me.txtDAT05.ForeColor = System.Drawing.Color.Black
        Me.txtDAT05.Location = New System.Drawing.Point(587, 126)
        Me.txtDAT05.Name = "txtDAT05"
        Me.txtDAT05.Size = New System.Drawing.Size(152, 23)
        Me.txtDAT05.TabIndex = 231
        Me.txtDAT05.TabStop = False
        Me.txtDAT05.Tag = "DAT05"
        Me.txtDAT05.Text = "0"
        Me.txtDAT05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDAT05.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(511, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 232
        Me.Label13.Text = "期初原币:"
        Me.Label13.Visible = False
        '
        'txtDAT01
        '
        Me.txtDAT01.ForeColor = System.Drawing.Color.Black
        Me.txtDAT01.Location = New System.Drawing.Point(81, 125)
        Me.txtDAT01.Name = "txtDAT01"
        Me.txtDAT01.Size = New System.Drawing.Size(156, 23)
        Me.txtDAT01.TabIndex = 23
        Me.txtDAT01.TabStop = False
        Me.txtDAT01.Tag = "DAT01"
        Me.txtDAT01.Text = "0"
        Me.txtDAT01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDAT01.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 130)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 203
        Me.Label11.Text = "期初数量:"
        Me.Label11.Visible = False
        '
        'cmbTYPID
        '
        Me.cmbTYPID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPID.FormattingEnabled = True
        Me.cmbTYPID.Location = New System.Drawing.Point(81, 186)
        Me.cmbTYPID.Name = "cmbTYPID"
        Me.cmbTYPID.Size = New System.Drawing.Size(56, 22)
        Me.cmbTYPID.TabIndex = 175
        Me.cmbTYPID.TabStop = False
        Me.cmbTYPID.Tag = ""
        Me.cmbTYPID.Visible = False
        '
        'cmbTYPBH
        '
        Me.cmbTYPBH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPBH.FormattingEnabled = True
        Me.cmbTYPBH.Location = New System.Drawing.Point(81, 158)
        Me.cmbTYPBH.Name = "cmbTYPBH"
        Me.cmbTYPBH.Size = New System.Drawing.Size(56, 22)
        Me.cmbTYPBH.TabIndex = 174
        Me.cmbTYPBH.TabStop = False
        Me.cmbTYPBH.Tag = ""
        Me.cmbTYPBH.Visible = False
        '
        'chkISQMTH
        '
        Me.chkISQMTH.AutoSize = True
        Me.chkISQMTH.Location = New System.Drawing.Point(631, 181)
        Me.chkISQMTH.Name = "chkISQMTH"
        Me.chkISQMTH.Size = New System.Drawing.Size(82, 18)
        Me.chkISQMTH.TabIndex = 22
        Me.chkISQMTH.Tag = "ISQMTH"
        Me.chkISQMTH.Text = "期末调汇"
        Me.chkISQMTH.UseVisualStyleBackColor = True
        Me.chkISQMTH.Visible = False
        '
        'txtMEMO
        '
        Me.txtMEMO.Location = New System.Drawing.Point(81, 221)
        Me.txtMEMO.Name = "txtMEMO"
        Me.txtMEMO.ReadOnly = True
        Me.txtMEMO.Size = New System.Drawing.Size(659, 23)
        Me.txtMEMO.TabIndex = 230
        Me.txtMEMO.TabStop = False
        Me.txtMEMO.Tag = "MEMO"
        Me.txtMEMO.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 225)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 14)
        Me.Label9.TabIndex = 173
        Me.Label9.Text = "项目全名:"
        Me.Label9.Visible = False
        '
        'chkISXJLL
        '
        Me.chkISXJLL.AutoSize = True
        Me.chkISXJLL.Location = New System.Drawing.Point(631, 157)
        Me.chkISXJLL.Name = "chkISXJLL"
        Me.chkISXJLL.Size = New System.Drawing.Size(110, 18)
        Me.chkISXJLL.TabIndex = 21
        Me.chkISXJLL.Tag = "ISXJLL"
        Me.chkISXJLL.Text = "现金流量项目"
        Me.chkISXJLL.UseVisualStyleBackColor = True
        Me.chkISXJLL.Visible = False
        '
        'chkISCKWL
        '
        Me.chkISCKWL.AutoSize = True
        Me.chkISCKWL.Location = New System.Drawing.Point(471, 229)
        Me.chkISCKWL.Name = "chkISCKWL"
        Me.chkISCKWL.Size = New System.Drawing.Size(82, 18)
        Me.chkISCKWL.TabIndex = 20
        Me.chkISCKWL.Tag = "ISCKWL"
        Me.chkISCKWL.Text = "仓库核算"
        Me.chkISCKWL.UseVisualStyleBackColor = True
        Me.chkISCKWL.Visible = False
        '
        'chkISWLWL
        '
        Me.chkISWLWL.AutoSize = True
        Me.chkISWLWL.Location = New System.Drawing.Point(471, 205)
        Me.chkISWLWL.Name = "chkISWLWL"
        Me.chkISWLWL.Size = New System.Drawing.Size(82, 18)
        Me.chkISWLWL.TabIndex = 19
        Me.chkISWLWL.Tag = "ISWLWL"
        Me.chkISWLWL.Text = "物料核算"
        Me.chkISWLWL.UseVisualStyleBackColor = True
        Me.chkISWLWL.Visible = False
        '
        'chkISGYSWL
        '
        Me.chkISGYSWL.AutoSize = True
        Me.chkISGYSWL.Location = New System.Drawing.Point(471, 181)
        Me.chkISGYSWL.Name = "chkISGYSWL"
        Me.chkISGYSWL.Size = New System.Drawing.Size(82, 18)
        Me.chkISGYSWL.TabIndex = 18
        Me.chkISGYSWL.Tag = "ISGYSWL"
        Me.chkISGYSWL.Text = "供商核算"
        Me.chkISGYSWL.UseVisualStyleBackColor = True
        Me.chkISGYSWL.Visible = False
        '
        'chkISRYWL
        '
        Me.chkISRYWL.AutoSize = True
        Me.chkISRYWL.Location = New System.Drawing.Point(383, 229)
        Me.chkISRYWL.Name = "chkISRYWL"
        Me.chkISRYWL.Size = New System.Drawing.Size(82, 18)
        Me.chkISRYWL.TabIndex = 17
        Me.chkISRYWL.Tag = "ISRYWL"
        Me.chkISRYWL.Text = "人员往来"
        Me.chkISRYWL.UseVisualStyleBackColor = True
        Me.chkISRYWL.Visible = False
        '
        'chkISBMWL
        '
        Me.chkISBMWL.AutoSize = True
        Me.chkISBMWL.Location = New System.Drawing.Point(383, 205)
        Me.chkISBMWL.Name = "chkISBMWL"
        Me.chkISBMWL.Size = New System.Drawing.Size(82, 18)
        Me.chkISBMWL.TabIndex = 16
        Me.chkISBMWL.Tag = "ISBMWL"
        Me.chkISBMWL.Text = "部门往来"
        Me.chkISBMWL.UseVisualStyleBackColor = True
        Me.chkISBMWL.Visible = False
        '
        'chkISKHWL
        '
        Me.chkISKHWL.AutoSize = True
        Me.chkISKHWL.Location = New System.Drawing.Point(383, 181)
        Me.chkISKHWL.Name = "chkISKHWL"
        Me.chkISKHWL.Size = New System.Drawing.Size(82, 18)
        Me.chkISKHWL.TabIndex = 15
        Me.chkISKHWL.Tag = "ISKHWL"
        Me.chkISKHWL.Text = "客户往来"
        Me.chkISKHWL.UseVisualStyleBackColor = True
        Me.chkISKHWL.Visible = False
        '
        'chkISWLHS
        '
        Me.chkISWLHS.AutoSize = True
        Me.chkISWLHS.Location = New System.Drawing.Point(383, 157)
        Me.chkISWLHS.Name = "chkISWLHS"
        Me.chkISWLHS.Size = New System.Drawing.Size(110, 18)
        Me.chkISWLHS.TabIndex = 14
        Me.chkISWLHS.Tag = "ISWLHS"
        Me.chkISWLHS.Text = "业务往来核算"
        Me.chkISWLHS.UseVisualStyleBackColor = True
        Me.chkISWLHS.Visible = False
        '
        'chkISDJXJ
        '
        Me.chkISDJXJ.AutoSize = True
        Me.chkISDJXJ.Location = New System.Drawing.Point(201, 229)
        Me.chkISDJXJ.Name = "chkISDJXJ"
        Me.chkISDJXJ.Size = New System.Drawing.Size(96, 18)
        Me.chkISDJXJ.TabIndex = 13
        Me.chkISDJXJ.Tag = "ISDJXJ"
        Me.chkISDJXJ.Text = "现金等价物"
        Me.chkISDJXJ.UseVisualStyleBackColor = True
        Me.chkISDJXJ.Visible = False
        '
        'chkISRJZ
        '
        Me.chkISRJZ.AutoSize = True
        Me.chkISRJZ.Location = New System.Drawing.Point(201, 205)
        Me.chkISRJZ.Name = "chkISRJZ"
        Me.chkISRJZ.Size = New System.Drawing.Size(82, 18)
        Me.chkISRJZ.TabIndex = 12
        Me.chkISRJZ.Tag = "ISRJZ"
        Me.chkISRJZ.Text = "出日记帐"
        Me.chkISRJZ.UseVisualStyleBackColor = True
        Me.chkISRJZ.Visible = False
        '
        'chkISYHKM
        '
        Me.chkISYHKM.AutoSize = True
        Me.chkISYHKM.Location = New System.Drawing.Point(201, 181)
        Me.chkISYHKM.Name = "chkISYHKM"
        Me.chkISYHKM.Size = New System.Drawing.Size(82, 18)
        Me.chkISYHKM.TabIndex = 11
        Me.chkISYHKM.Tag = "ISYHKM"
        Me.chkISYHKM.Text = "银行科目"
        Me.chkISYHKM.UseVisualStyleBackColor = True
        Me.chkISYHKM.Visible = False
        '
        'chkISXJKM
        '
        Me.chkISXJKM.AutoSize = True
        Me.chkISXJKM.Location = New System.Drawing.Point(201, 157)
        Me.chkISXJKM.Name = "chkISXJKM"
        Me.chkISXJKM.Size = New System.Drawing.Size(82, 18)
        Me.chkISXJKM.TabIndex = 10
        Me.chkISXJKM.Tag = "ISXJKM"
        Me.chkISXJKM.Text = "现金科目"
        Me.chkISXJKM.UseVisualStyleBackColor = True
        Me.chkISXJKM.Visible = False
        '
        'chkISSJHS
        '
        Me.chkISSJHS.AutoSize = True
        Me.chkISSJHS.Location = New System.Drawing.Point(630, 205)
        Me.chkISSJHS.Name = "chkISSJHS"
        Me.chkISSJHS.Size = New System.Drawing.Size(138, 18)
        Me.chkISSJHS.TabIndex = 6
        Me.chkISSJHS.Tag = "ISSJHS"
        Me.chkISSJHS.Text = "数量金额辅助核算"
        Me.chkISSJHS.UseVisualStyleBackColor = True
        Me.chkISSJHS.Visible = False
        '
        'pnlInit1
        '
        Me.pnlInit1.Controls.Add(Me.btnDelrow)
        Me.pnlInit1.Controls.Add(Me.btnTwo)
        Me.pnlInit1.Controls.Add(Me.btnPerson)
        Me.pnlInit1.Controls.Add(Me.btnDept)
        Me.pnlInit1.Controls.Add(Me.Label17)
        Me.pnlInit1.Controls.Add(Me.Label12)
        Me.pnlInit1.Controls.Add(Me.Label16)
        Me.pnlInit1.Controls.Add(Me.Label15)
        Me.pnlInit1.Controls.Add(Me.Label14)
        Me.pnlInit1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlInit1.Location = New System.Drawing.Point(3, 251)
        Me.pnlInit1.Name = "pnlInit1"
        Me.pnlInit1.Size = New System.Drawing.Size(872, 62)
        Me.pnlInit1.TabIndex = 247
        '
        'btnDelrow
        '
        Me.btnDelrow.Location = New System.Drawing.Point(817, 7)
        Me.btnDelrow.Name = "btnDelrow"
        Me.btnDelrow.Size = New System.Drawing.Size(102, 27)
        Me.btnDelrow.TabIndex = 254
        Me.btnDelrow.Text = "删除表格行&Z"
        Me.btnDelrow.UseVisualStyleBackColor = True
        '
        'btnTwo
        '
        Me.btnTwo.ForeColor = System.Drawing.Color.Black
        Me.btnTwo.Location = New System.Drawing.Point(349, 8)
        Me.btnTwo.Name = "btnTwo"
        Me.btnTwo.Size = New System.Drawing.Size(122, 26)
        Me.btnTwo.TabIndex = 252
        Me.btnTwo.Text = "初始化单个预算"
        Me.btnTwo.UseVisualStyleBackColor = True
        '
        'btnPerson
        '
        Me.btnPerson.ForeColor = System.Drawing.Color.Black
        Me.btnPerson.Location = New System.Drawing.Point(186, 8)
        Me.btnPerson.Name = "btnPerson"
        Me.btnPerson.Size = New System.Drawing.Size(148, 26)
        Me.btnPerson.TabIndex = 251
        Me.btnPerson.Text = "批量初始化个人预算"
        Me.btnPerson.UseVisualStyleBackColor = True
        '
        'btnDept
        '
        Me.btnDept.ForeColor = System.Drawing.Color.Black
        Me.btnDept.Location = New System.Drawing.Point(24, 8)
        Me.btnDept.Name = "btnDept"
        Me.btnDept.Size = New System.Drawing.Size(149, 26)
        Me.btnDept.TabIndex = 250
        Me.btnDept.Text = "批量初始化部门预算"
        Me.btnDept.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label17.ForeColor = System.Drawing.Color.DarkRed
        Me.Label17.Location = New System.Drawing.Point(30, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(826, 14)
        Me.Label17.TabIndex = 255
        Me.Label17.Text = "提醒:上级科目不需初始化预算，其预算额由下级科目的预算自动汇总.另外在初始化预算或改动资料以后要及时点击[存储]按钮保存!"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.DarkRed
        Me.Label12.Location = New System.Drawing.Point(27, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(755, 12)
        Me.Label12.TabIndex = 253
        Me.Label12.Text = "2、会计期间: 通常以自然月进行划分;会计期间在月末结转后会转入下一会计期间,而预算期间在月末结转时同时进行结算才会转入新的预算期"
        Me.Label12.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.DarkRed
        Me.Label16.Location = New System.Drawing.Point(27, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(851, 12)
        Me.Label16.TabIndex = 249
        Me.Label16.Text = "1、预算期间=2011 表示2011年度预算;预算期间=20111 表示2011年1季度预算;预算期间=201101 表示2011年1月预算;年度、季度、月度分别以四、五、六位表示"
        Me.Label16.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.DarkRed
        Me.Label15.Location = New System.Drawing.Point(27, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(677, 12)
        Me.Label15.TabIndex = 248
        Me.Label15.Text = "4、增量预算法: 以基期成本费用水平为基础，结合预算账期的业务量以及有关降低成本的措施，通过调整原有预算额进行编制;"
        Me.Label15.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.DarkRed
        Me.Label14.Location = New System.Drawing.Point(27, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(485, 12)
        Me.Label14.TabIndex = 247
        Me.Label14.Text = "3、零基预算法: 以零为基础编制计划和预算，主要用于管理费用、销售费用等预算的编制;"
        Me.Label14.Visible = False
        '
        'tabStandard
        '
        Me.tabStandard.Controls.Add(Me.btnGWLB)
        Me.tabStandard.Controls.Add(Me.Label24)
        Me.tabStandard.Controls.Add(Me.dgv1)
        Me.tabStandard.Controls.Add(Me.Label23)
        Me.tabStandard.Controls.Add(Me.btnDelrow1)
        Me.tabStandard.Controls.Add(Me.btnGW)
        Me.tabStandard.Location = New System.Drawing.Point(4, 4)
        Me.tabStandard.Name = "tabStandard"
        Me.tabStandard.Padding = New System.Windows.Forms.Padding(3)
        Me.tabStandard.Size = New System.Drawing.Size(878, 316)
        Me.tabStandard.TabIndex = 1
        Me.tabStandard.Text = "其它可选设置    "
        Me.tabStandard.UseVisualStyleBackColor = True
        '
        'btnGWLB
        '
        Me.btnGWLB.ForeColor = System.Drawing.Color.Black
        Me.btnGWLB.Location = New System.Drawing.Point(788, 276)
        Me.btnGWLB.Name = "btnGWLB"
        Me.btnGWLB.Size = New System.Drawing.Size(103, 27)
        Me.btnGWLB.TabIndex = 254
        Me.btnGWLB.Text = "查看岗位类别"
        Me.btnGWLB.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label24.ForeColor = System.Drawing.Color.Maroon
        Me.Label24.Location = New System.Drawing.Point(37, 306)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(644, 14)
        Me.Label24.TabIndex = 253
        Me.Label24.Text = "2、对于差旅费类的预算科目可以在此页设置报销标准以供员工填借款单时参照,非差旅类科目可不设置!"
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AutoGenerateColumns = False
        Me.dgv1.BackgroundColor = System.Drawing.Color.White
        Me.dgv1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.DataSource = Me.DsMain
        Me.dgv1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgv1.Location = New System.Drawing.Point(4, 6)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.RowHeadersWidth = 36
        Me.dgv1.RowTemplate.Height = 23
        Me.dgv1.Size = New System.Drawing.Size(927, 258)
        Me.dgv1.TabIndex = 252
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label23.ForeColor = System.Drawing.Color.Maroon
        Me.Label23.Location = New System.Drawing.Point(296, 283)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(385, 14)
        Me.Label23.TabIndex = 251
        Me.Label23.Text = "1、资料有变动后请点击工具栏中的[存储]按钮及时保存更新!"
        '
        'btnDelrow1
        '
        Me.btnDelrow1.Location = New System.Drawing.Point(172, 276)
        Me.btnDelrow1.Name = "btnDelrow1"
        Me.btnDelrow1.Size = New System.Drawing.Size(102, 27)
        Me.btnDelrow1.TabIndex = 250
        Me.btnDelrow1.Text = "删除表格行&Z"
        Me.btnDelrow1.UseVisualStyleBackColor = True
        '
        'btnGW
        '
        Me.btnGW.ForeColor = System.Drawing.Color.Black
        Me.btnGW.Location = New System.Drawing.Point(11, 276)
        Me.btnGW.Name = "btnGW"
        Me.btnGW.Size = New System.Drawing.Size(160, 26)
        Me.btnGW.TabIndex = 247
        Me.btnGW.Text = "初始化岗位报销标准"
        Me.btnGW.UseVisualStyleBackColor = True
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvData.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.tvData.ForeColor = System.Drawing.Color.Blue
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.ImageIndex = 0
        Me.tvData.ImageList = Me.img
        Me.tvData.Indent = 30
        Me.tvData.ItemHeight = 30
        Me.tvData.Location = New System.Drawing.Point(3, 3)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(188, 290)
        Me.tvData.TabIndex = 3
        Me.tvData.Visible = False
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
        'chkView
        '
        Me.chkView.AutoSize = True
        Me.chkView.Location = New System.Drawing.Point(8, 8)
        Me.chkView.Name = "chkView"
        Me.chkView.Size = New System.Drawing.Size(54, 18)
        Me.chkView.TabIndex = 67
        Me.chkView.Text = "视图"
        Me.chkView.UseVisualStyleBackColor = True
        '
        'pnlCheck
        '
        Me.pnlCheck.BackColor = System.Drawing.Color.White
        Me.pnlCheck.Controls.Add(Me.picSH)
        Me.pnlCheck.Controls.Add(Me.Label18)
        Me.pnlCheck.Controls.Add(Me.txtSHGH)
        Me.pnlCheck.Controls.Add(Me.txtSHDAT)
        Me.pnlCheck.Controls.Add(Me.txtSHNAM)
        Me.pnlCheck.Controls.Add(Me.Label21)
        Me.pnlCheck.Controls.Add(Me.Label26)
        Me.pnlCheck.Controls.Add(Me.Label34)
        Me.pnlCheck.Controls.Add(Me.TextBox38)
        Me.pnlCheck.Controls.Add(Me.TextBox36)
        Me.pnlCheck.Controls.Add(Me.TextBox37)
        Me.pnlCheck.Controls.Add(Me.Label37)
        Me.pnlCheck.Controls.Add(Me.txtSHZT)
        Me.pnlCheck.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlCheck.Location = New System.Drawing.Point(3, 490)
        Me.pnlCheck.Name = "pnlCheck"
        Me.pnlCheck.Size = New System.Drawing.Size(886, 87)
        Me.pnlCheck.TabIndex = 121
        '
        'picSH
        '
        Me.picSH.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picSH.Location = New System.Drawing.Point(307, 53)
        Me.picSH.Name = "picSH"
        Me.picSH.Size = New System.Drawing.Size(156, 24)
        Me.picSH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSH.TabIndex = 208
        Me.picSH.TabStop = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(239, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 14)
        Me.Label18.TabIndex = 207
        Me.Label18.Text = "审核用户:"
        '
        'txtSHGH
        '
        Me.txtSHGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHGH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHGH.Location = New System.Drawing.Point(308, 14)
        Me.txtSHGH.Name = "txtSHGH"
        Me.txtSHGH.ReadOnly = True
        Me.txtSHGH.Size = New System.Drawing.Size(65, 16)
        Me.txtSHGH.TabIndex = 206
        Me.txtSHGH.TabStop = False
        Me.txtSHGH.Tag = "SHGH"
        Me.txtSHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSHDAT
        '
        Me.txtSHDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHDAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHDAT.Location = New System.Drawing.Point(308, 35)
        Me.txtSHDAT.Name = "txtSHDAT"
        Me.txtSHDAT.ReadOnly = True
        Me.txtSHDAT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHDAT.TabIndex = 205
        Me.txtSHDAT.TabStop = False
        Me.txtSHDAT.Tag = "SHDAT"
        Me.txtSHDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSHNAM
        '
        Me.txtSHNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHNAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHNAM.Location = New System.Drawing.Point(379, 14)
        Me.txtSHNAM.Name = "txtSHNAM"
        Me.txtSHNAM.ReadOnly = True
        Me.txtSHNAM.Size = New System.Drawing.Size(81, 16)
        Me.txtSHNAM.TabIndex = 204
        Me.txtSHNAM.TabStop = False
        Me.txtSHNAM.Tag = "SHNAM"
        Me.txtSHNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(239, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 14)
        Me.Label21.TabIndex = 203
        Me.Label21.Text = "审核日期:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(239, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 202
        Me.Label26.Text = "审核状态:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(11, 13)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 14)
        Me.Label34.TabIndex = 201
        Me.Label34.Text = "创建用户:"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox38.Location = New System.Drawing.Point(81, 14)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(60, 16)
        Me.TextBox38.TabIndex = 200
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CRTGH"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox36.Location = New System.Drawing.Point(81, 34)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(137, 16)
        Me.TextBox36.TabIndex = 199
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CRTDAT"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox37.Location = New System.Drawing.Point(147, 14)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(72, 16)
        Me.TextBox37.TabIndex = 198
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CRTNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(12, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 197
        Me.Label37.Text = "创建日期:"
        '
        'txtSHZT
        '
        Me.txtSHZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHZT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHZT.Location = New System.Drawing.Point(311, 57)
        Me.txtSHZT.Name = "txtSHZT"
        Me.txtSHZT.ReadOnly = True
        Me.txtSHZT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHZT.TabIndex = 209
        Me.txtSHZT.TabStop = False
        Me.txtSHZT.Tag = "SHZT"
        Me.txtSHZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'adpMain
        '
        Me.adpMain.DeleteCommand = Me.OleDbCommand1
        Me.adpMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adpMain.InsertCommand = Me.OleDbCommand2
        Me.adpMain.SelectCommand = Me.OleDbCommand3
        Me.adpMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adpMain.UpdateCommand = Me.OleDbCommand4
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "DELETE FROM TBYSSYSXM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand1.CommandTimeout = 0
        Me.OleDbCommand1.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = resources.GetString("OleDbCommand2.CommandText")
        Me.OleDbCommand2.CommandTimeout = 0
        Me.OleDbCommand2.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("TYPID", SqlOleDb.OleDbType.BigInt, 8, "TYPID"), New SqlOleDb.OleDbParameter("TYPBH", SqlOleDb.OleDbType.VarChar, 20, "TYPBH"), New SqlOleDb.OleDbParameter("TYPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New SqlOleDb.OleDbParameter("KMBH", SqlOleDb.OleDbType.VarChar, 20, "KMBH"), New SqlOleDb.OleDbParameter("EASYCODE", SqlOleDb.OleDbType.LongVarWChar, 30, "EASYCODE"), New SqlOleDb.OleDbParameter("KMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "KMMC"), New SqlOleDb.OleDbParameter("YEFX", SqlOleDb.OleDbType.LongVarWChar, 2, "YEFX"), New SqlOleDb.OleDbParameter("JDBH", SqlOleDb.OleDbType.Integer, 4, "JDBH"), New SqlOleDb.OleDbParameter("HSWB", SqlOleDb.OleDbType.VarChar, 10, "HSWB"), New SqlOleDb.OleDbParameter("HSWBMC", SqlOleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New SqlOleDb.OleDbParameter("ISQMTH", SqlOleDb.OleDbType.Boolean, 1, "ISQMTH"), New SqlOleDb.OleDbParameter("ISWLHS", SqlOleDb.OleDbType.Boolean, 1, "ISWLHS"), New SqlOleDb.OleDbParameter("ISSJHS", SqlOleDb.OleDbType.Boolean, 1, "ISSJHS"), New SqlOleDb.OleDbParameter("ISXJKM", SqlOleDb.OleDbType.Boolean, 1, "ISXJKM"), New SqlOleDb.OleDbParameter("ISYHKM", SqlOleDb.OleDbType.Boolean, 1, "ISYHKM"), New SqlOleDb.OleDbParameter("ISRJZ", SqlOleDb.OleDbType.Boolean, 1, "ISRJZ"), New SqlOleDb.OleDbParameter("ISDJXJ", SqlOleDb.OleDbType.Boolean, 1, "ISDJXJ"), New SqlOleDb.OleDbParameter("DWZ", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZ"), New SqlOleDb.OleDbParameter("DWZDW", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New SqlOleDb.OleDbParameter("DWRATE", SqlOleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("ISKHWL", SqlOleDb.OleDbType.Boolean, 1, "ISKHWL"), New SqlOleDb.OleDbParameter("ISGYSWL", SqlOleDb.OleDbType.Boolean, 1, "ISGYSWL"), New SqlOleDb.OleDbParameter("ISBMWL", SqlOleDb.OleDbType.Boolean, 1, "ISBMWL"), New SqlOleDb.OleDbParameter("ISRYWL", SqlOleDb.OleDbType.Boolean, 1, "ISRYWL"), New SqlOleDb.OleDbParameter("ISWLWL", SqlOleDb.OleDbType.Boolean, 1, "ISWLWL"), New SqlOleDb.OleDbParameter("ISCKWL", SqlOleDb.OleDbType.Boolean, 1, "ISCKWL"), New SqlOleDb.OleDbParameter("ISXJLL", SqlOleDb.OleDbType.Boolean, 1, "ISXJLL"), New SqlOleDb.OleDbParameter("QTHSXM", SqlOleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 120, "MEMO"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.[Char], 6, "YER"), New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.[Currency], 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.[Currency], 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.[Currency], 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.[Currency], 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT11", SqlOleDb.OleDbType.[Currency], 8, "DAT11"), New SqlOleDb.OleDbParameter("DAT12", SqlOleDb.OleDbType.[Currency], 8, "DAT12"), New SqlOleDb.OleDbParameter("DAT13", SqlOleDb.OleDbType.[Currency], 8, "DAT13"), New SqlOleDb.OleDbParameter("DAT14", SqlOleDb.OleDbType.[Currency], 8, "DAT14"), New SqlOleDb.OleDbParameter("DAT21", SqlOleDb.OleDbType.[Currency], 8, "DAT21"), New SqlOleDb.OleDbParameter("DAT22", SqlOleDb.OleDbType.[Currency], 8, "DAT22"), New SqlOleDb.OleDbParameter("DAT23", SqlOleDb.OleDbType.[Currency], 8, "DAT23"), New SqlOleDb.OleDbParameter("DAT24", SqlOleDb.OleDbType.[Currency], 8, "DAT24"), New SqlOleDb.OleDbParameter("DAT31", SqlOleDb.OleDbType.[Currency], 8, "DAT31"), New SqlOleDb.OleDbParameter("DAT32", SqlOleDb.OleDbType.[Currency], 8, "DAT32"), New SqlOleDb.OleDbParameter("DAT33", SqlOleDb.OleDbType.[Currency], 8, "DAT33"), New SqlOleDb.OleDbParameter("DAT34", SqlOleDb.OleDbType.[Currency], 8, "DAT34"), New SqlOleDb.OleDbParameter("TMP1", SqlOleDb.OleDbType.[Currency], 8, "TMP1"), New SqlOleDb.OleDbParameter("TMP2", SqlOleDb.OleDbType.[Currency], 8, "TMP2"), New SqlOleDb.OleDbParameter("TMP3", SqlOleDb.OleDbType.[Currency], 8, "TMP3"), New SqlOleDb.OleDbParameter("TMP4", SqlOleDb.OleDbType.[Currency], 8, "TMP4"), New SqlOleDb.OleDbParameter("TMP5", SqlOleDb.OleDbType.[Currency], 8, "TMP5"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("EXP1", SqlOleDb.OleDbType.VarChar, 20, "EXP1"), New SqlOleDb.OleDbParameter("EXP2", SqlOleDb.OleDbType.LongVarWChar, 50, "EXP2"), New SqlOleDb.OleDbParameter("EXP3", SqlOleDb.OleDbType.BigInt, 8, "EXP3"), New SqlOleDb.OleDbParameter("SHJG", SqlOleDb.OleDbType.Boolean, 1, "SHJG"), New SqlOleDb.OleDbParameter("PX1", SqlOleDb.OleDbType.VarChar, 20, "PX1"), New SqlOleDb.OleDbParameter("PX2", SqlOleDb.OleDbType.VarChar, 20, "PX2"), New SqlOleDb.OleDbParameter("PX3", SqlOleDb.OleDbType.VarChar, 20, "PX3"), New SqlOleDb.OleDbParameter("PX4", SqlOleDb.OleDbType.VarChar, 20, "PX4"), New SqlOleDb.OleDbParameter("PX5", SqlOleDb.OleDbType.VarChar, 20, "PX5"), New SqlOleDb.OleDbParameter("DAT01N", SqlOleDb.OleDbType.[Currency], 8, "DAT01N"), New SqlOleDb.OleDbParameter("DAT02N", SqlOleDb.OleDbType.[Currency], 8, "DAT02N"), New SqlOleDb.OleDbParameter("DAT03N", SqlOleDb.OleDbType.[Currency], 8, "DAT03N"), New SqlOleDb.OleDbParameter("DAT04N", SqlOleDb.OleDbType.[Currency], 8, "DAT04N"), New SqlOleDb.OleDbParameter("DAT05N", SqlOleDb.OleDbType.[Currency], 8, "DAT05N"), New SqlOleDb.OleDbParameter("PXID1", SqlOleDb.OleDbType.BigInt, 8, "PXID1"), New SqlOleDb.OleDbParameter("PXID2", SqlOleDb.OleDbType.BigInt, 8, "PXID2"), New SqlOleDb.OleDbParameter("PXID3", SqlOleDb.OleDbType.BigInt, 8, "PXID3"), New SqlOleDb.OleDbParameter("PXID4", SqlOleDb.OleDbType.BigInt, 8, "PXID4"), New SqlOleDb.OleDbParameter("PXID5", SqlOleDb.OleDbType.BigInt, 8, "PXID5"), New SqlOleDb.OleDbParameter("TXT01N", SqlOleDb.OleDbType.VarChar, 10, "TXT01N"), New SqlOleDb.OleDbParameter("TXT02N", SqlOleDb.OleDbType.VarChar, 10, "TXT02N"), New SqlOleDb.OleDbParameter("TXT03N", SqlOleDb.OleDbType.VarChar, 10, "TXT03N"), New SqlOleDb.OleDbParameter("TXT04N", SqlOleDb.OleDbType.VarChar, 10, "TXT04N"), New SqlOleDb.OleDbParameter("TXT05N", SqlOleDb.OleDbType.VarChar, 10, "TXT05N"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.[Currency], 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.[Currency], 8, "DAT06"), New SqlOleDb.OleDbParameter("DAT15", SqlOleDb.OleDbType.[Currency], 8, "DAT15"), New SqlOleDb.OleDbParameter("DAT16", SqlOleDb.OleDbType.[Currency], 8, "DAT16"), New SqlOleDb.OleDbParameter("DAT25", SqlOleDb.OleDbType.[Currency], 8, "DAT25"), New SqlOleDb.OleDbParameter("DAT26", SqlOleDb.OleDbType.[Currency], 8, "DAT26"), New SqlOleDb.OleDbParameter("DAT35", SqlOleDb.OleDbType.[Currency], 8, "DAT35"), New SqlOleDb.OleDbParameter("DAT36", SqlOleDb.OleDbType.[Currency], 8, "DAT36"), New SqlOleDb.OleDbParameter("DAT06N", SqlOleDb.OleDbType.VarChar, 20, "DAT06N"), New SqlOleDb.OleDbParameter("DAT07N", SqlOleDb.OleDbType.BigInt, 8, "DAT07N"), New SqlOleDb.OleDbParameter("SHZT", SqlOleDb.OleDbType.LongVarWChar, 20, "SHZT")})
        '
        'OleDbCommand3
        '
        Me.OleDbCommand3.CommandText = resources.GetString("OleDbCommand3.CommandText")
        Me.OleDbCommand3.CommandTimeout = 0
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = resources.GetString("OleDbCommand4.CommandText")
        Me.OleDbCommand4.CommandTimeout = 0
        Me.OleDbCommand4.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("TYPID", SqlOleDb.OleDbType.BigInt, 8, "TYPID"), New SqlOleDb.OleDbParameter("TYPBH", SqlOleDb.OleDbType.VarChar, 20, "TYPBH"), New SqlOleDb.OleDbParameter("TYPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "TYPNAM"), New SqlOleDb.OleDbParameter("KMBH", SqlOleDb.OleDbType.VarChar, 20, "KMBH"), New SqlOleDb.OleDbParameter("EASYCODE", SqlOleDb.OleDbType.LongVarWChar, 30, "EASYCODE"), New SqlOleDb.OleDbParameter("KMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "KMMC"), New SqlOleDb.OleDbParameter("YEFX", SqlOleDb.OleDbType.LongVarWChar, 2, "YEFX"), New SqlOleDb.OleDbParameter("JDBH", SqlOleDb.OleDbType.Integer, 4, "JDBH"), New SqlOleDb.OleDbParameter("HSWB", SqlOleDb.OleDbType.VarChar, 10, "HSWB"), New SqlOleDb.OleDbParameter("HSWBMC", SqlOleDb.OleDbType.LongVarWChar, 10, "HSWBMC"), New SqlOleDb.OleDbParameter("ISQMTH", SqlOleDb.OleDbType.Boolean, 1, "ISQMTH"), New SqlOleDb.OleDbParameter("ISWLHS", SqlOleDb.OleDbType.Boolean, 1, "ISWLHS"), New SqlOleDb.OleDbParameter("ISSJHS", SqlOleDb.OleDbType.Boolean, 1, "ISSJHS"), New SqlOleDb.OleDbParameter("ISXJKM", SqlOleDb.OleDbType.Boolean, 1, "ISXJKM"), New SqlOleDb.OleDbParameter("ISYHKM", SqlOleDb.OleDbType.Boolean, 1, "ISYHKM"), New SqlOleDb.OleDbParameter("ISRJZ", SqlOleDb.OleDbType.Boolean, 1, "ISRJZ"), New SqlOleDb.OleDbParameter("ISDJXJ", SqlOleDb.OleDbType.Boolean, 1, "ISDJXJ"), New SqlOleDb.OleDbParameter("DWZ", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZ"), New SqlOleDb.OleDbParameter("DWZDW", SqlOleDb.OleDbType.LongVarWChar, 10, "DWZDW"), New SqlOleDb.OleDbParameter("DWRATE", SqlOleDb.OleDbType.Numeric, 6, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "DWRATE", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("ISKHWL", SqlOleDb.OleDbType.Boolean, 1, "ISKHWL"), New SqlOleDb.OleDbParameter("ISGYSWL", SqlOleDb.OleDbType.Boolean, 1, "ISGYSWL"), New SqlOleDb.OleDbParameter("ISBMWL", SqlOleDb.OleDbType.Boolean, 1, "ISBMWL"), New SqlOleDb.OleDbParameter("ISRYWL", SqlOleDb.OleDbType.Boolean, 1, "ISRYWL"), New SqlOleDb.OleDbParameter("ISWLWL", SqlOleDb.OleDbType.Boolean, 1, "ISWLWL"), New SqlOleDb.OleDbParameter("ISCKWL", SqlOleDb.OleDbType.Boolean, 1, "ISCKWL"), New SqlOleDb.OleDbParameter("ISXJLL", SqlOleDb.OleDbType.Boolean, 1, "ISXJLL"), New SqlOleDb.OleDbParameter("QTHSXM", SqlOleDb.OleDbType.LongVarWChar, 30, "QTHSXM"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 120, "MEMO"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.[Char], 6, "YER"), New SqlOleDb.OleDbParameter("DAT01", SqlOleDb.OleDbType.[Currency], 8, "DAT01"), New SqlOleDb.OleDbParameter("DAT02", SqlOleDb.OleDbType.[Currency], 8, "DAT02"), New SqlOleDb.OleDbParameter("DAT03", SqlOleDb.OleDbType.[Currency], 8, "DAT03"), New SqlOleDb.OleDbParameter("DAT04", SqlOleDb.OleDbType.[Currency], 8, "DAT04"), New SqlOleDb.OleDbParameter("DAT11", SqlOleDb.OleDbType.[Currency], 8, "DAT11"), New SqlOleDb.OleDbParameter("DAT12", SqlOleDb.OleDbType.[Currency], 8, "DAT12"), New SqlOleDb.OleDbParameter("DAT13", SqlOleDb.OleDbType.[Currency], 8, "DAT13"), New SqlOleDb.OleDbParameter("DAT14", SqlOleDb.OleDbType.[Currency], 8, "DAT14"), New SqlOleDb.OleDbParameter("DAT21", SqlOleDb.OleDbType.[Currency], 8, "DAT21"), New SqlOleDb.OleDbParameter("DAT22", SqlOleDb.OleDbType.[Currency], 8, "DAT22"), New SqlOleDb.OleDbParameter("DAT23", SqlOleDb.OleDbType.[Currency], 8, "DAT23"), New SqlOleDb.OleDbParameter("DAT24", SqlOleDb.OleDbType.[Currency], 8, "DAT24"), New SqlOleDb.OleDbParameter("DAT31", SqlOleDb.OleDbType.[Currency], 8, "DAT31"), New SqlOleDb.OleDbParameter("DAT32", SqlOleDb.OleDbType.[Currency], 8, "DAT32"), New SqlOleDb.OleDbParameter("DAT33", SqlOleDb.OleDbType.[Currency], 8, "DAT33"), New SqlOleDb.OleDbParameter("DAT34", SqlOleDb.OleDbType.[Currency], 8, "DAT34"), New SqlOleDb.OleDbParameter("TMP2", SqlOleDb.OleDbType.[Currency], 8, "TMP2"), New SqlOleDb.OleDbParameter("TMP3", SqlOleDb.OleDbType.[Currency], 8, "TMP3"), New SqlOleDb.OleDbParameter("TMP4", SqlOleDb.OleDbType.[Currency], 8, "TMP4"), New SqlOleDb.OleDbParameter("TMP5", SqlOleDb.OleDbType.[Currency], 8, "TMP5"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("SHJG", SqlOleDb.OleDbType.Boolean, 1, "SHJG"), New SqlOleDb.OleDbParameter("EXP1", SqlOleDb.OleDbType.VarChar, 20, "EXP1"), New SqlOleDb.OleDbParameter("EXP2", SqlOleDb.OleDbType.LongVarWChar, 50, "EXP2"), New SqlOleDb.OleDbParameter("EXP3", SqlOleDb.OleDbType.BigInt, 8, "EXP3"), New SqlOleDb.OleDbParameter("PX1", SqlOleDb.OleDbType.VarChar, 20, "PX1"), New SqlOleDb.OleDbParameter("PX2", SqlOleDb.OleDbType.VarChar, 20, "PX2"), New SqlOleDb.OleDbParameter("PX3", SqlOleDb.OleDbType.VarChar, 20, "PX3"), New SqlOleDb.OleDbParameter("PX4", SqlOleDb.OleDbType.VarChar, 20, "PX4"), New SqlOleDb.OleDbParameter("PX5", SqlOleDb.OleDbType.VarChar, 20, "PX5"), New SqlOleDb.OleDbParameter("DAT01N", SqlOleDb.OleDbType.[Currency], 8, "DAT01N"), New SqlOleDb.OleDbParameter("DAT02N", SqlOleDb.OleDbType.[Currency], 8, "DAT02N"), New SqlOleDb.OleDbParameter("DAT03N", SqlOleDb.OleDbType.[Currency], 8, "DAT03N"), New SqlOleDb.OleDbParameter("DAT04N", SqlOleDb.OleDbType.[Currency], 8, "DAT04N"), New SqlOleDb.OleDbParameter("DAT05N", SqlOleDb.OleDbType.[Currency], 8, "DAT05N"), New SqlOleDb.OleDbParameter("PXID1", SqlOleDb.OleDbType.BigInt, 8, "PXID1"), New SqlOleDb.OleDbParameter("PXID2", SqlOleDb.OleDbType.BigInt, 8, "PXID2"), New SqlOleDb.OleDbParameter("PXID3", SqlOleDb.OleDbType.BigInt, 8, "PXID3"), New SqlOleDb.OleDbParameter("PXID4", SqlOleDb.OleDbType.BigInt, 8, "PXID4"), New SqlOleDb.OleDbParameter("PXID5", SqlOleDb.OleDbType.BigInt, 8, "PXID5"), New SqlOleDb.OleDbParameter("TXT01N", SqlOleDb.OleDbType.VarChar, 10, "TXT01N"), New SqlOleDb.OleDbParameter("TXT02N", SqlOleDb.OleDbType.VarChar, 10, "TXT02N"), New SqlOleDb.OleDbParameter("TXT03N", SqlOleDb.OleDbType.VarChar, 10, "TXT03N"), New SqlOleDb.OleDbParameter("TXT04N", SqlOleDb.OleDbType.VarChar, 10, "TXT04N"), New SqlOleDb.OleDbParameter("TXT05N", SqlOleDb.OleDbType.VarChar, 10, "TXT05N"), New SqlOleDb.OleDbParameter("DAT05", SqlOleDb.OleDbType.[Currency], 8, "DAT05"), New SqlOleDb.OleDbParameter("DAT06", SqlOleDb.OleDbType.[Currency], 8, "DAT06"), New SqlOleDb.OleDbParameter("DAT15", SqlOleDb.OleDbType.[Currency], 8, "DAT15"), New SqlOleDb.OleDbParameter("DAT16", SqlOleDb.OleDbType.[Currency], 8, "DAT16"), New SqlOleDb.OleDbParameter("DAT25", SqlOleDb.OleDbType.[Currency], 8, "DAT25"), New SqlOleDb.OleDbParameter("DAT26", SqlOleDb.OleDbType.[Currency], 8, "DAT26"), New SqlOleDb.OleDbParameter("DAT35", SqlOleDb.OleDbType.[Currency], 8, "DAT35"), New SqlOleDb.OleDbParameter("DAT36", SqlOleDb.OleDbType.[Currency], 8, "DAT36"), New SqlOleDb.OleDbParameter("TMP1", SqlOleDb.OleDbType.[Currency], 8, "TMP1"), New SqlOleDb.OleDbParameter("DAT06N", SqlOleDb.OleDbType.VarChar, 20, "DAT06N"), New SqlOleDb.OleDbParameter("DAT07N", SqlOleDb.OleDbType.BigInt, 8, "DAT07N"), New SqlOleDb.OleDbParameter("SHZT", SqlOleDb.OleDbType.LongVarWChar, 20, "SHZT"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'pnlMaster
        '
        Me.pnlMaster.Controls.Add(Me.btnXsj)
        Me.pnlMaster.Controls.Add(Me.Label22)
        Me.pnlMaster.Controls.Add(Me.txtEXP2)
        Me.pnlMaster.Controls.Add(Me.txtEXP1)
        Me.pnlMaster.Controls.Add(Me.Label10)
        Me.pnlMaster.Controls.Add(Me.txtEXP3)
        Me.pnlMaster.Controls.Add(Me.Label20)
        Me.pnlMaster.Controls.Add(Me.cmbTYPNAM)
        Me.pnlMaster.Controls.Add(Me.Label19)
        Me.pnlMaster.Controls.Add(Me.txtDAT02)
        Me.pnlMaster.Controls.Add(Me.txtTYPID)
        Me.pnlMaster.Controls.Add(Me.txtTYPBH)
        Me.pnlMaster.Controls.Add(Me.cmbQTHSXM)
        Me.pnlMaster.Controls.Add(Me.Label8)
        Me.pnlMaster.Controls.Add(Me.txtDWZDW)
        Me.pnlMaster.Controls.Add(Me.cmbHSWB)
        Me.pnlMaster.Controls.Add(Me.cmbDWZ)
        Me.pnlMaster.Controls.Add(Me.cmbHSWBMC)
        Me.pnlMaster.Controls.Add(Me.cmbYEFX)
        Me.pnlMaster.Controls.Add(Me.txtDWRATE)
        Me.pnlMaster.Controls.Add(Me.txtEASYCODE)
        Me.pnlMaster.Controls.Add(Me.txtKMMC)
        Me.pnlMaster.Controls.Add(Me.txtKMBH)
        Me.pnlMaster.Controls.Add(Me.Label7)
        Me.pnlMaster.Controls.Add(Me.Label6)
        Me.pnlMaster.Controls.Add(Me.Label4)
        Me.pnlMaster.Controls.Add(Me.Label3)
        Me.pnlMaster.Controls.Add(Me.Label2)
        Me.pnlMaster.Controls.Add(Me.Label1)
        Me.pnlMaster.Controls.Add(Me.Label5)
        Me.pnlMaster.Controls.Add(Me.cmbJDBH)
        Me.pnlMaster.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMaster.Location = New System.Drawing.Point(3, 55)
        Me.pnlMaster.Name = "pnlMaster"
        Me.pnlMaster.Size = New System.Drawing.Size(886, 92)
        Me.pnlMaster.TabIndex = 252
        '
        'btnXsj
        '
        Me.btnXsj.Location = New System.Drawing.Point(434, 36)
        Me.btnXsj.Name = "btnXsj"
        Me.btnXsj.Size = New System.Drawing.Size(77, 25)
        Me.btnXsj.TabIndex = 280
        Me.btnXsj.Text = "选择上级"
        Me.btnXsj.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label22.ForeColor = System.Drawing.Color.DarkRed
        Me.Label22.Location = New System.Drawing.Point(10, 76)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(509, 12)
        Me.Label22.TabIndex = 279
        Me.Label22.Text = "充当上级科目(上级科目不需要初始化预算,其预算额由下级自动汇总,下级明细科目则要初始化)"
        '
        'txtEXP2
        '
        Me.txtEXP2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEXP2.Location = New System.Drawing.Point(197, 37)
        Me.txtEXP2.Name = "txtEXP2"
        Me.txtEXP2.ReadOnly = True
        Me.txtEXP2.Size = New System.Drawing.Size(236, 23)
        Me.txtEXP2.TabIndex = 275
        Me.txtEXP2.TabStop = False
        Me.txtEXP2.Tag = "EXP2"
        '
        'txtEXP1
        '
        Me.txtEXP1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEXP1.Location = New System.Drawing.Point(88, 37)
        Me.txtEXP1.Name = "txtEXP1"
        Me.txtEXP1.Size = New System.Drawing.Size(110, 23)
        Me.txtEXP1.TabIndex = 258
        Me.txtEXP1.Tag = "EXP1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(13, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 14)
        Me.Label10.TabIndex = 274
        Me.Label10.Text = "上级科目*"
        '
        'txtEXP3
        '
        Me.txtEXP3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtEXP3.Location = New System.Drawing.Point(478, 37)
        Me.txtEXP3.Name = "txtEXP3"
        Me.txtEXP3.ReadOnly = True
        Me.txtEXP3.Size = New System.Drawing.Size(31, 23)
        Me.txtEXP3.TabIndex = 276
        Me.txtEXP3.TabStop = False
        Me.txtEXP3.Tag = "EXP3"
        Me.txtEXP3.Text = "0"
        Me.txtEXP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEXP3.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Label20.ForeColor = System.Drawing.Color.DarkRed
        Me.Label20.Location = New System.Drawing.Point(10, 62)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(503, 12)
        Me.Label20.TabIndex = 278
        Me.Label20.Text = "点击[选择上级]按钮可以选择预算科目的归属上级科目,已在下表中初始化预算的预算科目不能"
        '
        'cmbTYPNAM
        '
        Me.cmbTYPNAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPNAM.FormattingEnabled = True
        Me.cmbTYPNAM.Location = New System.Drawing.Point(341, 37)
        Me.cmbTYPNAM.Name = "cmbTYPNAM"
        Me.cmbTYPNAM.Size = New System.Drawing.Size(110, 22)
        Me.cmbTYPNAM.TabIndex = 253
        Me.cmbTYPNAM.TabStop = False
        Me.cmbTYPNAM.Tag = "TYPNAM"
        Me.cmbTYPNAM.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.DarkRed
        Me.Label19.Location = New System.Drawing.Point(518, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 277
        Me.Label19.Text = "预算总额:"
        '
        'txtDAT02
        '
        Me.txtDAT02.Enabled = False
        Me.txtDAT02.ForeColor = System.Drawing.Color.Maroon
        Me.txtDAT02.Location = New System.Drawing.Point(594, 60)
        Me.txtDAT02.Name = "txtDAT02"
        Me.txtDAT02.Size = New System.Drawing.Size(152, 23)
        Me.txtDAT02.TabIndex = 259
        Me.txtDAT02.TabStop = False
        Me.txtDAT02.Tag = "DAT02"
        Me.txtDAT02.Text = "0"
        Me.txtDAT02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTYPID
        '
        Me.txtTYPID.Enabled = False
        Me.txtTYPID.Location = New System.Drawing.Point(495, 37)
        Me.txtTYPID.Name = "txtTYPID"
        Me.txtTYPID.Size = New System.Drawing.Size(17, 23)
        Me.txtTYPID.TabIndex = 272
        Me.txtTYPID.TabStop = False
        Me.txtTYPID.Tag = "TYPID"
        Me.txtTYPID.Text = "0"
        Me.txtTYPID.Visible = False
        '
        'txtTYPBH
        '
        Me.txtTYPBH.Enabled = False
        Me.txtTYPBH.Location = New System.Drawing.Point(450, 37)
        Me.txtTYPBH.Name = "txtTYPBH"
        Me.txtTYPBH.ReadOnly = True
        Me.txtTYPBH.Size = New System.Drawing.Size(47, 23)
        Me.txtTYPBH.TabIndex = 271
        Me.txtTYPBH.TabStop = False
        Me.txtTYPBH.Tag = "TYPBH"
        Me.txtTYPBH.Visible = False
        '
        'cmbQTHSXM
        '
        Me.cmbQTHSXM.AutoCompleteCustomSource.AddRange(New String() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.cmbQTHSXM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQTHSXM.FormattingEnabled = True
        Me.cmbQTHSXM.Items.AddRange(New Object() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.cmbQTHSXM.Location = New System.Drawing.Point(594, 35)
        Me.cmbQTHSXM.Name = "cmbQTHSXM"
        Me.cmbQTHSXM.Size = New System.Drawing.Size(153, 22)
        Me.cmbQTHSXM.TabIndex = 257
        Me.cmbQTHSXM.Tag = "QTHSXM"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(518, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 270
        Me.Label8.Text = "预算控制:"
        '
        'txtDWZDW
        '
        Me.txtDWZDW.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.txtDWZDW.Location = New System.Drawing.Point(450, 62)
        Me.txtDWZDW.Name = "txtDWZDW"
        Me.txtDWZDW.Size = New System.Drawing.Size(46, 22)
        Me.txtDWZDW.TabIndex = 269
        Me.txtDWZDW.TabStop = False
        Me.txtDWZDW.Tag = "DWZDW"
        Me.txtDWZDW.Visible = False
        '
        'cmbHSWB
        '
        Me.cmbHSWB.AutoCompleteCustomSource.AddRange(New String() {"在职", "离职"})
        Me.cmbHSWB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHSWB.Enabled = False
        Me.cmbHSWB.FormattingEnabled = True
        Me.cmbHSWB.Items.AddRange(New Object() {"在职", "离职"})
        Me.cmbHSWB.Location = New System.Drawing.Point(672, 10)
        Me.cmbHSWB.Name = "cmbHSWB"
        Me.cmbHSWB.Size = New System.Drawing.Size(75, 22)
        Me.cmbHSWB.TabIndex = 268
        Me.cmbHSWB.TabStop = False
        Me.cmbHSWB.Tag = "HSWB"
        '
        'cmbDWZ
        '
        Me.cmbDWZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDWZ.FormattingEnabled = True
        Me.cmbDWZ.Location = New System.Drawing.Point(341, 62)
        Me.cmbDWZ.Name = "cmbDWZ"
        Me.cmbDWZ.Size = New System.Drawing.Size(110, 22)
        Me.cmbDWZ.TabIndex = 256
        Me.cmbDWZ.TabStop = False
        Me.cmbDWZ.Tag = "DWZ"
        Me.cmbDWZ.Visible = False
        '
        'cmbHSWBMC
        '
        Me.cmbHSWBMC.AutoCompleteCustomSource.AddRange(New String() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.cmbHSWBMC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHSWBMC.FormattingEnabled = True
        Me.cmbHSWBMC.Items.AddRange(New Object() {"文盲", "小学", "初中", "高中", "中专", "大专", "本科", "硕士", "博士"})
        Me.cmbHSWBMC.Location = New System.Drawing.Point(594, 10)
        Me.cmbHSWBMC.Name = "cmbHSWBMC"
        Me.cmbHSWBMC.Size = New System.Drawing.Size(79, 22)
        Me.cmbHSWBMC.TabIndex = 255
        Me.cmbHSWBMC.Tag = "HSWBMC"
        '
        'cmbYEFX
        '
        Me.cmbYEFX.AutoCompleteCustomSource.AddRange(New String() {"安徽", "澳门", "北京", "重庆", "福建", "贵州", "广西", "广东", "甘肃", "海南", "湖南", "湖北", "河南", "河北", "黑龙江", "江西", "江苏", "吉林", "宁夏", "山东", "辽宁", "四川", "青海", "云南", "内蒙古", "陕西", "天津", "山西", "新疆", "西藏", "浙江", "上海", "香港", "台湾"})
        Me.cmbYEFX.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYEFX.Enabled = False
        Me.cmbYEFX.FormattingEnabled = True
        Me.cmbYEFX.Items.AddRange(New Object() {"借方", "贷方"})
        Me.cmbYEFX.Location = New System.Drawing.Point(344, 37)
        Me.cmbYEFX.Name = "cmbYEFX"
        Me.cmbYEFX.Size = New System.Drawing.Size(96, 22)
        Me.cmbYEFX.TabIndex = 254
        Me.cmbYEFX.Tag = "YEFX"
        Me.cmbYEFX.Visible = False
        '
        'txtDWRATE
        '
        Me.txtDWRATE.Enabled = False
        Me.txtDWRATE.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.txtDWRATE.Location = New System.Drawing.Point(464, 62)
        Me.txtDWRATE.Name = "txtDWRATE"
        Me.txtDWRATE.Size = New System.Drawing.Size(46, 22)
        Me.txtDWRATE.TabIndex = 267
        Me.txtDWRATE.TabStop = False
        Me.txtDWRATE.Tag = "DWRATE"
        Me.txtDWRATE.Text = "1"
        Me.txtDWRATE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDWRATE.Visible = False
        '
        'txtEASYCODE
        '
        Me.txtEASYCODE.Location = New System.Drawing.Point(839, 13)
        Me.txtEASYCODE.Name = "txtEASYCODE"
        Me.txtEASYCODE.Size = New System.Drawing.Size(10, 23)
        Me.txtEASYCODE.TabIndex = 252
        Me.txtEASYCODE.TabStop = False
        Me.txtEASYCODE.Tag = "EASYCODE"
        Me.txtEASYCODE.Visible = False
        '
        'txtKMMC
        '
        Me.txtKMMC.Location = New System.Drawing.Point(277, 11)
        Me.txtKMMC.Name = "txtKMMC"
        Me.txtKMMC.Size = New System.Drawing.Size(156, 23)
        Me.txtKMMC.TabIndex = 251
        Me.txtKMMC.Tag = "KMMC"
        '
        'txtKMBH
        '
        Me.txtKMBH.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtKMBH.Location = New System.Drawing.Point(88, 11)
        Me.txtKMBH.Name = "txtKMBH"
        Me.txtKMBH.Size = New System.Drawing.Size(110, 23)
        Me.txtKMBH.TabIndex = 250
        Me.txtKMBH.Tag = "KMBH"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(266, 68)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 266
        Me.Label7.Text = "预算方法:"
        Me.Label7.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(518, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 265
        Me.Label6.Text = "预算类别:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(266, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 263
        Me.Label4.Text = "预算类别:"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(763, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 262
        Me.Label3.Text = "助 记 码:"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(203, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 261
        Me.Label2.Text = "预算科目:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(13, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 260
        Me.Label1.Text = "科目代码:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(269, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 264
        Me.Label5.Text = "余额方向:"
        Me.Label5.Visible = False
        '
        'cmbJDBH
        '
        Me.cmbJDBH.AutoCompleteCustomSource.AddRange(New String() {"在职", "离职"})
        Me.cmbJDBH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJDBH.Enabled = False
        Me.cmbJDBH.FormattingEnabled = True
        Me.cmbJDBH.Items.AddRange(New Object() {"在职", "离职"})
        Me.cmbJDBH.Location = New System.Drawing.Point(439, 37)
        Me.cmbJDBH.Name = "cmbJDBH"
        Me.cmbJDBH.Size = New System.Drawing.Size(59, 22)
        Me.cmbJDBH.TabIndex = 273
        Me.cmbJDBH.TabStop = False
        Me.cmbJDBH.Tag = "JDBH"
        Me.cmbJDBH.Visible = False
        '
        'adpMain1
        '
        Me.adpMain1.DeleteCommand = Me.OleDbCommand5
        Me.adpMain1.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adpMain1.InsertCommand = Me.OleDbCommand6
        Me.adpMain1.SelectCommand = Me.OleDbCommand7
        Me.adpMain1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adpMain1.UpdateCommand = Me.OleDbCommand8
        '
        'OleDbCommand5
        '
        Me.OleDbCommand5.CommandText = "DELETE FROM TBYSSYSBZ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (ITEMID = ?)"
        Me.OleDbCommand5.CommandTimeout = 0
        Me.OleDbCommand5.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand6
        '
        Me.OleDbCommand6.CommandText = "INSERT INTO TBYSSYSBZ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (BH, GWMC, JTGJ, ZSBZ, HSBZ, JTBZ, TXBZ, QT" & _
            "BZ, MEMO)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES (?,?,?,?,?,?,?,?,?)"
        Me.OleDbCommand6.CommandTimeout = 0
        Me.OleDbCommand6.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("GWMC", SqlOleDb.OleDbType.LongVarWChar, 32, "GWMC"), New SqlOleDb.OleDbParameter("JTGJ", SqlOleDb.OleDbType.LongVarWChar, 32, "JTGJ"), New SqlOleDb.OleDbParameter("ZSBZ", SqlOleDb.OleDbType.[Currency], 8, "ZSBZ"), New SqlOleDb.OleDbParameter("HSBZ", SqlOleDb.OleDbType.[Currency], 8, "HSBZ"), New SqlOleDb.OleDbParameter("JTBZ", SqlOleDb.OleDbType.[Currency], 8, "JTBZ"), New SqlOleDb.OleDbParameter("TXBZ", SqlOleDb.OleDbType.[Currency], 8, "TXBZ"), New SqlOleDb.OleDbParameter("QTBZ", SqlOleDb.OleDbType.[Currency], 8, "QTBZ"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 50, "MEMO")})
        '
        'OleDbCommand7
        '
        Me.OleDbCommand7.CommandText = "SELECT *" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM TBCWSYSBZ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (1 = 2)"
        Me.OleDbCommand7.CommandTimeout = 0
        '
        'OleDbCommand8
        '
        Me.OleDbCommand8.CommandText = "UPDATE TBYSSYSBZ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET GWMC = ?, JTGJ = ?, ZSBZ = ?, HSBZ = ?, JT" & _
            "BZ = ?, TXBZ = ?, QTBZ = ?, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      MEMO = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHER" & _
            "E (ITEMID = ?)"
        Me.OleDbCommand8.CommandTimeout = 0
        Me.OleDbCommand8.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("GWMC", SqlOleDb.OleDbType.LongVarWChar, 32, "GWMC"), New SqlOleDb.OleDbParameter("JTGJ", SqlOleDb.OleDbType.LongVarWChar, 32, "JTGJ"), New SqlOleDb.OleDbParameter("ZSBZ", SqlOleDb.OleDbType.[Currency], 8, "ZSBZ"), New SqlOleDb.OleDbParameter("HSBZ", SqlOleDb.OleDbType.[Currency], 8, "HSBZ"), New SqlOleDb.OleDbParameter("JTBZ", SqlOleDb.OleDbType.[Currency], 8, "JTBZ"), New SqlOleDb.OleDbParameter("TXBZ", SqlOleDb.OleDbType.[Currency], 8, "TXBZ"), New SqlOleDb.OleDbParameter("QTBZ", SqlOleDb.OleDbType.[Currency], 8, "QTBZ"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 50, "MEMO"), New SqlOleDb.OleDbParameter("Original_ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'ufrmyssyskm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(900, 612)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "ufrmyssyskm"
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcDet.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.tabData.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInit1.ResumeLayout(False)
        Me.pnlInit1.PerformLayout()
        Me.tabStandard.ResumeLayout(False)
        Me.tabStandard.PerformLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCheck.ResumeLayout(False)
        Me.pnlCheck.PerformLayout()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMaster.ResumeLayout(False)
        Me.pnlMaster.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
