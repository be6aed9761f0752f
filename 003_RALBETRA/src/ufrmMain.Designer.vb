<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmSys = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPwd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmBak = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmCsh = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLck = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSX = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmLogin = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAbt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmQut = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSys})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'tsmSys
        '
        Me.tsmSys.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmPwd, Me.tsmBak, Me.tsmCsh, Me.tsmLck, Me.tsmSX, Me.tsmLogin, Me.tsmMenu, Me.tsmAbt, Me.tsmQut})
        Me.tsmSys.Name = "tsmSys"
        Me.tsmSys.Text = "系统(&S)"
        '
        'tsmPwd
        '
        Me.tsmPwd.Name = "tsmPwd"
        Me.tsmPwd.Text = "修改密码"
        '
        'tsmBak
        '
        Me.tsmBak.Name = "tsmBak"
        Me.tsmBak.Text = "数据备份与恢复"
        '
        'tsmCsh
        '
        Me.tsmCsh.Name = "tsmCsh"
        Me.tsmCsh.Text = "数据初始化"
        '
        'tsmLck
        '
        Me.tsmLck.Name = "tsmLck"
        Me.tsmLck.Text = "锁定系统"
        '
        'tsmSX
        '
        Me.tsmSX.Name = "tsmSX"
        Me.tsmSX.Text = "模块设置"
        '
        'tsmLogin
        '
        Me.tsmLogin.Name = "tsmLogin"
        Me.tsmLogin.Text = "切换用户"
        '
        'tsmMenu
        '
        Me.tsmMenu.MergeIndex = 8
        Me.tsmMenu.Name = "tsmMenu"
        Me.tsmMenu.Text = "刷新菜单与导航"
        '
        'tsmAbt
        '
        Me.tsmAbt.Name = "tsmAbt"
        Me.tsmAbt.Text = "关于"
        '
        'tsmQut
        '
        Me.tsmQut.Name = "tsmQut"
        Me.tsmQut.Text = "退出"
        '
        'ufrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 700)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "ufrmMain"
        Me.Text = "蓝软坊费用报销软件"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmSys As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPwd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmBak As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmCsh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLogin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmAbt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmQut As System.Windows.Forms.ToolStripMenuItem
End Class
