Partial Class ufrmYssyspz
    Inherits RALBETRA.ufrmMore

    '''<summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmYssyspz))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtYWRQ = New System.Windows.Forms.TextBox()
        Me.txtPZXH = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFJS = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.picFH = New System.Windows.Forms.PictureBox()
        Me.picSH = New System.Windows.Forms.PictureBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtFHGH = New System.Windows.Forms.TextBox()
        Me.txtFHDAT = New System.Windows.Forms.TextBox()
        Me.txtFHNAM = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSHGH = New System.Windows.Forms.TextBox()
        Me.txtSHDAT = New System.Windows.Forms.TextBox()
        Me.txtSHNAM = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtSHZT = New System.Windows.Forms.TextBox()
        Me.txtFHZT = New System.Windows.Forms.TextBox()
        Me.btnYWRQ = New System.Windows.Forms.Button()
        Me.adtMX1 = New SqlOleDb.OleDbDataAdapter()
        Me.OleDbCommand5 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand6 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand7 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand8 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand()
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand()
        Me.lbBXRQ = New System.Windows.Forms.Label()
        Me.txtPZRQ = New System.Windows.Forms.TextBox()
        Me.btnPZRQ = New System.Windows.Forms.Button()
        Me.txtBILLXH = New System.Windows.Forms.TextBox()
        Me.picGZ = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtGZGH = New System.Windows.Forms.TextBox()
        Me.txtGZDAT = New System.Windows.Forms.TextBox()
        Me.txtGZNAM = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtGZZT = New System.Windows.Forms.TextBox()
        Me.picSHT = New System.Windows.Forms.PictureBox()
        Me.picFHT = New System.Windows.Forms.PictureBox()
        Me.lbTitle = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCKXX = New System.Windows.Forms.TextBox()
        Me.pnlCount = New System.Windows.Forms.Panel()
        Me.btnDelrow = New System.Windows.Forms.Button()
        Me.btnClsone = New System.Windows.Forms.Button()
        Me.lbDFE = New System.Windows.Forms.Label()
        Me.txtXX = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtDX = New System.Windows.Forms.TextBox()
        Me.lbJFE = New System.Windows.Forms.Label()
        Me.txtJFE = New System.Windows.Forms.TextBox()
        Me.dgvMain = New System.Windows.Forms.DataGridView()
        Me.cmbPZZ = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtYER = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtYUE = New System.Windows.Forms.TextBox()
        Me.lbBXR = New System.Windows.Forms.Label()
        Me.txtEMPNO = New System.Windows.Forms.TextBox()
        Me.txtEMPNAM = New System.Windows.Forms.TextBox()
        Me.txtMONQJ = New System.Windows.Forms.TextBox()
        Me.txtYUES = New System.Windows.Forms.TextBox()
        Me.txtYERS = New System.Windows.Forms.TextBox()
        Me.btnZY = New System.Windows.Forms.Button()
        Me.pnlIns = New System.Windows.Forms.Panel()
        Me.btn1Clear = New System.Windows.Forms.Button()
        Me.btnXyskm = New System.Windows.Forms.Button()
        Me.btnXdx = New System.Windows.Forms.Button()
        Me.btnCancellr = New System.Windows.Forms.Button()
        Me.btnIns = New System.Windows.Forms.Button()
        Me.txt1JBR = New System.Windows.Forms.TextBox()
        Me.lbJBR = New System.Windows.Forms.Label()
        Me.txt1JSH = New System.Windows.Forms.TextBox()
        Me.cmb1JSFS = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txt1YSQJ1 = New System.Windows.Forms.TextBox()
        Me.txt1MEMO = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txt1YSJE = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txt1SYYS = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txt1YGZE = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txt1SYYZ = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt1DF = New System.Windows.Forms.TextBox()
        Me.lbBXJE = New System.Windows.Forms.Label()
        Me.txt1GSID = New System.Windows.Forms.TextBox()
        Me.txt1GSBH = New System.Windows.Forms.TextBox()
        Me.txt1WLID = New System.Windows.Forms.TextBox()
        Me.txt1WLNAM = New System.Windows.Forms.TextBox()
        Me.txt1WLNO = New System.Windows.Forms.TextBox()
        Me.lbWL = New System.Windows.Forms.Label()
        Me.txt1CKMC = New System.Windows.Forms.TextBox()
        Me.txt1CKID = New System.Windows.Forms.TextBox()
        Me.txt1CKBH = New System.Windows.Forms.TextBox()
        Me.lbCK = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txt1JF = New System.Windows.Forms.TextBox()
        Me.cmb1HL = New System.Windows.Forms.ComboBox()
        Me.cmb1BBMC = New System.Windows.Forms.ComboBox()
        Me.txt1KHMC = New System.Windows.Forms.TextBox()
        Me.txt1KHID = New System.Windows.Forms.TextBox()
        Me.txt1KHBH = New System.Windows.Forms.TextBox()
        Me.txt1YSQJ = New System.Windows.Forms.TextBox()
        Me.lbMEMO = New System.Windows.Forms.Label()
        Me.txt1EMPID = New System.Windows.Forms.TextBox()
        Me.txt1EMPNAM = New System.Windows.Forms.TextBox()
        Me.txt1EMPNO = New System.Windows.Forms.TextBox()
        Me.lbRY = New System.Windows.Forms.Label()
        Me.txt1BMMC = New System.Windows.Forms.TextBox()
        Me.txt1BMID = New System.Windows.Forms.TextBox()
        Me.txt1BMBH = New System.Windows.Forms.TextBox()
        Me.lbBM = New System.Windows.Forms.Label()
        Me.lb1DJ = New System.Windows.Forms.Label()
        Me.txt1DJ = New System.Windows.Forms.TextBox()
        Me.lb1SL = New System.Windows.Forms.Label()
        Me.txt1SL = New System.Windows.Forms.TextBox()
        Me.txt1DW = New System.Windows.Forms.TextBox()
        Me.lbBBJE = New System.Windows.Forms.Label()
        Me.txtBBJE = New System.Windows.Forms.TextBox()
        Me.txt1BBMC = New System.Windows.Forms.TextBox()
        Me.lbHL = New System.Windows.Forms.Label()
        Me.txt1HL = New System.Windows.Forms.TextBox()
        Me.cmbBB = New System.Windows.Forms.ComboBox()
        Me.lbBB = New System.Windows.Forms.Label()
        Me.txt1KMJB = New System.Windows.Forms.TextBox()
        Me.txt1KMID = New System.Windows.Forms.TextBox()
        Me.txt1KMQC = New System.Windows.Forms.TextBox()
        Me.txt1KMMC = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmb1ZY = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt1KMBH = New System.Windows.Forms.TextBox()
        Me.lb1KHBH = New System.Windows.Forms.Label()
        Me.lb1GSBH = New System.Windows.Forms.Label()
        Me.txt1GSMC = New System.Windows.Forms.TextBox()
        Me.btnJS = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn1Xdx = New System.Windows.Forms.Button()
        Me.btnXkm = New System.Windows.Forms.Button()
        Me.txtFHE = New System.Windows.Forms.TextBox()
        Me.cmbFH = New System.Windows.Forms.ComboBox()
        Me.lbJE = New System.Windows.Forms.Label()
        Me.txt1KMMC1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt1KMBH1 = New System.Windows.Forms.TextBox()
        Me.txt1KHMC1 = New System.Windows.Forms.TextBox()
        Me.txt1KHID1 = New System.Windows.Forms.TextBox()
        Me.txt1KHBH1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt1KMID1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtJSBH = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnXbxr = New System.Windows.Forms.Button()
        Me.tabHelp = New System.Windows.Forms.TabPage()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbJSFS = New System.Windows.Forms.ComboBox()
        Me.txtEXP01 = New System.Windows.Forms.TextBox()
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
        CType(Me.picFH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSHT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFHT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCount.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIns.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tabHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabEdit
        '
        Me.tabEdit.Controls.Add(Me.tabHelp)
        Me.tabEdit.ItemSize = New System.Drawing.Size(0, 20)
        Me.tabEdit.Size = New System.Drawing.Size(1012, 266)
        Me.tabEdit.Controls.SetChildIndex(Me.tabHelp, 0)
        Me.tabEdit.Controls.SetChildIndex(Me.tabMain, 0)
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.dgvMain)
        Me.tabMain.Controls.Add(Me.pnlCount)
        Me.tabMain.Size = New System.Drawing.Size(1004, 238)
        Me.tabMain.Text = "报销明细    "
        '
        'pnlDetbottom
        '
        Me.pnlDetbottom.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlDetbottom.Controls.Add(Me.pnlIns)
        Me.pnlDetbottom.Controls.Add(Me.Label19)
        Me.pnlDetbottom.Controls.Add(Me.picFHT)
        Me.pnlDetbottom.Controls.Add(Me.picSHT)
        Me.pnlDetbottom.Controls.Add(Me.picGZ)
        Me.pnlDetbottom.Controls.Add(Me.Label16)
        Me.pnlDetbottom.Controls.Add(Me.txtGZGH)
        Me.pnlDetbottom.Controls.Add(Me.txtGZDAT)
        Me.pnlDetbottom.Controls.Add(Me.txtGZNAM)
        Me.pnlDetbottom.Controls.Add(Me.Label17)
        Me.pnlDetbottom.Controls.Add(Me.Label18)
        Me.pnlDetbottom.Controls.Add(Me.txtGZZT)
        Me.pnlDetbottom.Controls.Add(Me.picFH)
        Me.pnlDetbottom.Controls.Add(Me.picSH)
        Me.pnlDetbottom.Controls.Add(Me.Label24)
        Me.pnlDetbottom.Controls.Add(Me.txtFHGH)
        Me.pnlDetbottom.Controls.Add(Me.txtFHDAT)
        Me.pnlDetbottom.Controls.Add(Me.txtFHNAM)
        Me.pnlDetbottom.Controls.Add(Me.Label25)
        Me.pnlDetbottom.Controls.Add(Me.Label27)
        Me.pnlDetbottom.Controls.Add(Me.Label14)
        Me.pnlDetbottom.Controls.Add(Me.txtSHGH)
        Me.pnlDetbottom.Controls.Add(Me.txtSHDAT)
        Me.pnlDetbottom.Controls.Add(Me.txtSHNAM)
        Me.pnlDetbottom.Controls.Add(Me.Label22)
        Me.pnlDetbottom.Controls.Add(Me.Label23)
        Me.pnlDetbottom.Controls.Add(Me.Label26)
        Me.pnlDetbottom.Controls.Add(Me.TextBox38)
        Me.pnlDetbottom.Controls.Add(Me.TextBox36)
        Me.pnlDetbottom.Controls.Add(Me.TextBox37)
        Me.pnlDetbottom.Controls.Add(Me.Label37)
        Me.pnlDetbottom.Controls.Add(Me.txtSHZT)
        Me.pnlDetbottom.Controls.Add(Me.txtFHZT)
        Me.pnlDetbottom.Location = New System.Drawing.Point(0, 364)
        Me.pnlDetbottom.Size = New System.Drawing.Size(1012, 111)
        '
        'pnlDettop
        '
        Me.pnlDettop.BackColor = System.Drawing.Color.AliceBlue
        Me.pnlDettop.Controls.Add(Me.txtEXP01)
        Me.pnlDettop.Controls.Add(Me.cmbJSFS)
        Me.pnlDettop.Controls.Add(Me.Label7)
        Me.pnlDettop.Controls.Add(Me.btnXbxr)
        Me.pnlDettop.Controls.Add(Me.btnJS)
        Me.pnlDettop.Controls.Add(Me.Label13)
        Me.pnlDettop.Controls.Add(Me.btnZY)
        Me.pnlDettop.Controls.Add(Me.txtJSBH)
        Me.pnlDettop.Controls.Add(Me.txtYUES)
        Me.pnlDettop.Controls.Add(Me.txtYERS)
        Me.pnlDettop.Controls.Add(Me.txtMONQJ)
        Me.pnlDettop.Controls.Add(Me.Label5)
        Me.pnlDettop.Controls.Add(Me.txtEMPNAM)
        Me.pnlDettop.Controls.Add(Me.txtYUE)
        Me.pnlDettop.Controls.Add(Me.lbBXR)
        Me.pnlDettop.Controls.Add(Me.Label4)
        Me.pnlDettop.Controls.Add(Me.txtEMPNO)
        Me.pnlDettop.Controls.Add(Me.txtYER)
        Me.pnlDettop.Controls.Add(Me.cmbPZZ)
        Me.pnlDettop.Controls.Add(Me.Label2)
        Me.pnlDettop.Controls.Add(Me.txtCKXX)
        Me.pnlDettop.Controls.Add(Me.lbTitle)
        Me.pnlDettop.Controls.Add(Me.btnPZRQ)
        Me.pnlDettop.Controls.Add(Me.lbBXRQ)
        Me.pnlDettop.Controls.Add(Me.txtPZRQ)
        Me.pnlDettop.Controls.Add(Me.btnYWRQ)
        Me.pnlDettop.Controls.Add(Me.Label9)
        Me.pnlDettop.Controls.Add(Me.Label8)
        Me.pnlDettop.Controls.Add(Me.txtFJS)
        Me.pnlDettop.Controls.Add(Me.Label3)
        Me.pnlDettop.Controls.Add(Me.txtYWRQ)
        Me.pnlDettop.Controls.Add(Me.Label1)
        Me.pnlDettop.Controls.Add(Me.txtPZXH)
        Me.pnlDettop.Controls.Add(Me.txtBILLXH)
        Me.pnlDettop.Size = New System.Drawing.Size(1012, 98)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtBILLXH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtPZXH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label1, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtYWRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label3, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtFJS, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label8, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label9, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnYWRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtPZRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.lbBXRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnPZRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtBH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.lbBH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.lbTitle, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtCKXX, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label2, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.cmbPZZ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtYER, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtEMPNO, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.lbBXR, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtYUE, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtEMPNAM, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtMONQJ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtYERS, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtYUES, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtJSBH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnZY, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label13, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnJS, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnXbxr, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.cmbJSFS, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtEXP01, 0)
        '
        'adtMain
        '
        Me.adtMain.DeleteCommand = Me.OleDbCommand1
        Me.adtMain.InsertCommand = Me.OleDbCommand4
        Me.adtMain.SelectCommand = Me.OleDbCommand2
        Me.adtMain.UpdateCommand = Me.OleDbCommand3
        '
        'lbBH
        '
        Me.lbBH.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbBH.Location = New System.Drawing.Point(848, 35)
        Me.lbBH.Size = New System.Drawing.Size(47, 12)
        Me.lbBH.Text = "单据号:"
        '
        'txtBH
        '
        Me.txtBH.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtBH.Location = New System.Drawing.Point(895, 28)
        Me.txtBH.Size = New System.Drawing.Size(85, 21)
        Me.txtBH.TabIndex = 1
        Me.txtBH.Tag = "PZBH"
        '
        'pnlDetlook1
        '
        Me.pnlDetlook1.Controls.Add(Me.Panel1)
        Me.pnlDetlook1.Size = New System.Drawing.Size(1012, 63)
        Me.pnlDetlook1.Controls.SetChildIndex(Me.Panel1, 0)
        Me.pnlDetlook1.Controls.SetChildIndex(Me.DatDetCx1, 0)
        Me.pnlDetlook1.Controls.SetChildIndex(Me.DatDetCx2, 0)
        '
        'pnlDetlook3
        '
        Me.pnlDetlook3.Location = New System.Drawing.Point(3, 466)
        Me.pnlDetlook3.Size = New System.Drawing.Size(1012, 64)
        '
        'DatDetCx2
        '
        Me.DatDetCx2.CustomFormat = "yyyy-MM-dd"
        Me.DatDetCx2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        '
        'Label33
        '
        Me.Label33.Text = "已審"
        '
        'tcMain
        '
        Me.tcMain.Size = New System.Drawing.Size(1026, 565)
        '
        'TabPage2
        '
        Me.TabPage2.Size = New System.Drawing.Size(1018, 533)
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(1018, 533)
        '
        'pnlBottom
        '
        Me.pnlBottom.Size = New System.Drawing.Size(1012, 54)
        '
        'btnFind
        '
        Me.btnFind.Text = "查詢"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label3.Location = New System.Drawing.Point(408, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "业务日期:"
        '
        'txtYWRQ
        '
        Me.txtYWRQ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtYWRQ.Location = New System.Drawing.Point(479, 72)
        Me.txtYWRQ.Name = "txtYWRQ"
        Me.txtYWRQ.ReadOnly = True
        Me.txtYWRQ.Size = New System.Drawing.Size(127, 21)
        Me.txtYWRQ.TabIndex = 58
        Me.txtYWRQ.TabStop = False
        Me.txtYWRQ.Tag = "YWRQ"
        '
        'txtPZXH
        '
        Me.txtPZXH.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtPZXH.Location = New System.Drawing.Point(895, 72)
        Me.txtPZXH.Name = "txtPZXH"
        Me.txtPZXH.Size = New System.Drawing.Size(85, 21)
        Me.txtPZXH.TabIndex = 54
        Me.txtPZXH.Tag = "PZXH"
        Me.txtPZXH.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(848, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 12)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "序  号:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(848, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 12)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "附件数:"
        '
        'txtFJS
        '
        Me.txtFJS.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtFJS.Location = New System.Drawing.Point(895, 50)
        Me.txtFJS.Name = "txtFJS"
        Me.txtFJS.Size = New System.Drawing.Size(85, 21)
        Me.txtFJS.TabIndex = 2
        Me.txtFJS.Tag = "FJS"
        Me.txtFJS.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(848, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 12)
        Me.Label9.TabIndex = 72
        Me.Label9.Text = "类别字:"
        Me.Label9.Visible = False
        '
        'picFH
        '
        Me.picFH.BackColor = System.Drawing.Color.AliceBlue
        Me.picFH.Location = New System.Drawing.Point(410, 50)
        Me.picFH.Name = "picFH"
        Me.picFH.Size = New System.Drawing.Size(81, 25)
        Me.picFH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFH.TabIndex = 183
        Me.picFH.TabStop = False
        '
        'picSH
        '
        Me.picSH.BackColor = System.Drawing.Color.AliceBlue
        Me.picSH.Location = New System.Drawing.Point(222, 50)
        Me.picSH.Name = "picSH"
        Me.picSH.Size = New System.Drawing.Size(85, 24)
        Me.picSH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSH.TabIndex = 176
        Me.picSH.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(369, 11)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 14)
        Me.Label24.TabIndex = 182
        Me.Label24.Text = "复核:"
        '
        'txtFHGH
        '
        Me.txtFHGH.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFHGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFHGH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFHGH.Location = New System.Drawing.Point(411, 10)
        Me.txtFHGH.Name = "txtFHGH"
        Me.txtFHGH.ReadOnly = True
        Me.txtFHGH.Size = New System.Drawing.Size(52, 16)
        Me.txtFHGH.TabIndex = 181
        Me.txtFHGH.TabStop = False
        Me.txtFHGH.Tag = "FHGH"
        Me.txtFHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFHDAT
        '
        Me.txtFHDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFHDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFHDAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFHDAT.Location = New System.Drawing.Point(411, 30)
        Me.txtFHDAT.Name = "txtFHDAT"
        Me.txtFHDAT.ReadOnly = True
        Me.txtFHDAT.Size = New System.Drawing.Size(123, 16)
        Me.txtFHDAT.TabIndex = 180
        Me.txtFHDAT.TabStop = False
        Me.txtFHDAT.Tag = "FHDAT"
        Me.txtFHDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFHNAM
        '
        Me.txtFHNAM.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFHNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFHNAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFHNAM.Location = New System.Drawing.Point(466, 10)
        Me.txtFHNAM.Name = "txtFHNAM"
        Me.txtFHNAM.ReadOnly = True
        Me.txtFHNAM.Size = New System.Drawing.Size(68, 16)
        Me.txtFHNAM.TabIndex = 179
        Me.txtFHNAM.TabStop = False
        Me.txtFHNAM.Tag = "FHNAM"
        Me.txtFHNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(369, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 14)
        Me.Label25.TabIndex = 178
        Me.Label25.Text = "日期:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(369, 53)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(42, 14)
        Me.Label27.TabIndex = 177
        Me.Label27.Text = "出纳:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(181, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 14)
        Me.Label14.TabIndex = 175
        Me.Label14.Text = "审核:"
        '
        'txtSHGH
        '
        Me.txtSHGH.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSHGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHGH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHGH.Location = New System.Drawing.Point(223, 11)
        Me.txtSHGH.Name = "txtSHGH"
        Me.txtSHGH.ReadOnly = True
        Me.txtSHGH.Size = New System.Drawing.Size(55, 16)
        Me.txtSHGH.TabIndex = 174
        Me.txtSHGH.TabStop = False
        Me.txtSHGH.Tag = "SHGH"
        Me.txtSHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSHDAT
        '
        Me.txtSHDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSHDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHDAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHDAT.Location = New System.Drawing.Point(223, 31)
        Me.txtSHDAT.Name = "txtSHDAT"
        Me.txtSHDAT.ReadOnly = True
        Me.txtSHDAT.Size = New System.Drawing.Size(129, 16)
        Me.txtSHDAT.TabIndex = 173
        Me.txtSHDAT.TabStop = False
        Me.txtSHDAT.Tag = "SHDAT"
        Me.txtSHDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSHNAM
        '
        Me.txtSHNAM.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSHNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHNAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHNAM.Location = New System.Drawing.Point(281, 11)
        Me.txtSHNAM.Name = "txtSHNAM"
        Me.txtSHNAM.ReadOnly = True
        Me.txtSHNAM.Size = New System.Drawing.Size(71, 16)
        Me.txtSHNAM.TabIndex = 172
        Me.txtSHNAM.TabStop = False
        Me.txtSHNAM.Tag = "SHNAM"
        Me.txtSHNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(181, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 14)
        Me.Label22.TabIndex = 171
        Me.Label22.Text = "日期:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(181, 53)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(42, 14)
        Me.Label23.TabIndex = 170
        Me.Label23.Text = "主管:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(9, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(42, 14)
        Me.Label26.TabIndex = 169
        Me.Label26.Text = "制单:"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox38.Location = New System.Drawing.Point(50, 10)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(53, 16)
        Me.TextBox38.TabIndex = 168
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CRTGH"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox36.Location = New System.Drawing.Point(50, 30)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(117, 16)
        Me.TextBox36.TabIndex = 167
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CRTDAT"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox37.Location = New System.Drawing.Point(106, 10)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(61, 16)
        Me.TextBox37.TabIndex = 166
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CRTNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(9, 29)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 14)
        Me.Label37.TabIndex = 165
        Me.Label37.Text = "日期:"
        '
        'txtSHZT
        '
        Me.txtSHZT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtSHZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHZT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSHZT.Location = New System.Drawing.Point(226, 54)
        Me.txtSHZT.Name = "txtSHZT"
        Me.txtSHZT.ReadOnly = True
        Me.txtSHZT.Size = New System.Drawing.Size(78, 16)
        Me.txtSHZT.TabIndex = 184
        Me.txtSHZT.TabStop = False
        Me.txtSHZT.Tag = "SHZT"
        Me.txtSHZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFHZT
        '
        Me.txtFHZT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtFHZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFHZT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtFHZT.Location = New System.Drawing.Point(411, 54)
        Me.txtFHZT.Name = "txtFHZT"
        Me.txtFHZT.ReadOnly = True
        Me.txtFHZT.Size = New System.Drawing.Size(78, 16)
        Me.txtFHZT.TabIndex = 185
        Me.txtFHZT.TabStop = False
        Me.txtFHZT.Tag = "FHZT"
        Me.txtFHZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnYWRQ
        '
        Me.btnYWRQ.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnYWRQ.Location = New System.Drawing.Point(587, 74)
        Me.btnYWRQ.Name = "btnYWRQ"
        Me.btnYWRQ.Size = New System.Drawing.Size(17, 18)
        Me.btnYWRQ.TabIndex = 5
        Me.btnYWRQ.Text = "▼"
        Me.btnYWRQ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnYWRQ.UseVisualStyleBackColor = True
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
        Me.OleDbCommand5.CommandText = "DELETE FROM TBYSSYSPZD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (ITEMID = ?)"
        Me.OleDbCommand5.CommandTimeout = 0
        Me.OleDbCommand5.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand6
        '
        Me.OleDbCommand6.CommandText = resources.GetString("OleDbCommand6.CommandText")
        Me.OleDbCommand6.CommandTimeout = 0
        Me.OleDbCommand6.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("XC", SqlOleDb.OleDbType.Integer, 4, "XC"), New SqlOleDb.OleDbParameter("ZY", SqlOleDb.OleDbType.LongVarWChar, 100, "ZY"), New SqlOleDb.OleDbParameter("KMID", SqlOleDb.OleDbType.BigInt, 8, "KMID"), New SqlOleDb.OleDbParameter("KMBH", SqlOleDb.OleDbType.VarChar, 20, "KMBH"), New SqlOleDb.OleDbParameter("KMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "KMMC"), New SqlOleDb.OleDbParameter("KMQC", SqlOleDb.OleDbType.LongVarWChar, 150, "KMQC"), New SqlOleDb.OleDbParameter("KMJB", SqlOleDb.OleDbType.Integer, 4, "KMJB"), New SqlOleDb.OleDbParameter("JFE", SqlOleDb.OleDbType.Currency, 8, "JFE"), New SqlOleDb.OleDbParameter("DFE", SqlOleDb.OleDbType.Currency, 8, "DFE"), New SqlOleDb.OleDbParameter("BB", SqlOleDb.OleDbType.VarChar, 10, "BB"), New SqlOleDb.OleDbParameter("BBMC", SqlOleDb.OleDbType.LongVarWChar, 10, "BBMC"), New SqlOleDb.OleDbParameter("DW", SqlOleDb.OleDbType.LongVarWChar, 10, "DW"), New SqlOleDb.OleDbParameter("DJ", SqlOleDb.OleDbType.Currency, 8, "DJ"), New SqlOleDb.OleDbParameter("SL", SqlOleDb.OleDbType.Currency, 8, "SL"), New SqlOleDb.OleDbParameter("HL", SqlOleDb.OleDbType.[Numeric], 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(10, Byte), "HL", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("BBJE", SqlOleDb.OleDbType.Currency, 8, "BBJE"), New SqlOleDb.OleDbParameter("KHID", SqlOleDb.OleDbType.BigInt, 8, "KHID"), New SqlOleDb.OleDbParameter("KHJC", SqlOleDb.OleDbType.LongVarWChar, 30, "KHJC"), New SqlOleDb.OleDbParameter("BMID", SqlOleDb.OleDbType.BigInt, 8, "BMID"), New SqlOleDb.OleDbParameter("BMBH", SqlOleDb.OleDbType.VarChar, 20, "BMBH"), New SqlOleDb.OleDbParameter("BMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "BMMC"), New SqlOleDb.OleDbParameter("EMPID", SqlOleDb.OleDbType.BigInt, 8, "EMPID"), New SqlOleDb.OleDbParameter("EMPNO", SqlOleDb.OleDbType.VarChar, 20, "EMPNO"), New SqlOleDb.OleDbParameter("EMPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "EMPNAM"), New SqlOleDb.OleDbParameter("JBRNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "JBRNAM"), New SqlOleDb.OleDbParameter("JSFS", SqlOleDb.OleDbType.LongVarWChar, 30, "JSFS"), New SqlOleDb.OleDbParameter("JSH", SqlOleDb.OleDbType.VarChar, 30, "JSH"), New SqlOleDb.OleDbParameter("WLYW", SqlOleDb.OleDbType.LongVarWChar, 100, "WLYW"), New SqlOleDb.OleDbParameter("YWBILLID", SqlOleDb.OleDbType.BigInt, 8, "YWBILLID"), New SqlOleDb.OleDbParameter("YWBILLNO", SqlOleDb.OleDbType.VarChar, 20, "YWBILLNO"), New SqlOleDb.OleDbParameter("FPBILL", SqlOleDb.OleDbType.LongVarWChar, 50, "FPBILL"), New SqlOleDb.OleDbParameter("E1", SqlOleDb.OleDbType.VarChar, 50, "E1"), New SqlOleDb.OleDbParameter("E2", SqlOleDb.OleDbType.VarChar, 50, "E2"), New SqlOleDb.OleDbParameter("E3", SqlOleDb.OleDbType.VarChar, 50, "E3"), New SqlOleDb.OleDbParameter("E4", SqlOleDb.OleDbType.VarChar, 1, "E4"), New SqlOleDb.OleDbParameter("E5", SqlOleDb.OleDbType.VarChar, 50, "E5"), New SqlOleDb.OleDbParameter("E6", SqlOleDb.OleDbType.VarChar, 50, "E6"), New SqlOleDb.OleDbParameter("E7", SqlOleDb.OleDbType.VarChar, 50, "E7"), New SqlOleDb.OleDbParameter("E8", SqlOleDb.OleDbType.VarChar, 50, "E8"), New SqlOleDb.OleDbParameter("E9", SqlOleDb.OleDbType.VarChar, 50, "E9"), New SqlOleDb.OleDbParameter("SM", SqlOleDb.OleDbType.LongVarWChar, 50, "SM"), New SqlOleDb.OleDbParameter("KHBH", SqlOleDb.OleDbType.VarChar, 20, "KHBH"), New SqlOleDb.OleDbParameter("GSID", SqlOleDb.OleDbType.BigInt, 8, "GSID"), New SqlOleDb.OleDbParameter("GSBH", SqlOleDb.OleDbType.VarChar, 20, "GSBH"), New SqlOleDb.OleDbParameter("GSJC", SqlOleDb.OleDbType.LongVarWChar, 30, "GSJC"), New SqlOleDb.OleDbParameter("CKID", SqlOleDb.OleDbType.BigInt, 8, "CKID"), New SqlOleDb.OleDbParameter("CKBH", SqlOleDb.OleDbType.VarChar, 20, "CKBH"), New SqlOleDb.OleDbParameter("CKJC", SqlOleDb.OleDbType.LongVarWChar, 30, "CKJC"), New SqlOleDb.OleDbParameter("LPID", SqlOleDb.OleDbType.BigInt, 8, "LPID"), New SqlOleDb.OleDbParameter("LPBH", SqlOleDb.OleDbType.VarChar, 20, "LPBH"), New SqlOleDb.OleDbParameter("LPJC", SqlOleDb.OleDbType.LongVarWChar, 50, "LPJC")})
        '
        'OleDbCommand7
        '
        Me.OleDbCommand7.CommandText = resources.GetString("OleDbCommand7.CommandText")
        Me.OleDbCommand7.CommandTimeout = 0
        '
        'OleDbCommand8
        '
        Me.OleDbCommand8.CommandText = resources.GetString("OleDbCommand8.CommandText")
        Me.OleDbCommand8.CommandTimeout = 0
        Me.OleDbCommand8.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("XC", SqlOleDb.OleDbType.Integer, 4, "XC"), New SqlOleDb.OleDbParameter("ZY", SqlOleDb.OleDbType.LongVarWChar, 100, "ZY"), New SqlOleDb.OleDbParameter("KMID", SqlOleDb.OleDbType.BigInt, 8, "KMID"), New SqlOleDb.OleDbParameter("KMBH", SqlOleDb.OleDbType.VarChar, 20, "KMBH"), New SqlOleDb.OleDbParameter("KMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "KMMC"), New SqlOleDb.OleDbParameter("KMQC", SqlOleDb.OleDbType.LongVarWChar, 150, "KMQC"), New SqlOleDb.OleDbParameter("KMJB", SqlOleDb.OleDbType.Integer, 4, "KMJB"), New SqlOleDb.OleDbParameter("JFE", SqlOleDb.OleDbType.Currency, 8, "JFE"), New SqlOleDb.OleDbParameter("DFE", SqlOleDb.OleDbType.Currency, 8, "DFE"), New SqlOleDb.OleDbParameter("BB", SqlOleDb.OleDbType.VarChar, 10, "BB"), New SqlOleDb.OleDbParameter("BBMC", SqlOleDb.OleDbType.LongVarWChar, 10, "BBMC"), New SqlOleDb.OleDbParameter("DW", SqlOleDb.OleDbType.LongVarWChar, 10, "DW"), New SqlOleDb.OleDbParameter("DJ", SqlOleDb.OleDbType.Currency, 8, "DJ"), New SqlOleDb.OleDbParameter("SL", SqlOleDb.OleDbType.Currency, 8, "SL"), New SqlOleDb.OleDbParameter("HL", SqlOleDb.OleDbType.[Numeric], 9, System.Data.ParameterDirection.Input, False, CType(18, Byte), CType(10, Byte), "HL", System.Data.DataRowVersion.Current, Nothing), New SqlOleDb.OleDbParameter("BBJE", SqlOleDb.OleDbType.Currency, 8, "BBJE"), New SqlOleDb.OleDbParameter("KHID", SqlOleDb.OleDbType.BigInt, 8, "KHID"), New SqlOleDb.OleDbParameter("KHJC", SqlOleDb.OleDbType.LongVarWChar, 30, "KHJC"), New SqlOleDb.OleDbParameter("BMID", SqlOleDb.OleDbType.BigInt, 8, "BMID"), New SqlOleDb.OleDbParameter("BMBH", SqlOleDb.OleDbType.VarChar, 20, "BMBH"), New SqlOleDb.OleDbParameter("BMMC", SqlOleDb.OleDbType.LongVarWChar, 50, "BMMC"), New SqlOleDb.OleDbParameter("EMPID", SqlOleDb.OleDbType.BigInt, 8, "EMPID"), New SqlOleDb.OleDbParameter("EMPNO", SqlOleDb.OleDbType.VarChar, 20, "EMPNO"), New SqlOleDb.OleDbParameter("EMPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "EMPNAM"), New SqlOleDb.OleDbParameter("JBRNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "JBRNAM"), New SqlOleDb.OleDbParameter("JSFS", SqlOleDb.OleDbType.LongVarWChar, 30, "JSFS"), New SqlOleDb.OleDbParameter("JSH", SqlOleDb.OleDbType.VarChar, 30, "JSH"), New SqlOleDb.OleDbParameter("WLYW", SqlOleDb.OleDbType.LongVarWChar, 100, "WLYW"), New SqlOleDb.OleDbParameter("YWBILLID", SqlOleDb.OleDbType.BigInt, 8, "YWBILLID"), New SqlOleDb.OleDbParameter("YWBILLNO", SqlOleDb.OleDbType.VarChar, 20, "YWBILLNO"), New SqlOleDb.OleDbParameter("FPBILL", SqlOleDb.OleDbType.LongVarWChar, 50, "FPBILL"), New SqlOleDb.OleDbParameter("E1", SqlOleDb.OleDbType.VarChar, 50, "E1"), New SqlOleDb.OleDbParameter("E2", SqlOleDb.OleDbType.VarChar, 50, "E2"), New SqlOleDb.OleDbParameter("E3", SqlOleDb.OleDbType.VarChar, 50, "E3"), New SqlOleDb.OleDbParameter("E4", SqlOleDb.OleDbType.VarChar, 1, "E4"), New SqlOleDb.OleDbParameter("E5", SqlOleDb.OleDbType.VarChar, 50, "E5"), New SqlOleDb.OleDbParameter("E6", SqlOleDb.OleDbType.VarChar, 50, "E6"), New SqlOleDb.OleDbParameter("E7", SqlOleDb.OleDbType.VarChar, 50, "E7"), New SqlOleDb.OleDbParameter("E8", SqlOleDb.OleDbType.VarChar, 50, "E8"), New SqlOleDb.OleDbParameter("E9", SqlOleDb.OleDbType.VarChar, 50, "E9"), New SqlOleDb.OleDbParameter("SM", SqlOleDb.OleDbType.LongVarWChar, 50, "SM"), New SqlOleDb.OleDbParameter("KHBH", SqlOleDb.OleDbType.VarChar, 20, "KHBH"), New SqlOleDb.OleDbParameter("GSID", SqlOleDb.OleDbType.BigInt, 8, "GSID"), New SqlOleDb.OleDbParameter("GSBH", SqlOleDb.OleDbType.VarChar, 20, "GSBH"), New SqlOleDb.OleDbParameter("GSJC", SqlOleDb.OleDbType.LongVarWChar, 30, "GSJC"), New SqlOleDb.OleDbParameter("CKID", SqlOleDb.OleDbType.BigInt, 8, "CKID"), New SqlOleDb.OleDbParameter("CKBH", SqlOleDb.OleDbType.VarChar, 20, "CKBH"), New SqlOleDb.OleDbParameter("CKJC", SqlOleDb.OleDbType.LongVarWChar, 30, "CKJC"), New SqlOleDb.OleDbParameter("LPID", SqlOleDb.OleDbType.BigInt, 8, "LPID"), New SqlOleDb.OleDbParameter("LPBH", SqlOleDb.OleDbType.VarChar, 20, "LPBH"), New SqlOleDb.OleDbParameter("LPJC", SqlOleDb.OleDbType.LongVarWChar, 50, "LPJC"), New SqlOleDb.OleDbParameter("Original_ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "DELETE FROM TBYSSYSPZ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE     (SYSBH = ?)"
        Me.OleDbCommand1.CommandTimeout = 0
        Me.OleDbCommand1.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = resources.GetString("OleDbCommand2.CommandText")
        Me.OleDbCommand2.CommandTimeout = 0
        '
        'OleDbCommand3
        '
        Me.OleDbCommand3.CommandText = resources.GetString("OleDbCommand3.CommandText")
        Me.OleDbCommand3.CommandTimeout = 0
        Me.OleDbCommand3.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("PZBH", SqlOleDb.OleDbType.VarChar, 20, "PZBH"), New SqlOleDb.OleDbParameter("PZZ", SqlOleDb.OleDbType.LongVarWChar, 10, "PZZ"), New SqlOleDb.OleDbParameter("FJS", SqlOleDb.OleDbType.Integer, 4, "FJS"), New SqlOleDb.OleDbParameter("PZXH", SqlOleDb.OleDbType.BigInt, 8, "PZXH"), New SqlOleDb.OleDbParameter("PZRQ", SqlOleDb.OleDbType.VarChar, 20, "PZRQ"), New SqlOleDb.OleDbParameter("YWRQ", SqlOleDb.OleDbType.VarChar, 20, "YWRQ"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.VarChar, 4, "YER"), New SqlOleDb.OleDbParameter("YUE", SqlOleDb.OleDbType.VarChar, 2, "YUE"), New SqlOleDb.OleDbParameter("MONQJ", SqlOleDb.OleDbType.VarChar, 6, "MONQJ"), New SqlOleDb.OleDbParameter("YERS", SqlOleDb.OleDbType.Integer, 4, "YERS"), New SqlOleDb.OleDbParameter("YUES", SqlOleDb.OleDbType.Integer, 4, "YUES"), New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("CKXX", SqlOleDb.OleDbType.LongVarWChar, 50, "CKXX"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("FHGH", SqlOleDb.OleDbType.VarChar, 10, "FHGH"), New SqlOleDb.OleDbParameter("FHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "FHNAM"), New SqlOleDb.OleDbParameter("FHDAT", SqlOleDb.OleDbType.VarChar, 20, "FHDAT"), New SqlOleDb.OleDbParameter("GZGH", SqlOleDb.OleDbType.VarChar, 20, "GZGH"), New SqlOleDb.OleDbParameter("GZNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "GZNAM"), New SqlOleDb.OleDbParameter("GZDAT", SqlOleDb.OleDbType.VarChar, 20, "GZDAT"), New SqlOleDb.OleDbParameter("EMPNO", SqlOleDb.OleDbType.VarChar, 20, "EMPNO"), New SqlOleDb.OleDbParameter("EMPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "EMPNAM"), New SqlOleDb.OleDbParameter("JSBH", SqlOleDb.OleDbType.VarChar, 30, "JSBH"), New SqlOleDb.OleDbParameter("JSFS", SqlOleDb.OleDbType.LongVarWChar, 30, "JSFS"), New SqlOleDb.OleDbParameter("EXP01", SqlOleDb.OleDbType.Integer, 4, "EXP01"), New SqlOleDb.OleDbParameter("EXP03", SqlOleDb.OleDbType.VarChar, 10, "EXP03"), New SqlOleDb.OleDbParameter("EXP04", SqlOleDb.OleDbType.VarChar, 10, "EXP04"), New SqlOleDb.OleDbParameter("EXP05", SqlOleDb.OleDbType.VarChar, 10, "EXP05"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 50, "MEMO"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = resources.GetString("OleDbCommand4.CommandText")
        Me.OleDbCommand4.CommandTimeout = 0
        Me.OleDbCommand4.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("PZBH", SqlOleDb.OleDbType.VarChar, 20, "PZBH"), New SqlOleDb.OleDbParameter("PZZ", SqlOleDb.OleDbType.LongVarWChar, 10, "PZZ"), New SqlOleDb.OleDbParameter("FJS", SqlOleDb.OleDbType.Integer, 4, "FJS"), New SqlOleDb.OleDbParameter("PZXH", SqlOleDb.OleDbType.BigInt, 8, "PZXH"), New SqlOleDb.OleDbParameter("PZRQ", SqlOleDb.OleDbType.VarChar, 20, "PZRQ"), New SqlOleDb.OleDbParameter("YWRQ", SqlOleDb.OleDbType.VarChar, 20, "YWRQ"), New SqlOleDb.OleDbParameter("YER", SqlOleDb.OleDbType.VarChar, 4, "YER"), New SqlOleDb.OleDbParameter("YUE", SqlOleDb.OleDbType.VarChar, 2, "YUE"), New SqlOleDb.OleDbParameter("MONQJ", SqlOleDb.OleDbType.[Char], 6, "MONQJ"), New SqlOleDb.OleDbParameter("YERS", SqlOleDb.OleDbType.Integer, 4, "YERS"), New SqlOleDb.OleDbParameter("YUES", SqlOleDb.OleDbType.Integer, 4, "YUES"), New SqlOleDb.OleDbParameter("CKXX", SqlOleDb.OleDbType.LongVarWChar, 50, "CKXX"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("FHGH", SqlOleDb.OleDbType.VarChar, 10, "FHGH"), New SqlOleDb.OleDbParameter("FHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "FHNAM"), New SqlOleDb.OleDbParameter("FHDAT", SqlOleDb.OleDbType.VarChar, 20, "FHDAT"), New SqlOleDb.OleDbParameter("GZGH", SqlOleDb.OleDbType.VarChar, 20, "GZGH"), New SqlOleDb.OleDbParameter("GZNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "GZNAM"), New SqlOleDb.OleDbParameter("GZDAT", SqlOleDb.OleDbType.VarChar, 20, "GZDAT"), New SqlOleDb.OleDbParameter("EMPNO", SqlOleDb.OleDbType.VarChar, 20, "EMPNO"), New SqlOleDb.OleDbParameter("EMPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "EMPNAM"), New SqlOleDb.OleDbParameter("JSBH", SqlOleDb.OleDbType.VarChar, 30, "JSBH"), New SqlOleDb.OleDbParameter("JSFS", SqlOleDb.OleDbType.LongVarWChar, 30, "JSFS"), New SqlOleDb.OleDbParameter("EXP01", SqlOleDb.OleDbType.BigInt, 10, "EXP01"), New SqlOleDb.OleDbParameter("EXP02", SqlOleDb.OleDbType.BigInt, 10, "EXP02"), New SqlOleDb.OleDbParameter("EXP03", SqlOleDb.OleDbType.[Char], 10, "EXP03"), New SqlOleDb.OleDbParameter("EXP04", SqlOleDb.OleDbType.[Char], 10, "EXP04"), New SqlOleDb.OleDbParameter("EXP05", SqlOleDb.OleDbType.[Char], 10, "EXP05"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 50, "MEMO")})
        '
        'lbBXRQ
        '
        Me.lbBXRQ.AutoSize = True
        Me.lbBXRQ.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lbBXRQ.Location = New System.Drawing.Point(408, 54)
        Me.lbBXRQ.Name = "lbBXRQ"
        Me.lbBXRQ.Size = New System.Drawing.Size(70, 14)
        Me.lbBXRQ.TabIndex = 100
        Me.lbBXRQ.Text = "报销日期:"
        '
        'txtPZRQ
        '
        Me.txtPZRQ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtPZRQ.Location = New System.Drawing.Point(479, 49)
        Me.txtPZRQ.Name = "txtPZRQ"
        Me.txtPZRQ.ReadOnly = True
        Me.txtPZRQ.Size = New System.Drawing.Size(127, 21)
        Me.txtPZRQ.TabIndex = 101
        Me.txtPZRQ.TabStop = False
        Me.txtPZRQ.Tag = "PZRQ"
        '
        'btnPZRQ
        '
        Me.btnPZRQ.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnPZRQ.Location = New System.Drawing.Point(587, 51)
        Me.btnPZRQ.Name = "btnPZRQ"
        Me.btnPZRQ.Size = New System.Drawing.Size(17, 17)
        Me.btnPZRQ.TabIndex = 4
        Me.btnPZRQ.Text = "▼"
        Me.btnPZRQ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPZRQ.UseVisualStyleBackColor = True
        '
        'txtBILLXH
        '
        Me.txtBILLXH.Location = New System.Drawing.Point(984, -161)
        Me.txtBILLXH.Name = "txtBILLXH"
        Me.txtBILLXH.Size = New System.Drawing.Size(10, 23)
        Me.txtBILLXH.TabIndex = 103
        Me.txtBILLXH.Tag = "BILLXH"
        Me.txtBILLXH.Text = "0"
        Me.txtBILLXH.Visible = False
        '
        'picGZ
        '
        Me.picGZ.BackColor = System.Drawing.Color.AliceBlue
        Me.picGZ.Location = New System.Drawing.Point(605, 52)
        Me.picGZ.Name = "picGZ"
        Me.picGZ.Size = New System.Drawing.Size(86, 25)
        Me.picGZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGZ.TabIndex = 196
        Me.picGZ.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(564, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 14)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "过账:"
        '
        'txtGZGH
        '
        Me.txtGZGH.BackColor = System.Drawing.Color.AliceBlue
        Me.txtGZGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGZGH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtGZGH.Location = New System.Drawing.Point(606, 12)
        Me.txtGZGH.Name = "txtGZGH"
        Me.txtGZGH.ReadOnly = True
        Me.txtGZGH.Size = New System.Drawing.Size(52, 16)
        Me.txtGZGH.TabIndex = 194
        Me.txtGZGH.TabStop = False
        Me.txtGZGH.Tag = "GZGH"
        Me.txtGZGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGZDAT
        '
        Me.txtGZDAT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtGZDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGZDAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtGZDAT.Location = New System.Drawing.Point(606, 32)
        Me.txtGZDAT.Name = "txtGZDAT"
        Me.txtGZDAT.ReadOnly = True
        Me.txtGZDAT.Size = New System.Drawing.Size(123, 16)
        Me.txtGZDAT.TabIndex = 193
        Me.txtGZDAT.TabStop = False
        Me.txtGZDAT.Tag = "GZDAT"
        Me.txtGZDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGZNAM
        '
        Me.txtGZNAM.BackColor = System.Drawing.Color.AliceBlue
        Me.txtGZNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGZNAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtGZNAM.Location = New System.Drawing.Point(661, 12)
        Me.txtGZNAM.Name = "txtGZNAM"
        Me.txtGZNAM.ReadOnly = True
        Me.txtGZNAM.Size = New System.Drawing.Size(68, 16)
        Me.txtGZNAM.TabIndex = 192
        Me.txtGZNAM.TabStop = False
        Me.txtGZNAM.Tag = "GZNAM"
        Me.txtGZNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(564, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(42, 14)
        Me.Label17.TabIndex = 191
        Me.Label17.Text = "日期:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(564, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(42, 14)
        Me.Label18.TabIndex = 190
        Me.Label18.Text = "会计:"
        '
        'txtGZZT
        '
        Me.txtGZZT.BackColor = System.Drawing.Color.AliceBlue
        Me.txtGZZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGZZT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtGZZT.Location = New System.Drawing.Point(606, 56)
        Me.txtGZZT.Name = "txtGZZT"
        Me.txtGZZT.ReadOnly = True
        Me.txtGZZT.Size = New System.Drawing.Size(83, 16)
        Me.txtGZZT.TabIndex = 197
        Me.txtGZZT.TabStop = False
        Me.txtGZZT.Tag = "GZZT"
        Me.txtGZZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'picSHT
        '
        Me.picSHT.BackColor = System.Drawing.Color.AliceBlue
        Me.picSHT.Image = CType(resources.GetObject("picSHT.Image"), System.Drawing.Image)
        Me.picSHT.Location = New System.Drawing.Point(306, 50)
        Me.picSHT.Name = "picSHT"
        Me.picSHT.Size = New System.Drawing.Size(61, 28)
        Me.picSHT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSHT.TabIndex = 198
        Me.picSHT.TabStop = False
        Me.picSHT.Visible = False
        '
        'picFHT
        '
        Me.picFHT.BackColor = System.Drawing.Color.AliceBlue
        Me.picFHT.Image = CType(resources.GetObject("picFHT.Image"), System.Drawing.Image)
        Me.picFHT.Location = New System.Drawing.Point(490, 50)
        Me.picFHT.Name = "picFHT"
        Me.picFHT.Size = New System.Drawing.Size(61, 28)
        Me.picFHT.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFHT.TabIndex = 199
        Me.picFHT.TabStop = False
        Me.picFHT.Visible = False
        '
        'lbTitle
        '
        Me.lbTitle.AutoSize = True
        Me.lbTitle.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lbTitle.Location = New System.Drawing.Point(425, 11)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(180, 33)
        Me.lbTitle.TabIndex = 194
        Me.lbTitle.Text = "费用报销单"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Label2.Location = New System.Drawing.Point(5, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = "参考信息:"
        '
        'txtCKXX
        '
        Me.txtCKXX.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtCKXX.Location = New System.Drawing.Point(75, 50)
        Me.txtCKXX.Name = "txtCKXX"
        Me.txtCKXX.Size = New System.Drawing.Size(126, 21)
        Me.txtCKXX.TabIndex = 6
        Me.txtCKXX.Tag = "CKXX"
        '
        'pnlCount
        '
        Me.pnlCount.BackColor = System.Drawing.Color.White
        Me.pnlCount.Controls.Add(Me.btnDelrow)
        Me.pnlCount.Controls.Add(Me.btnClsone)
        Me.pnlCount.Controls.Add(Me.lbDFE)
        Me.pnlCount.Controls.Add(Me.txtXX)
        Me.pnlCount.Controls.Add(Me.Label15)
        Me.pnlCount.Controls.Add(Me.txtDX)
        Me.pnlCount.Controls.Add(Me.lbJFE)
        Me.pnlCount.Controls.Add(Me.txtJFE)
        Me.pnlCount.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCount.Location = New System.Drawing.Point(3, 201)
        Me.pnlCount.Name = "pnlCount"
        Me.pnlCount.Size = New System.Drawing.Size(998, 34)
        Me.pnlCount.TabIndex = 0
        '
        'btnDelrow
        '
        Me.btnDelrow.Location = New System.Drawing.Point(556, 5)
        Me.btnDelrow.Name = "btnDelrow"
        Me.btnDelrow.Size = New System.Drawing.Size(110, 25)
        Me.btnDelrow.TabIndex = 217
        Me.btnDelrow.Text = "删除表格行"
        Me.btnDelrow.UseVisualStyleBackColor = True
        '
        'btnClsone
        '
        Me.btnClsone.Location = New System.Drawing.Point(440, 5)
        Me.btnClsone.Name = "btnClsone"
        Me.btnClsone.Size = New System.Drawing.Size(110, 25)
        Me.btnClsone.TabIndex = 216
        Me.btnClsone.Text = "新增表格行&Z"
        Me.btnClsone.UseVisualStyleBackColor = True
        '
        'lbDFE
        '
        Me.lbDFE.AutoSize = True
        Me.lbDFE.Location = New System.Drawing.Point(708, 11)
        Me.lbDFE.Name = "lbDFE"
        Me.lbDFE.Size = New System.Drawing.Size(70, 14)
        Me.lbDFE.TabIndex = 206
        Me.lbDFE.Text = "金额合计:"
        '
        'txtXX
        '
        Me.txtXX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtXX.Location = New System.Drawing.Point(779, 11)
        Me.txtXX.Name = "txtXX"
        Me.txtXX.Size = New System.Drawing.Size(201, 16)
        Me.txtXX.TabIndex = 207
        Me.txtXX.Tag = ""
        Me.txtXX.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 14)
        Me.Label15.TabIndex = 204
        Me.Label15.Text = "大写:"
        '
        'txtDX
        '
        Me.txtDX.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtDX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDX.Location = New System.Drawing.Point(53, 10)
        Me.txtDX.Name = "txtDX"
        Me.txtDX.ReadOnly = True
        Me.txtDX.Size = New System.Drawing.Size(369, 16)
        Me.txtDX.TabIndex = 205
        Me.txtDX.Tag = ""
        Me.txtDX.Text = "零"
        '
        'lbJFE
        '
        Me.lbJFE.AutoSize = True
        Me.lbJFE.Location = New System.Drawing.Point(428, 11)
        Me.lbJFE.Name = "lbJFE"
        Me.lbJFE.Size = New System.Drawing.Size(77, 14)
        Me.lbJFE.TabIndex = 202
        Me.lbJFE.Text = " 金额合计:"
        '
        'txtJFE
        '
        Me.txtJFE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJFE.Location = New System.Drawing.Point(499, 11)
        Me.txtJFE.Name = "txtJFE"
        Me.txtJFE.Size = New System.Drawing.Size(201, 16)
        Me.txtJFE.TabIndex = 203
        Me.txtJFE.Tag = ""
        Me.txtJFE.Text = "0"
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToOrderColumns = True
        Me.dgvMain.AutoGenerateColumns = False
        Me.dgvMain.BackgroundColor = System.Drawing.Color.White
        Me.dgvMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        DataGridViewCellStyle1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvMain.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvMain.ColumnHeadersHeight = 32
        Me.dgvMain.DataSource = Me.DsMain
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.Location = New System.Drawing.Point(3, 3)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowTemplate.Height = 23
        Me.dgvMain.Size = New System.Drawing.Size(998, 198)
        Me.dgvMain.TabIndex = 119
        '
        'cmbPZZ
        '
        Me.cmbPZZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPZZ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cmbPZZ.FormattingEnabled = True
        Me.cmbPZZ.Location = New System.Drawing.Point(895, 7)
        Me.cmbPZZ.Name = "cmbPZZ"
        Me.cmbPZZ.Size = New System.Drawing.Size(85, 20)
        Me.cmbPZZ.TabIndex = 0
        Me.cmbPZZ.Tag = "PZZ"
        Me.cmbPZZ.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(638, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 198
        Me.Label4.Text = "年  第"
        '
        'txtYER
        '
        Me.txtYER.BackColor = System.Drawing.Color.AliceBlue
        Me.txtYER.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYER.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtYER.Location = New System.Drawing.Point(609, 78)
        Me.txtYER.Name = "txtYER"
        Me.txtYER.ReadOnly = True
        Me.txtYER.Size = New System.Drawing.Size(29, 14)
        Me.txtYER.TabIndex = 199
        Me.txtYER.TabStop = False
        Me.txtYER.Tag = "YER"
        Me.txtYER.Text = "0"
        Me.txtYER.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(690, 78)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 200
        Me.Label5.Text = "月"
        '
        'txtYUE
        '
        Me.txtYUE.BackColor = System.Drawing.Color.AliceBlue
        Me.txtYUE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYUE.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtYUE.Location = New System.Drawing.Point(678, 78)
        Me.txtYUE.Name = "txtYUE"
        Me.txtYUE.ReadOnly = True
        Me.txtYUE.Size = New System.Drawing.Size(12, 14)
        Me.txtYUE.TabIndex = 201
        Me.txtYUE.Tag = "YUE"
        Me.txtYUE.Text = "0"
        Me.txtYUE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbBXR
        '
        Me.lbBXR.AutoSize = True
        Me.lbBXR.Location = New System.Drawing.Point(208, 52)
        Me.lbBXR.Name = "lbBXR"
        Me.lbBXR.Size = New System.Drawing.Size(70, 14)
        Me.lbBXR.TabIndex = 204
        Me.lbBXR.Text = "报 销 人*"
        '
        'txtEMPNO
        '
        Me.txtEMPNO.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEMPNO.Location = New System.Drawing.Point(292, 47)
        Me.txtEMPNO.Name = "txtEMPNO"
        Me.txtEMPNO.ReadOnly = True
        Me.txtEMPNO.Size = New System.Drawing.Size(44, 23)
        Me.txtEMPNO.TabIndex = 7
        Me.txtEMPNO.Tag = "EMPNO"
        Me.txtEMPNO.Visible = False
        '
        'txtEMPNAM
        '
        Me.txtEMPNAM.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEMPNAM.Location = New System.Drawing.Point(280, 47)
        Me.txtEMPNAM.Name = "txtEMPNAM"
        Me.txtEMPNAM.ReadOnly = True
        Me.txtEMPNAM.Size = New System.Drawing.Size(68, 23)
        Me.txtEMPNAM.TabIndex = 206
        Me.txtEMPNAM.TabStop = False
        Me.txtEMPNAM.Tag = "EMPNAM"
        '
        'txtMONQJ
        '
        Me.txtMONQJ.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtMONQJ.Location = New System.Drawing.Point(777, 54)
        Me.txtMONQJ.Name = "txtMONQJ"
        Me.txtMONQJ.ReadOnly = True
        Me.txtMONQJ.Size = New System.Drawing.Size(50, 21)
        Me.txtMONQJ.TabIndex = 205
        Me.txtMONQJ.Tag = "MONQJ"
        Me.txtMONQJ.Text = "201012"
        Me.txtMONQJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtMONQJ.Visible = False
        '
        'txtYUES
        '
        Me.txtYUES.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtYUES.Location = New System.Drawing.Point(777, 32)
        Me.txtYUES.Name = "txtYUES"
        Me.txtYUES.ReadOnly = True
        Me.txtYUES.Size = New System.Drawing.Size(50, 21)
        Me.txtYUES.TabIndex = 207
        Me.txtYUES.Tag = "YUES"
        Me.txtYUES.Text = "0"
        Me.txtYUES.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtYUES.Visible = False
        '
        'txtYERS
        '
        Me.txtYERS.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtYERS.Location = New System.Drawing.Point(777, 10)
        Me.txtYERS.Name = "txtYERS"
        Me.txtYERS.ReadOnly = True
        Me.txtYERS.Size = New System.Drawing.Size(50, 21)
        Me.txtYERS.TabIndex = 206
        Me.txtYERS.Tag = "YERS"
        Me.txtYERS.Text = "0"
        Me.txtYERS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtYERS.Visible = False
        '
        'btnZY
        '
        Me.btnZY.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnZY.Location = New System.Drawing.Point(12, 2)
        Me.btnZY.Name = "btnZY"
        Me.btnZY.Size = New System.Drawing.Size(56, 22)
        Me.btnZY.TabIndex = 208
        Me.btnZY.Text = "摘要.."
        Me.btnZY.UseVisualStyleBackColor = True
        '
        'pnlIns
        '
        Me.pnlIns.Controls.Add(Me.btn1Clear)
        Me.pnlIns.Controls.Add(Me.btnXyskm)
        Me.pnlIns.Controls.Add(Me.btnXdx)
        Me.pnlIns.Controls.Add(Me.btnCancellr)
        Me.pnlIns.Controls.Add(Me.btnIns)
        Me.pnlIns.Controls.Add(Me.txt1JBR)
        Me.pnlIns.Controls.Add(Me.lbJBR)
        Me.pnlIns.Controls.Add(Me.txt1JSH)
        Me.pnlIns.Controls.Add(Me.cmb1JSFS)
        Me.pnlIns.Controls.Add(Me.Label39)
        Me.pnlIns.Controls.Add(Me.txt1YSQJ1)
        Me.pnlIns.Controls.Add(Me.txt1MEMO)
        Me.pnlIns.Controls.Add(Me.Label32)
        Me.pnlIns.Controls.Add(Me.txt1YSJE)
        Me.pnlIns.Controls.Add(Me.Label30)
        Me.pnlIns.Controls.Add(Me.txt1SYYS)
        Me.pnlIns.Controls.Add(Me.Label29)
        Me.pnlIns.Controls.Add(Me.txt1YGZE)
        Me.pnlIns.Controls.Add(Me.Label28)
        Me.pnlIns.Controls.Add(Me.txt1SYYZ)
        Me.pnlIns.Controls.Add(Me.Label21)
        Me.pnlIns.Controls.Add(Me.txt1DF)
        Me.pnlIns.Controls.Add(Me.lbBXJE)
        Me.pnlIns.Controls.Add(Me.txt1GSID)
        Me.pnlIns.Controls.Add(Me.txt1GSBH)
        Me.pnlIns.Controls.Add(Me.txt1WLID)
        Me.pnlIns.Controls.Add(Me.txt1WLNAM)
        Me.pnlIns.Controls.Add(Me.txt1WLNO)
        Me.pnlIns.Controls.Add(Me.lbWL)
        Me.pnlIns.Controls.Add(Me.txt1CKMC)
        Me.pnlIns.Controls.Add(Me.txt1CKID)
        Me.pnlIns.Controls.Add(Me.txt1CKBH)
        Me.pnlIns.Controls.Add(Me.lbCK)
        Me.pnlIns.Controls.Add(Me.Label43)
        Me.pnlIns.Controls.Add(Me.txt1JF)
        Me.pnlIns.Controls.Add(Me.cmb1HL)
        Me.pnlIns.Controls.Add(Me.cmb1BBMC)
        Me.pnlIns.Controls.Add(Me.txt1KHMC)
        Me.pnlIns.Controls.Add(Me.txt1KHID)
        Me.pnlIns.Controls.Add(Me.txt1KHBH)
        Me.pnlIns.Controls.Add(Me.txt1YSQJ)
        Me.pnlIns.Controls.Add(Me.lbMEMO)
        Me.pnlIns.Controls.Add(Me.txt1EMPID)
        Me.pnlIns.Controls.Add(Me.txt1EMPNAM)
        Me.pnlIns.Controls.Add(Me.txt1EMPNO)
        Me.pnlIns.Controls.Add(Me.lbRY)
        Me.pnlIns.Controls.Add(Me.txt1BMMC)
        Me.pnlIns.Controls.Add(Me.txt1BMID)
        Me.pnlIns.Controls.Add(Me.txt1BMBH)
        Me.pnlIns.Controls.Add(Me.lbBM)
        Me.pnlIns.Controls.Add(Me.lb1DJ)
        Me.pnlIns.Controls.Add(Me.txt1DJ)
        Me.pnlIns.Controls.Add(Me.lb1SL)
        Me.pnlIns.Controls.Add(Me.txt1SL)
        Me.pnlIns.Controls.Add(Me.txt1DW)
        Me.pnlIns.Controls.Add(Me.lbBBJE)
        Me.pnlIns.Controls.Add(Me.txtBBJE)
        Me.pnlIns.Controls.Add(Me.txt1BBMC)
        Me.pnlIns.Controls.Add(Me.lbHL)
        Me.pnlIns.Controls.Add(Me.txt1HL)
        Me.pnlIns.Controls.Add(Me.cmbBB)
        Me.pnlIns.Controls.Add(Me.lbBB)
        Me.pnlIns.Controls.Add(Me.txt1KMJB)
        Me.pnlIns.Controls.Add(Me.txt1KMID)
        Me.pnlIns.Controls.Add(Me.txt1KMQC)
        Me.pnlIns.Controls.Add(Me.txt1KMMC)
        Me.pnlIns.Controls.Add(Me.Label12)
        Me.pnlIns.Controls.Add(Me.cmb1ZY)
        Me.pnlIns.Controls.Add(Me.Label10)
        Me.pnlIns.Controls.Add(Me.txt1KMBH)
        Me.pnlIns.Controls.Add(Me.lb1KHBH)
        Me.pnlIns.Controls.Add(Me.lb1GSBH)
        Me.pnlIns.Controls.Add(Me.txt1GSMC)
        Me.pnlIns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlIns.Location = New System.Drawing.Point(0, 0)
        Me.pnlIns.Name = "pnlIns"
        Me.pnlIns.Size = New System.Drawing.Size(1012, 111)
        Me.pnlIns.TabIndex = 208
        '
        'btn1Clear
        '
        Me.btn1Clear.Location = New System.Drawing.Point(830, 82)
        Me.btn1Clear.Name = "btn1Clear"
        Me.btn1Clear.Size = New System.Drawing.Size(82, 25)
        Me.btn1Clear.TabIndex = 283
        Me.btn1Clear.Text = "重新输入"
        Me.btn1Clear.UseVisualStyleBackColor = True
        '
        'btnXyskm
        '
        Me.btnXyskm.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnXyskm.Location = New System.Drawing.Point(472, 4)
        Me.btnXyskm.Name = "btnXyskm"
        Me.btnXyskm.Size = New System.Drawing.Size(39, 25)
        Me.btnXyskm.TabIndex = 282
        Me.btnXyskm.Text = "选择"
        Me.btnXyskm.UseVisualStyleBackColor = True
        '
        'btnXdx
        '
        Me.btnXdx.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnXdx.Location = New System.Drawing.Point(188, 3)
        Me.btnXdx.Name = "btnXdx"
        Me.btnXdx.Size = New System.Drawing.Size(39, 25)
        Me.btnXdx.TabIndex = 281
        Me.btnXdx.Text = "选择"
        Me.btnXdx.UseVisualStyleBackColor = True
        '
        'btnCancellr
        '
        Me.btnCancellr.Location = New System.Drawing.Point(913, 82)
        Me.btnCancellr.Name = "btnCancellr"
        Me.btnCancellr.Size = New System.Drawing.Size(89, 25)
        Me.btnCancellr.TabIndex = 280
        Me.btnCancellr.Text = "退出新增&Q"
        Me.btnCancellr.UseVisualStyleBackColor = True
        '
        'btnIns
        '
        Me.btnIns.Location = New System.Drawing.Point(733, 82)
        Me.btnIns.Name = "btnIns"
        Me.btnIns.Size = New System.Drawing.Size(96, 25)
        Me.btnIns.TabIndex = 215
        Me.btnIns.Text = "插入表格行&V"
        Me.btnIns.UseVisualStyleBackColor = True
        '
        'txt1JBR
        '
        Me.txt1JBR.Location = New System.Drawing.Point(73, 56)
        Me.txt1JBR.Name = "txt1JBR"
        Me.txt1JBR.ReadOnly = True
        Me.txt1JBR.Size = New System.Drawing.Size(144, 23)
        Me.txt1JBR.TabIndex = 244
        Me.txt1JBR.Tag = ""
        '
        'lbJBR
        '
        Me.lbJBR.AutoSize = True
        Me.lbJBR.Location = New System.Drawing.Point(4, 61)
        Me.lbJBR.Name = "lbJBR"
        Me.lbJBR.Size = New System.Drawing.Size(70, 14)
        Me.lbJBR.TabIndex = 243
        Me.lbJBR.Text = "报销验证:"
        '
        'txt1JSH
        '
        Me.txt1JSH.Location = New System.Drawing.Point(365, 57)
        Me.txt1JSH.Name = "txt1JSH"
        Me.txt1JSH.Size = New System.Drawing.Size(106, 23)
        Me.txt1JSH.TabIndex = 241
        Me.txt1JSH.Tag = ""
        '
        'cmb1JSFS
        '
        Me.cmb1JSFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1JSFS.FormattingEnabled = True
        Me.cmb1JSFS.Location = New System.Drawing.Point(294, 57)
        Me.cmb1JSFS.Name = "cmb1JSFS"
        Me.cmb1JSFS.Size = New System.Drawing.Size(72, 22)
        Me.cmb1JSFS.TabIndex = 239
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(226, 61)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 14)
        Me.Label39.TabIndex = 238
        Me.Label39.Text = "结算方式:"
        '
        'txt1YSQJ1
        '
        Me.txt1YSQJ1.Location = New System.Drawing.Point(801, 58)
        Me.txt1YSQJ1.Name = "txt1YSQJ1"
        Me.txt1YSQJ1.ReadOnly = True
        Me.txt1YSQJ1.Size = New System.Drawing.Size(200, 23)
        Me.txt1YSQJ1.TabIndex = 279
        Me.txt1YSQJ1.Tag = ""
        '
        'txt1MEMO
        '
        Me.txt1MEMO.Location = New System.Drawing.Point(73, 83)
        Me.txt1MEMO.Name = "txt1MEMO"
        Me.txt1MEMO.Size = New System.Drawing.Size(645, 23)
        Me.txt1MEMO.TabIndex = 278
        Me.txt1MEMO.Tag = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(4, 88)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 14)
        Me.Label32.TabIndex = 277
        Me.Label32.Text = "备    注:"
        '
        'txt1YSJE
        '
        Me.txt1YSJE.Location = New System.Drawing.Point(294, 31)
        Me.txt1YSJE.Name = "txt1YSJE"
        Me.txt1YSJE.ReadOnly = True
        Me.txt1YSJE.Size = New System.Drawing.Size(177, 23)
        Me.txt1YSJE.TabIndex = 275
        Me.txt1YSJE.Tag = ""
        Me.txt1YSJE.Text = "0"
        Me.txt1YSJE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.Color.Crimson
        Me.Label30.Location = New System.Drawing.Point(225, 35)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 14)
        Me.Label30.TabIndex = 276
        Me.Label30.Text = "预算金额:"
        '
        'txt1SYYS
        '
        Me.txt1SYYS.Location = New System.Drawing.Point(801, 32)
        Me.txt1SYYS.Name = "txt1SYYS"
        Me.txt1SYYS.ReadOnly = True
        Me.txt1SYYS.Size = New System.Drawing.Size(200, 23)
        Me.txt1SYYS.TabIndex = 273
        Me.txt1SYYS.Tag = ""
        Me.txt1SYYS.Text = "0"
        Me.txt1SYYS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.Crimson
        Me.Label29.Location = New System.Drawing.Point(731, 36)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 14)
        Me.Label29.TabIndex = 274
        Me.Label29.Text = "剩余预算:"
        '
        'txt1YGZE
        '
        Me.txt1YGZE.Location = New System.Drawing.Point(553, 31)
        Me.txt1YGZE.Name = "txt1YGZE"
        Me.txt1YGZE.ReadOnly = True
        Me.txt1YGZE.Size = New System.Drawing.Size(165, 23)
        Me.txt1YGZE.TabIndex = 271
        Me.txt1YGZE.Tag = ""
        Me.txt1YGZE.Text = "0"
        Me.txt1YGZE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.Crimson
        Me.Label28.Location = New System.Drawing.Point(473, 35)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(84, 14)
        Me.Label28.TabIndex = 272
        Me.Label28.Text = "已过账金额:"
        '
        'txt1SYYZ
        '
        Me.txt1SYYZ.Location = New System.Drawing.Point(567, 57)
        Me.txt1SYYZ.Name = "txt1SYYZ"
        Me.txt1SYYZ.ReadOnly = True
        Me.txt1SYYZ.Size = New System.Drawing.Size(151, 23)
        Me.txt1SYYZ.TabIndex = 270
        Me.txt1SYYZ.Tag = ""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(472, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(98, 14)
        Me.Label21.TabIndex = 269
        Me.Label21.Text = "预算使用原则:"
        '
        'txt1DF
        '
        Me.txt1DF.Location = New System.Drawing.Point(73, 30)
        Me.txt1DF.Name = "txt1DF"
        Me.txt1DF.Size = New System.Drawing.Size(144, 23)
        Me.txt1DF.TabIndex = 213
        Me.txt1DF.Tag = ""
        Me.txt1DF.Text = "0"
        Me.txt1DF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbBXJE
        '
        Me.lbBXJE.AutoSize = True
        Me.lbBXJE.ForeColor = System.Drawing.Color.Crimson
        Me.lbBXJE.Location = New System.Drawing.Point(4, 34)
        Me.lbBXJE.Name = "lbBXJE"
        Me.lbBXJE.Size = New System.Drawing.Size(70, 14)
        Me.lbBXJE.TabIndex = 214
        Me.lbBXJE.Text = "报销金额:"
        '
        'txt1GSID
        '
        Me.txt1GSID.Location = New System.Drawing.Point(1000, 84)
        Me.txt1GSID.Name = "txt1GSID"
        Me.txt1GSID.ReadOnly = True
        Me.txt1GSID.Size = New System.Drawing.Size(10, 23)
        Me.txt1GSID.TabIndex = 267
        Me.txt1GSID.Tag = ""
        Me.txt1GSID.Text = "0"
        Me.txt1GSID.Visible = False
        '
        'txt1GSBH
        '
        Me.txt1GSBH.Location = New System.Drawing.Point(769, 84)
        Me.txt1GSBH.Name = "txt1GSBH"
        Me.txt1GSBH.Size = New System.Drawing.Size(60, 23)
        Me.txt1GSBH.TabIndex = 266
        Me.txt1GSBH.Tag = ""
        Me.txt1GSBH.Visible = False
        '
        'txt1WLID
        '
        Me.txt1WLID.Location = New System.Drawing.Point(365, 84)
        Me.txt1WLID.Name = "txt1WLID"
        Me.txt1WLID.ReadOnly = True
        Me.txt1WLID.Size = New System.Drawing.Size(13, 23)
        Me.txt1WLID.TabIndex = 262
        Me.txt1WLID.Tag = ""
        Me.txt1WLID.Text = "0"
        Me.txt1WLID.Visible = False
        '
        'txt1WLNAM
        '
        Me.txt1WLNAM.Location = New System.Drawing.Point(357, 84)
        Me.txt1WLNAM.Name = "txt1WLNAM"
        Me.txt1WLNAM.ReadOnly = True
        Me.txt1WLNAM.Size = New System.Drawing.Size(13, 23)
        Me.txt1WLNAM.TabIndex = 261
        Me.txt1WLNAM.Tag = ""
        Me.txt1WLNAM.Visible = False
        '
        'txt1WLNO
        '
        Me.txt1WLNO.Location = New System.Drawing.Point(343, 84)
        Me.txt1WLNO.Name = "txt1WLNO"
        Me.txt1WLNO.Size = New System.Drawing.Size(13, 23)
        Me.txt1WLNO.TabIndex = 260
        Me.txt1WLNO.Tag = ""
        Me.txt1WLNO.Visible = False
        '
        'lbWL
        '
        Me.lbWL.AutoSize = True
        Me.lbWL.Location = New System.Drawing.Point(301, 88)
        Me.lbWL.Name = "lbWL"
        Me.lbWL.Size = New System.Drawing.Size(42, 14)
        Me.lbWL.TabIndex = 259
        Me.lbWL.Text = "物料:"
        Me.lbWL.Visible = False
        '
        'txt1CKMC
        '
        Me.txt1CKMC.Location = New System.Drawing.Point(264, 83)
        Me.txt1CKMC.Name = "txt1CKMC"
        Me.txt1CKMC.ReadOnly = True
        Me.txt1CKMC.Size = New System.Drawing.Size(22, 23)
        Me.txt1CKMC.TabIndex = 258
        Me.txt1CKMC.Tag = ""
        Me.txt1CKMC.Visible = False
        '
        'txt1CKID
        '
        Me.txt1CKID.Location = New System.Drawing.Point(283, 83)
        Me.txt1CKID.Name = "txt1CKID"
        Me.txt1CKID.ReadOnly = True
        Me.txt1CKID.Size = New System.Drawing.Size(13, 23)
        Me.txt1CKID.TabIndex = 257
        Me.txt1CKID.Tag = ""
        Me.txt1CKID.Text = "0"
        Me.txt1CKID.Visible = False
        '
        'txt1CKBH
        '
        Me.txt1CKBH.Location = New System.Drawing.Point(233, 83)
        Me.txt1CKBH.Name = "txt1CKBH"
        Me.txt1CKBH.ReadOnly = True
        Me.txt1CKBH.Size = New System.Drawing.Size(30, 23)
        Me.txt1CKBH.TabIndex = 256
        Me.txt1CKBH.Tag = ""
        Me.txt1CKBH.Visible = False
        '
        'lbCK
        '
        Me.lbCK.AutoSize = True
        Me.lbCK.Location = New System.Drawing.Point(191, 87)
        Me.lbCK.Name = "lbCK"
        Me.lbCK.Size = New System.Drawing.Size(42, 14)
        Me.lbCK.TabIndex = 255
        Me.lbCK.Text = "仓库:"
        Me.lbCK.Visible = False
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Crimson
        Me.Label43.Location = New System.Drawing.Point(8, 86)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(42, 14)
        Me.Label43.TabIndex = 254
        Me.Label43.Text = "借方:"
        Me.Label43.Visible = False
        '
        'txt1JF
        '
        Me.txt1JF.Location = New System.Drawing.Point(50, 82)
        Me.txt1JF.Name = "txt1JF"
        Me.txt1JF.Size = New System.Drawing.Size(33, 23)
        Me.txt1JF.TabIndex = 253
        Me.txt1JF.Tag = ""
        Me.txt1JF.Text = "0"
        Me.txt1JF.Visible = False
        '
        'cmb1HL
        '
        Me.cmb1HL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1HL.FormattingEnabled = True
        Me.cmb1HL.Location = New System.Drawing.Point(139, 58)
        Me.cmb1HL.Name = "cmb1HL"
        Me.cmb1HL.Size = New System.Drawing.Size(23, 22)
        Me.cmb1HL.TabIndex = 252
        Me.cmb1HL.Visible = False
        '
        'cmb1BBMC
        '
        Me.cmb1BBMC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1BBMC.FormattingEnabled = True
        Me.cmb1BBMC.Location = New System.Drawing.Point(121, 58)
        Me.cmb1BBMC.Name = "cmb1BBMC"
        Me.cmb1BBMC.Size = New System.Drawing.Size(23, 22)
        Me.cmb1BBMC.TabIndex = 251
        Me.cmb1BBMC.Visible = False
        '
        'txt1KHMC
        '
        Me.txt1KHMC.Location = New System.Drawing.Point(73, 4)
        Me.txt1KHMC.Name = "txt1KHMC"
        Me.txt1KHMC.ReadOnly = True
        Me.txt1KHMC.Size = New System.Drawing.Size(115, 23)
        Me.txt1KHMC.TabIndex = 250
        Me.txt1KHMC.Tag = ""
        '
        'txt1KHID
        '
        Me.txt1KHID.Location = New System.Drawing.Point(214, 4)
        Me.txt1KHID.Name = "txt1KHID"
        Me.txt1KHID.ReadOnly = True
        Me.txt1KHID.Size = New System.Drawing.Size(11, 23)
        Me.txt1KHID.TabIndex = 249
        Me.txt1KHID.Tag = ""
        Me.txt1KHID.Text = "0"
        Me.txt1KHID.Visible = False
        '
        'txt1KHBH
        '
        Me.txt1KHBH.BackColor = System.Drawing.Color.White
        Me.txt1KHBH.Location = New System.Drawing.Point(73, 4)
        Me.txt1KHBH.Name = "txt1KHBH"
        Me.txt1KHBH.ReadOnly = True
        Me.txt1KHBH.Size = New System.Drawing.Size(58, 23)
        Me.txt1KHBH.TabIndex = 248
        Me.txt1KHBH.Tag = ""
        Me.txt1KHBH.Visible = False
        '
        'txt1YSQJ
        '
        Me.txt1YSQJ.Location = New System.Drawing.Point(801, 58)
        Me.txt1YSQJ.Name = "txt1YSQJ"
        Me.txt1YSQJ.ReadOnly = True
        Me.txt1YSQJ.Size = New System.Drawing.Size(60, 23)
        Me.txt1YSQJ.TabIndex = 246
        Me.txt1YSQJ.Tag = ""
        Me.txt1YSQJ.Visible = False
        '
        'lbMEMO
        '
        Me.lbMEMO.AutoSize = True
        Me.lbMEMO.Location = New System.Drawing.Point(732, 63)
        Me.lbMEMO.Name = "lbMEMO"
        Me.lbMEMO.Size = New System.Drawing.Size(70, 14)
        Me.lbMEMO.TabIndex = 245
        Me.lbMEMO.Text = "预算期间:"
        '
        'txt1EMPID
        '
        Me.txt1EMPID.Location = New System.Drawing.Point(365, 58)
        Me.txt1EMPID.Name = "txt1EMPID"
        Me.txt1EMPID.ReadOnly = True
        Me.txt1EMPID.Size = New System.Drawing.Size(13, 23)
        Me.txt1EMPID.TabIndex = 242
        Me.txt1EMPID.Tag = ""
        Me.txt1EMPID.Text = "0"
        Me.txt1EMPID.Visible = False
        '
        'txt1EMPNAM
        '
        Me.txt1EMPNAM.Location = New System.Drawing.Point(357, 58)
        Me.txt1EMPNAM.Name = "txt1EMPNAM"
        Me.txt1EMPNAM.ReadOnly = True
        Me.txt1EMPNAM.Size = New System.Drawing.Size(13, 23)
        Me.txt1EMPNAM.TabIndex = 237
        Me.txt1EMPNAM.Tag = ""
        Me.txt1EMPNAM.Visible = False
        '
        'txt1EMPNO
        '
        Me.txt1EMPNO.Location = New System.Drawing.Point(343, 58)
        Me.txt1EMPNO.Name = "txt1EMPNO"
        Me.txt1EMPNO.Size = New System.Drawing.Size(13, 23)
        Me.txt1EMPNO.TabIndex = 236
        Me.txt1EMPNO.Tag = ""
        Me.txt1EMPNO.Visible = False
        '
        'lbRY
        '
        Me.lbRY.AutoSize = True
        Me.lbRY.Location = New System.Drawing.Point(301, 62)
        Me.lbRY.Name = "lbRY"
        Me.lbRY.Size = New System.Drawing.Size(42, 14)
        Me.lbRY.TabIndex = 235
        Me.lbRY.Text = "人员:"
        Me.lbRY.Visible = False
        '
        'txt1BMMC
        '
        Me.txt1BMMC.Location = New System.Drawing.Point(264, 57)
        Me.txt1BMMC.Name = "txt1BMMC"
        Me.txt1BMMC.ReadOnly = True
        Me.txt1BMMC.Size = New System.Drawing.Size(22, 23)
        Me.txt1BMMC.TabIndex = 234
        Me.txt1BMMC.Tag = ""
        Me.txt1BMMC.Visible = False
        '
        'txt1BMID
        '
        Me.txt1BMID.Location = New System.Drawing.Point(283, 57)
        Me.txt1BMID.Name = "txt1BMID"
        Me.txt1BMID.ReadOnly = True
        Me.txt1BMID.Size = New System.Drawing.Size(13, 23)
        Me.txt1BMID.TabIndex = 233
        Me.txt1BMID.Tag = ""
        Me.txt1BMID.Text = "0"
        Me.txt1BMID.Visible = False
        '
        'txt1BMBH
        '
        Me.txt1BMBH.Location = New System.Drawing.Point(233, 57)
        Me.txt1BMBH.Name = "txt1BMBH"
        Me.txt1BMBH.ReadOnly = True
        Me.txt1BMBH.Size = New System.Drawing.Size(30, 23)
        Me.txt1BMBH.TabIndex = 232
        Me.txt1BMBH.Tag = ""
        Me.txt1BMBH.Visible = False
        '
        'lbBM
        '
        Me.lbBM.AutoSize = True
        Me.lbBM.Location = New System.Drawing.Point(191, 61)
        Me.lbBM.Name = "lbBM"
        Me.lbBM.Size = New System.Drawing.Size(42, 14)
        Me.lbBM.TabIndex = 231
        Me.lbBM.Text = "部门:"
        Me.lbBM.Visible = False
        '
        'lb1DJ
        '
        Me.lb1DJ.AutoSize = True
        Me.lb1DJ.Location = New System.Drawing.Point(626, 88)
        Me.lb1DJ.Name = "lb1DJ"
        Me.lb1DJ.Size = New System.Drawing.Size(42, 14)
        Me.lb1DJ.TabIndex = 230
        Me.lb1DJ.Text = "单价:"
        Me.lb1DJ.Visible = False
        '
        'txt1DJ
        '
        Me.txt1DJ.Location = New System.Drawing.Point(671, 83)
        Me.txt1DJ.Name = "txt1DJ"
        Me.txt1DJ.Size = New System.Drawing.Size(54, 23)
        Me.txt1DJ.TabIndex = 229
        Me.txt1DJ.Tag = ""
        Me.txt1DJ.Text = "0"
        Me.txt1DJ.Visible = False
        '
        'lb1SL
        '
        Me.lb1SL.AutoSize = True
        Me.lb1SL.Location = New System.Drawing.Point(470, 88)
        Me.lb1SL.Name = "lb1SL"
        Me.lb1SL.Size = New System.Drawing.Size(42, 14)
        Me.lb1SL.TabIndex = 228
        Me.lb1SL.Text = "数量:"
        Me.lb1SL.Visible = False
        '
        'txt1SL
        '
        Me.txt1SL.Location = New System.Drawing.Point(513, 83)
        Me.txt1SL.Name = "txt1SL"
        Me.txt1SL.Size = New System.Drawing.Size(67, 23)
        Me.txt1SL.TabIndex = 227
        Me.txt1SL.Tag = ""
        Me.txt1SL.Text = "0"
        Me.txt1SL.Visible = False
        '
        'txt1DW
        '
        Me.txt1DW.Location = New System.Drawing.Point(579, 83)
        Me.txt1DW.Name = "txt1DW"
        Me.txt1DW.ReadOnly = True
        Me.txt1DW.Size = New System.Drawing.Size(39, 23)
        Me.txt1DW.TabIndex = 225
        Me.txt1DW.Tag = ""
        Me.txt1DW.Visible = False
        '
        'lbBBJE
        '
        Me.lbBBJE.AutoSize = True
        Me.lbBBJE.Location = New System.Drawing.Point(101, 87)
        Me.lbBBJE.Name = "lbBBJE"
        Me.lbBBJE.Size = New System.Drawing.Size(56, 14)
        Me.lbBBJE.TabIndex = 224
        Me.lbBBJE.Text = "原币额:"
        Me.lbBBJE.Visible = False
        '
        'txtBBJE
        '
        Me.txtBBJE.Location = New System.Drawing.Point(159, 83)
        Me.txtBBJE.Name = "txtBBJE"
        Me.txtBBJE.Size = New System.Drawing.Size(23, 23)
        Me.txtBBJE.TabIndex = 223
        Me.txtBBJE.Tag = ""
        Me.txtBBJE.Text = "0"
        Me.txtBBJE.Visible = False
        '
        'txt1BBMC
        '
        Me.txt1BBMC.Location = New System.Drawing.Point(82, 57)
        Me.txt1BBMC.Name = "txt1BBMC"
        Me.txt1BBMC.ReadOnly = True
        Me.txt1BBMC.Size = New System.Drawing.Size(21, 23)
        Me.txt1BBMC.TabIndex = 222
        Me.txt1BBMC.Tag = ""
        Me.txt1BBMC.Visible = False
        '
        'lbHL
        '
        Me.lbHL.AutoSize = True
        Me.lbHL.Location = New System.Drawing.Point(125, 64)
        Me.lbHL.Name = "lbHL"
        Me.lbHL.Size = New System.Drawing.Size(42, 14)
        Me.lbHL.TabIndex = 221
        Me.lbHL.Text = "汇率:"
        Me.lbHL.Visible = False
        '
        'txt1HL
        '
        Me.txt1HL.Location = New System.Drawing.Point(168, 58)
        Me.txt1HL.Name = "txt1HL"
        Me.txt1HL.ReadOnly = True
        Me.txt1HL.Size = New System.Drawing.Size(13, 23)
        Me.txt1HL.TabIndex = 220
        Me.txt1HL.Tag = ""
        Me.txt1HL.Text = "0"
        Me.txt1HL.Visible = False
        '
        'cmbBB
        '
        Me.cmbBB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBB.FormattingEnabled = True
        Me.cmbBB.Location = New System.Drawing.Point(50, 57)
        Me.cmbBB.Name = "cmbBB"
        Me.cmbBB.Size = New System.Drawing.Size(31, 22)
        Me.cmbBB.TabIndex = 219
        Me.cmbBB.Visible = False
        '
        'lbBB
        '
        Me.lbBB.AutoSize = True
        Me.lbBB.Location = New System.Drawing.Point(8, 64)
        Me.lbBB.Name = "lbBB"
        Me.lbBB.Size = New System.Drawing.Size(42, 14)
        Me.lbBB.TabIndex = 218
        Me.lbBB.Text = "币别:"
        Me.lbBB.Visible = False
        '
        'txt1KMJB
        '
        Me.txt1KMJB.Location = New System.Drawing.Point(716, 19)
        Me.txt1KMJB.Name = "txt1KMJB"
        Me.txt1KMJB.ReadOnly = True
        Me.txt1KMJB.Size = New System.Drawing.Size(15, 23)
        Me.txt1KMJB.TabIndex = 217
        Me.txt1KMJB.Tag = ""
        Me.txt1KMJB.Text = "0"
        Me.txt1KMJB.Visible = False
        '
        'txt1KMID
        '
        Me.txt1KMID.Location = New System.Drawing.Point(716, 1)
        Me.txt1KMID.Name = "txt1KMID"
        Me.txt1KMID.ReadOnly = True
        Me.txt1KMID.Size = New System.Drawing.Size(15, 23)
        Me.txt1KMID.TabIndex = 212
        Me.txt1KMID.Tag = ""
        Me.txt1KMID.Text = "0"
        Me.txt1KMID.Visible = False
        '
        'txt1KMQC
        '
        Me.txt1KMQC.Location = New System.Drawing.Point(512, 5)
        Me.txt1KMQC.Name = "txt1KMQC"
        Me.txt1KMQC.ReadOnly = True
        Me.txt1KMQC.Size = New System.Drawing.Size(206, 23)
        Me.txt1KMQC.TabIndex = 211
        Me.txt1KMQC.Tag = ""
        '
        'txt1KMMC
        '
        Me.txt1KMMC.Location = New System.Drawing.Point(350, 5)
        Me.txt1KMMC.Name = "txt1KMMC"
        Me.txt1KMMC.ReadOnly = True
        Me.txt1KMMC.Size = New System.Drawing.Size(121, 23)
        Me.txt1KMMC.TabIndex = 210
        Me.txt1KMMC.Tag = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(224, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 209
        Me.Label12.Text = "预算科目*"
        '
        'cmb1ZY
        '
        Me.cmb1ZY.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmb1ZY.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmb1ZY.FormattingEnabled = True
        Me.cmb1ZY.Location = New System.Drawing.Point(801, 7)
        Me.cmb1ZY.Name = "cmb1ZY"
        Me.cmb1ZY.Size = New System.Drawing.Size(200, 22)
        Me.cmb1ZY.TabIndex = 208
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(731, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 14)
        Me.Label10.TabIndex = 206
        Me.Label10.Text = "摘要用途:"
        '
        'txt1KMBH
        '
        Me.txt1KMBH.Location = New System.Drawing.Point(294, 5)
        Me.txt1KMBH.Name = "txt1KMBH"
        Me.txt1KMBH.Size = New System.Drawing.Size(55, 23)
        Me.txt1KMBH.TabIndex = 207
        Me.txt1KMBH.Tag = ""
        '
        'lb1KHBH
        '
        Me.lb1KHBH.AutoSize = True
        Me.lb1KHBH.Location = New System.Drawing.Point(4, 9)
        Me.lb1KHBH.Name = "lb1KHBH"
        Me.lb1KHBH.Size = New System.Drawing.Size(70, 14)
        Me.lb1KHBH.TabIndex = 247
        Me.lb1KHBH.Text = "报销对象*"
        '
        'lb1GSBH
        '
        Me.lb1GSBH.AutoSize = True
        Me.lb1GSBH.Location = New System.Drawing.Point(728, 86)
        Me.lb1GSBH.Name = "lb1GSBH"
        Me.lb1GSBH.Size = New System.Drawing.Size(42, 14)
        Me.lb1GSBH.TabIndex = 265
        Me.lb1GSBH.Text = "供商:"
        Me.lb1GSBH.Visible = False
        '
        'txt1GSMC
        '
        Me.txt1GSMC.Location = New System.Drawing.Point(828, 84)
        Me.txt1GSMC.Name = "txt1GSMC"
        Me.txt1GSMC.ReadOnly = True
        Me.txt1GSMC.Size = New System.Drawing.Size(174, 23)
        Me.txt1GSMC.TabIndex = 268
        Me.txt1GSMC.Tag = ""
        Me.txt1GSMC.Visible = False
        '
        'btnJS
        '
        Me.btnJS.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnJS.Location = New System.Drawing.Point(12, 23)
        Me.btnJS.Name = "btnJS"
        Me.btnJS.Size = New System.Drawing.Size(56, 22)
        Me.btnJS.TabIndex = 209
        Me.btnJS.Text = "结算.."
        Me.btnJS.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn1Xdx)
        Me.Panel1.Controls.Add(Me.btnXkm)
        Me.Panel1.Controls.Add(Me.txtFHE)
        Me.Panel1.Controls.Add(Me.cmbFH)
        Me.Panel1.Controls.Add(Me.lbJE)
        Me.Panel1.Controls.Add(Me.txt1KMMC1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txt1KMBH1)
        Me.Panel1.Controls.Add(Me.txt1KHMC1)
        Me.Panel1.Controls.Add(Me.txt1KHID1)
        Me.Panel1.Controls.Add(Me.txt1KHBH1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txt1KMID1)
        Me.Panel1.Location = New System.Drawing.Point(4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(475, 55)
        Me.Panel1.TabIndex = 12
        '
        'btn1Xdx
        '
        Me.btn1Xdx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn1Xdx.Location = New System.Drawing.Point(413, 4)
        Me.btn1Xdx.Name = "btn1Xdx"
        Me.btn1Xdx.Size = New System.Drawing.Size(54, 23)
        Me.btn1Xdx.TabIndex = 275
        Me.btn1Xdx.Text = "选择"
        Me.btn1Xdx.UseVisualStyleBackColor = True
        '
        'btnXkm
        '
        Me.btnXkm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnXkm.Location = New System.Drawing.Point(171, 3)
        Me.btnXkm.Name = "btnXkm"
        Me.btnXkm.Size = New System.Drawing.Size(54, 23)
        Me.btnXkm.TabIndex = 274
        Me.btnXkm.Text = "选择"
        Me.btnXkm.UseVisualStyleBackColor = True
        '
        'txtFHE
        '
        Me.txtFHE.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.txtFHE.Location = New System.Drawing.Point(368, 30)
        Me.txtFHE.Name = "txtFHE"
        Me.txtFHE.Size = New System.Drawing.Size(97, 22)
        Me.txtFHE.TabIndex = 273
        Me.txtFHE.Tag = ""
        Me.txtFHE.Text = "0"
        '
        'cmbFH
        '
        Me.cmbFH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFH.FormattingEnabled = True
        Me.cmbFH.Items.AddRange(New Object() {"", ">", ">=", "=", "<", "<="})
        Me.cmbFH.Location = New System.Drawing.Point(309, 30)
        Me.cmbFH.Name = "cmbFH"
        Me.cmbFH.Size = New System.Drawing.Size(60, 22)
        Me.cmbFH.TabIndex = 272
        '
        'lbJE
        '
        Me.lbJE.AutoSize = True
        Me.lbJE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbJE.Location = New System.Drawing.Point(240, 35)
        Me.lbJE.Name = "lbJE"
        Me.lbJE.Size = New System.Drawing.Size(70, 14)
        Me.lbJE.TabIndex = 271
        Me.lbJE.Text = "报销金额:"
        '
        'txt1KMMC1
        '
        Me.txt1KMMC1.Location = New System.Drawing.Point(75, 3)
        Me.txt1KMMC1.Name = "txt1KMMC1"
        Me.txt1KMMC1.ReadOnly = True
        Me.txt1KMMC1.Size = New System.Drawing.Size(94, 23)
        Me.txt1KMMC1.TabIndex = 269
        Me.txt1KMMC1.Tag = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(5, 9)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 268
        Me.Label11.Text = "预算科目*"
        '
        'txt1KMBH1
        '
        Me.txt1KMBH1.Location = New System.Drawing.Point(75, 3)
        Me.txt1KMBH1.Name = "txt1KMBH1"
        Me.txt1KMBH1.Size = New System.Drawing.Size(61, 23)
        Me.txt1KMBH1.TabIndex = 267
        Me.txt1KMBH1.TabStop = False
        Me.txt1KMBH1.Tag = ""
        Me.txt1KMBH1.Visible = False
        '
        'txt1KHMC1
        '
        Me.txt1KHMC1.Location = New System.Drawing.Point(309, 4)
        Me.txt1KHMC1.Name = "txt1KHMC1"
        Me.txt1KHMC1.ReadOnly = True
        Me.txt1KHMC1.Size = New System.Drawing.Size(102, 23)
        Me.txt1KHMC1.TabIndex = 266
        Me.txt1KHMC1.Tag = ""
        '
        'txt1KHID1
        '
        Me.txt1KHID1.Location = New System.Drawing.Point(462, 4)
        Me.txt1KHID1.Name = "txt1KHID1"
        Me.txt1KHID1.ReadOnly = True
        Me.txt1KHID1.Size = New System.Drawing.Size(10, 23)
        Me.txt1KHID1.TabIndex = 265
        Me.txt1KHID1.Tag = ""
        Me.txt1KHID1.Text = "0"
        Me.txt1KHID1.Visible = False
        '
        'txt1KHBH1
        '
        Me.txt1KHBH1.Location = New System.Drawing.Point(309, 4)
        Me.txt1KHBH1.Name = "txt1KHBH1"
        Me.txt1KHBH1.Size = New System.Drawing.Size(60, 23)
        Me.txt1KHBH1.TabIndex = 264
        Me.txt1KHBH1.TabStop = False
        Me.txt1KHBH1.Tag = ""
        Me.txt1KHBH1.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(240, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 263
        Me.Label6.Text = "预算对象*"
        '
        'txt1KMID1
        '
        Me.txt1KMID1.Location = New System.Drawing.Point(225, 3)
        Me.txt1KMID1.Name = "txt1KMID1"
        Me.txt1KMID1.ReadOnly = True
        Me.txt1KMID1.Size = New System.Drawing.Size(13, 23)
        Me.txt1KMID1.TabIndex = 270
        Me.txt1KMID1.Tag = ""
        Me.txt1KMID1.Text = "0"
        Me.txt1KMID1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt1KMID1.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(207, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 210
        Me.Label13.Text = "借款金额:"
        '
        'txtJSBH
        '
        Me.txtJSBH.BackColor = System.Drawing.Color.AliceBlue
        Me.txtJSBH.Location = New System.Drawing.Point(280, 72)
        Me.txtJSBH.Name = "txtJSBH"
        Me.txtJSBH.ReadOnly = True
        Me.txtJSBH.Size = New System.Drawing.Size(68, 23)
        Me.txtJSBH.TabIndex = 209
        Me.txtJSBH.Tag = "JSBH"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("宋体", 9.5!)
        Me.Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Label19.Location = New System.Drawing.Point(5, 87)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(927, 13)
        Me.Label19.TabIndex = 248
        Me.Label19.Text = "提示：1)点击[新增表格行]按钮录入表格行; 2)保存后的报销单需要点击[审核]按钮->[记账]方可生效; 3)若需要对部门进行隔离需要点击[模块]按钮配置即可"
        '
        'btnXbxr
        '
        Me.btnXbxr.Location = New System.Drawing.Point(350, 46)
        Me.btnXbxr.Name = "btnXbxr"
        Me.btnXbxr.Size = New System.Drawing.Size(47, 24)
        Me.btnXbxr.TabIndex = 210
        Me.btnXbxr.Text = "选择"
        Me.btnXbxr.UseVisualStyleBackColor = True
        '
        'tabHelp
        '
        Me.tabHelp.Controls.Add(Me.Label42)
        Me.tabHelp.Controls.Add(Me.Label44)
        Me.tabHelp.Controls.Add(Me.Label41)
        Me.tabHelp.Controls.Add(Me.Label38)
        Me.tabHelp.Controls.Add(Me.Label40)
        Me.tabHelp.Controls.Add(Me.Label36)
        Me.tabHelp.Controls.Add(Me.Label35)
        Me.tabHelp.Controls.Add(Me.Label31)
        Me.tabHelp.Controls.Add(Me.Label20)
        Me.tabHelp.Location = New System.Drawing.Point(4, 4)
        Me.tabHelp.Name = "tabHelp"
        Me.tabHelp.Padding = New System.Windows.Forms.Padding(3)
        Me.tabHelp.Size = New System.Drawing.Size(1004, 238)
        Me.tabHelp.TabIndex = 1
        Me.tabHelp.Text = "操作步骤    "
        Me.tabHelp.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(112, 197)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(196, 14)
        Me.Label42.TabIndex = 256
        Me.Label42.Text = "2、点击[删除]按钮保存资料；"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(8, 173)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(448, 14)
        Me.Label44.TabIndex = 255
        Me.Label44.Text = "删除报销单步骤:1、点击进入[浏览面板]标签页,双击表格中的报销单；"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(9, 242)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(609, 14)
        Me.Label41.TabIndex = 254
        Me.Label41.Text = "提醒：对已经审核过账的报销单进行删除或修改操作，必须先点击工具栏[反审核]按钮下反过账。"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(112, 145)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(294, 14)
        Me.Label38.TabIndex = 253
        Me.Label38.Text = "2、修改报销内容后点击[存储]按钮保存资料；"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(8, 121)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(448, 14)
        Me.Label40.TabIndex = 252
        Me.Label40.Text = "修改报销单步骤:1、点击进入[浏览面板]标签页,双击表格中的报销单；"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(112, 92)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(266, 14)
        Me.Label36.TabIndex = 251
        Me.Label36.Text = "4、点击工具栏中的[审核]按钮下的过账。"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(112, 67)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(210, 14)
        Me.Label35.TabIndex = 250
        Me.Label35.Text = "3、点击工具栏中的[存储]按钮；"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(112, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(434, 14)
        Me.Label31.TabIndex = 249
        Me.Label31.Text = "2、点击[新增表格行]按钮，录入报销内容后点击[插入表格行]按钮；"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(315, 14)
        Me.Label20.TabIndex = 248
        Me.Label20.Text = "新增报销单步骤:1、点击工具栏中的[增加]按钮；"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "还款结算:"
        '
        'cmbJSFS
        '
        Me.cmbJSFS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJSFS.FormattingEnabled = True
        Me.cmbJSFS.Items.AddRange(New Object() {"不结算", "需要还款结算"})
        Me.cmbJSFS.Location = New System.Drawing.Point(75, 73)
        Me.cmbJSFS.Name = "cmbJSFS"
        Me.cmbJSFS.Size = New System.Drawing.Size(126, 22)
        Me.cmbJSFS.TabIndex = 212
        Me.cmbJSFS.Tag = "JSFS"
        '
        'txtEXP01
        '
        Me.txtEXP01.BackColor = System.Drawing.Color.AliceBlue
        Me.txtEXP01.Location = New System.Drawing.Point(292, 21)
        Me.txtEXP01.Name = "txtEXP01"
        Me.txtEXP01.ReadOnly = True
        Me.txtEXP01.Size = New System.Drawing.Size(12, 23)
        Me.txtEXP01.TabIndex = 213
        Me.txtEXP01.Tag = "EXP01"
        Me.txtEXP01.Text = "0"
        Me.txtEXP01.Visible = False
        '
        'ufrmYssyspz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(1026, 565)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Name = "ufrmYssyspz"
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
        CType(Me.picFH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSHT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFHT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCount.ResumeLayout(False)
        Me.pnlCount.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIns.ResumeLayout(False)
        Me.pnlIns.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tabHelp.ResumeLayout(False)
        Me.tabHelp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
