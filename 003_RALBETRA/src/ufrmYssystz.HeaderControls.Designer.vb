Partial Class ufrmYssystz
    Inherits RALBETRA.ufrmMore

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

    Protected Friend WithEvents adtMX1 As SqlOleDb.OleDbDataAdapter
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

    Protected Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents pnlCount As System.Windows.Forms.Panel
    Friend WithEvents lbDFE As System.Windows.Forms.Label
    Friend WithEvents txtXX As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtDX As System.Windows.Forms.TextBox
    Friend WithEvents lbJFE As System.Windows.Forms.Label
    Friend WithEvents txtJFE As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMEMO As System.Windows.Forms.TextBox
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
End Class
