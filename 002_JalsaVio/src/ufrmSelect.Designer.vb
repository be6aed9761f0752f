<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmSelect
    Inherits ufrmCommon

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmSelect))
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.lvList = New System.Windows.Forms.ListView
        Me.col1 = New System.Windows.Forms.ColumnHeader
        Me.col2 = New System.Windows.Forms.ColumnHeader
        Me.col3 = New System.Windows.Forms.ColumnHeader
        Me.btnImp = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtAuto = New System.Windows.Forms.TextBox
        Me.txtDef = New System.Windows.Forms.TextBox
        Me.txtSel = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Enabled = False
        Me.rb1.Location = New System.Drawing.Point(12, 12)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(109, 18)
        Me.rb1.TabIndex = 0
        Me.rb1.Text = "自动导入方式"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Enabled = False
        Me.rb2.Location = New System.Drawing.Point(12, 35)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(137, 18)
        Me.rb2.TabIndex = 1
        Me.rb2.Text = "从默认数据源导入"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Enabled = False
        Me.rb3.Location = New System.Drawing.Point(12, 58)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(151, 18)
        Me.rb3.TabIndex = 2
        Me.rb3.Text = "从下列数据源中选择"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'lvList
        '
        Me.lvList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col1, Me.col2, Me.col3})
        Me.lvList.FullRowSelect = True
        Me.lvList.GridLines = True
        Me.lvList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvList.HideSelection = False
        Me.lvList.Location = New System.Drawing.Point(28, 81)
        Me.lvList.MultiSelect = False
        Me.lvList.Name = "lvList"
        Me.lvList.Size = New System.Drawing.Size(279, 128)
        Me.lvList.TabIndex = 3
        Me.lvList.UseCompatibleStateImageBehavior = False
        Me.lvList.View = System.Windows.Forms.View.Details
        '
        'col1
        '
        Me.col1.Text = "数据源名称"
        Me.col1.Width = 250
        '
        'col2
        '
        Me.col2.Text = "stab"
        Me.col2.Width = 0
        '
        'col3
        '
        Me.col3.Text = "dtab"
        Me.col3.Width = 0
        '
        'btnImp
        '
        Me.btnImp.Location = New System.Drawing.Point(134, 217)
        Me.btnImp.Name = "btnImp"
        Me.btnImp.Size = New System.Drawing.Size(75, 23)
        Me.btnImp.TabIndex = 4
        Me.btnImp.Text = "下一步"
        Me.btnImp.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(212, 218)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtAuto
        '
        Me.txtAuto.Location = New System.Drawing.Point(171, 4)
        Me.txtAuto.Name = "txtAuto"
        Me.txtAuto.ReadOnly = True
        Me.txtAuto.Size = New System.Drawing.Size(140, 23)
        Me.txtAuto.TabIndex = 6
        '
        'txtDef
        '
        Me.txtDef.Location = New System.Drawing.Point(171, 29)
        Me.txtDef.Name = "txtDef"
        Me.txtDef.ReadOnly = True
        Me.txtDef.Size = New System.Drawing.Size(140, 23)
        Me.txtDef.TabIndex = 7
        '
        'txtSel
        '
        Me.txtSel.Location = New System.Drawing.Point(171, 54)
        Me.txtSel.Name = "txtSel"
        Me.txtSel.ReadOnly = True
        Me.txtSel.Size = New System.Drawing.Size(140, 23)
        Me.txtSel.TabIndex = 8
        '
        'ufrmSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(331, 245)
        Me.Controls.Add(Me.txtSel)
        Me.Controls.Add(Me.txtDef)
        Me.Controls.Add(Me.txtAuto)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnImp)
        Me.Controls.Add(Me.lvList)
        Me.Controls.Add(Me.rb3)
        Me.Controls.Add(Me.rb2)
        Me.Controls.Add(Me.rb1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ufrmSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选择导入方式"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents lvList As System.Windows.Forms.ListView
    Friend WithEvents col1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents col3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnImp As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtAuto As System.Windows.Forms.TextBox
    Friend WithEvents txtDef As System.Windows.Forms.TextBox
    Friend WithEvents txtSel As System.Windows.Forms.TextBox
End Class
