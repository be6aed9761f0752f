' Tints grid rows khaki as each cell is formatted, driven by up to three column/value pairs stored
' in myhashTab under HJ1_, HJ2_ and HJ3_ keys.
Imports JalsaVio
Partial Public Class ufrmyssyskm
    Inherits RALBETRA.ufrmTabOne

    Private WithEvents adpMain1 As SqlOleDb.OleDbDataAdapter

#Region "函数"
  ''' <summary>
  ''' Runs once per formatted cell, so every cell of a matching row gets the same colour and the
  ''' whole row appears tinted; several matching pairs simply set khaki again.
  ''' </summary>
  Private Sub dgvCellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvView.CellFormatting
    If myhashTab("HJ1_INSSTAFIED").ToString <> "" And myhashTab("HJ1_JSZT").ToString <> "" Then
      If dgvView.Rows(e.RowIndex).Cells(myhashTab("HJ1_INSSTAFIED").ToString.Trim).Value IsNot Nothing Then
        ' For example, with HJ1_INSSTAFIED "STATUS" and HJ1_JSZT "Done", a row whose STATUS cell
        ' reads "Done" turns khaki.
        If sysUtils.readValue(dgvView.Rows(e.RowIndex).Cells(myhashTab("HJ1_INSSTAFIED").ToString.Trim).Value, "") = myhashTab("HJ1_JSZT").ToString.Trim Then
          e.CellStyle.BackColor = Drawing.Color.Khaki
        End If
      End If
    End If
    ' Second pair, skipped unless both its column name and value are non-empty.
    If myhashTab("HJ2_INSSTAFIED").ToString <> "" And myhashTab("HJ2_JSZT").ToString <> "" Then
      If dgvView.Rows(e.RowIndex).Cells(myhashTab("HJ2_INSSTAFIED").ToString.Trim).Value IsNot Nothing Then
        If sysUtils.readValue(dgvView.Rows(e.RowIndex).Cells(myhashTab("HJ2_INSSTAFIED").ToString.Trim).Value, "") = myhashTab("HJ2_JSZT").ToString.Trim Then
          e.CellStyle.BackColor = Drawing.Color.Khaki
        End If
      End If
    End If
    ' Third pair, same rule.
    If myhashTab("HJ3_INSSTAFIED").ToString <> "" And myhashTab("HJ3_JSZT").ToString <> "" Then
      If dgvView.Rows(e.RowIndex).Cells(myhashTab("HJ3_INSSTAFIED").ToString.Trim).Value IsNot Nothing Then
        If sysUtils.readValue(dgvView.Rows(e.RowIndex).Cells(myhashTab("HJ3_INSSTAFIED").ToString.Trim).Value, "") = myhashTab("HJ3_JSZT").ToString.Trim Then
          e.CellStyle.BackColor = Drawing.Color.Khaki
        End If
      End If
    End If
  End Sub
#End Region

End Class
