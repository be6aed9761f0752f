Partial Class ufrmSX
    Inherits JalsaVio.ufrmCommon

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmSX))
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tab1 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtFD1 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.txtGH1 = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.chkSign1 = New System.Windows.Forms.CheckBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLimit1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.col1 = New System.Windows.Forms.ColumnHeader
        Me.col2 = New System.Windows.Forms.ColumnHeader
        Me.col3 = New System.Windows.Forms.ColumnHeader
        Me.txtCLYJ1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lbBT1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label107 = New System.Windows.Forms.Label
        Me.txtFD2 = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.txtGH2 = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.chkSign2 = New System.Windows.Forms.CheckBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtLimit2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label108 = New System.Windows.Forms.Label
        Me.txtFD3 = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.txtGH3 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.chkSign3 = New System.Windows.Forms.CheckBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtLimit3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.ListView3 = New System.Windows.Forms.ListView
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label106 = New System.Windows.Forms.Label
        Me.txtFD4 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.txtGH4 = New System.Windows.Forms.TextBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.chkSign4 = New System.Windows.Forms.CheckBox
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtLimit4 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.ListView4 = New System.Windows.Forms.ListView
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.TextBox55 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.TextBox56 = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.TextBox57 = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.TextBox58 = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.TextBox59 = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.TextBox60 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBox61 = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.TextBox62 = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.TextBox63 = New System.Windows.Forms.TextBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBox64 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label105 = New System.Windows.Forms.Label
        Me.txtFDZT = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.txtEMPNO = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.chkSIGN5 = New System.Windows.Forms.CheckBox
        Me.txtMOD = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.txtDEL = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.btnUp5 = New System.Windows.Forms.Button
        Me.lvUser5 = New System.Windows.Forms.ListView
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader
        Me.txtGH = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.btnDel5 = New System.Windows.Forms.Button
        Me.btnCls5 = New System.Windows.Forms.Button
        Me.txtPROCF = New System.Windows.Forms.TextBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.txtCLYJ5 = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.txtCONDF = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.txtCZMCF = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.txtPROC = New System.Windows.Forms.TextBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.txtZTZD = New System.Windows.Forms.TextBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.txtRQZD = New System.Windows.Forms.TextBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.txtXMZD = New System.Windows.Forms.TextBox
        Me.Label93 = New System.Windows.Forms.Label
        Me.txtJLZD = New System.Windows.Forms.TextBox
        Me.Label94 = New System.Windows.Forms.Label
        Me.txtCOND = New System.Windows.Forms.TextBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.txtKDZT = New System.Windows.Forms.TextBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.txtMRZT = New System.Windows.Forms.TextBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.txtCZMC = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.txtHJMC = New System.Windows.Forms.TextBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.tab2 = New System.Windows.Forms.TabPage
        Me.Button15 = New System.Windows.Forms.Button
        Me.TextBox69 = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.lvCXUser = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lvData = New System.Windows.Forms.ListView
        Me.colXH = New System.Windows.Forms.ColumnHeader
        Me.colDesc = New System.Windows.Forms.ColumnHeader
        Me.colExp = New System.Windows.Forms.ColumnHeader
        Me.colLogic = New System.Windows.Forms.ColumnHeader
        Me.colGroup = New System.Windows.Forms.ColumnHeader
        Me.txtCon = New System.Windows.Forms.TextBox
        Me.tab3 = New System.Windows.Forms.TabPage
        Me.Button26 = New System.Windows.Forms.Button
        Me.TextBox68 = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.ListView5 = New System.Windows.Forms.ListView
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lvLimit1 = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.TextBox65 = New System.Windows.Forms.TextBox
        Me.tab4 = New System.Windows.Forms.TabPage
        Me.Button34 = New System.Windows.Forms.Button
        Me.TextBox67 = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.ListView7 = New System.Windows.Forms.ListView
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lvShow = New System.Windows.Forms.ListView
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader
        Me.TextBox66 = New System.Windows.Forms.TextBox
        Me.tab5 = New System.Windows.Forms.TabPage
        Me.chkISFLOW = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.cmbHJGX5 = New System.Windows.Forms.ComboBox
        Me.cmbHJFW5 = New System.Windows.Forms.ComboBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.cmbHJGX4 = New System.Windows.Forms.ComboBox
        Me.cmbHJFW4 = New System.Windows.Forms.ComboBox
        Me.Label116 = New System.Windows.Forms.Label
        Me.cmbHJGX3 = New System.Windows.Forms.ComboBox
        Me.cmbHJFW3 = New System.Windows.Forms.ComboBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.cmbHJGX2 = New System.Windows.Forms.ComboBox
        Me.cmbHJFW2 = New System.Windows.Forms.ComboBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.cmbHJGX1 = New System.Windows.Forms.ComboBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.cmbHJFW1 = New System.Windows.Forms.ComboBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.cmbCheck = New System.Windows.Forms.ComboBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Button33 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.chkModBH = New System.Windows.Forms.CheckBox
        Me.tab6 = New System.Windows.Forms.TabPage
        Me.pnlArea = New System.Windows.Forms.Panel
        Me.pnlLeft1 = New System.Windows.Forms.Panel
        Me.dgvSMS = New System.Windows.Forms.DataGridView
        Me.pnlEMP = New System.Windows.Forms.Panel
        Me.dgvEMP = New System.Windows.Forms.DataGridView
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.btnSav6 = New System.Windows.Forms.Button
        Me.btnCLSUSER = New System.Windows.Forms.Button
        Me.btnDELUSER = New System.Windows.Forms.Button
        Me.btnADDUSER = New System.Windows.Forms.Button
        Me.pnlT = New System.Windows.Forms.Panel
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.ListView6 = New System.Windows.Forms.ListView
        Me.lvLimit = New System.Windows.Forms.ListView
        Me.ListView8 = New System.Windows.Forms.ListView
        Me.adtMain = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand1 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand10 = New SqlOleDb.OleDbCommand
        Me.adtEMP = New SqlOleDb.OleDbDataAdapter
        Me.OleDbCommand2 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand3 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand4 = New SqlOleDb.OleDbCommand
        Me.OleDbCommand5 = New SqlOleDb.OleDbCommand
        Me.tcMain.SuspendLayout()
        Me.tab1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.tab2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tab3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tab4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tab5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tab6.SuspendLayout()
        Me.pnlArea.SuspendLayout()
        Me.pnlLeft1.SuspendLayout()
        CType(Me.dgvSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEMP.SuspendLayout()
        CType(Me.dgvEMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        Me.pnlT.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tab1)
        Me.tcMain.Controls.Add(Me.tab2)
        Me.tcMain.Controls.Add(Me.tab3)
        Me.tcMain.Controls.Add(Me.tab4)
        Me.tcMain.Controls.Add(Me.tab5)
        Me.tcMain.Controls.Add(Me.tab6)
        Me.tcMain.Location = New System.Drawing.Point(15, 12)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.Padding = New System.Drawing.Point(10, 8)
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(802, 458)
        Me.tcMain.TabIndex = 0
        '
        'tab1
        '
        Me.tab1.Controls.Add(Me.TabControl1)
        Me.tab1.Location = New System.Drawing.Point(4, 33)
        Me.tab1.Name = "tab1"
        Me.tab1.Padding = New System.Windows.Forms.Padding(3)
        Me.tab1.Size = New System.Drawing.Size(794, 421)
        Me.tab1.TabIndex = 0
        Me.tab1.Text = "處理環節設置"
        Me.tab1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(788, 415)
        Me.TabControl1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label103)
        Me.TabPage1.Controls.Add(Me.txtFD1)
        Me.TabPage1.Controls.Add(Me.Label76)
        Me.TabPage1.Controls.Add(Me.txtGH1)
        Me.TabPage1.Controls.Add(Me.Label72)
        Me.TabPage1.Controls.Add(Me.chkSign1)
        Me.TabPage1.Controls.Add(Me.TextBox14)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtLimit1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.TextBox16)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.ListView1)
        Me.TabPage1.Controls.Add(Me.txtCLYJ1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TextBox13)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TextBox12)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TextBox10)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.lbBT1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(780, 388)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "环节1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label103.Location = New System.Drawing.Point(327, 356)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(182, 14)
        Me.Label103.TabIndex = 132
        Me.Label103.Text = "提醒:在此栏位双击可以选择"
        '
        'txtFD1
        '
        Me.txtFD1.Location = New System.Drawing.Point(93, 122)
        Me.txtFD1.Name = "txtFD1"
        Me.txtFD1.Size = New System.Drawing.Size(156, 23)
        Me.txtFD1.TabIndex = 39
        Me.txtFD1.Text = "不同意"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(17, 126)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(70, 14)
        Me.Label76.TabIndex = 131
        Me.Label76.Text = "否定状态:"
        '
        'txtGH1
        '
        Me.txtGH1.Location = New System.Drawing.Point(93, 304)
        Me.txtGH1.Name = "txtGH1"
        Me.txtGH1.Size = New System.Drawing.Size(156, 23)
        Me.txtGH1.TabIndex = 130
        Me.txtGH1.Text = "1"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(17, 309)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(70, 14)
        Me.Label72.TabIndex = 129
        Me.Label72.Text = "工号字段:"
        '
        'chkSign1
        '
        Me.chkSign1.AutoSize = True
        Me.chkSign1.Location = New System.Drawing.Point(344, 220)
        Me.chkSign1.Name = "chkSign1"
        Me.chkSign1.Size = New System.Drawing.Size(138, 18)
        Me.chkSign1.TabIndex = 128
        Me.chkSign1.Text = "启用电子签名功能"
        Me.chkSign1.UseVisualStyleBackColor = True
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(344, 153)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(140, 23)
        Me.TextBox14.TabIndex = 127
        Me.TextBox14.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(268, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "修改限制:"
        '
        'txtLimit1
        '
        Me.txtLimit1.Location = New System.Drawing.Point(344, 127)
        Me.txtLimit1.Name = "txtLimit1"
        Me.txtLimit1.Size = New System.Drawing.Size(140, 23)
        Me.txtLimit1.TabIndex = 125
        Me.txtLimit1.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(268, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 14)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = "删除限制:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 359)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 23)
        Me.Button1.TabIndex = 123
        Me.Button1.Text = "更新设定"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(510, 352)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(156, 23)
        Me.TextBox16.TabIndex = 70
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(507, 333)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 14)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "本环节处理人:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(689, 359)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 23)
        Me.Button3.TabIndex = 68
        Me.Button3.Text = "刪除選中"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(689, 333)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 23)
        Me.Button2.TabIndex = 67
        Me.Button2.Text = "清空"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListView1
        '
        Me.ListView1.CheckBoxes = True
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2, Me.col3})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(496, 44)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(265, 279)
        Me.ListView1.TabIndex = 65
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'col1
        '
        Me.col1.Text = "选"
        Me.col1.Width = 40
        '
        'col2
        '
        Me.col2.Text = "工号"
        Me.col2.Width = 80
        '
        'col3
        '
        Me.col3.Text = "姓名"
        Me.col3.Width = 120
        '
        'txtCLYJ1
        '
        Me.txtCLYJ1.Location = New System.Drawing.Point(93, 330)
        Me.txtCLYJ1.Name = "txtCLYJ1"
        Me.txtCLYJ1.Size = New System.Drawing.Size(156, 23)
        Me.txtCLYJ1.TabIndex = 64
        Me.txtCLYJ1.Text = "1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(268, 109)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "存儲過程:"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(344, 101)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(140, 23)
        Me.TextBox9.TabIndex = 58
        Me.TextBox9.Text = "1"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(17, 334)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 14)
        Me.Label16.TabIndex = 57
        Me.Label16.Text = "处理意见:"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(344, 74)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(140, 23)
        Me.TextBox7.TabIndex = 56
        Me.TextBox7.Text = "1"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(268, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 14)
        Me.Label14.TabIndex = 55
        Me.Label14.Text = "執行條件:"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(344, 47)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(140, 23)
        Me.TextBox3.TabIndex = 54
        Me.TextBox3.Text = "撤消確認"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(268, 56)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 14)
        Me.Label10.TabIndex = 53
        Me.Label10.Text = "負操作名:"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(93, 278)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(156, 23)
        Me.TextBox13.TabIndex = 52
        Me.TextBox13.Text = "1"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(17, 282)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 14)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "存储过程:"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(93, 252)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(156, 23)
        Me.TextBox12.TabIndex = 50
        Me.TextBox12.Text = "1"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(17, 256)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(70, 14)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "状态字段:"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(93, 226)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(156, 23)
        Me.TextBox11.TabIndex = 46
        Me.TextBox11.Text = "1"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(17, 230)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 14)
        Me.Label18.TabIndex = 45
        Me.Label18.Text = "日期字段:"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(93, 200)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(156, 23)
        Me.TextBox10.TabIndex = 44
        Me.TextBox10.Text = "1"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(17, 204)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 14)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "姓名字段:"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(93, 174)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(156, 23)
        Me.TextBox8.TabIndex = 42
        Me.TextBox8.Text = "1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(17, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(70, 14)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "结论字段:"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(93, 148)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(156, 23)
        Me.TextBox6.TabIndex = 40
        Me.TextBox6.Text = "1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 152)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 14)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "執行條件:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(93, 96)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(156, 23)
        Me.TextBox5.TabIndex = 38
        Me.TextBox5.Text = "已確認"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 100)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 14)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "肯定状态:"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(93, 70)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(156, 23)
        Me.TextBox4.TabIndex = 36
        Me.TextBox4.Text = "未確認"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(17, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 14)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "缺省状态:"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(93, 44)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(156, 23)
        Me.TextBox2.TabIndex = 34
        Me.TextBox2.Text = "確認"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 14)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "正操作名:"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(93, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(156, 23)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "客戶確認"
        '
        'lbBT1
        '
        Me.lbBT1.AutoSize = True
        Me.lbBT1.Location = New System.Drawing.Point(17, 12)
        Me.lbBT1.Name = "lbBT1"
        Me.lbBT1.Size = New System.Drawing.Size(70, 14)
        Me.lbBT1.TabIndex = 6
        Me.lbBT1.Text = "環節名稱:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label107)
        Me.TabPage2.Controls.Add(Me.txtFD2)
        Me.TabPage2.Controls.Add(Me.Label77)
        Me.TabPage2.Controls.Add(Me.txtGH2)
        Me.TabPage2.Controls.Add(Me.Label73)
        Me.TabPage2.Controls.Add(Me.chkSign2)
        Me.TabPage2.Controls.Add(Me.TextBox19)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.txtLimit2)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.ListView2)
        Me.TabPage2.Controls.Add(Me.TextBox17)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button5)
        Me.TabPage2.Controls.Add(Me.TextBox18)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.TextBox20)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.TextBox21)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.TextBox22)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.TextBox23)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.TextBox24)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.TextBox25)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.TextBox26)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.TextBox27)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.TextBox28)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.TextBox29)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.TextBox30)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.TextBox31)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.TextBox32)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(780, 388)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "环节2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label107.Location = New System.Drawing.Point(323, 346)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(182, 14)
        Me.Label107.TabIndex = 135
        Me.Label107.Text = "提醒:在此栏位双击可以选择"
        '
        'txtFD2
        '
        Me.txtFD2.Location = New System.Drawing.Point(93, 122)
        Me.txtFD2.Name = "txtFD2"
        Me.txtFD2.Size = New System.Drawing.Size(156, 23)
        Me.txtFD2.TabIndex = 133
        Me.txtFD2.Text = "不同意"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(17, 126)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(70, 14)
        Me.Label77.TabIndex = 134
        Me.Label77.Text = "否定状态:"
        '
        'txtGH2
        '
        Me.txtGH2.Location = New System.Drawing.Point(93, 304)
        Me.txtGH2.Name = "txtGH2"
        Me.txtGH2.Size = New System.Drawing.Size(156, 23)
        Me.txtGH2.TabIndex = 132
        Me.txtGH2.Text = "1"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(17, 309)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(70, 14)
        Me.Label73.TabIndex = 131
        Me.Label73.Text = "工号字段:"
        '
        'chkSign2
        '
        Me.chkSign2.AutoSize = True
        Me.chkSign2.Location = New System.Drawing.Point(346, 232)
        Me.chkSign2.Name = "chkSign2"
        Me.chkSign2.Size = New System.Drawing.Size(120, 16)
        Me.chkSign2.TabIndex = 130
        Me.chkSign2.Text = "启用电子签名功能"
        Me.chkSign2.UseVisualStyleBackColor = True
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(346, 151)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(140, 23)
        Me.TextBox19.TabIndex = 129
        Me.TextBox19.Text = "1"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(270, 156)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 14)
        Me.Label21.TabIndex = 128
        Me.Label21.Text = "修改限制:"
        '
        'txtLimit2
        '
        Me.txtLimit2.Location = New System.Drawing.Point(346, 125)
        Me.txtLimit2.Name = "txtLimit2"
        Me.txtLimit2.Size = New System.Drawing.Size(140, 23)
        Me.txtLimit2.TabIndex = 127
        Me.txtLimit2.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(270, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 14)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "删除限制:"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(20, 359)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(72, 23)
        Me.Button6.TabIndex = 123
        Me.Button6.Text = "更新设定"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'ListView2
        '
        Me.ListView2.CheckBoxes = True
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28})
        Me.ListView2.FullRowSelect = True
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(498, 20)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(265, 288)
        Me.ListView2.TabIndex = 111
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "选"
        Me.ColumnHeader26.Width = 40
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "工号"
        Me.ColumnHeader27.Width = 80
        '
        'ColumnHeader28
        '
        Me.ColumnHeader28.Text = "姓名"
        Me.ColumnHeader28.Width = 120
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(507, 341)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(140, 23)
        Me.TextBox17.TabIndex = 110
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(509, 322)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 14)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "本环节处理人:"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(670, 344)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 23)
        Me.Button4.TabIndex = 108
        Me.Button4.Text = "刪除選中"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(670, 317)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(72, 23)
        Me.Button5.TabIndex = 107
        Me.Button5.Text = "清空"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(93, 330)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(156, 23)
        Me.TextBox18.TabIndex = 104
        Me.TextBox18.Text = "2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(270, 104)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 14)
        Me.Label22.TabIndex = 103
        Me.Label22.Text = "存储过程:"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(346, 99)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(140, 23)
        Me.TextBox20.TabIndex = 98
        Me.TextBox20.Text = "2"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(17, 334)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 14)
        Me.Label24.TabIndex = 97
        Me.Label24.Text = "处理意见:"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(346, 73)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(140, 23)
        Me.TextBox21.TabIndex = 96
        Me.TextBox21.Text = "2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(270, 78)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(70, 14)
        Me.Label25.TabIndex = 95
        Me.Label25.Text = "执行条件:"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(346, 47)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(140, 23)
        Me.TextBox22.TabIndex = 94
        Me.TextBox22.Text = "撤消確認"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(270, 52)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 14)
        Me.Label26.TabIndex = 93
        Me.Label26.Text = "负操作名:"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(93, 278)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(156, 23)
        Me.TextBox23.TabIndex = 92
        Me.TextBox23.Text = "2"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(17, 282)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 14)
        Me.Label27.TabIndex = 91
        Me.Label27.Text = "存储过程:"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(93, 252)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(156, 23)
        Me.TextBox24.TabIndex = 90
        Me.TextBox24.Text = "2"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(17, 256)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 14)
        Me.Label28.TabIndex = 89
        Me.Label28.Text = "状态字段:"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(93, 226)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(156, 23)
        Me.TextBox25.TabIndex = 86
        Me.TextBox25.Text = "2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(17, 230)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 14)
        Me.Label29.TabIndex = 85
        Me.Label29.Text = "日期字段:"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(93, 200)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(156, 23)
        Me.TextBox26.TabIndex = 84
        Me.TextBox26.Text = "2"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(17, 204)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 14)
        Me.Label30.TabIndex = 83
        Me.Label30.Text = "姓名字段:"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(93, 174)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(156, 23)
        Me.TextBox27.TabIndex = 82
        Me.TextBox27.Text = "2"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(17, 178)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 14)
        Me.Label31.TabIndex = 81
        Me.Label31.Text = "结论字段:"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(93, 148)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(156, 23)
        Me.TextBox28.TabIndex = 80
        Me.TextBox28.Text = "2"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(17, 152)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 14)
        Me.Label32.TabIndex = 79
        Me.Label32.Text = "执行条件:"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(93, 96)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(156, 23)
        Me.TextBox29.TabIndex = 78
        Me.TextBox29.Text = "已確認"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(17, 100)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(70, 14)
        Me.Label33.TabIndex = 77
        Me.Label33.Text = "肯定状态:"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(93, 70)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(156, 23)
        Me.TextBox30.TabIndex = 76
        Me.TextBox30.Text = "未確認"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(17, 74)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(70, 14)
        Me.Label34.TabIndex = 75
        Me.Label34.Text = "缺省状态:"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(93, 44)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(156, 23)
        Me.TextBox31.TabIndex = 74
        Me.TextBox31.Text = "確認"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(17, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(70, 14)
        Me.Label35.TabIndex = 73
        Me.Label35.Text = "正操作名:"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(93, 8)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(156, 23)
        Me.TextBox32.TabIndex = 72
        Me.TextBox32.Text = "客戶確認"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(17, 12)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(70, 14)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = "環節名稱:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label108)
        Me.TabPage3.Controls.Add(Me.txtFD3)
        Me.TabPage3.Controls.Add(Me.Label78)
        Me.TabPage3.Controls.Add(Me.txtGH3)
        Me.TabPage3.Controls.Add(Me.Label74)
        Me.TabPage3.Controls.Add(Me.chkSign3)
        Me.TabPage3.Controls.Add(Me.TextBox35)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.txtLimit3)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.ListView3)
        Me.TabPage3.Controls.Add(Me.TextBox33)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Controls.Add(Me.TextBox34)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.TextBox36)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.TextBox37)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.TextBox38)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.TextBox39)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.TextBox40)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.TextBox41)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.TextBox42)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.TextBox43)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.TextBox44)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.TextBox45)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.TextBox46)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.TextBox47)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.TextBox48)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(780, 388)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "环节3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label108.Location = New System.Drawing.Point(325, 344)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(182, 14)
        Me.Label108.TabIndex = 138
        Me.Label108.Text = "提醒:在此栏位双击可以选择"
        '
        'txtFD3
        '
        Me.txtFD3.Location = New System.Drawing.Point(93, 124)
        Me.txtFD3.Name = "txtFD3"
        Me.txtFD3.Size = New System.Drawing.Size(156, 23)
        Me.txtFD3.TabIndex = 135
        Me.txtFD3.Text = "不同意"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(17, 128)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(70, 14)
        Me.Label78.TabIndex = 136
        Me.Label78.Text = "否定状态:"
        '
        'txtGH3
        '
        Me.txtGH3.Location = New System.Drawing.Point(93, 306)
        Me.txtGH3.Name = "txtGH3"
        Me.txtGH3.Size = New System.Drawing.Size(156, 23)
        Me.txtGH3.TabIndex = 134
        Me.txtGH3.Text = "1"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(17, 311)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(70, 14)
        Me.Label74.TabIndex = 133
        Me.Label74.Text = "工号字段:"
        '
        'chkSign3
        '
        Me.chkSign3.AutoSize = True
        Me.chkSign3.Location = New System.Drawing.Point(344, 201)
        Me.chkSign3.Name = "chkSign3"
        Me.chkSign3.Size = New System.Drawing.Size(120, 16)
        Me.chkSign3.TabIndex = 132
        Me.chkSign3.Text = "启用电子签名功能"
        Me.chkSign3.UseVisualStyleBackColor = True
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(344, 170)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(140, 23)
        Me.TextBox35.TabIndex = 131
        Me.TextBox35.Text = "1"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(268, 177)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 14)
        Me.Label23.TabIndex = 130
        Me.Label23.Text = "修改限制:"
        '
        'txtLimit3
        '
        Me.txtLimit3.Location = New System.Drawing.Point(344, 141)
        Me.txtLimit3.Name = "txtLimit3"
        Me.txtLimit3.Size = New System.Drawing.Size(140, 23)
        Me.txtLimit3.TabIndex = 129
        Me.txtLimit3.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(269, 149)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "删除限制:"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(20, 359)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(72, 23)
        Me.Button9.TabIndex = 123
        Me.Button9.Text = "更新设定"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'ListView3
        '
        Me.ListView3.CheckBoxes = True
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader29, Me.ColumnHeader30, Me.ColumnHeader31})
        Me.ListView3.FullRowSelect = True
        Me.ListView3.GridLines = True
        Me.ListView3.Location = New System.Drawing.Point(498, 23)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(265, 288)
        Me.ListView3.TabIndex = 112
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader29
        '
        Me.ColumnHeader29.Text = "选"
        Me.ColumnHeader29.Width = 40
        '
        'ColumnHeader30
        '
        Me.ColumnHeader30.Text = "工号"
        Me.ColumnHeader30.Width = 80
        '
        'ColumnHeader31
        '
        Me.ColumnHeader31.Text = "姓名"
        Me.ColumnHeader31.Width = 120
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(510, 339)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(140, 23)
        Me.TextBox33.TabIndex = 110
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(517, 320)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(98, 14)
        Me.Label37.TabIndex = 109
        Me.Label37.Text = "本环节处理人:"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(670, 341)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(72, 27)
        Me.Button7.TabIndex = 108
        Me.Button7.Text = "刪除選中"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(670, 314)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(72, 27)
        Me.Button8.TabIndex = 107
        Me.Button8.Text = "清空"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(93, 332)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(156, 23)
        Me.TextBox34.TabIndex = 104
        Me.TextBox34.Text = "3"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(268, 116)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 14)
        Me.Label38.TabIndex = 103
        Me.Label38.Text = "存储过程:"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(344, 112)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(140, 23)
        Me.TextBox36.TabIndex = 98
        Me.TextBox36.Text = "3"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(17, 336)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(70, 14)
        Me.Label40.TabIndex = 97
        Me.Label40.Text = "处理意见:"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(344, 83)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(140, 23)
        Me.TextBox37.TabIndex = 96
        Me.TextBox37.Text = "3"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(268, 89)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(70, 14)
        Me.Label41.TabIndex = 95
        Me.Label41.Text = "执行条件:"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(344, 54)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(140, 23)
        Me.TextBox38.TabIndex = 94
        Me.TextBox38.Text = "撤消確認"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(268, 59)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(70, 14)
        Me.Label42.TabIndex = 93
        Me.Label42.Text = "负操作名:"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(93, 280)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(156, 23)
        Me.TextBox39.TabIndex = 92
        Me.TextBox39.Text = "3"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(17, 286)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(70, 14)
        Me.Label43.TabIndex = 91
        Me.Label43.Text = "存儲過程:"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(93, 254)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(156, 23)
        Me.TextBox40.TabIndex = 90
        Me.TextBox40.Text = "3"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(17, 259)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(70, 14)
        Me.Label44.TabIndex = 89
        Me.Label44.Text = "狀態字段:"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(93, 228)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(156, 23)
        Me.TextBox41.TabIndex = 86
        Me.TextBox41.Text = "3"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(17, 233)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(70, 14)
        Me.Label45.TabIndex = 85
        Me.Label45.Text = "日期字段:"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(93, 202)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(156, 23)
        Me.TextBox42.TabIndex = 84
        Me.TextBox42.Text = "3"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(17, 207)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(70, 14)
        Me.Label46.TabIndex = 83
        Me.Label46.Text = "姓名字段:"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(93, 176)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(156, 23)
        Me.TextBox43.TabIndex = 82
        Me.TextBox43.Text = "3"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(17, 181)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(70, 14)
        Me.Label47.TabIndex = 81
        Me.Label47.Text = "结论字段:"
        '
        'TextBox44
        '
        Me.TextBox44.Location = New System.Drawing.Point(93, 150)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(156, 23)
        Me.TextBox44.TabIndex = 80
        Me.TextBox44.Text = "3"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(17, 154)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(70, 14)
        Me.Label48.TabIndex = 79
        Me.Label48.Text = "执行条件:"
        '
        'TextBox45
        '
        Me.TextBox45.Location = New System.Drawing.Point(93, 98)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(156, 23)
        Me.TextBox45.TabIndex = 78
        Me.TextBox45.Text = "已確認"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(17, 103)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(70, 14)
        Me.Label49.TabIndex = 77
        Me.Label49.Text = "肯定状态:"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(93, 72)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(156, 23)
        Me.TextBox46.TabIndex = 76
        Me.TextBox46.Text = "未確認"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(17, 76)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 14)
        Me.Label50.TabIndex = 75
        Me.Label50.Text = "缺省状态:"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(93, 46)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(156, 23)
        Me.TextBox47.TabIndex = 74
        Me.TextBox47.Text = "確認"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(17, 51)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(70, 14)
        Me.Label51.TabIndex = 73
        Me.Label51.Text = "正操作名:"
        '
        'TextBox48
        '
        Me.TextBox48.Location = New System.Drawing.Point(93, 12)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(156, 23)
        Me.TextBox48.TabIndex = 72
        Me.TextBox48.Text = "客戶確認"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(17, 21)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(70, 14)
        Me.Label52.TabIndex = 71
        Me.Label52.Text = "環節名稱:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label106)
        Me.TabPage4.Controls.Add(Me.txtFD4)
        Me.TabPage4.Controls.Add(Me.Label79)
        Me.TabPage4.Controls.Add(Me.txtGH4)
        Me.TabPage4.Controls.Add(Me.Label75)
        Me.TabPage4.Controls.Add(Me.chkSign4)
        Me.TabPage4.Controls.Add(Me.TextBox51)
        Me.TabPage4.Controls.Add(Me.Label39)
        Me.TabPage4.Controls.Add(Me.txtLimit4)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.Button12)
        Me.TabPage4.Controls.Add(Me.ListView4)
        Me.TabPage4.Controls.Add(Me.TextBox49)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.Button10)
        Me.TabPage4.Controls.Add(Me.Button11)
        Me.TabPage4.Controls.Add(Me.TextBox50)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.TextBox52)
        Me.TabPage4.Controls.Add(Me.Label56)
        Me.TabPage4.Controls.Add(Me.TextBox53)
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.TabPage4.Controls.Add(Me.TextBox54)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Controls.Add(Me.TextBox55)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.TextBox56)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.TextBox57)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.TextBox58)
        Me.TabPage4.Controls.Add(Me.Label62)
        Me.TabPage4.Controls.Add(Me.TextBox59)
        Me.TabPage4.Controls.Add(Me.Label63)
        Me.TabPage4.Controls.Add(Me.TextBox60)
        Me.TabPage4.Controls.Add(Me.Label64)
        Me.TabPage4.Controls.Add(Me.TextBox61)
        Me.TabPage4.Controls.Add(Me.Label65)
        Me.TabPage4.Controls.Add(Me.TextBox62)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.TextBox63)
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.TabPage4.Controls.Add(Me.TextBox64)
        Me.TabPage4.Controls.Add(Me.Label68)
        Me.TabPage4.Location = New System.Drawing.Point(4, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(780, 388)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "环节4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label106.Location = New System.Drawing.Point(323, 346)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(182, 14)
        Me.Label106.TabIndex = 183
        Me.Label106.Text = "提醒:在此栏位双击可以选择"
        '
        'txtFD4
        '
        Me.txtFD4.Location = New System.Drawing.Point(91, 126)
        Me.txtFD4.Name = "txtFD4"
        Me.txtFD4.Size = New System.Drawing.Size(156, 23)
        Me.txtFD4.TabIndex = 137
        Me.txtFD4.Text = "不同意"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(15, 130)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(70, 14)
        Me.Label79.TabIndex = 138
        Me.Label79.Text = "否定状态:"
        '
        'txtGH4
        '
        Me.txtGH4.Location = New System.Drawing.Point(91, 308)
        Me.txtGH4.Name = "txtGH4"
        Me.txtGH4.Size = New System.Drawing.Size(156, 23)
        Me.txtGH4.TabIndex = 134
        Me.txtGH4.Text = "1"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(15, 313)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(70, 14)
        Me.Label75.TabIndex = 133
        Me.Label75.Text = "工号字段:"
        '
        'chkSign4
        '
        Me.chkSign4.AutoSize = True
        Me.chkSign4.Location = New System.Drawing.Point(342, 205)
        Me.chkSign4.Name = "chkSign4"
        Me.chkSign4.Size = New System.Drawing.Size(120, 16)
        Me.chkSign4.TabIndex = 132
        Me.chkSign4.Text = "启用电子签名功能"
        Me.chkSign4.UseVisualStyleBackColor = True
        '
        'TextBox51
        '
        Me.TextBox51.Location = New System.Drawing.Point(342, 174)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(140, 23)
        Me.TextBox51.TabIndex = 131
        Me.TextBox51.Text = "1"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(266, 181)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(70, 14)
        Me.Label39.TabIndex = 130
        Me.Label39.Text = "修改限制:"
        '
        'txtLimit4
        '
        Me.txtLimit4.Location = New System.Drawing.Point(342, 145)
        Me.txtLimit4.Name = "txtLimit4"
        Me.txtLimit4.Size = New System.Drawing.Size(140, 23)
        Me.txtLimit4.TabIndex = 129
        Me.txtLimit4.Text = "1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(266, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 14)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "删除限制:"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(18, 358)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(72, 23)
        Me.Button12.TabIndex = 123
        Me.Button12.Text = "更新设定"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'ListView4
        '
        Me.ListView4.CheckBoxes = True
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34})
        Me.ListView4.FullRowSelect = True
        Me.ListView4.GridLines = True
        Me.ListView4.Location = New System.Drawing.Point(494, 25)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(265, 288)
        Me.ListView4.TabIndex = 112
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader32
        '
        Me.ColumnHeader32.Text = "选"
        Me.ColumnHeader32.Width = 40
        '
        'ColumnHeader33
        '
        Me.ColumnHeader33.Text = "工号"
        Me.ColumnHeader33.Width = 80
        '
        'ColumnHeader34
        '
        Me.ColumnHeader34.Text = "姓名"
        Me.ColumnHeader34.Width = 120
        '
        'TextBox49
        '
        Me.TextBox49.Location = New System.Drawing.Point(507, 341)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(140, 23)
        Me.TextBox49.TabIndex = 110
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(511, 324)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(98, 14)
        Me.Label53.TabIndex = 109
        Me.Label53.Text = "本环节处理人:"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(670, 344)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(72, 23)
        Me.Button10.TabIndex = 108
        Me.Button10.Text = "刪除選中"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(670, 319)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(72, 23)
        Me.Button11.TabIndex = 107
        Me.Button11.Text = "清空"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'TextBox50
        '
        Me.TextBox50.Location = New System.Drawing.Point(342, 116)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(140, 23)
        Me.TextBox50.TabIndex = 104
        Me.TextBox50.Text = "4"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(266, 125)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(70, 14)
        Me.Label54.TabIndex = 103
        Me.Label54.Text = "存儲過程:"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New System.Drawing.Point(91, 334)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(155, 23)
        Me.TextBox52.TabIndex = 98
        Me.TextBox52.Text = "4"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(15, 339)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 14)
        Me.Label56.TabIndex = 97
        Me.Label56.Text = "处理意见:"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New System.Drawing.Point(342, 87)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(140, 23)
        Me.TextBox53.TabIndex = 96
        Me.TextBox53.Text = "4"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(266, 96)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(70, 14)
        Me.Label57.TabIndex = 95
        Me.Label57.Text = "執行條件:"
        '
        'TextBox54
        '
        Me.TextBox54.Location = New System.Drawing.Point(342, 58)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(140, 23)
        Me.TextBox54.TabIndex = 94
        Me.TextBox54.Text = "撤消確認"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(266, 67)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(70, 14)
        Me.Label58.TabIndex = 93
        Me.Label58.Text = "負操作名:"
        '
        'TextBox55
        '
        Me.TextBox55.Location = New System.Drawing.Point(91, 282)
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New System.Drawing.Size(156, 23)
        Me.TextBox55.TabIndex = 92
        Me.TextBox55.Text = "4"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(15, 287)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(70, 14)
        Me.Label59.TabIndex = 91
        Me.Label59.Text = "存儲過程:"
        '
        'TextBox56
        '
        Me.TextBox56.Location = New System.Drawing.Point(91, 256)
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New System.Drawing.Size(156, 23)
        Me.TextBox56.TabIndex = 90
        Me.TextBox56.Text = "4"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(15, 261)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(70, 14)
        Me.Label60.TabIndex = 89
        Me.Label60.Text = "狀態字段:"
        '
        'TextBox57
        '
        Me.TextBox57.Location = New System.Drawing.Point(91, 230)
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New System.Drawing.Size(156, 23)
        Me.TextBox57.TabIndex = 86
        Me.TextBox57.Text = "4"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(15, 235)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(70, 14)
        Me.Label61.TabIndex = 85
        Me.Label61.Text = "日期字段:"
        '
        'TextBox58
        '
        Me.TextBox58.Location = New System.Drawing.Point(91, 204)
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New System.Drawing.Size(156, 23)
        Me.TextBox58.TabIndex = 84
        Me.TextBox58.Text = "4"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(15, 209)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(70, 14)
        Me.Label62.TabIndex = 83
        Me.Label62.Text = "姓名字段:"
        '
        'TextBox59
        '
        Me.TextBox59.Location = New System.Drawing.Point(91, 178)
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New System.Drawing.Size(156, 23)
        Me.TextBox59.TabIndex = 82
        Me.TextBox59.Text = "4"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(15, 183)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(70, 14)
        Me.Label63.TabIndex = 81
        Me.Label63.Text = "结论字段:"
        '
        'TextBox60
        '
        Me.TextBox60.Location = New System.Drawing.Point(91, 152)
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New System.Drawing.Size(156, 23)
        Me.TextBox60.TabIndex = 80
        Me.TextBox60.Text = "4"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(15, 157)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(70, 14)
        Me.Label64.TabIndex = 79
        Me.Label64.Text = "執行條件:"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New System.Drawing.Point(91, 100)
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New System.Drawing.Size(156, 23)
        Me.TextBox61.TabIndex = 78
        Me.TextBox61.Text = "已確認"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(15, 105)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(70, 14)
        Me.Label65.TabIndex = 77
        Me.Label65.Text = "肯定状态:"
        '
        'TextBox62
        '
        Me.TextBox62.Location = New System.Drawing.Point(91, 74)
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New System.Drawing.Size(156, 23)
        Me.TextBox62.TabIndex = 76
        Me.TextBox62.Text = "未確認"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(15, 79)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(70, 14)
        Me.Label66.TabIndex = 75
        Me.Label66.Text = "缺省状态:"
        '
        'TextBox63
        '
        Me.TextBox63.Location = New System.Drawing.Point(91, 48)
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New System.Drawing.Size(156, 23)
        Me.TextBox63.TabIndex = 74
        Me.TextBox63.Text = "確認"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(15, 53)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(70, 14)
        Me.Label67.TabIndex = 73
        Me.Label67.Text = "正操作名:"
        '
        'TextBox64
        '
        Me.TextBox64.Location = New System.Drawing.Point(91, 12)
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Size = New System.Drawing.Size(156, 23)
        Me.TextBox64.TabIndex = 72
        Me.TextBox64.Text = "客戶確認"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(15, 17)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(70, 14)
        Me.Label68.TabIndex = 71
        Me.Label68.Text = "環節名稱:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label105)
        Me.TabPage5.Controls.Add(Me.txtFDZT)
        Me.TabPage5.Controls.Add(Me.Label81)
        Me.TabPage5.Controls.Add(Me.txtEMPNO)
        Me.TabPage5.Controls.Add(Me.Label82)
        Me.TabPage5.Controls.Add(Me.chkSIGN5)
        Me.TabPage5.Controls.Add(Me.txtMOD)
        Me.TabPage5.Controls.Add(Me.Label83)
        Me.TabPage5.Controls.Add(Me.txtDEL)
        Me.TabPage5.Controls.Add(Me.Label84)
        Me.TabPage5.Controls.Add(Me.btnUp5)
        Me.TabPage5.Controls.Add(Me.lvUser5)
        Me.TabPage5.Controls.Add(Me.txtGH)
        Me.TabPage5.Controls.Add(Me.Label85)
        Me.TabPage5.Controls.Add(Me.btnDel5)
        Me.TabPage5.Controls.Add(Me.btnCls5)
        Me.TabPage5.Controls.Add(Me.txtPROCF)
        Me.TabPage5.Controls.Add(Me.Label86)
        Me.TabPage5.Controls.Add(Me.txtCLYJ5)
        Me.TabPage5.Controls.Add(Me.Label87)
        Me.TabPage5.Controls.Add(Me.txtCONDF)
        Me.TabPage5.Controls.Add(Me.Label88)
        Me.TabPage5.Controls.Add(Me.txtCZMCF)
        Me.TabPage5.Controls.Add(Me.Label89)
        Me.TabPage5.Controls.Add(Me.txtPROC)
        Me.TabPage5.Controls.Add(Me.Label90)
        Me.TabPage5.Controls.Add(Me.txtZTZD)
        Me.TabPage5.Controls.Add(Me.Label91)
        Me.TabPage5.Controls.Add(Me.txtRQZD)
        Me.TabPage5.Controls.Add(Me.Label92)
        Me.TabPage5.Controls.Add(Me.txtXMZD)
        Me.TabPage5.Controls.Add(Me.Label93)
        Me.TabPage5.Controls.Add(Me.txtJLZD)
        Me.TabPage5.Controls.Add(Me.Label94)
        Me.TabPage5.Controls.Add(Me.txtCOND)
        Me.TabPage5.Controls.Add(Me.Label95)
        Me.TabPage5.Controls.Add(Me.txtKDZT)
        Me.TabPage5.Controls.Add(Me.Label96)
        Me.TabPage5.Controls.Add(Me.txtMRZT)
        Me.TabPage5.Controls.Add(Me.Label97)
        Me.TabPage5.Controls.Add(Me.txtCZMC)
        Me.TabPage5.Controls.Add(Me.Label98)
        Me.TabPage5.Controls.Add(Me.txtHJMC)
        Me.TabPage5.Controls.Add(Me.Label99)
        Me.TabPage5.Location = New System.Drawing.Point(4, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(780, 388)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "环节5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label105.Location = New System.Drawing.Point(323, 346)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(182, 14)
        Me.Label105.TabIndex = 182
        Me.Label105.Text = "提醒:在此栏位双击可以选择"
        '
        'txtFDZT
        '
        Me.txtFDZT.Location = New System.Drawing.Point(91, 126)
        Me.txtFDZT.Name = "txtFDZT"
        Me.txtFDZT.Size = New System.Drawing.Size(156, 23)
        Me.txtFDZT.TabIndex = 180
        Me.txtFDZT.Text = "不同意"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(15, 130)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(70, 14)
        Me.Label81.TabIndex = 181
        Me.Label81.Text = "否定状态:"
        '
        'txtEMPNO
        '
        Me.txtEMPNO.Location = New System.Drawing.Point(91, 308)
        Me.txtEMPNO.Name = "txtEMPNO"
        Me.txtEMPNO.Size = New System.Drawing.Size(156, 23)
        Me.txtEMPNO.TabIndex = 179
        Me.txtEMPNO.Text = "1"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(15, 313)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(70, 14)
        Me.Label82.TabIndex = 178
        Me.Label82.Text = "工号字段:"
        '
        'chkSIGN5
        '
        Me.chkSIGN5.AutoSize = True
        Me.chkSIGN5.Location = New System.Drawing.Point(342, 205)
        Me.chkSIGN5.Name = "chkSIGN5"
        Me.chkSIGN5.Size = New System.Drawing.Size(120, 16)
        Me.chkSIGN5.TabIndex = 177
        Me.chkSIGN5.Text = "启用电子签名功能"
        Me.chkSIGN5.UseVisualStyleBackColor = True
        '
        'txtMOD
        '
        Me.txtMOD.Location = New System.Drawing.Point(342, 174)
        Me.txtMOD.Name = "txtMOD"
        Me.txtMOD.Size = New System.Drawing.Size(140, 23)
        Me.txtMOD.TabIndex = 176
        Me.txtMOD.Text = "1"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(266, 181)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(70, 14)
        Me.Label83.TabIndex = 175
        Me.Label83.Text = "修改限制:"
        '
        'txtDEL
        '
        Me.txtDEL.Location = New System.Drawing.Point(342, 145)
        Me.txtDEL.Name = "txtDEL"
        Me.txtDEL.Size = New System.Drawing.Size(140, 23)
        Me.txtDEL.TabIndex = 174
        Me.txtDEL.Text = "1"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(266, 151)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(70, 14)
        Me.Label84.TabIndex = 173
        Me.Label84.Text = "删除限制:"
        '
        'btnUp5
        '
        Me.btnUp5.Location = New System.Drawing.Point(18, 358)
        Me.btnUp5.Name = "btnUp5"
        Me.btnUp5.Size = New System.Drawing.Size(72, 23)
        Me.btnUp5.TabIndex = 172
        Me.btnUp5.Text = "更新设定"
        Me.btnUp5.UseVisualStyleBackColor = True
        '
        'lvUser5
        '
        Me.lvUser5.CheckBoxes = True
        Me.lvUser5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37})
        Me.lvUser5.FullRowSelect = True
        Me.lvUser5.GridLines = True
        Me.lvUser5.Location = New System.Drawing.Point(494, 25)
        Me.lvUser5.Name = "lvUser5"
        Me.lvUser5.Size = New System.Drawing.Size(265, 288)
        Me.lvUser5.TabIndex = 171
        Me.lvUser5.UseCompatibleStateImageBehavior = False
        Me.lvUser5.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader35
        '
        Me.ColumnHeader35.Text = "选"
        Me.ColumnHeader35.Width = 40
        '
        'ColumnHeader36
        '
        Me.ColumnHeader36.Text = "工号"
        Me.ColumnHeader36.Width = 80
        '
        'ColumnHeader37
        '
        Me.ColumnHeader37.Text = "姓名"
        Me.ColumnHeader37.Width = 120
        '
        'txtGH
        '
        Me.txtGH.Location = New System.Drawing.Point(507, 341)
        Me.txtGH.Name = "txtGH"
        Me.txtGH.Size = New System.Drawing.Size(140, 23)
        Me.txtGH.TabIndex = 170
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(511, 324)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(98, 14)
        Me.Label85.TabIndex = 169
        Me.Label85.Text = "本环节处理人:"
        '
        'btnDel5
        '
        Me.btnDel5.Location = New System.Drawing.Point(670, 344)
        Me.btnDel5.Name = "btnDel5"
        Me.btnDel5.Size = New System.Drawing.Size(72, 23)
        Me.btnDel5.TabIndex = 168
        Me.btnDel5.Text = "刪除選中"
        Me.btnDel5.UseVisualStyleBackColor = True
        '
        'btnCls5
        '
        Me.btnCls5.Location = New System.Drawing.Point(670, 319)
        Me.btnCls5.Name = "btnCls5"
        Me.btnCls5.Size = New System.Drawing.Size(72, 23)
        Me.btnCls5.TabIndex = 167
        Me.btnCls5.Text = "清空"
        Me.btnCls5.UseVisualStyleBackColor = True
        '
        'txtPROCF
        '
        Me.txtPROCF.Location = New System.Drawing.Point(342, 116)
        Me.txtPROCF.Name = "txtPROCF"
        Me.txtPROCF.Size = New System.Drawing.Size(140, 23)
        Me.txtPROCF.TabIndex = 166
        Me.txtPROCF.Text = "5"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(266, 125)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(70, 14)
        Me.Label86.TabIndex = 165
        Me.Label86.Text = "存儲過程:"
        '
        'txtCLYJ5
        '
        Me.txtCLYJ5.Location = New System.Drawing.Point(91, 334)
        Me.txtCLYJ5.Name = "txtCLYJ5"
        Me.txtCLYJ5.Size = New System.Drawing.Size(155, 23)
        Me.txtCLYJ5.TabIndex = 164
        Me.txtCLYJ5.Text = "5"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(15, 339)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(70, 14)
        Me.Label87.TabIndex = 163
        Me.Label87.Text = "处理意见:"
        '
        'txtCONDF
        '
        Me.txtCONDF.Location = New System.Drawing.Point(342, 87)
        Me.txtCONDF.Name = "txtCONDF"
        Me.txtCONDF.Size = New System.Drawing.Size(140, 23)
        Me.txtCONDF.TabIndex = 162
        Me.txtCONDF.Text = "5"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(266, 96)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(70, 14)
        Me.Label88.TabIndex = 161
        Me.Label88.Text = "執行條件:"
        '
        'txtCZMCF
        '
        Me.txtCZMCF.Location = New System.Drawing.Point(342, 58)
        Me.txtCZMCF.Name = "txtCZMCF"
        Me.txtCZMCF.Size = New System.Drawing.Size(140, 23)
        Me.txtCZMCF.TabIndex = 160
        Me.txtCZMCF.Text = "撤消確認"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(266, 67)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(70, 14)
        Me.Label89.TabIndex = 159
        Me.Label89.Text = "負操作名:"
        '
        'txtPROC
        '
        Me.txtPROC.Location = New System.Drawing.Point(91, 282)
        Me.txtPROC.Name = "txtPROC"
        Me.txtPROC.Size = New System.Drawing.Size(156, 23)
        Me.txtPROC.TabIndex = 158
        Me.txtPROC.Text = "5"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(15, 287)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(70, 14)
        Me.Label90.TabIndex = 157
        Me.Label90.Text = "存儲過程:"
        '
        'txtZTZD
        '
        Me.txtZTZD.Location = New System.Drawing.Point(91, 256)
        Me.txtZTZD.Name = "txtZTZD"
        Me.txtZTZD.Size = New System.Drawing.Size(156, 23)
        Me.txtZTZD.TabIndex = 156
        Me.txtZTZD.Text = "5"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(15, 261)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(70, 14)
        Me.Label91.TabIndex = 155
        Me.Label91.Text = "狀態字段:"
        '
        'txtRQZD
        '
        Me.txtRQZD.Location = New System.Drawing.Point(91, 230)
        Me.txtRQZD.Name = "txtRQZD"
        Me.txtRQZD.Size = New System.Drawing.Size(156, 23)
        Me.txtRQZD.TabIndex = 154
        Me.txtRQZD.Text = "5"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(15, 235)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(70, 14)
        Me.Label92.TabIndex = 153
        Me.Label92.Text = "日期字段:"
        '
        'txtXMZD
        '
        Me.txtXMZD.Location = New System.Drawing.Point(91, 204)
        Me.txtXMZD.Name = "txtXMZD"
        Me.txtXMZD.Size = New System.Drawing.Size(156, 23)
        Me.txtXMZD.TabIndex = 152
        Me.txtXMZD.Text = "5"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(15, 209)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(70, 14)
        Me.Label93.TabIndex = 151
        Me.Label93.Text = "姓名字段:"
        '
        'txtJLZD
        '
        Me.txtJLZD.Location = New System.Drawing.Point(91, 178)
        Me.txtJLZD.Name = "txtJLZD"
        Me.txtJLZD.Size = New System.Drawing.Size(156, 23)
        Me.txtJLZD.TabIndex = 150
        Me.txtJLZD.Text = "5"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(15, 183)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(70, 14)
        Me.Label94.TabIndex = 149
        Me.Label94.Text = "结论字段:"
        '
        'txtCOND
        '
        Me.txtCOND.Location = New System.Drawing.Point(91, 152)
        Me.txtCOND.Name = "txtCOND"
        Me.txtCOND.Size = New System.Drawing.Size(156, 23)
        Me.txtCOND.TabIndex = 148
        Me.txtCOND.Text = "5"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(15, 157)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(70, 14)
        Me.Label95.TabIndex = 147
        Me.Label95.Text = "執行條件:"
        '
        'txtKDZT
        '
        Me.txtKDZT.Location = New System.Drawing.Point(91, 100)
        Me.txtKDZT.Name = "txtKDZT"
        Me.txtKDZT.Size = New System.Drawing.Size(156, 23)
        Me.txtKDZT.TabIndex = 146
        Me.txtKDZT.Text = "已確認"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(15, 105)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(70, 14)
        Me.Label96.TabIndex = 145
        Me.Label96.Text = "肯定状态:"
        '
        'txtMRZT
        '
        Me.txtMRZT.Location = New System.Drawing.Point(91, 74)
        Me.txtMRZT.Name = "txtMRZT"
        Me.txtMRZT.Size = New System.Drawing.Size(156, 23)
        Me.txtMRZT.TabIndex = 144
        Me.txtMRZT.Text = "未確認"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(15, 79)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(70, 14)
        Me.Label97.TabIndex = 143
        Me.Label97.Text = "缺省状态:"
        '
        'txtCZMC
        '
        Me.txtCZMC.Location = New System.Drawing.Point(91, 48)
        Me.txtCZMC.Name = "txtCZMC"
        Me.txtCZMC.Size = New System.Drawing.Size(156, 23)
        Me.txtCZMC.TabIndex = 142
        Me.txtCZMC.Text = "確認"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(15, 53)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(70, 14)
        Me.Label98.TabIndex = 141
        Me.Label98.Text = "正操作名:"
        '
        'txtHJMC
        '
        Me.txtHJMC.Location = New System.Drawing.Point(91, 12)
        Me.txtHJMC.Name = "txtHJMC"
        Me.txtHJMC.Size = New System.Drawing.Size(156, 23)
        Me.txtHJMC.TabIndex = 140
        Me.txtHJMC.Text = "客戶確認"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(15, 17)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(70, 14)
        Me.Label99.TabIndex = 139
        Me.Label99.Text = "環節名稱:"
        '
        'tab2
        '
        Me.tab2.Controls.Add(Me.Button15)
        Me.tab2.Controls.Add(Me.TextBox69)
        Me.tab2.Controls.Add(Me.Label71)
        Me.tab2.Controls.Add(Me.Button19)
        Me.tab2.Controls.Add(Me.Button16)
        Me.tab2.Controls.Add(Me.Button17)
        Me.tab2.Controls.Add(Me.Button18)
        Me.tab2.Controls.Add(Me.Button13)
        Me.tab2.Controls.Add(Me.Button14)
        Me.tab2.Controls.Add(Me.lvCXUser)
        Me.tab2.Controls.Add(Me.Panel1)
        Me.tab2.Location = New System.Drawing.Point(4, 33)
        Me.tab2.Name = "tab2"
        Me.tab2.Padding = New System.Windows.Forms.Padding(3)
        Me.tab2.Size = New System.Drawing.Size(794, 421)
        Me.tab2.TabIndex = 1
        Me.tab2.Text = "常用查詢"
        Me.tab2.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Enabled = False
        Me.Button15.Location = New System.Drawing.Point(648, 223)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(72, 23)
        Me.Button15.TabIndex = 129
        Me.Button15.Text = "更新文本"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'TextBox69
        '
        Me.TextBox69.Location = New System.Drawing.Point(652, 319)
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Size = New System.Drawing.Size(70, 23)
        Me.TextBox69.TabIndex = 128
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(650, 302)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(70, 14)
        Me.Label71.TabIndex = 127
        Me.Label71.Text = "工號姓名:"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(648, 194)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(72, 23)
        Me.Button19.TabIndex = 115
        Me.Button19.Text = "修改文本"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(648, 92)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(72, 23)
        Me.Button16.TabIndex = 114
        Me.Button16.Text = "刪除選中"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(648, 63)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(72, 23)
        Me.Button17.TabIndex = 113
        Me.Button17.Text = "清空"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(648, 34)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(72, 23)
        Me.Button18.TabIndex = 112
        Me.Button18.Text = "新建查詢"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(648, 381)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(72, 23)
        Me.Button13.TabIndex = 111
        Me.Button13.Text = "刪除選中"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(648, 352)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(72, 23)
        Me.Button14.TabIndex = 110
        Me.Button14.Text = "清空"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'lvCXUser
        '
        Me.lvCXUser.CheckBoxes = True
        Me.lvCXUser.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvCXUser.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lvCXUser.ForeColor = System.Drawing.Color.Blue
        Me.lvCXUser.FullRowSelect = True
        Me.lvCXUser.GridLines = True
        Me.lvCXUser.Location = New System.Drawing.Point(20, 272)
        Me.lvCXUser.Name = "lvCXUser"
        Me.lvCXUser.Size = New System.Drawing.Size(622, 143)
        Me.lvCXUser.TabIndex = 26
        Me.lvCXUser.UseCompatibleStateImageBehavior = False
        Me.lvCXUser.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "选"
        Me.ColumnHeader1.Width = 45
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "工号"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "姓名"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "逻辑符"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "组标志"
        Me.ColumnHeader5.Width = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lvData)
        Me.Panel1.Controls.Add(Me.txtCon)
        Me.Panel1.Location = New System.Drawing.Point(20, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(622, 250)
        Me.Panel1.TabIndex = 25
        '
        'lvData
        '
        Me.lvData.CheckBoxes = True
        Me.lvData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colXH, Me.colDesc, Me.colExp, Me.colLogic, Me.colGroup})
        Me.lvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvData.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lvData.ForeColor = System.Drawing.Color.Blue
        Me.lvData.FullRowSelect = True
        Me.lvData.GridLines = True
        Me.lvData.HideSelection = False
        Me.lvData.Location = New System.Drawing.Point(0, 0)
        Me.lvData.MultiSelect = False
        Me.lvData.Name = "lvData"
        Me.lvData.Size = New System.Drawing.Size(622, 179)
        Me.lvData.TabIndex = 25
        Me.lvData.UseCompatibleStateImageBehavior = False
        Me.lvData.View = System.Windows.Forms.View.Details
        '
        'colXH
        '
        Me.colXH.Text = "选"
        Me.colXH.Width = 45
        '
        'colDesc
        '
        Me.colDesc.Text = "查询列表"
        Me.colDesc.Width = 448
        '
        'colExp
        '
        Me.colExp.Text = "表达式"
        Me.colExp.Width = 0
        '
        'colLogic
        '
        Me.colLogic.Text = "逻辑符"
        Me.colLogic.Width = 0
        '
        'colGroup
        '
        Me.colGroup.Text = "组标志"
        Me.colGroup.Width = 0
        '
        'txtCon
        '
        Me.txtCon.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtCon.ForeColor = System.Drawing.Color.Blue
        Me.txtCon.Location = New System.Drawing.Point(0, 179)
        Me.txtCon.Multiline = True
        Me.txtCon.Name = "txtCon"
        Me.txtCon.Size = New System.Drawing.Size(622, 71)
        Me.txtCon.TabIndex = 24
        Me.txtCon.Visible = False
        '
        'tab3
        '
        Me.tab3.Controls.Add(Me.Button26)
        Me.tab3.Controls.Add(Me.TextBox68)
        Me.tab3.Controls.Add(Me.Label70)
        Me.tab3.Controls.Add(Me.Button20)
        Me.tab3.Controls.Add(Me.Button21)
        Me.tab3.Controls.Add(Me.Button22)
        Me.tab3.Controls.Add(Me.Button23)
        Me.tab3.Controls.Add(Me.Button24)
        Me.tab3.Controls.Add(Me.Button25)
        Me.tab3.Controls.Add(Me.ListView5)
        Me.tab3.Controls.Add(Me.Panel2)
        Me.tab3.Location = New System.Drawing.Point(4, 33)
        Me.tab3.Name = "tab3"
        Me.tab3.Padding = New System.Windows.Forms.Padding(3)
        Me.tab3.Size = New System.Drawing.Size(794, 421)
        Me.tab3.TabIndex = 2
        Me.tab3.Text = "限制查詢"
        Me.tab3.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Enabled = False
        Me.Button26.Location = New System.Drawing.Point(648, 219)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(72, 23)
        Me.Button26.TabIndex = 130
        Me.Button26.Text = "更新文本"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'TextBox68
        '
        Me.TextBox68.Enabled = False
        Me.TextBox68.Location = New System.Drawing.Point(647, 319)
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Size = New System.Drawing.Size(70, 23)
        Me.TextBox68.TabIndex = 128
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Enabled = False
        Me.Label70.Location = New System.Drawing.Point(645, 302)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(70, 14)
        Me.Label70.TabIndex = 127
        Me.Label70.Text = "工號姓名:"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(648, 190)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(72, 23)
        Me.Button20.TabIndex = 124
        Me.Button20.Text = "修改文本"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Enabled = False
        Me.Button21.Location = New System.Drawing.Point(648, 92)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(72, 23)
        Me.Button21.TabIndex = 123
        Me.Button21.Text = "刪除選中"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(648, 63)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(72, 23)
        Me.Button22.TabIndex = 122
        Me.Button22.Text = "清空"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(648, 34)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(72, 23)
        Me.Button23.TabIndex = 121
        Me.Button23.Text = "添加限制"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Enabled = False
        Me.Button24.Location = New System.Drawing.Point(648, 381)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(72, 23)
        Me.Button24.TabIndex = 120
        Me.Button24.Text = "刪除選中"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(648, 352)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(72, 23)
        Me.Button25.TabIndex = 119
        Me.Button25.Text = "清空"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'ListView5
        '
        Me.ListView5.CheckBoxes = True
        Me.ListView5.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView5.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.ListView5.ForeColor = System.Drawing.Color.Blue
        Me.ListView5.FullRowSelect = True
        Me.ListView5.GridLines = True
        Me.ListView5.Location = New System.Drawing.Point(20, 267)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(622, 148)
        Me.ListView5.TabIndex = 117
        Me.ListView5.UseCompatibleStateImageBehavior = False
        Me.ListView5.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "选"
        Me.ColumnHeader6.Width = 45
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "工号"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 100
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "姓名"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "逻辑符"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "组标志"
        Me.ColumnHeader10.Width = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lvLimit1)
        Me.Panel2.Controls.Add(Me.TextBox65)
        Me.Panel2.Location = New System.Drawing.Point(20, 16)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(622, 245)
        Me.Panel2.TabIndex = 116
        '
        'lvLimit1
        '
        Me.lvLimit1.CheckBoxes = True
        Me.lvLimit1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.lvLimit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvLimit1.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lvLimit1.ForeColor = System.Drawing.Color.Blue
        Me.lvLimit1.FullRowSelect = True
        Me.lvLimit1.GridLines = True
        Me.lvLimit1.HideSelection = False
        Me.lvLimit1.Location = New System.Drawing.Point(0, 0)
        Me.lvLimit1.MultiSelect = False
        Me.lvLimit1.Name = "lvLimit1"
        Me.lvLimit1.Size = New System.Drawing.Size(622, 174)
        Me.lvLimit1.TabIndex = 25
        Me.lvLimit1.UseCompatibleStateImageBehavior = False
        Me.lvLimit1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "选"
        Me.ColumnHeader11.Width = 45
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "查询列表"
        Me.ColumnHeader12.Width = 450
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "表达式"
        Me.ColumnHeader13.Width = 0
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "逻辑符"
        Me.ColumnHeader14.Width = 0
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "组标志"
        Me.ColumnHeader15.Width = 0
        '
        'TextBox65
        '
        Me.TextBox65.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextBox65.ForeColor = System.Drawing.Color.Blue
        Me.TextBox65.Location = New System.Drawing.Point(0, 174)
        Me.TextBox65.Multiline = True
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Size = New System.Drawing.Size(622, 71)
        Me.TextBox65.TabIndex = 24
        Me.TextBox65.Visible = False
        '
        'tab4
        '
        Me.tab4.Controls.Add(Me.Button34)
        Me.tab4.Controls.Add(Me.TextBox67)
        Me.tab4.Controls.Add(Me.Label69)
        Me.tab4.Controls.Add(Me.Button27)
        Me.tab4.Controls.Add(Me.Button28)
        Me.tab4.Controls.Add(Me.Button29)
        Me.tab4.Controls.Add(Me.Button30)
        Me.tab4.Controls.Add(Me.Button31)
        Me.tab4.Controls.Add(Me.Button32)
        Me.tab4.Controls.Add(Me.ListView7)
        Me.tab4.Controls.Add(Me.Panel3)
        Me.tab4.Location = New System.Drawing.Point(4, 33)
        Me.tab4.Name = "tab4"
        Me.tab4.Padding = New System.Windows.Forms.Padding(3)
        Me.tab4.Size = New System.Drawing.Size(794, 421)
        Me.tab4.TabIndex = 3
        Me.tab4.Text = "首頁顯示"
        Me.tab4.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Enabled = False
        Me.Button34.Location = New System.Drawing.Point(648, 217)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(72, 23)
        Me.Button34.TabIndex = 130
        Me.Button34.Text = "更新文本"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'TextBox67
        '
        Me.TextBox67.Location = New System.Drawing.Point(647, 319)
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Size = New System.Drawing.Size(70, 23)
        Me.TextBox67.TabIndex = 126
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(645, 302)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(70, 14)
        Me.Label69.TabIndex = 125
        Me.Label69.Text = "工號姓名:"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(648, 188)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(72, 23)
        Me.Button27.TabIndex = 124
        Me.Button27.Text = "修改文本"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(648, 92)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(72, 23)
        Me.Button28.TabIndex = 123
        Me.Button28.Text = "刪除選中"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(648, 63)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(72, 23)
        Me.Button29.TabIndex = 122
        Me.Button29.Text = "清空"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(648, 34)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(72, 23)
        Me.Button30.TabIndex = 121
        Me.Button30.Text = "增加查詢"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(648, 381)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(72, 23)
        Me.Button31.TabIndex = 120
        Me.Button31.Text = "刪除選中"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(648, 352)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(72, 23)
        Me.Button32.TabIndex = 119
        Me.Button32.Text = "清空"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'ListView7
        '
        Me.ListView7.CheckBoxes = True
        Me.ListView7.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20})
        Me.ListView7.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.ListView7.ForeColor = System.Drawing.Color.Blue
        Me.ListView7.FullRowSelect = True
        Me.ListView7.GridLines = True
        Me.ListView7.HideSelection = False
        Me.ListView7.Location = New System.Drawing.Point(20, 270)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(622, 145)
        Me.ListView7.TabIndex = 117
        Me.ListView7.UseCompatibleStateImageBehavior = False
        Me.ListView7.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "选"
        Me.ColumnHeader16.Width = 45
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "工号"
        Me.ColumnHeader17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader17.Width = 100
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "姓名"
        Me.ColumnHeader18.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader18.Width = 150
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "逻辑符"
        Me.ColumnHeader19.Width = 0
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "组标志"
        Me.ColumnHeader20.Width = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lvShow)
        Me.Panel3.Controls.Add(Me.TextBox66)
        Me.Panel3.Location = New System.Drawing.Point(20, 16)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(622, 248)
        Me.Panel3.TabIndex = 116
        '
        'lvShow
        '
        Me.lvShow.CheckBoxes = True
        Me.lvShow.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25})
        Me.lvShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvShow.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lvShow.ForeColor = System.Drawing.Color.Blue
        Me.lvShow.FullRowSelect = True
        Me.lvShow.GridLines = True
        Me.lvShow.HideSelection = False
        Me.lvShow.Location = New System.Drawing.Point(0, 0)
        Me.lvShow.Name = "lvShow"
        Me.lvShow.Size = New System.Drawing.Size(622, 177)
        Me.lvShow.TabIndex = 25
        Me.lvShow.UseCompatibleStateImageBehavior = False
        Me.lvShow.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "选"
        Me.ColumnHeader21.Width = 45
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "查询列表"
        Me.ColumnHeader22.Width = 450
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "表达式"
        Me.ColumnHeader23.Width = 0
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "逻辑符"
        Me.ColumnHeader24.Width = 0
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "组标志"
        Me.ColumnHeader25.Width = 0
        '
        'TextBox66
        '
        Me.TextBox66.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextBox66.ForeColor = System.Drawing.Color.Blue
        Me.TextBox66.Location = New System.Drawing.Point(0, 177)
        Me.TextBox66.Multiline = True
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Size = New System.Drawing.Size(622, 71)
        Me.TextBox66.TabIndex = 24
        Me.TextBox66.Visible = False
        '
        'tab5
        '
        Me.tab5.Controls.Add(Me.chkISFLOW)
        Me.tab5.Controls.Add(Me.GroupBox1)
        Me.tab5.Controls.Add(Me.cmbCheck)
        Me.tab5.Controls.Add(Me.Label80)
        Me.tab5.Controls.Add(Me.txtDays)
        Me.tab5.Controls.Add(Me.Label55)
        Me.tab5.Controls.Add(Me.Button33)
        Me.tab5.Controls.Add(Me.CheckBox1)
        Me.tab5.Controls.Add(Me.chkModBH)
        Me.tab5.ForeColor = System.Drawing.Color.Black
        Me.tab5.Location = New System.Drawing.Point(4, 33)
        Me.tab5.Name = "tab5"
        Me.tab5.Padding = New System.Windows.Forms.Padding(3)
        Me.tab5.Size = New System.Drawing.Size(794, 421)
        Me.tab5.TabIndex = 4
        Me.tab5.Text = "其它屬性"
        Me.tab5.UseVisualStyleBackColor = True
        '
        'chkISFLOW
        '
        Me.chkISFLOW.AutoSize = True
        Me.chkISFLOW.Location = New System.Drawing.Point(26, 92)
        Me.chkISFLOW.Name = "chkISFLOW"
        Me.chkISFLOW.Size = New System.Drawing.Size(96, 16)
        Me.chkISFLOW.TabIndex = 128
        Me.chkISFLOW.Text = "启用审批流程"
        Me.chkISFLOW.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label119)
        Me.GroupBox1.Controls.Add(Me.Label118)
        Me.GroupBox1.Controls.Add(Me.cmbHJGX5)
        Me.GroupBox1.Controls.Add(Me.cmbHJFW5)
        Me.GroupBox1.Controls.Add(Me.Label117)
        Me.GroupBox1.Controls.Add(Me.cmbHJGX4)
        Me.GroupBox1.Controls.Add(Me.cmbHJFW4)
        Me.GroupBox1.Controls.Add(Me.Label116)
        Me.GroupBox1.Controls.Add(Me.cmbHJGX3)
        Me.GroupBox1.Controls.Add(Me.cmbHJFW3)
        Me.GroupBox1.Controls.Add(Me.Label115)
        Me.GroupBox1.Controls.Add(Me.cmbHJGX2)
        Me.GroupBox1.Controls.Add(Me.cmbHJFW2)
        Me.GroupBox1.Controls.Add(Me.Label114)
        Me.GroupBox1.Controls.Add(Me.Label113)
        Me.GroupBox1.Controls.Add(Me.Label112)
        Me.GroupBox1.Controls.Add(Me.Label111)
        Me.GroupBox1.Controls.Add(Me.Label110)
        Me.GroupBox1.Controls.Add(Me.Label109)
        Me.GroupBox1.Controls.Add(Me.cmbHJGX1)
        Me.GroupBox1.Controls.Add(Me.Label102)
        Me.GroupBox1.Controls.Add(Me.cmbHJFW1)
        Me.GroupBox1.Controls.Add(Me.Label104)
        Me.GroupBox1.Location = New System.Drawing.Point(26, 116)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(663, 213)
        Me.GroupBox1.TabIndex = 127
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "设置审批流程范围"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.ForeColor = System.Drawing.Color.Maroon
        Me.Label119.Location = New System.Drawing.Point(402, 169)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(252, 14)
        Me.Label119.TabIndex = 151
        Me.Label119.Text = "[限制查询]则只受此处审批范围的限制)"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.ForeColor = System.Drawing.Color.Maroon
        Me.Label118.Location = New System.Drawing.Point(402, 145)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(252, 14)
        Me.Label118.TabIndex = 150
        Me.Label118.Text = "[限制查询]的范围限制(若审批人未设置"
        '
        'cmbHJGX5
        '
        Me.cmbHJGX5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJGX5.FormattingEnabled = True
        Me.cmbHJGX5.Items.AddRange(New Object() {"并且", "或者"})
        Me.cmbHJGX5.Location = New System.Drawing.Point(100, 166)
        Me.cmbHJGX5.Name = "cmbHJGX5"
        Me.cmbHJGX5.Size = New System.Drawing.Size(57, 22)
        Me.cmbHJGX5.TabIndex = 149
        '
        'cmbHJFW5
        '
        Me.cmbHJFW5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJFW5.FormattingEnabled = True
        Me.cmbHJFW5.Items.AddRange(New Object() {"不作限定", "通过环节1", "通过环节2", "通过环节3", "通过环节4", "通过环节5"})
        Me.cmbHJFW5.Location = New System.Drawing.Point(156, 166)
        Me.cmbHJFW5.Name = "cmbHJFW5"
        Me.cmbHJFW5.Size = New System.Drawing.Size(237, 22)
        Me.cmbHJFW5.TabIndex = 148
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(21, 170)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(77, 14)
        Me.Label117.TabIndex = 147
        Me.Label117.Text = "处理环节5:"
        '
        'cmbHJGX4
        '
        Me.cmbHJGX4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJGX4.FormattingEnabled = True
        Me.cmbHJGX4.Items.AddRange(New Object() {"并且", "或者"})
        Me.cmbHJGX4.Location = New System.Drawing.Point(100, 139)
        Me.cmbHJGX4.Name = "cmbHJGX4"
        Me.cmbHJGX4.Size = New System.Drawing.Size(57, 22)
        Me.cmbHJGX4.TabIndex = 146
        '
        'cmbHJFW4
        '
        Me.cmbHJFW4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJFW4.FormattingEnabled = True
        Me.cmbHJFW4.Items.AddRange(New Object() {"不作限定", "通过环节1", "通过环节2", "通过环节3", "通过环节4", "通过环节5"})
        Me.cmbHJFW4.Location = New System.Drawing.Point(156, 139)
        Me.cmbHJFW4.Name = "cmbHJFW4"
        Me.cmbHJFW4.Size = New System.Drawing.Size(237, 22)
        Me.cmbHJFW4.TabIndex = 145
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(21, 143)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(77, 14)
        Me.Label116.TabIndex = 144
        Me.Label116.Text = "处理环节4:"
        '
        'cmbHJGX3
        '
        Me.cmbHJGX3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJGX3.FormattingEnabled = True
        Me.cmbHJGX3.Items.AddRange(New Object() {"并且", "或者"})
        Me.cmbHJGX3.Location = New System.Drawing.Point(100, 112)
        Me.cmbHJGX3.Name = "cmbHJGX3"
        Me.cmbHJGX3.Size = New System.Drawing.Size(57, 22)
        Me.cmbHJGX3.TabIndex = 143
        '
        'cmbHJFW3
        '
        Me.cmbHJFW3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJFW3.FormattingEnabled = True
        Me.cmbHJFW3.Items.AddRange(New Object() {"不作限定", "通过环节1", "通过环节2", "通过环节3", "通过环节4", "通过环节5"})
        Me.cmbHJFW3.Location = New System.Drawing.Point(156, 112)
        Me.cmbHJFW3.Name = "cmbHJFW3"
        Me.cmbHJFW3.Size = New System.Drawing.Size(237, 22)
        Me.cmbHJFW3.TabIndex = 142
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(21, 116)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(77, 14)
        Me.Label115.TabIndex = 141
        Me.Label115.Text = "处理环节3:"
        '
        'cmbHJGX2
        '
        Me.cmbHJGX2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJGX2.FormattingEnabled = True
        Me.cmbHJGX2.Items.AddRange(New Object() {"并且", "或者"})
        Me.cmbHJGX2.Location = New System.Drawing.Point(100, 85)
        Me.cmbHJGX2.Name = "cmbHJGX2"
        Me.cmbHJGX2.Size = New System.Drawing.Size(57, 22)
        Me.cmbHJGX2.TabIndex = 140
        '
        'cmbHJFW2
        '
        Me.cmbHJFW2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJFW2.FormattingEnabled = True
        Me.cmbHJFW2.Items.AddRange(New Object() {"不作限定", "通过环节1", "通过环节2", "通过环节3", "通过环节4", "通过环节5"})
        Me.cmbHJFW2.Location = New System.Drawing.Point(156, 85)
        Me.cmbHJFW2.Name = "cmbHJFW2"
        Me.cmbHJFW2.Size = New System.Drawing.Size(237, 22)
        Me.cmbHJFW2.TabIndex = 139
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(21, 89)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(77, 14)
        Me.Label114.TabIndex = 138
        Me.Label114.Text = "处理环节2:"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.ForeColor = System.Drawing.Color.Maroon
        Me.Label113.Location = New System.Drawing.Point(402, 122)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(245, 14)
        Me.Label113.TabIndex = 137
        Me.Label113.Text = "若选择[并且]即表示审批范围同时受到"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.ForeColor = System.Drawing.Color.Maroon
        Me.Label112.Location = New System.Drawing.Point(402, 101)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(168, 14)
        Me.Label112.TabIndex = 136
        Me.Label112.Text = "表示[是],[或者]表示[否]"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.ForeColor = System.Drawing.Color.Maroon
        Me.Label111.Location = New System.Drawing.Point(402, 80)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(217, 14)
        Me.Label111.TabIndex = 135
        Me.Label111.Text = "批人的[限制查询]范围内，[并且]"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.ForeColor = System.Drawing.Color.Maroon
        Me.Label110.Location = New System.Drawing.Point(396, 59)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(231, 14)
        Me.Label110.TabIndex = 134
        Me.Label110.Text = "[关系]表示选择的审批范围是否在审"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(102, 40)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(35, 14)
        Me.Label109.TabIndex = 133
        Me.Label109.Text = "关系"
        '
        'cmbHJGX1
        '
        Me.cmbHJGX1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJGX1.FormattingEnabled = True
        Me.cmbHJGX1.Items.AddRange(New Object() {"并且", "或者"})
        Me.cmbHJGX1.Location = New System.Drawing.Point(100, 57)
        Me.cmbHJGX1.Name = "cmbHJGX1"
        Me.cmbHJGX1.Size = New System.Drawing.Size(57, 22)
        Me.cmbHJGX1.TabIndex = 132
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(159, 40)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(91, 14)
        Me.Label102.TabIndex = 131
        Me.Label102.Text = "选择审批范围"
        '
        'cmbHJFW1
        '
        Me.cmbHJFW1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHJFW1.FormattingEnabled = True
        Me.cmbHJFW1.Items.AddRange(New Object() {"不作限定", "通过环节1", "通过环节2", "通过环节3", "通过环节4", "通过环节5"})
        Me.cmbHJFW1.Location = New System.Drawing.Point(156, 57)
        Me.cmbHJFW1.Name = "cmbHJFW1"
        Me.cmbHJFW1.Size = New System.Drawing.Size(237, 22)
        Me.cmbHJFW1.TabIndex = 130
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(21, 61)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(77, 14)
        Me.Label104.TabIndex = 129
        Me.Label104.Text = "处理环节1:"
        '
        'cmbCheck
        '
        Me.cmbCheck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCheck.FormattingEnabled = True
        Me.cmbCheck.Items.AddRange(New Object() {"不作限定", "通过环节1", "通过环节2", "通过环节3", "通过环节4", "通过环节5"})
        Me.cmbCheck.Location = New System.Drawing.Point(375, 54)
        Me.cmbCheck.Name = "cmbCheck"
        Me.cmbCheck.Size = New System.Drawing.Size(115, 22)
        Me.cmbCheck.TabIndex = 126
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(259, 60)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(112, 14)
        Me.Label80.TabIndex = 125
        Me.Label80.Text = "打印前需要经过:"
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(375, 26)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(115, 23)
        Me.txtDays.TabIndex = 124
        Me.txtDays.Text = "0"
        Me.txtDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(259, 32)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(112, 14)
        Me.Label55.TabIndex = 123
        Me.Label55.Text = "默认显示多少天:"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(26, 354)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(72, 23)
        Me.Button33.TabIndex = 122
        Me.Button33.Text = "更新设定"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(26, 56)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(144, 16)
        Me.CheckBox1.TabIndex = 11
        Me.CheckBox1.Text = "使用系統自動產生編號"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'chkModBH
        '
        Me.chkModBH.AutoSize = True
        Me.chkModBH.Location = New System.Drawing.Point(26, 23)
        Me.chkModBH.Name = "chkModBH"
        Me.chkModBH.Size = New System.Drawing.Size(144, 16)
        Me.chkModBH.TabIndex = 10
        Me.chkModBH.Text = "允許用戶手動修改編號"
        Me.chkModBH.UseVisualStyleBackColor = True
        '
        'tab6
        '
        Me.tab6.Controls.Add(Me.pnlArea)
        Me.tab6.Controls.Add(Me.pnlT)
        Me.tab6.Location = New System.Drawing.Point(4, 33)
        Me.tab6.Name = "tab6"
        Me.tab6.Padding = New System.Windows.Forms.Padding(3)
        Me.tab6.Size = New System.Drawing.Size(794, 421)
        Me.tab6.TabIndex = 5
        Me.tab6.Text = "通知与短信设置"
        Me.tab6.UseVisualStyleBackColor = True
        '
        'pnlArea
        '
        Me.pnlArea.Controls.Add(Me.pnlLeft1)
        Me.pnlArea.Controls.Add(Me.pnlEMP)
        Me.pnlArea.Controls.Add(Me.pnlRight)
        Me.pnlArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlArea.Location = New System.Drawing.Point(3, 34)
        Me.pnlArea.Name = "pnlArea"
        Me.pnlArea.Size = New System.Drawing.Size(788, 384)
        Me.pnlArea.TabIndex = 1
        '
        'pnlLeft1
        '
        Me.pnlLeft1.Controls.Add(Me.dgvSMS)
        Me.pnlLeft1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLeft1.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft1.Name = "pnlLeft1"
        Me.pnlLeft1.Size = New System.Drawing.Size(429, 384)
        Me.pnlLeft1.TabIndex = 1
        '
        'dgvSMS
        '
        Me.dgvSMS.AllowUserToAddRows = False
        Me.dgvSMS.AllowUserToDeleteRows = False
        Me.dgvSMS.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvSMS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvSMS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSMS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSMS.Location = New System.Drawing.Point(0, 0)
        Me.dgvSMS.Name = "dgvSMS"
        Me.dgvSMS.RowTemplate.Height = 23
        Me.dgvSMS.Size = New System.Drawing.Size(429, 384)
        Me.dgvSMS.TabIndex = 121
        '
        'pnlEMP
        '
        Me.pnlEMP.Controls.Add(Me.dgvEMP)
        Me.pnlEMP.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlEMP.Location = New System.Drawing.Point(429, 0)
        Me.pnlEMP.Name = "pnlEMP"
        Me.pnlEMP.Size = New System.Drawing.Size(250, 384)
        Me.pnlEMP.TabIndex = 5
        '
        'dgvEMP
        '
        Me.dgvEMP.AllowUserToAddRows = False
        Me.dgvEMP.AllowUserToOrderColumns = True
        Me.dgvEMP.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgvEMP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgvEMP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvEMP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvEMP.Location = New System.Drawing.Point(0, 0)
        Me.dgvEMP.Name = "dgvEMP"
        Me.dgvEMP.RowTemplate.Height = 23
        Me.dgvEMP.Size = New System.Drawing.Size(250, 384)
        Me.dgvEMP.TabIndex = 123
        '
        'pnlRight
        '
        Me.pnlRight.Controls.Add(Me.btnSav6)
        Me.pnlRight.Controls.Add(Me.btnCLSUSER)
        Me.pnlRight.Controls.Add(Me.btnDELUSER)
        Me.pnlRight.Controls.Add(Me.btnADDUSER)
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(679, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(109, 384)
        Me.pnlRight.TabIndex = 4
        '
        'btnSav6
        '
        Me.btnSav6.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnSav6.Location = New System.Drawing.Point(15, 305)
        Me.btnSav6.Name = "btnSav6"
        Me.btnSav6.Size = New System.Drawing.Size(75, 57)
        Me.btnSav6.TabIndex = 3
        Me.btnSav6.Text = "更新设置"
        Me.btnSav6.UseVisualStyleBackColor = True
        '
        'btnCLSUSER
        '
        Me.btnCLSUSER.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnCLSUSER.Location = New System.Drawing.Point(15, 138)
        Me.btnCLSUSER.Name = "btnCLSUSER"
        Me.btnCLSUSER.Size = New System.Drawing.Size(75, 57)
        Me.btnCLSUSER.TabIndex = 2
        Me.btnCLSUSER.Text = "清空用户"
        Me.btnCLSUSER.UseVisualStyleBackColor = True
        Me.btnCLSUSER.Visible = False
        '
        'btnDELUSER
        '
        Me.btnDELUSER.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnDELUSER.Location = New System.Drawing.Point(15, 79)
        Me.btnDELUSER.Name = "btnDELUSER"
        Me.btnDELUSER.Size = New System.Drawing.Size(75, 57)
        Me.btnDELUSER.TabIndex = 1
        Me.btnDELUSER.Text = "删除用户"
        Me.btnDELUSER.UseVisualStyleBackColor = True
        '
        'btnADDUSER
        '
        Me.btnADDUSER.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnADDUSER.Location = New System.Drawing.Point(15, 19)
        Me.btnADDUSER.Name = "btnADDUSER"
        Me.btnADDUSER.Size = New System.Drawing.Size(75, 57)
        Me.btnADDUSER.TabIndex = 0
        Me.btnADDUSER.Text = "新增用户"
        Me.btnADDUSER.UseVisualStyleBackColor = True
        '
        'pnlT
        '
        Me.pnlT.Controls.Add(Me.Label101)
        Me.pnlT.Controls.Add(Me.Label100)
        Me.pnlT.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlT.Location = New System.Drawing.Point(3, 3)
        Me.pnlT.Name = "pnlT"
        Me.pnlT.Size = New System.Drawing.Size(788, 31)
        Me.pnlT.TabIndex = 0
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(438, 9)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(105, 14)
        Me.Label101.TabIndex = 1
        Me.Label101.Text = "接收用户列表："
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(7, 9)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(119, 14)
        Me.Label100.TabIndex = 0
        Me.Label100.Text = "通知与短信列表："
        '
        'ListView6
        '
        Me.ListView6.CheckBoxes = True
        Me.ListView6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView6.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.ListView6.ForeColor = System.Drawing.Color.Blue
        Me.ListView6.GridLines = True
        Me.ListView6.Location = New System.Drawing.Point(0, 0)
        Me.ListView6.Name = "ListView6"
        Me.ListView6.Size = New System.Drawing.Size(622, 204)
        Me.ListView6.TabIndex = 25
        Me.ListView6.UseCompatibleStateImageBehavior = False
        Me.ListView6.View = System.Windows.Forms.View.Details
        '
        'lvLimit
        '
        Me.lvLimit.CheckBoxes = True
        Me.lvLimit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvLimit.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.lvLimit.ForeColor = System.Drawing.Color.Blue
        Me.lvLimit.GridLines = True
        Me.lvLimit.Location = New System.Drawing.Point(0, 0)
        Me.lvLimit.Name = "lvLimit"
        Me.lvLimit.Size = New System.Drawing.Size(622, 204)
        Me.lvLimit.TabIndex = 25
        Me.lvLimit.UseCompatibleStateImageBehavior = False
        Me.lvLimit.View = System.Windows.Forms.View.Details
        '
        'ListView8
        '
        Me.ListView8.CheckBoxes = True
        Me.ListView8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView8.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.ListView8.ForeColor = System.Drawing.Color.Blue
        Me.ListView8.GridLines = True
        Me.ListView8.Location = New System.Drawing.Point(0, 0)
        Me.ListView8.Name = "ListView8"
        Me.ListView8.Size = New System.Drawing.Size(622, 204)
        Me.ListView8.TabIndex = 25
        Me.ListView8.UseCompatibleStateImageBehavior = False
        Me.ListView8.View = System.Windows.Forms.View.Details
        '
        'adtMain
        '
        Me.adtMain.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtMain.SelectCommand = Me.OleDbCommand1
        Me.adtMain.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtMain.UpdateCommand = Me.OleDbCommand10
        '
        'OleDbCommand1
        '
        Me.OleDbCommand1.CommandText = "select * from tbsyssms where 1=2"
        Me.OleDbCommand1.CommandTimeout = 0
        '
        'OleDbCommand10
        '
        Me.OleDbCommand10.CommandText = "UPDATE TBSYSSMS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET FLAG = ?, XTFLAG = ?, SJFLAG = ?, TITLE = ?, ISGB = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (SYSBH = ?)"
        Me.OleDbCommand10.CommandTimeout = 0
        Me.OleDbCommand10.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("FLAG", SqlOleDb.OleDbType.[Boolean], 1, "FLAG"), New SqlOleDb.OleDbParameter("XTFLAG", SqlOleDb.OleDbType.[Boolean], 1, "XTFLAG"), New SqlOleDb.OleDbParameter("SJFLAG", SqlOleDb.OleDbType.[Boolean], 1, "SJFLAG"), New SqlOleDb.OleDbParameter("TITLE", SqlOleDb.OleDbType.LongVarWChar, 50, "TITLE"), New SqlOleDb.OleDbParameter("ISGB", SqlOleDb.OleDbType.[Boolean], 1, "ISGB"), New SqlOleDb.OleDbParameter("Original_SYSBH", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SYSBH", System.Data.DataRowVersion.Original, Nothing)})
        '
        'adtEMP
        '
        Me.adtEMP.DeleteCommand = Me.OleDbCommand2
        Me.adtEMP.FillLoadOption = System.Data.LoadOption.OverwriteChanges
        Me.adtEMP.InsertCommand = Me.OleDbCommand3
        Me.adtEMP.SelectCommand = Me.OleDbCommand4
        Me.adtEMP.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "TBSYSTYP", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("BH", "BH"), New System.Data.Common.DataColumnMapping("KIND", "KIND"), New System.Data.Common.DataColumnMapping("VAL", "VAL"), New System.Data.Common.DataColumnMapping("MEMO", "MEMO")})})
        Me.adtEMP.UpdateCommand = Me.OleDbCommand5
        '
        'OleDbCommand2
        '
        Me.OleDbCommand2.CommandText = "DELETE FROM TBSYSSMSD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (ITEMID = ?)"
        Me.OleDbCommand2.CommandTimeout = 0
        Me.OleDbCommand2.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbCommand3
        '
        Me.OleDbCommand3.CommandText = "INSERT INTO TBSYSSMSD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "      (BH, EMPID, EMPNAM, EMPNO, DEPT, DEPTID, SJH, ALLOW)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VALUES (?,?,?,?,?,?,?,?)"
        Me.OleDbCommand3.CommandTimeout = 0
        Me.OleDbCommand3.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("BH", SqlOleDb.OleDbType.BigInt, 8, "BH"), New SqlOleDb.OleDbParameter("EMPID", SqlOleDb.OleDbType.BigInt, 8, "EMPID"), New SqlOleDb.OleDbParameter("EMPNAM", SqlOleDb.OleDbType.LongVarWChar, 20, "EMPNAM"), New SqlOleDb.OleDbParameter("EMPNO", SqlOleDb.OleDbType.LongVarWChar, 20, "EMPNO"), New SqlOleDb.OleDbParameter("DEPT", SqlOleDb.OleDbType.LongVarWChar, 20, "DEPT"), New SqlOleDb.OleDbParameter("DEPTID", SqlOleDb.OleDbType.BigInt, 8, "DEPTID"), New SqlOleDb.OleDbParameter("SJH", SqlOleDb.OleDbType.VarChar, 11, "SJH"), New SqlOleDb.OleDbParameter("ALLOW", SqlOleDb.OleDbType.[Boolean], 1, "ALLOW")})
        '
        'OleDbCommand4
        '
        Me.OleDbCommand4.CommandText = "select * from tbsyssmsd where 1=2"
        Me.OleDbCommand4.CommandTimeout = 0
        '
        'OleDbCommand5
        '
        Me.OleDbCommand5.CommandText = "UPDATE TBSYSSMSD" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SET ALLOW = ?, SJH = ?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "WHERE (ITEMID = ?)"
        Me.OleDbCommand5.CommandTimeout = 0
        Me.OleDbCommand5.Parameters.AddRange(New SqlOleDb.OleDbParameter() {New SqlOleDb.OleDbParameter("ALLOW", SqlOleDb.OleDbType.[Boolean], 1, "ALLOW"), New SqlOleDb.OleDbParameter("SJH", SqlOleDb.OleDbType.VarChar, 11, "SJH"), New SqlOleDb.OleDbParameter("Original_ITEMID", SqlOleDb.OleDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ITEMID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'ufrmSX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(815, 482)
        Me.Controls.Add(Me.tcMain)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmSX"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "[模块設置]"
        Me.tcMain.ResumeLayout(False)
        Me.tab1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.tab2.ResumeLayout(False)
        Me.tab2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tab3.ResumeLayout(False)
        Me.tab3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tab4.ResumeLayout(False)
        Me.tab4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tab5.ResumeLayout(False)
        Me.tab5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tab6.ResumeLayout(False)
        Me.pnlArea.ResumeLayout(False)
        Me.pnlLeft1.ResumeLayout(False)
        CType(Me.dgvSMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEMP.ResumeLayout(False)
        CType(Me.dgvEMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        Me.pnlT.ResumeLayout(False)
        Me.pnlT.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
