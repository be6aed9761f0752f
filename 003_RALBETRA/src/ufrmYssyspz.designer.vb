<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmYssyspz
    Inherits ufrmMore

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtYWRQ As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPZXH As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFJS As System.Windows.Forms.TextBox
    Friend WithEvents picFH As System.Windows.Forms.PictureBox
    Friend WithEvents picSH As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtFHGH As System.Windows.Forms.TextBox
    Friend WithEvents txtFHDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtFHNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSHGH As System.Windows.Forms.TextBox
    Friend WithEvents txtSHDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtSHNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtSHZT As System.Windows.Forms.TextBox
    Friend WithEvents txtFHZT As System.Windows.Forms.TextBox
    Friend WithEvents btnYWRQ As System.Windows.Forms.Button
    Friend WithEvents OleDbCommand5 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand6 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand7 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand8 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand1 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand4 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand2 As SqlOleDb.OleDbCommand
    Friend WithEvents OleDbCommand3 As SqlOleDb.OleDbCommand
    Friend WithEvents txtPZRQ As System.Windows.Forms.TextBox
    Friend WithEvents lbBXRQ As System.Windows.Forms.Label
    Friend WithEvents btnPZRQ As System.Windows.Forms.Button
    Friend WithEvents txtBILLXH As System.Windows.Forms.TextBox
    Friend WithEvents picSHT As System.Windows.Forms.PictureBox
    Friend WithEvents picGZ As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtGZGH As System.Windows.Forms.TextBox
    Friend WithEvents txtGZDAT As System.Windows.Forms.TextBox
    Friend WithEvents txtGZNAM As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtGZZT As System.Windows.Forms.TextBox
    Friend WithEvents picFHT As System.Windows.Forms.PictureBox
    Friend WithEvents pnlCount As System.Windows.Forms.Panel
    Friend WithEvents lbDFE As System.Windows.Forms.Label
    Friend WithEvents txtXX As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDX As System.Windows.Forms.TextBox
    Friend WithEvents lbJFE As System.Windows.Forms.Label
    Friend WithEvents txtJFE As System.Windows.Forms.TextBox
    Friend WithEvents txtEMPNAM As System.Windows.Forms.TextBox
    Friend WithEvents lbBXR As System.Windows.Forms.Label
    Friend WithEvents txtEMPNO As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtYUE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtYER As System.Windows.Forms.TextBox
    Friend WithEvents cmbPZZ As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCKXX As System.Windows.Forms.TextBox
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents txtYUES As System.Windows.Forms.TextBox
    Friend WithEvents txtYERS As System.Windows.Forms.TextBox
    Friend WithEvents txtMONQJ As System.Windows.Forms.TextBox
    Friend WithEvents btnZY As System.Windows.Forms.Button
    Friend WithEvents pnlIns As System.Windows.Forms.Panel
    Friend WithEvents txt1KMJB As System.Windows.Forms.TextBox
    Friend WithEvents btnIns As System.Windows.Forms.Button
    Friend WithEvents lbBXJE As System.Windows.Forms.Label
    Friend WithEvents txt1DF As System.Windows.Forms.TextBox
    Friend WithEvents txt1KMID As System.Windows.Forms.TextBox
    Friend WithEvents txt1KMQC As System.Windows.Forms.TextBox
    Friend WithEvents txt1KMMC As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmb1ZY As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt1KMBH As System.Windows.Forms.TextBox
    Friend WithEvents lbBBJE As System.Windows.Forms.Label
    Friend WithEvents txtBBJE As System.Windows.Forms.TextBox
    Friend WithEvents txt1BBMC As System.Windows.Forms.TextBox
    Friend WithEvents lbHL As System.Windows.Forms.Label
    Friend WithEvents txt1HL As System.Windows.Forms.TextBox
    Friend WithEvents cmbBB As System.Windows.Forms.ComboBox
    Friend WithEvents lbBB As System.Windows.Forms.Label
    Friend WithEvents txt1KHMC As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHID As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHBH As System.Windows.Forms.TextBox
    Friend WithEvents lb1KHBH As System.Windows.Forms.Label
    Friend WithEvents txt1YSQJ As System.Windows.Forms.TextBox
    Friend WithEvents lbMEMO As System.Windows.Forms.Label
    Friend WithEvents txt1JBR As System.Windows.Forms.TextBox
    Friend WithEvents lbJBR As System.Windows.Forms.Label
    Friend WithEvents txt1EMPID As System.Windows.Forms.TextBox
    Friend WithEvents txt1JSH As System.Windows.Forms.TextBox
    Friend WithEvents cmb1JSFS As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txt1EMPNAM As System.Windows.Forms.TextBox
    Friend WithEvents txt1EMPNO As System.Windows.Forms.TextBox
    Friend WithEvents lbRY As System.Windows.Forms.Label
    Friend WithEvents txt1BMMC As System.Windows.Forms.TextBox
    Friend WithEvents txt1BMID As System.Windows.Forms.TextBox
    Friend WithEvents txt1BMBH As System.Windows.Forms.TextBox
    Friend WithEvents lbBM As System.Windows.Forms.Label
    Friend WithEvents lb1DJ As System.Windows.Forms.Label
    Friend WithEvents txt1DJ As System.Windows.Forms.TextBox
    Friend WithEvents lb1SL As System.Windows.Forms.Label
    Friend WithEvents txt1SL As System.Windows.Forms.TextBox
    Friend WithEvents txt1DW As System.Windows.Forms.TextBox
    Friend WithEvents cmb1BBMC As System.Windows.Forms.ComboBox
    Friend WithEvents cmb1HL As System.Windows.Forms.ComboBox
    Friend WithEvents btnJS As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txt1JF As System.Windows.Forms.TextBox
    Friend WithEvents txt1WLID As System.Windows.Forms.TextBox
    Friend WithEvents txt1WLNAM As System.Windows.Forms.TextBox
    Friend WithEvents txt1WLNO As System.Windows.Forms.TextBox
    Friend WithEvents lbWL As System.Windows.Forms.Label
    Friend WithEvents txt1CKMC As System.Windows.Forms.TextBox
    Friend WithEvents txt1CKID As System.Windows.Forms.TextBox
    Friend WithEvents txt1CKBH As System.Windows.Forms.TextBox
    Friend WithEvents lbCK As System.Windows.Forms.Label
    Friend WithEvents txt1GSMC As System.Windows.Forms.TextBox
    Friend WithEvents txt1GSID As System.Windows.Forms.TextBox
    Friend WithEvents txt1GSBH As System.Windows.Forms.TextBox
    Friend WithEvents lb1GSBH As System.Windows.Forms.Label
    Friend WithEvents txt1YSJE As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txt1SYYS As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txt1YGZE As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txt1SYYZ As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt1YSQJ1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1MEMO As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFHE As System.Windows.Forms.TextBox
    Friend WithEvents cmbFH As System.Windows.Forms.ComboBox
    Friend WithEvents lbJE As System.Windows.Forms.Label
    Friend WithEvents txt1KMMC1 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt1KMBH1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHMC1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHID1 As System.Windows.Forms.TextBox
    Friend WithEvents txt1KHBH1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt1KMID1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtJSBH As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnXkm As System.Windows.Forms.Button
    Friend WithEvents btnDelrow As System.Windows.Forms.Button
    Friend WithEvents btnClsone As System.Windows.Forms.Button
    Friend WithEvents btnXbxr As System.Windows.Forms.Button
    Friend WithEvents btnCancellr As System.Windows.Forms.Button
    Friend WithEvents btnXyskm As System.Windows.Forms.Button
    Friend WithEvents btnXdx As System.Windows.Forms.Button
    Friend WithEvents btn1Xdx As System.Windows.Forms.Button
    Friend WithEvents tabHelp As System.Windows.Forms.TabPage
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btn1Clear As System.Windows.Forms.Button
    Friend WithEvents cmbJSFS As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEXP01 As System.Windows.Forms.TextBox

End Class
