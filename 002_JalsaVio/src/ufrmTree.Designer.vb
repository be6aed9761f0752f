<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmTree
    Inherits JalsaVio.ufrmCommon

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmTree))
        Me.pnlToolBar = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lbID = New System.Windows.Forms.Label
        Me.lbPREVID = New System.Windows.Forms.Label
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.pnlclient = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNam = New System.Windows.Forms.TextBox
        Me.txtBH = New System.Windows.Forms.TextBox
        Me.txtSJ = New System.Windows.Forms.TextBox
        Me.tvData = New System.Windows.Forms.TreeView
        Me.img = New System.Windows.Forms.ImageList(Me.components)
        Me.cmsPop = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmi1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmi2 = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlToolBar.SuspendLayout()
        Me.pnlclient.SuspendLayout()
        Me.cmsPop.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlToolBar
        '
        Me.pnlToolBar.BackColor = System.Drawing.Color.Transparent
        Me.pnlToolBar.BackgroundImage = CType(resources.GetObject("pnlToolBar.BackgroundImage"), System.Drawing.Image)
        Me.pnlToolBar.Controls.Add(Me.Button2)
        Me.pnlToolBar.Controls.Add(Me.btnClose)
        Me.pnlToolBar.Controls.Add(Me.Button1)
        Me.pnlToolBar.Controls.Add(Me.btnAdd)
        Me.pnlToolBar.Controls.Add(Me.lbID)
        Me.pnlToolBar.Controls.Add(Me.lbPREVID)
        Me.pnlToolBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlToolBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlToolBar.Name = "pnlToolBar"
        Me.pnlToolBar.Size = New System.Drawing.Size(822, 59)
        Me.pnlToolBar.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(234, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(118, 57)
        Me.Button2.TabIndex = 5
        Me.Button2.TabStop = False
        Me.Button2.Text = "删除&D"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold)
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(351, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(150, 57)
        Me.btnClose.TabIndex = 4
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "关闭&Esc"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(117, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(118, 57)
        Me.Button1.TabIndex = 2
        Me.Button1.TabStop = False
        Me.Button1.Text = "存储&S"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(0, 1)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(118, 57)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "增加&C"
        Me.btnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'lbID
        '
        Me.lbID.AutoSize = True
        Me.lbID.Location = New System.Drawing.Point(442, 21)
        Me.lbID.Name = "lbID"
        Me.lbID.Size = New System.Drawing.Size(16, 16)
        Me.lbID.TabIndex = 1
        Me.lbID.Text = "0"
        Me.lbID.Visible = False
        '
        'lbPREVID
        '
        Me.lbPREVID.AutoSize = True
        Me.lbPREVID.Location = New System.Drawing.Point(422, 9)
        Me.lbPREVID.Name = "lbPREVID"
        Me.lbPREVID.Size = New System.Drawing.Size(16, 16)
        Me.lbPREVID.TabIndex = 2
        Me.lbPREVID.Text = "0"
        Me.lbPREVID.Visible = False
        '
        'pnlBottom
        '
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 483)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(822, 43)
        Me.pnlBottom.TabIndex = 3
        Me.pnlBottom.Visible = False
        '
        'pnlclient
        '
        Me.pnlclient.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlclient.Controls.Add(Me.Label10)
        Me.pnlclient.Controls.Add(Me.Label9)
        Me.pnlclient.Controls.Add(Me.Label8)
        Me.pnlclient.Controls.Add(Me.Label7)
        Me.pnlclient.Controls.Add(Me.Label5)
        Me.pnlclient.Controls.Add(Me.Label6)
        Me.pnlclient.Controls.Add(Me.Label3)
        Me.pnlclient.Controls.Add(Me.Label4)
        Me.pnlclient.Controls.Add(Me.Label2)
        Me.pnlclient.Controls.Add(Me.Label1)
        Me.pnlclient.Controls.Add(Me.txtNam)
        Me.pnlclient.Controls.Add(Me.txtBH)
        Me.pnlclient.Controls.Add(Me.txtSJ)
        Me.pnlclient.Controls.Add(Me.tvData)
        Me.pnlclient.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlclient.Location = New System.Drawing.Point(0, 59)
        Me.pnlclient.Name = "pnlclient"
        Me.pnlclient.Size = New System.Drawing.Size(822, 424)
        Me.pnlclient.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label10.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label10.Location = New System.Drawing.Point(360, 312)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(343, 14)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "3)在[本级名称]栏位输入后按回车键(或点[存储]按钮)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label9.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label9.Location = New System.Drawing.Point(360, 289)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(182, 14)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "2)在工具栏点击[增加]按钮;"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label8.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label8.Location = New System.Drawing.Point(360, 264)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(182, 14)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "1)在左侧点击选择参照节点;"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("宋体", 10.0!)
        Me.Label7.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label7.Location = New System.Drawing.Point(336, 236)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 14)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "操作方法:"
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(423, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(201, 1)
        Me.Label5.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(335, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "本级分类:"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(422, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 1)
        Me.Label3.TabIndex = 6
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(335, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 16)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "编    号:"
        Me.Label4.Visible = False
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(422, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(201, 1)
        Me.Label2.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(335, 112)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "上级分类:"
        '
        'txtNam
        '
        Me.txtNam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNam.Location = New System.Drawing.Point(431, 28)
        Me.txtNam.Name = "txtNam"
        Me.txtNam.Size = New System.Drawing.Size(185, 19)
        Me.txtNam.TabIndex = 0
        '
        'txtBH
        '
        Me.txtBH.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBH.Location = New System.Drawing.Point(431, 82)
        Me.txtBH.Name = "txtBH"
        Me.txtBH.Size = New System.Drawing.Size(185, 19)
        Me.txtBH.TabIndex = 0
        Me.txtBH.TabStop = False
        Me.txtBH.Visible = False
        '
        'txtSJ
        '
        Me.txtSJ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSJ.Location = New System.Drawing.Point(429, 109)
        Me.txtSJ.Name = "txtSJ"
        Me.txtSJ.ReadOnly = True
        Me.txtSJ.Size = New System.Drawing.Size(188, 19)
        Me.txtSJ.TabIndex = 9
        Me.txtSJ.TabStop = False
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvData.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.tvData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tvData.FullRowSelect = True
        Me.tvData.HideSelection = False
        Me.tvData.ImageIndex = 0
        Me.tvData.ImageList = Me.img
        Me.tvData.Indent = 30
        Me.tvData.ItemHeight = 30
        Me.tvData.Location = New System.Drawing.Point(0, 0)
        Me.tvData.Name = "tvData"
        Me.tvData.SelectedImageIndex = 0
        Me.tvData.ShowRootLines = False
        Me.tvData.Size = New System.Drawing.Size(233, 420)
        Me.tvData.TabIndex = 0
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
        'cmsPop
        '
        Me.cmsPop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi1, Me.tsmi2})
        Me.cmsPop.Name = "cmsPop"
        Me.cmsPop.Size = New System.Drawing.Size(119, 48)
        '
        'tsmi1
        '
        Me.tsmi1.Name = "tsmi1"
        Me.tsmi1.Size = New System.Drawing.Size(118, 22)
        Me.tsmi1.Text = "增加同级"
        '
        'tsmi2
        '
        Me.tsmi2.Name = "tsmi2"
        Me.tsmi2.Size = New System.Drawing.Size(118, 22)
        Me.tsmi2.Text = "增加下级"
        '
        'ufrmTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(822, 526)
        Me.Controls.Add(Me.pnlclient)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlToolBar)
        Me.Font = New System.Drawing.Font("宋体", 12.0!)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ufrmTree"
        Me.pnlToolBar.ResumeLayout(False)
        Me.pnlToolBar.PerformLayout()
        Me.pnlclient.ResumeLayout(False)
        Me.pnlclient.PerformLayout()
        Me.cmsPop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Protected Friend WithEvents btnClose As System.Windows.Forms.Button
    Protected Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Protected Friend WithEvents Label5 As System.Windows.Forms.Label
    Protected Friend WithEvents Label6 As System.Windows.Forms.Label
    Protected Friend WithEvents Label3 As System.Windows.Forms.Label
    Protected Friend WithEvents Label4 As System.Windows.Forms.Label
    Protected Friend WithEvents Label2 As System.Windows.Forms.Label
    Protected Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected Friend WithEvents lbPREVID As System.Windows.Forms.Label
    Protected Friend WithEvents lbID As System.Windows.Forms.Label
    Protected Friend WithEvents txtNam As System.Windows.Forms.TextBox
    Protected Friend WithEvents txtBH As System.Windows.Forms.TextBox
    Protected Friend WithEvents txtSJ As System.Windows.Forms.TextBox
    Protected Friend WithEvents pnlclient As System.Windows.Forms.Panel
    Protected Friend WithEvents cmsPop As System.Windows.Forms.ContextMenuStrip
    Protected Friend WithEvents tsmi1 As System.Windows.Forms.ToolStripMenuItem
    Protected Friend WithEvents tsmi2 As System.Windows.Forms.ToolStripMenuItem
    Protected Friend WithEvents img As System.Windows.Forms.ImageList
    Protected Friend WithEvents Button1 As System.Windows.Forms.Button
    Protected Friend WithEvents btnAdd As System.Windows.Forms.Button
    Protected Friend WithEvents Button2 As System.Windows.Forms.Button
    Protected Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
