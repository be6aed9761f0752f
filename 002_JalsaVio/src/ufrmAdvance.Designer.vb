<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmAdvance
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.dgvCond = New System.Windows.Forms.DataGridView
        Me.colField = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colOper = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLogic = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.pnlBtn.SuspendLayout()
        CType(Me.dgvCond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBtn
        '
        Me.pnlBtn.Controls.Add(Me.btnCancel)
        Me.pnlBtn.Controls.Add(Me.btnOk)
        Me.pnlBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtn.Location = New System.Drawing.Point(0, 282)
        Me.pnlBtn.Name = "pnlBtn"
        Me.pnlBtn.Size = New System.Drawing.Size(560, 33)
        Me.pnlBtn.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(459, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "取消Esc"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(359, 5)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "确定"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'dgvCond
        '
        Me.dgvCond.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colField, Me.colOper, Me.colValue, Me.colLogic})
        Me.dgvCond.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCond.Location = New System.Drawing.Point(0, 0)
        Me.dgvCond.Name = "dgvCond"
        Me.dgvCond.Size = New System.Drawing.Size(560, 282)
        Me.dgvCond.TabIndex = 0
        '
        'colField
        '
        Me.colField.HeaderText = "查询列表"
        Me.colField.Name = "colField"
        Me.colField.Width = 160
        '
        'colOper
        '
        Me.colOper.HeaderText = "条件"
        Me.colOper.Name = "colOper"
        Me.colOper.Width = 80
        '
        'colValue
        '
        Me.colValue.HeaderText = "值"
        Me.colValue.Name = "colValue"
        Me.colValue.Width = 160
        '
        'colLogic
        '
        Me.colLogic.HeaderText = "逻辑符"
        Me.colLogic.Name = "colLogic"
        Me.colLogic.Width = 70
        '
        'ufrmAdvance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 315)
        Me.Controls.Add(Me.dgvCond)
        Me.Controls.Add(Me.pnlBtn)
        Me.Name = "ufrmAdvance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "高级查询"
        Me.pnlBtn.ResumeLayout(False)
        CType(Me.dgvCond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBtn As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents dgvCond As System.Windows.Forms.DataGridView
    Friend WithEvents colField As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colOper As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLogic As System.Windows.Forms.DataGridViewComboBoxColumn
End Class
