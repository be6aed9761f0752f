<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmShowsel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmShowsel))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.btnD = New System.Windows.Forms.Button()
        Me.btnS = New System.Windows.Forms.Button()
        Me.cmbFind = New System.Windows.Forms.ComboBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.lbFind = New System.Windows.Forms.Label()
        Me.pnlClient = New System.Windows.Forms.Panel()
        Me.dgvMain = New System.Windows.Forms.DataGridView()
        Me.DsMain = New System.Data.DataSet()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.pnlRadio = New System.Windows.Forms.Panel()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.rbS3 = New System.Windows.Forms.RadioButton()
        Me.rbS2 = New System.Windows.Forms.RadioButton()
        Me.rbS1 = New System.Windows.Forms.RadioButton()
        Me.btnCanc = New System.Windows.Forms.Button()
        Me.btnImp = New System.Windows.Forms.Button()
        Me.pnlTop.SuspendLayout()
        Me.pnlClient.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.pnlRadio.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.btnD)
        Me.pnlTop.Controls.Add(Me.btnS)
        Me.pnlTop.Controls.Add(Me.cmbFind)
        Me.pnlTop.Controls.Add(Me.btnFind)
        Me.pnlTop.Controls.Add(Me.txtKey)
        Me.pnlTop.Controls.Add(Me.lbFind)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(733, 38)
        Me.pnlTop.TabIndex = 0
        '
        'btnD
        '
        Me.btnD.Location = New System.Drawing.Point(614, 6)
        Me.btnD.Name = "btnD"
        Me.btnD.Size = New System.Drawing.Size(91, 26)
        Me.btnD.TabIndex = 8
        Me.btnD.Text = "撤消格式"
        Me.btnD.UseVisualStyleBackColor = True
        '
        'btnS
        '
        Me.btnS.Location = New System.Drawing.Point(517, 6)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(91, 26)
        Me.btnS.TabIndex = 7
        Me.btnS.Text = "格式设定"
        Me.btnS.UseVisualStyleBackColor = True
        '
        'cmbFind
        '
        Me.cmbFind.FormattingEnabled = True
        Me.cmbFind.Location = New System.Drawing.Point(12, 10)
        Me.cmbFind.Name = "cmbFind"
        Me.cmbFind.Size = New System.Drawing.Size(121, 22)
        Me.cmbFind.TabIndex = 6
        Me.cmbFind.Visible = False
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(402, 7)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(61, 26)
        Me.btnFind.TabIndex = 5
        Me.btnFind.Text = "过滤"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(250, 9)
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(146, 23)
        Me.txtKey.TabIndex = 4
        '
        'lbFind
        '
        Me.lbFind.AutoSize = True
        Me.lbFind.Location = New System.Drawing.Point(188, 13)
        Me.lbFind.Name = "lbFind"
        Me.lbFind.Size = New System.Drawing.Size(56, 14)
        Me.lbFind.TabIndex = 3
        Me.lbFind.Text = "查询字:"
        '
        'pnlClient
        '
        Me.pnlClient.Controls.Add(Me.dgvMain)
        Me.pnlClient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlClient.Location = New System.Drawing.Point(0, 38)
        Me.pnlClient.Name = "pnlClient"
        Me.pnlClient.Size = New System.Drawing.Size(733, 317)
        Me.pnlClient.TabIndex = 1
        '
        'dgvMain
        '
        Me.dgvMain.AllowUserToAddRows = False
        Me.dgvMain.AllowUserToDeleteRows = False
        Me.dgvMain.AutoGenerateColumns = False
        Me.dgvMain.BackgroundColor = System.Drawing.Color.White
        Me.dgvMain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.DataSource = Me.DsMain
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.GridColor = System.Drawing.Color.White
        Me.dgvMain.Location = New System.Drawing.Point(0, 0)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowTemplate.Height = 23
        Me.dgvMain.Size = New System.Drawing.Size(733, 317)
        Me.dgvMain.TabIndex = 120
        '
        'DsMain
        '
        Me.DsMain.DataSetName = "dsMain"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.pnlRadio)
        Me.pnlBottom.Controls.Add(Me.rbS3)
        Me.pnlBottom.Controls.Add(Me.rbS2)
        Me.pnlBottom.Controls.Add(Me.rbS1)
        Me.pnlBottom.Controls.Add(Me.btnCanc)
        Me.pnlBottom.Controls.Add(Me.btnImp)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 355)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(733, 36)
        Me.pnlBottom.TabIndex = 2
        '
        'pnlRadio
        '
        Me.pnlRadio.Controls.Add(Me.rb2)
        Me.pnlRadio.Controls.Add(Me.rb1)
        Me.pnlRadio.Location = New System.Drawing.Point(263, 3)
        Me.pnlRadio.Name = "pnlRadio"
        Me.pnlRadio.Size = New System.Drawing.Size(200, 30)
        Me.pnlRadio.TabIndex = 15
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(100, 7)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(53, 18)
        Me.rb2.TabIndex = 13
        Me.rb2.Text = "替代"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Checked = True
        Me.rb1.Location = New System.Drawing.Point(47, 7)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(53, 18)
        Me.rb1.TabIndex = 12
        Me.rb1.TabStop = True
        Me.rb1.Text = "累加"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rbS3
        '
        Me.rbS3.AutoSize = True
        Me.rbS3.Location = New System.Drawing.Point(144, 11)
        Me.rbS3.Name = "rbS3"
        Me.rbS3.Size = New System.Drawing.Size(53, 18)
        Me.rbS3.TabIndex = 14
        Me.rbS3.Tag = "0"
        Me.rbS3.Text = "反选"
        Me.rbS3.UseVisualStyleBackColor = True
        '
        'rbS2
        '
        Me.rbS2.AutoSize = True
        Me.rbS2.Location = New System.Drawing.Point(71, 11)
        Me.rbS2.Name = "rbS2"
        Me.rbS2.Size = New System.Drawing.Size(67, 18)
        Me.rbS2.TabIndex = 13
        Me.rbS2.Tag = "2"
        Me.rbS2.Text = "全不选"
        Me.rbS2.UseVisualStyleBackColor = True
        '
        'rbS1
        '
        Me.rbS1.AutoSize = True
        Me.rbS1.Checked = True
        Me.rbS1.Location = New System.Drawing.Point(12, 11)
        Me.rbS1.Name = "rbS1"
        Me.rbS1.Size = New System.Drawing.Size(53, 18)
        Me.rbS1.TabIndex = 12
        Me.rbS1.TabStop = True
        Me.rbS1.Tag = "1"
        Me.rbS1.Text = "全选"
        Me.rbS1.UseVisualStyleBackColor = True
        '
        'btnCanc
        '
        Me.btnCanc.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCanc.Location = New System.Drawing.Point(614, 6)
        Me.btnCanc.Name = "btnCanc"
        Me.btnCanc.Size = New System.Drawing.Size(91, 26)
        Me.btnCanc.TabIndex = 6
        Me.btnCanc.Text = "取消选择"
        Me.btnCanc.UseVisualStyleBackColor = True
        '
        'btnImp
        '
        Me.btnImp.Location = New System.Drawing.Point(517, 6)
        Me.btnImp.Name = "btnImp"
        Me.btnImp.Size = New System.Drawing.Size(91, 26)
        Me.btnImp.TabIndex = 5
        Me.btnImp.Text = "确认选择"
        Me.btnImp.UseVisualStyleBackColor = True
        '
        'ufrmShowsel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.CancelButton = Me.btnCanc
        Me.ClientSize = New System.Drawing.Size(733, 391)
        Me.Controls.Add(Me.pnlClient)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ufrmShowsel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "勾选需要的表格行"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlClient.ResumeLayout(False)
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlRadio.ResumeLayout(False)
        Me.pnlRadio.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlClient As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents lbFind As System.Windows.Forms.Label
    Friend WithEvents btnCanc As System.Windows.Forms.Button
    Friend WithEvents btnImp As System.Windows.Forms.Button
    Friend WithEvents cmbFind As System.Windows.Forms.ComboBox
    Protected Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents btnD As System.Windows.Forms.Button
    Friend WithEvents btnS As System.Windows.Forms.Button
    Friend WithEvents DsMain As System.Data.DataSet
    Friend WithEvents rbS3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbS2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbS1 As System.Windows.Forms.RadioButton
    Friend WithEvents pnlRadio As System.Windows.Forms.Panel
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
End Class
