Partial Class ufrmTabOne
    Inherits JalsaVio.ufrmCommon

    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlToolBar As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents btnLook As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents pnlBottomts As System.Windows.Forms.Panel
    Protected Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Protected Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmModWidth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmModTitle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFormat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmLine1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Protected Friend WithEvents tabPage1 As System.Windows.Forms.TabPage
    Protected Friend WithEvents dgvView As System.Windows.Forms.DataGridView
    Friend WithEvents tsmFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmFrozen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmShowOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmShare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDefShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmsFindFirst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents tsmTolCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDetCount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPop As System.Windows.Forms.ContextMenuStrip
    Protected Friend WithEvents lbSysbh As System.Windows.Forms.Label
    Protected Friend WithEvents dat2 As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents dat1 As System.Windows.Forms.DateTimePicker
    Protected Friend WithEvents chkDat As System.Windows.Forms.CheckBox
    Protected Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Protected Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Protected Friend WithEvents lbKey As System.Windows.Forms.Label
    Protected Friend WithEvents lbTo As System.Windows.Forms.Label
    Protected Friend WithEvents btnFind As System.Windows.Forms.Button
    Protected Friend WithEvents btnAdvance As System.Windows.Forms.Button
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dat As System.Windows.Forms.MonthCalendar
    Protected Friend WithEvents tsmiSavlist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiEXP1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiEXP2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiJust As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPase As System.Windows.Forms.ToolStripMenuItem

End Class
