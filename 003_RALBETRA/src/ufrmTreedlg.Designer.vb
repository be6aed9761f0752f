<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmTreedlg
    Inherits JalsaVio.ufrmCommon

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tvData = New System.Windows.Forms.TreeView
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvData
        '
        Me.tvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvData.HideSelection = False
        Me.tvData.Name = "tvData"
        Me.tvData.TabIndex = 0
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnOk)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(320, 40)
        Me.pnlBottom.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(136, 7)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 26)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "确定"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(226, 7)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 26)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "取消"
        '
        'ufrmTreedlg
        '
        Me.AcceptButton = Me.btnOk
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(320, 400)
        Me.Controls.Add(Me.tvData)
        Me.Controls.Add(Me.pnlBottom)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmTreedlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "请选择"
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents tvData As System.Windows.Forms.TreeView
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
