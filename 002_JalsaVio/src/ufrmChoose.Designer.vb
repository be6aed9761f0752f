<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmChoose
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmChoose))
        Me.pnlBtn = New System.Windows.Forms.Panel
        Me.btnInfo = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.lvSel = New System.Windows.Forms.ListView
        Me.pnlBtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBtn
        '
        Me.pnlBtn.Controls.Add(Me.btnInfo)
        Me.pnlBtn.Controls.Add(Me.btnCancel)
        Me.pnlBtn.Controls.Add(Me.btnOk)
        Me.pnlBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtn.Location = New System.Drawing.Point(0, 282)
        Me.pnlBtn.Name = "pnlBtn"
        Me.pnlBtn.Size = New System.Drawing.Size(392, 33)
        Me.pnlBtn.TabIndex = 0
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(22, 4)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(90, 25)
        Me.btnInfo.TabIndex = 2
        Me.btnInfo.Text = "列出详细"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(291, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "取消Esc"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Enabled = False
        Me.btnOk.Location = New System.Drawing.Point(191, 5)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "确定"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'lvSel
        '
        Me.lvSel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSel.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lvSel.ForeColor = System.Drawing.Color.Blue
        Me.lvSel.FullRowSelect = True
        Me.lvSel.GridLines = True
        Me.lvSel.HideSelection = False
        Me.lvSel.Location = New System.Drawing.Point(0, 0)
        Me.lvSel.Name = "lvSel"
        Me.lvSel.Size = New System.Drawing.Size(392, 282)
        Me.lvSel.TabIndex = 1
        Me.lvSel.UseCompatibleStateImageBehavior = False
        Me.lvSel.View = System.Windows.Forms.View.Details
        '
        'ufrmChoose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(392, 315)
        Me.Controls.Add(Me.lvSel)
        Me.Controls.Add(Me.pnlBtn)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ufrmChoose"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "请双击选择其中一项"
        Me.pnlBtn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBtn As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lvSel As System.Windows.Forms.ListView
    Friend WithEvents btnInfo As System.Windows.Forms.Button
End Class
