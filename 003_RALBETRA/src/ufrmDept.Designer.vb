Imports JalsaVio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmDept
    Inherits JalsaVio.ufrmTree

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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkStore = New System.Windows.Forms.CheckBox()
        Me.pnlclient.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlclient
        '
        Me.pnlclient.Controls.Add(Me.chkStore)
        Me.pnlclient.Controls.SetChildIndex(Me.chkStore, 0)
        '
        'chkStore
        '
        Me.chkStore.AutoSize = True
        Me.chkStore.Location = New System.Drawing.Point(396, 182)
        Me.chkStore.Name = "chkStore"
        Me.chkStore.Size = New System.Drawing.Size(59, 20)
        Me.chkStore.TabIndex = 17
        Me.chkStore.Text = "仓库"
        Me.chkStore.UseVisualStyleBackColor = True
        '
        'ufrmDept
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.ClientSize = New System.Drawing.Size(973, 444)
        Me.Name = "ufrmDept"
        Me.Controls.SetChildIndex(Me.pnlclient, 0)
        Me.pnlclient.ResumeLayout(False)
        Me.pnlclient.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkStore As System.Windows.Forms.CheckBox
End Class
