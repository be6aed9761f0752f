<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmUsradv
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
        Me.pnlBtn = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSav = New System.Windows.Forms.Button
        Me.dgvTrant = New System.Windows.Forms.DataGridView
        Me.pnlBtn.SuspendLayout()
        CType(Me.dgvTrant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBtn
        '
        Me.pnlBtn.Controls.Add(Me.btnClose)
        Me.pnlBtn.Controls.Add(Me.btnSav)
        Me.pnlBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtn.Location = New System.Drawing.Point(0, 427)
        Me.pnlBtn.Name = "pnlBtn"
        Me.pnlBtn.Size = New System.Drawing.Size(760, 33)
        Me.pnlBtn.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(659, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "关闭"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSav
        '
        Me.btnSav.Location = New System.Drawing.Point(559, 5)
        Me.btnSav.Name = "btnSav"
        Me.btnSav.Size = New System.Drawing.Size(90, 25)
        Me.btnSav.TabIndex = 0
        Me.btnSav.Text = "存储"
        Me.btnSav.UseVisualStyleBackColor = True
        '
        'dgvTrant
        '
        Me.dgvTrant.AllowUserToAddRows = False
        Me.dgvTrant.AllowUserToDeleteRows = False
        Me.dgvTrant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTrant.Location = New System.Drawing.Point(0, 0)
        Me.dgvTrant.Name = "dgvTrant"
        Me.dgvTrant.Size = New System.Drawing.Size(760, 427)
        Me.dgvTrant.TabIndex = 0
        '
        'ufrmUsradv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(760, 460)
        Me.Controls.Add(Me.dgvTrant)
        Me.Controls.Add(Me.pnlBtn)
        Me.Name = "ufrmUsradv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "用户高级权限"
        Me.pnlBtn.ResumeLayout(False)
        CType(Me.dgvTrant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBtn As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSav As System.Windows.Forms.Button
    Friend WithEvents dgvTrant As System.Windows.Forms.DataGridView
End Class
