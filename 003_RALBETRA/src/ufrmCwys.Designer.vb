<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmCwys
    Inherits ufrmMore

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmCwys))
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFKRQ = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtKMALL = New System.Windows.Forms.TextBox
        Me.txtBB = New System.Windows.Forms.TextBox
        Me.txtKMNAM = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtHSNAM = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHSID = New System.Windows.Forms.TextBox
        Me.txtPZZ = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtFPHM = New System.Windows.Forms.TextBox
        Me.picQR = New System.Windows.Forms.PictureBox
        Me.picSH = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtQRGH = New System.Windows.Forms.TextBox
        Me.txtQRDAT = New System.Windows.Forms.TextBox
        Me.txtQRNAM = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtSHGH = New System.Windows.Forms.TextBox
        Me.txtSHDAT = New System.Windows.Forms.TextBox
        Me.txtSHNAM = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtSHZT = New System.Windows.Forms.TextBox
        Me.txtQRZT = New System.Windows.Forms.TextBox
        Me.btnYJRQ = New System.Windows.Forms.Button
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand
        Me.txtMemo = New System.Windows.Forms.TextBox
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtRZRQ = New System.Windows.Forms.TextBox
        Me.btnYQRQ = New System.Windows.Forms.Button
        Me.txtBILLXH = New System.Windows.Forms.TextBox
        Me.txtRZQJ = New System.Windows.Forms.TextBox
        Me.cmbHSLB = New System.Windows.Forms.ComboBox
        Me.cmbYFLB = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.chkAvaid = New System.Windows.Forms.CheckBox
        Me.chkBBFK = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtWBJE = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtBBJE = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtTZJE = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtHJJE = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtFAXJE = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtHXJE = New System.Windows.Forms.TextBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtKMH = New System.Windows.Forms.TextBox
        Me.picSP = New System.Windows.Forms.PictureBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtSPGH = New System.Windows.Forms.TextBox
        Me.txtSPDAT = New System.Windows.Forms.TextBox
        Me.txtSPNAM = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtSPRQ = New System.Windows.Forms.TextBox
        Me.txtJSFS = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.tab4 = New System.Windows.Forms.TabPage
        Me.dgvYFK = New System.Windows.Forms.DataGridView
        Me.btnRZQJ = New System.Windows.Forms.Button
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtEXP2 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtEXP3 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.adtMX = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand19 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand20 = New SqlOleDb.OleDbCommand
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEdit.SuspendLayout()
        Me.pnlDetbottom.SuspendLayout()
        Me.pnlDettop.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.picQR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab4.SuspendLayout()
        CType(Me.dgvYFK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabEdit
        '
        Me.tabEdit.Controls.Add(Me.TabPage3)
        Me.tabEdit.Size = New System.Drawing.Size(1014, 0)
        Me.tabEdit.Visible = False
        Me.tabEdit.Controls.SetChildIndex(Me.TabPage3, 0)
        Me.tabEdit.Controls.SetChildIndex(Me.tabMain, 0)
        '
        'tabMain
        '
        Me.tabMain.Size = New System.Drawing.Size(1006, 0)
        Me.tabMain.Text = "应付款项"
        '
        'pnlDetbottom
        '
        Me.pnlDetbottom.BackColor = System.Drawing.Color.White
        Me.pnlDetbottom.Controls.Add(Me.picSP)
        Me.pnlDetbottom.Controls.Add(Me.Label41)
        Me.pnlDetbottom.Controls.Add(Me.txtSPGH)
        Me.pnlDetbottom.Controls.Add(Me.txtSPDAT)
        Me.pnlDetbottom.Controls.Add(Me.txtSPNAM)
        Me.pnlDetbottom.Controls.Add(Me.Label42)
        Me.pnlDetbottom.Controls.Add(Me.Label43)
        Me.pnlDetbottom.Controls.Add(Me.txtSPRQ)
        Me.pnlDetbottom.Controls.Add(Me.chkAvaid)
        Me.pnlDetbottom.Controls.Add(Me.picQR)
        Me.pnlDetbottom.Controls.Add(Me.picSH)
        Me.pnlDetbottom.Controls.Add(Me.Label24)
        Me.pnlDetbottom.Controls.Add(Me.txtQRGH)
        Me.pnlDetbottom.Controls.Add(Me.txtQRDAT)
        Me.pnlDetbottom.Controls.Add(Me.txtQRNAM)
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
        Me.pnlDetbottom.Controls.Add(Me.txtQRZT)
        Me.pnlDetbottom.Location = New System.Drawing.Point(0, 439)
        Me.pnlDetbottom.Size = New System.Drawing.Size(1014, 79)
        '
        'pnlDettop
        '
        Me.pnlDettop.Controls.Add(Me.Label47)
        Me.pnlDettop.Controls.Add(Me.txtJSFS)
        Me.pnlDettop.Controls.Add(Me.txtMemo)
        Me.pnlDettop.Controls.Add(Me.Label13)
        Me.pnlDettop.Controls.Add(Me.Label12)
        Me.pnlDettop.Controls.Add(Me.txtFPHM)
        Me.pnlDettop.Controls.Add(Me.Label46)
        Me.pnlDettop.Controls.Add(Me.txtEXP3)
        Me.pnlDettop.Controls.Add(Me.Label45)
        Me.pnlDettop.Controls.Add(Me.txtEXP2)
        Me.pnlDettop.Controls.Add(Me.txtBB)
        Me.pnlDettop.Controls.Add(Me.btnRZQJ)
        Me.pnlDettop.Controls.Add(Me.Label44)
        Me.pnlDettop.Controls.Add(Me.Label40)
        Me.pnlDettop.Controls.Add(Me.txtHXJE)
        Me.pnlDettop.Controls.Add(Me.Label39)
        Me.pnlDettop.Controls.Add(Me.txtFAXJE)
        Me.pnlDettop.Controls.Add(Me.Label38)
        Me.pnlDettop.Controls.Add(Me.txtHJJE)
        Me.pnlDettop.Controls.Add(Me.Label36)
        Me.pnlDettop.Controls.Add(Me.txtTZJE)
        Me.pnlDettop.Controls.Add(Me.Label35)
        Me.pnlDettop.Controls.Add(Me.txtBBJE)
        Me.pnlDettop.Controls.Add(Me.Label8)
        Me.pnlDettop.Controls.Add(Me.txtWBJE)
        Me.pnlDettop.Controls.Add(Me.chkBBFK)
        Me.pnlDettop.Controls.Add(Me.cmbYFLB)
        Me.pnlDettop.Controls.Add(Me.Label9)
        Me.pnlDettop.Controls.Add(Me.cmbHSLB)
        Me.pnlDettop.Controls.Add(Me.txtRZQJ)
        Me.pnlDettop.Controls.Add(Me.btnYQRQ)
        Me.pnlDettop.Controls.Add(Me.Label31)
        Me.pnlDettop.Controls.Add(Me.txtRZRQ)
        Me.pnlDettop.Controls.Add(Me.btnYJRQ)
        Me.pnlDettop.Controls.Add(Me.Label10)
        Me.pnlDettop.Controls.Add(Me.txtPZZ)
        Me.pnlDettop.Controls.Add(Me.Label7)
        Me.pnlDettop.Controls.Add(Me.Label6)
        Me.pnlDettop.Controls.Add(Me.Label5)
        Me.pnlDettop.Controls.Add(Me.txtHSNAM)
        Me.pnlDettop.Controls.Add(Me.Label4)
        Me.pnlDettop.Controls.Add(Me.txtKMALL)
        Me.pnlDettop.Controls.Add(Me.Label3)
        Me.pnlDettop.Controls.Add(Me.txtFKRQ)
        Me.pnlDettop.Controls.Add(Me.Label2)
        Me.pnlDettop.Controls.Add(Me.txtHL)
        Me.pnlDettop.Controls.Add(Me.Label1)
        Me.pnlDettop.Controls.Add(Me.txtKMNAM)
        Me.pnlDettop.Controls.Add(Me.txtBILLXH)
        Me.pnlDettop.Controls.Add(Me.txtHSID)
        Me.pnlDettop.Controls.Add(Me.txtKMH)
        Me.pnlDettop.Size = New System.Drawing.Size(1014, 439)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtKMH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtHSID, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtBILLXH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtKMNAM, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label1, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtHL, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label2, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtFKRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label3, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtKMALL, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label4, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtHSNAM, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label5, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label6, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label7, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtPZZ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label10, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnYJRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtRZRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label31, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnYQRQ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtBH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.lbBH, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtRZQJ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.cmbHSLB, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label9, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.cmbYFLB, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.chkBBFK, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtWBJE, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label8, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtBBJE, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label35, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtTZJE, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label36, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtHJJE, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label38, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtFAXJE, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label39, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtHXJE, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label40, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label44, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.btnRZQJ, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtBB, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtEXP2, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label45, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtEXP3, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label46, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtFPHM, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label12, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label13, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtMemo, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.txtJSFS, 0)
        Me.pnlDettop.Controls.SetChildIndex(Me.Label47, 0)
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
        Me.lbBH.Location = New System.Drawing.Point(5, 12)
        Me.lbBH.Size = New System.Drawing.Size(70, 14)
        Me.lbBH.Text = "预收单号:"
        '
        'txtBH
        '
        Me.txtBH.Location = New System.Drawing.Point(75, 8)
        Me.txtBH.Size = New System.Drawing.Size(142, 23)
        Me.txtBH.Tag = "BH"
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tab4)
        Me.tcMain.Size = New System.Drawing.Size(1028, 608)
        Me.tcMain.Controls.SetChildIndex(Me.tab4, 0)
        Me.tcMain.Controls.SetChildIndex(Me.TabPage2, 0)
        Me.tcMain.Controls.SetChildIndex(Me.tabPage1, 0)
        '
        'TabPage2
        '
        Me.TabPage2.Size = New System.Drawing.Size(1020, 576)
        Me.TabPage2.Text = "预收单编辑"
        '
        'tabPage1
        '
        Me.tabPage1.Size = New System.Drawing.Size(1020, 576)
        Me.tabPage1.Text = "预收单浏览"
        '
        'pnlBottom
        '
        Me.pnlBottom.Size = New System.Drawing.Size(1014, 54)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(219, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "汇    率:"
        '
        'txtHL
        '
        Me.txtHL.Location = New System.Drawing.Point(290, 63)
        Me.txtHL.Name = "txtHL"
        Me.txtHL.ReadOnly = True
        Me.txtHL.Size = New System.Drawing.Size(126, 23)
        Me.txtHL.TabIndex = 56
        Me.txtHL.Tag = "HL"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(422, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 57
        Me.Label3.Text = "实收日期:"
        '
        'txtFKRQ
        '
        Me.txtFKRQ.Location = New System.Drawing.Point(493, 7)
        Me.txtFKRQ.Name = "txtFKRQ"
        Me.txtFKRQ.ReadOnly = True
        Me.txtFKRQ.Size = New System.Drawing.Size(126, 23)
        Me.txtFKRQ.TabIndex = 58
        Me.txtFKRQ.Tag = "FKRQ"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(808, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "分级科目:"
        '
        'txtKMALL
        '
        Me.txtKMALL.Location = New System.Drawing.Point(879, 35)
        Me.txtKMALL.Name = "txtKMALL"
        Me.txtKMALL.Size = New System.Drawing.Size(124, 23)
        Me.txtKMALL.TabIndex = 60
        Me.txtKMALL.Tag = "KMALL"
        '
        'txtBB
        '
        Me.txtBB.Location = New System.Drawing.Point(75, 63)
        Me.txtBB.Name = "txtBB"
        Me.txtBB.ReadOnly = True
        Me.txtBB.Size = New System.Drawing.Size(141, 23)
        Me.txtBB.TabIndex = 61
        Me.txtBB.Tag = "BB"
        '
        'txtKMNAM
        '
        Me.txtKMNAM.Location = New System.Drawing.Point(694, 35)
        Me.txtKMNAM.Name = "txtKMNAM"
        Me.txtKMNAM.Size = New System.Drawing.Size(108, 23)
        Me.txtKMNAM.TabIndex = 54
        Me.txtKMNAM.Tag = "KMNAM"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(623, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "记帐科目:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(219, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "核算项目:"
        '
        'txtHSNAM
        '
        Me.txtHSNAM.Location = New System.Drawing.Point(290, 35)
        Me.txtHSNAM.Name = "txtHSNAM"
        Me.txtHSNAM.Size = New System.Drawing.Size(127, 23)
        Me.txtHSNAM.TabIndex = 63
        Me.txtHSNAM.Tag = "HSNAM"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(623, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "开票日期:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(423, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "凭 证 字:"
        '
        'txtHSID
        '
        Me.txtHSID.Location = New System.Drawing.Point(382, 35)
        Me.txtHSID.Name = "txtHSID"
        Me.txtHSID.ReadOnly = True
        Me.txtHSID.Size = New System.Drawing.Size(27, 23)
        Me.txtHSID.TabIndex = 67
        Me.txtHSID.Tag = "HSID"
        Me.txtHSID.Visible = False
        '
        'txtPZZ
        '
        Me.txtPZZ.Location = New System.Drawing.Point(493, 35)
        Me.txtPZZ.Name = "txtPZZ"
        Me.txtPZZ.ReadOnly = True
        Me.txtPZZ.Size = New System.Drawing.Size(126, 23)
        Me.txtPZZ.TabIndex = 69
        Me.txtPZZ.Tag = "PZZ"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 14)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "核算类别:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(423, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "合同号码:"
        '
        'txtFPHM
        '
        Me.txtFPHM.Location = New System.Drawing.Point(494, 91)
        Me.txtFPHM.Name = "txtFPHM"
        Me.txtFPHM.Size = New System.Drawing.Size(124, 23)
        Me.txtFPHM.TabIndex = 77
        Me.txtFPHM.Tag = "FPHM"
        '
        'picQR
        '
        Me.picQR.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picQR.Location = New System.Drawing.Point(556, 46)
        Me.picQR.Name = "picQR"
        Me.picQR.Size = New System.Drawing.Size(145, 25)
        Me.picQR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picQR.TabIndex = 183
        Me.picQR.TabStop = False
        '
        'picSH
        '
        Me.picSH.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picSH.Location = New System.Drawing.Point(305, 46)
        Me.picSH.Name = "picSH"
        Me.picSH.Size = New System.Drawing.Size(156, 24)
        Me.picSH.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSH.TabIndex = 176
        Me.picSH.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(487, 7)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 14)
        Me.Label24.TabIndex = 182
        Me.Label24.Text = "确 认 人:"
        '
        'txtQRGH
        '
        Me.txtQRGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRGH.ForeColor = System.Drawing.Color.Blue
        Me.txtQRGH.Location = New System.Drawing.Point(557, 6)
        Me.txtQRGH.Name = "txtQRGH"
        Me.txtQRGH.ReadOnly = True
        Me.txtQRGH.Size = New System.Drawing.Size(61, 16)
        Me.txtQRGH.TabIndex = 181
        Me.txtQRGH.TabStop = False
        Me.txtQRGH.Tag = "QRGH"
        Me.txtQRGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQRDAT
        '
        Me.txtQRDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRDAT.ForeColor = System.Drawing.Color.Blue
        Me.txtQRDAT.Location = New System.Drawing.Point(557, 26)
        Me.txtQRDAT.Name = "txtQRDAT"
        Me.txtQRDAT.ReadOnly = True
        Me.txtQRDAT.Size = New System.Drawing.Size(143, 16)
        Me.txtQRDAT.TabIndex = 180
        Me.txtQRDAT.TabStop = False
        Me.txtQRDAT.Tag = "QRDAT"
        Me.txtQRDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtQRNAM
        '
        Me.txtQRNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRNAM.ForeColor = System.Drawing.Color.Blue
        Me.txtQRNAM.Location = New System.Drawing.Point(624, 6)
        Me.txtQRNAM.Name = "txtQRNAM"
        Me.txtQRNAM.ReadOnly = True
        Me.txtQRNAM.Size = New System.Drawing.Size(77, 16)
        Me.txtQRNAM.TabIndex = 179
        Me.txtQRNAM.TabStop = False
        Me.txtQRNAM.Tag = "QRNAM"
        Me.txtQRNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(488, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 14)
        Me.Label25.TabIndex = 178
        Me.Label25.Text = "确认日期:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.Blue
        Me.Label27.Location = New System.Drawing.Point(488, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 14)
        Me.Label27.TabIndex = 177
        Me.Label27.Text = "确认签名:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(236, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 14)
        Me.Label14.TabIndex = 175
        Me.Label14.Text = "审 核 人:"
        '
        'txtSHGH
        '
        Me.txtSHGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHGH.ForeColor = System.Drawing.Color.Blue
        Me.txtSHGH.Location = New System.Drawing.Point(306, 7)
        Me.txtSHGH.Name = "txtSHGH"
        Me.txtSHGH.ReadOnly = True
        Me.txtSHGH.Size = New System.Drawing.Size(65, 16)
        Me.txtSHGH.TabIndex = 174
        Me.txtSHGH.TabStop = False
        Me.txtSHGH.Tag = "SHGH"
        Me.txtSHGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSHDAT
        '
        Me.txtSHDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHDAT.ForeColor = System.Drawing.Color.Blue
        Me.txtSHDAT.Location = New System.Drawing.Point(306, 27)
        Me.txtSHDAT.Name = "txtSHDAT"
        Me.txtSHDAT.ReadOnly = True
        Me.txtSHDAT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHDAT.TabIndex = 173
        Me.txtSHDAT.TabStop = False
        Me.txtSHDAT.Tag = "SHDAT"
        Me.txtSHDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSHNAM
        '
        Me.txtSHNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHNAM.ForeColor = System.Drawing.Color.Blue
        Me.txtSHNAM.Location = New System.Drawing.Point(377, 7)
        Me.txtSHNAM.Name = "txtSHNAM"
        Me.txtSHNAM.ReadOnly = True
        Me.txtSHNAM.Size = New System.Drawing.Size(81, 16)
        Me.txtSHNAM.TabIndex = 172
        Me.txtSHNAM.TabStop = False
        Me.txtSHNAM.Tag = "SHNAM"
        Me.txtSHNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(237, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 14)
        Me.Label22.TabIndex = 171
        Me.Label22.Text = "审核日期:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(237, 49)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 14)
        Me.Label23.TabIndex = 170
        Me.Label23.Text = "审核签名:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.Blue
        Me.Label26.Location = New System.Drawing.Point(9, 6)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 169
        Me.Label26.Text = "创建用户:"
        '
        'TextBox38
        '
        Me.TextBox38.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox38.ForeColor = System.Drawing.Color.Blue
        Me.TextBox38.Location = New System.Drawing.Point(79, 7)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ReadOnly = True
        Me.TextBox38.Size = New System.Drawing.Size(60, 16)
        Me.TextBox38.TabIndex = 168
        Me.TextBox38.TabStop = False
        Me.TextBox38.Tag = "CRTGH"
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox36
        '
        Me.TextBox36.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox36.ForeColor = System.Drawing.Color.Blue
        Me.TextBox36.Location = New System.Drawing.Point(79, 27)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.ReadOnly = True
        Me.TextBox36.Size = New System.Drawing.Size(137, 16)
        Me.TextBox36.TabIndex = 167
        Me.TextBox36.TabStop = False
        Me.TextBox36.Tag = "CRTDAT"
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox37
        '
        Me.TextBox37.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TextBox37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox37.ForeColor = System.Drawing.Color.Blue
        Me.TextBox37.Location = New System.Drawing.Point(145, 7)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.ReadOnly = True
        Me.TextBox37.Size = New System.Drawing.Size(72, 16)
        Me.TextBox37.TabIndex = 166
        Me.TextBox37.TabStop = False
        Me.TextBox37.Tag = "CRTNAM"
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.ForeColor = System.Drawing.Color.Blue
        Me.Label37.Location = New System.Drawing.Point(10, 25)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 165
        Me.Label37.Text = "创建日期:"
        '
        'txtSHZT
        '
        Me.txtSHZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSHZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSHZT.ForeColor = System.Drawing.Color.Blue
        Me.txtSHZT.Location = New System.Drawing.Point(309, 50)
        Me.txtSHZT.Name = "txtSHZT"
        Me.txtSHZT.ReadOnly = True
        Me.txtSHZT.Size = New System.Drawing.Size(152, 16)
        Me.txtSHZT.TabIndex = 184
        Me.txtSHZT.TabStop = False
        Me.txtSHZT.Tag = "SHZT"
        Me.txtSHZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtQRZT
        '
        Me.txtQRZT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtQRZT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtQRZT.ForeColor = System.Drawing.Color.Blue
        Me.txtQRZT.Location = New System.Drawing.Point(557, 50)
        Me.txtQRZT.Name = "txtQRZT"
        Me.txtQRZT.ReadOnly = True
        Me.txtQRZT.Size = New System.Drawing.Size(142, 16)
        Me.txtQRZT.TabIndex = 185
        Me.txtQRZT.TabStop = False
        Me.txtQRZT.Tag = "QRZT"
        Me.txtQRZT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnYJRQ
        '
        Me.btnYJRQ.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnYJRQ.Location = New System.Drawing.Point(600, 9)
        Me.btnYJRQ.Name = "btnYJRQ"
        Me.btnYJRQ.Size = New System.Drawing.Size(18, 19)
        Me.btnYJRQ.TabIndex = 98
        Me.btnYJRQ.Text = "▼"
        Me.btnYJRQ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnYJRQ.UseVisualStyleBackColor = True
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "DELETE FROM TBCWFKD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (SYSBH = ?)"
        Me.OleDbCommand1.CommandTimeout = 0
        Me.OleDbCommand1.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'txtMemo
        '
        Me.txtMemo.BackColor = System.Drawing.Color.White
        Me.txtMemo.ForeColor = System.Drawing.Color.Blue
        Me.txtMemo.Location = New System.Drawing.Point(694, 91)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(309, 23)
        Me.txtMemo.TabIndex = 190
        Me.txtMemo.Tag = "MEMO"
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
        Me.OleDbCommand3.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.VarChar, 20, "BH"), New SqlOleDb.OleDbParameter("DB", SqlOleDb.OleDbType.[Integer], 4, "DB"), New SqlOleDb.OleDbParameter("YFLB", SqlOleDb.OleDbType.LongVarWChar, 20, "YFLB"), New SqlOleDb.OleDbParameter("HSLB", SqlOleDb.OleDbType.LongVarWChar, 20, "HSLB"), New SqlOleDb.OleDbParameter("HSNAM", SqlOleDb.OleDbType.LongVarWChar, 50, "HSNAM"), New SqlOleDb.OleDbParameter("RZRQ", SqlOleDb.OleDbType.VarChar, 20, "RZRQ"), New SqlOleDb.OleDbParameter("RZQJ", SqlOleDb.OleDbType.VarChar, 10, "RZQJ"), New SqlOleDb.OleDbParameter("JSFS", SqlOleDb.OleDbType.LongVarWChar, 60, "JSFS"), New SqlOleDb.OleDbParameter("HSID", SqlOleDb.OleDbType.BigInt, 8, "HSID"), New SqlOleDb.OleDbParameter("FPHM", SqlOleDb.OleDbType.VarChar, 20, "FPHM"), New SqlOleDb.OleDbParameter("KMH", SqlOleDb.OleDbType.BigInt, 8, "KMH"), New SqlOleDb.OleDbParameter("KMNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "KMNAM"), New SqlOleDb.OleDbParameter("KMALL", SqlOleDb.OleDbType.LongVarWChar, 60, "KMALL"), New SqlOleDb.OleDbParameter("BB", SqlOleDb.OleDbType.VarChar, 20, "BB"), New SqlOleDb.OleDbParameter("HL", SqlOleDb.OleDbType.Currency, 8, "HL"), New SqlOleDb.OleDbParameter("WBJE", SqlOleDb.OleDbType.Currency, 8, "WBJE"), New SqlOleDb.OleDbParameter("BBJE", SqlOleDb.OleDbType.Currency, 8, "BBJE"), New SqlOleDb.OleDbParameter("TZJE", SqlOleDb.OleDbType.Currency, 8, "TZJE"), New SqlOleDb.OleDbParameter("PZZ", SqlOleDb.OleDbType.VarChar, 20, "PZZ"), New SqlOleDb.OleDbParameter("FKRQ", SqlOleDb.OleDbType.VarChar, 20, "FKRQ"), New SqlOleDb.OleDbParameter("AVAID", SqlOleDb.OleDbType.Boolean, 1, "AVAID"), New SqlOleDb.OleDbParameter("FAXJE", SqlOleDb.OleDbType.Currency, 8, "FAXJE"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 100, "MEMO"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("QRGH", SqlOleDb.OleDbType.VarChar, 20, "QRGH"), New SqlOleDb.OleDbParameter("QRNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "QRNAM"), New SqlOleDb.OleDbParameter("QRDAT", SqlOleDb.OleDbType.VarChar, 20, "QRDAT"), New SqlOleDb.OleDbParameter("SPGH", SqlOleDb.OleDbType.VarChar, 20, "SPGH"), New SqlOleDb.OleDbParameter("SPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SPNAM"), New SqlOleDb.OleDbParameter("SPDAT", SqlOleDb.OleDbType.VarChar, 20, "SPDAT"), New SqlOleDb.OleDbParameter("HJJE", SqlOleDb.OleDbType.Currency, 8, "HJJE"), New SqlOleDb.OleDbParameter("HXJE", SqlOleDb.OleDbType.Currency, 8, "HXJE"), New SqlOleDb.OleDbParameter("BBFK", SqlOleDb.OleDbType.Boolean, 1, "BBFK"), New SqlOleDb.OleDbParameter("EXP1", SqlOleDb.OleDbType.LongVarWChar, 30, "EXP1"), New SqlOleDb.OleDbParameter("EXP2", SqlOleDb.OleDbType.Currency, 8, "EXP2"), New SqlOleDb.OleDbParameter("EXP3", SqlOleDb.OleDbType.Currency, 8, "EXP3"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = resources.GetString("OleDbCommand4.CommandText")
        Me.OleDbCommand4.CommandTimeout = 0
        Me.OleDbCommand4.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("SYSBH", SqlOleDb.OleDbType.BigInt, 8, "SYSBH"), New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.VarChar, 20, "BH"), New SqlOleDb.OleDbParameter("DB", SqlOleDb.OleDbType.[Integer], 4, "DB"), New SqlOleDb.OleDbParameter("YFLB", SqlOleDb.OleDbType.LongVarWChar, 20, "YFLB"), New SqlOleDb.OleDbParameter("HSLB", SqlOleDb.OleDbType.LongVarWChar, 20, "HSLB"), New SqlOleDb.OleDbParameter("HSNAM", SqlOleDb.OleDbType.LongVarWChar, 50, "HSNAM"), New SqlOleDb.OleDbParameter("RZRQ", SqlOleDb.OleDbType.VarChar, 20, "RZRQ"), New SqlOleDb.OleDbParameter("RZQJ", SqlOleDb.OleDbType.VarChar, 10, "RZQJ"), New SqlOleDb.OleDbParameter("JSFS", SqlOleDb.OleDbType.LongVarWChar, 60, "JSFS"), New SqlOleDb.OleDbParameter("HSID", SqlOleDb.OleDbType.BigInt, 8, "HSID"), New SqlOleDb.OleDbParameter("FPHM", SqlOleDb.OleDbType.VarChar, 20, "FPHM"), New SqlOleDb.OleDbParameter("KMH", SqlOleDb.OleDbType.BigInt, 8, "KMH"), New SqlOleDb.OleDbParameter("KMNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "KMNAM"), New SqlOleDb.OleDbParameter("KMALL", SqlOleDb.OleDbType.LongVarWChar, 60, "KMALL"), New SqlOleDb.OleDbParameter("BB", SqlOleDb.OleDbType.VarChar, 20, "BB"), New SqlOleDb.OleDbParameter("HL", SqlOleDb.OleDbType.Currency, 8, "HL"), New SqlOleDb.OleDbParameter("WBJE", SqlOleDb.OleDbType.Currency, 8, "WBJE"), New SqlOleDb.OleDbParameter("BBJE", SqlOleDb.OleDbType.Currency, 8, "BBJE"), New SqlOleDb.OleDbParameter("TZJE", SqlOleDb.OleDbType.Currency, 8, "TZJE"), New SqlOleDb.OleDbParameter("PZZ", SqlOleDb.OleDbType.VarChar, 20, "PZZ"), New SqlOleDb.OleDbParameter("FKRQ", SqlOleDb.OleDbType.VarChar, 20, "FKRQ"), New SqlOleDb.OleDbParameter("AVAID", SqlOleDb.OleDbType.Boolean, 1, "AVAID"), New SqlOleDb.OleDbParameter("FAXJE", SqlOleDb.OleDbType.Currency, 8, "FAXJE"), New SqlOleDb.OleDbParameter("MEMO", SqlOleDb.OleDbType.LongVarWChar, 100, "MEMO"), New SqlOleDb.OleDbParameter("CRTGH", SqlOleDb.OleDbType.VarChar, 20, "CRTGH"), New SqlOleDb.OleDbParameter("CRTNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "CRTNAM"), New SqlOleDb.OleDbParameter("CRTDAT", SqlOleDb.OleDbType.VarChar, 20, "CRTDAT"), New SqlOleDb.OleDbParameter("SHGH", SqlOleDb.OleDbType.VarChar, 20, "SHGH"), New SqlOleDb.OleDbParameter("SHNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SHNAM"), New SqlOleDb.OleDbParameter("SHDAT", SqlOleDb.OleDbType.VarChar, 20, "SHDAT"), New SqlOleDb.OleDbParameter("QRGH", SqlOleDb.OleDbType.VarChar, 20, "QRGH"), New SqlOleDb.OleDbParameter("QRNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "QRNAM"), New SqlOleDb.OleDbParameter("QRDAT", SqlOleDb.OleDbType.VarChar, 20, "QRDAT"), New SqlOleDb.OleDbParameter("SPNAM", SqlOleDb.OleDbType.LongVarWChar, 30, "SPNAM"), New SqlOleDb.OleDbParameter("SPDAT", SqlOleDb.OleDbType.VarChar, 20, "SPDAT"), New SqlOleDb.OleDbParameter("HJJE", SqlOleDb.OleDbType.Currency, 8, "HJJE"), New SqlOleDb.OleDbParameter("HXJE", SqlOleDb.OleDbType.Currency, 8, "HXJE"), New SqlOleDb.OleDbParameter("BBFK", SqlOleDb.OleDbType.Boolean, 1, "BBFK"), New SqlOleDb.OleDbParameter("EXP1", SqlOleDb.OleDbType.LongVarWChar, 30, "EXP1"), New SqlOleDb.OleDbParameter("EXP2", SqlOleDb.OleDbType.[Double], 10, "EXP2"), New SqlOleDb.OleDbParameter("EXP3", SqlOleDb.OleDbType.[Double], 10, "EXP3"), New SqlOleDb.OleDbParameter("SPGH", SqlOleDb.OleDbType.VarChar, 20, "SPGH")})
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(219, 12)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 14)
        Me.Label31.TabIndex = 100
        Me.Label31.Tag = ""
        Me.Label31.Text = "入帐日期:"
        '
        'txtRZRQ
        '
        Me.txtRZRQ.Location = New System.Drawing.Point(290, 7)
        Me.txtRZRQ.Name = "txtRZRQ"
        Me.txtRZRQ.ReadOnly = True
        Me.txtRZRQ.Size = New System.Drawing.Size(127, 23)
        Me.txtRZRQ.TabIndex = 101
        Me.txtRZRQ.Tag = "RZRQ"
        '
        'btnYQRQ
        '
        Me.btnYQRQ.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnYQRQ.Location = New System.Drawing.Point(397, 9)
        Me.btnYQRQ.Name = "btnYQRQ"
        Me.btnYQRQ.Size = New System.Drawing.Size(18, 19)
        Me.btnYQRQ.TabIndex = 102
        Me.btnYQRQ.Text = "▼"
        Me.btnYQRQ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnYQRQ.UseVisualStyleBackColor = True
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
        'txtRZQJ
        '
        Me.txtRZQJ.Location = New System.Drawing.Point(694, 7)
        Me.txtRZQJ.Name = "txtRZQJ"
        Me.txtRZQJ.Size = New System.Drawing.Size(108, 23)
        Me.txtRZQJ.TabIndex = 104
        Me.txtRZQJ.Tag = "RZQJ"
        '
        'cmbHSLB
        '
        Me.cmbHSLB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHSLB.FormattingEnabled = True
        Me.cmbHSLB.Location = New System.Drawing.Point(75, 36)
        Me.cmbHSLB.Name = "cmbHSLB"
        Me.cmbHSLB.Size = New System.Drawing.Size(142, 22)
        Me.cmbHSLB.TabIndex = 105
        Me.cmbHSLB.Tag = "HSLB"
        '
        'cmbYFLB
        '
        Me.cmbYFLB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYFLB.FormattingEnabled = True
        Me.cmbYFLB.Location = New System.Drawing.Point(879, 8)
        Me.cmbYFLB.Name = "cmbYFLB"
        Me.cmbYFLB.Size = New System.Drawing.Size(124, 22)
        Me.cmbYFLB.TabIndex = 107
        Me.cmbYFLB.Tag = "YFLB"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(808, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 14)
        Me.Label9.TabIndex = 106
        Me.Label9.Text = "预收分类:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "对方帐号:"
        '
        'chkAvaid
        '
        Me.chkAvaid.AutoSize = True
        Me.chkAvaid.Location = New System.Drawing.Point(14, 49)
        Me.chkAvaid.Name = "chkAvaid"
        Me.chkAvaid.Size = New System.Drawing.Size(54, 18)
        Me.chkAvaid.TabIndex = 192
        Me.chkAvaid.Tag = "AVAID"
        Me.chkAvaid.Text = "有效"
        Me.chkAvaid.UseVisualStyleBackColor = True
        '
        'chkBBFK
        '
        Me.chkBBFK.AutoSize = True
        Me.chkBBFK.Location = New System.Drawing.Point(6, 66)
        Me.chkBBFK.Name = "chkBBFK"
        Me.chkBBFK.Size = New System.Drawing.Size(89, 18)
        Me.chkBBFK.TabIndex = 193
        Me.chkBBFK.Tag = "BBFK"
        Me.chkBBFK.Text = "结算币别:"
        Me.chkBBFK.UseVisualStyleBackColor = True
        Me.chkBBFK.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(422, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 14)
        Me.Label8.TabIndex = 194
        Me.Label8.Text = "预付金额:"
        '
        'txtWBJE
        '
        Me.txtWBJE.Location = New System.Drawing.Point(493, 63)
        Me.txtWBJE.Name = "txtWBJE"
        Me.txtWBJE.Size = New System.Drawing.Size(126, 23)
        Me.txtWBJE.TabIndex = 195
        Me.txtWBJE.Tag = "WBJE"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(623, 67)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(70, 14)
        Me.Label35.TabIndex = 196
        Me.Label35.Text = "本币折算:"
        '
        'txtBBJE
        '
        Me.txtBBJE.Location = New System.Drawing.Point(694, 63)
        Me.txtBBJE.Name = "txtBBJE"
        Me.txtBBJE.ReadOnly = True
        Me.txtBBJE.Size = New System.Drawing.Size(108, 23)
        Me.txtBBJE.TabIndex = 197
        Me.txtBBJE.Tag = "BBJE"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(808, 67)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(70, 14)
        Me.Label36.TabIndex = 198
        Me.Label36.Text = "当前余款:"
        '
        'txtTZJE
        '
        Me.txtTZJE.Location = New System.Drawing.Point(879, 63)
        Me.txtTZJE.Name = "txtTZJE"
        Me.txtTZJE.ReadOnly = True
        Me.txtTZJE.Size = New System.Drawing.Size(124, 23)
        Me.txtTZJE.TabIndex = 199
        Me.txtTZJE.Tag = "TZJE"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(218, 95)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 14)
        Me.Label38.TabIndex = 200
        Me.Label38.Text = "应付合计:"
        Me.Label38.Visible = False
        '
        'txtHJJE
        '
        Me.txtHJJE.Location = New System.Drawing.Point(290, 91)
        Me.txtHJJE.Name = "txtHJJE"
        Me.txtHJJE.ReadOnly = True
        Me.txtHJJE.Size = New System.Drawing.Size(126, 23)
        Me.txtHJJE.TabIndex = 201
        Me.txtHJJE.Tag = "HJJE"
        Me.txtHJJE.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(5, 123)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 14)
        Me.Label39.TabIndex = 202
        Me.Label39.Text = "入帐金额:"
        '
        'txtFAXJE
        '
        Me.txtFAXJE.Location = New System.Drawing.Point(75, 118)
        Me.txtFAXJE.Name = "txtFAXJE"
        Me.txtFAXJE.ReadOnly = True
        Me.txtFAXJE.Size = New System.Drawing.Size(124, 23)
        Me.txtFAXJE.TabIndex = 203
        Me.txtFAXJE.Tag = "FAXJE"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(419, 96)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 14)
        Me.Label40.TabIndex = 204
        Me.Label40.Text = "核销帐款:"
        Me.Label40.Visible = False
        '
        'txtHXJE
        '
        Me.txtHXJE.Location = New System.Drawing.Point(493, 91)
        Me.txtHXJE.Name = "txtHXJE"
        Me.txtHXJE.ReadOnly = True
        Me.txtHXJE.Size = New System.Drawing.Size(125, 23)
        Me.txtHXJE.TabIndex = 205
        Me.txtHXJE.Tag = "HXJE"
        Me.txtHXJE.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1006, 0)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "票据图档"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txtKMH
        '
        Me.txtKMH.Location = New System.Drawing.Point(740, 35)
        Me.txtKMH.Name = "txtKMH"
        Me.txtKMH.ReadOnly = True
        Me.txtKMH.Size = New System.Drawing.Size(41, 23)
        Me.txtKMH.TabIndex = 206
        Me.txtKMH.Tag = "KMH"
        '
        'picSP
        '
        Me.picSP.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.picSP.Location = New System.Drawing.Point(806, 48)
        Me.picSP.Name = "picSP"
        Me.picSP.Size = New System.Drawing.Size(145, 25)
        Me.picSP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSP.TabIndex = 199
        Me.picSP.TabStop = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.Color.Blue
        Me.Label41.Location = New System.Drawing.Point(737, 9)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(70, 14)
        Me.Label41.TabIndex = 198
        Me.Label41.Text = "审 批 人:"
        '
        'txtSPGH
        '
        Me.txtSPGH.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSPGH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSPGH.ForeColor = System.Drawing.Color.Blue
        Me.txtSPGH.Location = New System.Drawing.Point(807, 8)
        Me.txtSPGH.Name = "txtSPGH"
        Me.txtSPGH.ReadOnly = True
        Me.txtSPGH.Size = New System.Drawing.Size(61, 16)
        Me.txtSPGH.TabIndex = 197
        Me.txtSPGH.TabStop = False
        Me.txtSPGH.Tag = "SPGH"
        Me.txtSPGH.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSPDAT
        '
        Me.txtSPDAT.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSPDAT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSPDAT.ForeColor = System.Drawing.Color.Blue
        Me.txtSPDAT.Location = New System.Drawing.Point(807, 28)
        Me.txtSPDAT.Name = "txtSPDAT"
        Me.txtSPDAT.ReadOnly = True
        Me.txtSPDAT.Size = New System.Drawing.Size(143, 16)
        Me.txtSPDAT.TabIndex = 196
        Me.txtSPDAT.TabStop = False
        Me.txtSPDAT.Tag = "SPDAT"
        Me.txtSPDAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSPNAM
        '
        Me.txtSPNAM.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSPNAM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSPNAM.ForeColor = System.Drawing.Color.Blue
        Me.txtSPNAM.Location = New System.Drawing.Point(874, 8)
        Me.txtSPNAM.Name = "txtSPNAM"
        Me.txtSPNAM.ReadOnly = True
        Me.txtSPNAM.Size = New System.Drawing.Size(77, 16)
        Me.txtSPNAM.TabIndex = 195
        Me.txtSPNAM.TabStop = False
        Me.txtSPNAM.Tag = "SPNAM"
        Me.txtSPNAM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.Color.Blue
        Me.Label42.Location = New System.Drawing.Point(738, 28)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(70, 14)
        Me.Label42.TabIndex = 194
        Me.Label42.Text = "审批日期:"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.ForeColor = System.Drawing.Color.Blue
        Me.Label43.Location = New System.Drawing.Point(738, 51)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(70, 14)
        Me.Label43.TabIndex = 193
        Me.Label43.Text = "审批签名:"
        '
        'txtSPRQ
        '
        Me.txtSPRQ.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSPRQ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSPRQ.ForeColor = System.Drawing.Color.Blue
        Me.txtSPRQ.Location = New System.Drawing.Point(807, 52)
        Me.txtSPRQ.Name = "txtSPRQ"
        Me.txtSPRQ.ReadOnly = True
        Me.txtSPRQ.Size = New System.Drawing.Size(142, 16)
        Me.txtSPRQ.TabIndex = 200
        Me.txtSPRQ.TabStop = False
        Me.txtSPRQ.Tag = "SPDAT"
        Me.txtSPRQ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJSFS
        '
        Me.txtJSFS.Location = New System.Drawing.Point(75, 91)
        Me.txtJSFS.Name = "txtJSFS"
        Me.txtJSFS.Size = New System.Drawing.Size(342, 23)
        Me.txtJSFS.TabIndex = 207
        Me.txtJSFS.Tag = "JSFS"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(4, 67)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 14)
        Me.Label44.TabIndex = 208
        Me.Label44.Text = "币别符号:"
        '
        'tab4
        '
        Me.tab4.Controls.Add(Me.dgvYFK)
        Me.tab4.Location = New System.Drawing.Point(4, 28)
        Me.tab4.Name = "tab4"
        Me.tab4.Padding = New System.Windows.Forms.Padding(3)
        Me.tab4.Size = New System.Drawing.Size(1020, 576)
        Me.tab4.TabIndex = 3
        Me.tab4.Text = "预收余款浏览"
        Me.tab4.UseVisualStyleBackColor = True
        '
        'dgvYFK
        '
        Me.dgvYFK.AllowUserToAddRows = False
        Me.dgvYFK.AllowUserToDeleteRows = False
        Me.dgvYFK.AutoGenerateColumns = False
        Me.dgvYFK.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dgvYFK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvYFK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvYFK.DataSource = Me.DsMain
        Me.dgvYFK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvYFK.Location = New System.Drawing.Point(3, 3)
        Me.dgvYFK.Name = "dgvYFK"
        Me.dgvYFK.ReadOnly = True
        Me.dgvYFK.RowTemplate.Height = 23
        Me.dgvYFK.Size = New System.Drawing.Size(1014, 570)
        Me.dgvYFK.TabIndex = 0
        '
        'btnRZQJ
        '
        Me.btnRZQJ.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.btnRZQJ.Location = New System.Drawing.Point(783, 8)
        Me.btnRZQJ.Name = "btnRZQJ"
        Me.btnRZQJ.Size = New System.Drawing.Size(18, 19)
        Me.btnRZQJ.TabIndex = 209
        Me.btnRZQJ.Text = "▼"
        Me.btnRZQJ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRZQJ.UseVisualStyleBackColor = True
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(623, 95)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(70, 14)
        Me.Label45.TabIndex = 210
        Me.Label45.Text = "冲减预付:"
        Me.Label45.Visible = False
        '
        'txtEXP2
        '
        Me.txtEXP2.Location = New System.Drawing.Point(694, 91)
        Me.txtEXP2.Name = "txtEXP2"
        Me.txtEXP2.ReadOnly = True
        Me.txtEXP2.Size = New System.Drawing.Size(107, 23)
        Me.txtEXP2.TabIndex = 211
        Me.txtEXP2.Tag = "EXP2"
        Me.txtEXP2.Visible = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(4, 95)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(70, 14)
        Me.Label46.TabIndex = 212
        Me.Label46.Text = "实付合计:"
        Me.Label46.Visible = False
        '
        'txtEXP3
        '
        Me.txtEXP3.Location = New System.Drawing.Point(75, 91)
        Me.txtEXP3.Name = "txtEXP3"
        Me.txtEXP3.ReadOnly = True
        Me.txtEXP3.Size = New System.Drawing.Size(140, 23)
        Me.txtEXP3.TabIndex = 213
        Me.txtEXP3.Tag = "EXP3"
        Me.txtEXP3.Visible = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(623, 95)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(70, 14)
        Me.Label47.TabIndex = 214
        Me.Label47.Text = "备注说明:"
        '
        'adtMX
        '
        Me.adtMX.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMX.SelectCommand = Me.OleDbCommand19
        Me.adtMX.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMX.UpdateCommand = Me.OleDbCommand20
        '
        'OleDbCommand19
        '
        Me.OleDbCommand19.CommandText = "SELECT TOP 10 *" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "FROM tbcwdzd" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (1 = 2)"
        Me.OleDbCommand19.CommandTimeout = 0
        '
        'OleDbCommand20
        '
        Me.OleDbCommand20.CommandText = "UPDATE Pinitems" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET EXP1 = ?, DZMC = ?, ISDZ " & _
            "= ?, DZRGH = ?, DZDAT = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (ITEMID = ?)"
        Me.OleDbCommand20.CommandTimeout = 0
        Me.OleDbCommand20.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("EXP1", SqlOleDb.OleDbType.VarChar, 20, "EXP1"), New SqlOleDb.OleDbParameter("DZMC", SqlOleDb.OleDbType.LongVarWChar, 20, "DZMC"), New SqlOleDb.OleDbParameter("ISDZ", SqlOleDb.OleDbType.Boolean, 1, "ISDZ"), New SqlOleDb.OleDbParameter("DZRGH", SqlOleDb.OleDbType.VarChar, 20, "DZRGH"), New SqlOleDb.OleDbParameter("DZDAT", SqlOleDb.OleDbType.VarChar, 20, "DZDAT"), New SqlOleDb.OleDbParameter("Original_ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'ufrmCwys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(1028, 608)
        Me.Name = "ufrmCwys"
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEdit.ResumeLayout(False)
        Me.pnlDetbottom.ResumeLayout(False)
        Me.pnlDetbottom.PerformLayout()
        Me.pnlDettop.ResumeLayout(False)
        Me.pnlDettop.PerformLayout()
        Me.tcMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.picQR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSH, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab4.ResumeLayout(False)
        CType(Me.dgvYFK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHSNAM As System.Windows.Forms.TextBox
    Friend WithEvents txtBB As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKMALL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFKRQ As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHL As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKMNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPZZ As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHSID As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFPHM As System.Windows.Forms.TextBox
    Friend WithEvents picQR As System.Windows.Forms.PictureBox
    Friend WithEvents picSH As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtQRGH As System.Windows.Forms.TextBox
    Friend WithEvents txtQRDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtQRNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSHGH As System.Windows.Forms.TextBox
    Friend WithEvents txtSHDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtSHNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtSHZT As System.Windows.Forms.TextBox
    Friend WithEvents txtQRZT As System.Windows.Forms.TextBox
    Friend WithEvents btnYJRQ As System.Windows.Forms.Button
    Friend WithEvents OleDbCommand1 As SqlOleDb.OleDbCommand
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents OleDbCommand4 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand2 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand3 As SqlOleDb.OleDbCommand
    Friend WithEvents txtRZRQ As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnYQRQ As System.Windows.Forms.Button
    Friend WithEvents txtBILLXH As System.Windows.Forms.TextBox
    Friend WithEvents txtRZQJ As System.Windows.Forms.TextBox
    Friend WithEvents cmbHSLB As System.Windows.Forms.ComboBox
    Friend WithEvents chkAvaid As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbYFLB As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkBBFK As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtHXJE As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtFAXJE As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtHJJE As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtTZJE As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtBBJE As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtWBJE As System.Windows.Forms.TextBox
    Friend WithEvents txtKMH As System.Windows.Forms.TextBox
    Friend WithEvents picSP As System.Windows.Forms.PictureBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtSPGH As System.Windows.Forms.TextBox
    Friend WithEvents txtSPDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtSPNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtSPRQ As System.Windows.Forms.TextBox
    Friend WithEvents txtJSFS As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents tab4 As System.Windows.Forms.TabPage
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtEXP3 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtEXP2 As System.Windows.Forms.TextBox
    Friend WithEvents btnRZQJ As System.Windows.Forms.Button
    Protected Friend WithEvents adtMX As SqlOleDb.OleDbDataAdapter
    Friend WithEvents OleDbCommand19 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand20 As SqlOleDb.OleDbCommand
    Friend WithEvents dgvYFK As System.Windows.Forms.DataGridView
End Class
