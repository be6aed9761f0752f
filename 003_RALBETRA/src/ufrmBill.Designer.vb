<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmBill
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmBill))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbTs = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSYSBH = New System.Windows.Forms.TextBox()
        Me.txtSHDAT = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSHNAM = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtCRTDAT = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNR = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtISJ = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDG = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBM = New System.Windows.Forms.TextBox()
        Me.txtFK = New System.Windows.Forms.TextBox()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txt15678 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt11234 = New System.Windows.Forms.TextBox()
        Me.txtNAM = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtHSTYP = New System.Windows.Forms.TextBox()
        Me.txtCRTNAM = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txtEMPID = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.btnXjkr = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.btnXbm = New System.Windows.Forms.Button()
        Me.txtYER = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCFNAM = New System.Windows.Forms.ComboBox()
        Me.txtKSRQ = New System.Windows.Forms.TextBox()
        Me.txtJSRQ = New System.Windows.Forms.TextBox()
        Me.cmbFKLB = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSHZT = New System.Windows.Forms.TextBox()
        Me.txtDat = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtQT = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCRTGH = New System.Windows.Forms.TextBox()
        Me.txtBH = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBMH = New System.Windows.Forms.TextBox()
        Me.pnlTop.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.Label6)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(612, 8)
        Me.pnlTop.TabIndex = 0
        Me.pnlTop.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("宋体", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(265, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(280, 33)
        Me.Label6.TabIndex = 251
        Me.Label6.Text = "报销(还款)结算单"
        '
        'pnlBottom
        '
        Me.pnlBottom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlBottom.Controls.Add(Me.Label21)
        Me.pnlBottom.Controls.Add(Me.Button5)
        Me.pnlBottom.Controls.Add(Me.Button4)
        Me.pnlBottom.Controls.Add(Me.Button2)
        Me.pnlBottom.Controls.Add(Me.lbTs)
        Me.pnlBottom.Controls.Add(Me.Button1)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 273)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(612, 51)
        Me.pnlBottom.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.DarkRed
        Me.Label21.Location = New System.Drawing.Point(7, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(231, 14)
        Me.Label21.TabIndex = 251
        Me.Label21.Text = "[存储并审核]前仔细核对、填写准确"
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button5.Location = New System.Drawing.Point(458, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(62, 40)
        Me.Button5.TabIndex = 250
        Me.Button5.Text = "打印"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.Location = New System.Drawing.Point(523, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(60, 40)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "关闭"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(384, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(71, 40)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "作废"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lbTs
        '
        Me.lbTs.AutoSize = True
        Me.lbTs.ForeColor = System.Drawing.Color.DarkRed
        Me.lbTs.Location = New System.Drawing.Point(7, 9)
        Me.lbTs.Name = "lbTs"
        Me.lbTs.Size = New System.Drawing.Size(231, 14)
        Me.lbTs.TabIndex = 249
        Me.lbTs.Text = "点击[存储并审核]按钮后将禁止更改"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(267, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(114, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "存储并审核"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtSYSBH)
        Me.Panel1.Controls.Add(Me.txtSHDAT)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtSHNAM)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtCRTDAT)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.txtHSTYP)
        Me.Panel1.Controls.Add(Me.txtCRTNAM)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.txtEMPID)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.btnXjkr)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.btnXbm)
        Me.Panel1.Controls.Add(Me.txtYER)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtCFNAM)
        Me.Panel1.Controls.Add(Me.txtKSRQ)
        Me.Panel1.Controls.Add(Me.txtJSRQ)
        Me.Panel1.Controls.Add(Me.cmbFKLB)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtSHZT)
        Me.Panel1.Controls.Add(Me.txtDat)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtQT)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtCRTGH)
        Me.Panel1.Controls.Add(Me.txtBH)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtBMH)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(612, 265)
        Me.Panel1.TabIndex = 2
        '
        'txtSYSBH
        '
        Me.txtSYSBH.BackColor = System.Drawing.SystemColors.Control
        Me.txtSYSBH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSYSBH.Location = New System.Drawing.Point(279, 117)
        Me.txtSYSBH.Name = "txtSYSBH"
        Me.txtSYSBH.ReadOnly = True
        Me.txtSYSBH.Size = New System.Drawing.Size(10, 16)
        Me.txtSYSBH.TabIndex = 268
        Me.txtSYSBH.Tag = "SYSBH"
        Me.txtSYSBH.Text = "0"
        Me.txtSYSBH.Visible = False
        '
        'txtSHDAT
        '
        Me.txtSHDAT.BackColor = System.Drawing.SystemColors.Control
        Me.txtSHDAT.Location = New System.Drawing.Point(102, 228)
        Me.txtSHDAT.Name = "txtSHDAT"
        Me.txtSHDAT.ReadOnly = True
        Me.txtSHDAT.Size = New System.Drawing.Size(177, 23)
        Me.txtSHDAT.TabIndex = 267
        Me.txtSHDAT.TabStop = False
        Me.txtSHDAT.Tag = "SHDAT"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(28, 235)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 14)
        Me.Label16.TabIndex = 266
        Me.Label16.Text = "审核日期:"
        '
        'txtSHNAM
        '
        Me.txtSHNAM.BackColor = System.Drawing.SystemColors.Control
        Me.txtSHNAM.Location = New System.Drawing.Point(102, 202)
        Me.txtSHNAM.Name = "txtSHNAM"
        Me.txtSHNAM.ReadOnly = True
        Me.txtSHNAM.Size = New System.Drawing.Size(92, 23)
        Me.txtSHNAM.TabIndex = 265
        Me.txtSHNAM.TabStop = False
        Me.txtSHNAM.Tag = "CRTNAM"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(28, 209)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 14)
        Me.Label17.TabIndex = 264
        Me.Label17.Text = "审核用户:"
        '
        'txtCRTDAT
        '
        Me.txtCRTDAT.BackColor = System.Drawing.SystemColors.Control
        Me.txtCRTDAT.Location = New System.Drawing.Point(102, 169)
        Me.txtCRTDAT.Name = "txtCRTDAT"
        Me.txtCRTDAT.ReadOnly = True
        Me.txtCRTDAT.Size = New System.Drawing.Size(177, 23)
        Me.txtCRTDAT.TabIndex = 263
        Me.txtCRTDAT.TabStop = False
        Me.txtCRTDAT.Tag = "CRTNAM"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 14)
        Me.Label14.TabIndex = 262
        Me.Label14.Text = "操作日期:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtNR)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.txtISJ)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtDG)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtBM)
        Me.GroupBox1.Controls.Add(Me.txtFK)
        Me.GroupBox1.Controls.Add(Me.txtMemo)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txt15678)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txt11234)
        Me.GroupBox1.Controls.Add(Me.txtNAM)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(307, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(275, 246)
        Me.GroupBox1.TabIndex = 251
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "本次结算"
        '
        'txtNR
        '
        Me.txtNR.Location = New System.Drawing.Point(68, 188)
        Me.txtNR.Multiline = True
        Me.txtNR.Name = "txtNR"
        Me.txtNR.Size = New System.Drawing.Size(192, 22)
        Me.txtNR.TabIndex = 260
        Me.txtNR.Tag = "NR"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 193)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 14)
        Me.Label22.TabIndex = 259
        Me.Label22.Text = "凭证号:"
        '
        'txtISJ
        '
        Me.txtISJ.BackColor = System.Drawing.Color.White
        Me.txtISJ.Location = New System.Drawing.Point(168, 113)
        Me.txtISJ.Name = "txtISJ"
        Me.txtISJ.Size = New System.Drawing.Size(92, 23)
        Me.txtISJ.TabIndex = 229
        Me.txtISJ.Tag = "ISJ"
        Me.txtISJ.Text = "0"
        Me.txtISJ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(40, 118)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 14)
        Me.Label13.TabIndex = 235
        Me.Label13.Text = "本次归还借款(收):"
        '
        'txtDG
        '
        Me.txtDG.BackColor = System.Drawing.Color.White
        Me.txtDG.Location = New System.Drawing.Point(168, 163)
        Me.txtDG.Name = "txtDG"
        Me.txtDG.Size = New System.Drawing.Size(92, 23)
        Me.txtDG.TabIndex = 51
        Me.txtDG.Tag = "DG"
        Me.txtDG.Text = "0"
        Me.txtDG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 14)
        Me.Label7.TabIndex = 187
        Me.Label7.Text = "本次报销冲借款(抵):"
        '
        'txtBM
        '
        Me.txtBM.BackColor = System.Drawing.SystemColors.Control
        Me.txtBM.Location = New System.Drawing.Point(176, 24)
        Me.txtBM.Name = "txtBM"
        Me.txtBM.ReadOnly = True
        Me.txtBM.Size = New System.Drawing.Size(84, 23)
        Me.txtBM.TabIndex = 240
        Me.txtBM.TabStop = False
        Me.txtBM.Tag = "BM"
        '
        'txtFK
        '
        Me.txtFK.BackColor = System.Drawing.Color.White
        Me.txtFK.Location = New System.Drawing.Point(168, 138)
        Me.txtFK.Name = "txtFK"
        Me.txtFK.Size = New System.Drawing.Size(92, 23)
        Me.txtFK.TabIndex = 31
        Me.txtFK.Tag = "FK"
        Me.txtFK.Text = "0"
        Me.txtFK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(68, 212)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(192, 23)
        Me.txtMemo.TabIndex = 238
        Me.txtMemo.Tag = "MEMO"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 218)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(56, 14)
        Me.Label28.TabIndex = 237
        Me.Label28.Text = "备  注:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(40, 143)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(126, 14)
        Me.Label15.TabIndex = 194
        Me.Label15.Text = "本次付报销款(支):"
        '
        'txt15678
        '
        Me.txt15678.BackColor = System.Drawing.SystemColors.Control
        Me.txt15678.ForeColor = System.Drawing.Color.Maroon
        Me.txt15678.Location = New System.Drawing.Point(97, 76)
        Me.txt15678.Name = "txt15678"
        Me.txt15678.ReadOnly = True
        Me.txt15678.Size = New System.Drawing.Size(163, 23)
        Me.txt15678.TabIndex = 258
        Me.txt15678.TabStop = False
        Me.txt15678.Tag = "DAT15678"
        Me.txt15678.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(10, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 14)
        Me.Label9.TabIndex = 255
        Me.Label9.Text = "未归还借款:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 14)
        Me.Label3.TabIndex = 231
        Me.Label3.Text = "结算账户名:"
        '
        'txt11234
        '
        Me.txt11234.BackColor = System.Drawing.SystemColors.Control
        Me.txt11234.ForeColor = System.Drawing.Color.Maroon
        Me.txt11234.Location = New System.Drawing.Point(97, 50)
        Me.txt11234.Name = "txt11234"
        Me.txt11234.ReadOnly = True
        Me.txt11234.Size = New System.Drawing.Size(163, 23)
        Me.txt11234.TabIndex = 257
        Me.txt11234.TabStop = False
        Me.txt11234.Tag = "DAT11234"
        Me.txt11234.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNAM
        '
        Me.txtNAM.BackColor = System.Drawing.SystemColors.Control
        Me.txtNAM.Location = New System.Drawing.Point(97, 24)
        Me.txtNAM.Name = "txtNAM"
        Me.txtNAM.ReadOnly = True
        Me.txtNAM.Size = New System.Drawing.Size(77, 23)
        Me.txtNAM.TabIndex = 233
        Me.txtNAM.TabStop = False
        Me.txtNAM.Tag = "NAM"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(10, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(84, 14)
        Me.Label10.TabIndex = 256
        Me.Label10.Text = "未支付报销:"
        '
        'txtHSTYP
        '
        Me.txtHSTYP.BackColor = System.Drawing.SystemColors.Control
        Me.txtHSTYP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtHSTYP.Location = New System.Drawing.Point(289, 133)
        Me.txtHSTYP.Name = "txtHSTYP"
        Me.txtHSTYP.ReadOnly = True
        Me.txtHSTYP.Size = New System.Drawing.Size(10, 16)
        Me.txtHSTYP.TabIndex = 261
        Me.txtHSTYP.Tag = "HSTYP"
        Me.txtHSTYP.Text = "C"
        Me.txtHSTYP.Visible = False
        '
        'txtCRTNAM
        '
        Me.txtCRTNAM.BackColor = System.Drawing.SystemColors.Control
        Me.txtCRTNAM.Location = New System.Drawing.Point(102, 143)
        Me.txtCRTNAM.Name = "txtCRTNAM"
        Me.txtCRTNAM.ReadOnly = True
        Me.txtCRTNAM.Size = New System.Drawing.Size(91, 23)
        Me.txtCRTNAM.TabIndex = 260
        Me.txtCRTNAM.TabStop = False
        Me.txtCRTNAM.Tag = "CRTNAM"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 259
        Me.Label11.Text = "操作用户:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 286)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 188
        Me.Label1.Text = "及路线  :"
        Me.Label1.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(32, 240)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "出差日期:"
        Me.Label12.Visible = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(267, 240)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 14)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "至"
        Me.Label18.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Button3.Location = New System.Drawing.Point(244, 236)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 19)
        Me.Button3.TabIndex = 184
        Me.Button3.Text = "▼"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'txtEMPID
        '
        Me.txtEMPID.BackColor = System.Drawing.SystemColors.Control
        Me.txtEMPID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEMPID.Location = New System.Drawing.Point(297, 117)
        Me.txtEMPID.Name = "txtEMPID"
        Me.txtEMPID.ReadOnly = True
        Me.txtEMPID.Size = New System.Drawing.Size(10, 16)
        Me.txtEMPID.TabIndex = 254
        Me.txtEMPID.Tag = "EMPID"
        Me.txtEMPID.Text = "0"
        Me.txtEMPID.Visible = False
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.Button9.Location = New System.Drawing.Point(187, 33)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(104, 25)
        Me.Button9.TabIndex = 249
        Me.Button9.TabStop = False
        Me.Button9.Text = "参照报销标准"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'btnXjkr
        '
        Me.btnXjkr.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.btnXjkr.Location = New System.Drawing.Point(9, 33)
        Me.btnXjkr.Name = "btnXjkr"
        Me.btnXjkr.Size = New System.Drawing.Size(91, 24)
        Me.btnXjkr.TabIndex = 226
        Me.btnXjkr.Text = "选择借款人"
        Me.btnXjkr.UseVisualStyleBackColor = True
        Me.btnXjkr.Visible = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("宋体", 9.0!)
        Me.Button7.Location = New System.Drawing.Point(440, 236)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(18, 19)
        Me.Button7.TabIndex = 186
        Me.Button7.Text = "▼"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'btnXbm
        '
        Me.btnXbm.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.btnXbm.Location = New System.Drawing.Point(106, 33)
        Me.btnXbm.Name = "btnXbm"
        Me.btnXbm.Size = New System.Drawing.Size(75, 25)
        Me.btnXbm.TabIndex = 246
        Me.btnXbm.TabStop = False
        Me.btnXbm.Text = "选择部门"
        Me.btnXbm.UseVisualStyleBackColor = True
        Me.btnXbm.Visible = False
        '
        'txtYER
        '
        Me.txtYER.Location = New System.Drawing.Point(103, 20)
        Me.txtYER.Name = "txtYER"
        Me.txtYER.ReadOnly = True
        Me.txtYER.Size = New System.Drawing.Size(177, 23)
        Me.txtYER.TabIndex = 253
        Me.txtYER.TabStop = False
        Me.txtYER.Tag = "YER"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(29, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 252
        Me.Label19.Text = "结算月份:"
        '
        'txtCFNAM
        '
        Me.txtCFNAM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtCFNAM.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.txtCFNAM.ForeColor = System.Drawing.Color.Black
        Me.txtCFNAM.FormattingEnabled = True
        Me.txtCFNAM.Items.AddRange(New Object() {"报销结算单"})
        Me.txtCFNAM.Location = New System.Drawing.Point(103, 98)
        Me.txtCFNAM.Name = "txtCFNAM"
        Me.txtCFNAM.Size = New System.Drawing.Size(177, 22)
        Me.txtCFNAM.TabIndex = 227
        Me.txtCFNAM.Tag = "CFNAM"
        '
        'txtKSRQ
        '
        Me.txtKSRQ.Location = New System.Drawing.Point(103, 234)
        Me.txtKSRQ.Name = "txtKSRQ"
        Me.txtKSRQ.ReadOnly = True
        Me.txtKSRQ.Size = New System.Drawing.Size(161, 23)
        Me.txtKSRQ.TabIndex = 183
        Me.txtKSRQ.Tag = "JG"
        Me.txtKSRQ.Visible = False
        '
        'txtJSRQ
        '
        Me.txtJSRQ.Location = New System.Drawing.Point(289, 234)
        Me.txtJSRQ.Name = "txtJSRQ"
        Me.txtJSRQ.ReadOnly = True
        Me.txtJSRQ.Size = New System.Drawing.Size(172, 23)
        Me.txtJSRQ.TabIndex = 185
        Me.txtJSRQ.Tag = "GG"
        Me.txtJSRQ.Visible = False
        '
        'cmbFKLB
        '
        Me.cmbFKLB.Location = New System.Drawing.Point(103, 263)
        Me.cmbFKLB.Multiline = True
        Me.cmbFKLB.Name = "cmbFKLB"
        Me.cmbFKLB.Size = New System.Drawing.Size(48, 40)
        Me.cmbFKLB.TabIndex = 180
        Me.cmbFKLB.Tag = "FKLB"
        Me.cmbFKLB.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 268)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 14)
        Me.Label5.TabIndex = 181
        Me.Label5.Text = "出差地点"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 245
        Me.Label4.Text = "结算单号:"
        '
        'txtSHZT
        '
        Me.txtSHZT.BackColor = System.Drawing.SystemColors.Control
        Me.txtSHZT.Location = New System.Drawing.Point(196, 202)
        Me.txtSHZT.Name = "txtSHZT"
        Me.txtSHZT.ReadOnly = True
        Me.txtSHZT.Size = New System.Drawing.Size(83, 23)
        Me.txtSHZT.TabIndex = 244
        Me.txtSHZT.TabStop = False
        Me.txtSHZT.Tag = "SHZT"
        '
        'txtDat
        '
        Me.txtDat.Location = New System.Drawing.Point(103, 72)
        Me.txtDat.Name = "txtDat"
        Me.txtDat.ReadOnly = True
        Me.txtDat.Size = New System.Drawing.Size(177, 23)
        Me.txtDat.TabIndex = 243
        Me.txtDat.TabStop = False
        Me.txtDat.Tag = "DAT"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(29, 104)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 14)
        Me.Label20.TabIndex = 236
        Me.Label20.Text = "结算单别:"
        '
        'txtQT
        '
        Me.txtQT.BackColor = System.Drawing.SystemColors.Control
        Me.txtQT.Location = New System.Drawing.Point(297, 263)
        Me.txtQT.Name = "txtQT"
        Me.txtQT.ReadOnly = True
        Me.txtQT.Size = New System.Drawing.Size(45, 23)
        Me.txtQT.TabIndex = 242
        Me.txtQT.TabStop = False
        Me.txtQT.Tag = "QT"
        Me.txtQT.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(157, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 14)
        Me.Label8.TabIndex = 234
        Me.Label8.Text = "用途(摘要):"
        Me.Label8.Visible = False
        '
        'txtCRTGH
        '
        Me.txtCRTGH.BackColor = System.Drawing.SystemColors.Control
        Me.txtCRTGH.Location = New System.Drawing.Point(195, 143)
        Me.txtCRTGH.Name = "txtCRTGH"
        Me.txtCRTGH.ReadOnly = True
        Me.txtCRTGH.Size = New System.Drawing.Size(84, 23)
        Me.txtCRTGH.TabIndex = 232
        Me.txtCRTGH.Tag = "CRTGH"
        '
        'txtBH
        '
        Me.txtBH.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.txtBH.Location = New System.Drawing.Point(103, 46)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.ReadOnly = True
        Me.txtBH.Size = New System.Drawing.Size(177, 23)
        Me.txtBH.TabIndex = 223
        Me.txtBH.Tag = "DJNO"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 228
        Me.Label2.Text = "结算日期:"
        '
        'txtBMH
        '
        Me.txtBMH.BackColor = System.Drawing.SystemColors.Control
        Me.txtBMH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBMH.Location = New System.Drawing.Point(289, 117)
        Me.txtBMH.Name = "txtBMH"
        Me.txtBMH.ReadOnly = True
        Me.txtBMH.Size = New System.Drawing.Size(10, 16)
        Me.txtBMH.TabIndex = 241
        Me.txtBMH.Tag = "BMH"
        Me.txtBMH.Text = "0"
        Me.txtBMH.Visible = False
        '
        'ufrmBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(612, 324)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEMPID As System.Windows.Forms.TextBox
    Friend WithEvents txtYER As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCFNAM As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtDG As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtKSRQ As System.Windows.Forms.TextBox
    Friend WithEvents txtJSRQ As System.Windows.Forms.TextBox
    Friend WithEvents cmbFKLB As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFK As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents btnXbm As System.Windows.Forms.Button
    Friend WithEvents btnXjkr As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSHZT As System.Windows.Forms.TextBox
    Friend WithEvents txtDat As System.Windows.Forms.TextBox
    Friend WithEvents txtBM As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtISJ As System.Windows.Forms.TextBox
    Friend WithEvents txtQT As System.Windows.Forms.TextBox
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNAM As System.Windows.Forms.TextBox
    Friend WithEvents txtCRTGH As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtBH As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBMH As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents lbTs As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txt15678 As System.Windows.Forms.TextBox
    Friend WithEvents txt11234 As System.Windows.Forms.TextBox
    Friend WithEvents txtCRTNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtHSTYP As System.Windows.Forms.TextBox
    Friend WithEvents txtSHDAT As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtSHNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCRTDAT As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSYSBH As System.Windows.Forms.TextBox
    Friend WithEvents txtNR As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
