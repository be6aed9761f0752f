<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmXLck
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmXLck))
        Me.btnInit = New System.Windows.Forms.Button
        Me.grpInit = New System.Windows.Forms.GroupBox
        Me.txtPwd = New System.Windows.Forms.TextBox
        Me.txtNam = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpInit.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnInit
        '
        Me.btnInit.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnInit.Font = New System.Drawing.Font("宋体", 10.5!)
        Me.btnInit.ForeColor = System.Drawing.SystemColors.MenuText
        Me.btnInit.Location = New System.Drawing.Point(108, 97)
        Me.btnInit.Name = "btnInit"
        Me.btnInit.Size = New System.Drawing.Size(166, 27)
        Me.btnInit.TabIndex = 2
        Me.btnInit.Text = "密码验证"
        Me.btnInit.UseVisualStyleBackColor = True
        '
        'grpInit
        '
        Me.grpInit.Controls.Add(Me.btnInit)
        Me.grpInit.Controls.Add(Me.txtPwd)
        Me.grpInit.Controls.Add(Me.txtNam)
        Me.grpInit.Controls.Add(Me.Label2)
        Me.grpInit.Controls.Add(Me.Label1)
        Me.grpInit.Location = New System.Drawing.Point(12, 11)
        Me.grpInit.Name = "grpInit"
        Me.grpInit.Size = New System.Drawing.Size(290, 138)
        Me.grpInit.TabIndex = 143
        Me.grpInit.TabStop = False
        Me.grpInit.Text = "验证密码信息"
        '
        'txtPwd
        '
        Me.txtPwd.Location = New System.Drawing.Point(108, 68)
        Me.txtPwd.Name = "txtPwd"
        Me.txtPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPwd.Size = New System.Drawing.Size(166, 23)
        Me.txtPwd.TabIndex = 0
        Me.txtPwd.Tag = ""
        '
        'txtNam
        '
        Me.txtNam.Location = New System.Drawing.Point(108, 34)
        Me.txtNam.Name = "txtNam"
        Me.txtNam.ReadOnly = True
        Me.txtNam.Size = New System.Drawing.Size(166, 23)
        Me.txtNam.TabIndex = 139
        Me.txtNam.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Crimson
        Me.Label2.Location = New System.Drawing.Point(33, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "登陆密码: "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(33, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "当前用户: "
        '
        'ufrmXLck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.ClientSize = New System.Drawing.Size(317, 162)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpInit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ufrmXLck"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "锁定屏幕"
        Me.grpInit.ResumeLayout(False)
        Me.grpInit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnInit As System.Windows.Forms.Button
    Friend WithEvents grpInit As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtNam As System.Windows.Forms.TextBox
End Class
