<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmAdduser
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbEMP = New System.Windows.Forms.Label
        Me.cmbEMP = New System.Windows.Forms.ComboBox
        Me.lbHSTYP = New System.Windows.Forms.Label
        Me.cmbHSTYP = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbEMP
        '
        Me.lbEMP.Location = New System.Drawing.Point(12, 18)
        Me.lbEMP.Name = "lbEMP"
        Me.lbEMP.Size = New System.Drawing.Size(80, 20)
        Me.lbEMP.Text = "人员:"
        '
        'cmbEMP
        '
        Me.cmbEMP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEMP.Location = New System.Drawing.Point(96, 15)
        Me.cmbEMP.Name = "cmbEMP"
        Me.cmbEMP.Size = New System.Drawing.Size(200, 22)
        Me.cmbEMP.TabIndex = 0
        '
        'lbHSTYP
        '
        Me.lbHSTYP.Location = New System.Drawing.Point(12, 52)
        Me.lbHSTYP.Name = "lbHSTYP"
        Me.lbHSTYP.Size = New System.Drawing.Size(80, 20)
        Me.lbHSTYP.Text = "账户类别:"
        '
        'cmbHSTYP
        '
        Me.cmbHSTYP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHSTYP.Items.AddRange(New Object() {"[A]出纳备用金账户", "[B]定额备用金账户", "[C]临时备用金账户"})
        Me.cmbHSTYP.Location = New System.Drawing.Point(96, 49)
        Me.cmbHSTYP.Name = "cmbHSTYP"
        Me.cmbHSTYP.Size = New System.Drawing.Size(200, 22)
        Me.cmbHSTYP.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(96, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(95, 25)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "确定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(201, 88)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 25)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ufrmAdduser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(316, 128)
        Me.Controls.Add(Me.lbEMP)
        Me.Controls.Add(Me.cmbEMP)
        Me.Controls.Add(Me.lbHSTYP)
        Me.Controls.Add(Me.cmbHSTYP)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmAdduser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "开户"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbEMP As System.Windows.Forms.Label
    Friend WithEvents cmbEMP As System.Windows.Forms.ComboBox
    Friend WithEvents lbHSTYP As System.Windows.Forms.Label
    Friend WithEvents cmbHSTYP As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
