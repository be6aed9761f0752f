' 报销状况's summary (汇总显示): ufrmYsXmyeb_Y leaves in pubStrTmp2 the query that adds up its
' rows by subject category (KM) and budget object (KMMC); this window shows that result, the
' rows of one category joined under it.
Public Class ufrmYsgroup_Y

    Private Sub ufrmYsgroup_Y_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Text = readValue(Me.Text, ShowTyp)
        btnClose.Text = readValue(btnClose.Text, ShowTyp)
        Dim dt As New DataTable
        Try
            Dim da As New SqlOleDb.OleDbDataAdapter(pubStrTmp2, pubConn)
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(readValue(ex.Message, ShowTyp))
        End Try
        dgvView.MergeColumnNames.Add("KM")
        dgvView.DataSource = dt
        For Each col As String() In {New String() {"KM", "科目"}, New String() {"KMMC", "预算对象"}, New String() {"DAT31", "报销额"}, New String() {"DAT32", "预算额"}, New String() {"DAT33", "剩余预算"}, New String() {"DATH", "预算/报销额"}, New String() {"DATT", "剩余/报销额"}}
            If dgvView.Columns.Contains(col(0)) Then dgvView.Columns(col(0)).HeaderText = readValue(col(1), ShowTyp)
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
