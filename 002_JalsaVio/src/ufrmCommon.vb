' The base form of the program's windows: the grid handlers the windows attach to their grids.
Public Class ufrmCommon
    Inherits System.Windows.Forms.Form

    ' Set by a module window when the user may not see quantities or prices: the grids' columns
    ' set confidential in their format then show "***".
    Protected Friend blQTBaomi As Boolean
    Protected Friend blJGBaomi As Boolean

    ' Draws each row's number in its row header.
    Protected Friend Sub RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs)
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim rect As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, grid.RowHeadersWidth - 4, e.RowBounds.Height)
        TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString, grid.RowHeadersDefaultCellStyle.Font, rect, _
                              grid.RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
    End Sub

    Protected Friend Sub CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
        If Not (blQTBaomi Or blJGBaomi) Or e.ColumnIndex < 0 Then Return
        If sysUtils.readValue(CType(sender, DataGridView).Columns(e.ColumnIndex).Tag, "").Contains("HIDE") Then
            e.Value = "***"
            e.FormattingApplied = True
        End If
    End Sub

    ' A value the grid cannot show or take is left alone, with no error box.
    Protected Friend Sub grdDataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs)
        e.ThrowException = False
    End Sub

    ' Opens the column format of the grid (sender) for this module (Tag); pubStrTmp1 "NoTrant"
    ' means the user may not set it.
    Protected Friend Sub dgvMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If sysUtils.pubStrTmp1 = "NoTrant" Then
            sysUtils.pubStrTmp1 = ""
            MsgBox(sysUtils.readValue("没有设置列显示的权限！", sysUtils.ShowTyp))
            Return
        End If
        Dim grid As DataGridView = CType(sender, DataGridView)
        Dim frm As New ufrmFormat
        frm.ModNam = sysUtils.returnStr(sysUtils.readValue(Me.Tag, "").Trim = "", "0", sysUtils.readValue(Me.Tag, "").Trim)
        frm.GrdNam = grid.Name
        frm.Tag = sysUtils.readValue(grid.Tag, "")
        sysUtils.pubTempHash1.Clear()
        sysUtils.pubTempHash1.Add("1", grid.Columns)
        frm.ShowDialog()
    End Sub
End Class
