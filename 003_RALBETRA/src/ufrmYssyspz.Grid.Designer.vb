Partial Class ufrmYssyspz
    Inherits RALBETRA.ufrmMore

    Protected Friend WithEvents adtMX1 As SqlOleDb.OleDbDataAdapter
    Protected Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
End Class
